' Loads rows from the Excel worksheet held in Sheet into SQL Server tables for one company,
' replacing that company's rows there. Each import method reopens the shared connection cnDraleTix
' when needed, deletes the matching rows, and then selects with the same filter. That selection
' comes back empty but gives the DataTable its columns. The method adds one DataRow per worksheet
' row until a blank name ends the loop, and a SqlCommandBuilder writes the new rows through
' adp.Update. The methods depend on intCompanyID, strFY, intNatureOfReport and Sheet being set
' first, and they set blnUploadStatus only when they finish without an error.
Imports System.Data.SqlClient

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads director names from column 1 and signing dates from column 2, starting at worksheet
    ''' row intIndex.
    ''' </summary>
    Private Sub ImportDirector(ByVal strTableName As String, ByVal intIndex As Short)
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtTable As New DataTable
        Dim drTable As DataRow
        ' A new connection is built from strRegConnectionString only when the field is Closed or
        ' Broken; a connection in any other state is used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' Closing brackets are doubled so the table name stays one bracketed identifier. The
        ' delete runs in a transaction that is committed only after Update, so an error later in
        ' this method keeps the existing rows for this company, year and report type.
        Dim trnImport As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType =" & intNatureOfReport.ToString
        Dim cmdTable As New SqlCommand(StrSql, cnDraleTix, trnImport)
        ' When strFY is Nothing the filter compares FY with an empty string instead of sending a
        ' null parameter value.
        cmdTable.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTable.ExecuteNonQuery()
        ' This runs after the delete with the same filter, so it returns no rows; it gives dtTable
        ' the table's schema for NewRow and gives the command builder a select to derive the
        ' insert from.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType =" & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient rejects a command on a connection that has a pending transaction unless the
        ' command is enlisted in it.
        adp.SelectCommand.Transaction = trnImport
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adp.Fill(ds, strTableName)
        dtTable = ds.Tables(strTableName)
        ' Sheet.Rows.Count is only an upper bound. For example, with intIndex 5, names in rows 5
        ' to 7 and row 8 blank, three rows are added.
        For j = intIndex To Sheet.Rows.Count
            Dim strName As String
            ' Text is the cell's displayed text, while the date at 43 takes the raw Value; VB Trim
            ' turns an empty cell's Nothing into an empty string.
            strName = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If strName.Trim = "" Then
                Exit For
            End If
            drTable = dtTable.NewRow()
            drTable.Item("CompanyID") = intCompanyID
            drTable.Item("FY") = strFY
            drTable.Item("ReportType") = intNatureOfReport
            drTable.Item("DirectorName") = strName.Trim
            drTable.Item("DateOfSigning") = Trim(CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Value)
            dtTable.Rows.Add(drTable)
        Next
        Dim cbTable As New SqlCommandBuilder()
        ' The builder attached to adp generates the insert, and Update inserts every row the loop
        ' added, since each of them is in the Added state.
        cbTable = New SqlCommandBuilder(adp)
        adp.Update(dtTable)
        trnImport.Commit()
        Catch
            ' Throw rethrows the original exception after the rollback, so blnUploadStatus is not
            ' set on failure.
            trnImport.Rollback()
            Throw
        End Try
        blnUploadStatus = True
    End Sub
    ''' <summary>
    ''' Same flow as ImportDirector, but it reads first, middle and last names from columns 6 to 8,
    ''' the PAN from column 9 and the date from column 10.
    ''' </summary>
    Private Sub ImportManager(ByVal strTableName As String, ByVal intIndex As Short)
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtTable As New DataTable
        Dim drTable As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        Dim trnImport As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType =" & intNatureOfReport.ToString
        Dim cmdTable As New SqlCommand(StrSql, cnDraleTix, trnImport)
        cmdTable.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTable.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType =" & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Transaction = trnImport
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adp.Fill(ds, strTableName)
        dtTable = ds.Tables(strTableName)
        For j = intIndex To Sheet.Rows.Count
            Dim strName As String = ""
            Dim strMiddleName As String = ""
            Dim strLastName As String = ""
            Dim strFullName As String = ""
            strName = Trim(CType(Sheet.Cells(j, 6), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            strMiddleName = Trim(CType(Sheet.Cells(j, 7), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            strLastName = Trim(CType(Sheet.Cells(j, 8), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            ' Leaving out an empty middle name avoids a double space: "A", "" and "B" give "A B".
            If strMiddleName <> "" Then
                strFullName = strName & " " & strMiddleName & " " & strLastName
            Else
                strFullName = strName & " " & strLastName
            End If
            ' The full name is used only as the stop test here. It is blank only when all three
            ' name cells are blank, so a row with just a last name is still imported.
            If strFullName.Trim = "" Then
                Exit For
            End If
            drTable = dtTable.NewRow()
            drTable.Item("CompanyID") = intCompanyID
            drTable.Item("FY") = strFY
            drTable.Item("ReportType") = intNatureOfReport
            drTable.Item("FirstName") = strName.Trim
            drTable.Item("MiddleName") = strMiddleName.Trim
            drTable.Item("LastName") = strLastName.Trim
            drTable.Item("PAN") = Trim(CType(Sheet.Cells(j, 9), Microsoft.Office.Interop.Excel.Range).Value)
            drTable.Item("DateOfSigning") = Trim(CType(Sheet.Cells(j, 10), Microsoft.Office.Interop.Excel.Range).Value)
            dtTable.Rows.Add(drTable)
        Next
        Dim cbTable As New SqlCommandBuilder()
        cbTable = New SqlCommandBuilder(adp)
        adp.Update(dtTable)
        trnImport.Commit()
        Catch
            trnImport.Rollback()
            Throw
        End Try
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Starts at the fixed worksheet row 4 and ignores intIndex. It runs without a transaction, so
    ''' the delete takes effect at once and does not wait for the insert.
    ''' </summary>
    Private Sub ImportDirectorMaster(ByVal strTableName As String, ByVal intIndex As Short)
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtTable As New DataTable
        Dim drTable As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' Scoped by CompanyID alone, so every FY and report type of the company is replaced.
        StrSql = "Delete From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString
        Dim cmdTable As New SqlCommand(StrSql, cnDraleTix)
        cmdTable.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.Fill(ds, strTableName)
        dtTable = ds.Tables(strTableName)
        For j = 4 To Sheet.Rows.Count
            Dim strName As String = ""
            Dim strMiddleName As String = ""
            Dim strLastName As String = ""
            Dim strFullName As String = ""
            strName = Trim(CType(Sheet.Cells(j, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            strMiddleName = Trim(CType(Sheet.Cells(j, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            strLastName = Trim(CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            If strMiddleName <> "" Then
                strFullName = strName & " " & strMiddleName & " " & strLastName
            Else
                strFullName = strName & " " & strLastName
            End If
            If strFullName.Trim = "" Then
                Exit For
            End If
            drTable = dtTable.NewRow()
            drTable.Item("CompanyID") = intCompanyID
            drTable.Item("FirstName") = strName.Trim
            drTable.Item("MiddleName") = strMiddleName.Trim
            drTable.Item("LastName") = strLastName.Trim
            ' Only the master table stores FullName, joined with the same single-space rule.
            drTable.Item("FullName") = strFullName.Trim
            drTable.Item("Designation") = Trim(CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Value)
            drTable.Item("DIN") = Trim(CType(Sheet.Cells(j, 5), Microsoft.Office.Interop.Excel.Range).Value)
            dtTable.Rows.Add(drTable)
        Next
        Dim cbTable As New SqlCommandBuilder()
        cbTable = New SqlCommandBuilder(adp)
        adp.Update(dtTable)
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Builds one row before the loop and writes it once after the loop. Each filled worksheet row
    ''' overwrites NameOfCS, PAN and DateOfSigning, so only the last filled row before the first
    ''' blank name is saved. For example, if rows intIndex and intIndex+1 are filled, the second
    ''' row's values are saved.
    ''' </summary>
    Private Sub ImportCompanySecretory(ByVal strTableName As String, ByVal intIndex As Short)
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dtTable As New DataTable
        Dim drTable As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        Dim trnImport As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType =" & intNatureOfReport.ToString
        Dim cmdTable As New SqlCommand(StrSql, cnDraleTix, trnImport)
        cmdTable.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdTable.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType =" & intNatureOfReport.ToString
        adp = New SqlDataAdapter(StrSql, cnDraleTix)
        adp.SelectCommand.Transaction = trnImport
        adp.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        adp.Fill(ds, strTableName)
        dtTable = ds.Tables(strTableName)
        drTable = dtTable.NewRow()
        drTable.Item("CompanyID") = intCompanyID
        drTable.Item("FY") = strFY
        drTable.Item("ReportType") = intNatureOfReport
        For j = intIndex To Sheet.Rows.Count
            Dim strName As String
            Dim strPAN As String
            Dim strDateofSigning As String
            ' Unlike the other imports, the name is read from Value, not from the displayed Text.
            strName = Trim(CType(Sheet.Cells(j, 3), Microsoft.Office.Interop.Excel.Range).Value)
            strPAN = Trim(CType(Sheet.Cells(j, 4), Microsoft.Office.Interop.Excel.Range).Value)
            strDateofSigning = Trim(CType(Sheet.Cells(j, 5), Microsoft.Office.Interop.Excel.Range).Value)
            If strName = "" Then
                Exit For
            End If
            If strName <> "" Then
                drTable.Item("NameOfCS") = strName
                drTable.Item("PAN") = strPAN
                drTable.Item("DateOfSigning") = strDateofSigning
            Else
                Label2.Text = ""
                Exit For
            End If
        Next
        ' The row is added even when the first name cell is blank. In that case the insert holds
        ' only CompanyID, FY and ReportType.
        dtTable.Rows.Add(drTable)
        Dim cbTable As New SqlCommandBuilder()
        cbTable = New SqlCommandBuilder(adp)
        adp.Update(dtTable)
        trnImport.Commit()
        Catch
            trnImport.Rollback()
            Throw
        End Try
        blnUploadStatus = True
    End Sub
    ''' <summary>
    ''' ReleaseComObject decrements the reference count of the COM object's runtime wrapper. Setting
    ''' obj to Nothing clears only this ByVal copy, not the caller's variable. GC.Collect in Finally
    ''' runs whether or not the release throws.
    ''' </summary>
    Private Sub releaseObject(ByVal obj As Object)
        Try
            System.Runtime.InteropServices.Marshal.ReleaseComObject(obj)
            obj = Nothing
        Catch ex As Exception
            obj = Nothing
        Finally
            GC.Collect()
        End Try
    End Sub

End Class
