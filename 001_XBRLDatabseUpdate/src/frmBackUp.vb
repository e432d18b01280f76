' Backs up and restores the application's SQL Server database from a Windows form, and remembers
' the backup folder in an XML settings file beside the executable. Load gets that folder from the
' settings file, or creates the file from a prompt or a default path, and shows the folder in the
' backup text box. btnBackUp_Click builds a dated .bak file name in that folder and runs BACKUP
' DATABASE. btnRestore_Click copies a chosen .bak into a fixed temporary folder and runs RESTORE
' DATABASE from the copy. When frmDatabsePatch.blnEntAutobackUp is set, Load hides the form, runs
' the backup itself and then ends the process.
Option Strict Off
Option Explicit On
Imports System.IO
Public Class frmBackUp
    ''' <summary>
    ''' Holds the backup folder after Load, but btnBackUp_Click overwrites it with the full .bak
    ''' file path it backs up to.
    ''' </summary>
    Dim BackUpPath As String
    Private Sub frmBackUp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this form shuts down the whole application, not just this window.
        Application.Exit()
    End Sub
    ''' <summary>
    ''' btnChangeBackUpPath_Click indexes Tables(0) directly, so it depends on Load having read or
    ''' built that table.
    ''' </summary>
    Dim dsApplicationSetting As New DataSet
    Private Sub frmBackUp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Three cases in order: the primary settings file exists; only the alternate one
            ' exists and is copied to the primary name; or neither exists and a new file is
            ' written.
            If Dir(Application.StartupPath & "\GalreRen XBRL 2025 Auto Backup.xml") <> "" Then
                dsApplicationSetting.ReadXml(Application.StartupPath & "\GalreRen XBRL 2025 Auto Backup.xml")
                If dsApplicationSetting.Tables(0).Rows.Count > 0 Then
                    ' A null Path cell becomes an empty string, which the auto-backup branch below
                    ' treats as missing and prompts for again.
                    BackUpPath = IIf(IsDBNull(dsApplicationSetting.Tables(0).Rows(0)("Path")), "", dsApplicationSetting.Tables(0).Rows(0)("Path"))
                End If
            ElseIf Dir(Application.StartupPath & "\GalreRen XBRL 2012 Auto Backup.xml") <> "" Then
                ' File.Copy throws if the target exists, but this branch is reached only when the
                ' primary file is absent.
                File.Copy(Application.StartupPath & "\GalreRen XBRL 2012 Auto Backup.xml", Application.StartupPath & "\GalreRen XBRL 2025 Auto Backup.xml")
                dsApplicationSetting.ReadXml(Application.StartupPath & "\GalreRen XBRL 2025 Auto Backup.xml")
                If dsApplicationSetting.Tables(0).Rows.Count > 0 Then
                    BackUpPath = IIf(IsDBNull(dsApplicationSetting.Tables(0).Rows(0)("Path")), "", dsApplicationSetting.Tables(0).Rows(0)("Path"))
                End If
            Else
                ' In auto-backup mode the user is asked for the folder with the default offered;
                ' an empty reply leaves BackUpPath empty, and that empty value is what gets saved.
                If frmDatabsePatch.blnEntAutobackUp Then
                    BackUpPath = InputBox("Please give the Back up Folder Name." & vbCrLf & "Specify the folder / path on which GalreRen XBRL Database is present." & vbCrLf & _
                     "If backup path is not specified , it will set to following path.", "GalreRen XBRL BackUp.", "C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Backup")
                Else
                    BackUpPath = "C:\Program Files\Microsoft SQL Server\MSSQL.1\MSSQL\Backup"
                End If
                ' CreateDirectory leaves an existing folder in place and raises no error for it.
                If Dir(BackUpPath) = "" Then
                    My.Computer.FileSystem.CreateDirectory(BackUpPath)
                End If
                ' Builds the shape the read branches expect: a table whose first column is Path,
                ' holding one row.
                Dim dtApplicationSetting As New DataTable("BackUpPath")
                dtApplicationSetting.Columns.Add(New DataColumn("Path"))
                Dim dr As DataRow
                dr = dtApplicationSetting.NewRow
                dr(0) = BackUpPath
                dtApplicationSetting.Rows.Add(dr)
                Me.dsApplicationSetting.Tables.Add(dtApplicationSetting)
                Me.dsApplicationSetting.WriteXml(Application.StartupPath & "\GalreRen XBRL 2025 Auto Backup.xml")
            End If
            Me.txtBNackUpPath.Text = BackUpPath
            ' Unattended path: the form never shows, an empty folder gets one more prompt, and a
            ' second empty answer ends the process without a backup.
            If frmDatabsePatch.blnEntAutobackUp Then
                Me.Hide()
                If Trim(Me.txtBNackUpPath.Text) = "" Then
                    Dim strBackUpFolder As String
                    strBackUpFolder = InputBox("Please give the Back up Folder Name." & vbCrLf & "Specify the folder / path on which GalreRen XBRL Database is present.", "GalreRen XBRL BackUp.", "")
                    If Trim(strBackUpFolder) = "" Then
                        End
                    End If
                    Me.txtBNackUpPath.Text = strBackUpFolder
                End If
                ' Calls the click handler directly, so the backup runs with the same checks and
                ' messages as a manual click.
                btnBackUp_Click(sender, e)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        Finally
            Me.txtBNackUpPath.BackColor = Color.White
            Me.txtRestorePath.BackColor = Color.White
            ConnectToBackDatabase = True
            ' Finally runs after success or failure alike, so in auto-backup mode the process ends
            ' here whether or not the backup worked.
            If frmDatabsePatch.blnEntAutobackUp Then End
        End Try
    End Sub

    Private Sub btnBackUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackUp.Click
        ' Uses unstructured error handling so that label L can rerun the whole connect-and-backup
        ' sequence.
        On Error GoTo L
        Me.Cursor = Cursors.WaitCursor
        If Trim(Me.txtBNackUpPath.Text) = "" Then
            MsgBox("Please specify the Path on which you want to take the backup.", MsgBoxStyle.Information)
            Me.Cursor = Cursors.Default
            Exit Sub
        End If
