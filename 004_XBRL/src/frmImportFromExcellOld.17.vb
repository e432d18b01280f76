' Reads one worksheet of a workbook through Excel interop and replaces one SQL table's
' current-year rows for the active company, financial year and report type with one new row per
' labelled worksheet line. ImportCYDetailsOfTable deletes the existing rows, then reads the
' table's schema in the same transaction. It walks the sheet rows, mapping header cells to
' database columns and the first column's label to an element name through dtLabelDefination. It
' then inserts the built rows and commits. The shared Sheet, cnDraleTix, strFY, intCompanyID and
' intNatureOfReport must be set before it is called, and blnUploadStatus is set only when the
' commit succeeds.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

#Region "CY"

    ''' <summary>
    ''' intRowIndex and intLastRow bound the data rows, intRowHeader is the row holding column
    ''' headers, intColumnIndex to intLastCol are the sheet columns read, and intHeaderCol holds
    ''' each row's label; an intLastRow of 0 means scan to the sheet's full row count.
    ''' </summary>
    Public Sub ImportCYDetailsOfTable(ByVal strTableName As String, ByVal intRowIndex As Int16, _
       ByVal intColumnIndex As Int16, ByVal intRowHeader As Int32, ByVal intLastCol As Int32, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)

        ' Any runtime error from here on jumps to L1, which rolls back the transaction and leaves
        ' without setting blnUploadStatus.
        On Error GoTo L1


        Dim sqlDaGetAll As SqlDataAdapter
        Dim dsGetAll As New DataSet
        Dim dtGetAll As New DataTable
        Dim dRow As DataRow

        Dim CNT As Integer
        Dim CNT2 As Integer
        Dim strElementValue As String
        Dim strFieldName As String
        Dim strValue As String
        Dim strDBFieldName As String

        ' The shared connection is recreated and opened only when closed or broken, so an already
        ' open connection is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Starts as Nothing so the error handler can tell whether a transaction was ever begun.
        Dim trnImport As SqlTransaction = Nothing

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' The same @FY value is matched against both YearDetail and FY, so only current-year rows
        ' of this year are removed.
        StrSql = "Delete From [" & strTableName & "] Where CompanyID = @CompanyID And YearDetail = @FY And FY = @FY And ReportType = @ReportType"
        trnImport = cnDraleTix.BeginTransaction()
        Dim cmDel As New SqlCommand(StrSql, cnDraleTix, trnImport)
        cmDel.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If() substitutes an empty string when strFY is Nothing, so the parameter always carries
        ' a value.
        cmDel.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmDel.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmDel.ExecuteNonQuery()

        ' Runs after the delete inside the same transaction, so the filter matches no rows and the
        ' fill yields the table's schema only; the adapter is reused later to build the insert.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @FY"

        sqlDaGetAll = New SqlDataAdapter(StrSql, cnDraleTix)
        ' The command must join the open transaction, since SqlClient rejects commands on a
        ' connection with a pending transaction that lack it.
        sqlDaGetAll.SelectCommand.Transaction = trnImport
        sqlDaGetAll.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        sqlDaGetAll.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        sqlDaGetAll.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        sqlDaGetAll.Fill(dsGetAll, strTableName)
        dtGetAll = dsGetAll.Tables(strTableName)

        Dim intLastRowIndex As Integer = 0
        If intLastRow > 0 Then
            intLastRowIndex = intLastRow
        Else
            ' Sheet.Rows.Count is the worksheet's full row count, so in practice the scan ends at
            ' the first blank label cell.
            intLastRowIndex = Sheet.Rows.Count
        End If

        Dim LastColNo As Integer = intLastCol

        ' Each sheet row with a non-blank label becomes at most one new DataRow; the loop stops at
        ' the first blank label.
        For CNT = intRowIndex To intLastRowIndex
            Dim NewRow As Boolean = False
            strElementValue = Trim(Sheet.Cells.Item(CNT, intHeaderCol).Text.ToString)
            ' Single quotes are doubled because the label is embedded in DataTable.Select filter
            ' strings below.
            strElementValue = Replace(strElementValue, "'", "''", 1, -1, CompareMethod.Binary)
            If strElementValue <> "" Then

                ' A label found in dtLabelDefination maps to its ElementName; otherwise the label
                ' itself is reduced to letters, digits and carets, e.g. "Trade payables (net)"
                ' becomes "Tradepayablesnet".
                If dtLabelDefination.Select("StandardLabel ='" & strElementValue.Trim & "'").Length > 0 Then
                    strValue = CStr(dtLabelDefination.Select("StandardLabel ='" & strElementValue.Trim & "'")(0)("ElementName"))
                Else
                    Dim regexWhiteSpace As New Regex("\s")
                    Dim regex1 As New Regex(" ")
                    strValue = regexWhiteSpace.Replace(strElementValue, String.Empty)
                    strValue = regex1.Replace(strElementValue, String.Empty)
                    strValue = strValue.Trim
                    strValue = Regex.Replace(strValue, "[^A-Z^a-z^0-9]", "")
                End If

                ' Heading rows are skipped: a label reduced to "RevenueAbstract" or ending in
                ' "TextBlock" (case-insensitive) produces no row.
                If UCase(Strings.Right(strValue, 8)) <> "ABSTRACT" And UCase(Strings.Right(strValue, 9)) <> "TEXTBLOCK" Then
                    If NewRow = False Then
                        dRow = dtGetAll.NewRow
                        dRow("CompanyID") = intCompanyID
                        dRow("FY") = strFY
                        dRow("YearDetail") = strFY
                        dRow("ReportType") = intNatureOfReport

                        ' Headers are always read from intRowHeader, while cell values come from
                        ' the current row CNT.
                        CNT2 = intRowHeader
                        ' Database columns are matched by position starting at ordinal 5; each
                        ' unskipped sheet column advances it by one. For sheet columns 7 to 10 on
                        ' DetailsOfNoncurrentInvestmentCY, columns 7 and 8 fill ordinals 5 and 6,
                        ' column 9 is skipped, and column 10 fills ordinal 7.
                        Dim intDBColIndex As Integer = 5

                        For CNT3 As Integer = intColumnIndex To LastColNo
                            Dim blnSkip As Boolean = False
                            strFieldName = Trim(Sheet.Cells.Item(CNT2, CNT3).Text.ToString)
                            ' Unlike the row label, the header is stripped of non-alphanumerics
                            ' before the label lookup.
                            strFieldName = Regex.Replace(strFieldName, "[^A-Z^a-z^0-9]", "")

                            If dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim & "'").Length > 0 Then
                                strFieldName = CStr(dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim & "'")(0)("ElementName"))
                            Else
                                Dim regexWhiteSpace As New Regex("\s")
                                Dim regex1 As New Regex(" ")
                                strFieldName = regexWhiteSpace.Replace(strFieldName, String.Empty)
                                strFieldName = regex1.Replace(strFieldName, String.Empty)
                                strFieldName = strFieldName.Trim
                            End If

                            ' And binds tighter than Or, so this skips columns 33 and 34 of the
                            ' Subsidiary Information sheet only.
                            If Sheet.Name = "Subsidiary Information" And CNT3 = 33 Or Sheet.Name = "Subsidiary Information" And CNT3 = 34 Then
                                blnSkip = True
                            End If

                            If Sheet.Name = "DetailsOfNoncurrentInvestmentCY" And CNT3 = 9 Then
                                blnSkip = True
                            End If

                            If Not blnSkip Then
                                strDBFieldName = dtGetAll.Columns(intDBColIndex).ColumnName

                                ' When the header names the positional column, that column is
                                ' written; otherwise the cell still goes into the positional
                                ' column, so column order in the sheet must match the table.
                                If strFieldName = strDBFieldName Then
                                    dRow(strFieldName) = Sheet.Cells.Item(CNT, CNT3).Text.ToString
                                    ' For this and the following named sheets, an empty displayed
                                    ' Text falls back to the cell's underlying Value when one
                                    ' exists.
                                    If Sheet.Name = "Loans And Advances" And dRow(strFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                    If Sheet.Name = "DetailsOfBorrowings" And dRow(strFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If


                                    If Sheet.Name = "DisclOfSholdMTFivePInComp" And dRow(strFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                    If Sheet.Name = "DisclOfClassesOfShareCapital" And dRow(strFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                    If Sheet.Name = "StatementOfChangesInReserves" And dRow(strDBFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strDBFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                Else
                                    ' Same positional write and same per-sheet Value fallbacks as
                                    ' above, keyed by the database column name.
                                    dRow(strDBFieldName) = Sheet.Cells.Item(CNT, CNT3).Text.ToString
                                    If Sheet.Name = "Loans And Advances" And dRow(strDBFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strDBFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                    If Sheet.Name = "DetailsOfBorrowings" And dRow(strDBFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strDBFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                    If Sheet.Name = "DisclOfSholdMTFivePInComp" And dRow(strDBFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strDBFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                    If Sheet.Name = "DisclOfClassesOfShareCapital" And dRow(strDBFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strDBFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                    If Sheet.Name = "StatementOfChangesInReserves" And dRow(strDBFieldName) = "" Then
                                        If Not IsNothing(Sheet.Cells.Item(CNT, CNT3).Value) Then
                                            dRow(strDBFieldName) = CType(Sheet.Cells.Item(CNT, CNT3), Excel.Range).Value.ToString
                                        End If
                                    End If

                                End If

                                ' On these two sheets the MemberName column is overwritten with
                                ' the row's element name rather than the cell contents.
                                If Sheet.Name = "DisclOfSholdMTFivePInComp" And strDBFieldName = "MemberName" Then
                                    dRow("MemberName") = strValue
                                End If

                                If Sheet.Name = "DisclOfPreproducingProperties" And strDBFieldName = "MemberName" Then
                                    dRow("MemberName") = strValue
                                End If

                                ' Only advanced for columns that were not skipped, keeping the
                                ' positional mapping aligned.
                                intDBColIndex = intDBColIndex + 1
                            End If
                        Next

                        If Sheet.Name = "DisclOfClassesOfShareCapital" Then

                            ' For labels ending in "*", OPENING and CLOSING rows keep the raw
                            ' label, with the filter escaping of quotes undone. Other
                            ' rows get " *" appended to the element name.
                            If UCase(Strings.Right(strElementValue, 1)) = "*" Then
                                If UCase(Strings.Right(strValue, 7)) = "OPENING" Or UCase(Strings.Right(strValue, 7)) = "CLOSING" Then
                                    strValue = Replace(strElementValue, "''", "'", 1, -1, CompareMethod.Binary)
                                Else
                                    strValue = strValue & " *"
                                End If
                            End If

                            ' Share-capital rows carry their label in ElementName, after the star
                            ' handling above.
                            dRow("ElementName") = strValue
                        End If

                        ' Loans And Advances rows take the row label as the time-period member and
                        ' the next two label columns, stripped to letters, digits and carets, as
                        ' the member names.
                        If Sheet.Name = "Loans And Advances" Then
                            dRow("ClassificationBasedOnTimePeriodMember") = strValue

                            Dim strmember As String = Trim(Sheet.Cells.Item(CNT, intHeaderCol + 1).Text.ToString)
                            strmember = Regex.Replace(strmember, "[^A-Z^a-z^0-9]", "")
                            dRow("MemberName") = strmember

                            Dim strmember2 As String = Trim(Sheet.Cells.Item(CNT, intHeaderCol + 2).Text.ToString)
                            strmember2 = Regex.Replace(strmember2, "[^A-Z^a-z^0-9]", "")
                            dRow("ClassificationOfAssetsBasedOnSecurityMember") = strmember2
                        End If

                        ' For the sheets below, the row label is written to ElementName or
                        ' MemberName after the column loop, replacing any value a matching column
                        ' placed there.
                        If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                            dRow("ElementName") = strValue
                        End If

                        If Sheet.Name = "DisclosureOfDetailOfProdProp" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DisclOfPreproducingProperties" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "ClassOfLTermTradeRecbls" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "Classification Of Inventories" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DetailOfContingentLiabilities" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DetOfManufAndTradedGoods" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DetailsOfLeasesTables" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DisclOfPrimaryReportableSeg" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                            dRow("MemberName") = strValue
                        End If

                        If Sheet.Name = "StatementOfChangesInReserves" Then
                            dRow("MemberName") = strValue
                        End If

                        ' Added rows stay in the Added state, so the later Update issues one
                        ' INSERT per row.
                        dtGetAll.Rows.Add(dRow)
                    End If

                End If
            Else
                Label2.Text = ""
                Exit For
            End If

        Next

        Dim cbGetAll As SqlCommandBuilder

        cbGetAll = New SqlCommandBuilder
        ' The builder derives the INSERT from the adapter's select over this table; only the
        ' second instance is used.
        cbGetAll = New SqlCommandBuilder(sqlDaGetAll)
        sqlDaGetAll.InsertCommand = cbGetAll.GetInsertCommand()
        ' The generated command must be enlisted in the same transaction as the delete, or the
        ' update fails.
        sqlDaGetAll.InsertCommand.Transaction = trnImport
        ' Delete and inserts become visible together at commit; a failure in any insert jumps to
        ' L1 and undoes the delete too.
        sqlDaGetAll.Update(dtGetAll)
        trnImport.Commit()
        ' Set only on this success path; the error path leaves it unchanged.
        blnUploadStatus = True

L0:
        Exit Sub

L1:
        ' Shows the scan bounds, not the cell that failed. The delete is rolled back, so the year's
        ' rows are kept after any later error.
        MessageBox.Show("row " & intLastRowIndex & " col " & LastColNo)
        ' The error text is logged before the rollback, so it is recorded even if the rollback
        ' itself fails.
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        If Not trnImport Is Nothing Then
            ' Connection is Nothing once a transaction has been committed or rolled back, so a
            ' rollback is attempted only on a still-open transaction.
            If Not trnImport.Connection Is Nothing Then trnImport.Rollback()
        End If
        ' Resumes at L0, which leaves the method; the caller learns of failure only through
        ' blnUploadStatus and the log.
        Resume L0
    End Sub

#End Region

End Class
