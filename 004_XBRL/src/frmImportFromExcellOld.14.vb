' Imports rows from an Excel worksheet into SQL Server tables for the current company: director
' and manager signing details, company secretary details and a director master list. Each import
' sub reuses the shared connection cnDraleTix, reopening it if it is closed or broken. It deletes
' the company's existing rows, fills a DataTable from a matching Select to get its columns, and
' adds rows read from the form-level Sheet until a blank name. A SqlCommandBuilder then generates
' the inserts. The subs read intCompanyID, strFY and intNatureOfReport and set blnUploadStatus
' only when the update succeeds; releaseObject frees COM interop objects.
Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class frmImportFromExcellOld

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads director names from column 1 and signing dates from column 2, starting at sheet row
    ''' intIndex. It replaces the rows held for the current company, financial year and report type.
    ''' </summary>
    Private Sub ImportDirector(ByVal strTableName As String, ByVal intIndex As Int16)
        ' Any failure is logged and the sub returns without setting blnUploadStatus. The delete and
        ' the insert share one transaction, so a failure leaves the existing rows in place.
        On Error GoTo err_Renamed
        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objSqlDataAdapter As SqlDataAdapter
        Dim trans As SqlTransaction = Nothing
        ' A closed or broken shared connection is replaced by a new one opened from
        ' strRegConnectionString; an open connection is reused as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."
        ' Table name, company ID and report type are concatenated into the SQL text, while FY goes
        ' in as a parameter; a Nothing strFY is sent as an empty string.
        StrSql = "Delete From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString + " And FY = @FY And ReportType =" + intNatureOfReport.ToString
        trans = cnDraleTix.BeginTransaction()
        Dim cmdCommandforDelete As New SqlCommand(StrSql, cnDraleTix, trans)
        cmdCommandforDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdCommandforDelete.ExecuteNonQuery()

        ' This runs after the delete with the same filter, so Fill returns no rows. Its only job
        ' is to give the DataTable the columns that NewRow and the command builder need.
        StrSql = "Select * From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString + " And FY = @FY And ReportType =" + intNatureOfReport.ToString
        objSqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        objSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The connection has a pending local transaction, so SqlClient raises an error for any
        ' command on it that is not enlisted, including the adapter's Select.
        objSqlDataAdapter.SelectCommand.Transaction = trans

        objSqlDataAdapter.Fill(objDataSet, strTableName)
        objDataTable = objDataSet.Tables(strTableName)
        Dim row As DataRow
        Dim i As Integer
        Dim stnew As String
        ' Sheet.Rows.Count is the worksheet's full row count. In practice the loop ends at the
        ' first row whose column 1 text is blank.
        For i = intIndex To Sheet.Rows.Count
            ' Text returns the cell's displayed text. The signing date below uses Value instead,
            ' so CStr formats the raw cell value and Trim turns an empty cell into an empty
            ' string.
            stnew = Trim((CType(Sheet.Cells.Item(i, 1), Excel.Range).Text).ToString)
            If stnew.Trim = "" Then
                Exit For
            End If
            row = objDataTable.NewRow
            row("CompanyID") = intCompanyID
            row("FY") = strFY
            row("ReportType") = intNatureOfReport
            row("DirectorName") = stnew.Trim
            row("DateOfSigning") = Trim(CStr(CType(Sheet.Cells.Item(i, 2), Excel.Range).Value))
            objDataTable.Rows.Add(row)
        Next
        ' The builder derives the INSERT from the adapter's Select. The generated command is not
        ' enlisted automatically, so the transaction is set on it before Update.
        Dim builder1 As SqlCommandBuilder = New SqlCommandBuilder(objSqlDataAdapter)
        builder1.GetInsertCommand().Transaction = trans
        objSqlDataAdapter.Update(objDataTable)
        trans.Commit()
        blnUploadStatus = True
nextstep:
        Exit Sub
