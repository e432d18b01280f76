' Runs the startup sequence of the main MDI window and holds its menu handlers. On load it reads
' key/value settings from an XML file into the shared DRALETIX dataset, forces a dd/MM/yyyy
' culture, opens the shared SQL connection and reads the server date. It then applies database
' changes and the license check, and shows the login and, for a demo license, the registration
' dialog. The window title and the company index label are built from the license type before
' CheckUpdate queries a web service and bgUpdate starts. Each menu click shows the matching
' statement or note form and brings it to the front.
Option Explicit On
Imports PrideTor
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.XML
Imports System.Globalization
Imports Newtonsoft.Json
Imports System.Net
Imports System.Threading
Imports System.IO

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

#Region "Form Events"
    Private Sub frmMainForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Runs on every close request, including the user closing the window; it never sets e.Cancel,
    ''' so the close always goes ahead.
    ''' </summary>
    Private Sub frmMainForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' This is skipped when DRALETIX.blnExitButton is True.
        If DRALETIX.blnExitButton = False Then
            Call DRALETIX.deleteFormStatus("ALL")
        End If
    End Sub

    Private Sub frmMainForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F12 Then
            frmAbout.ShowDialog()
            ' ShowDialog blocks until the about box is closed, so this line runs only after the
            ' dialog has been dismissed.
            frmAbout.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' On Error sends any runtime error to ErrLabel. An error whose description starts with
    ''' "Timeout" resumes at L0, repeating the settings and connection steps. Any other error is
    ''' logged, and execution resumes at L2, which skips the login, licensing and title steps.
    ''' </summary>
    Private Sub frmMainForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrLabel:
        Dim strIsCloudHosted As String
        Dim currentColor As Color
        Dim strLicensePeriod As String
        Dim strCostAccountingSQLCheck As String
        ' The form stays hidden while settings are read and the modal login and registration
        ' dialogs run.
        Me.Visible = False
L30:
        ' Reading frmCompanyIndex through its default instance creates that form if it does not
        ' exist yet.
        Me.MenuStrip1.BackgroundImage = frmCompanyIndex.Button1.BackgroundImage
        ' These RGB defaults stay in force when the settings have no Red, Green or Blue row.
        DRALETIX.intRed = 235
        DRALETIX.intGreen = 228
        DRALETIX.intBlue = 255
        ' Starts as demo; the title selection below reads whatever value the license check and
        ' login leave here.
        DRALETIX.LicenseType = DRALETIX.License_Type.DEMO_ACTIVE

        ' The MdiClient is the area that hosts child windows; it keeps its own workspace colour
        ' unless set to match the form.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is MdiClient Then
                ctl.BackColor = Me.BackColor
            End If
        Next

        Me.WindowState = FormWindowState.Maximized
        DRALETIX.MaxWidth = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size.Width
        ' Height keeps 90% of the working area, e.g. a 1040 px working area gives 1040 - 104 =
        ' 936; the width is used in full.
        DRALETIX.MaxHeight = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size.Height - (System.Windows.Forms.Screen.PrimaryScreen.WorkingArea.Size.Height * 0.1)
        ' Lookup order is the 2025 settings file, then the older file copied to the 2025 name so
        ' later starts take the first branch, then fresh settings. Dir returns "" when a file is
        ' missing.
        If Dir(Application.StartupPath & "\ApplicationSetting2025.xml", FileAttribute.Normal) <> "" Then
            Dim ApplicationSettingXml As String
            Dim CreatedApplicationSettingXml As String
            ApplicationSettingXml = Application.StartupPath & "\ApplicationSetting2025.xml"
            DRALETIX.dsApplicationSetting.ReadXml(ApplicationSettingXml)
        ElseIf Dir(Application.StartupPath & "\ApplicationSetting12.xml", FileAttribute.Normal) <> "" Then
            Dim ApplicationSettingXml As String
            Dim CreatedApplicationSettingXml As String
            ApplicationSettingXml = Application.StartupPath & "\ApplicationSetting12.xml"
            CreatedApplicationSettingXml = Application.StartupPath & "\ApplicationSetting2025.xml"
            ' File.Copy is called without overwrite; the target is absent here, because otherwise
            ' the first branch would have run.
            System.IO.File.Copy(ApplicationSettingXml, CreatedApplicationSettingXml)
            DRALETIX.dsApplicationSetting.ReadXml(CreatedApplicationSettingXml)
        Else
            ' The lookups below index Tables(0) directly, so they rely on this call having filled
            ' dsApplicationSetting.
            Call DRALETIX.CreateApplicationSetting()
        End If
        ' Settings are rows of KeyName/KeyValue; Select returns the matching rows and the first is
        ' used. Val turns text into a number and yields 0 for non-numeric text, e.g. "235" gives
        ' 235 and "abc" gives 0.
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Red'").Length > 0 Then
            DRALETIX.intRed = Val(DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Red'")(0).Item("KeyValue"))
        End If
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Green'").Length > 0 Then
            DRALETIX.intGreen = Val(DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Green'")(0).Item("KeyValue"))
        End If
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Blue'").Length > 0 Then
            DRALETIX.intBlue = Val(DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Blue'")(0).Item("KeyValue"))
        End If
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'").Length > 0 Then
            DRALETIX.strRegConnectionString = DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='SQLConnectionString'")(0).Item("KeyValue")
        End If
        ' After the settings dialog closes, startup continues with whatever strRegConnectionString
        ' then holds; the settings table is not read again here.
        If Trim(DRALETIX.strRegConnectionString) = "" Then
            frmApplicationSetting.ShowDialog()
            frmApplicationSetting.BringToFront()
        End If
        ' A culture built from a name is writable, unlike CurrentCulture itself, which is why a
        ' copy is made before changing the date pattern.
        Dim cult As New System.Globalization.CultureInfo(System.Globalization.CultureInfo.CurrentCulture.Name)
        cult.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        Thread.CurrentThread.CurrentCulture = cult
L0:

        ' L0 is the resume point for timeouts, so everything from here down runs again on a retry.
        strIsCloudHosted = ""
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='IsCloudHosted'").Length > 0 Then
            strIsCloudHosted = DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='IsCloudHosted'")(0).Item("KeyValue")
        End If
        ' Only the exact text "1" enables cloud hosting; nothing in this method sets the flag back
        ' to False.
        If strIsCloudHosted = "1" Then
            DRALETIX.IsCloudHosted = True
        End If
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='CloudDatabaseName'").Length > 0 Then
            DRALETIX.CloudDatabaseName = DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='CloudDatabaseName'")(0).Item("KeyValue")
        End If
        ' Missing server, installation type, authentication mode and user name fall back to "" or
        ' 0.
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'").Length > 0 Then
            DRALETIX.strSQLServerName = DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='SQlServerName'")(0).Item("KeyValue")
        Else
            DRALETIX.strSQLServerName = ""
        End If
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'").Length > 0 Then
            DRALETIX.intInstallationType = Val(DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='InstallationType'")(0).Item("KeyValue"))
        Else
            DRALETIX.intInstallationType = 0
        End If
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'").Length > 0 Then
            DRALETIX.intAuthenticationMode = Val(DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='AuthenticationMode'")(0).Item("KeyValue"))
        Else
            DRALETIX.intAuthenticationMode = 0
        End If
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='UserName'").Length > 0 Then
            DRALETIX.strUserID = DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='UserName'")(0).Item("KeyValue")
        Else
            DRALETIX.strUserID = ""
        End If
        ' Password has no else branch, so a missing row leaves the previous value unchanged.
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Password'").Length > 0 Then
            DRALETIX.strPassword = DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='Password'")(0).Item("KeyValue")
        End If
        cult.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        ' The "/" in a pattern is a placeholder for DateSeparator; in a culture whose separator is
        ' ".", 5 March 2025 would print as 05.03.2025 without this line, and as 05/03/2025 with
        ' it.
        cult.DateTimeFormat.DateSeparator = "/"
        Thread.CurrentThread.CurrentCulture = cult
        DRALETIX.strSqlConnection = DRALETIX.strRegConnectionString
        ' The shared connection is opened here and left open after Load; a timeout while opening
        ' sends control back to L0.
        DRALETIX.cnDraleTix = New System.Data.SqlClient.SqlConnection(DRALETIX.strSqlConnection)
        DRALETIX.cnDraleTix.Open()
        DRALETIX.StrSql = "Select GetDate() "
        DRALETIX.sqlCmdDRALETIX = New System.Data.SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' dtCurrentDate comes from the SQL server clock through GetDate(), not from the local PC.
        dtCurrentDate = CType(DRALETIX.sqlCmdDRALETIX.ExecuteScalar, Date)

        Dim strServerPCName As String
        If DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            strServerPCName = DRALETIX.dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0).Item("KeyValue")
        Else
            ' Without a ServerPCName setting, the local computer name is used in upper case.
            strServerPCName = UCase(System.Windows.Forms.SystemInformation.ComputerName)
        End If

        ' When cloud hosted, the stored or local name is ignored and My.Computer.Name is used as
        ' returned, without upper-casing.
        If DRALETIX.IsCloudHosted = True Then
            DRALETIX.strServerPCName = My.Computer.Name
        Else
            DRALETIX.strServerPCName = strServerPCName
        End If

        ' Runs after the shared connection is open and before the license check and login.
        Call DBChanges.UpdateDBChanges()
        Dim l As LicenseTool = New LicenseTool()
        ' The license check is keyed by the server PC name chosen above and the fixed year text
        ' "2025-2026".
        Call l.CheckLicenseFromDB(DRALETIX.strServerPCName, "2025-2026")
        DRALETIX.blnCostAuditOnly = False
        If strCostAccountingSQLCheck = "1111111111" Then
            DRALETIX.blnCostAuditOnly = True
        End If

        ' The login is modal, so the rest of Load waits until the user leaves it.
        frmLogin.DefInstance.ShowDialog()
        frmLogin.Close()

        Me.UserManagementToolStripMenuItem.Visible = True


        ' Registration is offered only if the license type is still demo after the check and
        ' login.
        If DRALETIX.LicenseType = DRALETIX.License_Type.DEMO_ACTIVE Then
            frmRegistration.DefInstance.ShowDialog()
        End If

        ' The TPCRN is appended in brackets when present, e.g. user "U01" with TPCRN "T22" shows
        ' "User ID: U01[T22]".
        If Not String.IsNullOrEmpty(DRALETIX.LicenseTPCRN) Then
            frmCompanyIndex.lblUserID.Text = "User ID: " & DRALETIX.LicenseUserId & "[" & DRALETIX.LicenseTPCRN & "]"
        Else
            frmCompanyIndex.lblUserID.Text = "User ID: " & DRALETIX.LicenseUserId
        End If


        ' Every licensed case appends LicenseFY to the title and shows the user label. The
        ' cost-audit flag switches to the cost-and-compliance edition name. Demo and any unlisted
        ' value hide the label.
        Select Case DRALETIX.LicenseType
            Case DRALETIX.License_Type.DEMO_ACTIVE
                Me.Text = "GalreRen XBRL Standard" & " Version " & Application.ProductVersion.ToString & " [ Demo Active ]"
                frmCompanyIndex.lblUserID.Visible = False
            Case DRALETIX.License_Type.LIC_GOLD
                If DRALETIX.blnCostAuditOnly = True Then
                    Me.Text = "GalreRen XBRL Gold Cost and Compliance" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                Else
                    Me.Text = "GalreRen XBRL Gold" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                End If

                frmCompanyIndex.lblUserID.Visible = True
            Case DRALETIX.License_Type.LIC_GOLDMultiuser
                If DRALETIX.blnCostAuditOnly = True Then
                    Me.Text = "GalreRen XBRL Gold Cost and Compliance(Multiuser)" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                Else
                    Me.Text = "GalreRen XBRL Gold (Multiuser)" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                End If

                frmCompanyIndex.lblUserID.Visible = True
            Case DRALETIX.License_Type.LIC_PLATINUM
                If DRALETIX.blnCostAuditOnly = True Then
                    Me.Text = "GalreRen XBRL Platinum Cost and Compliance" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                Else
                    Me.Text = "GalreRen XBRL Platinum" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                End If

                frmCompanyIndex.lblUserID.Visible = True
            Case DRALETIX.License_Type.LIC_PLATINUMMultiuser
                If DRALETIX.blnCostAuditOnly = True Then
                    Me.Text = "GalreRen XBRL Platinum Cost and Compliance (Multiuser)" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                Else
                    Me.Text = "GalreRen XBRL Platinum (Multiuser)" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                End If
                frmCompanyIndex.lblUserID.Visible = True
            Case DRALETIX.License_Type.LIC_STANDARD
                If DRALETIX.blnCostAuditOnly = True Then
                    Me.Text = "GalreRen XBRL Standard Cost and Compliance" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                Else
                    Me.Text = "GalreRen XBRL Standard" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                End If

                frmCompanyIndex.lblUserID.Visible = True
            Case DRALETIX.License_Type.LIC_STANDARDMultiuser
                If DRALETIX.blnCostAuditOnly = True Then
                    Me.Text = "GalreRen XBRL Standard Cost and Compliance (Multiuser)" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                Else
                    Me.Text = "GalreRen XBRL Standard (Multiuser)" & " Version " & Application.ProductVersion.ToString & " [ License Upto F.Y. " & DRALETIX.LicenseFY & " ]"
                End If

                frmCompanyIndex.lblUserID.Visible = True
                ' Only this case replaces the label text set above with the TPCRN alone.
                frmCompanyIndex.lblUserID.Text = "TPCRN : " & DRALETIX.LicenseTPCRN
            Case Else
                Me.Text = "GalreRen XBRL Standard" & " Version " & Application.ProductVersion.ToString & " [ Demo Version ]"
                frmCompanyIndex.lblUserID.Visible = False
        End Select

        ' The panel is sized to the company index form before the form is shown.
        frmCompanyIndex.pnlMain.Size = frmCompanyIndex.Size
        frmCompanyIndex.Show()
        frmCompanyIndex.BringToFront()

        ' This runs synchronously on the UI thread after login, so the block-list check can see
        ' the signed-in licence user. The window waits until the web request finishes or fails.
        ' Any failure leaves blnUpdateDRALETIX and blnDisplayMassage False.
        Call CheckUpdate()

        ' The worker starts only after CheckUpdate has set the update flags. RunWorkerAsync throws
        ' if the worker is already busy, and that error goes to ErrLabel.
        bgUpdate.RunWorkerAsync()
L1:

L2:
        ' Both the normal path and the logged-error path clear the shared SQL text and command
        ' here; the connection itself stays open.
        DRALETIX.StrSql = Nothing
        DRALETIX.sqlCmdDRALETIX = Nothing
        Exit Sub
ErrLabel:
        ' A timeout retry has no counter, so each timeout returns to L0 again.
        If Err.Description.Substring(0, 7) = "Timeout" Then
            Resume L0
        End If
        ' Errors other than timeouts are logged with the load routine's tag, and startup then
        ' jumps to L2.
        Call Errors.LogError(Err.Description, "frmGalreRenMainForm_Load")
        Resume L2
    End Sub
#End Region

#Region "Function"

    ''' <summary>
    ''' Fetches a JSON envelope from the update service. When Status_cd is "1", Data holds a second
    ''' JSON string with version, link and update details. The online version is compared with the
    ''' running one to start an automatic update and build a notice, and the popup, notification and
    ''' block-list values are stored on DRALETIX.
    ''' </summary>
    Private Sub CheckUpdate()
        blnDisplayMassage = False
        DRALETIX.blnUpdateDRALETIX = False
        Dim Major As String
        Dim Minor As String
        Dim Revision As String
        Dim ProductVerion As Object

        Dim strMassage As String = ""
        Dim response As APIResp
        Try
            Dim apiResponse As String = ""
            Using client As New System.Net.WebClient
                ' TLS 1.2. The setting applies to the whole process, not only to this client.
                System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
                Using reader As New StreamReader(client.OpenRead("https://updates.example/api/productversion?productname=GalreRen%20XBRL%20Commercial%20and%20Industrial%20MCA%20filing%20(F.Y.2025-2026)&type=Update"))
                    apiResponse = reader.ReadToEnd()
                End Using
            End Using
            Dim objProductDetails As DownloadProductLink = Nothing
            Dim objUpdateDetsils As UpdateDetsils = Nothing
            response = JsonConvert.DeserializeObject(Of APIResp)(apiResponse)
            If response.Status_cd = "1" Then
                objProductDetails = JsonConvert.DeserializeObject(Of DownloadProductLink)(response.Data)
                ProductVerion = Split(objProductDetails.Version, ".")
                DRALETIX.strUpdateLink = objProductDetails.ProductLink
                Major = ProductVerion(0)
                DRALETIX.strMajor = Major
                Minor = ProductVerion(1)
                DRALETIX.strMinor = Minor
                Revision = CStr(Val(ProductVerion(2)))
                DRALETIX.strRevision = Revision
                strOnlineVersion = Major & "." & Minor & "." & "0" & "." & Revision
                Dim strVersion() As String = Application.ProductVersion.Split(".")
                If Val(DRALETIX.strMajor) > Val(strVersion(0)) Or (Val(DRALETIX.strMajor) = Val(strVersion(0)) And Val(DRALETIX.strMinor) > Val(strVersion(1))) Or (Val(DRALETIX.strMajor) = Val(strVersion(0)) And Val(DRALETIX.strMinor) = Val(strVersion(1)) And Val(DRALETIX.strRevision) > Val(strVersion(3))) Then
                    DRALETIX.strRevision = DRALETIX.strMajor & "." & DRALETIX.strMinor & "." & "0" & "." & DRALETIX.strRevision
                    clsAutoUpdate.CheckUpdateXBRL(DRALETIX.strRevision)
                End If
                If Not String.IsNullOrEmpty(objProductDetails.UpdateDetails) Then
                    objUpdateDetsils = JsonConvert.DeserializeObject(Of UpdateDetsils)(objProductDetails.UpdateDetails)
                    ' Same test as above, but using the local Revision variable, because
                    ' strRevision may by now hold the full version text.
                    If Val(DRALETIX.strMajor) > Val(strVersion(0)) Or (Val(DRALETIX.strMajor) = Val(strVersion(0)) And Val(DRALETIX.strMinor) > Val(strVersion(1))) Or (Val(DRALETIX.strMajor) = Val(strVersion(0)) And Val(DRALETIX.strMinor) = Val(strVersion(1)) And Val(Revision) > Val(strVersion(3))) Then
                        ' The message wording compares with the executing assembly version. A
                        ' higher major gives the renewal text, e.g. assembly 3.x and online 4.0.1.
                        ' A higher minor or revision, with the higher parts not lower, gives the
                        ' update text.
                        If Val(Major) > Val(System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.Major.ToString) Then
                            blnDisplayMassage = True
                            strMassage = "Renewal of GalreRen XBRL for FY 2025-2026 version , " & Major & "." & Minor & "." & Trim(Revision) & " is available on website."
                        ElseIf Val(Minor) > Val(System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.Minor.ToString) And Val(Major) >= Val(System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.Major.ToString) Then
                            blnDisplayMassage = True
                            strMassage = "Updated Version of GalreRen XBRL, " & Major & "." & Minor & "." & Trim(Revision) & " is available on website."
                        ElseIf Val(Trim(Revision)) > Val(System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.Revision.ToString) And Val(Minor) >= Val(System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.Minor.ToString) And Val(Major) >= Val(System.Reflection.Assembly.GetExecutingAssembly.GetName().Version.Major.ToString) Then
                            blnDisplayMassage = True
                            strMassage = "Updated Version of GalreRen XBRL, " & Major & "." & Minor & "." & Trim(Revision) & " is available on website."
                        End If
                    End If
                    ' The popup text and link are stored whenever update details exist, whether or
                    ' not the online version is newer.
                    DRALETIX.PopupMsg = objUpdateDetsils.PopupMsg
                    DRALETIX.PopupLink = objUpdateDetsils.PopupLink
                    ' ChangesInVersion is appended directly after the update line, while
                    ' NotificationMsg goes on a new line and turns the notice on even when no
                    ' newer version exists.
                    strMassageToDisplay = strMassage
                    If Not String.IsNullOrEmpty(objUpdateDetsils.ChangesInVersion) Then
                        strMassageToDisplay = strMassageToDisplay & objUpdateDetsils.ChangesInVersion
                    End If
                    If Not String.IsNullOrEmpty(objUpdateDetsils.NotificationMsg) Then
                        blnDisplayMassage = True
                        strMassageToDisplay = strMassageToDisplay & vbNewLine & objUpdateDetsils.NotificationMsg
                    End If
                    If Not String.IsNullOrEmpty(objUpdateDetsils.NotificationLink) Then
                        strNotificationLink = objUpdateDetsils.NotificationLink
                    End If
                    ' The block list is matched as plain text: the flag is set when the user ID
                    ' appears anywhere in the list string, and it is never cleared here.
                    DRALETIX.strBlockLicenseUserIDs = objUpdateDetsils.BlockLicense
                    If Not String.IsNullOrEmpty(DRALETIX.strBlockLicenseUserIDs) And Not String.IsNullOrEmpty(DRALETIX.LicenseUserId) Then
                        If DRALETIX.strBlockLicenseUserIDs.Contains(DRALETIX.LicenseUserId) Then
                            DRALETIX.IsLicenseBlocked = True
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' Each menu handler shows its form's default instance, creating it on first use, and
    ''' BringToFront raises it when it is already open.
    ''' </summary>
    Private Sub mnuBalanceSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBalanceSheet.Click
        frmBalanceSheet.Show()
        frmBalanceSheet.BringToFront()
    End Sub

    Private Sub mnuCashFlowDirect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCashFlowDirect.Click
        frmStmtOfCashFlowDirectMethod.Show()
        frmStmtOfCashFlowDirectMethod.BringToFront()
    End Sub

    Private Sub mnuCashFlowIndirect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCashFlowIndirect.Click
        frmCashFlowStatementIndirectMethod.Show()
        frmCashFlowStatementIndirectMethod.BringToFront()
    End Sub

    Private Sub mnuShareCapital_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShareCapital.Click
        frmShareCapital.Show()
        frmShareCapital.BringToFront()
    End Sub
    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached elsewhere with AddHandler; it opens the
    ''' same form as mnuReserveAndSurplus.
    ''' </summary>
    Private Sub ScheduleReservesAndSurplusSummaryToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmNotesReservesAndSurplus.Show()
        frmNotesReservesAndSurplus.BringToFront()
        Exit Sub
    End Sub
    Private Sub mnuReserveAndSurplus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReserveAndSurplus.Click
        frmNotesReservesAndSurplus.Show()
        frmNotesReservesAndSurplus.BringToFront()
    End Sub

    Private Sub mnuNotesSubsidiaryInformation_Click(ByVal sender As Object, _
                  ByVal e As System.EventArgs) Handles mnuNotesSubsidiaryInformation.Click
        frmNoteSubsidiaryInformation.Show()
        frmNoteSubsidiaryInformation.BringToFront()
    End Sub

    ''' <summary>
    ''' This handler and the two after it also lack a Handles clause and run only when attached with
    ''' AddHandler.
    ''' </summary>
    Private Sub DisclosuresAuditorsReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmDisclosuresAuditorsReport.Show()
        FrmDisclosuresAuditorsReport.BringToFront()
    End Sub

    Private Sub DisclosuresDirectorsReportToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        FrmDisclosuresDirectorsReport.Show()
        FrmDisclosuresDirectorsReport.BringToFront()
    End Sub

    Private Sub NotesRelatedPartiesToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        frmNoteRelatedParties.Show()
        frmNoteRelatedParties.BringToFront()
    End Sub
End Class
