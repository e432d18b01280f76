' Copies one Excel sheet into a same-named database table as previous-year data, as part of the
' import form. ImportPYDetailsOfTable deletes that table's rows for the current company, FY,
' report type and previous year. It then reads sheet rows down to the first blank label cell,
' turns each row into a DataRow, and inserts them all in the same transaction. Row labels and
' column headers are mapped to element names through dtLabelDefination, with a fallback that
' strips the text down to letters and digits. The form-level Sheet, cnDraleTix and the company,
' year and report-type fields must be set before the call, and blnUploadStatus is set only when
' the commit succeeds.
Imports System.Text.RegularExpressions
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Trims the title and then matches it exactly, including case and inner spacing. Only
    ''' "[100000] Sources and Application of Funds" assigns i, giving 11. Every other title falls
    ''' through, listed or not, and the function returns the Short default 0.
    ''' </summary>
    Private Function GetScheduleIndexInExcelSheet(ByVal strScheduleName As String) As Short
        Dim i As Short
        strScheduleName = strScheduleName.Trim

        Select Case strScheduleName
            Case "[100000] Sources and Application of Funds"
                i = 11
            Case "[100010] Total Assets and Liabilties"

            Case "[100100] Schedule - Share capital"

            Case "[100200] Schedule - Reserves and Surplus"

            Case "[100210] Schedule - Reserves and Surplus [Summary]"

            Case "[100300] Schedule - Secured debt"

            Case "[100400] Schedule - Unsecured debt"

            Case "[100600] Schedule - Fixed assets"

            Case "[100610] Schedule - Fixed assets, net-gross classification"

            Case "[100700] Schedule - Investments"

            Case "[100800] Schedule - Sundry debtors"

            Case "[100900] Schedule - Cash and bank balances"

            Case "[101000] Schedule - Inventories"

            Case "[101100] Schedule - Other current assets"

            Case "[101200] Schedule - Loans and advances"

            Case "[101300] Schedule - Current liabilities"

            Case "[101400] Schedule - Provisions"

            Case "[101500] Schedule - Miscellaneous Expenditure Not Written Off"

            Case "[101600] Additional Details -  Balance Sheet"

            Case "[200000] Income Statement [Main]"

            Case "[200010] Income Statement [Alternative]"

            Case "[200100] Schedule - Income"

            Case "[200200] Schedule - Expenditure"

            Case "[200300] Additional Details - Income Statement"

            Case "[300000] Statement of Cash Flow, Indirect Method"

            Case "[300010] Statement of Cash Flow, Direct Method"

            Case "[400100] Notes - Accounting policies and basis of presentation"

            Case "[400200] Notes - Changes in Accounting Policies and estimates"

            Case "[400300] Notes - Events Occuring After Balance Sheet Date "

            Case "[400400] Notes - Prior period and extra-ordinary items"

            Case "[400500] Notes - Foreign Exchange Transactions"

            Case "[400600] Notes - Government grants and subsidies"

            Case "[400700] Notes - Amalgamation"

            Case "[400800] Notes - Employee Benefits"

            Case "[400900] Notes - Segment Reporting"

            Case "[401000] Notes - Related Parties"

            Case "[401100] Notes - Leases"

            Case "[401200] Notes - Earnings Per Share"

            Case "[401300] Notes - Subsidiary Information"

            Case "[401400] Notes - Deferred Tax Assets and Liabilities "

            Case "[401410] Notes - Net Deferred Tax Assets"

            Case "[401420] Notes - Net Deferred Tax Liabilities "

            Case "[401500] Notes - Investments in Associates"

            Case "[401600] Notes - Investments in joint-ventures"

            Case "[401700] Notes - Discontinuing Operations"

            Case "[401800] Notes - Intangible Assets"

            Case "[401900] Notes - Impairment of Assets"

            Case "[402000] Notes - Provisions and Contingencies "

            Case "[402100] Notes - Cash flow statement and balances"

            Case "[402200] Notes - Due to micro, medium and small enterprises"

            Case "[402300] Notes - Directors Remuneration and Other Information"

            Case "[402400] Notes - Auditors Remuneration"

            Case "[402500] Notes - Other Disclosures"

            Case "[610000] General information about financial statements"

            Case "[620000] Disclosures - Auditors report"

            Case "[630000] Disclosures - Directors report"

            Case "[640000] Disclosures - Signatories of balance sheet"

        End Select

        Return i

    End Function

    ''' <summary>
    ''' Any edit in the schedule spread sets blnApplicableSchedule, and nothing in this handler sets
    ''' it back to False.
    ''' </summary>
    Private Sub sprSchedule_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSchedule.Change
        blnApplicableSchedule = True
    End Sub


    ''' <summary>
    ''' intRowIndex and intColumnIndex are the first data row and column as 1-based Excel indices,
    ''' and intRowHeader is the row holding column headers. intLastRow 0 means scan to the sheet's
    ''' row count, and intHeaderCol is the column holding row labels. Any error jumps to L1.
    ''' </summary>
    Public Sub ImportPYDetailsOfTable(strTableName As String, intRowIndex As Int16, intColumnIndex As Int16, intRowHeader As Integer, intLastCol As Integer, Optional intLastRow As Integer = 0, Optional intHeaderCol As Integer = 1)
        On Error GoTo L1

        Dim oCmd As SqlClient.SqlCommand
        Dim oDa As SqlClient.SqlDataAdapter

        Dim oDS As DataSet = New DataSet()
        Dim oDt As DataTable = New DataTable()
        Dim oDR As DataRow
        Dim oTrn As SqlClient.SqlTransaction = Nothing

        ' An open connection is reused; a new one is built only when the state is Closed or
        ' Broken, because BeginTransaction below needs an open connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."

        ' A table name cannot be a parameter, so it is bracket-quoted with any ] doubled. The key
        ' values go in as parameters, and a Nothing year or FY is sent as an empty string.
        StrSql = "Delete From [" + Replace(strTableName, "]", "]]") + "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        oTrn = cnDraleTix.BeginTransaction()
        oCmd = New SqlClient.SqlCommand(StrSql, cnDraleTix, oTrn)
        oCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        oCmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        oCmd.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        oCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' This delete runs in oTrn, which is committed after the insert. If a later step fails,
        ' the error handler rolls it back and this year's old rows stay.
        oCmd.ExecuteNonQuery()

        ' This runs after the delete, in the same transaction and with the same filter, so it
        ' returns no rows. It gives oDt the table's columns and gives the command builder a query
        ' to derive an INSERT from.
        StrSql = "Select * From [" + Replace(strTableName, "]", "]]") + "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

        oDa = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient rejects a command on a connection with a pending transaction unless the
        ' command is enlisted in it, so the select must carry oTrn.
        oDa.SelectCommand.Transaction = oTrn
        oDa.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        oDa.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        oDa.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        oDa.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        oDa.Fill(oDS, strTableName)

        oDt = oDS.Tables(strTableName)

        Dim i, j As Integer
        Dim strFieldNameInDatabase, strFieldName, strColumnName As String
        Dim intLastRowIndex As Integer = 0

        ' With intLastRow 0 the bound is the sheet's full row count; the blank-label exit below
        ' normally ends the loop long before that.
        If intLastRow > 0 Then
            intLastRowIndex = intLastRow
        Else
            intLastRowIndex = Sheet.Rows.Count
        End If

        Dim intLastColIndex As Integer = intLastCol


        For i = intRowIndex To intLastRowIndex

            Dim blnSkip As Boolean = False


            strFieldNameInDatabase = Trim(CType(Sheet.Cells(i, intHeaderCol), Excel.Range).Text.ToString())
            ' Doubling single quotes keeps the DataTable.Select filter below well formed for
            ' labels such as "Director's fees".
            strFieldNameInDatabase = Replace(strFieldNameInDatabase, "'", "''")

            If strFieldNameInDatabase <> "" Then

                ' The label is looked up as a StandardLabel and its ElementName is taken; if
                ' several rows match, the first one wins.
                If dtLabelDefination.Select("StandardLabel ='" & strFieldNameInDatabase.Trim & "'").Length > 0 Then
                    strFieldName = dtLabelDefination.Select("StandardLabel ='" & strFieldNameInDatabase.Trim & "'")(0)("ElementName")
                Else
                    Dim rgWhite As Regex = New Regex("\s")
                    Dim rgAll As Regex = New Regex(" ")

                    strFieldName = rgWhite.Replace(strFieldNameInDatabase, String.Empty)
                    strFieldName = rgAll.Replace(strFieldNameInDatabase, String.Empty)
                    strFieldName = strFieldName.Trim()
                    ' The fallback keeps only ASCII letters, digits and the ^ that the class also
                    ' lists, so "Share capital (net)" becomes "Sharecapitalnet".
                    strFieldName = Regex.Replace(strFieldName, "[^A-Z^a-z^0-9]", "")

                End If

                ' On these sheets, a row whose data cells (B to K here) report Locked is treated
                ' as a non-input row and is not stored.
                If Sheet.Name = "DetailsOfBorrowings" Then
                    Dim col As Short = i
                    blnSkip = CBool(Sheet.Cells.Range("B" + CStr(col), "K" + CStr(col)).Locked)

                End If

                If Sheet.Name = "StatementOfChangesInReserves" Then
                    Dim col As Short = i
                    blnSkip = CBool(Sheet.Cells.Range("B" + CStr(col), "D" + CStr(col)).Locked)

                End If


                'row change 28.09
                If Sheet.Name = "DisclOfSecondaryReportableSeg" And i = 48 Then
                    Dim col As Short = i
                    ' On this sheet, row 48 is always skipped, whatever it contains.
                    blnSkip = True
                End If

                If Sheet.Name = "Classification Of Inventories" Then
                    Dim col As Short = i
                    blnSkip = CBool(Sheet.Cells.Range("B" + CStr(col), "G" + CStr(col)).Locked)

                End If

                ' A derived name ending in ABSTRACT, in any case, marks a heading row and produces
                ' no DataRow. For example, "Share capital [Abstract]" becomes
                ' "ShareCapitalAbstract" and is skipped.
                If UCase(Microsoft.VisualBasic.Right(strFieldName, 8)) <> "ABSTRACT" Then

                    If Not blnSkip Then

                        oDR = oDt.NewRow

                        ' Only these four key columns are set by name. The positional fill below
                        ' starts at column index 5, so columns 0 to 4 receive no sheet values.
                        oDR("CompanyID") = intCompanyID
                        oDR("FY") = strFY
                        oDR("YearDetail") = strPreviousYear
                        oDR("ReportType") = intNatureOfReport

                        Dim intHeaderRowIndex As Integer = intRowHeader
                        Dim intTableColumnIndex As Integer = 5

                        ' Each sheet column that is not skipped fills the next table column. With
                        ' intColumnIndex 2, sheet columns 2, 3 and 4 go to table columns 5, 6 and
                        ' 7. A skipped column does not advance intTableColumnIndex, so the next
                        ' sheet column takes its slot.
                        For j = intColumnIndex To intLastColIndex

                            Dim blnSkipColumn As Boolean = False
                            strFieldNameInDatabase = Trim(CType(Sheet.Cells(intHeaderRowIndex, j), Excel.Range).Text.ToString())

                            ' Header text is reduced to letters (and ^) before the lookup, so
                            ' quotes never reach the filter; "Amount (Rs)" becomes "AmountRs".
                            strFieldNameInDatabase = Regex.Replace(strFieldNameInDatabase, "[^A-Z^a-z]", "")

                            If dtLabelDefination.Select("StandardLabel ='" & strFieldNameInDatabase.Trim & "'").Length > 0 Then
                                strFieldNameInDatabase = dtLabelDefination.Select("StandardLabel ='" & strFieldNameInDatabase.Trim & "'")(0)("ElementName")
                            Else
                                Dim rgWhite As Regex = New Regex("\s")
                                Dim rgAll As Regex = New Regex(" ")

                                strFieldNameInDatabase = rgWhite.Replace(strFieldNameInDatabase, String.Empty)
                                strFieldNameInDatabase = rgAll.Replace(strFieldNameInDatabase, String.Empty)
                                strFieldNameInDatabase = strFieldNameInDatabase.Trim()


                            End If

                            ' VB's And binds tighter than Or, so this condition reads as column 33
                            ' or column 34 on the Subsidiary Information sheet.
                            If Sheet.Name = "Subsidiary Information" And j = 33 Or Sheet.Name = "Subsidiary Information" And j = 34 Then
                                blnSkipColumn = True
                            End If

                            If Sheet.Name = "DetailsOfNoncurrentInvestmentCY" And j = 9 Then
                                blnSkipColumn = True
                            End If

                            If Not blnSkipColumn Then

                                strColumnName = oDt.Columns(intTableColumnIndex).ColumnName

                                ' Both branches write the same column, because they differ only
                                ' when the names are equal. Position, not the header name, picks
                                ' the target. A sheet range wider than the table's remaining
                                ' columns makes oDt.Columns throw, which rolls everything back.
                                If strFieldNameInDatabase = strColumnName Then
                                    ' Range.Text is the cell's displayed, formatted string, so
                                    ' values are stored as Excel shows them rather than as the
                                    ' underlying number.
                                    oDR(strFieldNameInDatabase) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString()
                                Else
                                    oDR(strColumnName) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString()
                                End If
                                intTableColumnIndex = intTableColumnIndex + 1
                            End If
                        Next j

                        ' For the sheets below, the row's own derived label is also stored, in
                        ' ElementName or MemberName depending on the sheet. The target table must
                        ' have that column, or the assignment raises an error.
                        If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                            oDR("ElementName") = strFieldName
                        End If

                        If Sheet.Name = "DisclOfClassesOfShareCapital" Then
                            oDR("ElementName") = strFieldName

                        End If

                        If Sheet.Name = "DetailsOfBorrowings" Then

                            oDR("MemberName") = strFieldName

                        End If

                        If Sheet.Name = "DisclosureOfDetailOfProdProp" Then

                            oDR("MemberName") = strFieldName

                        End If

                        If Sheet.Name = "DisclOfPreproducingProperties" Then

                            oDR("MemberName") = strFieldName

                        End If

                        If Sheet.Name = "Loans And Advances" Then

                            oDR("MemberName") = strFieldName

                        End If


                        If Sheet.Name = "ClassOfLTermTradeRecbls" Then

                            oDR("MemberName") = strFieldName

                        End If


                        If Sheet.Name = "Classification Of Inventories" Then

                            oDR("MemberName") = strFieldName

                        End If


                        If Sheet.Name = "DisclOfSholdMTFivePInComp" Then
                            oDR("MemberName") = strFieldName
                        End If

                        If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                            oDR("MemberName") = strFieldName
                        End If

                        If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                            oDR("MemberName") = strFieldName
                        End If


                        If Sheet.Name = "DetailOfContingentLiabilities" Then
                            oDR("MemberName") = strFieldName
                        End If


                        If Sheet.Name = "DetOfManufAndTradedGoods" Then
                            oDR("MemberName") = strFieldName
                        End If


                        If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                            oDR("MemberName") = strFieldName
                        End If


                        If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                            oDR("MemberName") = strFieldName
                        End If

                        If Sheet.Name = "DetailsOfLeasesTables" Then
                            oDR("MemberName") = strFieldName
                        End If


                        If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                            oDR("MemberName") = strFieldName
                        End If

                        ' Added rows stay in memory until oDa.Update below; nothing is written to
                        ' the database row by row.
                        oDt.Rows.Add(oDR)

                    End If

                End If
            Else
                ' The first blank label cell stops reading rows; the rows gathered before it are
                ' still inserted and committed.
                Label2.Text = ""
                Exit For

            End If
        Next i

        Dim oCmdBuilder As SqlClient.SqlCommandBuilder = New SqlClient.SqlCommandBuilder
        ' The builder reads the select command, including its table name and column list, to
        ' generate the INSERT. The generated command must then be enlisted in oTrn like the
        ' others.
        oCmdBuilder = New SqlClient.SqlCommandBuilder(oDa)
        oDa.InsertCommand = oCmdBuilder.GetInsertCommand()
        oDa.InsertCommand.Transaction = oTrn

        ' Update inserts every row added above. The commit follows only if all of them succeed, so
        ' the delete and the inserts land together or not at all.
        oDa.Update(oDt)
        oTrn.Commit()

        ' This flag is set only on success; the error path leaves it unchanged.
        blnUploadStatus = True

L0:
        Exit Sub
L1:
        ' The handler logs under a fixed label, rolls back oTrn and resumes at L0, so the caller
        ' sees no exception. A failure shows only in the log and in blnUploadStatus not being set
        ' here.
        Call Errors.LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        RollbackTransaction(oTrn)
        Resume L0
    End Sub


End Class
