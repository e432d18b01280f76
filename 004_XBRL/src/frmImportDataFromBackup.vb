' Restores a chosen SQL Server backup file into a scratch database named TempXBRL, lists that
' database's companies in the spread grid, and then copies one company's rows for a chosen FY and
' report type into the working database. On the browse button, control runs through
' btnBrowse_Click, then AttachDatabase, then FillAssesseeName; each import button runs
' ImportDataForSelectedFY. The form-level cnTemp connection is shared. It points at master for the
' drop and restore, and FillAssesseeName then repoints it at TempXBRL, which the import reads
' from. Browsing must therefore succeed before either import button. strImportFY is set only by
' the FY combo box's change event.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Security.Principal
Public Class frmImportDataFromBackup
    ''' <summary>
    ''' Built from the global strSqlConnection by swapping its database name: master while dropping
    ''' and restoring, TempXBRL when reading the restored data.
    ''' </summary>
    Dim TempConnectionString As String
    Dim cnTemp As New SqlClient.SqlConnection
    Dim SQLTempCommand As New SqlClient.SqlCommand
    Dim sqlTempReader As SqlDataReader
    Dim dt As New DataTable
    Dim da As SqlDataAdapter
    ''' <summary>
    ''' Holds an enumNatureOfReport value set by an import button; it is also written as the
    ''' ReportType value in every filter SQL.
    ''' </summary>
    Dim intImportNatureOfReport As Integer
    Dim strImportFY As String
    ''' <summary>
    ''' CompanyID as it is in TempXBRL, read from grid column 0; a value of 0 means no company was
    ''' found in the selection.
    ''' </summary>
    Dim lnImportCompanyID As Long
    Dim strImportCompany As String = ""
    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Me.Cursor = Cursors.WaitCursor

        Dim dlgOpenBackup As New OpenFileDialog()
        dlgOpenBackup.DefaultExt = ".bak"
        dlgOpenBackup.Filter = "bak File (*.bak)|*.bak"

        If dlgOpenBackup.ShowDialog() <> DialogResult.Cancel Then
            ' Clears the grid before anything else, so that a failed restore does not leave the
            ' previous backup's companies on show.
            sprAssesseeImport_Sheet1.ClearRange(0, 0, sprAssesseeImport_Sheet1.RowCount, sprAssesseeImport_Sheet1.ColumnCount, True)
            sprAssesseeImport_Sheet1.RowCount = 0
            txtFolder.Text = dlgOpenBackup.FileName
            If Trim(txtFolder.Text) = "" Then
                MsgBox("Please specify the Path from which you want to restore the data.", MsgBoxStyle.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' The check ignores case: for "data.Bak" the last four characters become ".BAK" and
            ' pass.
            If UCase(Microsoft.VisualBasic.Right(txtFolder.Text, 4)) <> ".BAK" Then
                MsgBox("Not a valid backup file.", MsgBoxStyle.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            ' Dir returns an empty string when no file matches the path.
            If Dir(txtFolder.Text) = "" Then
                MsgBox("File Not Exist.", MsgBoxStyle.Information)
                Me.Cursor = Cursors.Default
                Exit Sub
            End If
            lblImport.Text = "Please Wait Data is Importing"
            Application.DoEvents()
            ' Connects to master, because a database cannot be dropped or restored over while the
            ' connection is using it.
            TempConnectionString = strSqlConnection.Replace("GalreRen XBRL 2012", "master")
            cnTemp = New SqlClient.SqlConnection(TempConnectionString)
            cnTemp.Open()
            StrSql = "SELECT * FROM sys.databases WHERE name = 'TempXBRL'"
            SQLTempCommand = New SqlCommand(StrSql, cnTemp)
            sqlTempReader = SQLTempCommand.ExecuteReader
            If sqlTempReader.HasRows = True Then
                sqlTempReader.Read()
                sqlTempReader.Close()
                ' SINGLE_USER WITH ROLLBACK IMMEDIATE disconnects other sessions and rolls back
                ' their work, so the DROP below is not blocked.
                StrSql = "ALTER DATABASE TempXBRL SET SINGLE_USER WITH ROLLBACK IMMEDIATE"
                SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                SQLTempCommand.ExecuteNonQuery()
                ' The connection used for the ALTER is closed, its pool cleared and a new one
                ' opened before the DROP runs.
                If cnTemp.State = ConnectionState.Open Then
                    cnTemp.Close()
                    SqlConnection.ClearPool(cnTemp)
                    cnTemp.Dispose()
                End If
                TempConnectionString = strSqlConnection.Replace("GalreRen XBRL 2012", "master")
                cnTemp = New SqlClient.SqlConnection(TempConnectionString)
                cnTemp.Open()
                StrSql = "Drop database TempXBRL"
                SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                SQLTempCommand.ExecuteNonQuery()
                ' Recreates an empty TempXBRL with TRUSTWORTHY and the broker enabled. The RESTORE
                ' ... REPLACE in AttachDatabase then overwrites it; when no TempXBRL existed, the
                ' restore creates it.
                StrSql = "Create database [TempXBRL]"
                StrSql = StrSql & vbCrLf & "ALTER DATABASE [TempXBRL] SET TRUSTWORTHY ON "
                StrSql = StrSql & vbCrLf & "ALTER DATABASE [TempXBRL] SET enable_broker "
                SQLTempCommand = New SqlCommand(StrSql, cnTemp)
                SQLTempCommand.ExecuteNonQuery()
            End If
            ' The reader is also closed on the no-rows path; cnTemp cannot run another command
            ' while a reader is open on it.
            sqlTempReader.Close()
            lblImport.Text = "Please Wait ..Attaching TempXBRL Database"
            Application.DoEvents()
            Call AttachDatabase()
            lblImport.Text = "Please Wait ..Loading Company Master from TempXBRL Database"
            Application.DoEvents()
            FillAssesseeName()
            Me.Cursor = Cursors.Default
            lblImport.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Copies the chosen file to a fixed folder under a fixed name, then restores it as TempXBRL.
    ''' The MOVE clauses must name the backup's logical data and log files, or the restore fails.
    ''' Any exception is shown in a message box and swallowed, so btnBrowse_Click still goes on to
    ''' FillAssesseeName.
    ''' </summary>
    Private Sub AttachDatabase()
        Try
            Dim path As String = "C:\TempBackUp"
            ' CreateDirectory does not fail when the folder already exists.
            If Dir(path) = "" Then
                My.Computer.FileSystem.CreateDirectory(path)
            End If
            path = path
            ' The old copy is deleted first because CopyFile without the overwrite flag throws
            ' when the target already exists.
            If My.Computer.FileSystem.FileExists(path & "\" & "GalreRen XBRL 2012.Bak") Then
                My.Computer.FileSystem.DeleteFile(path & "\" & "GalreRen XBRL 2012.Bak")
            End If
            My.Computer.FileSystem.CopyFile(txtFolder.Text, path & "\" & "GalreRen XBRL 2012.Bak")
            If cnTemp.State = ConnectionState.Closed Then cnTemp.Open()
            ' REPLACE allows the restore over an existing TempXBRL; STATS = 10 makes the server
            ' report progress at every ten percent.
            StrSql = "RESTORE DATABASE [TempXBRL] FROM  DISK = N'" & path & "\" & "GalreRen XBRL 2012.Bak" & " ' WITH Move 'GalreRen XBRL 2012' TO '" & path & "\" & "TempXBRL.mdf', Move 'GalreRen XBRL 2012_log' to '" & path & "\" & "TempXBRL.ldf', " & " REPLACE, " & " STATS = 10"
            If cnTemp.State = ConnectionState.Closed Then cnTemp.Open()
            SQLTempCommand = New SqlClient.SqlCommand(StrSql, cnTemp)
            ' A timeout of 0 means no limit, so a large restore is not cut off at the default 30
            ' seconds.
            SQLTempCommand.CommandTimeout = 0
            SQLTempCommand.ExecuteNonQuery()
            lblImport.Text = "Data Imported"
            Application.DoEvents()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
    End Sub

    ''' <summary>
    ''' Repoints cnTemp at TempXBRL and binds CompanyInfo to the grid. Column 0 is CompanyID, column
    ''' 1 the name and column 2 the PAN, and ImportDataForSelectedFY reads them by those indexes.
    ''' Any error jumps to L1, which resumes at L0 and exits without a message.
    ''' </summary>
    Private Sub FillAssesseeName()
        On Error GoTo L1
        TempConnectionString = strSqlConnection.Replace("GalreRen XBRL 2012", "TempXBRL")
        cnTemp = New SqlClient.SqlConnection(TempConnectionString)
        cnTemp.Open()

        StrSql = "Select CompanyID,CompanyName,PAN from CompanyInfo order by CompanyName"
        da = New SqlClient.SqlDataAdapter(StrSql, cnTemp)
        dt = New DataTable
        da.Fill(dt)
        sprAssesseeImport_Sheet1.DataSource = dt

        ' Widths are set after binding, because binding the DataTable is what creates the grid
        ' columns.
        sprAssesseeImport_Sheet1.Columns(1).Width = 220
        sprAssesseeImport_Sheet1.Columns(2).Width = 103

        MsgBox("Company Imported Successfully from Backup.")
L0:
        Exit Sub
L1:
        Resume L0
    End Sub

    Private Sub btnImportConsolidateDataFromBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportConsolidateDataFromBackup.Click
        ' The report type must be set before the shared routine runs, because that routine filters
        ' and deletes by it.
        intImportNatureOfReport = enumNatureOfReport.Consolidated
        Call ImportDataForSelectedFY()
    End Sub

    Private Sub cboImportFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboImportFY.SelectedIndexChanged
        ' The combo text is used as it stands in every FY filter and delete.
        strImportFY = cboImportFY.Text
    End Sub

    Private Sub sprAssesseeImport_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprAssesseeImport.CellClick

    End Sub

    ''' <summary>
    ''' For the selected company, FY and report type, this replaces the rows in the working database
    ''' (cnDraleTix) with those in TempXBRL, table by table.
    ''' </summary>
    Private Sub ImportDataForSelectedFY()
        Dim I As Integer
        Dim PAN As String = ""

        If String.IsNullOrEmpty(strImportFY) = True Then
            MessageBox.Show("For FY not Selected")
            Exit Sub
        End If
        ' From here on a failing statement is skipped and Err keeps its number; Err.Number decides
        ' later whether the transaction is rolled back.
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        ' Takes the first non-empty row with any selected cell: with rows 2 and 4 selected, row 2
        ' is imported.
        If sprAssesseeImport_Sheet1.IsBlockSelected = True Or sprAssesseeImport_Sheet1.SelectionCount > 0 Then
            For I = 0 To sprAssesseeImport_Sheet1.NonEmptyRowCount - 1
                If sprAssesseeImport_Sheet1.IsAnyCellInRowSelected(I) = True Then
                    lnImportCompanyID = Val(sprAssesseeImport_Sheet1.Cells(I, 0).Value)
                    strImportCompany = sprAssesseeImport_Sheet1.Cells(I, 1).Text
                    PAN = sprAssesseeImport_Sheet1.Cells(I, 2).Text
                    Exit For
                End If
            Next
        End If
        Dim strNatureOfXBRL As String
        If lnImportCompanyID = 0 Then
            MessageBox.Show("Company to Import Data not selected")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        ' cnTemp is normally the TempXBRL connection left open by FillAssesseeName.
        If cnTemp.State <> ConnectionState.Open Then cnTemp.Open()
        If cnTemp.State <> ConnectionState.Open Then
            MessageBox.Show("Unable to connect temp database")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If

        If intImportNatureOfReport = enumNatureOfReport.Consolidated Then
            strNatureOfXBRL = "Consolidate"
        Else
            strNatureOfXBRL = "Standalone"
        End If
        Dim intWorkingCompanyID As Integer
        ' The company is matched by PAN and name, not by ID, because the two databases can number
        ' companies differently; single quotes are doubled for the SQL literal.
        StrSql = "Select CompanyID from CompanyInfo where PAN='" & PAN.Replace("'", "''") & "' And CompanyName='" & strImportCompany.Replace("'", "''") & "'"
        ' An empty result gives Val 0, which is treated as not found.
        intWorkingCompanyID = Val(Connect.Getsqlvalue(StrSql, Nothing))
        If intWorkingCompanyID = 0 Then
            MessageBox.Show("Company with PAN =" & PAN & " And Name = " & strImportCompany & " not found in current database. No data will be imported.")
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Dim Response As MsgBoxResult
        Response = MsgBox("Do you want to import " & strNatureOfXBRL & " data for " & strImportCompany & " For FY " & strImportFY & " from backup", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Import Data from backup")
        If Response = MsgBoxResult.Yes Then
            Dim dtH As New DataTable
            Dim j As Short
            ' Only tables whose ReportType column appears in TempXBRL's schema are processed; each
            ' name is then used against both databases.
            StrSql = "Select TABLE_NAME as name  from INFORMATION_SCHEMA.COLUMNS where COLUMN_NAME='ReportType'"
            Dim ad As New SqlDataAdapter(StrSql, cnTemp)
            ad.Fill(dtH)
            Dim daBackup As New SqlDataAdapter
            Dim daWorking As New SqlDataAdapter
            ' Getsqlvalue above closed cnDraleTix; the adapters reopen it themselves, a command and
            ' a transaction do not.
            If cnDraleTix.State <> ConnectionState.Open Then cnDraleTix.Open()
            ' Every table's delete and insert share one transaction: a failed step ends the loop and
            ' rolls them all back, so no working row is lost.
            Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
            For j = 0 To dtH.Rows.Count - 1
                Dim dtBackupTable As New DataTable
                Dim dtWorkingTable As New DataTable
                lblImport.Text = "Please Wait Importing " & strNatureOfXBRL & " data from table [" & dtH.Rows(j)("name").ToString & "]"
                Application.DoEvents()
                ' Backup rows are chosen by the TempXBRL CompanyID; the delete below uses the
                ' working one.
                StrSql = "select * from [" & dtH.Rows(j)("name").ToString & "] where CompanyID=" & lnImportCompanyID.ToString & " and FY='" & strImportFY & "' And ReportType =" & intImportNatureOfReport.ToString
                daBackup = New SqlDataAdapter(StrSql, cnTemp)
                daBackup.Fill(dtBackupTable)
                ' Existing rows are deleted before the copy so the import replaces them instead of
                ' adding duplicates.
                StrSql = "Delete from [" & dtH.Rows(j)("name").ToString & "] where CompanyID=" & intWorkingCompanyID.ToString & " and FY='" & strImportFY & "' And ReportType =" & intImportNatureOfReport.ToString
                Dim c As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix, tran)
                c.ExecuteNonQuery()
                ' CompanyID=-1 returns no rows, only the working table's schema, giving an empty
                ' table to fill.
                StrSql = "select * from [" & dtH.Rows(j)("name").ToString & "] where CompanyID=-1 and FY='" & strImportFY & "' And ReportType =" & intImportNatureOfReport.ToString
                daWorking = New SqlDataAdapter(StrSql, cnDraleTix)
                daWorking.SelectCommand.Transaction = tran
                daWorking.Fill(dtWorkingTable)
                Dim i1 As Integer
                For i1 = 0 To dtBackupTable.Rows.Count - 1
                    Dim dr As DataRow
                    dr = dtBackupTable.Rows(i1)
                    Dim newrow As DataRow
                    newrow = dtWorkingTable.NewRow
                    Dim col As Integer
                    For col = 0 To dtBackupTable.Columns.Count - 1
                        ' Only columns present in both tables are copied, and CompanyID is
                        ' remapped: backup ID 7 with working ID 12 makes every new row carry 12.
                        If dtWorkingTable.Columns.Contains(dtBackupTable.Columns(col).ColumnName) Then
                            If dtBackupTable.Columns(col).ColumnName = "CompanyID" Then
                                newrow.Item(dtBackupTable.Columns(col).ColumnName) = intWorkingCompanyID
                            Else
                                newrow.Item(dtBackupTable.Columns(col).ColumnName) = dr(dtBackupTable.Columns(col).ColumnName)
                            End If

                        End If
                    Next
                    dtWorkingTable.Rows.Add(newrow)
                Next
                Dim cb As New SqlCommandBuilder
                Dim aadapter As SqlDataAdapter
                ' StrSql still holds the CompanyID=-1 select, so the command builder derives its
                ' INSERT from it; every added row is in the Added state and is inserted inside
                ' tran.
                aadapter = New SqlDataAdapter(StrSql, cnDraleTix)
                aadapter.SelectCommand.Transaction = tran
                Dim builder As SqlCommandBuilder = New SqlCommandBuilder(aadapter)
                aadapter.Update(dtWorkingTable)
                ' Stops after the first table whose delete, fill or insert raised an error.
                If Err.Number <> 0 Then Exit For
            Next
            ' Rollback undoes the deletes and inserts of every table handled in this run; a commit
            ' happens only when no step failed.
            If Err.Number <> 0 Then
                tran.Rollback()
                MsgBox(Err.Description, MsgBoxStyle.Information)
                lblImport.Text = ""
            Else
                tran.Commit()
                MsgBox("Data Imported Successfully.")
                lblImport.Text = "Data Imported Successfully."
            End If
        Else
            ' On No, nothing is deleted and no transaction is started.
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnImportStandaloneDataFromBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportStandaloneDataFromBackup.Click
        ' Same routine as the consolidated button; only the ReportType value differs.
        intImportNatureOfReport = enumNatureOfReport.Standalone
        Call ImportDataForSelectedFY()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
