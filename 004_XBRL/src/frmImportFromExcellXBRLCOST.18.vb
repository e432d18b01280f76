' Imports cost-schedule data from the active Excel worksheet (Sheet) into SQL Server tables,
' replacing whatever rows the current company, FY and report type already had there. Both
' functions follow the same sequence: reopen the shared connection if needed, start a transaction,
' delete the matching rows, fill an empty DataTable with the same filter to get its schema, add
' rows built from sheet cells, then insert them through a SqlCommandBuilder and commit. The first
' reads label/value rows and makes one table row per sheet row. The second makes one table row per
' sheet column, placing successive sheet rows into successive table columns. Both depend on
' form-level state (cnDraleTix, Sheet, strFY, intCompanyID, intNatureOfReport, the lookup
' DataTables) and report their outcome through the shared blnUploadStatus field.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the sheet from row 4 down. Column A holds the element label, C the current-year value
    ''' and D the prior-year value. Each non-heading row becomes one new row in strTableName.
    ''' </summary>
    Private Function ImportScheduleXBRLCOST(ByVal strTableName As String, ByVal intIndex As Int16) As Boolean
        ' Any error jumps to L1, which rolls back the delete, logs it and returns with
        ' blnUploadStatus unchanged.
        On Error GoTo L1

        Dim daTable As SqlDataAdapter
        Dim ds As New DataSet
        Dim tb As New DataTable
        Dim dr As DataRow
        Dim trn As SqlTransaction = Nothing
        ' The shared connection is replaced only when it is Closed or Broken, so an already open
        ' connection is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Me.Label2.Text = "Importing Data " & strTableName & ".........."
        Dim intCounter As Integer
        Dim strCurrentColTextCompare As String, strCurrentColTextValue As String
        ' The delete runs inside the transaction, so a later failure also restores the deleted
        ' rows. FY is a parameter, while CompanyID and ReportType are concatenated from numeric
        ' values.
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim MycmdDelAllRecords As SqlCommand
        trn = cnDraleTix.BeginTransaction()
        MycmdDelAllRecords = New SqlCommand(StrSql, cnDraleTix, trn)
        MycmdDelAllRecords.Parameters.AddWithValue("@FY", If(strFY, ""))
        MycmdDelAllRecords.ExecuteNonQuery()
        ' Run right after the delete, inside the same transaction, this select returns no rows, so
        ' the fill only supplies the table's schema and every row added later is an insert. The
        ' select command must carry the transaction because the connection has a pending local
        ' transaction.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        daTable = New SqlDataAdapter(StrSql, cnDraleTix)
        daTable.SelectCommand.Transaction = trn
        daTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daTable.Fill(ds, strTableName)
        tb = ds.Tables(strTableName)
        Dim strCurrentLabelCode As String
        ' Sheet.Rows.Count is the whole worksheet's row count, so in practice the loop ends at the
        ' first row whose column A is blank.
        For intCounter = 4 To Sheet.Rows.Count
            Dim strCurrentLabelDefinationCheck As String = ""
            strCurrentColTextCompare = Trim(Sheet.Cells(intCounter, 1).Text.ToString)
            ' Quotes are doubled so the text can sit inside a DataTable.Select filter; this copy
            ' is used only for the blank test.
            strCurrentColTextCompare = Replace(strCurrentColTextCompare, "'", "''")
            If strCurrentColTextCompare <> "" Then
                strCurrentColTextValue = Trim(Sheet.Cells(intCounter, 1).Text.ToString)
                ' A period suffix is stripped before the taxonomy lookup, but the full label is
                ' still stored as ElementName. For example, "Inventories-Opening" (19 chars) minus
                ' 8 gives "Inventories". The counts 8, 8, 16 and 25 are the lengths of the four
                ' suffixes including the hyphen.
                If strCurrentColTextValue.EndsWith("-Opening") Then
                    strCurrentLabelDefinationCheck = strCurrentColTextValue.Substring(0, strCurrentColTextValue.Length - 8)
                ElseIf strCurrentColTextValue.EndsWith("-Closing") Then
                    strCurrentLabelDefinationCheck = strCurrentColTextValue.Substring(0, strCurrentColTextValue.Length - 8)
                ElseIf strCurrentColTextValue.EndsWith("-Brought Forward") Then
                    strCurrentLabelDefinationCheck = strCurrentColTextValue.Substring(0, strCurrentColTextValue.Length - 16)
                ElseIf strCurrentColTextValue.EndsWith("-Carried to Balance Sheet") Then
                    strCurrentLabelDefinationCheck = strCurrentColTextValue.Substring(0, strCurrentColTextValue.Length - 25)
                Else
                    strCurrentLabelDefinationCheck = strCurrentColTextValue
                End If
                strCurrentLabelDefinationCheck = Replace(strCurrentLabelDefinationCheck, "'", "''")
                If strCurrentColTextValue = "" Then Exit For
                ' Labels ending in "abstract" (any case) are section headings; they add no row,
                ' and the loop continues.
                If UCase(Microsoft.VisualBasic.Right(strCurrentColTextValue, 8)) <> "ABSTRACT" Then
                    dr = tb.NewRow
                    dr.Item("CompanyID") = intCompanyID
                    dr.Item("FY") = strFY
                    dr.Item("ElementName") = strCurrentColTextValue
                    strCurrentLabelCode = Trim(CStr(Sheet.Cells(intCounter, 3).Value()))
                    ' The taxonomy entry decides how values are converted. When the element is not
                    ' found there, CYAmount and PYAmount stay DBNull.
                    If dtTaxonomyCost.Select("ElementName ='" & strCurrentLabelDefinationCheck.Trim & "'").Length > 0 Then
                        ' For numeric types, commas are removed and Val parses the rest, e.g.
                        ' "1,250.50" becomes 1250.5. A blank cell leaves the amount DBNull rather
                        ' than 0.
                        If dtTaxonomyCost.Select("ElementName ='" & strCurrentLabelDefinationCheck.Trim & "'")(0)("DataType") = "decimal" Or dtTaxonomyCost.Select("ElementName ='" & strCurrentLabelDefinationCheck.Trim & "'")(0)("DataType") = "monetary" Then
                            If Replace(Trim(CStr(Sheet.Cells(intCounter, 3).Value())), ",", "") <> "" Then
                                dr.Item("CYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(intCounter, 3).Value())), ",", ""))
                            End If
                            If Replace(Trim(CStr(Sheet.Cells(intCounter, 4).Value())), ",", "") <> "" Then
                                dr.Item("PYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(intCounter, 4).Value())), ",", ""))
                            End If
                        Else
                            ' Other data types keep the raw cell value. An empty cell is treated
                            ' as "" and leaves the field unset.
                            If IIf(Sheet.Cells(intCounter, 3).Value() = Nothing, "", Sheet.Cells(intCounter, 3).Value()).ToString <> "" Then
                                dr.Item("CYAmount") = IIf(Sheet.Cells(intCounter, 3).Value() = Nothing, "", Sheet.Cells(intCounter, 3).Value())
                            End If
                            If IIf(Sheet.Cells(intCounter, 4).Value() = Nothing, "", Sheet.Cells(intCounter, 4).Value()).ToString <> "" Then
                                dr.Item("PYAmount") = IIf(Sheet.Cells(intCounter, 4).Value() = Nothing, "", Sheet.Cells(intCounter, 4).Value())
                            End If
                        End If
                    End If
                    dr.Item("ReportType") = intNatureOfReport
                    ' Footnotes come from Excel cell comments on the value cells, with an empty
                    ' string when a cell has no comment.
                    dr.Item("FootNotesCY") = CStr(If(Sheet.Cells(intCounter, 3).Comment() Is Nothing, "", Sheet.Cells(intCounter, 3).Comment().Text()))
                    dr.Item("FootNotesPY") = CStr(If(Sheet.Cells(intCounter, 4).Comment() Is Nothing, "", Sheet.Cells(intCounter, 4).Comment().Text()))

                    tb.Rows.Add(dr)

                End If
            Else
                Me.Label2.Text = ""
                Exit For
            End If
        Next
        ' The horizontal balance sheet has a second block, with the label in D and values in E and
        ' F. It is read again from row 4 and ends at the first blank label.
        If strTableName = "BalanceSheetHorizontal" Then
            For intCounter = 4 To Sheet.Rows.Count
                strCurrentColTextValue = Trim(Sheet.Cells(intCounter, 4).Text.ToString)
                strCurrentColTextValue = Replace(strCurrentColTextValue, "'", "''")
                If strCurrentColTextValue = "" Then Exit For
                ' Labels here are display labels, translated to element names through
                ' dtLabelDefinationCost; an unknown label is used as the element name as is.
                If dtLabelDefinationCost.Select("StandardLabel ='" & strCurrentColTextValue.Trim & "'").Length > 0 Then
                    strCurrentColTextCompare = CStr(dtLabelDefinationCost.Select("StandardLabel ='" & strCurrentColTextValue.Trim & "'")(0)("ElementName"))
                Else
                    strCurrentColTextCompare = strCurrentColTextValue.Trim

                End If

                If strCurrentColTextCompare = "" Then Exit For
                If UCase(Microsoft.VisualBasic.Right(strCurrentColTextCompare, 8)) <> "ABSTRACT" Then
                    dr = tb.NewRow
                    dr.Item("CompanyID") = intCompanyID
                    dr.Item("FY") = strFY
                    dr.Item("ElementName") = strCurrentColTextCompare
                    strCurrentLabelCode = Trim(CStr(Sheet.Cells(intCounter, 5).Value()))
                    If dtTaxonomyCost.Select("ElementName ='" & strCurrentColTextCompare.Trim & "'").Length > 0 Then
                        ' Unlike the first block, amounts are always written. A blank numeric cell
                        ' becomes 0 through Val, and an element missing from the taxonomy gets the
                        ' raw cell values.
                        If dtTaxonomyCost.Select("ElementName ='" & strCurrentColTextCompare.Trim & "'")(0)("DataType") = "decimal" Or dtTaxonomyCost.Select("ElementName ='" & strCurrentColTextCompare.Trim & "'")(0)("DataType") = "monetary" Then
                            dr.Item("CYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(intCounter, 5).Value())), ",", ""))
                            dr.Item("PYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(intCounter, 6).Value())), ",", ""))
                        Else
                            dr.Item("CYAmount") = Sheet.Cells(intCounter, 5).Value()
                            dr.Item("PYAmount") = Sheet.Cells(intCounter, 6).Value()
                        End If
                    Else
                        dr.Item("CYAmount") = Sheet.Cells(intCounter, 5).Value()
                        dr.Item("PYAmount") = Sheet.Cells(intCounter, 6).Value()
                    End If
                    dr.Item("ReportType") = intNatureOfReport
                    dr.Item("FootNotesCY") = CStr(If(Sheet.Cells(intCounter, 5).Comment() Is Nothing, "", Sheet.Cells(intCounter, 5).Comment().Text()))
                    dr.Item("FootNotesPY") = CStr(If(Sheet.Cells(intCounter, 6).Comment() Is Nothing, "", Sheet.Cells(intCounter, 6).Comment().Text()))

                    tb.Rows.Add(dr)

                End If

            Next
        End If
        Dim MyCmdBuilder As SqlCommandBuilder
        MyCmdBuilder = New SqlCommandBuilder
        ' The builder derives the INSERT command from the adapter's select. The generated command
        ' does not inherit the transaction, so it is assigned explicitly before Update.
        MyCmdBuilder = New SqlCommandBuilder(daTable)
        MyCmdBuilder.GetInsertCommand().Transaction = trn
        ' Every row added above is in the Added state, so Update issues one insert per row before
        ' the commit.
        daTable.Update(tb)
        trn.Commit()
        ' The flag is set only after a successful commit.
        blnUploadStatus = True

L0:
        Return blnUploadStatus
L1:
        ' After a commit or rollback the transaction's Connection is Nothing, so this check
        ' prevents a second rollback. Resume L0 then clears the error and returns.
        If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
        LogError(Err.Description, "frmImportFromExcel _ btnSave_Click")
        Resume L0
    End Function

    ''' <summary>
    ''' Each sheet column from intColumnIndex to intLastCol becomes one table row. Within a column,
    ''' sheet rows from intRowIndex to intRowCount supply the values, written by position into table
    ''' columns starting at index 5.
    ''' </summary>
    Public Function ImportCYDetailsOfTableRowFieldNameXBRLCOST(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0) As Boolean
        On Error GoTo L1
        Dim daTable As SqlDataAdapter
        Dim ds As New DataSet
        Dim tb As New DataTable
        Dim dr As DataRow
        Dim trn As SqlTransaction = Nothing
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Me.Label2.Text = "Importing Data " & strTableName & ".........."
        Dim intCounter, intRowCondition, intRowCounter As Integer
        Dim strDataType As String
        ' The single @FY parameter supplies both YearDetail and FY, so only rows whose YearDetail
        ' equals the current FY are replaced.
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @FY And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim MycmdDelAllRecords As SqlCommand
        trn = cnDraleTix.BeginTransaction()
        MycmdDelAllRecords = New SqlCommand(StrSql, cnDraleTix, trn)
        MycmdDelAllRecords.Parameters.AddWithValue("@FY", If(strFY, ""))
        MycmdDelAllRecords.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @FY"
        daTable = New SqlDataAdapter(StrSql, cnDraleTix)
        daTable.SelectCommand.Transaction = trn
        daTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daTable.Fill(ds, strTableName)
        tb = ds.Tables(strTableName)
        Dim strCurrentLabel As String
        Dim intRowCount As Integer = 0
        Dim strCurrentSettingName As String
        ' An intLastRow of 0 or less means read down to the worksheet's full row count.
        If intLastRow > 0 Then
            intRowCount = intLastRow
        Else
            intRowCount = Sheet.Rows.Count
        End If
        For intCounter = intColumnIndex To intLastCol
            dr = tb.NewRow
            dr.Item("CompanyID") = intCompanyID
            dr.Item("FY") = strFY
            dr.Item("YearDetail") = strFY
            dr.Item("ReportType") = intNatureOfReport

            ' Column index 5 is taken as the first data column after the fixed key columns. It is
            ' reset for every sheet column and advanced once per accepted row, so the first
            ' accepted row fills column 5, the next column 6, and so on.
            intRowCondition = 5
            ' For these three sheets, a column whose row-3 header is not the expected product
            ' heading ends the whole import. That column's row is not added. For any other sheet
            ' name, this test never stops the loop.
            If (Sheet.Name = "QtyInfoOfProductOrActivityGroup" AndAlso UCase(Trim(Sheet.Cells(3, intCounter).Text.ToString)) <> "DETAILS OF PRODUCT") OrElse (Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" AndAlso Trim(Sheet.Cells(3, intCounter).Text.ToString) <> "Product / Activity Details") OrElse (Sheet.Name = "OpRatioAnalOfPrdctOrActivityGrp" AndAlso Trim(Sheet.Cells(3, intCounter).Text.ToString) <> "Product/Activity Details") Then
                Exit For

            Else
                For intRowCounter = intRowIndex To intRowCount
                    Dim blnLockCell As Boolean = False
                    strCurrentLabel = Trim(Sheet.Cells(intRowCounter, 1).Text.ToString)
                    strCurrentLabel = Replace(strCurrentLabel, "'", "''")
                    ' A recognised standard label is mapped to its element name from
                    ' dtLabelDefination. Otherwise a name is built from the label by removing
                    ' spaces and then every character other than letters, digits and carets, e.g.
                    ' "Opening stock (Qty)" becomes "OpeningstockQty".
                    If dtLabelDefination.Select("StandardLabel ='" & strCurrentLabel.Trim & "'").Length > 0 Then
                        strCurrentLabel = CStr(dtLabelDefination.Select("StandardLabel ='" & strCurrentLabel.Trim & "'")(0)("ElementName"))
                        strCurrentSettingName = strCurrentLabel.Trim
                    Else
                        Dim regWhiteSpace As Regex = New Regex("\s")
                        Dim regUnderScoretex As Regex = New Regex(" ")

                        strCurrentSettingName = regWhiteSpace.Replace(strCurrentLabel, String.Empty)
                        strCurrentSettingName = regUnderScoretex.Replace(strCurrentLabel, String.Empty)
                        strCurrentSettingName = strCurrentSettingName.Trim
                        strCurrentSettingName = Regex.Replace(strCurrentSettingName, "[^A-Z^a-z^0-9]", "")

                    End If
                    ' Rows named as axes are treated like locked cells: they are skipped and do
                    ' not use up a table column.
                    If (UCase(strCurrentSettingName).EndsWith("AXIS")) Then
                        blnLockCell = True
                    End If
                    ' On this sheet, row 49's lock state is taken from the Excel protection flag
                    ' of cells B to D.
                    If Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" And intRowCounter = 49 Then
                        blnLockCell = CBool(Sheet.Range("B" & intRowCounter, "D" & intRowCounter).Locked)
                    End If
                    ' Headings and locked rows do not advance intRowCondition, so the table's
                    ' column order must match the order of the sheet's data rows.
                    If Not UCase(strCurrentSettingName).EndsWith("ABSTRACT") AndAlso blnLockCell = False Then
                        strDataType = tb.Columns(intRowCondition).ColumnName
                        ' Both branches write the column at position intRowCondition, because the
                        ' name is used only when it equals that column's name; the mapping is
                        ' therefore purely positional.
                        If strCurrentSettingName = strDataType Then
                            ' The cell's displayed Text is stored, so the value keeps its Excel
                            ' formatting.
                            dr.Item(strCurrentSettingName) = Sheet.Cells(intRowCounter, intCounter).Text.ToString
                        Else
                            dr.Item(strDataType) = Sheet.Cells(intRowCounter, intCounter).Text.ToString
                        End If
                        intRowCondition = intRowCondition + 1
                    End If


                Next
            End If
            ' For this sheet, the column's row-3 header is kept as the row's MemberName.
            If Sheet.Name = "ReconciliationOfIndirectTaxes" Then
                dr.Item("MemberName") = Sheet.Cells(3, intCounter).Text.ToString
            End If
            tb.Rows.Add(dr)

        Next


        Dim MyCmdBuilder As SqlCommandBuilder
        MyCmdBuilder = New SqlCommandBuilder
        ' As in the row-wise import, the generated insert command needs the transaction assigned
        ' explicitly before Update sends all added rows.
        MyCmdBuilder = New SqlCommandBuilder(daTable)
        MyCmdBuilder.GetInsertCommand().Transaction = trn
        daTable.Update(tb)
        trn.Commit()
        blnUploadStatus = True
L0:
        Return blnUploadStatus
L1:
        ' A failure at any step rolls back the delete and any inserts. The error is then logged,
        ' and the function returns the current value of blnUploadStatus.
        If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        Resume L0
    End Function
End Class