CheckConnection:
        ConnectToDatabase()
        ' Example: folder D:\Bk and database name Db give D:\Bk\Db - followed by today's date as
        ' dd MMM yyyy and .bak, so every run on one day targets the same file.
        BackUpPath = Trim(Me.txtBNackUpPath.Text) & "\" & XBRLDBName & " - " & Format(Today, "dd MMM yyyy") & ".bak"
        ' INIT overwrites any backup sets already in the file, so a second backup on the same day
        ' replaces the first; STATS = 10 makes the server report progress every ten percent.
        strSQL = "BACKUP DATABASE @DBName TO  DISK = @BackUpPath WITH NOFORMAT, INIT,  NAME = N'GalreRen XBRL-Full Database Backup', SKIP, NOREWIND, NOUNLOAD,  STATS = 10"
        sqlCmdTPForms = New Data.SqlClient.SqlCommand(strSQL, cnTpForms)
        sqlCmdTPForms.Parameters.AddWithValue("@DBName", XBRLDBName)
        sqlCmdTPForms.Parameters.AddWithValue("@BackUpPath", BackUpPath)
        ' A timeout of zero lets the command wait without limit, since a backup of a large
        ' database can run long.
        sqlCmdTPForms.CommandTimeout = 0
        sqlCmdTPForms.ExecuteNonQuery()
        MsgBox("Backup & Restore Manager has successfully backed up database to folder" & vbCrLf & BackUpPath, MsgBoxStyle.Information)
' This is the common exit for success and for handled errors: it closes the connection if it is
' open and restores the cursor.
MsgGoto:
        If cnTpForms.State = ConnectionState.Open Then
            cnTpForms.Close()
        End If
        Me.Cursor = Cursors.Default
        Exit Sub
