' Scans a spreadsheet sheet cell by cell and writes each problem it finds as a row of the
' validation form's grid, returning nothing to the caller. Every issue row uses one layout: an
' element label in column 0, a rule or message in column 1, a year name in column 2 and the source
' row index in column 4, with the director branch also putting the source column index in column
' 5. The shared ValidationRow counter is reset to zero at the start and advanced after each issue,
' so it ends equal to the number of issue rows written. Lookups in dtMandatory and
' dtGreaterThanZero decide which checks a column gets, and blnMatchRows limits one fixed message
' to a single report.
Partial Module DRALETIX

    ''' <summary>
    ''' Spread is the sheet to check. FY is copied into the year column only for issues from the
    ''' director element branch; the other issues get a fixed year name or none.
    ''' </summary>
    Public Sub ValidatePLDetailTable(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String)
        ' The flag is set to True on entry and again in the director branch; nothing in this
        ' routine sets it to False.
        blnValidateData = True
        Dim rowindex As Integer
        Dim colindex As Integer
        Dim ColName As String
        Dim strCurrentYearName As String = "Current Year"
        Dim strPreviousYearName As String = "Previous Year"
        Dim Message As String = "This is Mandatory Element"
        rowindex = 0
        colindex = 0
        ' Restarting at zero means each call overwrites the grid from its first row rather than
        ' appending after an earlier run's issues.
        ValidationRow = 0
        ActiveSheet = Nothing
        ' The sheet under validation is also published through the shared ActiveSheet variable;
        ' clearing it first drops any earlier reference.
        ActiveSheet = Spread

        ' Called once before the scan, ahead of every dtGreaterThanZero lookup made inside the
        ' loops.
        LoadGreaterThanZeroElement()
        ' Columns form the outer loop, so issues come out column by column and in row order within
        ' a column. Only rows below NonEmptyRowCount are visited, so trailing blank rows produce
        ' no issues.
        For colindex = 0 To Spread.ColumnCount - 1
            For rowindex = 0 To Spread.NonEmptyRowCount - 1
                ' The header Tag is read again for every row. Trimming means a tag made only of
                ' spaces compares equal to the empty string.
                ColName = Trim(Spread.ColumnHeader.Columns(colindex).Tag)
                If ColName = "" Then
                    ' The filter matches ElementName exactly. The element checks below run only
                    ' when dtMandatory has no row for this name.
                    If dtMandatory.Select("ElementName ='" & ColName.Trim & "'").Length <= 0 Then
                        Select Case ColName
                            Case "DescriptionOfRawMaterialsCategory", "RawMaterialsConsumed"
                                ' Blank cell text counts as missing. The issue row gets the
                                ' element's label, the fixed mandatory message and the source row
                                ' index, but no year or column index.
                                If Spread.Cells(rowindex, colindex).Text = "" Then
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = Message
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    ' Each grid row is resized to its preferred height so that
                                    ' longer label or message text is shown in full.
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            Case "DescriptionOfWorkInProgress", "WorkInProgress"
                                If Spread.Cells(rowindex, colindex).Text = "" Then
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = Message
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            Case "DescriptionOfFinishedGoods", "AmountOfSales", "AmountOfClosingInventory", "AmountOfOpeningInventory"
                                If Spread.Cells(rowindex, colindex).Text = "" Then
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = Message
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If

                            Case "AmountOfPurchasesOfTradedGoods", "AmountOfSalesOfTradedGoods"
                                If Spread.Cells(rowindex, colindex).Text = "" Then
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = Message
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            Case "DescriptionOfGoodsPurchased", "GoodsPurchased"
                                If Spread.Cells(rowindex, colindex).Text = "" Then
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = Message
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            Case "ValueConsumed", "PercentageOfConsumption"
                                If Spread.Cells(rowindex, colindex).Text = "" Then
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = Message
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            Case "NameOfDirector", "DirectorIdentificationNumberOfDirector", "DateOfBirthOfDirector", "DesignationOfDirector", "QualificationOfDirector", "SharesHeldByDirector", "SalaryToDirector", "DirectorRemuneration"
                                If Spread.Cells(rowindex, colindex).Text = "" Then
                                    blnValidateData = True
                                    ' This branch grows the grid by one row when the counter has
                                    ' reached its end, so the writes below stay in range.
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                                    ' Director issues are shown in blue and carry the rule text
                                    ' from LoadRule, the FY passed in, and both the row and the
                                    ' column index.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ColName, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = colindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            Case Else
                                ' blnMatchRows works as a once-only guard. After this fixed
                                ' message is written the flag is set to True, so later cells in
                                ' this or a later call add nothing more until other code clears
                                ' it.
                                If blnMatchRows = False Then
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = "Details of Raw Material Consumed"
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "'RawMaterialsConsumed' is entered for the Previous Year, corresponding value for Current Year should be entered."
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                    blnMatchRows = True
                                End If
                        End Select
                    End If

                    ' This check runs whether or not the dtMandatory branch above did, so one cell
                    ' can produce both kinds of issue.
                    If dtGreaterThanZero.Select("ElementName ='" & ColName.Trim & "'").Length > 0 Then

                        ' The sign checks read columns 1 and 2 of the current row, not colindex,
                        ' and treat column 1 as the current year and column 2 as the previous
                        ' year. Val returns 0 for blank or non-numeric text, so those cells pass.
                        ' A cell holding "-5" gives -5 and produces an issue marked Current Year.
                        If (Val(Spread.Cells(rowindex, 1).Text) < 0) Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ColName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ' Advancing after each write keeps the counter pointing at the next
                            ' free grid row.
                            ValidationRow = ValidationRow + 1

                        End If
                        ' This is the same test for the previous-year column. A row that is
                        ' negative in both columns yields two issue rows, one for each year.
                        If (Val(Spread.Cells(rowindex, 2).Text) < 0) Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ColName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ColName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = rowindex.ToString()
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1

                        End If
                    End If
                End If
            Next
        Next

    End Sub

End Module
