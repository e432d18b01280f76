' Checks one data sheet and lists its missing or negative values on the validation grid of
' frmValidation. Each row's element code is looked up in dtMandatory, where blank current- or
' previous-year cells are reported, or else in dtGreaterThanZero, where negative values are
' reported. A fixed rule then checks the explanation row that follows a "Yes" answer. Results go
' through the module-level ValidationRow counter, which is reset here, so each call rewrites the
' grid from its first row. Each reported row holds the label, the rule text, the year name and the
' row index on the source sheet.
Option Strict Off
Option Explicit On

Partial Module DRALETIX


    ''' <summary>
    ''' Spread is both read and kept in the shared ActiveSheet, so other routines that use
    ''' ActiveSheet see this sheet after the call.
    ''' </summary>
    Public Sub ValidateOtherSheet(ByRef Spread As FarPoint.Win.Spread.SheetView)
        ' These names go into column 2 of the grid: column 1 of the sheet is reported as the
        ' current year and column 2 as the previous year.
        Dim strCurrentYearName As String = "Current Year"
        Dim strPreviousYearName As String = "Previous Year"

        Dim ValLastRow As Integer
        ValLastRow = 0
        ' Resetting to 0 means new findings overwrite grid rows from the top. The grid's RowCount
        ' is never lowered here, so it only grows as findings are added.
        ValidationRow = 0
        ActiveSheet = Nothing
        ActiveSheet = Spread
        ' Runs through the last non-empty row. With NonEmptyRowCount = 50, rows 0 to 49 are
        ' checked.
        For ValLastRow = 0 To Spread.NonEmptyRowCount - 1
            ' The code comes from the cell's Tag when one is set, and from the visible text
            ' otherwise. This lets a row show a label while the lookups still use the element
            ' name.
            Dim ElementCode As String
            If Spread.Cells(ValLastRow, 0).Tag = "" Then
                ElementCode = Trim(Spread.Cells(ValLastRow, 0).Text)
            Else
                ElementCode = Trim(Spread.Cells(ValLastRow, 0).Tag)
            End If

            ' This is called again for every row, before dtGreaterThanZero is queried further
            ' down.
            Call LoadGreaterThanZeroElement()

            ' Single quotes are doubled because DataTable.Select filters use SQL-like quoting. For
            ' example, a code O'Neil becomes 'O''Neil' in the filter. A code found in dtMandatory
            ' takes this branch, so the sign check below never runs for it.
            If dtMandatory.Select("ElementName ='" & ElementCode.Trim.Replace("'", "''") & "'").Length > 0 Then
                ' For this element only the current-year cell is checked. The test is on untrimmed
                ' text, so a cell holding only spaces is not reported.
                If ElementCode = "DisclosureOfAccountingPoliciesChangeInAccountingPoliciesAndChangesInEstimatesExplanatoryTextBlock" Then
                    If Spread.Cells(ValLastRow, 1).Text = "" Then
                        ' ValidationRow can be at most equal to RowCount here. In that case one
                        ' row is added, so writing at index ValidationRow stays inside the grid.
                        ' For example, with RowCount 5 and ValidationRow 5, RowCount becomes 6.
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                        End If

                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementCode, "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementCode, False, "")
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = ValLastRow.ToString
                        ' The row height is set from the preferred height so that long rule text
                        ' stays visible.
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                        ValidationRow = ValidationRow + 1
                    End If
                ElseIf ElementCode = "DisclosureOfEmployeeBenefitsExplanatoryTextBlock" Then
                    ' This element counts as mandatory only when the report type combo box reads
                    ' "Standalone". For any other value it is skipped.
                    If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" Then
                        If Spread.Cells(ValLastRow, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementCode, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementCode, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = ValLastRow.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                            ValidationRow = ValidationRow + 1
                        End If
                    End If
                Else
                    ' Other mandatory elements are checked in both year columns. Each blank cell
                    ' adds its own grid row, so one element can produce two findings.
                    If Trim(Spread.Cells(ValLastRow, 1).Text) = "" Then
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                        End If

                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementCode, "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementCode, False, "")
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = ValLastRow.ToString
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight

                        ValidationRow = ValidationRow + 1
                    End If

                    ' Column 2 findings reuse the same label and rule and differ only in the year
                    ' name.
                    If Trim(Spread.Cells(ValLastRow, 2).Text) = "" Then
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                        End If
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementCode, "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementCode, False, "")
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = ValLastRow.ToString
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                        ValidationRow = ValidationRow + 1
                    End If
                End If
            ElseIf dtGreaterThanZero.Select("ElementName ='" & ElementCode.Trim.Replace("'", "''") & "'").Length > 0 Then
                ' Val reads the leading number, so "-5" gives -5 and is reported. Blank or
                ' non-numeric text gives 0, which is not reported. Zero itself passes, because the
                ' test is strictly below zero.
                If Val(Spread.Cells(ValLastRow, 1).Text) < 0 Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementCode, "", False)
                    ' Sign findings get blue text in column 0, which sets them apart from the
                    ' blank-cell findings written above.
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementCode, False, "")
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = ValLastRow.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight

                    ValidationRow = ValidationRow + 1
                End If
                ' The previous-year column gets the same negative check as the current year.
                If Val(Spread.Cells(ValLastRow, 2).Text) < 0 Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementCode, "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementCode, False, "")
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = ValLastRow.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                    ValidationRow = ValidationRow + 1

                End If
            End If
        Next

        ' Sheet rows 42 and 43 are fixed positions, checked whatever element codes they hold. A
        ' blank row 43 is reported only if row 42 in the same column reads exactly "Yes", and the
        ' match is case-sensitive.
        If Trim(Spread.Cells(43, 1).Text) = "" Then
            If Spread.Cells(42, 1).Text = "Yes" Then
                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                End If
                ' The label here is a literal string rather than the result of GetLabel, while the
                ' rule text is still looked up by element name.
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = "If Yes Details Of SuchC onversions Text Block"
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("IfYesDetailsOfSuchConversionsTextBlock", False, "")
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                ' Column 4 holds the source row index as text, "43" here, to match the row indexes
                ' written in the loop.
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = "43"
                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                ValidationRow = ValidationRow + 1
            End If

        End If
        ' The previous-year column gets the same dependent check, using column 2 of rows 42 and
        ' 43.
        If Trim(Spread.Cells(43, 2).Text) = "" Then
            If Spread.Cells(42, 2).Text = "Yes" Then
                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                End If
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = "If Yes Details Of SuchC onversions Text Block"
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("IfYesDetailsOfSuchConversionsTextBlock", False, "")
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = "43"
                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
                ValidationRow = ValidationRow + 1
            End If
        End If
    End Sub

End Module