err_Renamed:
        LogError(Err.Description, "frmImportFromExcel _ ImportDirector")
        ' trans.Connection becomes Nothing once a transaction is committed or rolled back, so
        ' rollback runs only for a transaction that is still pending.
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        ' Resume clears the error state and leaves through nextstep.
        Resume nextstep
    End Sub
    ''' <summary>
    ''' Builds manager rows from first, middle and last names in columns 6 to 8, PAN in column 9 and
    ''' signing date in column 10. It uses the same delete, fill and insert sequence inside one
    ''' transaction as ImportDirector.
    ''' </summary>
    Private Sub ImportManager(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo err_Renamed
        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objSQLDataAdapter As SqlDataAdapter
        Dim trans As SqlTransaction = Nothing
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."
        StrSql = "Delete From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString + " And FY = @FY And ReportType =" + intNatureOfReport.ToString
        trans = cnDraleTix.BeginTransaction()
        Dim cmdCommandforDelete As New SqlCommand(StrSql, cnDraleTix, trans)
        cmdCommandforDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdCommandforDelete.ExecuteNonQuery()

        StrSql = "Select * From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString + " And FY = @FY And ReportType =" + intNatureOfReport.ToString
        objSQLDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        objSQLDataAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        objSQLDataAdapter.SelectCommand.Transaction = trans

        objSQLDataAdapter.Fill(objDataSet, strTableName)
        objDataTable = objDataSet.Tables(strTableName)
        Dim row As DataRow
        Dim i As Integer
        Dim stfname, stlname, stmname As String
        stfname = ""
        stmname = ""
        stlname = ""
        Dim stnew As String
        For i = intIndex To Sheet.Rows.Count
            stfname = ""
            stmname = ""
            stlname = ""
            stnew = ""
            stfname = Trim((CType(Sheet.Cells.Item(i, 6), Excel.Range).Text).ToString)
            stmname = Trim((CType(Sheet.Cells.Item(i, 7), Excel.Range).Text).ToString)
            stlname = Trim((CType(Sheet.Cells.Item(i, 8), Excel.Range).Text).ToString)
            ' For example, "Ravi", "", "Kumar" gives "Ravi Kumar", with no double space. Three
            ' empty cells give " ", which the check below treats as blank.
            If stmname <> "" Then
                stnew = stfname + " " + stmname + " " + stlname
            Else
                stnew = stfname + " " + stlname
            End If

            ' A row stops the import only when all three name cells are empty. The joined name is
            ' used for this test and is not stored.
            If stnew.Trim = "" Then
                Exit For
            End If
            row = objDataTable.NewRow
            row("CompanyID") = intCompanyID
            row("FY") = strFY
            row("ReportType") = intNatureOfReport
            row("FirstName") = stfname.Trim
            row("MiddleName") = stmname.Trim
            row("LastName") = stlname.Trim
            row("PAN") = Trim(CStr(CType(Sheet.Cells.Item(i, 9), Excel.Range).Value))
            row("DateOfSigning") = Trim(CStr(CType(Sheet.Cells.Item(i, 10), Excel.Range).Value))
            objDataTable.Rows.Add(row)
        Next
        Dim builder1 As SqlCommandBuilder = New SqlCommandBuilder(objSQLDataAdapter)
        builder1.GetInsertCommand().Transaction = trans
        objSQLDataAdapter.Update(objDataTable)
        trans.Commit()
        blnUploadStatus = True
nextstep:
        Exit Sub
err_Renamed:
        LogError(Err.Description, "frmImportFromExcel _ ImportManager")
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        Resume nextstep
    End Sub
    ''' <summary>
    ''' Replaces the director master list for the company. The delete filters on CompanyID alone, so
    ''' rows for every year and report type are cleared. No transaction is used; the delete and the
    ''' update run directly on the connection.
    ''' </summary>
    Private Sub ImportDirectorMaster(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo err_Renamed
        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objSQLDataAdapter As SqlDataAdapter
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."
        StrSql = "Delete From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString
        Dim cmdCommandforDelete As New SqlCommand(StrSql, cnDraleTix)
        cmdCommandforDelete.ExecuteNonQuery()

        StrSql = "Select * From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString
        objSQLDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)

        objSQLDataAdapter.Fill(objDataSet, strTableName)
        objDataTable = objDataSet.Tables(strTableName)
        Dim row As DataRow
        Dim i As Integer
        Dim stfname, stlname, stmname As String
        stfname = ""
        stmname = ""
        stlname = ""
        Dim stnew As String
        ' Reading starts at sheet row 4, with names in columns 1 to 3, designation in column 4 and
        ' DIN in column 5.
        For i = 4 To Sheet.Rows.Count
            stfname = ""
            stmname = ""
            stlname = ""
            stnew = ""
            stfname = Trim((CType(Sheet.Cells.Item(i, 1), Excel.Range).Text).ToString)
            stmname = Trim((CType(Sheet.Cells.Item(i, 2), Excel.Range).Text).ToString)
            stlname = Trim((CType(Sheet.Cells.Item(i, 3), Excel.Range).Text).ToString)
            If stmname <> "" Then
                stnew = stfname + " " + stmname + " " + stlname
            Else
                stnew = stfname + " " + stlname
            End If

            If stnew.Trim = "" Then
                Exit For
            End If
            row = objDataTable.NewRow
            row("CompanyID") = intCompanyID
            row("FirstName") = stfname.Trim
            row("MiddleName") = stmname.Trim
            row("LastName") = stlname.Trim
            ' FullName stores the joined name, so a blank middle name gives a single space between
            ' first and last name.
            row("FullName") = stnew.Trim
            row("Designation") = Trim(CStr(CType(Sheet.Cells.Item(i, 4), Excel.Range).Value))
            row("DIN") = Trim(CStr(CType(Sheet.Cells.Item(i, 5), Excel.Range).Value))
            objDataTable.Rows.Add(row)
        Next
        Dim builder1 As SqlCommandBuilder = New SqlCommandBuilder(objSQLDataAdapter)
        objSQLDataAdapter.Update(objDataTable)
        blnUploadStatus = True
