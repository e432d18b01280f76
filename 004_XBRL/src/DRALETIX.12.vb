' Checks one detail grid from the balance-sheet notes or a related disclosure form, and lists each
' problem it finds in the validation grid on frmValidation. The passed sheet is matched with
' Equals against known sheets on the note forms, and the first match decides which rules run. An
' unmatched sheet gets no entries. Each entry fills one validation row with a label (mostly from
' GetLabel), a message, the row index of the offending cell, and a member caption, year or column
' index where the branch records one. ValidationRow, declared outside the routine, is the write
' position and restarts at zero on every call.
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient
Partial Module DRALETIX
    ''' <summary>
    ''' Spread is the sheet to check and FY is a year string. For several grids FY is written into
    ''' column 2 of an entry. In the share details branch it decides whether the subsidiary flag is
    ''' read from CYAmount or PYAmount. When Spread matches none of the listed sheets, the call only
    ''' resets the write position, sets ActiveSheet and calls LoadGreaterThanZeroElement, and writes
    ''' nothing.
    ''' </summary>
    Public Sub ValidateBSDetailTable(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String)
        Dim TableLabel As String
        Dim i, j As Integer
        ' Message used for a required value that is blank. Entries that carry it are usually
        ' painted blue. Rule breaches instead take their text from LoadRule and keep the default
        ' colour, so the two kinds can be told apart in the validation grid.
        Dim IndividualValidation As String
        Dim strElementName As String
        ' Class counts read from DetailsOfClassesOfShareCapitalFY12 in the shareholding branch.
        ' They stay as text and are turned into numbers with Val only at the comparison, so a
        ' blank or absent count compares as zero.
        Dim NoofEquity As String
        Dim NoofPreference As String

        ' Text of column 1 of a shareholding row. Its first letter picks the kind of class, and
        ' fixed character positions further on are read as the class number.
        Dim TypeOfnote As String

        IndividualValidation = "This is Mandatory Element"
        i = 0
        j = 0
        ' Writing restarts at the top of the validation grid, so this call overwrites earlier
        ' entries row by row. The routine only ever adds rows to that grid and never removes any.
        ' Because the counter lives outside the routine, its value after the call equals the
        ' number of entries written, for example 3 after three findings.
        ValidationRow = 0

        ' ActiveSheet is cleared and then pointed at the sheet under check before any rule runs,
        ' so it refers to this sheet for the rest of the call.
        ActiveSheet = Nothing
        ActiveSheet = Spread
        ' Called once, before the dispatch below, so it runs ahead of every dtGreaterThanZero
        ' lookup made by the share details and employee stock option branches.
        LoadGreaterThanZeroElement()

        ' The branches are tried in order, and the first sheet that Equals the passed sheet
        ' decides which rules run. At most one branch executes per call. Each branch knows its own
        ' grid's layout, by header tags, by row names in column 0, or by fixed column offsets.
        If Spread.Equals(frmShareCapital.sprShareDetails_Sheet1) = True Then
            ' In the share details grid each checked column is a share class member. The third
            ' validation column is therefore captioned Member, and each entry below writes the
            ' class column's caption into it.
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member"
            ' Rows are walked only up to NonEmptyRowCount, so rows after the last filled one are
            ' not checked. Each row holds one element, named in column 0, with one value per share
            ' class column.
            For i = 0 To Spread.NonEmptyRowCount - 1
                ' The Case labels must match the trimmed text exactly, so required rows are
                ' matched together with their " *" suffix. A row whose name differs in spacing or
                ' letter case skips every rule in this Select and reaches only the table lookups
                ' further down.
                strElementName = Trim(Spread.Cells(i, 0).Text)
                Select Case strElementName
                    ' Rows in this list need a value in every active class column, and no numeric
                    ' relation is checked for them. The two IncreaseDecrease rows carry no
                    ' asterisk but are held to the same rule.
                    Case "TypeOfShare *", "NumberOfSharesAuthorised *", "ValueOfSharesPaidUp *", "ParValuePerShare *", "AmountPerShareCalled *", "NumberOfSharesOutstanding-Opening *", "NumberOfSharesOutstanding-Closing *", "ShareCapital-Opening *", "ShareCapital-Closing *", "IncreaseDecreaseInNumberOfSharesOutstanding", "IncreaseDecreaseInShareCapital"
                        ' The upper bound is the equity class count plus the preference class
                        ' count from the two combo boxes. For example, 2 and 1 give class columns
                        ' 1 to 3. CInt raises an error if either combo text is not a number. With
                        ' both counts at zero the loop body never runs and the row yields nothing.
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            ' A class column counts only when its cell in row 0 holds text.
                            ' Columns with a blank first row are skipped by every rule in this
                            ' branch except the negative-value check near the end.
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                If Spread.Cells(i, j).Text = "" Then
                                    ' The validation grid is grown by one row whenever the write
                                    ' position has reached its end, so it never has to be sized
                                    ' before the checks start.
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    ' The asterisk is stripped before the lookups, so GetLabel,
                                    ' and LoadRule in the rule branches, receive the plain element
                                    ' name.
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    ' Layout of an entry in this branch: column 0 holds the
                                    ' display label, column 1 the message, column 2 the class
                                    ' column's caption and column 4 the sheet row index. Column 5
                                    ' is not written anywhere in the share details branch.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    ' Row height follows the content, so long labels and rule
                                    ' texts wrap fully inside the validation grid.
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ' The write position advances only after the whole entry is
                                    ' filled, so the next finding lands on a fresh row instead of
                                    ' overwriting this one.
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' ValueOfSharesAuthorised must be present. It is also tied to the row directly
                    ' above it and to the fixed row 24 of the same class column.
                    Case "ValueOfSharesAuthorised *"
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                If Spread.Cells(i, j).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                ElseIf Spread.Cells(i, j).Value <> Val(Spread.Cells(i - 1, j).Value) * Val(Spread.Cells(24, j).Value) Or Spread.Cells(i, j).Value <= -1 Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    ' Breaches use the rule text that LoadRule returns for the
                                    ' element and stay in the default colour, unlike the blue
                                    ' entries for blanks.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' These three rows are bounded by the row two above them in the same class
                    ' column, so the order of rows in the sheet is part of the rule.
                    Case "NumberOfSharesIssued *", "NumberOfSharesSubscribedAndFullyPaid *", "ValueOfSharesSubscribedAndFullyPaid *"
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                If Spread.Cells(i, j).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                ElseIf Spread.Cells(i, j).Value >= Spread.Cells(i - 2, j).Value + 1 Or Spread.Cells(i, j).Value <= -1 Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' ValueOfSharesIssued combines both earlier checks. It is capped by the row
                    ' two above and must also equal the row above times row 24.
                    Case "ValueOfSharesIssued *"
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                If Spread.Cells(i, j).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                ElseIf (Spread.Cells(i, j).Value >= Spread.Cells(i - 2, j).Value + 1 Or Spread.Cells(i, j).Value <= -1) Or (Spread.Cells(i, j).Value <> Val(Spread.Cells(i - 1, j).Value) * Val(Spread.Cells(24, j).Value)) Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' These rows are not compared with a neighbour. Their upper limit is the fixed
                    ' row 3 of the same class column, wherever the checked row itself sits.
                    Case "NumberOfSharesSubscribedButNotFullyPaid *", "NumberOfSharesSubscribed *"
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                If Spread.Cells(i, j).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                ElseIf Spread.Cells(i, j).Value >= Spread.Cells(3, j).Value + 1 Or Spread.Cells(i, j).Value <= -1 Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' The value rows for subscribed shares use the fixed row 4 as their upper
                    ' limit, in the same way that the count rows above use row 3.
                    Case "ValueOfSharesSubscribedButNotFullyPaid *", "ValueOfSharesSubscribed *"
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                If Spread.Cells(i, j).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                ElseIf Spread.Cells(i, j).Value >= Spread.Cells(4, j).Value + 1 Or Spread.Cells(i, j).Value <= -1 Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' Paid-up shares and called value are capped by the row three above them in
                    ' the same class column, so these rows must keep that distance in the sheet.
                    Case "NumberOfSharesPaidUp *", "ValueOfSharesCalled *"
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                If Spread.Cells(i, j).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                ElseIf Spread.Cells(i, j).Value >= Spread.Cells(i - 3, j).Value + 1 Or Spread.Cells(i, j).Value <= -1 Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Replace(Spread.Cells(i, 0).Text, "*", ""))
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                End Select

                ' Every share details row is looked up again by name from here on, this time with
                ' any asterisk kept, because only the Replace calls in the Case branches above
                ' strip it.
                TableLabel = Trim(Spread.Cells(i, 0).Text)
                ' The filter is an equality match on ElementName built from the trimmed row name.
                ' Rows absent from dtMandatory skip the subsidiary rule entirely.
                If dtMandatory.Select("ElementName ='" + TableLabel.Trim + "'").Length > 0 Then
                    ' Only this one mandatory element gets a conditional rule. It is required only
                    ' when the related party notes record the company as a subsidiary.
                    If TableLabel = "SharesInCompanyHeldByHoldingCompanyOrUltimateHoldingCompanyOrByItsSubsidiariesOrAssociates" Then
                        Dim cmdSubsidiaryCompany As SqlCommand = New SqlCommand
                        Dim rsSubsidiaryCompany As SqlDataReader
                        Dim strSubsidiaryCompany As String = ""
                        ' The flag is read from NotesRelatedParty for the current company, the
                        ' report type and the year held in strFY. The FY argument does not enter
                        ' the query and only chooses the column read below.
                        StrSql = "Select * From NotesRelatedParty Where FY = @FY And CompanyID = @CompanyID And ElementName = 'WhetherCompanyIsSubsidiaryCompany'  And ReportType = @ReportType"
                        cmdSubsidiaryCompany = New SqlCommand(StrSql, cnDraleTix)
                        cmdSubsidiaryCompany.Parameters.AddWithValue("@FY", strFY)
                        cmdSubsidiaryCompany.Parameters.AddWithValue("@CompanyID", intCompanyID)
                        cmdSubsidiaryCompany.Parameters.AddWithValue("@ReportType", intNatureOfReport)
                        ' The reader runs on the shared connection cnDraleTix, which must already be
                        ' open. It is closed before any other command uses the connection, because
                        ' a SqlConnection without MARS allows only one open reader at a time.
                        rsSubsidiaryCompany = cmdSubsidiaryCompany.ExecuteReader
                        ' Only the first matching row is read. With no row, the flag stays empty
                        ' and the element is never required.
                        If rsSubsidiaryCompany.Read Then
                            If FY = strFY Then
                                ' When FY equals strFY the flag comes from CYAmount, otherwise
                                ' from PYAmount. A database null becomes empty text, which never
                                ' matches TRUE below.
                                strSubsidiaryCompany = IIf(IsDBNull(rsSubsidiaryCompany("CYAmount")) = True, "", rsSubsidiaryCompany("CYAmount"))
                            Else
                                strSubsidiaryCompany = IIf(IsDBNull(rsSubsidiaryCompany("PYAmount")) = True, "", rsSubsidiaryCompany("PYAmount"))
                            End If
                        End If
                        rsSubsidiaryCompany.Close()
                        ' This loop reuses the same active class columns as the checks above,
                        ' skipping columns whose row 0 is blank.
                        For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                            If Not Trim(Spread.Cells(0, j).Text) = "" Then
                                ' UCase makes the match ignore case, so True or true also make the
                                ' cell required. Any other flag text, including empty, leaves the
                                ' cell optional.
                                If UCase(strSubsidiaryCompany) = "TRUE" And Spread.Cells(i, j).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    ' The message is the element's LoadRule text rather than the
                                    ' fixed mandatory text, and the entry is left in the default
                                    ' colour.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    End If
                End If

                ' The same row name, with its asterisk, is looked up in dtGreaterThanZero. Listed
                ' rows may not go below zero in any class column.
                If dtGreaterThanZero.Select("ElementName ='" + TableLabel.Trim + "'").Length > 0 Then
                    For j = 1 To CInt(frmShareCapital.cboEquity1.Text) + CInt(frmShareCapital.cboPreference1.Text)
                        ' Val turns blank text into 0, so an empty cell passes while -5 is
                        ' flagged. Unlike the checks above, this loop does not skip class columns
                        ' whose row 0 is blank.
                        If Val(Spread.Cells(i, j).Text) < 0.0 Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Next
                End If
            Next
        ElseIf Spread.Equals(frmShareCapital.sprShareholding_Sheet1) Then
            ' For the shareholding grid column 2 is not used. Column 1 takes on column 2's width
            ' and column 2 is hidden, so the message gets the extra room.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                ' With no filled rows the routine returns at once, before writing any entry for
                ' this sheet. The column widening above has already happened by then.
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                ' Columns are identified by the element name in the header Tag rather than by
                ' position. The CIN and PAN rule below, however, reads columns 4, 5 and 6 by
                ' position.
                strElementName = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case strElementName
                    ' Each of these columns must hold text on every filled row. Each blank cell
                    ' gives its own blue entry, which records both the row and the column index.
                    Case "NameOfShareholderMember", "TypeOfShare", "NameOfShareholder", "CountryOfIncorporationOrResidenceOfShareholder", "NumberOfSharesHeldInCompany", "PercentageOfShareholdingInCompany"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "CINOfShareholder", "PANOfShareholder"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' A row whose column 6 reads exactly INDIA, with no trimming or case
                            ' change, must have text in column 4 or column 5. The test ignores the
                            ' column being visited, so a row with both blank is reported once
                            ' under the CIN column and once under the PAN column.
                            If frmShareCapital.sprShareholding_Sheet1.Cells(i, 6).Text = "INDIA" And Spread.Cells(i, 4).Text = "" And Spread.Cells(i, 5).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                ' This entry carries its own sentence instead of the fixed
                                ' mandatory text, because either of the two columns will satisfy
                                ' it.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "In case of Country INDIA CIN or PAN is mandatory."
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "ClassesOfShareCapitalAxis"
                        ' The year key is the last nine characters of the group box caption. A
                        ' caption shorter than nine characters makes Substring raise an error.
                        Dim strYearDetail As String = frmShareCapital.grpShareholding.Text
                        strYearDetail = strYearDetail.Substring(strYearDetail.Length - 9)
                        Dim rsNoOfEquityPrefer As SqlDataReader
                        Dim cmdNoOfEquityPrefer As SqlCommand = New SqlCommand
                        ' The permitted numbers of equity and preference classes are read for this
                        ' company and year key from the classes table, on the shared connection.
                        StrSql = "Select NoOfEquityShare,NoOfPreferenceShare From DetailsOfClassesOfShareCapitalFY12 where CompanyID = @CompanyID and YearDetail = @YearDetail"
                        cmdNoOfEquityPrefer = New SqlCommand(StrSql, cnDraleTix)
                        cmdNoOfEquityPrefer.Parameters.AddWithValue("@CompanyID", intCompanyID)
                        cmdNoOfEquityPrefer.Parameters.AddWithValue("@YearDetail", strYearDetail)
                        rsNoOfEquityPrefer = cmdNoOfEquityPrefer.ExecuteReader
                        ' Only the first matching row is read. With no row, the two counts stay
                        ' blank.
                        NoofEquity = ""
                        NoofPreference = ""
                        If rsNoOfEquityPrefer.Read Then
                            ' ToString turns a database null into empty text here, so a stored
                            ' null behaves like a missing row and compares as zero later.
                            NoofEquity = rsNoOfEquityPrefer("NoOfEquityShare").ToString
                            NoofPreference = rsNoOfEquityPrefer("NoOfPreferenceShare").ToString
                        End If
                        ' Closed right after the single read, so the row loop below works only
                        ' from the two count strings.
                        rsNoOfEquityPrefer.Close()
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            TypeOfnote = ""
                            TypeOfnote = Spread.Cells(i, 1).Text
                            ' Every row up to NonEmptyRowCount needs text in column 1. A blank
                            ' cell is reported as mandatory. Text that is not long enough for the
                            ' offsets used below reads those positions as empty. Rows whose text
                            ' starts with anything other than "E" or "P" are passed over without
                            ' an entry.
                            Dim strTypeCode As String = Mid(TypeOfnote, 1, 1)
                            Select Case strTypeCode
                                Case ""
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    ' A blank class cell is reported under the fixed name
                                    ' ClassesOfShareCapitalAxis rather than a looked-up label.
                                    ' Column 5 records j, the index of the axis column being
                                    ' visited.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = "ClassesOfShareCapitalAxis"
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                Case "E"
                                    ' For an E entry the class number is character 13, but when
                                    ' character 14 is 0 the number is taken as 10. Example: text
                                    ' with 4 at position 13 and a letter at 14 gives 4, and text
                                    ' with 1 at 13 and 0 at 14 gives 10.
                                    If Mid(TypeOfnote, 14, 1) = "0" Then
                                        strTypeCode = "10"
                                    Else
                                        strTypeCode = Mid(TypeOfnote, 13, 1)
                                    End If
                                    ' The class number may not exceed the equity count from the
                                    ' classes table. Example: NoofEquity 3 accepts classes 1 to 3
                                    ' and flags 4 or 10. With no count stored, Val gives 0 and
                                    ' every numbered E row is flagged.
                                    If Val(strTypeCode) > Val(NoofEquity) Then
                                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = "ClassesOfShareCapitalAxis"
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                        ' The message quotes the stored equity count, so the user
                                        ' sees which limit the chosen class broke.
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "You select No of Equity Share Member = " & NoofEquity.ToString & " in DisclosureOfClassesOfShareCapitalTable"
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                        ValidationRow = ValidationRow + 1
                                    End If

                                Case "P"
                                    ' For a P entry the class number is character 17, replaced by
                                    ' 10 when character 18 is 0. It is then compared with the
                                    ' preference count in the same way.
                                    strTypeCode = Mid(TypeOfnote, 17, 1)
                                    If Mid(TypeOfnote, 18, 1) = "0" Then
                                        strTypeCode = "10"
                                    End If
                                    ' Example: NoofPreference 2 flags class 3 or class 10. A
                                    ' position past the end of the text reads as empty, Val gives
                                    ' 0, and the row passes.
                                    If Val(strTypeCode) > Val(NoofPreference) Then
                                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                                        End If
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = "ClassesOfShareCapitalAxis"
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "You select No of Preference Share Member = " & NoofPreference.ToString & " in DisclosureOfClassesOfShareCapitalTable"
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                        ValidationRow = ValidationRow + 1
                                    End If
                            End Select


                        Next
                End Select


            Next
        ElseIf Spread.Equals(frmNotesReservesAndSurplus.sprStatemetofChangesInReserves_Sheet1) Then
            ' The reserves statement hides column 2 too, but it walks row by row and checks each
            ' column from index 1 against the two tags below.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            i = 0
            For i = 0 To Spread.NonEmptyRowCount - 1

                For j = 1 To Spread.ColumnCount - 1
                    TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                    Select Case TableLabel
                        Case "ChangesInReserves", "Reserves-Closing"
                            ' Cells holding only spaces count as blank, because the text is
                            ' trimmed first. Entries carry the LoadRule text and the row index
                            ' only. Column 5 is not written, so the offending column is not
                            ' recorded.
                            If Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1

                            End If
                    End Select
                Next
            Next
        ElseIf Spread.Equals(frmNotesBorrowing.sprDetailsOfBorrowings_Sheet1) Then
            ' Borrowing details hide column 2 and check column by column. Most rules here make a
            ' cell required based on a neighbour found by a fixed offset.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "NatureOfSecurity"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                        ' NatureOfSecurity is required only for rows whose cell two columns to its
                        ' left holds SecuredBorrowingsMember. The rule depends on that column
                        ' sitting exactly two places away.
                        If Trim(Spread.Cells(i, j - 2).Text) = "SecuredBorrowingsMember" And Trim(Spread.Cells(i, j).Text) = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        Next
                    Case "OutstandingAmountOfContinuingDefaultPrincipal"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                        ' The principal default amount becomes required once the column just to
                        ' its left has text. With that neighbour empty, it stays optional.
                        If Trim(Spread.Cells(i, j - 1).Text) <> "" And Trim(Spread.Cells(i, j).Text) = "" Then

                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        Next
                    Case "OutstandingAmountOfContinuingDefaultInterest"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                        ' The interest default amount becomes required when the column two places
                        ' to its left has text. Both default-amount rules find their trigger by
                        ' offset, not by tag.
                        If Trim(Spread.Cells(i, j - 2).Text) <> "" And Trim(Spread.Cells(i, j).Text) = "" Then

                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        Next
                    Case "Borrowings *"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' Borrowings * is required on every row whose column 1 has text. Rows
                            ' with an empty column 1 are skipped for this column.
                            If Trim(Spread.Cells(i, 1).Text) <> "" And Trim(Spread.Cells(i, j).Text) = "" Then

                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "ClassificationBasedOnTimePeriodAxis"

                        ' Rows are compared in pairs on the joined text of columns 0, 1 and 2,
                        ' each row only against the rows after it, so n rows take n(n-1)/2
                        ' comparisons, for example 6 for four rows. If rows 2 and 5 match, the
                        ' entry points at row 2, the earlier one of the pair.
                        For intRow As Integer = 0 To Spread.NonEmptyRowCount - 1
                            Dim strFirstString As String = Spread.Cells(intRow, 0).Text + Spread.Cells(intRow, 1).Text + Spread.Cells(intRow, 2).Text
                            For intNextRow As Integer = intRow + 1 To Spread.NonEmptyRowCount - 1
                                Dim strSecondString As String = Spread.Cells(intNextRow, 0).Text + Spread.Cells(intNextRow, 1).Text + Spread.Cells(intNextRow, 2).Text
                                If strFirstString = strSecondString Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    ' The message is fixed text, not a LoadRule result, and the
                                    ' entry is painted blue like the mandatory entries.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "No Duplicated Data is allowed"
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = intRow.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                    ' Exit Select leaves both row loops and the Case at once.
                                    ' However many pairs match, at most one duplicate is reported
                                    ' for this column.
                                    Exit Select
                                End If
                            Next
                        Next

                End Select
            Next
        ElseIf Spread.Equals(frmNotesBorrowing.sprDetailsofBondsOrDebentures_Sheet1) Then
            ' Column 1 is widened by column 2's width, while column 2 stays visible in this
            ' branch.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    ' Each of these columns must be filled on every row. Each blank cell is
                    ' reported in blue with its row and column index and the fixed mandatory text.
                    Case "WhetherBondsOrDebentures", "NatureOfBondOrDebenture", "HolderOfBondOrDebenture", "RateOfInterest", "ParticularsOfRedemptionOrConversion", "NominalValuePerBondOrDebenture", "NumberOfBondsOrDebentures"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesNonCurrentInvestment.sprDetailsOfNonCurrentInvestment_Sheet1) Then
            ' The non-current investment grid uses a plain mandatory-column check. Every cell
            ' under the four listed tags must hold text.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    ' Only exact tag matches are checked. Any other column of this grid, filled or
                    ' not, produces no entry.
                    Case "TypeOfNoncurrentInvestments", "ClassOfNoncurrentInvestments", "NoncurrentInvestments", "NameOfBodyCorporateInWhomInvestmentHasBeenMade"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesCurrentInvestment.sprDetailsOfCurrentInvestment_Sheet1) Then
            ' The current investment grid follows the same pattern with five required tags, one of
            ' them the basis of valuation.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "TypeOfCurrentInvestments", "ClassOfCurrentInvestments", "CurrentInvestments", "BasisOfValuationOfCurrentInvestments", "NameOfBodyCorporateInWhomInvestmentHasBeenMade"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesSubclasificationOne.sprDisclosureBreakupofProvisionsFirst_Sheet1) Then
            ' Provision rows are keyed by the element name in column 0 and not by header tags, so
            ' each row chooses its own rule.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width

            For i = 0 To Spread.NonEmptyRowCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.Cells(i, 0).Text)
                Select Case TableLabel
                    Case "NatureOfOtherProvisions"
                        ' The loop stops at NonEmptyColumnCount - 1, so trailing columns that are
                        ' empty on every row are not visited.
                        For j = 1 To Spread.NonEmptyColumnCount - 1
                            ' The nature text in column 1 is required when either value column, 1
                            ' or 2, two rows above is filled. The condition does not depend on j,
                            ' so whenever it holds it already holds at j = 1, which is the column
                            ' recorded. The nature row must sit at least two rows down for these
                            ' reads.
                            If (Trim(Spread.Cells(i - 2, 1).Text) <> "" Or Trim(Spread.Cells(i - 2, 2).Text) <> "") And Trim(Spread.Cells(i, 1).Text) = "" Then
                                TableLabel = Trim(Spread.Cells(i, 0).Text)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                                ' Exit For stops after the first entry, so a row gives at most one
                                ' entry however many columns the sheet has.
                                Exit For
                            End If

                        Next
                    Case "Provisions*"
                        ' Every column of a Provisions* row from 1 to NonEmptyColumnCount - 1 must
                        ' hold text. Each blank cell gives its own entry.
                        For j = 1 To Spread.NonEmptyColumnCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.Cells(i, 0).Text)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                ' The label is looked up for Provisions without the asterisk,
                                ' because the row name itself carries one.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("Provisions", "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesSubclassification.sprLoansAndAdvances_Sheet1) Then
            ' Loans and advances are checked per column by header tag, mixing one conditional rule
            ' with a group of plainly required amounts.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "NatureOfOtherLoansAndAdvances"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' The nature column is required only for rows whose cell six columns
                            ' to its left reads OtherLoansAndAdvancesOthersMember. The rule
                            ' depends on that fixed distance between the two columns.
                            If Trim(Spread.Cells(i, j - 6).Text) = "OtherLoansAndAdvancesOthersMember" And Trim(Spread.Cells(i, j).Text) = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    ' Six amount columns must be filled on every row, and each gap is reported
                    ' separately in blue with row and column index.
                    Case "LoansAndAdvancesGross", "AllowanceForBadAndDoubtfulLoansAndAdvances", "LoansAndAdvances", "LoansAndAdvancesDueByDirectors", "LoansAndAdvancesDueByOtherOfficers", "LoansAndAdvancesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next

        ElseIf Spread.Equals(frmNotesSubclasificationOne.SprClassificationInventories_Sheet1) Then
            ' This grid is walked row by row. Each row first gets the Others rule by its column 0
            ' name, then a per-column mandatory check by header tag.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For i = 0 To Spread.NonEmptyRowCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.Cells(i, 0).Text)
                Select Case TableLabel
                    Case "OtherInventoriesOthersMember"
                        ' The rule applies only when one of columns 1, 2, 5 or 6 of the Others row
                        ' holds a value above zero. Rows with all four at zero or empty are left
                        ' alone.
                        If Spread.Cells(i, 1).Value > 0 Or Spread.Cells(i, 2).Value > 0 Or Spread.Cells(i, 5).Value > 0 Or Spread.Cells(i, 6).Value > 0 Then
                            ' Column 4 must then be filled on the Others row and on the three rows
                            ' below it. One blank among the four gives a single entry, recorded
                            ' against the Others row.
                            If Spread.Cells(i, 4).Text = "" Or Spread.Cells(i + 1, 4).Text = "" Or Spread.Cells(i + 2, 4).Text = "" Or Spread.Cells(i + 3, 4).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.Cells(i, 0).Text)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                ' The message comes from the NatureOfOtherInventories rule and not
                                ' from the row's own name, and column 2 carries the FY argument.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("NatureOfOtherInventories", False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If

                End Select
                ' Columns are limited to NonEmptyColumnCount, so a trailing column empty on every
                ' row is not checked. Each visited column is judged by its header tag.
                For j = 1 To Spread.NonEmptyColumnCount - 1
                    TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                    Select Case TableLabel
                        Case "Inventories", "ModeOfValuation"

                            ' Blank Inventories or ModeOfValuation cells give a blue mandatory
                            ' entry that records only the row, not the column.
                            If Spread.Cells(i, j).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                    End Select
                Next
            Next

        ElseIf Spread.Equals(frmNotesSubclassification.SprLongTermTradeReceivables_Sheet1) Then
            ' Long-term trade receivables are checked column by column for six required amounts.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "LongTermTradeReceivablesGross", "AllowancesForBadAndDoubtfulDebts", "LongTermTradeReceivables", "LongTermTradeReceivablesDueByDirectors", "LongTermTradeReceivablesDueByOtherOfficers", "LongTermTradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector"

                        ' The row loop starts at 1, so row 0 is never checked for these columns.
                        For i = 1 To Spread.NonEmptyRowCount - 1

                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesSubclasificationOne.SprTradeReceivables_Sheet1) Then
            ' Current trade receivables use the same six-column mandatory check as the long-term
            ' grid.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "TradeReceivablesGross", "AllowanceForBadAndDoubtfulDebts", "TradeReceivables", "TradeReceivablesDueByDirectors", "TradeReceivablesDueByOtherOfficers", "TradeReceivablesDueByFirmsOrCompaniesInWhichAnyDirectorIsPartnerOrDirector"
                        ' As in the long-term grid, checking starts at row 1 and row 0 is skipped.
                        For i = 1 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next

        ElseIf Spread.Equals(frmAddtInfoRegToBalSht.sprMSMED_Sheet1) Then
            ' The MSMED grid has ten required columns, each checked on every filled row.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width


            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "PrincipalDueRemainingUnpaid", "InterestDueRemainingUnpaid", "PrincipalAndInterestDueRemainingUnpaid", "AmountOfInterestPaidUnderMSMEDAct2006", "AmountOfPaymentsMadeToSupplierBeyondDueDateDuringYear", "AmountOfInterestDueAndPayableForPeriod", "AmountOfInterestAccruedAndRemainingUnpaidAtEndOfAccountingYear", "AmountOfFurtherInterestDueAndPayableEvenInSucceedingYear", "MaximumAmountOutstandingForPeriodFromMicroSmallMediumEnterprises", "NameSupplierBeingMicroSmallMediumEnterprises"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' Each blank cell gives its own blue entry with row and column index.
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesTangibleAssests.sprTangibleAssets_Sheet1) Then
            ' Both tagged tangible asset columns must be filled on every row. Entries record only
            ' the row index, because column 5 is not written here.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "ChangesInTangibleAssets", "TangibleAssets-Closing"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next


        ElseIf Spread.Equals(frmNotesTangibleAssests.sprTangibleAdditionalInfo_Sheet1) Then
            ' The additional information grid for tangible assets requires the depreciation method
            ' and the useful lives or rates on every row, with row and column recorded.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "DepreciationMethodTangibleAssets", "UsefulLivesOrDepreciationRatesTangibleAssets"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNoteIntangibleAssets.sprInTangibleAssetsDetails_Sheet1) Then
            ' Intangible asset details mirror the tangible grid. Both tagged columns are required
            ' and only the row is recorded.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "ChangesInIntangibleAssets", "IntangibleAssets-Closing"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next

                End Select
            Next
        ElseIf Spread.Equals(frmNoteIntangibleAssets.sprAdditionalInformationIntangibleAssets_Sheet1) Then
            ' This branch hides column 2 as well, and requires the two tagged intangible asset
            ' columns on every row.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "UsefulLivesOrAmortizationRatesIntangibleAssets", "DescriptionOfAmortizationMethodUsed"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNoteRelatedParties.sprRelatedParty_Sheet1) Then
            ' Related parties hide column 2. One required column depends on the country, the
            ' others are plainly required.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "CINOfRelatedParty"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' A CIN is required when the column two to the left reads INDIA and
                            ' the column just to the left is also blank. Filling that neighbour,
                            ' or a country other than INDIA, removes the requirement. The country
                            ' text is trimmed, but letter case must match.
                            If Trim(Spread.Cells(i, j - 2).Text) = "INDIA" And Trim(Spread.Cells(i, j - 1).Text) = "" And Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                ' Column 2 receives FY even though this branch hides that column.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    ' These four columns are required on every row, with whitespace-only text
                    ' counted as blank because it is trimmed.
                    Case "NameOfRelatedParty", "CountryOfIncorporationOrResidenceOfRelatedParty", "DescriptionOfNatureOfRelatedPartyRelationship", "DescriptionOfNatureOfTransactionsWithRelatedParty"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNoteInvestmentsinAssociates.sprInvestmentsInAssoc_Sheet1) Then
            ' Investments in associates hide column 2 and combine plainly required columns with
            ' CIN and PAN rules tied to the country.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "MethodOfAccountingUsed", "NameOfAssociate", "CountryOfIncorporationOrResidenceAssociate", "DescriptionOfAssociates", "DescriptionOfProportionOfOwnershipInterest", "DescriptionOfProportionOfVotingPower"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' Unlike the related party grid, this check does not trim, so a cell
                            ' holding only spaces counts as filled.
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "CINOfAssociateEntity"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' The country is upper-cased first, so india or India also count. The
                            ' CIN is then required regardless of any other column.
                            If Trim(UCase(Spread.Cells(i, j - 1).Text)) = "INDIA" And Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "PANOfAssociateEntity"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' The PAN rule reads the country two columns to its left, and the CIN
                            ' rule reads it one column to its left. Both rules find the country
                            ' only by offset.
                            If Trim(UCase(Spread.Cells(i, j - 2).Text)) = "INDIA" And Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesInvestmentsinointentures.sprInvestmentsInJoint_sheet1) Then
            ' Joint venture investments repeat the associate pattern: four required columns, plus
            ' CIN and PAN requirements when the country reads INDIA.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "FormOfJointVenture", "NameOfJointlyControlledEntity", "CountryOfIncorporationOrResidenceOfJointlyControlledEntity", "ProportionOfOwnershipInterestInJointlyControlledEntity"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "CINOfJointVenturer"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' The country one column to the left, upper-cased and trimmed, decides
                            ' whether the CIN is required.
                            If Trim(UCase(Spread.Cells(i, j - 1).Text)) = "INDIA" And Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "PANOfJointVenturer"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            ' The PAN looks two columns to its left for the same country text.
                            If Trim(UCase(Spread.Cells(i, j - 2).Text)) = "INDIA" And Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNoteSubsidiaryInformation.sprSubsidiary_Sheet1) Then
            ' Every one of the twenty-five listed subsidiary columns must be filled on each row.
            ' Each blank cell is reported with its row and column.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "NameOfSubsidiary", "CountryOfIncorporationOrResidenceOfSubsidiary", "SectionUnderWhichCompanyBecameSubsidiary", "WhetherSubsidiaryHasFiledBalanceSheet", "WhetherFinancialYearofSubsidiaryCoincidesWithFinancialYearofHoldingCompany", "StartDateOfAccountingPeriodOfSubsidiary", "EndDateOfAccountingPeriodOfSubsidiary", "DateOfBecomingSubsidiary", "NumberOfSharesHeldOfSubsidiary", "FaceValueOfSharesOfSubsidiary", "PaidUpValueOfSharesHeldOfSubsidiary", "PercentageOfShareHoldingInSubsidiary", "ProportionOfVotingPowerInSubsidiary", "ReportingCurrencyOfSubsidiary", "ExchangeRateAsApplicableForSubsidiary", "ShareCapitalOfSubsidiary", "ReservesAndSurplusOfSubsidiary", "TotalAssetsOfSubsidiary", "TotalLiabilitiesOfSubsidiary", "InvestmentOfSubsidiary", "TotalIncomeOfSubsidiary", "ProfitBeforeTaxOfSubsidiary", "ProvisionForTaxOfSubsidiary", "ProfitAfterTaxOfSubsidiary", "ProposedDividendOfSubsidiary"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(frmNotesConsolidateFinancialStatement.sprSubsidiaries_Sheet1) Then
            ' For consolidated subsidiaries, six columns are required on every row, each blank
            ' reported in blue with row and column index.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            For j = 0 To Spread.ColumnCount - 1
                If Spread.NonEmptyRowCount = 0 Then Exit Sub
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                Select Case TableLabel
                    Case "NameOfSubsidiaryConsolidated", "CountryOfIncorporationOrResidenceOfSubsidiaryConsolidated", "ProportionOfOwnershipInterestInSubsidiaryConsolidated", "ProportionOfVotingPowerHeldInSubsidiaryConsolidated", "DescriptionOfNatureOfRelationshipWithSubsidiaryWhereParentHasDirectlyOrIndirectlyLessThanHalfOfVotingPower", "EndOfReportingPeriodOfFinancialStatementsOfSubsidiaryWhenDifferentFromParent"
                        For i = 0 To Spread.NonEmptyRowCount - 1
                            If Spread.Cells(i, j).Text = "" Then
                                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        ElseIf Spread.Equals(FrmDisclosuresDirectorsReport.sprRelatingToEmployeeStockOptionScheme_Sheet1) Then
            ' For employee stock options nothing is required. Only columns whose tag is listed in
            ' dtGreaterThanZero are checked, and only for negative values.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                ' A column whose tag is absent from dtGreaterThanZero is skipped entirely,
                ' whatever it holds.
                If dtGreaterThanZero.Select("ElementName ='" + TableLabel.Trim + "'").Length > 0 Then
                    For i = 0 To Spread.NonEmptyRowCount() - 1
                        ' Empty cells fall into the empty Then part and are skipped. Only filled
                        ' cells reach the comparison.
                        If Spread.Cells(i, j).Value = Nothing Or Spread.Cells(i, j).Text = "" Then
                        Else
                            ' The trimmed text is compared with -1, so -1 and -2.5 are flagged
                            ' while -0.5 and 0 pass. Text that cannot be read as a number raises a
                            ' conversion error at this comparison.
                            If Trim(Spread.Cells(i, j).Value) <= -1 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                ' Column 2 gets the sheet column's caption, and the column index
                                ' is kept as well.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                    Next
                End If
            Next

        ElseIf Spread.Equals(FrmDisclosuresDirectorsReport.sprRelatingToEmployeeStockPurchaseScheme_Sheet1) Then
            ' Employee stock purchase rows get two passes per column: a fixed list of required
            ' tags, then a negative-value check for tags found in dtMandatory.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                ' Three columns are required on every filled row. Each blank cell is reported in
                ' blue with the column caption in column 2.
                If TableLabel = "NumberOfSharesIssuesInEmployeeStockPurchaseScheme" Or TableLabel = "PriceAtWhichSharesAreIssued" Or TableLabel = "ConsiderationReceivedAgainstIssuanceOfShares" Then

                    For i = 0 To Spread.NonEmptyRowCount() - 1
                        If Trim(Spread.Cells(i, j).Text) = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Next
                End If

                ' Columns listed in dtMandatory are also checked for values at -1 or below.
                ' ConsiderationReceivedAgainstIssuanceOfShares is left out of this pass, so it is
                ' only required, not range-checked.
                If dtMandatory.Select("ElementName ='" + TableLabel.Trim + "'").Length > 0 Then
                    If TableLabel <> "ConsiderationReceivedAgainstIssuanceOfShares" Then
                        For i = 0 To Spread.NonEmptyRowCount() - 1
                            If Spread.Cells(i, j).Value = Nothing Or Spread.Cells(i, j).Text = "" Then
                            Else
                                ' As in the stock option grid, the comparison converts the trimmed
                                ' text, so -1 is flagged, -0.5 passes and non-numeric text raises
                                ' an error.
                                If Trim(Spread.Cells(i, j).Value) <= -1 Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If

                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    End If
                End If
            Next

        ElseIf Spread.Equals(FrmDisclosuresDirectorsReport.SprDirecorReport_Sheet1) Then
            ' The director report grid hides column 2 and checks four columns for blanks by header
            ' tag.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                If TableLabel = "FirstNameOfDirector" Or TableLabel = "DesignationOfDirector" Or TableLabel = "DirectorIdentificationNumberOfDirector" Or TableLabel = "DateOfSigningBoardReport" Then
                    For i = 0 To Spread.NonEmptyRowCount() - 1
                        If Trim(Spread.Cells(i, j).Text) = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If

                            ' These mandatory entries keep the default colour rather than blue,
                            ' and record the column caption, the row and the column.
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = Spread.Columns.Get(j).Label
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Next
                End If
            Next

        ElseIf Spread.Equals(FrmDisclosuresAuditorsReport.SprDetailsAuditor_Sheet1) Then
            ' Auditor details hide column 2. Firm fields depend on the auditor category, the two
            ' dates are compared with other dates, and the remaining fields are plainly required.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            For j = 0 To Spread.ColumnCount - 1
                TableLabel = Trim(Spread.ColumnHeader.Columns.Get(j).Tag)

                Select Case TableLabel
                    Case "NameOfAuditFirm"
                        For i = 0 To Spread.NonEmptyRowCount() - 1
                            ' The firm name is required only for rows whose column just to its
                            ' left reads exactly Auditors firm after trimming. Any other category
                            ' leaves it optional.
                            If Trim(Spread.Cells(i, j - 1).Text) = "Auditors firm" And Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    Case "FirmsRegistrationNumberOfAuditFirm"
                        For i = 0 To Spread.NonEmptyRowCount() - 1
                            ' The registration number uses the same category test, but reads the
                            ' category three columns to its left.
                            If Trim(Spread.Cells(i, j - 3).Text) = "Auditors firm" And Trim(Spread.Cells(i, j).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If

                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                    ' The audit report signing date is required. When the column to its right is
                    ' filled, this date may not be earlier than that one.
                    Case "DateOfSigningAuditReportByAuditors"
                        For i = 0 To Spread.NonEmptyRowCount() - 1
                            If Spread.Cells(i, j).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                                'Add on13th Dec
                            ElseIf Spread.Cells(i, j + 1).Text <> "" Then
                                ' Both texts go through CDate, so they follow the machine's date
                                ' settings, and text that is not a date raises an error. Example:
                                ' 10 May here and 15 May in the next column flags the row, while
                                ' equal dates pass.
                                If CDate(Spread.Cells(i, j).Text) < CDate(Trim((Spread.Cells(i, j + 1).Text))) Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' The balance sheet signing date is required, and is compared with the signing
                    ' date in the masked box on frmCompanyIndex when that box is filled. The box
                    ' counts as empty only when its text equals the blank mask literal. Partly
                    ' filled text is passed to CDate, which raises an error if it cannot parse it.
                    Case "DateOfSigningOfBalanceSheetByAuditors"
                        For i = 0 To Spread.NonEmptyRowCount() - 1
                            If Spread.Cells(i, j).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1

                            ElseIf frmCompanyIndex.mskDateOfSigningBalanceSheet.Text <> "  /  /" Then
                                'Add on 13th Dec
                                If CDate(Spread.Cells(i, j).Text) < CDate(frmCompanyIndex.mskDateOfSigningBalanceSheet.Text) Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                    ' A date earlier than the one on frmCompanyIndex is reported
                                    ' with its LoadRule text and with FY in column 2.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(TableLabel, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = FY
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                            End If
                        Next
                    ' The remaining auditor columns are plain mandatory fields. Each blank cell is
                    ' reported in blue with its row and column index.
                    Case "CategoryOfAuditor", "NameOfAuditorSigningReport", "MembershipNumberOfAuditor", "AddressOfAuditors", "PermanentAccountNumberOfAuditorOrAuditorsFirm", "SRNOfForm23B"
                        For i = 0 To Spread.NonEmptyRowCount() - 1
                            If Spread.Cells(i, j).Text = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(TableLabel, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = IndividualValidation
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 5).Text = j.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Next
                End Select
            Next
        End If


    End Sub
End Module