L:
        ' Error 5 closes the connection and jumps back to reconnect and rerun the backup; any
        ' other error is shown, and control resumes at MsgGoto for cleanup.
        If Err.Number = 5 Then
            cnTpForms.Close()
            GoTo CheckConnection
        End If
        MsgBox(Err.Description, MsgBoxStyle.Information)
        Me.Cursor = Cursors.Default
        Resume MsgGoto
    End Sub

    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Try
            Me.Cursor = Cursors.WaitCursor
            If Trim(Me.txtRestorePath.Text) = "" Then
                MsgBox("Please specify the Path from which you want to restore the data.", MsgBoxStyle.Information)
                ' Exiting inside Try still runs Finally, so the cursor is reset on these early
                ' returns.
                Exit Sub
            End If

            ' Only the extension is checked, without regard to case; the file contents are not
            ' inspected before the restore.
            If UCase(Microsoft.VisualBasic.Right(Me.txtRestorePath.Text, 4)) <> ".BAK" Then
                MsgBox("Not a valid backup file.", MsgBoxStyle.Information)
                Exit Sub
            End If
            If Dir(Me.txtRestorePath.Text) = "" Then
                MsgBox("File Not Exist.", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The chosen file is copied under a fixed name in a fixed folder, and the restore
            ' reads that copy rather than the original.
            Dim strTempBackUPPath As String = "C:\TempBackUp"
            If Dir(strTempBackUPPath) = "" Then
                My.Computer.FileSystem.CreateDirectory(strTempBackUPPath)
            End If
            ' CopyFile without the overwrite flag throws when the target exists, so any previous
            ' copy is deleted first.
            If My.Computer.FileSystem.FileExists(strTempBackUPPath & "\GalreRen XBRL 2012.Bak") Then
                My.Computer.FileSystem.DeleteFile(strTempBackUPPath & "\GalreRen XBRL 2012.Bak")
            End If
            My.Computer.FileSystem.CopyFile(Me.txtRestorePath.Text, strTempBackUPPath & "\GalreRen XBRL 2012.Bak")
            ConnectToDatabase()
            ' REPLACE lets the restore overwrite the existing database of that name; FILE = 1
            ' restores the first backup set in the file.
            strSQL = "RESTORE DATABASE @DBName FROM  DISK = @RestorePath WITH  FILE = 1,  NOUNLOAD,  REPLACE,  STATS = 10"
            sqlCmdTPForms = New Data.SqlClient.SqlCommand(strSQL, cnTpForms)
            sqlCmdTPForms.Parameters.AddWithValue("@DBName", XBRLDBName)
            sqlCmdTPForms.Parameters.AddWithValue("@RestorePath", strTempBackUPPath & "\GalreRen XBRL 2012.Bak ")
            sqlCmdTPForms.CommandTimeout = 0
            sqlCmdTPForms.ExecuteNonQuery()
            MsgBox("Back & Restore Manager has successfully restored the data.", MsgBoxStyle.Information)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnBackUp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackUp.MouseHover
    End Sub

    Private Sub btnBackUp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackUp.MouseLeave
    End Sub

    Private Sub btnRestore_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore.MouseHover
    End Sub

    Private Sub btnRestore_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore.MouseLeave
    End Sub

    Private Sub btnChangeBackUpPath_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeBackUpPath.Click
        MsgBox("Give the Path on which the Database Server is present.", MsgBoxStyle.Information)
        Dim fldb As New FolderBrowserDialog
        ' Any dialog result other than Cancel is taken as a chosen folder.
        If fldb.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Me.txtBNackUpPath.Text = fldb.SelectedPath
            ' Updates the existing row or adds one when the table is empty, so only one path row
            ' is written.
            If Me.dsApplicationSetting.Tables(0).Rows.Count > 0 Then
                dsApplicationSetting.Tables(0).Rows(0)(0) = txtBNackUpPath.Text
            Else
                Dim dr As DataRow
                dr = dsApplicationSetting.Tables(0).NewRow
                dr(0) = txtBNackUpPath.Text
                dsApplicationSetting.Tables(0).Rows.Add(dr)
            End If
            ' Saves at once, so Load reads the new folder the next time it runs.
            dsApplicationSetting.Tables(0).WriteXml(Application.StartupPath & "\GalreRen XBRL 2025 Auto Backup.xml")
        End If
    End Sub

    Private Sub btnChangeBackUpPath_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeBackUpPath.MouseHover
    End Sub

    Private Sub btnChangeBackUpPath_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChangeBackUpPath.MouseLeave
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlgBrowse As New OpenFileDialog
        If dlgBrowse.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            Me.txtRestorePath.Text = dlgBrowse.FileName
        End If
    End Sub

    Private Sub btnBrowse_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.MouseHover
    End Sub

    Private Sub btnBrowse_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.MouseLeave
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Opens Explorer on the backup path in the text box; On Error Resume Next discards any
        ' failure to launch it.
        Shell("EXPLORER.EXE """ & Me.txtBNackUpPath.Text & """", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Does the same as Button1_Click, but for the restore file path.
        Shell("EXPLORER.EXE """ & Me.txtRestorePath.Text & """", AppWinStyle.MaximizedFocus)
    End Sub
End Class
