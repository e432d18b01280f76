Imports CIGetMAC
Imports PrideTor.PrideTorr
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Net
''' <summary>
''' Manages the licence authorization window: it finds the site-key server PC, gets that machine's
''' site key, and shows or checks it against the licence stored in the LicenseDetails and
''' LicenseProducts tables over the shared connection cnDraleTix. Load opens the connection if
''' needed and adds the optional status columns. Editing the server name starts timSearchPC, whose
''' tick fetches the site key that butActivate_Click needs before it opens the import dialog.
''' CheckLicense first calls ImportLicFile so a pending licence file is stored, then reads the
''' stored licence and sets the shared globals LicenseType, LicenseFY, blnProfileUpdated and
''' blnLicenseBlocked. All state passes through module-level globals shared with other forms.
''' </summary>
Public Class frmRegistration
    Private Shared m_FormDefInstance As frmRegistration
    Private Shared m_InitializingDefInstance As Boolean
    Dim KeyState As Byte
    Dim strKeys As String = New String(" "c, 256)
    Const VK_CAPITAL = &H14 'Define the CapsLock key constant value, for later use
    Dim strDateFromReg As String
    Dim dtInstallDate As Date
    Dim intDaysUsed As Integer
    Dim strTemp1 As String, strTemp2 As String
    ''' <summary>
    ''' Adds the ProfileUpdated and LBStatus columns. On Error Resume Next makes a failing ALTER,
    ''' such as for a column that already exists, fall through to the next one, so calling this on
    ''' every load is harmless. It runs on cnDraleTix and must come after the connection is opened.
    ''' </summary>
    Private Sub UpdateLicenseTable()
        On Error Resume Next
        Dim SqlCmd As SqlClient.SqlCommand
        Dim strAlterSql As String
        strAlterSql = "Alter Table LicenseDetails Add ProfileUpdated tinyint null"
        SqlCmd = New SqlClient.SqlCommand(strAlterSql, cnDraleTix)
        SqlCmd.ExecuteNonQuery()
        SqlCmd = Nothing
        strAlterSql = "Alter Table LicenseDetails Add LBStatus tinyint null"
        SqlCmd = New SqlClient.SqlCommand(strAlterSql, cnDraleTix)
        SqlCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Lazily creates one shared form instance and creates a new one if the old one was disposed,
    ''' so callers can reopen the form after it closes.
    ''' </summary>
    Public Shared Property DefInstance() As frmRegistration
        Get
            If m_FormDefInstance Is Nothing OrElse m_FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_FormDefInstance = New frmRegistration()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_FormDefInstance
        End Get
        Set(ByVal Value As frmRegistration)
            m_FormDefInstance = Value
        End Set
    End Property

    ''' <summary>
    ''' Opens cnDraleTix when it is closed or broken, shows the stored site key, and picks the
    ''' server PC name. The ServerPCName setting is used first, then the upper-cased local computer
    ''' name, then strComputerName if the result is blank or one space. UpdateLicenseTable runs last
    ''' so the optional columns exist before CheckLicense reads them.
    ''' </summary>
    Private Sub frmRegistration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Me.Text = "GalreRen XBRL F.Y. 2025-2026 - Authorization"
        Dim dtLicense As System.Data.DataTable, dsLicense As New DataSet
        dtLicense = New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        strStoredSiteKey = ""
        StrSql = "Select * from LicenseDetails"
        Dim SqlAdp As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        SqlAdp.Fill(dsLicense, "LicenseDetails")
        dtLicense = dsLicense.Tables("LicenseDetails")
        If dtLicense.Rows.Count > 0 Then
            ' A NULL SiteKey gives "Not Available" rather than an empty string, so later
            ' empty-string checks do not treat it as missing.
            strStoredSiteKey = If(IsDBNull(dtLicense.Rows(0)("SiteKey")), "Not Available", DecryptString(dtLicense.Rows(0)("SiteKey")))
        End If

        Dim strServerPCName As String
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            strServerPCName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
        Else
            strServerPCName = UCase(SystemInformation.ComputerName)
        End If
        txtSiteKeyServerPCName.Text = strServerPCName
        If txtSiteKeyServerPCName.Text = "" Or txtSiteKeyServerPCName.Text = " " Then
            txtSiteKeyServerPCName.Text = strComputerName
        End If

        UpdateLicenseTable()
        Me.BringToFront()
    End Sub

    ''' <summary>
    ''' Any key press hides the main form's panel. Escape also closes this window through the same
    ''' path as the demo button.
    ''' </summary>
    Private Sub frmRegistration_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        frmMainForm.pnlMain.Visible = False
        Select Case e.KeyCode
            Case Keys.Escape
                butdemo_Click(sender, New System.EventArgs)
        End Select
    End Sub

    Private Sub butdemo_Click(sender As System.Object, ByVal e As System.EventArgs) Handles butDEMO.Click
        Me.Close()
    End Sub


    Private Sub txtSiteKey_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiteKey.GotFocus
        txtSiteKey.SelectAll()
    End Sub

    Private Sub txtSerialNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiteKeyServerPCName.GotFocus
        txtSiteKey.SelectAll()
    End Sub

    Private Sub txtSerialNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiteKeyServerPCName.Leave
        ' Rebuilds the 256-character strKeys with KeyState's decimal text after its first 20
        ' characters (VK_CAPITAL is &H14 = 20) and then everything after character 21. For
        ' KeyState 0, character 21 becomes "0" and the length stays 256. A two- or three-digit
        ' value lengthens the string.
        strKeys = Strings.Left(strKeys, VK_CAPITAL) & KeyState & Strings.Right(strKeys, Len(strKeys) - (VK_CAPITAL + 1))
    End Sub

    Private Sub lnklabSalesEmail_LinkClicked(sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' Hands the link's LinkData to the shell, which opens it with whatever program is
        ' registered for it.
        System.Diagnostics.Process.Start(e.Link.LinkData)
    End Sub

    ''' <summary>
    ''' Reads License\TPLicense.tpl as fixed-width encrypted fields and stores them. The text stream
    ''' is opened with mode 1 (read) and format -1 (Unicode). A first character that decrypts to "1"
    ''' means the file was already consumed. The second character is the next flag, then a
    ''' 10-character activation cycle number (ACN). The licence fields follow at widths 10, 25, 70
    ''' and 22, then 45 skipped characters, a 5-character product count, and 50+16+1 characters per
    ''' product. The reads must keep this order because each read moves the stream position.
    ''' </summary>
    Public Sub ImportLicFile()
        'Checking for renewed licence
        On Error GoTo Err_Handler
        Dim dtLicense As System.Data.DataTable, dsLicense As New DataSet
        dtLicense = New DataTable

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Dim drnewrow As DataRow
        Dim fso, getlic, strRead As Object
        Dim strFileName As String, strFilePath As String
        Dim lngGalreRenCRN As Long, lngFileGalreRenCRN As Long, strADACN As String
        Dim sdadaprod As SqlClient.SqlDataAdapter
        Dim dsaddnlproduct As DataSet
        Dim dtaddnlproduct As DataTable
        Dim intProductCount As Int16 = 0
        Dim drNewLicProdRow As DataRow
        Dim IntArrCnt As Short

        strFilePath = Application.StartupPath & "\License\TPLicense.tpl"
        If Dir(strFilePath) = "" Then
            Exit Sub
        End If
        fso = CreateObject("Scripting.FileSystemObject")
        getlic = fso.GetFile(strFilePath)
        strRead = getlic.OpenAsTextStream(1, -1)
        If DecryptString(strRead.read(1)) = "1" Then
            strRead.Close()
            Exit Sub
        End If
        strFileName = DecryptString(strRead.read(1))


        strADACN = strRead.read(10)
        lngFileGalreRenCRN = Val(Trim(DecryptString(strADACN)))

        If strFileName = "1" Then
            strRead.Close()
            Exit Sub
        End If

        StrSql = "Select * From LicenseDetails"
        sdadaprod = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        sdadaprod.Fill(dsLicense, "LicenseDetails")
        dtLicense = dsLicense.Tables("LicenseDetails")
        If dtLicense.Rows.Count > 0 Then
            ' A file is accepted only if its ACN equals the stored ACN or is exactly one higher.
            ' For example, with a stored ACN of 4, a file ACN of 4 or 5 is imported and 6 or 3 is
            ' rejected. The error message multiplies both ACNs by 1000.
            lngGalreRenCRN = Val(Trim(DecryptString(dtLicense.Rows(0)("ActivationCycleNo"))))

            If lngGalreRenCRN = lngFileGalreRenCRN Or lngGalreRenCRN + 1 = lngFileGalreRenCRN Then
                ' The fields are stored still encrypted, exactly as read, and are decrypted only
                ' when shown.
                dtLicense.Rows(0)("TPCRN") = strRead.read(10)
                dtLicense.Rows(0)("Location") = strRead.read(25)
                dtLicense.Rows(0)("SiteKey") = strRead.read(70)
                dtLicense.Rows(0)("surrenderDate") = strRead.read(22)
                dtLicense.Rows(0)("ActivationCycleNo") = strADACN
                ' Skips the 45 characters that precede the product count so the next read lands on
                ' it.
                strRead.read(45)
            Else
                MsgBox("ACN Error, Failed to Import File. Please import correct file or contact GalreRen Support." & vbNewLine & "DBACN: " & lngGalreRenCRN * 1000 & ", FLACN: " & lngFileGalreRenCRN * 1000)
                Exit Sub
            End If
        Else
            ' With no existing row, the first file is accepted with any ACN and becomes the single
            ' LicenseDetails row.
            lngGalreRenCRN = 0
            drnewrow = dtLicense.NewRow
            drnewrow("TPCRN") = strRead.read(10)
            drnewrow("Location") = strRead.read(25)
            drnewrow("SiteKey") = strRead.read(70)
            drnewrow("surrenderDate") = strRead.read(22)
            drnewrow("ActivationCycleNo") = strADACN
            strRead.read(45)
            dtLicense.Rows.Add(drnewrow)
        End If

        Dim sdaLicense As New SqlClient.SqlCommandBuilder
        ' The command builder derives the INSERT and UPDATE statements from the adapter's SELECT
        ' so Update can write the changed row back.
        sdaLicense = New SqlClient.SqlCommandBuilder(sdadaprod)
        sdadaprod.Update(dtLicense)

        ' The product list is replaced, not merged. Every old row is deleted before the file's
        ' products are inserted. The DELETE and each Update run on their own, and the handler only
        ' logs, so work done before a failure stays.
        StrSql = "DELETE FROM LicenseProducts"
        Dim SqlCmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        SqlCmd.ExecuteNonQuery()

        intProductCount = Val(DecryptString(strRead.read(5)))
        dsaddnlproduct = New DataSet
        dtaddnlproduct = New DataTable
        StrSql = "Select * From LicenseProducts"
        sdadaprod = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        sdadaprod.Fill(dsaddnlproduct, "LicenseProduct")
        dtaddnlproduct = dsaddnlproduct.Tables("LicenseProduct")

        ' Every product record is read so the stream stays aligned, but only those whose decrypted
        ' name starts with this product's name prefix are added. With a count of 3 and one
        ' matching name, one row is inserted.
        For IntArrCnt = 1 To intProductCount
            drNewLicProdRow = dtaddnlproduct.NewRow
            Dim strTemp As String = strRead.read(50)
            drNewLicProdRow("ProductName") = strTemp
            drNewLicProdRow("PCName") = strRead.read(16)
            drNewLicProdRow("UnlimitedClientFlag") = strRead.read(1)
            If DecryptString(strTemp).StartsWith("GalreRen XBRL") Then
                dtaddnlproduct.Rows.Add(drNewLicProdRow)
            End If
        Next
        Dim sdaLicenseProduct As New SqlClient.SqlCommandBuilder
        sdaLicenseProduct = New SqlClient.SqlCommandBuilder(sdadaprod)
        sdadaprod.Update(dtaddnlproduct)

        strRead.Close()
        ' Mode 2 rewrites the file as just the encrypted "1", so later calls, including each
        ' CheckLicense, exit at the first check.
        strRead = fso.GetFile(strFilePath).OpenAsTextStream(2, -1)
        strRead.Write(EncryptString("1"))
        strRead.Close()

        MsgBox("GalreRen XBRL License Imported Successfully. Please reopen the s/w to reflect the License Changes", MsgBoxStyle.Information)

Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "FRMRegistration - ImportLicFile")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Sets LicenseType by matching the site key of the server machine against the stored licence.
    ''' It starts as DEMO_ACTIVE and stays that way on any early exit, on an error, or when no key
    ''' matches. After the loops, strStoredSiteKey and strSiteKey hold the last pair of compared
    ''' entries, not the full lists.
    ''' </summary>
    Public Sub CheckLicense(ByVal strSitekeyServerName As String)
        On Error GoTo Err_Handler
        Dim objKey As New CIGetMAC.GetMacClass
        Dim dtLicense As System.Data.DataTable, dsLicense As New DataSet
        dtLicense = New DataTable
        Dim arrStoredSiteKey, arrLicSiteKey As Object
        Dim intNoOfStoredSK, intNoOfLicSK As Int16
        Dim intCount9, intcount8, IntCounter As Int16
        Dim dsrctsk As DataSet
        Dim dtrctsk As DataTable
        Dim lngProfileUpdated As Long
        lngProfileUpdated = 0
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Importing first means a renewed licence file is stored before the stored licence is read
        ' below.
        ImportLicFile()
        LicenseType = License_Type.DEMO_ACTIVE
        strStoredSiteKey = ""

        StrSql = "Select * from LicenseDetails"
        Dim SqlAdp As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        SqlAdp.Fill(dsLicense, "LicenseDetails")
        dtLicense = dsLicense.Tables("LicenseDetails")
        If dtLicense.Rows.Count > 0 Then
            strStoredSiteKey = If(IsDBNull(dtLicense.Rows(0)("SiteKey")), "Not Available", DecryptString(dtLicense.Rows(0)("SiteKey")))
            lblStoredSiteKey.Text = strStoredSiteKey
            lblCRN.Text = If(IsDBNull(dtLicense.Rows(0)("TPCRN")), "Not Available", DecryptString(dtLicense.Rows(0)("TPCRN")))
            lblLocation.Text = If(IsDBNull(dtLicense.Rows(0)("Location")), "Not Available", DecryptString(dtLicense.Rows(0)("Location")))
            strLicenseLocation = lblLocation.Text
            ' The optional columns are read only if present, so a table without them leaves the
            ' defaults (0 and the current blnLicenseBlocked).
            If dtLicense.Columns.Contains("ProfileUpdated") Then
                lngProfileUpdated = Val(dtLicense.Rows(0)("ProfileUpdated").ToString)
            End If

            If dtLicense.Columns.Contains("LBStatus") Then
                If Val(dtLicense.Rows(0)("LBStatus").ToString) = 1 Then
                    blnLicenseBlocked = True
                Else
                    blnLicenseBlocked = False
                End If
            End If
        End If

        LicenseTPCRN = lblCRN.Text

        ' The third argument is False only when the chosen server name is this machine's own name,
        ' ignoring case.
        If UCase(txtSiteKeyServerPCName.Text) = UCase(SystemInformation.ComputerName) Then
            strSiteKey = objKey.GetMACAddress(Trim(txtSiteKeyServerPCName.Text), strStoredSiteKey, False)
        Else
            strSiteKey = objKey.GetMACAddress(Trim(txtSiteKeyServerPCName.Text), strStoredSiteKey, True)
        End If

        If InStr(strSiteKey, "error") Then
            ' Retries use the strSitekeyServerName parameter, not the text box, until the user
            ' chooses Cancel.
            Do While MsgBox("Failed to connect to Site Key Server. Click Cancel to check Site Key Server PC Name.", vbRetryCancel + vbInformation) = MsgBoxResult.Retry
                strSiteKey = objKey.GetMACAddress((strSitekeyServerName), strStoredSiteKey, True)
            Loop
        End If

        If InStr(strSiteKey, "error") Then
            Exit Sub
        Else 'If it is cloud hosted, then add computer name C's at the beginning
            ' For cloud hosting, an extra entry of twelve C's is put in front, so it can match a
            ' stored key of that form.
            If IsCloudHosted Then
                strSiteKey = "CCCCCCCCCCCC," & strSiteKey
            End If
        End If
        If strStoredSiteKey = "" Then Exit Sub
        ' arrStoredSiteKey holds the keys just read from the server, and arrLicSiteKey holds the
        ' stored licence keys. Both are comma-separated lists.
        arrStoredSiteKey = Split(strSiteKey, ",")
        arrLicSiteKey = Split(strStoredSiteKey, ",")

        intNoOfStoredSK = GetNoOfSiteKey(arrStoredSiteKey)
        intNoOfLicSK = GetNoOfSiteKey(arrLicSiteKey)

        dsrctsk = New DataSet
        dtrctsk = New DataTable


        ' Every current key is compared with every licensed key after trimming. For each matching
        ' pair, the matching products are loaded and examined.
        For intcount8 = 0 To intNoOfStoredSK - 1
            For intCount9 = 0 To intNoOfLicSK - 1
                strStoredSiteKey = Trim(arrLicSiteKey(intCount9))

                strSiteKey = Trim(arrStoredSiteKey(intcount8))

                If strStoredSiteKey = strSiteKey Then
                    StrSql = "Select * From LicenseProducts Where ProductName Like '" & EncryptString("GalreRen XBRL") & "%'"
                    Dim sdasitekey As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
                    sdasitekey.Fill(dsrctsk, "LicenseProducts")
                    dtrctsk = dsrctsk.Tables("LicenseProducts")
                    For IntCounter = 0 To dtrctsk.Rows.Count - 1

                        ' The decrypted UnlimitedClientFlag is converted to Boolean, so text such
                        ' as "True" or "1" selects the multi-user type. Text that cannot convert
                        ' raises an error that ends in the handler. A single-user match exits the
                        ' product loop at once. A multi-user match keeps scanning, so a later
                        ' matching row can replace it.
                        Select Case Trim(DecryptString(dtrctsk.Rows(IntCounter)("ProductName")))
                            Case "GalreRen XBRL Gold (F.Y. 2020-2021)"
                                ' LicenseFY is a nine-character slice taken from a fixed position
                                ' in the decrypted name, and the position differs per product
                                ' name.
                                LicenseFY = Mid(Trim(DecryptString(dtrctsk.Rows(IntCounter)("ProductName"))), 24, 9)
                                If lngProfileUpdated > 0 Then blnProfileUpdated = True Else blnProfileUpdated = False
                                If Trim(DecryptString(dtrctsk.Rows(IntCounter)("UnlimitedClientFlag"))) Then 'MultiUser
                                    LicenseType = License_Type.LIC_GOLDMultiuser
                                Else 'Single User
                                    LicenseType = License_Type.LIC_GOLD
                                    Exit For
                                End If
                            Case "GalreRen XBRL Platinum (F.Y. 2020-2021)"
                                LicenseFY = Mid(Trim(DecryptString(dtrctsk.Rows(IntCounter)("ProductName"))), 28, 9)
                                If lngProfileUpdated > 0 Then blnProfileUpdated = True Else blnProfileUpdated = False
                                If Trim(DecryptString(dtrctsk.Rows(IntCounter)("UnlimitedClientFlag"))) Then 'MultiUser
                                    LicenseType = License_Type.LIC_PLATINUMMultiuser
                                Else 'Single User
                                    LicenseType = License_Type.LIC_PLATINUM
                                    Exit For
                                End If
                            Case "GalreRen XBRL Standard (F.Y. 2020-2021)"
                                LicenseFY = Mid(Trim(DecryptString(dtrctsk.Rows(IntCounter)("ProductName"))), 28, 9)
                                If lngProfileUpdated > 0 Then blnProfileUpdated = True Else blnProfileUpdated = False
                                If Trim(DecryptString(dtrctsk.Rows(IntCounter)("UnlimitedClientFlag"))) Then 'MultiUser
                                    LicenseType = License_Type.LIC_STANDARDMultiuser
                                Else 'Single User
                                    LicenseType = License_Type.LIC_STANDARD
                                    Exit For
                                End If
                        End Select
                    Next
                End If
            Next
        Next
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmRegistration - CheckLicense")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Counts array elements by indexing until an error jumps to Exit_Function with Cnt equal to
    ''' the first bad index. For example, a 3-element array succeeds at 0, 1 and 2, fails at 3, and
    ''' returns 3. The loop stops after index 10, so at most 11 is returned.
    ''' </summary>
    Private Function GetNoOfSiteKey(ByVal SiteKey) As Int16
        On Error GoTo Exit_Function
        Dim Cnt As Int16, strSiteKey As String
        Cnt = 0
        Do Until Cnt > 10
            strSiteKey = SiteKey(Cnt)
            Cnt = Cnt + 1
        Loop
