Imports System.Data.SqlClient
Imports System.IO

''' <summary>
''' Form for choosing the SQL Server connection and install type. It loads saved values from the
''' first table of dsApplicationSetting into the controls, and the text and combo events rebuild the
''' connection string. On OK it can attach the database and then saves each setting through
''' AddUpdateApplicationSetting.
''' </summary>
Public Class frmApplicationSetting

    ''' <summary>
    ''' Stays True while Load fills the controls. The change events that setting Text or
    ''' SelectedIndex raises then skip MakeConnectionString, so they don't overwrite the shared
    ''' globals or the loaded connection string.
    ''' </summary>
    Dim blnFormloading As Boolean

    ''' <summary>
    ''' Creates the connection string by gathering information of server name and using authentication.
    ''' </summary>
    ''' <returns>Connection string is return</returns>
    Private Function MakeConnectionString() As String
        Dim strConnectionString As String
        ' While loading, control jumps straight to the return without reading any control.
        ' strConnectionString is still unassigned, so Nothing is returned.
        If blnFormloading = True Then
            GoTo l0
        End If
        ' These assignments write the shared globals, not locals. Any call here also changes the
        ' values that btnOk_Click later saves.
        strSQLServerName = txtServername.Text
        ' Combo index 0 maps to mode 1 (integrated security). Any other index, including -1 for no
        ' selection, maps to mode 2 (SQL login).
        intAuthenticationMode = IIf(cboAuthenticationMode.SelectedIndex = 0, 1, 2)
        strPassword = txtPassword.Text
        strUserID = txtuserId.Text

        If Trim(strSQLServerName) = "" Or intAuthenticationMode = 0 Then
            strConnectionString = ""
        Else
            ' Example: server "PC1\SQLEXPRESS" in mode 1 gives "Data Source =PC1\SQLEXPRESS ;
            ' Integrated Security=True ;". The trailing ";" lets callers append " Initial Catalog
            ' = ..." directly.
            strConnectionString = "Data Source =" & Trim(strSQLServerName)
            Select Case intAuthenticationMode
                Case 1
                    strConnectionString = strConnectionString & " ; Integrated Security=True ;"
                Case 2
                    If Trim(strUserID) = "" Or Trim(strPassword) = "" Then
                        strConnectionString = ""
                        GoTo l0
                    End If
                    strConnectionString = strConnectionString & " ; Integrated Security=False" & " ; User Id=" & txtuserId.Text & " ; Password=" & txtPassword.Text & ";"
            End Select
            ' btnOk_Click reads the connection from this textbox, not from the return value, so
            ' this assignment is what carries the result forward.
            txtConnectionString.Text = strConnectionString
        End If

l0:
        Return strConnectionString
    End Function

    Private Sub cboAuthenticationMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAuthenticationMode.SelectedIndexChanged
        ' Index 1 enables the credential fields. Case Else covers index 0 and also -1 (no
        ' selection), and both set the mode to 1.
        Select Case cboAuthenticationMode.SelectedIndex
            Case 1
                txtuserId.Enabled = True
                lblUserID.Enabled = True
                txtPassword.Enabled = True
                lblPassword.Enabled = True
                txtuserId.BackColor = Color.White
                txtPassword.BackColor = Color.White
                intAuthenticationMode = 2

            Case Else
                txtuserId.Enabled = False
                lblUserID.Enabled = False
                txtPassword.Enabled = False
                lblPassword.Enabled = False
                txtuserId.BackColor = Color.White
                txtPassword.BackColor = Color.White
                intAuthenticationMode = 1
        End Select
        If blnFormloading = True Then
            GoTo l0
        End If
        ' The string is rebuilt only for a real selection (0 or 1), never for -1, and never during
        ' load because of the jump above.
        Select Case cboAuthenticationMode.SelectedIndex
            Case 0, 1
                MakeConnectionString()
        End Select
l0:
    End Sub

    ''' <summary>
    ''' Loads application setting form and gets the sql Server information's.
    ''' </summary>
    Private Sub frmApplicationSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The main form's panel is hidden while this form is shown.
        Me.BringToFront()
        frmMainForm.pnlMain.Visible = False
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        blnFormloading = True
        ' Errors in this first part, including a missing or unreachable local server, are skipped.
        ' The form still loads, and the probed server and machine names may stay empty.
        On Error Resume Next
        Dim strConstring As String

        Dim stCloudHosted As String = ""
        ' Each setting is found by filtering the first settings table on KeyName and taking
        ' KeyValue from the first matching row. Only the value "1" marks the install as cloud
        ' hosted.
        If dsApplicationSetting.Tables(0).Select("KeyName ='IsCloudHosted'").Length > 0 Then
            stCloudHosted = CStr(dsApplicationSetting.Tables(0).Select("KeyName ='IsCloudHosted'")(0)("KeyValue"))
        End If
        If stCloudHosted = "1" Then
            IsCloudHosted = True
            chkCloudHosted.Checked = True
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='CloudDatabaseName'").Length > 0 Then
            CloudDatabaseName = CStr(dsApplicationSetting.Tables(0).Select("KeyName ='CloudDatabaseName'")(0)("KeyValue"))
        End If
        ' Assigning here raises txtDBName_TextChanged, which writes the same value back into
        ' CloudDatabaseName.
        txtDBName.Text = CloudDatabaseName

        ' This probe uses integrated security against the default local instance's master
        ' database. It only fills in fallback server and machine names when no setting is stored.
        strConstring = "Server=(local);Data Source=;Integrated Security=SSPI " & ";Initial Catalog = master ; "
        Dim Con As New SqlConnection(strConstring)
        Dim Cmd As SqlCommand
        Dim rdrData As SqlDataReader
        Con.Open()
        StrSql = " SELECT SERVERPROPERTY('SERVERNAME') AS 'Server Name'"
        Cmd = New SqlCommand(StrSql, Con)

        rdrData = Cmd.ExecuteReader

        Dim strServerName As String
        If rdrData.Read() Then
            strServerName = rdrData.Item("Server Name")
        Else
            strServerName = ""
        End If
        rdrData.Close()
        StrSql = " SELECT SERVERPROPERTY('MACHINENAME') AS 'Machine Name'"
        Cmd = New SqlCommand(StrSql, Con)

        rdrData = Cmd.ExecuteReader
        Dim StrMachineName As String
        If rdrData.Read() Then
            StrMachineName = rdrData.Item("Machine Name")
        Else
            StrMachineName = ""
        End If
        rdrData.Close()

        ' From here on, any error jumps to L1, which logs it and leaves the method. The remaining
        ' controls then keep whatever had been filled so far.
        On Error GoTo L1

        ' Order of precedence is the stored setting, then the server name from the local probe,
        ' then empty.
        If dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'").Length > 0 Then
            strSQLServerName = CStr(dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")(0)("KeyValue"))
        ElseIf strServerName <> "" Then
            strSQLServerName = strServerName
        Else
            strSQLServerName = ""
        End If
        txtServername.Text = strSQLServerName

        If dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'").Length > 0 Then
            ' Val returns 0 for a missing or non-numeric value. The line below then sets index 0 -
            ' 1 = -1, which clears the combo. Stored mode 1 selects index 0 and mode 2 selects
            ' index 1.
            intAuthenticationMode = Val(dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'")(0)("KeyValue"))
        Else
            intAuthenticationMode = 0
        End If
        ' This raises cboAuthenticationMode_SelectedIndexChanged. With the loading flag still set,
        ' it only toggles the credential fields and resets intAuthenticationMode, with no rebuild.
        cboAuthenticationMode.SelectedIndex = intAuthenticationMode - 1

        If dsApplicationSetting.Tables(0).Select("KeyName ='UserName'").Length > 0 Then
            strUserID = CStr(dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")(0)("KeyValue"))
        Else
            strUserID = ""
        End If
        txtuserId.Text = strUserID

        If dsApplicationSetting.Tables(0).Select("KeyName ='Password'").Length > 0 Then
            strPassword = CStr(dsApplicationSetting.Tables(0).Select("KeyName ='Password'")(0)("KeyValue"))
        Else
            strPassword = ""
        End If
        txtPassword.Text = strPassword

        If dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
            strRegConnectionString = CStr(dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0)("KeyValue"))
        Else
            strRegConnectionString = ""
        End If

        ' The stored connection string is shown as saved, not rebuilt from the fields above.
        txtConnectionString.Text = strRegConnectionString

        If dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'").Length > 0 Then
            ' Only the value 2 selects WAN. A missing key, 0, 1 or any other value selects LAN.
            intInstallationType = Val(dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'")(0)("KeyValue"))
        Else
            intInstallationType = 0
        End If
        If intInstallationType = 2 Then
            optWANInstallation.Checked = True
        Else
            optLANInstallation.Checked = True
        End If
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            txtSiteKeyServerPCName.Text = CStr(dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue"))
        ElseIf StrMachineName <> "" Then
            txtSiteKeyServerPCName.Text = StrMachineName
        Else
            txtSiteKeyServerPCName.Text = ""
        End If
        ' When cloud hosted, the server PC name is always this computer's name, whatever was
        ' stored or probed.
        If IsCloudHosted Then txtSiteKeyServerPCName.Text = My.Computer.Name
        ' Cleared only after every control is filled, so edits from now on rebuild the connection
        ' string.
        blnFormloading = False
        lblStatus.Visible = False
        lblDBPath.Text = ""
        lblDBPath.Visible = False


        ' For LAN installs the data folder label is chosen by host. Example: "PC1\SQLEXPRESS"
        ' opened on PC1 uses the server path key, and on any other PC it uses the client path key.
        If optLANInstallation.Checked = True And Trim(txtServername.Text) <> "" Then
            If UCase(Split(txtServername.Text, "\")(0)) = UCase(My.Computer.Name) Then
                If dsApplicationSetting.Tables(0).Select("KeyName='TPXBRLDBPathServer'").Length > 0 Then
                    lblDBPath.Text = CStr(dsApplicationSetting.Tables(0).Select("KeyName='TPXBRLDBPathServer'")(0)("KeyValue"))
                End If
                If Trim(lblDBPath.Text) <> "" Then
                    lblDBPath.Visible = True
                End If
                ' The prefix is added even when no path was found, but the label stays hidden in
                ' that case.
                lblDBPath.Text = "Data Folder : " & lblDBPath.Text
            Else
                If dsApplicationSetting.Tables(0).Select("KeyName='TPXBRLDBPathClient'").Length > 0 Then
                    lblDBPath.Text = CStr(dsApplicationSetting.Tables(0).Select("KeyName='TPXBRLDBPathClient'")(0)("KeyValue"))
                End If
                If Trim(lblDBPath.Text) <> "" Then
                    lblDBPath.Visible = True
                End If
                lblDBPath.Text = "Data Folder : " & lblDBPath.Text
            End If
        End If
        Exit Sub


l0:
        Exit Sub
L1:
        ' The error text is logged under this handler's name, and Resume l0 then exits the method.
        LogError(Err.Description, "frmApplicationSetting_Load")
        Resume l0
    End Sub

    ''' <summary>
    ''' Updates and inserts the sql Server information in database. 
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        On Error GoTo L1
        Me.Cursor = Cursors.WaitCursor
        ' SelectedIndex -1 means no authentication mode has been chosen.
        If Trim(txtServername.Text) = "" Or cboAuthenticationMode.SelectedIndex = -1 Then
            MsgBox("Please Specify Server Name & Authentication Mode.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If cboAuthenticationMode.SelectedIndex = 1 Then
            If (Trim(txtuserId.Text) = "") Or (Trim(txtPassword.Text) = "") Then
                MsgBox("In SQL Server Authentication Mode you need to specify User ID. & Password.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        ' Called for its side effects: it refreshes the shared globals and txtConnectionString
        ' from the current fields.
        MakeConnectionString()

        Dim strConstring As String

        ' With integrated security, credentials are cleared so blank user and password values are
        ' saved.
        If intAuthenticationMode = 1 Then
            strUserID = ""
            strPassword = ""
        End If
        If optLANInstallation.Checked = True Then
            intInstallationType = 1
        Else
            intInstallationType = 2
        End If
        If Trim(txtConnectionString.Text) = "" Then
            MsgBox("Please Enter All the Fields Properly.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim Con As SqlConnection
        Dim Cmd As New SqlCommand
        Dim strQry As String
        Dim rdrData As SqlDataReader
        ' This branch handles a LAN install whose SQL server runs on this PC. Here the database
        ' files can be attached from local folders.
        If optLANInstallation.Checked = True AndAlso IsThisPC(txtServername.Text) Then
            If Not IsCloudHosted Then
                strConstring = txtConnectionString.Text
                strConstring = strConstring + " Initial Catalog = master ; timeout=0 "
                Con = New SqlConnection(strConstring)
                Con.Open()
                ' An empty result means the database is not yet attached to this server.
                strQry = "Select name from master..sysdatabases Where name='GalreRen XBRL 2012'"
                Cmd = New SqlCommand(strQry, Con)
                Cmd.CommandTimeout = 0
                rdrData = Cmd.ExecuteReader
                Dim strAppPath As String = Application.StartupPath
                If Not rdrData.HasRows Then
                    rdrData.Close()
                    Cmd = Nothing
                    ' Files shipped in the Data folder under the startup path are attached from
                    ' there first.
                    If File.Exists(strAppPath & "\Data\GalreRen XBRL 2012.mdf") Then
                        strQry = "IF NOT EXISTS (select * from sys.databases sd where name = N'GalreRen XBRL 2012') "
                        strQry = strQry + vbCrLf + " BEGIN "
                        ' Single quotes in the path are doubled so it fits inside the T-SQL
                        ' literal. For example, C:\O'Neil becomes C:\O''Neil. IF NOT EXISTS guards
                        ' against attaching twice, while the two ALTER statements run every time.
                        strQry = strQry + vbCrLf + " CREATE DATABASE [GalreRen XBRL 2012] ON (FILENAME = N'" & Replace(strAppPath, "'", "''") & "\Data\GalreRen XBRL 2012.mdf'), (FILENAME = N'" & Replace(strAppPath, "'", "''") & "\Data\GalreRen XBRL 2012_log.ldf') FOR ATTACH "
                        strQry = strQry + vbCrLf + " End "
                        strQry = strQry + vbCrLf + "ALTER DATABASE [GalreRen XBRL 2012] SET TRUSTWORTHY ON "
                        strQry = strQry + vbCrLf + "ALTER DATABASE [GalreRen XBRL 2012] SET enable_broker "
                        Cmd = New SqlCommand(strQry, Con)
                        Cmd.ExecuteNonQuery()
                        lblDBPath.Text = ""
                        lblDBPath.Text = strAppPath & "\Data"
                        lblDBPath.Visible = True
                    Else
                        ' GetParent of "<startup>\SQL Database" is the startup folder itself. For
                        ' example, C:\App\SQL Database yields C:\App, so the demo files are copied
                        ' next to the executable.
                        strAppPath = Directory.GetParent(Application.StartupPath & "\" & "SQL Database").FullName

                        If Directory.Exists(strAppPath) = False Then
                            Directory.CreateDirectory(strAppPath)
                        End If
                        If File.Exists(strAppPath & "\GalreRen XBRL 2012.mdf") = False Then
                            ' Each file is copied only when it is missing at the target and
                            ' present in the Demo Data folder, so existing database files are
                            ' never overwritten.
                            If File.Exists(Application.StartupPath & "\" & "Demo Data\GalreRen XBRL 2012.mdf") = True Then
                                File.Copy(Application.StartupPath & "\" & "Demo Data\GalreRen XBRL 2012.mdf", strAppPath & "\GalreRen XBRL 2012.mdf")
                            End If
                        End If
                        If File.Exists(strAppPath & "\GalreRen XBRL 2012_log.ldf") = False Then
                            If File.Exists(Application.StartupPath & "\" & "Demo Data\GalreRen XBRL 2012_log.ldf") = True Then
                                File.Copy(Application.StartupPath & "\" & "Demo Data\GalreRen XBRL 2012_log.ldf", strAppPath & "\GalreRen XBRL 2012_log.ldf")
                            End If
                        End If

                        strQry = "IF NOT EXISTS (select * from sys.databases sd where name = N'GalreRen XBRL 2012') "
                        strQry = strQry + vbCrLf + " BEGIN "
                        strQry = strQry + vbCrLf + " CREATE DATABASE [GalreRen XBRL 2012] ON (FILENAME = N'" & Replace(strAppPath, "'", "''") & "\GalreRen XBRL 2012.mdf'), (FILENAME = N'" & Replace(strAppPath, "'", "''") & "\GalreRen XBRL 2012_log.ldf') FOR ATTACH "
                        strQry = strQry + vbCrLf + " End "
                        strQry = strQry + vbCrLf + "ALTER DATABASE [GalreRen XBRL 2012] SET TRUSTWORTHY ON "
                        strQry = strQry + vbCrLf + "ALTER DATABASE [GalreRen XBRL 2012] SET enable_broker "
                        Cmd = New SqlCommand(strQry, Con)
                        Cmd.ExecuteNonQuery()
                        lblDBPath.Text = ""
                        lblDBPath.Text = strAppPath
                        lblDBPath.Visible = True
                    End If
                End If

            End If
            strConstring = txtConnectionString.Text
            ' The catalog saved here is the name typed in txtDBName, not the fixed name used for
            ' attaching.
            strRegConnectionString = strConstring & " Initial Catalog =" & CloudDatabaseName & "; timeout = 0 "
            ' An empty label means nothing was attached above, either because the database already
            ' existed or because the install is cloud hosted. The folder is then read from the
            ' server instead.
            If Trim(lblDBPath.Text) = "" Then
                ' The reader from the existence check must be closed before another command can
                ' run on the same connection.
                If rdrData IsNot Nothing Then rdrData.Close()
                ' Con is still Nothing when the cloud-hosted case skipped the block that opens it.
                If Con Is Nothing Then
                    Con = New SqlConnection(strConstring + " Initial Catalog = master ; timeout=0 ")
                    Con.Open()
                End If
                Cmd = Nothing
                ' sys.master_files.name holds logical file names, so this finds the file whose
                ' logical name equals CloudDatabaseName.
                strQry = "SELECT  physical_name AS current_file_location FROM sys.master_files Where name=@DatabaseName"
                Cmd = New SqlCommand(strQry, Con)
                ' If() passes an empty string in place of Nothing for the parameter value.
                Cmd.Parameters.AddWithValue("@DatabaseName", If(CloudDatabaseName, ""))
                lblDBPath.Text = IIf(IsDBNull(Cmd.ExecuteScalar), "", Cmd.ExecuteScalar)
                ' Cuts the path back to its folder, keeping the trailing backslash. For example,
                ' D:\SQL\Data\x.mdf becomes D:\SQL\Data\.
                lblDBPath.Text = Mid(lblDBPath.Text, 1, InStrRev(lblDBPath.Text, "\"))
            End If


            AddUpdateApplicationSetting("IsCloudHosted", IIf(IsCloudHosted, 1, 0))
            AddUpdateApplicationSetting("CloudDatabaseName", CloudDatabaseName)

            AddUpdateApplicationSetting("SQLServerType", intSQLServerType.ToString)
            AddUpdateApplicationSetting("SQlServerName", Trim(strSQLServerName))
            AddUpdateApplicationSetting("AuthenticationMode", intAuthenticationMode.ToString)
            AddUpdateApplicationSetting("UserName", Trim(strUserID))
            AddUpdateApplicationSetting("Password", Trim(strPassword))
            AddUpdateApplicationSetting("SQLConnectionString", Trim(strRegConnectionString))
            AddUpdateApplicationSetting("ServerPCName", Trim(txtSiteKeyServerPCName.Text))
            AddUpdateApplicationSetting("InstallationType", intInstallationType.ToString)
            AddUpdateApplicationSetting("TPXBRLDBPathServer", lblDBPath.Text)
            ' The client path is the UNC share prefix plus the local path. For example, PC1 with
            ' D:\SQL\Data\ gives \\PC1\D:\SQL\Data\.
            AddUpdateApplicationSetting("TPXBRLDBPathClient", "\\" & My.Computer.Name & "\" & lblDBPath.Text)
            ' Closing the form does not end this method. Execution continues into the block below,
            ' which writes several of the same keys again.
            Me.Close()
        End If

        ' This runs for every install type and repeats the save against whatever server the
        ' connection string names.
        If Trim(txtConnectionString.Text) <> "" Then
            If Not IsCloudHosted Then
                strConstring = txtConnectionString.Text
                strConstring = strConstring + " Initial Catalog = master ; timeout=0 "
                Con = New SqlConnection(strConstring)
                Con.Open()
                strQry = "Select name from master..sysdatabases Where name='GalreRen XBRL 2012'"
                Cmd = New SqlCommand(strQry, Con)
                Cmd.CommandTimeout = 0
                rdrData = Cmd.ExecuteReader
                If rdrData.HasRows Then
                    rdrData.Close()
                    strQry = "SELECT  physical_name AS current_file_location FROM sys.master_files Where name='GalreRen XBRL 2012'"
                    Cmd = New SqlCommand(strQry, Con)
                    Dim strDBPath As String

                    ' ExecuteScalar runs twice: once for the DBNull test and once for the value.
                    strDBPath = IIf(IsDBNull(Cmd.ExecuteScalar), "", Cmd.ExecuteScalar)
                    ' Removes the last 22 characters, the length of the fixed data-file name
                    ' including ".mdf", leaving the folder and its trailing backslash. A shorter
                    ' path would make Mid fail and send control to L1.
                    strDBPath = Mid(strDBPath, 1, strDBPath.Length - 22)
                    strConstring = txtConnectionString.Text
                    strRegConnectionString = strConstring & " Initial Catalog =GalreRen XBRL 2012 ; timeOut= 0 "

                    AddUpdateApplicationSetting("SQlServerName", Trim(strSQLServerName))
                    AddUpdateApplicationSetting("AuthenticationMode", intAuthenticationMode.ToString)
                    AddUpdateApplicationSetting("UserName", Trim(strUserID))
                    AddUpdateApplicationSetting("Password", Trim(strPassword))
                    AddUpdateApplicationSetting("SQLConnectionString", Trim(strRegConnectionString))
                    AddUpdateApplicationSetting("ServerPCName", Trim(txtSiteKeyServerPCName.Text))
                    AddUpdateApplicationSetting("InstallationType", intInstallationType.ToString)
                    If Trim(strDBPath) <> "" Then
                        AddUpdateApplicationSetting("TPXBRLDBPathServer", strDBPath)
                        ' The client path uses only the host part of the server name. For example,
                        ' "SRV\SQLEXPRESS" gives "\\SRV\" followed by the folder.
                        AddUpdateApplicationSetting("TPXBRLDBPathClient", "\\" & Split(txtServername.Text, "\")(0) & "\" & strDBPath)
                    End If
                    rdrData.Close()
                End If
                rdrData.Close()
            End If
            strConstring = txtConnectionString.Text
            ' The final saved connection string always names CloudDatabaseName as the catalog.
            strRegConnectionString = strConstring & " Initial Catalog =" & CloudDatabaseName & " ; timeout = 0 "
            AddUpdateApplicationSetting("IsCloudHosted", IIf(IsCloudHosted, 1, 0))
            AddUpdateApplicationSetting("CloudDatabaseName", CloudDatabaseName)
            AddUpdateApplicationSetting("SQlServerName", Trim(strSQLServerName))
            AddUpdateApplicationSetting("AuthenticationMode", intAuthenticationMode.ToString)
            AddUpdateApplicationSetting("UserName", Trim(strUserID))
            AddUpdateApplicationSetting("Password", Trim(strPassword))
            AddUpdateApplicationSetting("SQLConnectionString", Trim(strRegConnectionString))
            AddUpdateApplicationSetting("ServerPCName", Trim(txtSiteKeyServerPCName.Text))
            AddUpdateApplicationSetting("InstallationType", intInstallationType.ToString)

        End If
        Me.Close()
L0:
        ' Every exit through L0, including after an error, restores the normal cursor. The early
        ' Exit Sub validation returns above skip this.
        Me.Cursor = Cursors.Default
        Exit Sub
L1:
        ' The error is logged under this handler's name, and Resume L0 then resets the cursor.
        LogError(Err.Description, "btnOk_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' The SQL server runs on this PC when the host part of its name (before "\" or ",") is this
    ''' PC's name or one of the names for the local machine.
    ''' </summary>
    Private Function IsThisPC(ByVal strServer As String) As Boolean
        ' Cuts at the first "\" and then at the first ",", and upper-cases the result. For
        ' example, "localhost,1433" gives "LOCALHOST", and "(local)\SQLEXPRESS" gives "(LOCAL)".
        Dim strHost As String = UCase(Trim(Split(Split(strServer, "\")(0), ",")(0)))
        Return strHost = UCase(My.Computer.Name) Or strHost = "127.0.0.1" Or strHost = "LOCALHOST" Or strHost = "(LOCAL)" Or strHost = "."
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub txtServername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtServername.TextChanged
        ' Every edit after loading rebuilds the connection string from the current fields. The two
        ' handlers below work the same way.
        If blnFormloading = True Then
            GoTo l0
        End If
        MakeConnectionString()
l0:
    End Sub

    Private Sub txtuserId_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtuserId.TextChanged
        If blnFormloading = True Then
            GoTo l0
        End If
        MakeConnectionString()
l0:
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged
        If blnFormloading = True Then
            GoTo l0
        End If
        MakeConnectionString()
l0:
    End Sub

    Private Sub chkCloudHosted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCloudHosted.CheckedChanged
        ' The shared flag changes immediately, even before OK is pressed, and btnOk_Click reads it
        ' for its cloud-hosted branches.
        IsCloudHosted = chkCloudHosted.Checked
    End Sub

    Private Sub txtDBName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDBName.TextChanged
        ' Every keystroke updates the shared name, which btnOk_Click uses as the saved catalog and
        ' in the file lookup.
        CloudDatabaseName = txtDBName.Text
    End Sub
End Class