nextstep:
        Exit Sub
err_Renamed:
        LogError(Err.Description, "frmImportFromExcel _ ImportDirectorMaster")
        Resume nextstep
    End Sub
    ''' <summary>
    ''' Stores one company secretary record per company, year and report type. Name, PAN and signing
    ''' date come from columns 3, 4 and 5, starting at row intIndex.
    ''' </summary>
    Private Sub ImportCompanySecretory(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo err_Renamed
        Dim objDataSet As New DataSet
        Dim objDataTable As New DataTable
        Dim objSqlDataAdapter As SqlDataAdapter
        Dim trans As SqlTransaction = Nothing
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " + strTableName + ".........."
        StrSql = "Delete From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString + " And FY = @FY And ReportType =" + intNatureOfReport.ToString
        trans = cnDraleTix.BeginTransaction()
        Dim cmdCommandforDelete As New SqlCommand(StrSql, cnDraleTix, trans)
        cmdCommandforDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdCommandforDelete.ExecuteNonQuery()

        StrSql = "Select * From [" + strTableName + "] Where CompanyID =" + intCompanyID.ToString + " And FY = @FY And ReportType =" + intNatureOfReport.ToString
        objSqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        objSqlDataAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        objSqlDataAdapter.SelectCommand.Transaction = trans

        objSqlDataAdapter.Fill(objDataSet, strTableName)
        objDataTable = objDataSet.Tables(strTableName)
        Dim row As DataRow
        Dim i As Integer
        Dim name As String
        Dim pan, DateOfSigning As String
        ' Only one row is created, before the loop. Each non-blank sheet row overwrites its
        ' fields, so the last non-blank row before the first blank name supplies the stored
        ' values.
        row = objDataTable.NewRow
        row("CompanyID") = intCompanyID
        row("FY") = strFY
        row("ReportType") = intNatureOfReport
        For i = intIndex To Sheet.Rows.Count
            name = Trim(CStr(CType(Sheet.Cells.Item(i, 3), Excel.Range).Value))
            pan = Trim(CStr(CType(Sheet.Cells.Item(i, 4), Excel.Range).Value))
            DateOfSigning = Trim(CStr(CType(Sheet.Cells.Item(i, 5), Excel.Range).Value))
            ' The loop ends at the first row whose column 3 value is empty.
            If name = "" Then
                Exit For
            Else
                If name <> "" Then
                    row("NameOfCS") = name
                    row("PAN") = pan
                    row("DateOfSigning") = DateOfSigning
                Else
                    Label2.Text = ""
                    Exit For
                End If

            End If
        Next
        ' The row is added even when the very first sheet row is blank. In that case it carries
        ' only CompanyID, FY and ReportType.
        objDataTable.Rows.Add(row)
        Dim builder1 As SqlCommandBuilder = New SqlCommandBuilder(objSqlDataAdapter)
        builder1.GetInsertCommand().Transaction = trans
        objSqlDataAdapter.Update(objDataTable)
        trans.Commit()
        blnUploadStatus = True
nextstep:
        Exit Sub
err_Renamed:
        LogError(Err.Description, "frmImportFromExcel _ ImportCompanySecretory")
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        Resume nextstep
    End Sub
    ''' <summary>
    ''' Releases a COM interop object such as an Excel range or sheet. Any exception from the
    ''' release is swallowed.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As [Object])
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            ' Finally runs on both paths, so a collection is forced whether or not the release
            ' succeeded.
            GC.Collect()
        End Try
    End Sub

End Class