Exit_Function:
        GetNoOfSiteKey = Cnt

    End Function
    Private Sub txtSiteKeyServerPCName_MarginChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiteKeyServerPCName.MarginChanged

    End Sub

    ''' <summary>
    ''' Each edit restarts the lookup timer, so the site key is fetched on the tick rather than on
    ''' every keystroke.
    ''' </summary>
    Public Sub txtSiteKeyServerPCName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSiteKeyServerPCName.TextChanged
        If txtSiteKeyServerPCName.Text = "" Then
            lblComputerType.Text = ""
        Else
            lblComputerType.Text = "Searching Computer..."
        End If
        timSearchPC.Enabled = True

    End Sub

    Private Sub butActivate_Click(sender As Object, e As EventArgs) Handles butActivate.Click
        On Error GoTo Err_Handler
        ' Activation needs a fetched site key: not starting with "Failed", not blank, and at least
        ' 12 characters. An 11-character key is refused.
        If Mid(txtSiteKey.Text, 1, 6) = "Failed" Or Trim(txtSiteKey.Text) = "" Or Len(txtSiteKey.Text) < 12 Then
            MsgBox("Can not Register, Please contact to GalreRen Support", vbInformation)
            Exit Sub
        End If

        ' The import dialog is modal, so this handler waits until it closes.
        frmImportLicense.ShowDialog()
        frmImportLicense.BringToFront()
