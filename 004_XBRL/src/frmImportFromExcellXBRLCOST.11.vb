' Copies signatory and disclosure data from the current Excel worksheet into SQL Server tables,
' one table per method. Each method takes the same path: it opens the shared connection cnDraleTix
' if needed and starts a transaction. It then deletes the rows already stored for the current
' company, financial year and report type, reads the table's columns through a data adapter, turns
' each worksheet row into a new DataRow, and inserts them through a command builder before
' committing. Column 1 of the sheet is mapped through dtLabelDefination from a label to an element
' name, and the loop ends at the first row where that name is empty. The methods need Sheet,
' dtLabelDefination, dtBusinessRule, intCompanyID, strFY, strPreviousYear and intNatureOfReport to
' be set first, and they set blnUploadStatus only after a successful commit.
Imports Microsoft.Office.Interop

Imports Microsoft.Win32
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.FileIO
Imports System.Math


Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Panel Signitures and Discl Import
    ''' </summary>
    Private Sub ImportPYDetailsOfSignatoriesDiscOfDirector()
        ' Any error logs and exits. The delete and the Update share one transaction, so a failure
        ' after the delete rolls back and the old rows are kept.
        On Error GoTo Err_Handler

        Dim da As SqlClient.SqlDataAdapter, cb As SqlClient.SqlCommandBuilder, ds As New DataSet, dt As New DataTable, dr As DataRow
        Dim cmDraleTix As SqlClient.SqlCommand
        Dim strFieldName As String, strElementName As String
        Dim i As Integer
        Dim trDraleTix As SqlClient.SqlTransaction

        ' The connection is shared across the form's methods. It is rebuilt from
        ' strRegConnectionString only when it is Closed or Broken, and a connection that is
        ' already open is reused as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' SqlClient allows one pending local transaction per connection, so if the shared
        ' connection already holds one, BeginTransaction raises an error and control reaches
        ' Err_Handler before anything is deleted.
        trDraleTix = cnDraleTix.BeginTransaction()

        'Remove all data for given Company, Previous Year and ReportType
        StrSql = "Delete From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        cmDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmDraleTix.Transaction = trDraleTix
        cmDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' The delete removes only rows whose YearDetail is strPreviousYear under the current FY,
        ' so current-year rows for the same company and report type stay. If turns a Nothing year
        ' into an empty string, so every parameter carries a value.
        cmDraleTix.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmDraleTix.ExecuteNonQuery()

        'Add records into [DetailsOfSignatoriesDirector] table
        StrSql = "Select * From [DetailsOfSignatoriesDirector] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' A command run on a connection with a pending local transaction must be given that
        ' transaction, or SqlClient raises an error; the insert command below needs the same
        ' assignment.
        da.SelectCommand.Transaction = trDraleTix
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strPreviousYear, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        ' Fill gives dt the table's columns, which the loop and the command builder rely on; any
        ' rows it loads stay Unchanged, so Update does not insert them again.
        da.Fill(ds, "DetailsOfSignatoriesDirector")
        dt = ds.Tables("DetailsOfSignatoriesDirector")

        ' Rows 1 to 3 are never read. The upper bound is the sheet's full row count, so the loop
        ' normally ends at the Exit For below, at the first row whose column 1 gives no name.
        For i = 4 To Sheet.Rows.Count
            strFieldName = Trim(Sheet.Cells(i, 1).Text.ToString())

            'Get data from Label Table from data file
            If dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strFieldName.Trim()
            End If
            'Handle Empty data
            If strElementName = "" Then Exit For 'Add data for PreviousYear

            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strPreviousYear 'add data for financial year
            dr("ReportType") = intNatureOfReport
            ' Column 1, after the label lookup, goes into FirstNameOfDirector. Columns 2 to 6 are
            ' copied through Text, the cell's displayed string, so a date or number is stored in
            ' whatever format the cell shows.
            dr("FirstNameOfDirector") = strElementName
            dr("MiddleNameOfDirector") = Sheet.Cells(i, 2).Text.ToString()
            dr("LastNameOfDirector") = Sheet.Cells(i, 3).Text.ToString()
            dr("DesignationOfDirector") = Sheet.Cells(i, 4).Text.ToString()
            dr("DirectorIdentificationNumberOfDirector") = Sheet.Cells(i, 5).Text.ToString()
            dr("DateOfSigningOfBalanceSheetByDirector") = Sheet.Cells(i, 6).Text.ToString()
            dt.Rows.Add(dr)
        Next
        ' The builder bound to da derives its INSERT statement from the columns returned by the
        ' select, so it matches the columns of dt.
        cb = New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand()
        da.InsertCommand.Transaction = trDraleTix
        ' Update sends one INSERT for each row added in the loop. With default adapter settings,
        ' the first row the database rejects raises an error, so the delete and the inserts are
        ' committed together or not at all.
        da.Update(dt)
        trDraleTix.Commit()
        ' This flag is set only on the success path; the error path leaves it as it was.
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' After Commit or Rollback, a SqlTransaction's Connection is Nothing. This test therefore
        ' rolls back only a transaction that is still pending, and it skips one that was never
        ' started.
        If trDraleTix IsNot Nothing AndAlso trDraleTix.Connection IsNot Nothing Then trDraleTix.Rollback()
        ' The manager imports log under the same source name, so log entries do not show which of
        ' these imports failed.
        Call LogError(Err.Description, "PanelSignatoriesDisclosures_BtnDetailSave_Click")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Replaces the current-year manager signatory rows. The delete, the select and each new row
    ''' all use strFY for both FY and YearDetail, and sheet columns 1 to 5 fill the manager name,
    ''' account number and signing-date columns.
    ''' </summary>
    Private Sub ImportCYDetailsOfSignatoriesDiscOfManager()
        On Error GoTo Err_Handler

        Dim da As SqlClient.SqlDataAdapter, cb As SqlClient.SqlCommandBuilder, ds As New DataSet, dt As New DataTable, dr As DataRow
        Dim cmDraleTix As SqlClient.SqlCommand
        ' Starting as Nothing means the error handler receives Nothing when the failure comes
        ' before BeginTransaction.
        Dim trDraleTix As SqlClient.SqlTransaction = Nothing
        Dim strFieldName As String, strElementName As String
        Dim i As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        trDraleTix = cnDraleTix.BeginTransaction()
        ' Passing the transaction to the constructor puts the delete in it, just as the director
        ' import does through the Transaction property.
        cmDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix, trDraleTix)
        cmDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmDraleTix.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        cmDraleTix.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = trDraleTix
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
        da.Fill(ds, "DetailsOfSignatoriesManager")
        dt = ds.Tables("DetailsOfSignatoriesManager")

        For i = 4 To Sheet.Rows.Count
            'Get data from Label Table from data file
            strFieldName = Trim(Sheet.Cells(i, 1).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strFieldName.Trim()
            End If
            'Handle Empty data
            If strElementName = "" Then Exit For 'Add data for FY
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            ' YearDetail equal to FY is what marks these as current-year rows, apart from the
            ' previous-year rows stored under the same FY by
            ' ImportPYDetailsOfSignatoriesDiscOfManager.
            dr("YearDetail") = strFY 'add data for financial year
            dr("ReportType") = intNatureOfReport
            dr("FirstNameOfManager") = strElementName
            dr("SecondNameOfManager") = Sheet.Cells(i, 2).Text.ToString()
            dr("LastNameOfManager") = Sheet.Cells(i, 3).Text.ToString()
            dr("PermanentAccountNumberOfManager") = Sheet.Cells(i, 4).Text.ToString()
            dr("DateOfSigningOfBalanceSheetByManager") = Sheet.Cells(i, 5).Text.ToString()
            dt.Rows.Add(dr)
        Next
        cb = New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand()
        da.InsertCommand.Transaction = trDraleTix
        da.Update(dt)
        trDraleTix.Commit()
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' Unlike the director import, this handler logs the error before it rolls back, and it
        ' hands the transaction to RollbackTransaction even when it is still Nothing.
        Call LogError(Err.Description, "PanelSignatoriesDisclosures_BtnDetailSave_Click")
        RollbackTransaction(trDraleTix)
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Follows the same steps as the current-year manager import, except that YearDetail is
    ''' strPreviousYear in the delete, the select and each new row, so only previous-year rows under
    ''' the current FY are replaced.
    ''' </summary>
    Private Sub ImportPYDetailsOfSignatoriesDiscOfManager()
        On Error GoTo Err_Handler

        Dim da As SqlClient.SqlDataAdapter, cb As SqlClient.SqlCommandBuilder, ds As New DataSet, dt As New DataTable, dr As DataRow
        Dim cmDraleTix As SqlClient.SqlCommand
        Dim trDraleTix As SqlClient.SqlTransaction = Nothing
        Dim strFieldName As String, strElementName As String
        Dim i As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        trDraleTix = cnDraleTix.BeginTransaction()
        cmDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix, trDraleTix)
        cmDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmDraleTix.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        cmDraleTix.ExecuteNonQuery()

        StrSql = "Select * From [DetailsOfSignatoriesManager] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = trDraleTix
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        da.Fill(ds, "DetailsOfSignatoriesManager")
        dt = ds.Tables("DetailsOfSignatoriesManager")

        For i = 4 To Sheet.Rows.Count
            'Get data from Label Table from data file
            strFieldName = Trim(Sheet.Cells(i, 1).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strFieldName.Trim()
            End If
            'Handle Empty data
            If strElementName = "" Then Exit For 'Add data for FY
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strPreviousYear 'add data for financial year
            dr("ReportType") = intNatureOfReport
            dr("FirstNameOfManager") = strElementName
            dr("SecondNameOfManager") = Sheet.Cells(i, 2).Text.ToString()
            dr("LastNameOfManager") = Sheet.Cells(i, 3).Text.ToString()
            dr("PermanentAccountNumberOfManager") = Sheet.Cells(i, 4).Text.ToString()
            dr("DateOfSigningOfBalanceSheetByManager") = Sheet.Cells(i, 5).Text.ToString()
            dt.Rows.Add(dr)
        Next
        cb = New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand()
        da.InsertCommand.Transaction = trDraleTix
        da.Update(dt)
        trDraleTix.Commit()
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        Call LogError(Err.Description, "PanelSignatoriesDisclosures_BtnDetailSave_Click")
        RollbackTransaction(trDraleTix)
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Replaces every auditor-report disclosure row for the company, FY and report type with one
    ''' row per worksheet element. There is no YearDetail key here, and the sheet is read from row
    ''' 1.
    ''' </summary>
    Private Sub ImportDisclosureOfAuditorReport()
        On Error GoTo Err_Handler

        Dim da As SqlClient.SqlDataAdapter, cb As SqlClient.SqlCommandBuilder, ds As New DataSet, dt As New DataTable, dr As DataRow
        Dim cmDraleTix As SqlClient.SqlCommand
        Dim trDraleTix As SqlClient.SqlTransaction = Nothing
        Dim i As Integer
        Dim strFieldName As String, strElementName As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DisclosuresAuditorsReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        trDraleTix = cnDraleTix.BeginTransaction()
        cmDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix, trDraleTix)
        cmDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmDraleTix.ExecuteNonQuery()

        StrSql = "Select * From [DisclosuresAuditorsReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = trDraleTix
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.Fill(ds, "DisclosuresAuditorsReport")
        dt = ds.Tables("DisclosuresAuditorsReport")

        For i = 1 To Sheet.Rows.Count
            'Get data from Label Table from data file
            strFieldName = Trim(Sheet.Cells(i, 1).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strFieldName.Trim()
            End If
            'Handle Empty data
            If strElementName = "" Then Exit For
            'Handle Ecluded field        
            If UCase(Microsoft.VisualBasic.Right(strElementName, 8)) = "ABSTRACT" Then Continue For 'Add data for FY
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("ElementName") = strElementName
            ' An element with no row in dtBusinessRule is stored as for a non-numeric element.
            Dim drRule() As DataRow = dtBusinessRule.Select("ElementName ='" & strElementName.Replace("'", "''") & "'")
            ' Only decimal and monetary elements lose their commas, so a text cell holding
            ' 1,250,000 is stored as 1250000, while other elements keep the text as entered.
            ' Value2 returns the raw cell value, so a cell that holds a number already converts
            ' through CStr without separators.
            If drRule.Length > 0 AndAlso (drRule(0).Item("DataType") = "decimal" Or drRule(0).Item("DataType") = "monetary") Then
                dr("CYAmount") = Replace(Trim(CStr(Sheet.Cells(i, 2).Value2)), ",", "")
            Else
                dr("CYAmount") = Trim(CStr(Sheet.Cells(i, 2).Value2))
            End If
            ' Rows go in without any YearDetail value, which matches the delete and select keys
            ' above that leave YearDetail out.
            dr("ReportType") = intNatureOfReport
            dt.Rows.Add(dr)
        Next
        cb = New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand()
        da.InsertCommand.Transaction = trDraleTix
        da.Update(dt)
        trDraleTix.Commit()
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        Call LogError(Err.Description, "FrmDisclosuresAuditorsReport_btnSave_Click")
        RollbackTransaction(trDraleTix)
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Runs the same steps as ImportDisclosureOfAuditorReport against DisclosuresDirectorReport,
    ''' with its own log tag. The row mapping, the Abstract skip and the comma rule are written out
    ''' again here, so the two methods only stay in step if both are changed.
    ''' </summary>
    Private Sub ImportDisclosureDirectosReport()
        On Error GoTo Err_Handler

        Dim da As SqlClient.SqlDataAdapter, cb As SqlClient.SqlCommandBuilder, ds As New DataSet, dt As New DataTable, dr As DataRow
        Dim cmDraleTix As SqlClient.SqlCommand
        Dim trDraleTix As SqlClient.SqlTransaction = Nothing
        Dim i As Integer
        Dim strFieldName As String, strElementName As String

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [DisclosuresDirectorReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        trDraleTix = cnDraleTix.BeginTransaction()
        cmDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix, trDraleTix)
        cmDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmDraleTix.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmDraleTix.ExecuteNonQuery()

        StrSql = "Select * From [DisclosuresDirectorReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = trDraleTix
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.Fill(ds, "DisclosuresDirectorReport")
        dt = ds.Tables("DisclosuresDirectorReport")

        For i = 1 To Sheet.Rows.Count
            'Get data from Label Table from data file
            strFieldName = Trim(Sheet.Cells(i, 1).Text.ToString())
            If dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = dtLabelDefination.Select("StandardLabel ='" & strFieldName.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strFieldName.Trim()
            End If
            'Handle Empty data
            If strElementName = "" Then Exit For
            'Handle Ecluded field
            If UCase(Microsoft.VisualBasic.Right(strElementName, 8)) = "ABSTRACT" Then Continue For  'Add data for FY

            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("ElementName") = strElementName
            Dim drRule() As DataRow = dtBusinessRule.Select("ElementName='" & strElementName.Replace("'", "''") & "'")
            ' The type is compared with lowercase decimal and monetary. Any other DataType, or no
            ' rule row at all, stores the trimmed value unchanged.
            If drRule.Length > 0 AndAlso (drRule(0).Item("DataType") = "decimal" Or drRule(0).Item("DataType") = "monetary") Then
                dr("CYAmount") = Replace(Trim(CStr(Sheet.Cells(i, 2).Value2)), ",", "")
            Else
                dr("CYAmount") = Trim(CStr(Sheet.Cells(i, 2).Value2))
            End If
            dr("ReportType") = intNatureOfReport
            dt.Rows.Add(dr)
        Next
        cb = New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand()
        da.InsertCommand.Transaction = trDraleTix
        ' The inserts run in the same transaction as the delete, so the commit below replaces the
        ' old rows with the new ones in one step.
        da.Update(dt)
        trDraleTix.Commit()
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' This log tag differs from the auditor import's tag, so failures in the two disclosure
        ' imports can be told apart.
        Call LogError(Err.Description, "FrmDisclosuresDirectorsReport_BtnDDRSave_Click")
        RollbackTransaction(trDraleTix)
        Resume Exit_Handler
    End Sub

End Class
