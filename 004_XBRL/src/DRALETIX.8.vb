' Walks a profit and loss grid row by row and writes one entry into the validation sheet of
' frmValidation for each cell that breaks a rule. Each row's element name comes from the tag or
' the text of column 0, and columns 1 and 2 hold the values reported as current year and previous
' year. Elements listed in dtMandatory get presence or date checks chosen by element name, and
' some only under a given report nature on frmCompanyIndex. Elements listed only in
' dtGreaterThanZero are checked for negative amounts. Every finding takes the same steps: grow the
' validation sheet if needed, fill label, rule, year and source row, fit the row height, and
' advance the shared ValidationRow counter.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Design
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Partial Module DRALETIX
	''' <summary>
	''' Checks one sheet and fills the validation list from its first row. Spread is passed ByRef
	''' but never reassigned here, so the caller's reference is left as it was.
	''' </summary>
	Public Sub ValidatePLSheet(ByRef Spread As SheetView)
		' Raised on entry and never lowered in this method, so it stays True after the pass
		' whether or not any finding was written.
		blnValidateData = True
		Dim RowCnt As Integer
		Dim ElementName As String
		Dim strCurrentYearName As String = "Current Year"
		Dim strPreviousYearName As String = "Previous Year"
		RowCnt = 0
		' Starts the shared write position at the top of the validation sheet, so this pass writes
		' its entries from row 0 onward over whatever was there.
		ValidationRow = 0
		ActiveSheet = Nothing
		' Publishes the sheet being checked through the shared ActiveSheet, so other module code
		' that reads it sees this grid during the pass.
		ActiveSheet = Spread
		' Only rows up to the last non-empty one are visited, so trailing blank rows never produce
		' findings.
		For RowCnt = 0 To Spread.NonEmptyRowCount - 1
            ' The tag wins over the visible text when it is set. A tag of Nothing compares equal
            ' to an empty string here, so untagged rows fall back to the cell text.
            If Spread.Cells(RowCnt, 0).Tag = "" Then
                ElementName = Trim(Spread.Cells(RowCnt, 0).Text)
            Else
                ElementName = Trim(Spread.Cells(RowCnt, 0).Tag)
            End If
            ' Runs once per row, and always before dtGreaterThanZero is consulted further down in
            ' the same pass of the loop.
            LoadGreaterThanZeroElement()
            ' Doubling single quotes keeps an element name that contains an apostrophe from ending
            ' the DataTable filter literal early. A name found here takes the mandatory branch
            ' only, even if it is also in dtGreaterThanZero, because the negative check sits in
            ' the ElseIf.
            If dtMandatory.Select("ElementName ='" + ElementName.Trim.Replace("'", "''") + "'").Length > 0 Then
                ' Named elements get their own rule. Any other mandatory element falls to Case
                ' Else, which requires both year columns to be filled.
                Select Case ElementName
                    Case "TaxExpenseOfDiscontinuingOperations"
                        ' Required only as a follow-on: the current-year cell is listed when the
                        ' row directly above has a trimmed, non-empty value in the same column and
                        ' this row's cell is empty.
                        If Trim(Spread.Cells(RowCnt - 1, 1).Text) <> "" And Spread.Cells(RowCnt, 1).Text = "" Then
                            ' The validation sheet grows by one row at a time, only when the write
                            ' position has run past its last row. For example, with RowCount 3 and
                            ' ValidationRow 3 the count becomes 4, and row 3 is then written.
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            ' Column 0 shows the element label and column 1 the rule text, both
                            ' looked up by element name. Column 3 is never written in this method.
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            ' Stores the source row index as text, tying the entry back to the row
                            ' of Spread that produced it.
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            ' Fits the row height to its content, since label and rule text can be
                            ' longer than one default row.
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                        ' Same follow-on rule as above for the previous-year column, compared with
                        ' the previous-year cell of the row directly above.
                        If Trim(Spread.Cells(RowCnt - 1, 2).Text) <> "" And Spread.Cells(RowCnt, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                    Case "ProfitLossOfMinorityInterest"
                        ' Applies only when the report nature reads Consolidated after trimming.
                        ' Under any other nature this element is never listed, even when both
                        ' cells are empty.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Consolidated" Then
                            ' Under Consolidated both year cells are required outright, with no
                            ' dependence on neighbouring rows. An empty current-year cell is
                            ' listed here and an empty previous-year cell below, so one row can
                            ' yield two entries.
                            If Spread.Cells(RowCnt, 1).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                            ' Previous-year counterpart of the check above. It runs whether or not
                            ' the current-year cell was listed.
                            If Spread.Cells(RowCnt, 2).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                        End If
                    Case "DisclosureOfRevenueExplanatoryTextBlock"
                        ' Only column 1 is required for this element, and the check trims first,
                        ' so a cell holding only spaces is listed. The previous-year column is
                        ' never checked, so this element yields at most one entry per row.
                        If Trim(Spread.Cells(RowCnt, 1).Text) = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            ' Same fields as the other entries, only written in a different order;
                            ' the order of these assignments has no effect on the result.
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                    Case "AmountOfDividendRemittedInForeignCurrency"
                        ' Applies only when the report nature reads Standalone; under any other
                        ' nature an empty cell for this element is not listed.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" Then
                            ' Under Standalone both year cells are required, each listed on its
                            ' own.
                            If Spread.Cells(RowCnt, 1).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                            If Spread.Cells(RowCnt, 2).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                        End If
                    Case "TotalNumberOfNonResidentShareholders"
                        ' Required when the row directly above holds a value greater than zero in
                        ' the same column. A cell with no value does not count as above zero, so
                        ' an empty row above raises nothing. For example, with 5000 above in
                        ' column 1 and an empty cell here, one current-year entry is written.
                        If (Spread.Cells(RowCnt - 1, 1).Value > 0) And Spread.Cells(RowCnt, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                        ' Previous-year counterpart, tested against column 2 of the row above,
                        ' independently of the current-year result.
                        If (Spread.Cells(RowCnt - 1, 2).Value > 0) And Spread.Cells(RowCnt, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                    Case "TotalNumberOfSharesHeldByNonResidentShareholdersOnWhichDividendsWereDue"
                        ' Looks two rows up. With the dividend amount at row 10, the shareholder
                        ' count at row 11 and this element at row 12, rows 11 and 12 both depend
                        ' on row 10, so a positive amount there makes each of them required.
                        If (Spread.Cells(RowCnt - 2, 1).Value > 0) And Spread.Cells(RowCnt, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                        ' Previous-year counterpart of the two-rows-up check, read from column 2.
                        If (Spread.Cells(RowCnt - 2, 2).Value > 0) And Spread.Cells(RowCnt, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                    Case "YearToWhichDividendsRelate"
                        ' Looks three rows up, which reaches the same amount row when the four
                        ' elements sit on consecutive rows. In the example above, row 13 is
                        ' required whenever row 10 holds a positive amount in the same column.
                        If (Spread.Cells(RowCnt - 3, 1).Value > 0) And Spread.Cells(RowCnt, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                        ' Previous-year counterpart of the three-rows-up check, read from column
                        ' 2.
                        If (Spread.Cells(RowCnt - 3, 2).Value > 0) And Spread.Cells(RowCnt, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                    Case "StartDateOfAccountingPeriodOfPartnershipFirmOrAssociationOfPersonsOrLimitedLiabilityPartnershipsInRespectOfWhichProfitOrLossesHaveBeenAccountedInCompanysBooksInCaseWhereYearEndingIsDifferentForPartnershipFirmOrAssociationOfPersonsOrLimitedLiabilityPartnershipsAndCompany"
                        ' An empty cell skips the date check. Filled text that is no date is
                        ' listed; a date is converted with CDate under the current culture, and
                        ' so is the incorporation date.
                        If Spread.Cells(RowCnt, 1).Text <> "" Then
                            ' OrElse stops after the IsDate test when the text is not a date, so
                            ' the cell is never passed to CDate in that case. A parsable date is
                            ' listed only when it falls after the incorporation date. For example,
                            ' with incorporation on 15 June 2019, a start of 1 April 2020 is
                            ' listed and a start of 1 April 2019 is not.
                            If Not IsDate(Spread.Cells(RowCnt, 1).Text) OrElse CDate(Spread.Cells(RowCnt, 1).Text) > CDate(frmCompanyIndex.mskDateOfIncorporation.Text) Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                        End If
                        ' Previous-year column under the same rule: left empty it is skipped, and
                        ' when filled it must be a date no later than the incorporation date.
                        If Spread.Cells(RowCnt, 2).Text <> "" Then
                            If Not IsDate(Spread.Cells(RowCnt, 2).Text) OrElse CDate(Spread.Cells(RowCnt, 2).Text) > CDate(frmCompanyIndex.mskDateOfIncorporation.Text) Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                        End If
                    Case "EndDateOfAccountingPeriodOfPartnershipFirmOrAssociationOfPersonsOrLimitedLiabilityPartnershipsInRespectOfWhichProfitOrLossesHaveBeenAccountedInCompanysBooksInCaseWhereYearEndingIsDifferentForPartnershipFirmOrAssociationOfPersonsOrLimitedLiabilityPartnershipsAndCompany"
                        ' An empty end date is not required here; the ordering rule below applies
                        ' only once a value is entered.
                        If Spread.Cells(RowCnt, 1).Text <> "" Then
                            ' The end date is compared with the start date in the row directly
                            ' above. When that row holds no date, the end date cannot be checked
                            ' and is listed as well.
                            If Not IsDate(Spread.Cells(RowCnt - 1, 1).Text) OrElse CDate(Spread.Cells(RowCnt, 1).Text) < CDate(Spread.Cells(RowCnt - 1, 1).Text) Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                        End If
                        ' Previous-year end date, compared with the previous-year start date in
                        ' column 2 of the row directly above.
                        If Spread.Cells(RowCnt, 2).Text <> "" Then
                            ' Same ordering rule as the current-year check: an end date earlier
                            ' than the start date above is listed, and equal dates pass.
                            If Not IsDate(Spread.Cells(RowCnt - 1, 2).Text) OrElse CDate(Spread.Cells(RowCnt, 2).Text) < CDate(Spread.Cells(RowCnt - 1, 2).Text) Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow += 1
                            End If
                        End If
                    Case Else
                        ' Default rule for mandatory elements: each year column must hold
                        ' something other than spaces, and each empty column is listed as its own
                        ' entry.
                        If Trim(Spread.Cells(RowCnt, 1).Text) = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            ' Only entries from this default branch get a blue label, which sets
                            ' them apart in the list from the entries of the element-specific
                            ' rules.
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                        ' Previous-year half of the default rule. It runs even when the
                        ' current-year cell was already listed.
                        If Trim(Spread.Cells(RowCnt, 2).Text) = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow += 1
                        End If
                End Select
            ElseIf dtGreaterThanZero.Select("ElementName ='" + ElementName.Trim.Replace("'", "''") + "'").Length > 0 Then
                ' Val reads only the leading numeric part, so empty or non-numeric text gives 0
                ' and is not listed. For example, "-1,000" reads as -1 and is listed, while
                ' "(1000)" reads as 0 and is not. Zero itself is allowed.
                If Val(Spread.Cells(RowCnt, 1).Text) < 0 Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow += 1
                End If
                ' Previous-year counterpart of the negative check. Only negative amounts are
                ' listed here, never empty cells.
                If Val(Spread.Cells(RowCnt, 2).Text) < 0 Then
                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount += 1
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(ElementName, False, "")
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = RowCnt.ToString
                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                    ValidationRow += 1
                End If
            End If
        Next
    End Sub
End Module