Exit_Handler:
        Exit Sub
Err_Handler:
        LogError("frmRegistration - cmdLogon_Click")
        ReportErrors()
        Resume Exit_Handler
    End Sub

    Private Sub butDownloadVideo_Click(sender As System.Object, e As System.EventArgs)
        On Error GoTo Err_Handler
Exit_Handler:
        Exit Sub

Err_Handler:
        LogError("frmRegistration - butDownloadVideo_Click")
        ReportErrors()
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Disables its own timer first so each burst of edits triggers one lookup.
    ''' </summary>
    Public Sub timSearchPC_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timSearchPC.Tick
        'Verify the keys to enable the registration
        Dim objKey As New CIGetMAC.GetMacClass
        timSearchPC.Enabled = False
        Dim strSiteKey As String
        If UCase(txtSiteKeyServerPCName.Text) = UCase(SystemInformation.ComputerName) Then
            strSiteKey = objKey.GetMACAddress(Trim(txtSiteKeyServerPCName.Text), strStoredSiteKey, False)
        Else
            strSiteKey = objKey.GetMACAddress(Trim(txtSiteKeyServerPCName.Text), strStoredSiteKey, True)
        End If

        ' This call uses blnClientVer as the third argument and its result replaces the one just
        ' computed above.
        strSiteKey = objKey.GetMACAddress(Trim(txtSiteKeyServerPCName.Text), strStoredSiteKey, blnClientVer)
        ' Compares against strComputerName, not SystemInformation.ComputerName as above.
        If UCase(Trim(txtSiteKeyServerPCName.Text)) = strComputerName Then
            lblComputerType.Text = "Local Computer"
        Else
            lblComputerType.Text = "Network Computer"
        End If

        ' A result containing "error" clears the site key box, which makes butActivate_Click
        ' refuse to register.
        If InStr(strSiteKey, "error") Then
            txtSiteKey.Text = ""
            lblComputerType.Text = "Computer Not Found"
            Exit Sub
        End If
        txtSiteKey.Text = strSiteKey
    End Sub
End Class
