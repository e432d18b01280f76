' Checks an "other detail" grid and lists each failure as one row in the validation form's grid.
' It points the shared ActiveSheet at the sheet and loads the non-negative element list. It then
' walks every column and, within it, every row up to the last non-empty one, reading the element
' name from the column header tag. Each failure sets the shared blnValidateData flag and writes a
' row at the shared ValidationRow index, adding grid rows as needed. ValidationRow is reset to
' zero on each call, so writing always starts again at the top of the validation grid.
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Menu
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports FarPoint.Win.Spread
Imports System.Reflection


Partial Module DRALETIX

    ''' <summary>
    ''' Spread is the grid to check, and FY is the text written into column 2 of each required-field
    ''' failure.
    ''' </summary>
    Public Sub ValidateOtherDetailTable(ByRef Spread As SheetView, ByVal FY As String)
        Dim intRow As Integer
        Dim intCol As Integer
        Dim ElementName As String
        Dim strCurrentYearName, strPreviousYearName As String
        strCurrentYearName = "Current Year"
        strPreviousYearName = "Previous Year"

        intRow = 0

        intCol = 0

        ' Restarting at zero means this call's failures are written from the first row of the
        ' validation grid, and the grid's existing row count is kept.
        ValidationRow = 0

        ActiveSheet = Nothing

        ActiveSheet = Spread

        ' This runs once, before any cell is visited, ahead of the dtGreaterThanZero lookup made
        ' for each cell below.
        Call LoadGreaterThanZeroElement()

        ' Columns form the outer loop, so failures are listed column by column. NonEmptyRowCount
        ' bounds the rows, so if the last data sits in row 4, rows 0 through 4 are visited,
        ' including blank rows between them.
        For intCol = 0 To Spread.ColumnCount - 1

            For intRow = 0 To Spread.NonEmptyRowCount - 1
                ' The header Tag holds the element name. A column whose tag trims to an empty
                ' string matches none of the cases and no row of the lookup table.
                ElementName = Trim(Spread.ColumnHeader.Columns(intCol).Tag)

                ' CIN of the amalgamating company is required on every visited row, with no other
                ' condition.
                If ElementName = "CINOfAmalgamatingCompany" Then
                    If Trim(Spread.Cells(intRow, intCol).Text) = "" Then
                        blnValidateData = True
                        ' The grid grows one row at a time only when needed. For example, with
                        ' RowCount 3 and ValidationRow 3, the index is past row 2, so RowCount
                        ' becomes 4 before any cell is written.
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                        ' Column 0 holds the label, column 1 the rule text, column 2 the year, and
                        ' columns 4 and 5 the row and column of the bad cell. Column 3 is not
                        ' written, and the row height is then fitted to the wrapped text.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = intCol.ToString
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                        ValidationRow += 1
                    End If

                End If
                Select Case ElementName
                    ' Primary segment fields are required only when the row's column 4 value is
                    ' above zero. For example, 500 in column 4 with a blank cell is flagged, while
                    ' 0 there is skipped.
                    Case "NatureOfPrimaryReportableSegment", "RevenuePrimaryReportableSegment", "SegmentResultPrimaryReportableSegment", "AssetsPrimaryReportableSegment", "LiabilitiesPrimaryReportableSegment", "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportableSegment"
                        If Trim(Spread.Cells(intRow, intCol).Text) = "" And (Spread.Cells(intRow, 4).Value > 0 Or Spread.Cells(intRow, 4).Value > 0) Then
                            blnValidateData = True
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = intCol.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1

                        End If
                    ' Secondary segment fields follow the same rule, keyed on the same column 4
                    ' value.
                    Case "NatureOfSecondaryReportableSegment", "RevenueSecondaryReportableSegment", "SegmentResultSecondaryReportableSegment", "AssetsSecondaryReportableSegment", "LiabilitiesSecondaryReportableSegment", "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentSecondaryReportableSegment"
                        If Trim(Spread.Cells(intRow, intCol).Text) = "" And (Spread.Cells(intRow, 4).Value > 0 Or Spread.Cells(intRow, 4).Value > 0) Then
                            blnValidateData = True
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")

                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = intCol.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                    ' Amalgamation details are required on every visited row, whatever the other
                    ' columns hold.
                    Case "NameOfAmalgamatingCompany", "CountryOfIncorporationOrResidenceOfAmalgamatingCompany", "GeneralNatureOfBusinessOfAmalgamatingCompany", "EffectiveDateOfAmalgamationForAccountingPurposes", "MethodOfAccountingUsedToReflectAmalgamation"
                        If Trim(Spread.Cells(intRow, intCol).Text) = "" Then
                            blnValidateData = True
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = intCol.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                End Select


                ' For an element listed in dtGreaterThanZero, columns 1 and 2 of the row are
                ' tested, whichever column the loop is on. The filter text is built by joining
                ' strings around the trimmed name.
                If dtGreaterThanZero.Select("ElementName ='" & ElementName.Trim & "'").Length > 0 Then
                    ' Val reads leading numeric text, so "-25" gives -25 and is flagged. "(200)",
                    ' "abc" and a blank cell all give 0 and pass.
                    If Val(Spread.Cells(intRow, 1).Text) < 0 Then
                        blnValidateData = True
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                        ' Here column 2 gets the fixed "Current Year" name instead of FY, which
                        ' tells the two year columns apart. Column 5 is not written for these
                        ' rows.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                        ValidationRow += 1
                    End If
                    ' This repeats the same test on column 2, and its failures are named "Previous
                    ' Year".
                    If Val(Spread.Cells(intRow, 2).Text) < 0 Then
                        blnValidateData = True
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                        ValidationRow += 1
                    End If
                End If
            Next
        Next


    End Sub
End Module
