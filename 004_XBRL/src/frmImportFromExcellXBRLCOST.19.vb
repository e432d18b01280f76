' Copies one previous-year block of an Excel worksheet into a SQL Server table inside one
' transaction. Rows matching the current company, FY, report type and previous-year detail are
' deleted, then the same filter is queried only to get the table's schema. Each worksheet column
' in range becomes one new row, filled in table column order from the worksheet rows. The rows are
' inserted through a command builder and committed, and any error rolls all of it back.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    Sub ImportPYDetailsOfTableRowFieldNameXBRLCOST(strTableName As String, intRowIndex As Int16, intColumnIndex As Int16, intRowHeader As Integer, intLastCol As Integer, Optional ByVal intLastRow As Integer = 0)
        On Error GoTo PROC_ERR
        Dim rsData As New DataSet
        Dim dtData As New DataTable
        Dim drw As DataRow ' Defines a Row that contains columns
        Dim dAdpt As SqlDataAdapter ' Data Adapter
        Dim trn As SqlTransaction = Nothing

        ' A closed or broken shared connection is replaced from strRegConnectionString, because
        ' BeginTransaction needs an open connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open() ' Open the Connection
        End If
        trn = cnDraleTix.BeginTransaction()

        Label2.Text = "Importing Data " & strTableName & ".........."
        ' Brackets in the table name are escaped by doubling, and a Nothing year value is sent as
        ' an empty string.
        StrSql = "Delete From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelete = New SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Transaction = trn
        cmdDelete.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdDelete.ExecuteNonQuery()

        ' Runs after the delete in the same transaction, so it returns no rows, and Fill supplies
        ' only the column schema.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        dAdpt = New SqlDataAdapter(StrSql, cnDraleTix)
        dAdpt.SelectCommand.Transaction = trn
        dAdpt.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        dAdpt.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))

        dAdpt.Fill(rsData, strTableName)
        dtData = rsData.Tables(strTableName)
        Dim lngCol As Integer
        Dim lngRow As Integer, intFieldIndex As Integer
        Dim StrFieldName As String, StrColumnFieldName As String, strColumnName As String

        Dim intLastRowIndex As Integer = 0

        If intLastRow > 0 Then
            intLastRowIndex = intLastRow
        Else
            ' With no last row given, this is the last row of the worksheet's used range.
            intLastRowIndex = Sheet.UsedRange.Row + Sheet.UsedRange.Rows.Count - 1
        End If

        For lngCol = intColumnIndex To intLastCol
            drw = dtData.NewRow
            drw.Item("CompanyID") = intCompanyID
            drw.Item("FY") = strFY
            drw.Item("YearDetail") = strPreviousYear
            drw.Item("ReportType") = intNatureOfReport

            intFieldIndex = 5
            ' On these sheets the row-3 header marks product columns. The first column whose
            ' header differs ends the loop, and its half-built row is never added.
            If Sheet.Name = "QtyInfoOfProductOrActivityGroup" And UCase(Trim(Sheet.Cells(3, lngCol).Text).ToString) <> "DETAILS OF PRODUCT" Then Exit For
            If Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" And Trim(Sheet.Cells(3, lngCol).Text).ToString <> "Product / Activity Details" Then Exit For
            If Sheet.Name = "OpRatioAnalOfPrdctOrActivityGrp" And Trim(Sheet.Cells(3, lngCol).Text).ToString <> "Product/Activity Details" Then Exit For

            For lngRow = intRowIndex To intLastRowIndex
                Dim blnIsAxis As Boolean = False
                StrFieldName = Trim(Sheet.Cells(lngRow, 1).Text).ToString
                ' Doubled quotes keep the label a valid Select literal, and a known label is
                ' swapped for its ElementName.
                If dtLabelDefination.Select("StandardLabel ='" & StrFieldName.Trim.Replace("'", "''") & "'").Length > 0 Then
                    StrFieldName = dtLabelDefination.Select("StandardLabel ='" & StrFieldName.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
                    StrColumnFieldName = StrFieldName.Trim
                Else
                    ' An undefined label loses its spaces and then any non-alphanumeric
                    ' characters, so "Cost of Sales (Net)" becomes "CostofSalesNet".
                    Dim regSpace As New System.Text.RegularExpressions.Regex("\s")
                    Dim regSpace1 As New System.Text.RegularExpressions.Regex(" ")
                    StrColumnFieldName = regSpace.Replace(StrFieldName, String.Empty)
                    StrColumnFieldName = regSpace1.Replace(StrFieldName, String.Empty)
                    StrColumnFieldName = StrColumnFieldName.Trim()
                    StrColumnFieldName = System.Text.RegularExpressions.Regex.Replace(StrColumnFieldName, "[^A-Z^a-z^0-9]", "")
                End If

                If UCase(Strings.Right(StrColumnFieldName, 4)) = "AXIS" Then blnIsAxis = True
                ' On this sheet, row 127 counts as an axis row exactly when cells B to D are
                ' locked.
                If Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" And lngRow = 127 Then blnIsAxis = Sheet.Range("B" & lngRow, "D" & lngRow).Locked

                ' Abstract and axis rows are headings, so they are skipped without using up a
                ' table column.
                If UCase(Strings.Right(StrColumnFieldName, 8)) <> "ABSTRACT" And blnIsAxis = False Then
                    ' Mapping is by position, because both branches write the column at
                    ' intFieldIndex. Importable rows must therefore follow the table's column
                    ' order, starting at index 5. More importable rows than columns raises an
                    ' error that rolls back the import.
                    strColumnName = dtData.Columns(intFieldIndex).ColumnName
                    If StrColumnFieldName = strColumnName Then
                        drw.Item(StrColumnFieldName) = Trim(Sheet.Cells(lngRow, lngCol).Text).ToString
                    Else
                        drw.Item(strColumnName) = Trim(Sheet.Cells(lngRow, lngCol).Text).ToString
                    End If

                    intFieldIndex = intFieldIndex + 1
                End If
            Next
            dtData.Rows.Add(drw)
        Next
        ' The builder derives the INSERT from the SELECT, and Update inserts every added row
        ' before the commit.
        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(dAdpt)
        dAdpt.InsertCommand = cb.GetInsertCommand()
        dAdpt.InsertCommand.Transaction = trn
        dAdpt.Update(dtData)
        trn.Commit()
        ' Set only when every step succeeded. On error it is cleared, the changes are rolled
        ' back and the error is logged.
        blnUploadStatus = True
PROC_EXIT:
        Exit Sub
PROC_ERR:
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        ' The rollback also undoes the delete, so a failed import leaves the earlier previous-year
        ' rows in place.
        RollbackTransaction(trn)
        blnUploadStatus = False
        Resume PROC_EXIT
    End Sub


End Class
