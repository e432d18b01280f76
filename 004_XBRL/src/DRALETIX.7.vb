Imports XBRL.dtsValidation
Imports XBRL.clsXBRL
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports Microsoft.Win32
Imports System.Drawing.Color


Imports System.Net.WebRequestMethods
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports RestSharp


Partial Module DRALETIX


    ''' <summary>
    ''' Checks one statement sheet and writes one validation grid row per problem found. Each entry
    ''' holds the label in column 0, the rule in column 1, the year name in column 2 and the source
    ''' sheet row in column 4. Each sheet row is classed by element name, in this order: mandatory
    ''' (found in dtMandatory), must-not-be-negative (found in dtGreaterThanZero), or other. Column
    ''' 1 of the sheet holds current-year values and column 2 previous-year values. The database
    ''' checks read intCompanyID, intNatureOfReport, strFY and strPreviousYear, and the report type
    ''' comes from frmCompanyIndex, so all of these must be set before the call.
    ''' </summary>
    Sub ValidateSheet(ByRef Spread As FarPoint.Win.Spread.SheetView)

        ' i is the loop counter and also the anchor for every relative lookup below. Answer rows
        ' are read at i - 1 through i - 4, and the foreign holding percentage reads i + 1. It is
        ' also written as text into column 4 of each entry, so an entry raised on the row at index
        ' 12 carries "12". A maintainer who inserts sheet rows changes both what the offsets read
        ' and what column 4 points at.
        Dim i As Integer

        ' strElementName is recomputed for every row. It is the only key used by the mandatory
        ' lookup, the non-negative lookup, both Select Case blocks and the GetLabel and LoadRule
        ' calls. A name that differs from a listed Case string in spelling or inner spacing falls
        ' to the generic handling of its branch instead of its own rule, so renaming an element
        ' means updating every string that names it here.
        Dim strElementName As String
        ' Both year labels are locals, so changing their wording changes only the text this method
        ' puts in column 2. Anything that reads the grid and compares column 2 against these exact
        ' strings would need the same change.
        Dim strCurrentYearName As String
        Dim strPreviousYearName As String
        ' These exact strings go into column 2 of every entry, so anything reading the grid sees
        ' one of these two labels.
        strCurrentYearName = "Current Year"
        strPreviousYearName = "Previous Year"

        ' Setting i here does not decide where scanning starts. The For statement below assigns 0
        ' to i again before the first pass.
        i = 0
        ' ValidationRow is the next free row in the validation grid. It starts at 0 on each call,
        ' and every entry written below advances it by exactly one.
        ValidationRow = 0
        ' After the call returns, ActiveSheet is left pointing at the sheet that was validated.
        ActiveSheet = Nothing
        ' ActiveSheet is a shared field, so it keeps referring to this SheetView after the method
        ' returns, and other code reading it sees the sheet validated last. Spread is passed
        ' ByRef, but the method only reads through it and never assigns a new sheet to the
        ' parameter, so the caller's variable is left unchanged.
        ActiveSheet = Spread
        ' This runs once per call, before any row is examined.
        Call LoadGreaterThanZeroElement()
        ' Rows are visited from 0 up to NonEmptyRowCount - 1.
        For i = 0 To Spread.NonEmptyRowCount - 1

            ' An element name stored in the cell's Tag takes precedence over the visible text in
            ' column 0. A Tag of Nothing compares equal to "" in VB, so untagged cells fall back
            ' to their text. Both sources are trimmed before lookup.
            If Spread.Cells(i, 0).Tag = "" Then
                ' With no Tag, the visible text of column 0 becomes the element name. The lookups
                ' then match only when that text, apart from the outer spaces that Trim removes,
                ' is exactly a listed element name such as MinorityInterest.
                strElementName = Trim(Spread.Cells(i, 0).Text)
            Else
                ' An element name kept in the Tag lets the text shown in column 0 differ from the
                ' name used for the lookups and the Case tests. Trim turns the Tag into a String
                ' through late binding before the name is used.
                strElementName = Trim(Spread.Cells(i, 0).Tag)
            End If

            ' DataTable.Select takes a filter expression in which string literals are
            ' single-quoted, so each apostrophe in the name is doubled. For example, Owner's
            ' becomes 'Owner''s' inside the filter. A name found here is treated as mandatory and
            ' goes through the Select Case below. Every other name falls through to the
            ' non-negative and total checks.
            If dtMandatory.Select("ElementName ='" & strElementName.Trim.Replace("'", "''") & "'").Length > 0 Then


                ' VB Select Case runs only the first matching Case and never falls through to the
                ' next one. An element whose Case has an empty body therefore gets no check at
                ' all, and it does not reach the generic blank check in Case Else either.
                Select Case strElementName
                    ' The combo text on frmCompanyIndex is read each time this row is reached
                    ' rather than once per call. The comparison uses the trimmed text, so
                    ' "Consolidated " with a trailing space still matches, while any other
                    ' spelling or casing does not.
                    Case "MinorityInterest"
                        ' This check applies to Consolidated reports only; for other report types
                        ' a blank MinorityInterest passes. Each year column is tested separately,
                        ' so two blank cells give two entries.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Consolidated" Then
                            ' Trim is applied before the blank test, so a cell holding only spaces
                            ' counts as blank here. Most of the dependent checks later on compare
                            ' with "" without Trim and treat such a cell as filled.
                            If Trim(Spread.Cells(i, 1).Text) = "" Then
                                ' The grid grows one row at a time, and only when the next entry
                                ' would fall past its current RowCount. Rows already present are
                                ' written over.
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    ' RowCount only ever grows in this method. Because
                                    ' ValidationRow rises by exactly one per entry, this condition
                                    ' is true at most once per entry. For example, with 3 rows
                                    ' already in the grid, a fourth entry at ValidationRow 3 adds
                                    ' one row and RowCount becomes 4.
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                ' GetLabel is called with the element name and the fixed arguments
                                ' "" and False in every entry of this method. Column 0 of an entry
                                ' therefore depends only on the element name, not on the year or
                                ' on which check fired.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                ' LoadRule receives the element name with False and "" each time.
                                ' The current-year and previous-year entries for one element
                                ' therefore carry the same rule text, and only column 2 tells them
                                ' apart.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                ' Column 4 carries the sheet row index i as text, so each entry
                                ' points back to the row it came from. Column 3 is never written
                                ' in this method.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                ' The row height is set to the preferred height of its contents so
                                ' that long rule text fits.
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ' ValidationRow is incremented only after every cell of the entry
                                ' has been written, so all the writes above target the same grid
                                ' row. Moving the increment earlier would split one entry across
                                ' two grid rows and leave the next entry overwriting part of it.
                                ValidationRow = ValidationRow + 1
                            End If
                            ' The previous-year cell is checked whatever the current-year result
                            ' was. A Consolidated report with both cells blank therefore gets two
                            ' MinorityInterest entries, the Current Year one written first because
                            ' it is tested first.
                            If Trim(Spread.Cells(i, 2).Text) = "" Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                    ' Each visit to this element can run up to two queries, one per year column,
                    ' and each query can add at most one entry. The element therefore contributes
                    ' zero, one or two entries depending on the two Yes/No answers and the saved
                    ' rows.
                    Case "DisclosureOfShareholdingMoreThanFivePerCentInCompanyTable"
                        ' DS5 is a new DataSet each time this element's row is reached, so counts
                        ' from an earlier row or an earlier call cannot carry into the tests
                        ' below.
                        Dim DS5 As New DataSet

                        ' When the shared connection is Closed or Broken, a new SqlConnection
                        ' built from strRegConnectionString replaces cnDraleTix. That new connection
                        ' is also used by every later row in this loop.
                        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                            ' Only Closed and Broken trigger a new connection; a connection in any
                            ' other state is used as it is. cnDraleTix is shared module state, so
                            ' the connection created here is also the one used by the bonds,
                            ' investment and other table checks later in the same loop.
                            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                            ' Open runs before any adapter is built on the new connection. If it
                            ' throws, the exception leaves the method with the entries written so
                            ' far still in the grid and ValidationRow at its current value.
                            cnDraleTix.Open()
                        End If
                        ' The Yes/No answer for this table sits one row above it, in column 1 for
                        ' the current year. "Yes" requires at least one detail row in the
                        ' database. "No" is reported if any detail row exists. Any other text,
                        ' including blank or "yes" in a different case, runs neither query. The
                        ' element cannot sit on sheet row 0, because i - 1 must name a real row.
                        If Trim(Spread.Cells(i - 1, 1).Text) = "Yes" Then
                            ' Company and report type are concatenated into the SQL as integers;
                            ' the two year values go in as parameters. The results are ordered by
                            ' ID, although only the row count is used.
                            StrSql = "Select * From DetailsOfShareHoldingFivePercentFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            ' StrSql is a shared field rather than a local, so each query
                            ' overwrites it, and after the call returns it holds the text of the
                            ' last query run. SqlDataAdapter.Fill opens a closed connection itself
                            ' and closes it afterwards, but it leaves an already open connection
                            ' open. After the explicit Open above, the connection therefore stays
                            ' open for later rows.
                            Dim da1 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            ' If(strFY, "") substitutes an empty string when strFY is Nothing, so
                            ' AddWithValue always receives a String.
                            da1.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            ' In this current-year query YearDetail and FY both receive strFY.
                            ' Current-year detail rows are therefore the rows whose YearDetail
                            ' equals the filing's FY value.
                            da1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            ' Fill creates a table named DetailsOfShareHoldingFivePercentFY12
                            ' inside DS5 if none exists and appends the returned rows to it. The
                            ' name given here must match the name used in the Tables lookup on the
                            ' next line, or that lookup returns Nothing.
                            da1.Fill(DS5, "DetailsOfShareHoldingFivePercentFY12")
                            ' Only the row count is read from the result. For example, Yes above
                            ' with zero saved rows writes one Current Year entry, while Yes with
                            ' two saved rows writes nothing.
                            If DS5.Tables("DetailsOfShareHoldingFivePercentFY12").Rows.Count = 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                ' The entry is labelled Current Year because this query used strFY
                                ' for YearDetail. The label matches the year whose detail rows
                                ' were counted.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                ' GetPreferredHeight measures the row's current contents, which is
                                ' why it runs only after all the cells of the entry have been
                                ' filled.
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        ElseIf Trim(Spread.Cells(i - 1, 1).Text) = "No" Then
                            ' In the "No" branch, an entry is raised when any current-year detail
                            ' row exists.
                            StrSql = "Select * From DetailsOfShareHoldingFivePercentFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            ' Each branch declares its own da1. The If blocks give the
                            ' declarations separate scopes, so the name can repeat without
                            ' conflict.
                            Dim da1 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da1.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            ' Only one of the Yes and No branches runs for the current year. DS5
                            ' therefore receives at most one current-year Fill before the
                            ' previous-year block begins.
                            da1.Fill(DS5, "DetailsOfShareHoldingFivePercentFY12")
                            ' In the No branch one saved row is enough. No above with one
                            ' current-year detail row writes one entry, and No with none writes
                            ' nothing.
                            If DS5.Tables("DetailsOfShareHoldingFivePercentFY12").Rows.Count > 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                        ' This checks the previous-year column of the same answer row.
                        If Trim(Spread.Cells(i - 1, 2).Text) = "Yes" Then
                            ' The previous-year pass reads column 2 of the same answer row and
                            ' runs the same query text. Only the @YearDetail value passed below
                            ' changes.
                            StrSql = "Select * From DetailsOfShareHoldingFivePercentFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da1 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            ' YearDetail takes strPreviousYear while FY keeps strFY, so
                            ' previous-year detail rows are expected to be stored under the
                            ' current FY and told apart by YearDetail.
                            da1.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                            da1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            ' Clear empties every table in DS5 but keeps the tables. Without it,
                            ' rows from the current-year Fill would stay and be added to this
                            ' count. For example, three current-year rows and zero previous-year
                            ' rows would give a count of 3, and the missing previous-year details
                            ' would not be reported. If no current-year query ran, DS5 has no
                            ' tables and Clear does nothing.
                            DS5.Clear()
                            da1.Fill(DS5, "DetailsOfShareHoldingFivePercentFY12")
                            ' After the Clear, this count covers only rows whose YearDetail equals
                            ' strPreviousYear under the current FY.
                            If DS5.Tables("DetailsOfShareHoldingFivePercentFY12").Rows.Count = 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                        ElseIf Trim(Spread.Cells(i - 1, 2).Text) = "No" Then

                            StrSql = "Select * From DetailsOfShareHoldingFivePercentFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da1 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da1.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                            da1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            ' The No branch needs the same Clear. Otherwise a row left from the
                            ' current-year query would make this branch report the previous year
                            ' even when no previous-year row exists.
                            DS5.Clear()
                            da1.Fill(DS5, "DetailsOfShareHoldingFivePercentFY12")
                            If DS5.Tables("DetailsOfShareHoldingFivePercentFY12").Rows.Count > 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                ' Here column 4 is written before column 2, unlike the other
                                ' entries. The order of these cell writes does not change the
                                ' resulting grid row.
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                    Case "NumberOfPersonsOnPrivatePlacementOfEquityShare"
                    ' The description is tested against whatever value sits one row above it, so
                    ' the pairing depends only on the row order of the sheet and not on the
                    ' element name of that row.
                    Case "NatureOfSecurityOnPrivatePlacementOfEquityShare"

                        ' Value is compared late-bound. An empty cell (Nothing) counts as 0 and
                        ' raises nothing. A positive count one row above, together with an empty
                        ' text cell here, is reported. A non-numeric string in the count cell
                        ' cannot be converted to a number, and the comparison then throws
                        ' InvalidCastException. For example, 3 above and blank here gives one
                        ' entry; 0 or blank above gives none.
                        If Spread.Cells(i - 1, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            ' Because the condition uses And rather than AndAlso, both sides are
                            ' evaluated every time. The late-bound Value comparison on the row
                            ' above therefore runs even when this row's cell is already filled,
                            ' and a text value there throws whether or not this cell is blank.
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The previous-year column gets the same test, with its count read from
                        ' column 2 one row above.
                        If Spread.Cells(i - 1, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    ' This Case has its own body and is separate from the equity share Case above,
                    ' so a preference share row is checked only when its element name is exactly
                    ' this string.
                    Case "NatureOfSecurityOnPrivatePlacementOfPreferenceShare"

                        ' As with the equity share check: a positive count one row above makes
                        ' this cell required, separately for each year column.
                        If Spread.Cells(i - 1, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The previous-year test reads column 2 of the row above. For example, a
                        ' previous-year count of 2 above with an empty column 2 here writes one
                        ' Previous Year entry, even when the current-year pair is complete.
                        If Spread.Cells(i - 1, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    ' Each year column is judged on its own answer. Yes in column 1 and No in
                    ' column 2 can therefore produce a Current Year entry only, with nothing
                    ' written for the previous year.
                    Case "AmountOfReductionInCapitalDuringYear"
                        ' The answer cell is trimmed but this cell is not, so a value made only of
                        ' spaces counts as entered and is not reported. The match is exact: "Yes"
                        ' triggers the check, while "yes" or "YES" do not.
                        If Trim(Spread.Cells(i - 1, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' Column 2 of the answer row is trimmed before the comparison. Column 2 of
                        ' this row is compared with "" as it stands.
                        If Trim(Spread.Cells(i - 1, 2).Text) = "Yes" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    ' Only the answer two rows up and this row's own cell are read; the row in
                    ' between is not looked at by this Case.
                    Case "PercentageOfCapitalReductionToCapitalPriorToReduction"
                        ' The Yes/No answer sits two rows above this percentage. The offset
                        ' follows the sheet layout, so inserting a row between the two would make
                        ' this test read a different cell.
                        If Trim(Spread.Cells(i - 2, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The previous-year answer is read from column 2 of the same row two up,
                        ' so an answer given for one year triggers only that year's entry.
                        If Trim(Spread.Cells(i - 2, 2).Text) = "Yes" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "WhetherMoneyRaisedFromPublicOfferingDuringYear"

                        ' This check applies to Standalone reports only; for other report types
                        ' the element is never reported, even when both year cells are blank. The
                        ' comparison uses the trimmed combo text and is case-sensitive.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 1).Text = "" Then

                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The combo is read again for the previous-year test. Both sides of And
                        ' are evaluated, so column 2 is read even for Consolidated reports, but
                        ' the combined result is False and nothing is written.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "AmountRaisedFromPublicOfferingDuringYear"

                        ' The answer is read one row up. The offsets for this element and the next
                        ' two (one, two and three rows up) all point at the same answer row only
                        ' while the four public offering elements stay on consecutive rows.
                        If Trim(Spread.Cells(i - 1, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' Previous-year amounts follow the same rule on column 2. Yes in column 2
                        ' of the answer row together with an empty column 2 here writes a Previous
                        ' Year entry.
                        If Trim(Spread.Cells(i - 1, 2).Text) = "Yes" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "AmountUtilisedTowardsSpecifiedPurposesForPublicOffering"
                        ' The answer is read two rows up.
                        If Trim(Spread.Cells(i - 2, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Trim(Spread.Cells(i - 2, 2).Text) = "Yes" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "AmountRemainingUnutilisedReceivedInRespectOfPublicOffering"
                        ' The answer is read three rows up.
                        If Trim(Spread.Cells(i - 3, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Trim(Spread.Cells(i - 3, 2).Text) = "Yes" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "DetailsOfOutstandingUnutilisedAmountsReceivedInRespectOfPublicOffering"
                        ' A positive amount one row above makes these details required. Blank or
                        ' zero above means nothing is checked.
                        If Spread.Cells(i - 1, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The previous-year test reads the amount in column 2 of the row above.
                        ' The current-year and previous-year details are required independently,
                        ' so each missing one gives its own entry.
                        If Spread.Cells(i - 1, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "DetailsOfBondsOrDebenturesTable"
                        ' ExecuteReader needs cnDraleTix to be open at this point; SqlCommand throws
                        ' InvalidOperationException on a closed connection.
                        StrSql = "Select * From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Where FY = @FY And CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And ReportType =" & intNatureOfReport.ToString

                        ' The table name contains spaces and a hyphen, so it is enclosed in square
                        ' brackets; without them SQL Server would not read it as a single name.
                        Dim cmdBorrowingCY As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix)
                        cmdBorrowingCY.Parameters.AddWithValue("@FY", If(strFY, ""))
                        ' For the current year both parameters receive strFY, the same
                        ' current-year convention used by the data adapter checks above.
                        cmdBorrowingCY.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                        ' The reader is forward-only. Each Read moves to the next row, and the
                        ' loop below stops at the first row with a non-empty axis value.
                        Dim rdrCurrentYear As SqlClient.SqlDataReader = cmdBorrowingCY.ExecuteReader
                        ' Starting from "" matters when the borrowing query returns no rows. The
                        ' loop body then never runs, the value stays empty, and the bonds test
                        ' takes the branch that reports any bond row.
                        Dim ClasficaionAxis As String = ""
                        ' This loop only asks whether any current-year borrowing detail row has a
                        ' ClassificationOfBorrowingsAxis value. The first non-empty value ends the
                        ' search. If every row is blank or DBNull, or there are no rows,
                        ' ClasficaionAxis stays an empty string. That empty-or-not result chooses
                        ' which bonds test runs below.
                        While rdrCurrentYear.Read
                            ' DBNull is turned into an empty string before the test, so a NULL
                            ' axis counts the same as a blank one.
                            ClasficaionAxis = IIf(IsDBNull(rdrCurrentYear("ClassificationOfBorrowingsAxis")), "", rdrCurrentYear("ClassificationOfBorrowingsAxis"))
                            ' IIf evaluates both of its value arguments, so the column is read
                            ' even when it is DBNull, and the result is converted to String on
                            ' assignment. No Trim is applied, so an axis value made only of spaces
                            ' counts as present.
                            If ClasficaionAxis <> "" Then
                                ' The reader is closed before the jump because the next
                                ' ExecuteReader runs on the same cnDraleTix. A SqlConnection allows
                                ' only one open data reader at a time unless Multiple Active
                                ' Result Sets is enabled in the connection string, so jumping with
                                ' this reader open would make that call throw.
                                rdrCurrentYear.Close()
                                ' GoTo leaves the While loop directly, which VB allows for a label
                                ' in the same method. The code after the loop, including the
                                ' second Close, is skipped on this path.
                                GoTo Change
                            End If
                        End While
                        ' This line is reached only when no row had an axis value, so it is the
                        ' single close on that path. The GoTo path has already closed the reader
                        ' before jumping.
                        rdrCurrentYear.Close()
' Both paths arrive here with the borrowing reader closed. The bonds query uses the same company,
' report type and year filter as the borrowing query, so the two tables are compared for the same
' filing.
Change: StrSql = "Select * From [NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12] Where FY = @FY And CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And ReportType =" & intNatureOfReport.ToString
                        ' cmdBondsCY receives the same parameter values as cmdBorrowingCY, strFY
                        ' for both. Borrowing and bonds rows are therefore compared for the same
                        ' year.
                        Dim cmdBondsCY As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix)
                        cmdBondsCY.Parameters.AddWithValue("@FY", If(strFY, ""))
                        cmdBondsCY.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                        ' rdrCurrentYear now refers to the bonds reader. The borrowing reader it
                        ' held before was closed on both paths into Change, so the connection has
                        ' only this one reader open.
                        rdrCurrentYear = cmdBondsCY.ExecuteReader
                        ' The two branches apply opposite tests to the bonds table. With no
                        ' classification axis on any borrowing row, the presence of any bonds or
                        ' debentures row is reported. With an axis present, an empty bonds table
                        ' is reported. For example, all-blank borrowing rows plus one bond row
                        ' give one entry, and a non-blank axis plus zero bond rows also gives one
                        ' entry.
                        If ClasficaionAxis = "" Then
                            ' Read returns True as soon as one row exists, so a single bond row is
                            ' enough to raise the entry. The row's contents are never examined.
                            If rdrCurrentYear.Read Then

                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Else
                            ' HasRows tells whether the result set holds any row without advancing
                            ' the reader. It answers the same question as the Read test in the
                            ' other branch.
                            If Not rdrCurrentYear.HasRows Then

                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                        ' This close must happen before the previous-year reader is opened on the
                        ' same connection, because a connection allows only one open reader at a
                        ' time.
                        rdrCurrentYear.Close()
                        ' The previous-year pass repeats the same two-table check. YearDetail
                        ' takes strPreviousYear while FY stays strFY, so previous-year detail rows
                        ' are looked up under the current filing's FY value.
                        StrSql = "Select * From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Where FY = @FY And CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And ReportType =" & intNatureOfReport.ToString

                        ' A separate command object is built for the previous year. Its SQL text
                        ' is the same as the current-year borrowing query, and the only difference
                        ' is the @YearDetail value.
                        Dim cmdBorrowingPY As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix)
                        cmdBorrowingPY.Parameters.AddWithValue("@FY", If(strFY, ""))
                        ' If strPreviousYear is Nothing, If(strPreviousYear, "") sends an empty
                        ' string, so the query matches only rows whose YearDetail is an empty
                        ' string.
                        cmdBorrowingPY.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                        Dim rdrPreviousYear As SqlClient.SqlDataReader = cmdBorrowingPY.ExecuteReader
                        ' This reset is required. After the current-year pass, ClasficaionAxis can
                        ' still hold a non-empty value. If no previous-year row had an axis, that
                        ' leftover value would still send the previous-year test down the "axis
                        ' present" branch.
                        ClasficaionAxis = ""
                        ' The previous-year search mirrors the current-year one. The first row
                        ' with a non-empty axis closes the reader and jumps to Change1.
                        While rdrPreviousYear.Read
                            ClasficaionAxis = IIf(IsDBNull(rdrPreviousYear("ClassificationOfBorrowingsAxis")), "", rdrPreviousYear("ClassificationOfBorrowingsAxis"))
                            If ClasficaionAxis <> "" Then
                                ' Closed before the jump for the same one-reader-per-connection
                                ' reason as in the current-year pass.
                                rdrPreviousYear.Close()
                                GoTo Change1
                            End If
                        End While
                        ' On this path the loop ran to the end without finding an axis value.
                        ' ClasficaionAxis therefore holds "", either from the reset above or from
                        ' the last row read.
                        rdrPreviousYear.Close()
' Like Change, Change1 is reached either by falling through after the loop or from the GoTo inside
' it. On both paths ClasficaionAxis already holds the result that the bonds test below depends on.
Change1: StrSql = "Select * From [NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12] Where FY = @FY And CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And ReportType =" & intNatureOfReport.ToString
                        Dim cmdBondsPY As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix)
                        cmdBondsPY.Parameters.AddWithValue("@FY", If(strFY, ""))
                        cmdBondsPY.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                        ' rdrPreviousYear is reassigned to the bonds reader here. The borrowing reader it
                        ' held earlier has already been closed on both paths.
                        rdrPreviousYear = cmdBondsPY.ExecuteReader
                        ' The previous-year bonds follow the current-year rule. No axis with at
                        ' least one bond row gives a Previous Year entry, and an axis with no bond
                        ' rows also gives one.
                        If ClasficaionAxis = "" Then
                            If rdrPreviousYear.Read Then

                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        Else
                            ' HasRows is read before any Read call, and the reader is closed right
                            ' after. No bond row contents are examined in either branch.
                            If Not rdrPreviousYear.HasRows Then

                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                        ' Closing the last reader leaves cnDraleTix free for any later Case in the
                        ' loop that runs an adapter or a reader on the same connection.
                        rdrPreviousYear.Close()
                    ' This mandatory Case writes one Current Year entry every time and never reads
                    ' the sheet cells. No Previous Year entry is written for this element.
                    Case "IncreaseDecreaseInCashAndCashEquivalents"
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                        End If
                        ' Column 0 still comes from GetLabel, so only the fixed rule text in
                        ' column 1 differs from the LoadRule-based entries.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                        ' This entry is written every time this element's row is reached in the
                        ' mandatory branch, whatever the cell values. No arithmetic is done here,
                        ' and the rule text is a fixed string rather than coming from LoadRule.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "CashAndCashEquivalents should be equal to closing - opening"
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                        ValidationRow = ValidationRow + 1
                    ' In this check the database is the trigger and the sheet is what gets
                    ' checked. A saved investment detail row with a non-empty
                    ' NoncurrentInvestments value requires at least one of four fixed sheet cells
                    ' to be filled.
                    Case "AggregateAmountOfQuotedNoncurrentInvestments"
                        ' dsNoncurrent is new on every visit, so the current-year query for each
                        ' call of this Case starts from an empty DataSet.
                        Dim dsNoncurrent As New DataSet
                        Dim dtNonCurrent As New DataTable

                        ' For the current-year detail rows, YearDetail and FY both take strFY.
                        StrSql = "Select * From NotesDetailsNonCurrentInvestmentFY12 Where CompanyID =" & intCompanyID.ToString & "And FY = @FY And YearDetail = @YearDetail"
                        ' This query filters only on CompanyID, FY and YearDetail, with no
                        ' ReportType condition. Detail rows saved under any report type for the
                        ' same company and year are therefore counted.
                        Dim daD1 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                        daD1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                        daD1.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                        ' This Case has no check or reopen of the connection; Fill opens
                        ' cnDraleTix itself if it is closed. The table name given here is the one
                        ' fetched from the DataSet on the next line.
                        daD1.Fill(dsNoncurrent, "NotesDetailsNonCurrentInvestmentFY12")
                        dtNonCurrent = dsNoncurrent.Tables("NotesDetailsNonCurrentInvestmentFY12")
                        dtNonCurrent.NewRow()
                        Dim k1 As Integer
                        ' With no rows the loop body never runs and no entry is written, so a
                        ' company with no saved non-current investment details is not checked
                        ' against the sheet at all.
                        For k1 = 0 To dtNonCurrent.Rows.Count - 1
                            ' ToString on a DBNull value gives an empty string, so a NULL
                            ' NoncurrentInvestments value is skipped like an empty one. Only a row
                            ' with some text moves on to the sheet test.
                            If dtNonCurrent.Rows(k1)("NoncurrentInvestments").ToString <> "" Then
                                ' These are fixed sheet rows 6 to 9 in the current-year column,
                                ' not offsets from i, so the check only holds while the investment
                                ' detail items stay on those rows. All four cells must have
                                ' exactly empty text for an entry; spaces count as filled.
                                If Spread.Cells(6, 1).Text = "" And Spread.Cells(7, 1).Text = "" And Spread.Cells(8, 1).Text = "" And Spread.Cells(9, 1).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                    ' The rule text is fixed here instead of coming from LoadRule.
                                    ' Changing this message means changing it in each investment
                                    ' check that writes it.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Please Enter The Detail of non Current Investments"
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                    ' Exit For limits this check to one entry per year, however
                                    ' many detail rows were loaded.
                                    Exit For
                                End If
                            End If
                        Next k1
                        ' Fill into a table name that already exists in the DataSet adds rows to
                        ' it rather than replacing them. This Clear keeps current-year rows out of
                        ' the previous-year pass that follows.
                        dtNonCurrent.Clear()

                        ' The previous-year query repeats the text above. On the adapter below,
                        ' @YearDetail is set to strPreviousYear while @FY stays strFY.
                        StrSql = "Select * From NotesDetailsNonCurrentInvestmentFY12 Where CompanyID =" & intCompanyID.ToString & "And FY = @FY And YearDetail = @YearDetail"
                        Dim daD2 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                        daD2.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                        daD2.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                        ' Fill adds to the existing NotesDetailsNonCurrentInvestmentFY12 table
                        ' that was cleared above. After this call the table holds previous-year
                        ' rows only.
                        daD2.Fill(dsNoncurrent, "NotesDetailsNonCurrentInvestmentFY12")
                        ' This lookup returns the same table object dtNonCurrent already referred
                        ' to, because Fill reused the existing table of that name.
                        dtNonCurrent = dsNoncurrent.Tables("NotesDetailsNonCurrentInvestmentFY12")
                        dtNonCurrent.NewRow()
                        Dim j1 As Integer
                        ' The previous-year loop stops at the first qualifying row, as the
                        ' current-year loop does, so it writes at most one Previous Year entry.
                        For j1 = 0 To dtNonCurrent.Rows.Count - 1
                            If dtNonCurrent.Rows(j1)("NoncurrentInvestments").ToString <> "" Then
                                ' The previous-year check uses the same fixed rows 6 to 9, in
                                ' column 2.
                                If Spread.Cells(6, 2).Text = "" And Spread.Cells(7, 2).Text = "" And Spread.Cells(8, 2).Text = "" And Spread.Cells(9, 2).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Please Enter The Detail of non Current Investments"
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                    Exit For
                                End If
                            End If
                        Next j1
                    Case "AggregateAmountOfUnquotedNoncurrentInvestments"
                    Case "AggregateProvisionForDiminutionInValueOfNoncurrentInvestments"
                    ' For example, 5000 in the row above in the current-year column with an empty
                    ' cell here gives one Current Year entry; 0 or blank above gives none.
                    Case "MarketValueOfQuotedNoncurrentInvestments"
                        ' A positive value one row above makes this market value required,
                        ' separately for each year column.
                        If Spread.Cells(i - 1, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Spread.Cells(i - 1, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If


                    ' The current investments check has the same structure as the non-current one.
                    ' It queries NotesDetailsCurrentInvestmentFY12 and tests that table's
                    ' CurrentInvestments column.
                    Case "AggregateAmountOfQuotedCurrentInvestments"
                        Dim dsCurrent As New DataSet
                        Dim dtCurrent As New DataTable

                        ' As with the non-current query, there is no ReportType condition, so rows
                        ' saved under any report type for this company and year are counted.
                        StrSql = "Select * From NotesDetailsCurrentInvestmentFY12 Where CompanyID =" & intCompanyID.ToString & "And FY = @FY And YearDetail = @YearDetail"
                        Dim daD1 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                        daD1.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                        daD1.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                        daD1.Fill(dsCurrent, "NotesDetailsCurrentInvestmentFY12")
                        dtCurrent = dsCurrent.Tables("NotesDetailsCurrentInvestmentFY12")
                        dtCurrent.NewRow()
                        Dim k1 As Integer

                        For k1 = 0 To dtCurrent.Rows.Count - 1
                            ' A NULL CurrentInvestments value becomes "" through ToString and does
                            ' not lead to the sheet test.
                            If dtCurrent.Rows(k1)("CurrentInvestments").ToString <> "" Then
                                ' The current investments check reads the same fixed rows 6 to 9
                                ' as the non-current check.
                                If Spread.Cells(6, 1).Text = "" And Spread.Cells(7, 1).Text = "" And Spread.Cells(8, 1).Text = "" And Spread.Cells(9, 1).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                    ' The same fixed message as the non-current check is written
                                    ' here. An entry from this Case differs from a non-current one
                                    ' only by its label in column 0 and its row index in column 4.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Please Enter The Detail of non Current Investments"
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                    Exit For
                                End If
                            End If
                        Next k1
                        ' The Clear serves the same purpose as in the non-current case: the
                        ' previous-year Fill below reuses the NotesDetailsCurrentInvestmentFY12
                        ' table in dsCurrent.
                        dtCurrent.Clear()

                        StrSql = "Select * From NotesDetailsCurrentInvestmentFY12 Where CompanyID =" & intCompanyID.ToString & "And FY = @FY And YearDetail = @YearDetail"
                        Dim daD2 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                        daD2.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                        daD2.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                        ' This previous-year Fill goes into the cleared table, so only rows whose
                        ' YearDetail equals strPreviousYear are looped over below.
                        daD2.Fill(dsCurrent, "NotesDetailsCurrentInvestmentFY12")
                        dtCurrent = dsCurrent.Tables("NotesDetailsCurrentInvestmentFY12")
                        dtCurrent.NewRow()
                        Dim j1 As Integer
                        For j1 = 0 To dtCurrent.Rows.Count - 1
                            If dtCurrent.Rows(j1)("CurrentInvestments").ToString <> "" Then
                                ' Column 2 of the same fixed rows 6 to 9 is checked for the
                                ' previous year. Any one of the four cells holding even a single
                                ' space prevents the entry.
                                If Spread.Cells(6, 2).Text = "" And Spread.Cells(7, 2).Text = "" And Spread.Cells(8, 2).Text = "" And Spread.Cells(9, 2).Text = "" Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "Please Enter The Detail of non Current Investments"
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                    Exit For
                                End If
                            End If
                        Next j1
                    ' This mirrors the market value check for non-current investments. A positive
                    ' value in the row above makes this cell required, one year column at a time.
                    Case "MarketValueOfQuotedCurrentInvestments"
                        If Spread.Cells(i - 1, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Spread.Cells(i - 1, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "CashAndBankBalances"
                    Case "NatureOfOtherNoncurrentAssetsOthers"
                        ' The amount this description depends on sits two rows above, not one.
                        If Spread.Cells(i - 2, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The previous-year description reads column 2 two rows up. A blank or
                        ' zero there counts as 0 under late binding and raises nothing.
                        If Spread.Cells(i - 2, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "AmountOfDividendsProposedToBeDistributedToEquityShareholders"
                        ' This check applies to Standalone reports only and requires both year
                        ' columns. For other report types a blank cell passes.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "AmountOfPerShareDividendProposedToBeDistributedToEquityShareholders"
                        ' The per-share dividend follows the same Standalone-only rule, with both
                        ' years required.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    ' Two element names share this Case, so both percentage rows get the same
                    ' test, each against its own following row.
                    Case "PercentageOfShareCapitalHeldByForeignCompany", "PercentageOfPaidUpCapitalHeldByForeignHoldingCompanyAndOrWithItsSubsidiaries"
                        ' The amount this percentage depends on is on the row below (i + 1),
                        ' unlike most checks here, which look upward.
                        If Spread.Cells(i + 1, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' Reading i + 1 means this test looks at whatever row follows. For the
                        ' previous year that is column 2 of the next row, and a positive value
                        ' there with an empty column 2 here gives a Previous Year entry.
                        If Spread.Cells(i + 1, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "ValueOfShareCapitalHeldByForeignCompany", "ValueOfPaidUpCapitalHeldByForeignHoldingCompanyAndOrWithItsSubsidiaries"
                        ' This check reads the row above. When the percentage row sits directly
                        ' above the value row, this check and the percentage check together make
                        ' each cell required once the other is positive.
                        If Spread.Cells(i - 1, 1).Value > 0 And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Spread.Cells(i - 1, 2).Value > 0 And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If

                    ' This Case does not read the abstract row's own cells. It looks only at the
                    ' rows below it and reports when any of them holds a positive value.
                    Case "BreakupOfEquityCapitalAbstract"

                        ' intRow is the scan position, k the last row scanned and flagCapital
                        ' whether any scanned cell was positive. All three are set again for the
                        ' previous-year scan.
                        Dim intRow As Integer
                        Dim flagCapital As Boolean = False
                        Dim k As Integer

                        ' Only the Consolidated report runs the current-year scan. The
                        ' previous-year scan that follows runs for every report type.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Consolidated" Then
                            ' The scan covers the eleven rows below the abstract, i + 1 through i
                            ' + 11 inclusive. With the abstract on row 20, that is rows 21 to 31.
                            ' A single positive value anywhere in that range adds one entry. Blank
                            ' cells count as 0 under late binding.
                            intRow = i + 1
                            ' k is fixed at i + 11 before the loop, so the upper bound does not
                            ' change while scanning.
                            k = i + 11
                            ' The For statement takes intRow's current value, i + 1, as the start
                            ' and then uses intRow itself as the counter.
                            For intRow = intRow To k
                                ' flagCapital only ever changes from False to True inside the
                                ' loop, so the order in which the eleven cells are read does not
                                ' affect the outcome.
                                If Spread.Cells(intRow, 1).Value > 0 Then
                                    flagCapital = True
                                End If
                            Next

                            ' At most one entry per year is written, however many of the eleven
                            ' cells are positive. For example, three positive cells still give one
                            ' Current Year entry.
                            If flagCapital = True Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                        ' flagCapital is reset so that a positive value found in the current-year
                        ' column does not carry over into the previous-year result.
                        flagCapital = False
                        ' The previous-year scan runs for every report type. A Standalone report
                        ' with any positive value in column 2 of rows i + 1 to i + 11 gets a
                        ' Previous Year entry, while its current-year column is never scanned.
                        intRow = i + 1
                        k = i + 11
                        For intRow = intRow To k
                            If Spread.Cells(intRow, 2).Value > 0 Then
                                flagCapital = True
                            End If
                        Next

                        If flagCapital = True Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "WhetherMaintenanceOfCostRecordsByCompanyHasBeenMandatedUnderAnyCostAccountingRecordsRulesNotifiedUnderCompaniesAct1956"
                        ' This check applies to Standalone reports only, with both years required.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    ' Each name in the list is tested against the row directly above its own row.
                    ' The four rows can sit anywhere on the sheet as long as each has its answer
                    ' immediately above it.
                    Case "IfYesWhetherCompanyHasFiledComplianceReportWithCentralGovernment", "SRNOfFormA", "IfYesSRNOfForm1", "IfYesChooseProductsIndustriesCoveredUnderCostAudit"
                        ' Each of these four elements depends on a "Yes" in the row directly above
                        ' its own row, compared case-sensitively after Trim.
                        If Trim(Spread.Cells(i - 1, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The previous-year test accepts only the exact text Yes after Trim. TRUE,
                        ' which some checks below accept, does not trigger it here.
                        If Trim(Spread.Cells(i - 1, 2).Text) = "Yes" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "WhetherAuditOfCostRecordsOfCompanyHasBeenMandatedByCentralGovernmentUnderSection233BOfCompaniesAct1956"
                        ' The answer this element depends on sits four rows above it.
                        If Trim(Spread.Cells(i - 4, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' Column 2 of the row four above supplies the previous-year answer, so the
                        ' two year columns are judged separately.
                        If Trim(Spread.Cells(i - 4, 2).Text) = "Yes" And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "WhetherCompanyHasFiledCostAuditReport"
                        ' The answer this element depends on sits two rows above it.
                        If Trim(Spread.Cells(i - 2, 1).Text) = "Yes" And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' For the previous year, the answer may be "Yes", or TRUE in any case,
                        ' because ToUpper runs before that comparison.
                        If (Trim(Spread.Cells(i - 2, 2).Text) = "Yes" Or Trim(Spread.Cells(i - 2, 2).Text.ToUpper) = "TRUE") And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "DisclosureOfAccountingPoliciesChangeInAccountingPoliciesAndChangesInEstimatesExplanatoryTextBlock"
                        ' Only the current-year column is required, and there is no Trim, so a
                        ' value made only of spaces passes.
                        If Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "DisclosureOfRelationshipAndTransactionsBetweenRelatedPartiesTable"
                        ' DS12 is new for each visit, and at most one of the TRUE and FALSE
                        ' branches fills it, so its single table holds only the rows from that one
                        ' query.
                        Dim DS12 As New DataSet

                        ' The same reopen step as in the shareholding table check runs here, so
                        ' this Case still works if an earlier query left the shared connection
                        ' closed or broken.
                        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                            cnDraleTix.Open()
                        End If
                        ' The answer cell is compared after ToUpper, so True, TRUE and true all
                        ' match, while Yes and No do not. Only the current-year column and
                        ' current-year detail rows are checked for this table.
                        If Trim(Spread.Cells(i - 1, 1).Text.ToUpper) = "TRUE" Then
                            ' The query text matches the FALSE branch below. Both branches count
                            ' the same current-year rows and differ only in which count is
                            ' reported.
                            StrSql = "Select * From NotesDetailsOfRelatedPartyTransactionFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da12 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da12.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da12.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da12.Fill(DS12, "NotesDetailsOfRelatedPartyTransactionFY12")
                            ' The Then part is empty, so a count above zero passes and only the
                            ' Else part writes an entry. For example, TRUE above with no saved
                            ' transactions writes one Current Year entry.
                            If DS12.Tables("NotesDetailsOfRelatedPartyTransactionFY12").Rows.Count > 0 Then
                            Else
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        ElseIf Trim(Spread.Cells(i - 1, 1).Text.ToUpper) = "FALSE" Then
                            ' With FALSE above, a single saved current-year transaction row is
                            ' enough to write an entry.
                            StrSql = "Select * From NotesDetailsOfRelatedPartyTransactionFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da12 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da12.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da12.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da12.Fill(DS12, "NotesDetailsOfRelatedPartyTransactionFY12")
                            If DS12.Tables("NotesDetailsOfRelatedPartyTransactionFY12").Rows.Count > 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                        End If
                    Case "WhetherCompanyIsSubsidiaryCompany"
                        ' With AndAlso, the cell is read only for Standalone reports. Only the
                        ' current-year column is checked.
                        If Trim(frmCompanyIndex.cboNatureOfReport.Text) = "Standalone" AndAlso Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "SectionUnderWhichCompanyIsSubsidiary"
                        ' "Yes", or TRUE in any case, in the row above makes this section required
                        ' for that year.
                        If (Trim(Spread.Cells(i - 1, 1).Text) = "Yes" Or Trim(Spread.Cells(i - 1, 1).Text.ToUpper) = "TRUE") And Spread.Cells(i, 1).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' Column 2 of the row above is tested with the same Yes-or-TRUE rule for
                        ' the previous year, giving a separate Previous Year entry.
                        If (Trim(Spread.Cells(i - 1, 2).Text) = "Yes" Or Trim(Spread.Cells(i - 1, 2).Text.ToUpper) = "TRUE") And Spread.Cells(i, 2).Text = "" Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    Case "DescriptionOfInformationOfAssociatesTable"
                        ' DS15 is new for each visit and is filled by at most one of the two
                        ' branches below.
                        Dim DS15 As New DataSet

                        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                            cnDraleTix.Open()
                        End If
                        ' The answer comes from the cboInvestment combo on
                        ' frmNoteInvestmentsinAssociates, not from this sheet, so the result
                        ' depends on that form's current text.
                        If Trim(frmNoteInvestmentsinAssociates.cboInvestment.Text) = "Yes" Then
                            ' Both branches query NotesInvestmentInAssociatesDisclosureFY12 for
                            ' current-year rows with the same filters. The combo answer decides
                            ' only whether an empty or a non-empty result is reported.
                            StrSql = "Select * From NotesInvestmentInAssociatesDisclosureFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da15 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da15.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da15.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da15.Fill(DS15, "NotesInvestmentInAssociatesDisclosureFY12")
                            ' The empty Then part means that a Yes answer with at least one saved
                            ' associate row passes. Only an empty result reaches the Else part and
                            ' writes an entry.
                            If DS15.Tables("NotesInvestmentInAssociatesDisclosureFY12").Rows.Count > 0 Then
                            Else
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                        ElseIf Trim(frmNoteInvestmentsinAssociates.cboInvestment.Text) = "No" Or Trim(frmNoteInvestmentsinAssociates.cboInvestment.Text) = "" Then
                            ' When the answer is blank or "No", any saved associate detail row for
                            ' the current year is reported.
                            StrSql = "Select * From NotesInvestmentInAssociatesDisclosureFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da15 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da15.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da15.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da15.Fill(DS15, "NotesInvestmentInAssociatesDisclosureFY12")
                            If DS15.Tables("NotesInvestmentInAssociatesDisclosureFY12").Rows.Count > 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                        End If
                    ' The joint venture check follows the pattern of the associates check: Yes
                    ' requires saved rows, while No or blank forbids them. Its answer, however,
                    ' comes from a sheet cell rather than a form control.
                    Case "DisclosureOfInterestsInSignificantJointVenturesTable"
                        Dim DS16 As New DataSet

                        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                            cnDraleTix.Open()
                        End If
                        ' This reads the fixed cell at row 1, column 1, not an offset from i, so
                        ' this table's check uses that one cell wherever the table row sits.
                        If Trim(Spread.Cells(1, 1).Text) = "Yes" Then
                            ' Only current-year rows are queried in this Case, with strFY for both
                            ' YearDetail and FY.
                            StrSql = "Select * From NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da6 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da6.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da6.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da6.Fill(DS16, "NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12")
                            ' Yes with zero saved joint venture rows writes one Current Year
                            ' entry; one or more rows pass.
                            If DS16.Tables("NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12").Rows.Count > 0 Then
                            Else
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                        ElseIf Trim(Spread.Cells(1, 1).Text) = "No" Or Trim(Spread.Cells(1, 1).Text) = "" Then
                            ' When the answer is "No" or blank, saved joint venture rows for the
                            ' current year are reported.
                            StrSql = "Select * From NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da6 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da6.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da6.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da6.Fill(DS16, "NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12")
                            If DS16.Tables("NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12").Rows.Count > 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If

                        End If


                    Case "DisclosureOfDetailsOfSubsidiariesTable"
                        Dim DS17 As New DataSet

                        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                            cnDraleTix.Open()
                        End If
                        ' No sheet answer is consulted here. An empty current-year subsidiary
                        ' detail set is always reported once this element is mandatory.
                        StrSql = "Select * From NotesConsolidatedFinancialStatementsDiscloserFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                        Dim da17 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                        da17.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                        da17.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                        da17.Fill(DS17, "NotesConsolidatedFinancialStatementsDiscloserFY12")
                        ' The Then part is empty again. Any saved row passes, and zero rows write
                        ' one Current Year entry.
                        If DS17.Tables("NotesConsolidatedFinancialStatementsDiscloserFY12").Rows.Count > 0 Then
                        Else
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    ' A row with an empty element name stops here with no check, so it never
                    ' reaches the generic blank test in Case Else.
                    Case ""
                    ' The auditor qualification table pairs the answer four rows up with saved
                    ' DetailsAuditorOpinionFY12 rows. Yes needs at least one current-year row.
                    Case "DisclosureOfAuditorsQualificationsReservationsOrAdverseRemarksInAuditorsReportTable"
                        ' DS is new per visit and receives at most one Fill, from whichever branch
                        ' runs.
                        Dim DS As New DataSet

                        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                            cnDraleTix.Open()
                        End If
                        ' The answer sits four rows above and is compared without Trim, so leading
                        ' or trailing spaces stop either branch from running.
                        If Spread.Cells(i - 4, 1).Text = "Yes" Then
                            ' Only current-year rows are queried, with strFY for both YearDetail
                            ' and FY.
                            StrSql = "Select * From DetailsAuditorOpinionFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"

                            Dim da As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da.Fill(DS, "DetailsAuditorOpinionFY12")
                            ' A Yes answer with zero saved opinion rows reaches the Else part and
                            ' writes one entry.
                            If DS.Tables("DetailsAuditorOpinionFY12").Rows.Count > 0 Then
                            Else
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        ElseIf Spread.Cells(i - 4, 1).Text = "No" Then
                            StrSql = "Select * From DetailsAuditorOpinionFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                            Dim da As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                            da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                            da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                            da.Fill(DS, "DetailsAuditorOpinionFY12")
                            ' In the "No" branch, any saved auditor opinion row for the current
                            ' year is reported.
                            If DS.Tables("DetailsAuditorOpinionFY12").Rows.Count > 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        End If
                    Case "DetailsRegardingAuditorsTable"
                        Dim DS18 As New DataSet

                        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                            cnDraleTix.Open()
                        End If
                        ' This check always runs. An empty current-year auditor detail set is
                        ' reported whatever the sheet says.
                        StrSql = "Select * From DetailsAuditorFY12 Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
                        Dim da18 As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
                        da18.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                        da18.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
                        da18.Fill(DS18, "DetailsAuditorFY12")
                        ' With one or more auditor rows nothing is written; with none, one Current
                        ' Year entry is written.
                        If DS18.Tables("DetailsAuditorFY12").Rows.Count > 0 Then
                        Else
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                    ' Case Else handles every mandatory element that has no Case of its own. It is
                    ' the only mandatory path that applies the generic blank tests.
                    Case Else
                        ' This is the generic mandatory rule: a blank current-year cell is
                        ' reported unless the cell is a ButtonCellType. Trim makes a value of only
                        ' spaces count as blank here, unlike the exact "" tests in the specific
                        ' cases above.
                        If Trim(Spread.Cells(i, 1).Text) = "" And Not TypeOf Spread.Cells(i, 1).CellType Is ButtonCellType Then
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            ' Blue marks entries raised by this generic blank test. The specific
                            ' rules above do not set a label colour.
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                            ' Rule text for generic entries comes from LoadRule with the same
                            ' arguments used by the specific checks.
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                        End If
                        ' The nested Select Case decides, by the same element name, whether the
                        ' previous-year cell is also required. It runs whatever the current-year
                        ' result was.
                        Select Case strElementName
                            ' The elements listed here are required in the current-year column
                            ' only. This empty Case skips the previous-year blank check for them.
                            Case "WhetherThereAreAnyRelatedPartyTransactionsDuringYear", "DisclosureInAuditorsReportExplanatoryTextBlock", "WhetherCompaniesAuditorsReportOrderIsApplicableOnCompany", "WhetherAuditorsReportHasBeenQualifiedOrHasAnyReservationsOrContainsAdverseRemarks", "DisclosureInBoardOfDirectorsReportExplanatoryTextBlock", "DetailsRegardingEnergyConservation", "DetailsRegardingForeignExchangeEarningsAndOutgo", "ParticularsOfEmployeesAsPerProvisionsOfSection217", "DisclosuresInDirectorsResponsibilityStatement", "DirectorsCommentsOnQualificationsReservationsOrAdverseRemarksOfAuditorsAsPerBoardsReport", "DetailsOfDirectorsSigningBoardReportTable"
                            ' This Case Else covers every generic mandatory element not named in
                            ' the list above.
                            Case Else
                                ' Every other generic mandatory element also needs its
                                ' previous-year cell, checked the same way.
                                If Trim(Spread.Cells(i, 2).Text) = "" And Not TypeOf Spread.Cells(i, 2).CellType Is ButtonCellType Then
                                    If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                        frmValidation.sprvalidation_Sheet1.RowCount += 1
                                    End If
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                    ' The previous-year entry is marked blue as well, so generic
                                    ' blank entries for both years share one colour.
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).ForeColor = Color.Blue
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                    frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                    frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                    ValidationRow = ValidationRow + 1
                                End If
                        End Select
                End Select
            Else
                ' This branch covers elements that are not mandatory but are listed in
                ' dtGreaterThanZero. Only negative values are reported; blank cells pass. The
                ' element name is escaped the same way as in the mandatory lookup.
                If dtGreaterThanZero.Select("ElementName ='" & strElementName.Trim.Replace("'", "''") & "'").Length > 0 Then
                    ' Val reads the leading number and stops at the first character it cannot
                    ' parse; it skips spaces. "-250" gives -250 and is reported. "1,500" gives 1
                    ' and "(250)" gives 0, so neither is reported. A blank cell gives 0 and
                    ' passes. "-1,500" gives -1 and is reported.
                    If Val(Spread.Cells(i, 1).Text) < 0 Then
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                        End If
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                        ' The entry gives the rule text but not the offending value. The row index
                        ' in column 4 is what leads back to the negative cell.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                        ValidationRow = ValidationRow + 1
                    End If
                    ' The nested Select Case decides whether the previous-year column is tested
                    ' too. It runs after the current-year test, whatever that test's result.
                    Select Case strElementName
                        ' These option and valuation elements are checked for negative values in
                        ' the current year only.
                        Case "OptionsGranted", "OptionsVested", "OptionsExercised", "TotalNumberOfSharesArisingAsResultOfExerciseOfOption", "OptionsLapsed", "TotalNumberOfOptionsInForce", "OptionsGrantedToSeniorManagerialPersonnel", "OptionsGrantedToEmployeeReceivingGrantOfMoreThanFivePerCentOfOption", "OptionsGrantedToIdentifiedEmployeesReceivingGrantExceedingOnePerCentOfIssuedCapital", "WeightedAverageExercisePricesOfOptionsWhoseExercisePriceEqualsOrExceedsOrIsLessThanMarketPrice", "WeightedAverageFairValuesOfOptionsWhoseExercisePriceEqualsOrExceedsOrIsLessThanMarketPrice", "RiskFreeInterestRate", "ExpectedLife", "ExpectedVolatility", "ExpectedDividends"
                        ' This Case Else applies the previous-year test to every non-negative
                        ' element not named in the list above.
                        Case Else
                            ' All other non-negative elements are also tested in the previous-year
                            ' column, using the same Val parsing.
                            If Val(Spread.Cells(i, 2).Text) < 0 Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString

                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                    End Select

                Else
                    ' An element that is neither mandatory nor in the non-negative list is checked
                    ' only if it is one of these two names; every other such row passes silently.
                    Select Case strElementName
                        Case "EquityAndLiabilities"
                            ' The comparison is on displayed text, not numbers, against the fixed
                            ' sheet row 48 in the same column. "1000" and "1,000.00" count as
                            ' unequal. Two blank cells count as equal and raise nothing. The check
                            ' only holds while the matching total stays on row 48.
                            If Not Spread.Cells(i, 1).Text = Spread.Cells(48, 1).Text Then
                                ' For example, 1,000 here and 1,000 on row 48 match. 1,000 here
                                ' and 999 on row 48 give one Current Year entry.
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                            ' The previous-year column is compared against row 48 in the same
                            ' text-for-text way, giving its own entry.
                            If Not Spread.Cells(i, 2).Text = Spread.Cells(48, 2).Text Then
                                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                                End If
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule(strElementName, False, "")
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strPreviousYearName
                                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                                frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                                ValidationRow = ValidationRow + 1
                            End If
                        ' The same fixed entry is written in the non-mandatory branch, so this
                        ' element is listed on every run wherever its row appears.
                        Case "IncreaseDecreaseInCashAndCashEquivalents"
                            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                                frmValidation.sprvalidation_Sheet1.RowCount += 1
                            End If
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(strElementName, "", False)
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "CashAndCashEquivalents should be equal to closing - opening"
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = strCurrentYearName
                            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = i.ToString
                            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                            ValidationRow = ValidationRow + 1
                    End Select
                End If
            End If

' The label sits directly before Next, so control that reaches it moves straight on to the next
' sheet row.
Continue1:
        Next

    End Sub


End Module
