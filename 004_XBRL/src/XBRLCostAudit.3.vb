Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Partial Module XBRLCostAudit

    ''' <summary>
    ''' This checks every mandatory element on one sheet of the cost audit report and appends a row
    ''' to frmValidation's list for each finding. Sheets listing elements by row use column 1 for
    ''' the current year and column 2 for the previous year. Other sheets are walked column by
    ''' column. Some rules read cells at fixed offsets or fixed rows, other forms' grids, or rows
    ''' saved for DRALETIX.intCompanyID and DRALETIX.intNatureOfReport.
    ''' </summary>
    Public Sub ValidateCostAuditReport(ByRef Spread As FarPoint.Win.Spread.SheetView)
        '*****Validation having custom cell validation by changing BgColor
        '*****Multiple columns can be validated and column changes are in Case else. Logic is hard coded.
        DRALETIX.blnValidateData = True
        ' i is the row of Spread under check. Besides naming the row in each entry, it anchors
        ' every relative read in the arms below, such as the row above (i - 1), seven or eight
        ' rows up, and the per-unit gaps of 30 and 32 rows, so those rules hold only while the
        ' sheet keeps its fixed row layout.
        Dim i As Integer
        ' J is also read inside the second Select Case, where J - 1 names the single cell being
        ' checked on sheets that are walked column by column.
        Dim J As Integer
        ' strElementName is reassigned on each pass whenever a name can be read. When the column
        ' guard below fails, it keeps whatever it held before, starting from the empty string set
        ' ahead of the row loop.
        Dim strElementName As String
        ' dblValue is a scratch number shared by several arms. Each arm that reads it assigns it
        ' first, to 0 or to a computed difference, so no value carries over from one element's
        ' check into another's.
        Dim dblValue As Double
        ' These two texts fill validation column 2 for entries tied to a year. Entries about grid
        ' members put the member column's label there instead.
        Dim strCurrentYearText As String
        Dim strPreviousYearText As String
        ' Declared without an initializer, blnHeader takes VB's default of False for each call.
        Dim blnHeader As Boolean
        ' cr serves only the profit or loss arm that reads the saved coverage answer. The other
        ' database arms open their own readers and close them before they finish.
        Dim cr As SqlDataReader
        strCurrentYearText = "Current Year"
        strPreviousYearText = "Previous Year"
        ' Both counters get explicit starting values here, and J is reset again for each row
        ' below.
        i = 0
        J = 0

        ' ValidationRow is the next row of the validation list to write. Starting at 0 writes this
        ' sheet's findings from the top of the list.
        DRALETIX.ValidationRow = 0
        ' DRALETIX.ActiveSheet is module-wide state. It is cleared and then pointed at the sheet
        ' under check, and this method never resets it afterwards.
        DRALETIX.ActiveSheet = Nothing
        DRALETIX.ActiveSheet = Spread
        ' Starting from an empty name means that a pass which reads no name checks the empty
        ' string. The first Select Case has an empty arm for it and the second has none, so
        ' nothing is reported for it.
        strElementName = ""
        ' NonEmptyRowCount stops at the last row holding data, so blank rows below it are never
        ' visited.
        For i = 0 To Spread.NonEmptyRowCount - 1
            ' Resetting J for each row makes every row's column walk start again at column header
            ' 0, whatever the previous row left in it.
            J = 0
            ' Sheets marked by the lavender first column never advance J, so "Loop While J > 0"
            ' ends this Do after one pass per row. On other sheets each pass reads the next column
            ' header's tag as the element name and advances J. The Do ends once J passes the last
            ' column. With 4 columns the passes read headers 0, 1, 2 and 3 and leave with J = 4.
            ' After each pass, J - 1 is the column whose header supplied strElementName.
            Do
                '*****Checks for the element name from the Cell value or Cell tag
                If Spread.Cells(i, 0).BackColor = Color.FromArgb(192, 192, 255) Or Spread.Columns.Get(0).BackColor = Color.FromArgb(192, 192, 255) Then
                    ' A non-empty tag overrides the visible text. A tag of Nothing compares equal
                    ' to "" in VB string comparison, so untagged cells fall back to their text.
                    If Spread.Cells(i, 0).Tag = "" Then
                        ' Trim strips surrounding spaces, so a label typed with padding still
                        ' matches a mandatory element name exactly in the lookup and in the Select
                        ' Case.
                        strElementName = Trim(Spread.Cells(i, 0).Text)
                    Else
                        ' Tag is an Object. Trim converts it to a String before it becomes the
                        ' element name.
                        strElementName = Trim(Spread.Cells(i, 0).Tag)
                    End If
                Else
                    ' The guard keeps Get(J) within the header's columns. When it fails, this pass
                    ' reuses the name from the previous pass.
                    If J <= Spread.ColumnCount - 1 Then
                        ' On column-walked sheets the name comes from the column header's tag, so
                        ' every row in one column is checked under the same element name.
                        strElementName = Spread.ColumnHeader.Columns.Get(J).Tag
                    End If
                    ' J advances whether or not a name was read, which lets the Do condition end
                    ' the walk after the last column.
                    J += 1
                End If
                '*****Checks for MANADATORY ELEMENTS as per List of ELR's
                If DRALETIX.dtMandatoryCost.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then

                    ' The mandatory lookup used the trimmed name, but this Select Case compares
                    ' the name as it stands. A header tag with surrounding spaces therefore passes
                    ' the lookup and is then handled by Case Else.
                    Select Case strElementName
                        ' These company index items need only a current-year value in column 1.
                        ' Unlike Case Else, this arm checks no previous-year column and sets no
                        ' ForeColor on the label.
                        Case "CorporateIdentityNumberOrForeignCompanyRegistrationNumber", "NameOfCompany", "AddressOfRegisteredOfficeOrOfPrincipalPlaceOfBusinessInIndiaOfCompany", "AddressOfCorporateOfficeOfCompany", "EmailAddressOfCompany", "LevelOfRoundingUsedInCostStatements", "NumberOfCostAuditorsForReportingPeriod", "WhetherCostAuditorsReportHasBeenQualifiedOrHasAnyReservationsOrContainsAdverseRemarks", "WhetherCompanyHasRelatedPartyTransactionsForSaleOrPurchaseOfGoodsOrServices", "ReportingCurrencyOfEntity"
                            'frmCompanyIndex
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                ' The validation list grows one row at a time, only when
                                ' ValidationRow reaches its end. Every write below therefore lands
                                ' on an existing row.
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    ' Rows left from an earlier call are reused from the top and
                                    ' overwritten. Only the cells that the new entry writes are
                                    ' changed.
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                ' An entry holds the label in column 0, the rule text in column 1,
                                ' the year or column label in column 2, and the source row index
                                ' in column 4. Some entries add the source column in column 5.
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                ' GetLabel supplies the display label and LoadRule the rule text.
                                ' Both take the element name, and every call in this method passes
                                ' the same True flag to each.
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                ' The row height is reset to fit the rule text, which is often
                                ' long.
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                ' ValidationRow advances only after every cell of the entry has
                                ' been filled, so the next entry always starts on a fresh row.
                                DRALETIX.ValidationRow += 1
                            End If

                        ' A blank start date gives one entry. A filled one is compared with the
                        ' incorporation date instead, so this arm reports at most one problem for
                        ' the row.
                        Case "DateOfStartOfReportingPeriod"
                            'frmCompanyIndex
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            Else
                                ' The start date may not fall before the incorporation date on the
                                ' company index form. The check is skipped while that mask is
                                ' blank or shows only "  /  /". CDate parses with the current
                                ' culture and raises an error on text it cannot read as a date.
                                If frmCompanyIndex.mskDateOfIncorporation.Text <> "" And frmCompanyIndex.mskDateOfIncorporation.Text <> "  /  /" Then
                                    ' Both sides go through CDate, and the test is a strict
                                    ' less-than. A start date equal to the incorporation date
                                    ' passes, and only an earlier one adds an entry.
                                    If CDate(Spread.Cells(i, 1).Text) < CDate(frmCompanyIndex.mskDateOfIncorporation.Text) Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                End If
                            End If

                        ' The end date follows the same two-step rule as the start date. A blank
                        ' is reported first, and only a filled end date is compared with the row
                        ' above.
                        Case "DateOfEndOfReportingPeriod"
                            'frmCompanyIndex
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            Else
                                ' The start of the reporting period is expected in the row
                                ' directly above. The end date may not fall before it. The check
                                ' is skipped while that cell is blank or holds only the "  /  /"
                                ' mask pattern.
                                If Spread.Cells(i - 1, 1).Text <> "" And Spread.Cells(i - 1, 1).Text <> "  /  /" Then
                                    ' Equal start and end dates pass. Only an end date strictly
                                    ' earlier than the start adds an entry.
                                    If CDate(Spread.Cells(i, 1).Text) < CDate(Spread.Cells(i - 1, 1).Text) Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                End If
                            End If

                        ' The empty arms here keep these names out of Case Else, which would
                        ' otherwise flag a blank column 1. The same applies to the empty arms for
                        ' "", signing date and ShareCapital.
                        Case "DateOfStartOfFirstPreviousFinancialYear"

                        ' This arm makes no date comparison. It only pairs the end date with the
                        ' start date one row above.
                        Case "DateOfEndOfFirstPreviousFinancialYear"
                            ' The previous-year end date is required only once the start date in
                            ' the row above is filled. Both can be left blank together.
                            If Spread.Cells(i - 1, 1).Text <> "" And Spread.Cells(i, 1).Text = "" Then
                                ' Neither cell is trimmed in this test, so a cell holding only
                                ' spaces counts as filled on either side.
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                ' The entry is labelled Current Year even though the dates belong
                                ' to the first previous financial year.
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        ' The board meeting date must be present. Once it is filled, it is
                        ' compared with a date a fixed distance up the sheet.
                        Case "DateOfBoardOfDirectorsMeetingInWhichAnnexureToCostAuditReportWasApproved"
                            'frmCompanyIndex
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            Else
                                ' The meeting date may not fall before the date held seven rows up
                                ' on this sheet. Moving rows between the two breaks this offset. A
                                ' blank or mask-only cell there skips the check.
                                If Spread.Cells(i - 7, 1).Text <> "" And Spread.Cells(i - 7, 1).Text <> "  /  /" Then
                                    ' Equal dates pass here too. Only a meeting date strictly
                                    ' earlier than the date seven rows up is reported.
                                    If CDate(Spread.Cells(i, 1).Text) < CDate(Spread.Cells(i - 7, 1).Text) Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                End If
                            End If

                        ' The explanation must agree with the yes or no answer in the row above.
                        ' YES requires text and NO forbids it. Any other answer, including a
                        ' blank, adds no entry.
                        Case "ConsolidatedQualificationsReservationsOrAdverseRemarksOfAllCostAuditorsExplanatory"
                            'frmCompanyIndex
                            If Trim(UCase(Spread.Cells(i - 1, 1).Text)) = "YES" And Spread.Cells(i, 1).Text = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1

                            ElseIf Trim(UCase(Spread.Cells(i - 1, 1).Text)) = "NO" And Spread.Cells(i, 1).Text <> "" Then
                                ' The NO case writes the same label, rule text and year as the YES
                                ' case, so the entry does not say which of the two conditions
                                ' failed.
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        ' Firm registration numbers are checked across the member columns of this
                        ' row, not in column 1 alone. The scan runs from column 1 to the last
                        ' filled column.
                        Case "FirmsRegistrationNumber"
                            'frmCompanyIndex

                            For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1

                                ' Each auditor occupies one column, with the category in the row
                                ' above. The registration number is required only where that
                                ' category reads FIRM. The entry carries the column label so the
                                ' user can tell which auditor it refers to.
                                If Trim(UCase(Spread.Cells(i - 1, iCol).Text)) = "FIRM" And Trim(Spread.Cells(i, iCol).Text) = "" Then
                                    ' Each FIRM column with a blank number gives its own entry.
                                    ' Two such auditors therefore yield two entries that share the
                                    ' same row index.
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If

                            Next

                        ' When this name is not mandatory, it falls to the second Select Case
                        ' instead and joins the list of names checked there for blank cells.
                        Case "DateOfSigningCostAuditReportAndAnnexureByCostAuditor"

                        ' The whole policy block is judged from the abstract's own row. The single
                        ' entry records that row's index, not the row of any blank cell found.
                        Case "CostAccountingPolicyAbstract"
                            ' Rows 1 to 12 are fixed positions and do not depend on i. One entry
                            ' covers any number of blanks among them.
                            If Trim(Spread.Cells(1, 1).Text) = "" Or Trim(Spread.Cells(2, 1).Text) = "" Or Trim(Spread.Cells(3, 1).Text) = "" Or Trim(Spread.Cells(4, 1).Text) = "" Or Trim(Spread.Cells(5, 1).Text) = "" Or Trim(Spread.Cells(6, 1).Text) = "" Or Trim(Spread.Cells(7, 1).Text) = "" Or Trim(Spread.Cells(8, 1).Text) = "" Or Trim(Spread.Cells(9, 1).Text) = "" Or Trim(Spread.Cells(10, 1).Text) = "" Or Trim(Spread.Cells(11, 1).Text) = "" Or Trim(Spread.Cells(12, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                ' This entry's label is drawn in blue, as in several arms below.
                                ' The company index arms above leave ForeColor untouched.
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        ' The element name comes up on this sheet, but the cells checked belong to
                        ' the grid on frmCostProductActivityGroup.
                        Case "ProductOrActivityGroupTable"
                            ' The product table lives on another form's grid. When that grid has
                            ' no data rows, one entry is made and no per-cell checks run.
                            If frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.NonEmptyRowCount <= 0 Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                ' The entry uses row i of this sheet, since no product-grid cell
                                ' exists to point at.
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            Else
                                ' blnYesNoAnswer records whether any row of the grid answers Yes
                                ' to coverage under cost audit. It starts False on every visit of
                                ' this arm.
                                Dim blnYesNoAnswer As Boolean
                                blnYesNoAnswer = False
                                '*****Checks whether 'WhetherProductOrActivityGroupCoveredUnderCostAudit' should have answer then answer for all the dimension members
                                For iRow As Integer = 0 To frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.NonEmptyRowCount - 1
                                    ' Each cell is judged by its column's tag, not its position.
                                    ' Only the explanation column depends on where its neighbour
                                    ' sits.
                                    For iColumn As Integer = 0 To frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.NonEmptyColumnCount - 1

                                        ' strElement is an Object because a column tag is one. The
                                        ' comparisons below are therefore late-bound string
                                        ' comparisons.
                                        Dim strElement As Object
                                        strElement = frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Columns.Get(iColumn).Tag
                                        '*****Checks whether at least one 'WhetherProductOrActivityGroupCoveredUnderCostAudit' has answer as Yes
                                        If strElement = "WhetherProductOrActivityGroupCoveredUnderCostAudit" Then
                                            ' One "Yes" in any row is enough, compared without
                                            ' regard to case after trimming.
                                            If Trim(UCase(frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Cells(iRow, iColumn).Text)) = "YES" Then
                                                ' Once set, the flag stays True for the rest of the
                                                ' scan, and later rows cannot clear it.
                                                blnYesNoAnswer = True
                                            End If
                                        ElseIf strElement = "WhetherPreviousYearFiguresAreReported" OrElse strElement = "NameOfProductOrActivityGroup" OrElse strElement = "ProductOrActivityGroupCode" OrElse strElement = "FourDigitCETAChapterHeadingsIncludedInProductOrActivityGroup" OrElse strElement = "NetOperationalRevenueOfProductOrActivityGroup" OrElse strElement = "WhetherProductOrActivityGroupCoveredUnderCostAudit" Then
                                            'WhetherPreviousYearFiguresAreReported, NameOfProductOrActivityGroup, ProductOrActivityGroupCode, FourDigitCETAChapterHeadingsIncludedInProductOrActivityGroup
                                            '*****Checks whether all the ELR's fall in the dimension are entered or not
                                            If Trim(frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Cells(iRow, iColumn).Text) = "" Then
                                                ' Each blank cell in these columns gives its own
                                                ' entry, so a row with three blank required columns
                                                ' adds three entries.
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                ' The label comes from the product grid column's
                                                ' tag, not from strElementName, so the entry names
                                                ' the blank column itself.
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Columns.Get(iColumn).Tag, "", True)
                                                ' A fixed rule text is written here instead of
                                                ' LoadRule's text.
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "It is Mandatory"
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                                ' Columns 4 and 5 of these entries locate the cell
                                                ' on the product grid, not on Spread.
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = iRow.ToString
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = iColumn.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        ElseIf strElement = ("DetailsForNotReportingPreviousYearFiguresExplanatory") Then
                                            '*****Checks whether 'DetailsForNotReportingPreviousYearFiguresExplanatory' ELR entered or not when user selected as 'NO' for 'WhetherPreviousYearFiguresAreReported'
                                            If Trim(UCase(frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Cells(iRow, iColumn - 1).Text)) = "NO" And Trim(frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Cells(iRow, iColumn).Text) = "" Then
                                                ' For example, with the previous-year answer in
                                                ' column 4 and the explanation in column 5, NO in
                                                ' column 4 and a blank column 5 add one entry. YES
                                                ' leaves the explanation optional.
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                ' This relabels column 2 of the whole validation
                                                ' list, not only this entry, and the new label stays
                                                ' for every later entry.
                                                frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "ProductOrActivityGroupTable"
                                                ' Unlike the blank-cell entries above, this one
                                                ' takes its rule text from LoadRule for the
                                                ' explanation column's tag.
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Columns.Get(iColumn).Tag, "", True)
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.Columns.Get(iColumn).Tag, True, "")
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = iRow.ToString
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = iColumn.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        End If
                                    Next
                                Next
                                '*****If no product group is covered under cost audit, add a validation entry
                                If blnYesNoAnswer = False And frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1.NonEmptyRowCount > 0 Then

                                    ' This entry is written only after the whole grid has been
                                    ' scanned, so it appears below every blank-cell entry from the
                                    ' same grid.
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    ' This sets the same column 2 header as the explanation check
                                    ' does. Column 2 of this entry itself is left unwritten.
                                    frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "ProductOrActivityGroupTable"
                                    ' The label and rule name the coverage element directly, since
                                    ' no single cell holds the failing answer.
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel("WhetherProductOrActivityGroupCoveredUnderCostAudit", "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule("WhetherProductOrActivityGroupCoveredUnderCostAudit", True, "")
                                    ' The location is fixed at row 0, column 6 of the product
                                    ' grid. It must follow that grid's layout if its columns move.
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = 0.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 6.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        Case ""

                        ' Whether this profit or loss is required depends on an answer saved in
                        ' the database, not on any cell of the open sheets.
                        Case "ProfitLossFromProductOrActivityGroupsUnderCostAudit"
                            '*****It is a mandatory element based on which user input shall happen.
                            Dim cmd1 As New SqlClient.SqlCommand
                            ' The year, company and report type are passed as parameters, so none
                            ' of them is spliced into the SQL text.
                            DRALETIX.StrSql = "Select WhetherProductOrActivityGroupCoveredUnderCostAudit From [Compliance - QuantitativeInformationDetails] Where FY = @FY And CompanyID = @CompanyID And ReportType = @ReportType"
                            ' The command runs on the shared connection DRALETIX.cnDraleTix, which
                            ' must already be open when ExecuteReader is called.
                            cmd1 = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
                            ' If() turns a Nothing year into "". AddWithValue with a Nothing value
                            ' leaves the parameter unsupplied, and ExecuteReader then fails.
                            cmd1.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
                            ' CompanyID and ReportType come from shared state and have to match
                            ' the rows saved for the report being validated.
                            cmd1.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
                            cmd1.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
                            ' ExecuteReader returns a forward-only reader, and only its first
                            ' record is read below.
                            cr = cmd1.ExecuteReader
                            ' When the query returns no row, the value is treated as not required
                            ' and nothing is added.
                            If cr.Read Then
                                ' Only the first row returned is consulted. A null answer becomes
                                ' "". The test against "Yes" is case-sensitive after trimming, so
                                ' "YES" or "yes" does not make the profit or loss entry required.
                                If Trim(IIf(IsDBNull(cr("WhetherProductOrActivityGroupCoveredUnderCostAudit")) = True, "", cr("WhetherProductOrActivityGroupCoveredUnderCostAudit"))) = "Yes" And Trim(Spread.Cells(i, 1).Text) = "" Then
                                    ' This arm adds at most one entry per row, because only the
                                    ' first returned record is ever read.
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                    ' Exit Do skips the Close after this If, so the reader is
                                    ' closed here first. On this row-oriented sheet J is 0, and
                                    ' the Do would end after this pass anyway.
                                    cr.Close()
                                    Exit Do
                                End If
                            End If
                            ' This Close runs on every path that does not leave through Exit Do,
                            ' including when Read found no row.
                            cr.Close()

                        ' As with the policy abstract, rows 1 to 5 are fixed positions. One blue
                        ' entry, recorded at the abstract's own row, covers any blanks among them.
                        Case "ComplianceReportAbstract"
                            'See whether the values entered are right in the rows from 1 to 5.
                            If Trim(Spread.Cells(1, 1).Text) = "" Or Trim(Spread.Cells(2, 1).Text) = "" Or Trim(Spread.Cells(3, 1).Text) = "" Or Trim(Spread.Cells(4, 1).Text) = "" Or Trim(Spread.Cells(5, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        ' A blank value is reported. A filled one must equal the total margin
                        ' saved for all product or activity groups.
                        Case "ProfitLossForAuditedProductOrActivityGroups"
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1

                            Else
                                Dim cmd1 As New SqlClient.SqlCommand
                                ' The total is reset before summing, so margins from earlier rows
                                ' or earlier calls never accumulate.
                                dblValue = 0
                                ' The margins summed are the ones saved for DRALETIX.strFY, the
                                ' company and the report type. Figures edited on other forms but
                                ' not yet saved are not seen.
                                DRALETIX.StrSql = "Select AmountOfMarginAsPerCostAccounts From [Cost - AbridgedCostStatementOfProductOrActivityGroupDetails] Where FY = @FY And CompanyID = @CompanyID And ReportType = @ReportType"
                                cmd1 = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
                                cmd1.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
                                cmd1.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
                                cmd1.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
                                ' crMargin is a separate reader from cr, and it is closed before
                                ' any entry is written.
                                Dim crMargin As SqlDataReader
                                crMargin = cmd1.ExecuteReader
                                ' When no rows match, the loop never runs and the total stays 0.
                                ' Only a value that Val reads as 0 then passes.
                                While crMargin.Read
                                    ' Null margins add nothing because Val("") is 0. The total
                                    ' covers every product group row saved for this company, year
                                    ' and report type. For example, margins of 1200.5 and -200.25
                                    ' total 1000.25.
                                    dblValue += Val(IIf(IsDBNull(crMargin("AmountOfMarginAsPerCostAccounts")) = True, "", crMargin("AmountOfMarginAsPerCostAccounts")))
                                End While
                                ' Closing here releases the connection before a later arm runs its
                                ' own command.
                                crMargin.Close()
                                ' The comparison is exact. Val stops at the first character it
                                ' cannot read. With a total of 1000.25, "1,000.25" reads as 1 and
                                ' is flagged, while "1000.25" passes.
                                If Val(Spread.Cells(i, 1).Text) <> dblValue Then
                                    ' A mismatch writes the same label and rule as the blank case,
                                    ' so the entry text does not say which of the two applied.
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        ' This figure only has to be present. No comparison with saved data is
                        ' made.
                        Case "ProfitLossAsPerFinancialAccounts"
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        ' These names reach this arm only when they are listed as mandatory.
                        ' Otherwise the second Select Case handles them.
                        Case "NameOfProductOrActivityGroup", "ProductOrActivityGroupCode", "RatioOfOperatingExpenses"
                            ' Only rows 1 and 2 are checked. The loop runs to ColumnCount - 1, so
                            ' columns past the last filled one are also reported when blank,
                            ' unlike the loops that stop at NonEmptyColumnCount.
                            If i = 1 Or i = 2 Then
                                ' Each blank member column on the row gives its own entry, but the
                                ' entries record only the row, not which column was blank.
                                For iCol As Integer = 1 To Spread.ColumnCount - 1
                                    ' The cell is not trimmed, so spaces alone count as a value.
                                    If Spread.Cells(i, iCol).Text = "" Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                Next
                            End If

                        Case "NetRevenueFromOperationsOfCompanyForValueAddition"
                            ' Net revenue must equal the gross revenue two rows up less the taxes
                            ' one row up, as the sheet's formula makes it. The difference is
                            ' rounded to the 8 decimals a cell shows at most, so 1000.01 - 10.07
                            ' matches the 989.94 shown.
                            dblValue = Math.Round(Val(Trim(Spread.Cells(i - 2, 1).Text)) - Val(Trim(Spread.Cells(i - 1, 1).Text)), 8)
                            ' A blank value is reported as missing before any comparison, so a
                            ' blank cell never also receives the mismatch entry.
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            ElseIf Val(Trim(Spread.Cells(i, 1).Text)) <> dblValue Then
                                ' Blank gross revenue or taxes read as 0 through Val, so with
                                ' taxes blank the net must equal the gross. For example, gross
                                ' 5000 with blank taxes needs a net of 5000.
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                ' The mismatch entry repeats the blank entry's label and rule, so
                                ' the list cannot tell the two cases apart.
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        ' Only the current-year column is checked, and the only rule is that the
                        ' amount is not below zero.
                        Case "CostOfMaterialsConsumedOfCompany"
                            ' Zero is the lower bound. -0.5 is below it and is reported, while 0
                            ' passes.
                            dblValue = 0

                            ' A negative amount is flagged. A blank cell reads as 0 through Val
                            ' and passes.
                            If Val(Trim(Spread.Cells(i, 1).Text)) < dblValue Then
                                ' Text that Val cannot read from its first character, such as a
                                ' leading letter, reads as 0 and passes this test.
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        ' Eight rows is a fixed distance in this sheet's layout. Inserting rows
                        ' between the two figures changes which cell is compared.
                        Case "DistributionOfEarnings"

                            ' The value must equal the earnings available for distribution, eight
                            ' rows up on this sheet. Both are read with Val, so two blank cells
                            ' pass as 0 = 0.
                            If Val(Trim(Spread.Cells(i, 1).Text)) <> Val(Trim(Spread.Cells(i - 8, 1).Text)) Then
                                ' Val reads only the leading numeric text, so 1200 and 1200abc
                                ' compare equal and pass.
                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                DRALETIX.ValidationRow += 1
                            End If

                        Case "ShareCapital"

                        ' The CIN check runs once per row of the related party grid. Columns 1, 2
                        ' and 5 are fixed positions in that grid's layout.
                        Case "CINOfRelatedParty"
                            ' The country sits in column 5 and is compared trimmed and
                            ' upper-cased. Only INDIA triggers the CIN and PAN check.
                            If Trim(UCase(Spread.Cells(i, 5).Text)) = "INDIA" Then
                                ' An entry is made only when CIN (column 1) and PAN (column 2) are
                                ' both blank. Filling either one clears it, and the entry then
                                ' points at column 1.
                                If Trim(Spread.Cells(i, 1).Text) = "" And Trim(Spread.Cells(i, 2).Text) = "" Then
                                    ' One entry covers both missing identifiers, with the PAN
                                    ' format note appended to the loaded rule text.
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "") & " and PAN Should be valid as per Income_tax_PAN  format."
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    ' The outer test trimmed both cells, but these tests do not.
                                    ' Column 5 gets 1 when column 1 is truly empty, and 2 only
                                    ' when column 1 holds nothing but spaces.
                                    If Spread.Cells(i, 1).Text = "" And Spread.Cells(i, 2).Text = "" Then
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 1.ToString
                                    ElseIf Spread.Cells(i, 1).Text = "" Then
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 1.ToString
                                    Else
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 2.ToString
                                    End If

                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        ' Related party rows are checked one at a time. Column 6 is upper-cased
                        ' before comparing, so the member name matches in any letter case.
                        Case "AggregateQuantityOfRelatedPartyTransaction"
                            ' The nature of the transaction sits in column 6. For product sales or
                            ' purchases, the quantity in column 9 is required.
                            If Trim(UCase(Spread.Cells(i, 6).Text)) = "SALEOFPRODUCTMEMBER" Or Trim(UCase(Spread.Cells(i, 6).Text)) = "PURCHASEOFPRODUCTMEMBER" Then
                                ' Any other nature, including a blank column 6, leaves the
                                ' quantity optional.
                                If Trim(Spread.Cells(i, 9).Text) = "" Then
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    ' Column 5 points at the quantity cell in column 9, not at the
                                    ' column the element name came from.
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 9.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        Case "AverageTransferPriceOfRelatedPartyTransaction"
                            ' The same nature test makes the average transfer price in column 10
                            ' required.
                            If Trim(UCase(Spread.Cells(i, 6).Text)) = "SALEOFPRODUCTMEMBER" Or Trim(UCase(Spread.Cells(i, 6).Text)) = "PURCHASEOFPRODUCTMEMBER" Then
                                ' Column 10 is trimmed before the test, so spaces alone count as
                                ' blank.
                                If Trim(Spread.Cells(i, 10).Text) = "" Then
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 10.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        ' Column 12 is trimmed first, so a cell of spaces does not make the basis
                        ' required.
                        Case "BasisAdoptedToDetermineNormalPriceOfRelatedPartyTransaction"
                            ' Once column 12 holds anything, the basis in column 14 is required.
                            If Trim(UCase(Spread.Cells(i, 12).Text)) <> "" Then
                                If Trim(Spread.Cells(i, 14).Text) = "" Then
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    ' The entry points at column 14, the cell to be filled.
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 14.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        Case "DescriptionOfOtherBasisAdoptedToDetermineNormalPrice"
                            ' Column 14 is compared trimmed and upper-cased against the upper-case
                            ' wording of the "other method" choice. Any other basis leaves the
                            ' description in column 15 optional.
                            If Trim(UCase(Spread.Cells(i, 14).Text)) = "SUCH OTHER METHOD AS MAY BE PRESCRIBED BY THE BOARD" Then
                                ' The description is judged only by whether anything remains after
                                ' trimming.
                                If Trim(Spread.Cells(i, 15).Text) = "" Then
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = 15.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If
                            End If

                        ' Case Else receives every mandatory name that has no arm of its own
                        ' above.
                        Case Else

                            ' These three names get no blank check in column 1 here. Their rules
                            ' live in the arms above or in the second Select Case.
                            If strElementName <> "PermanentAccountNumberOfRelatedParty" And strElementName <> "CostPerUnitDetailsOfProductOrActivityGroupAbstract" And strElementName <> "RatioOfMaterialsIncludingProcessMaterialsCost" Then

                                ' Every other mandatory name needs a current-year value in column
                                ' 1.
                                If Trim(Spread.Cells(i, 1).Text) = "" Then
                                    ' The current-year entry is written before the previous-year
                                    ' one, so a row missing both values lists the current year
                                    ' first.
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If

                                ' Sheets with a third visible column carry previous-year values.
                                ' Blanks there are reported under "Previous Year" rather than "Current Year".
                                If Spread.ColumnCount = 3 And Spread.Columns.Get(2).Visible = True Then
                                    ' The header change is made once per call, on the first
                                    ' three-column row, because blnHeader starts False on each
                                    ' call.
                                    If Not blnHeader Then
                                        ' Relabelling column 2 as Financial Year and showing it
                                        ' gives the Current Year and Previous Year texts a
                                        ' matching header.
                                        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Financial Year"
                                        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
                                        ' Column 1 gives up the width that column 2 takes, keeping
                                        ' the two together at the same total. For example, widths
                                        ' 500 and 120 become 380 and 120.
                                        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
                                        blnHeader = True
                                    End If

                                    ' The previous-year column is trimmed too, so spaces alone
                                    ' count as blank.
                                    If Trim(Spread.Cells(i, 2).Text) = "" Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).ForeColor = Color.Blue
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = LoadRule(strElementName, True, "")
                                        ' This is the only entry that uses the Previous Year text.
                                        ' Every other entry writes Current Year or a column label.
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strPreviousYearText
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If

                                End If

                            End If

                    End Select


                Else
                    ' Names not listed as mandatory still get conditional checks: filled rows,
                    ' positive amounts, SRN order, or saved cost statements.
                    Select Case strElementName
                        ' These arms run only for names the mandatory lookup did not find. A name
                        ' listed in both Select Case blocks, such as ProductOrActivityGroupCode,
                        ' is handled by the first block when mandatory and by this arm otherwise.
                        Case "ProductOrActivityEightDigitCode", "NameOfRelatedParty", "CountryOfRelatedParty", "NameOfProductOrActivity", "NameOfProductOrActivityGroup", "ProductOrActivityGroupCode", "AggregateAmountOfTransaction", "WhetherCostAuditorIsLeadAuditor", "CategoryOfCostAuditor", "NameOfCostAuditorOrCostAuditorsFirm", "PermanentAccountNumberOfCostAuditorOrCostAuditorsFirm", "AddressOfCostAuditorOrCostAuditorsFirm", "EmailIDOfCostAuditorOrCostAuditorsFirm", "NameOfMemberSigningReport", "MembershipNumberOfMemberSigningReport", "CostAuditOrderDate", "CostAuditOrderNumber", "NameOfProductOrIndustry", "SRNNumberOfForm23C", "NumberOfAuditCommitteeMeetingAttendedByCostAuditorDuringYear", "DateOfSigningCostAuditReportAndAnnexureByCostAuditor", "PlaceOfSigningCostAuditReportAndAnnexureByCostAuditor", "DisclosureRelatingToAvailabilityOfInformationAndExplanationForPurposeOfCostAuditExplanatory", "DisclosureRelatingToMaintenanceOfCostRecordsAsPerApplicableCostAccountingRecordsRulesExplanatory", "DisclosureRelatingToAvailabilityOfCostRecordsOfBranchesNotVisitedExplanatory", "DisclosureRegardingAvailabilityOfInformationAsPerCompaniesAct1956Explanatory", "DisclosureRegardingConformityOfBooksAndRecordsWithCostAccountingStandardsAndGACAPExplanatory", "DisclosureRelatingToAdequacyOfInternalAuditOfCostRecordsExplanatory", "DisclosureRelatingToAvailabilityOfAuditedAndCertifiedCostStatementsAndSchedulesForEachUnitAndEachProductOrActivityExplanatory", "DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory", "CostAuditorsObservationsOrSuggestionsExplanatory", "UnitOfMeasurement", "SalesOfProductOrActivityGroup", "InputsAndConversionCost", "CreditsForRecoveries", "CostOfPrimaryPacking", "CostOfProductionOrOperationsOfGoodsOrServicesSold", "CostOfSalesOfProductOrActivityGroup", "NetSalesRealizationOfProductOrActivityGroup", "AmountOfMarginAsPerCostAccounts", "DescriptionOfMaterial", "NatureOfMaterialConsumed", "CostOfMaterialsConsumed", "DescriptionOfUtilitiesConsumed", "CostOfUtilitiesConsumed", "DescriptionOfIndustrySpecificElementsOfOperatingExpenses", "CostOfIndustrySpecificOperatingExpenses", "RatioOfOperatingExpenses", "DetailsOfMaterialConsumedOfProductGroupDomain", "DetailsOfUtilitiesOfProductGroupDomain", "DetailsOfIndustrySpecificElementsOfOperatingExpensesDomain"
                            ' On these four sheets every filled column of the row is checked in
                            ' one pass. The entry's column 2 joins the column label with its
                            ' index, so label "Group" in column 3 reads "Group3".
                            If Spread.Equals(frmCostQuantitativeInformation.sprProductOrActivityGroup_Sheet1) Or Spread.Equals(frmCostAuditReportFormII.sprCostAuditor_Sheet1) Or Spread.Equals(frmCostAbridgedCostStatement.sprTypeOfIndirectTaxesOfCompany_Sheet1) Or Spread.Equals(frmCostOperatingRatioAnalysis.sprProductOrActivityGroup_Sheet1) Then

                                ' This loop checks every filled member column of the row from
                                ' column 1. It does not use J or the single column the name came
                                ' from.
                                For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                    ' There is no trim here, so a cell of spaces counts as filled.
                                    If Spread.Cells(i, iCol).Text = "" Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        ' The label comes from strElementName, which stays the
                                        ' same for every column checked in this loop.
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "It is Mandatory"
                                        ' Unlike most entries, this one sets no column 5. The
                                        ' column is identified only through the label-and-index
                                        ' text.
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label & iCol.ToString
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                Next

                            ElseIf Spread.Equals(frmCostAbridgeCostDetaildOfMeterialConsumed.sprAbridgedCost_Sheet1) Or Spread.Equals(frmCostAbridgedCostStatementDetailsOfUtilities.sprAbridgedCost_Sheet1) Then

                                ' The test on column 0 is exact, so a description of spaces counts
                                ' as present and the row is checked.
                                If Spread.Cells(i, 0).Text <> "" Then
                                    ' On the material and utilities sheets, only rows with a
                                    ' description in column 0 are checked. Blank detail rows that
                                    ' still fall within NonEmptyRowCount produce no entries.
                                    If Spread.Cells(i, J - 1).Text = "" Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "It is Mandatory"
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = (J - 1).ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                End If
                            Else

                                ' J has already moved one past the column being checked, so J - 1
                                ' is the column whose header tag produced strElementName. The same
                                ' index goes to validation column 5 so that the entry points at
                                ' that cell.
                                If Spread.Cells(i, J - 1).Text = "" Then
                                    If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "It is Mandatory"
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = strCurrentYearText
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 5).Text = (J - 1).ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                    DRALETIX.ValidationRow += 1
                                End If

                            End If

                        ' These SRN names are checked by absolute row. The arm acts only when the
                        ' current row is 13, 14 or 15 and does nothing on any other row.
                        Case "SRNNumberOfForm23CAdditional1", "SRNNumberOfForm23CAdditional2", "SRNNumberOfForm23CAdditional3", "SRNNumberOfForm23CAdditional4"
                            ' Selecting on i rather than on the name means that any of the four
                            ' names reaching row 13 runs the same check.
                            Select Case i
                                ' The row numbers are absolute. The check at row 13 looks at the
                                ' three rows below it, so the four additional Form 23C SRNs are
                                ' expected in rows 13 to 16, in order. A blank slot is flagged
                                ' only when a later slot in the same column is filled, which
                                ' forces the SRNs to be entered in sequence. Example: SRN 1 blank
                                ' with SRN 3 filled in column 2 gives one entry at row 13. The
                                ' fourth slot has no later slot and has no arm here.
                                Case Is = 13
                                    ' Every filled member column is checked. Each column with a
                                    ' gap before a later SRN gives its own entry, labelled with
                                    ' that column's label.
                                    For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                        If (Trim(Spread.Cells(i, iCol).Text) = "") Then
                                            ' The later slots are joined with Or, so one filled
                                            ' later slot is enough. With slot 1 blank and only
                                            ' slot 4 filled in a column, row 13 reports it, and
                                            ' rows 14 and 15 report their own blank slots by the
                                            ' same rule.
                                            If ((Trim(Spread.Cells(i + 1, iCol).Text) <> "") Or (Trim(Spread.Cells(i + 2, iCol).Text) <> "") Or (Trim(Spread.Cells(i + 3, iCol).Text) <> "")) Then
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                                ' The rule text here is a fixed string rather than
                                                ' LoadRule's text, and it is repeated unchanged for
                                                ' rows 14 and 15.
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "Should be a valid SRN of Form 23C and should belong to the company. Status of SRN should be approved. SRNs of Form 23C entered for the same dimensional member should be unique.Additional SRNs of Form 23C should be entered in  sequential order (i.e. 1, 2..... 4).This validation is applicable to all the additional SRNs of Form 23C (i.e. 1 to 4)"
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        End If
                                    Next
                                ' The second slot is compared with the third and fourth slots
                                ' only.
                                Case Is = 14
                                    ' Row 14 looks two rows ahead, so a blank slot 2 is reported
                                    ' only when slot 3 or slot 4 of the same column is filled.
                                    For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                        If (Trim(Spread.Cells(i, iCol).Text) = "") Then
                                            If ((Trim(Spread.Cells(i + 1, iCol).Text) <> "") Or (Trim(Spread.Cells(i + 2, iCol).Text) <> "")) Then
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "Should be a valid SRN of Form 23C and should belong to the company. Status of SRN should be approved. SRNs of Form 23C entered for the same dimensional member should be unique.Additional SRNs of Form 23C should be entered in  sequential order (i.e. 1, 2..... 4).This validation is applicable to all the additional SRNs of Form 23C (i.e. 1 to 4)"
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        End If
                                    Next
                                ' The third slot is compared with the fourth slot only.
                                Case Is = 15
                                    ' Row 15 needs only the next row, so a blank slot 3 with a
                                    ' filled slot 4 is the only case reported here.
                                    For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                        If (Trim(Spread.Cells(i, iCol).Text) = "") Then
                                            If (Trim(Spread.Cells(i + 1, iCol).Text) <> "") Then
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "Should be a valid SRN of Form 23C and should belong to the company. Status of SRN should be approved. SRNs of Form 23C entered for the same dimensional member should be unique.Additional SRNs of Form 23C should be entered in  sequential order (i.e. 1, 2..... 4).This validation is applicable to all the additional SRNs of Form 23C (i.e. 1 to 4)"
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        End If
                                    Next
                            End Select

                        ' The Form 23D arm mirrors the Form 23C arm, moved to rows 18 to 21, with
                        ' its own rule text.
                        Case "SRNNumberOfForm23DAdditional1", "SRNNumberOfForm23DAdditional2", "SRNNumberOfForm23DAdditional3", "SRNNumberOfForm23DAdditional4"
                            Select Case i
                                ' Form 23D follows the same sequence rule in rows 18 to 21. A
                                ' blank slot is reported only when a later slot in the same column
                                ' holds an SRN.
                                Case Is = 18
                                    ' As with Form 23C, each filled member column is scanned, and
                                    ' each gap gives its own entry.
                                    For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                        If (Trim(Spread.Cells(i, iCol).Text) = "") Then
                                            If ((Trim(Spread.Cells(i + 1, iCol).Text) <> "") Or (Trim(Spread.Cells(i + 2, iCol).Text) <> "") Or (Trim(Spread.Cells(i + 3, iCol).Text) <> "")) Then
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                                ' This rule text differs from the Form 23C one and
                                                ' is repeated unchanged for rows 19 and 20.
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "Should be a valid SRN of Form 23D and should belong to the company.SRNs of Form 23D entered for the same dimensional member should be unique.Additional SRNs of Form 23D should be entered in sequential order (i.e. 1, 2..... 4).This validation shall be applicable to all additional SRNs of Form 23D (i.e. 1 to 4)"
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        End If
                                    Next
                                ' The second Form 23D slot is compared with the two slots below
                                ' it.
                                Case Is = 19
                                    ' A blank second slot is reported when the third or the fourth
                                    ' slot of the same column is filled.
                                    For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                        If (Trim(Spread.Cells(i, iCol).Text) = "") Then
                                            If ((Trim(Spread.Cells(i + 1, iCol).Text) <> "") Or (Trim(Spread.Cells(i + 2, iCol).Text) <> "")) Then
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "Should be a valid SRN of Form 23D and should belong to the company.SRNs of Form 23D entered for the same dimensional member should be unique.Additional SRNs of Form 23D should be entered in sequential order (i.e. 1, 2..... 4).This validation shall be applicable to all additional SRNs of Form 23D (i.e. 1 to 4)"
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        End If
                                    Next
                                ' The third Form 23D slot is compared with the last slot only.
                                Case Is = 20
                                    ' Row 21, the fourth slot, never appears in this Select Case,
                                    ' so it is not checked for blanks.
                                    For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                        If (Trim(Spread.Cells(i, iCol).Text) = "") Then
                                            If (Trim(Spread.Cells(i + 1, iCol).Text) <> "") Then
                                                If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                                End If
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = "Should be a valid SRN of Form 23D and should belong to the company.SRNs of Form 23D entered for the same dimensional member should be unique.Additional SRNs of Form 23D should be entered in sequential order (i.e. 1, 2..... 4).This validation shall be applicable to all additional SRNs of Form 23D (i.e. 1 to 4)"
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label
                                                frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                                frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                                DRALETIX.ValidationRow += 1
                                            End If
                                        End If
                                    Next
                            End Select

                        ' These per-unit names are checked against their amount rows in every
                        ' filled member column, starting from column 1.
                        Case "CostPerUnitOfMaterialsConsumed", "CostPerUnitOfProcessMaterialsOrChemicalsConsumed", "CostPerUnitOfUtilitiesConsumed", "CostPerUnitOfDirectEmployees", "CostPerUnitOfDirectExpenses", "CostPerUnitOfStoresAndSparesConsumed", "CostPerUnitOfRepairsAndMaintenance", "CostPerUnitOfQualityControl", "CostPerUnitOfResearchAndDevelopment", "CostPerUnitOfTechnicalKnowhowFeeOrRoyalty", "CostPerUnitOfDepreciationOrAmortization", "CostPerUnitOfOtherProductionOverheads", "CostPerUnitOfIndustrySpecificOperatingExpenses", "CostPerUnitOfTotalInputsAndConversionCost", "CostPerUnitOfIncreaseDecreaseInWorkInProgress", "CostPerUnitOfCreditsForRecoveries", "CostPerUnitOfPrimaryPacking", "CostPerUnitOfProductionOrOperations", "CostPerUnitOfFinishedGoodsPurchased", "CostPerUnitOfProductionAndPurchases"
                            For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                ' Each per-unit row sits 32 rows below its amount row on this
                                ' sheet. For example, a per-unit cell on row 40 is required only
                                ' when row 8 of the same column holds an amount above 0. Blank,
                                ' zero or negative amounts leave it optional.
                                If Val(Spread.Cells(i - 32, iCol).Text) > 0 Then
                                    ' Trimming means a cell of spaces counts as blank and is
                                    ' reported.
                                    If Trim(Spread.Cells(i, iCol).Text) = "" Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        ' The rule text is built from the element's label plus a
                                        ' fixed sentence, not from LoadRule.
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = GetLabel(strElementName, "", True) & " Should be Mandatory if their corresponding amount entered in this ELR is greater than zero and vice-a-versa."
                                        ' Column 2 joins the member column's label with its index,
                                        ' as in the blank checks above.
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label & iCol.ToString
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                End If
                            Next

                        ' These per-unit names sit 30 rows below their amounts rather than 32.
                        Case "PerUnitCostOfProductionOrOperationsOfGoodsOrServicesSold", "CostPerUnitOfAdministrativeOverheads", "CostPerUnitOfSecondaryPacking", "CostPerUnitOfSellingAndDistributionOverheads", "CostPerUnitOfInterestAndFinancingCharges", "PerUnitCostOfSalesOfProductOrActivityGroup", "PerUnitNetSalesRealizationOfProductOrActivityGroup", "PerUnitMarginAsPerCostAccountsOfProductOrActivityGroup"
                            For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1
                                ' This is the same rule with an offset of 30 rows: a per-unit cell
                                ' on row 45 depends on row 15. Adding or removing rows between the
                                ' amount and per-unit blocks shifts both offsets.
                                If Val(Spread.Cells(i - 30, iCol).Text) > 0 Then
                                    If Trim(Spread.Cells(i, iCol).Text) = "" Then
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        ' This rule text has the same form as the one for the
                                        ' 32-row group.
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = GetLabel(strElementName, "", True) & " Should be Mandatory if their corresponding amount entered in this ELR is greater than zero and vice-a-versa."
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label & iCol.ToString
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                End If
                            Next

                        ' Ratios are checked against amounts saved in the abridged cost statement
                        ' table, not against cells on any open form.
                        Case "RatioOfMaterialsIncludingProcessMaterialsCost", "RatioOfUtilitiesCost", "RatioOfDirectEmployeesCost", "RatioOfDirectExpenses", "RatioOfStoresAndSparesConsumed", "RatioOfRepairsAndMaintenanceCost", "RatioOfDepreciationAndAmortizationCost", "RatioOfIndustrySpecificOperatingCost", "RatioOfPackingCost", "RatioOfOtherExpenses", "RatioOfStockAdjustments", "RatioOfProductionOverheads", "RatioOfFinishedGoodPurchased", "RatioOfAdministrativeOverheads", "RatioOfSellingAndDistributionOverheads", "RatioOfInterestAndFinancingCharges"
                            'Condition: All Ratio of Ratios Should have values
                            Dim cmd1 As New SqlClient.SqlCommand
                            ' crB is opened once per visit of this arm and read forward, one
                            ' record per member column.
                            Dim crB As SqlDataReader
                            ' result is declared with an initializer inside the arm. It is reset
                            ' to the empty string each time the arm runs, but not for each column.
                            Dim result As String = ""

                            ' Select * returns every column, so the arms below can read whichever
                            ' cost column matches the ratio name.
                            DRALETIX.StrSql = "Select * From [Cost - AbridgedCostStatementOfProductOrActivityGroupDetails] Where FY = @FY And CompanyID = @CompanyID And ReportType = @ReportType"
                            cmd1 = New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
                            ' The year comes from the operating ratio form's combo box, not from
                            ' DRALETIX.strFY. The amounts compared are the ones saved for the year
                            ' shown there.
                            cmd1.Parameters.AddWithValue("@FY", frmCostOperatingRatioAnalysis.cboFY.Text)
                            ' Company and report type still come from DRALETIX, so only the year's
                            ' source differs from the other queries in this method.
                            cmd1.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
                            cmd1.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
                            ' The query has no ORDER BY, so which returned row is paired with
                            ' which member column depends on the order the server returns them in.
                            crB = cmd1.ExecuteReader


                            ' Each member column uses up one record, whether or not it is flagged.
                            For iCol As Integer = 1 To Spread.NonEmptyColumnCount - 1

                                ' The reader advances one record per column, starting at column 1.
                                ' Column iCol of this sheet is therefore paired with the iCol-th
                                ' row the query returns. When the query returns fewer rows than
                                ' there are columns, Read returns False and the remaining columns
                                ' are not checked.
                                If crB.Read Then
                                    ' Ratio names with no arm below keep result at "", which Val
                                    ' reads as 0, so they are never flagged. This covers other
                                    ' expenses, stock adjustments and production overheads.
                                    Select Case strElementName
                                        ' The materials ratio is compared with the process
                                        ' materials cost column only.
                                        Case "RatioOfMaterialsIncludingProcessMaterialsCost"
                                            result = IIf(IsDBNull(crB("CostOfProcessMaterialsOrChemicalsConsumed")) = True, "", crB("CostOfProcessMaterialsOrChemicalsConsumed"))
                                        Case "RatioOfUtilitiesCost"
                                            result = IIf(IsDBNull(crB("CostOfUtilitiesConsumed")) = True, "", crB("CostOfUtilitiesConsumed"))
                                        Case "RatioOfDirectEmployeesCost"
                                            result = IIf(IsDBNull(crB("CostOfDirectEmployees")) = True, "", crB("CostOfDirectEmployees"))
                                        Case "RatioOfDirectExpenses"
                                            result = IIf(IsDBNull(crB("CostOfDirectExpenses")) = True, "", crB("CostOfDirectExpenses"))
                                        Case "RatioOfStoresAndSparesConsumed"
                                            result = IIf(IsDBNull(crB("CostOfStoresAndSparesConsumed")) = True, "", crB("CostOfStoresAndSparesConsumed"))
                                        Case "RatioOfRepairsAndMaintenanceCost"
                                            result = IIf(IsDBNull(crB("CostOfRepairsAndMaintenance")) = True, "", crB("CostOfRepairsAndMaintenance"))
                                        Case "RatioOfDepreciationAndAmortizationCost"
                                            result = IIf(IsDBNull(crB("CostOfDepreciationOrAmortization")) = True, "", crB("CostOfDepreciationOrAmortization"))
                                        Case "RatioOfIndustrySpecificOperatingCost"
                                            result = IIf(IsDBNull(crB("CostOfIndustrySpecificOperatingExpenses")) = True, "", crB("CostOfIndustrySpecificOperatingExpenses"))
                                        Case "RatioOfPackingCost"
                                            ' Packing uses the primary packing cost first.
                                            result = IIf(IsDBNull(crB("CostOfPrimaryPacking")) = True, "", crB("CostOfPrimaryPacking"))
                                            ' A primary packing amount that Val reads as 0 or
                                            ' less, including a null, is replaced by the secondary
                                            ' packing amount. For example, primary 0 and secondary
                                            ' 350 make the ratio required.
                                            If Val(result) <= 0 Then
                                                result = IIf(IsDBNull(crB("CostOfSecondaryPacking")) = True, "", crB("CostOfSecondaryPacking"))
                                            End If
                                        Case "RatioOfFinishedGoodPurchased"
                                            result = IIf(IsDBNull(crB("CostOfFinishedGoodsPurchased")) = True, "", crB("CostOfFinishedGoodsPurchased"))
                                        Case "RatioOfAdministrativeOverheads"
                                            result = IIf(IsDBNull(crB("CostOfAdministrativeOverheads")) = True, "", crB("CostOfAdministrativeOverheads"))
                                        Case "RatioOfSellingAndDistributionOverheads"
                                            result = IIf(IsDBNull(crB("CostOfSellingAndDistributionOverheads")) = True, "", crB("CostOfSellingAndDistributionOverheads"))
                                        Case "RatioOfInterestAndFinancingCharges"
                                            result = IIf(IsDBNull(crB("CostOfInterestAndFinancingCharges")) = True, "", crB("CostOfInterestAndFinancingCharges"))
                                    End Select

                                    ' A ratio becomes required only when the paired saved amount
                                    ' is above zero. A null column reads as "", and zero or
                                    ' negative amounts leave the ratio optional. For example, a
                                    ' saved CostOfUtilitiesConsumed of 2500 on the first row
                                    ' returned, with column 1 blank here, gives one entry.
                                    If Val(result) > 0 And Spread.Cells(i, iCol).Text = "" Then
                                        ' Each member column with a positive saved amount and a
                                        ' blank ratio gives its own entry.
                                        If DRALETIX.ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 0).Text = GetLabel(strElementName, "", True)
                                        ' The fixed text names the product group table as the
                                        ' source of the amount, the same table queried above.
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 1).Text = GetLabel(strElementName, "", True) & " Should be Mandatory if their corresponding amount entered in 'ProductOrActivityGroupTable' in '[100340] Abridged cost statement of product or activity group' is greater than zero."
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 2).Text = Spread.Columns.Get(iCol).Label & iCol.ToString
                                        frmValidation.sprvalidation_Sheet1.Cells(DRALETIX.ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(DRALETIX.ValidationRow).GetPreferredHeight
                                        DRALETIX.ValidationRow += 1
                                    End If
                                End If

                            Next
                            ' Close the reader before the next row runs another command on
                            ' DRALETIX.cnDraleTix. A SQL Server connection allows only one open reader
                            ' at a time unless multiple active result sets are enabled.
                            crB.Close()

                    End Select

                End If


            Loop While J > 0 And J <= Spread.ColumnCount - 1
        Next

    End Sub

End Module
