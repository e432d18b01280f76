''' <summary>
''' Shows an About dialog with the program version, install path and license details, all read from
''' shared license state set elsewhere, and offers buttons that open folders, open the registration
''' form, or delete a license record. The shared DefInstance property creates the form lazily and
''' builds a new one whenever the held instance has been disposed. butOk_Click disposes the form, so
''' the next read of DefInstance gives a new form. On load, LicenseType and the blnCostAuditOnly
''' flag choose the title text, and any license type outside the six listed cases is shown as a
''' demo. Errors in the load and website handlers go to LogError and do not escape the handler.
''' </summary>
Public Class frmAbout

    ''' <summary>
    ''' The one shared instance handed out by DefInstance; it is Nothing until the first read and is
    ''' replaced after the form is disposed.
    ''' </summary>
    Private Shared m_FormDefInstance As frmAbout
    ''' <summary>
    ''' True only while the constructor call inside DefInstance's getter is running.
    ''' </summary>
    Private Shared m_InitializingDefInstance As Boolean

    ''' <summary>
    ''' The setter stores whatever it is given, Nothing included, and a stored Nothing makes the
    ''' next read build a new form.
    ''' </summary>
    Public Shared Property DefInstance() As frmAbout
        Get
            ' IsDisposed is checked because after butOk_Click disposes the form the field still
            ' holds a non-Nothing reference, and returning it would hand out a dead form.
            If m_FormDefInstance Is Nothing OrElse m_FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_FormDefInstance = New frmAbout()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_FormDefInstance
        End Get
        Set(ByVal Value As frmAbout)
            m_FormDefInstance = Value
        End Set
    End Property

    Private Sub frmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any failure while filling the labels jumps to L1, so the labels after the failing line
        ' keep their designer text.
        On Error GoTo L1
        Dim blnFileFound As Boolean
        Dim intLic As Integer
        Dim intCount As Integer
        Dim dsTemp As New DataSet
        Dim dtTemp As New DataTable
        Me.Text = "About " & Application.ProductName
        labDescription.Text = " GalreRen XBRL is developed and distributed by" & vbNewLine & _
           "  Northwind Software Systems Pvt. Ltd." & vbNewLine & _
           "  'Northwind House', 12 Example Road," & vbNewLine & _
           "  Sample Town - 000000" & vbNewLine & _
           "  Ph: (000) 5550100" & vbNewLine & _
           "  sales@northwind-soft.example" & vbNewLine & _
           "  All rights are reserved."

        lblProgramVersion.Text = Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                 Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                 Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString

        ' This text is also what butBrowseProgramPath_Click passes to Explorer.
        labAppPath.Text = Application.StartupPath

        ' The TPCRN is added in brackets only when it is non-empty; for example, user "U1" with
        ' TPCRN "T9" shows as "U1 [T9]", and with an empty TPCRN it shows as just "U1".
        If String.IsNullOrEmpty(LicenseTPCRN) Then
            lblUserID.Text = LicenseUserId
        Else
            lblUserID.Text = LicenseUserId & " [" & LicenseTPCRN & "]"
        End If

        lblSiteKey.Text = LicenseSiteKey
        lblLocation.Text = strLicenseLocation

        ' Each of the six licensed cases builds the title from its tier and multiuser flag, adds a
        ' cost and compliance wording when blnCostAuditOnly is set, and shows LicenseFY. Case Else
        ' ignores blnCostAuditOnly, adds a demo suffix to the Standard title and puts a demo label
        ' in place of the FY.
        Select Case LicenseType
            Case License_Type.LIC_GOLD
                If blnCostAuditOnly Then
                    labTitle.Text = "GalreRen XBRL Gold Cost and Compliance Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                Else
                    labTitle.Text = "GalreRen XBRL Gold Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                End If
                lblLicenseFY.Text = LicenseFY

            Case License_Type.LIC_GOLDMultiuser
                If blnCostAuditOnly Then
                    labTitle.Text = "GalreRen XBRL Gold Cost and Compliance (Multiuser) Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                Else
                    labTitle.Text = "GalreRen XBRL Gold (Multiuser) Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                End If
                lblLicenseFY.Text = LicenseFY

            Case License_Type.LIC_PLATINUM
                If blnCostAuditOnly Then
                    labTitle.Text = "GalreRen XBRL Platinum Cost and Compliance Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                Else
                    labTitle.Text = "GalreRen XBRL Platinum Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                End If
                lblLicenseFY.Text = LicenseFY

            Case License_Type.LIC_PLATINUMMultiuser
                If blnCostAuditOnly Then
                    labTitle.Text = "GalreRen XBRL Platinum Cost and Compliance(Multiuser) Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                        Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                        Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                Else
                    labTitle.Text = "GalreRen XBRL Platinum (Multiuser) Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                    Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                    Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                End If
                lblLicenseFY.Text = LicenseFY

            Case License_Type.LIC_STANDARD
                If blnCostAuditOnly Then
                    labTitle.Text = "GalreRen XBRL Standard Cost and Compliance Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                Else
                    labTitle.Text = "GalreRen XBRL Standard Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                End If
                lblLicenseFY.Text = LicenseFY

            Case License_Type.LIC_STANDARDMultiuser
                If blnCostAuditOnly Then
                    labTitle.Text = "GalreRen XBRL Standard Cost and Compliance(Multiuser) Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                    Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                    Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                Else
                    labTitle.Text = "GalreRen XBRL Standard (Multiuser) Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                                  Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
                End If
                lblLicenseFY.Text = LicenseFY

            Case Else
                labTitle.Text = "GalreRen XBRL Standard Version " & Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString & "." & _
                              Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString & "." & _
                              Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString & " [ Demo Version ]"
                lblLicenseFY.Text = "Demo Version"

        End Select

        Dim strLoginName As String = strServerPCName

        ' The computer name stored with the site key is preferred; strServerPCName is used only
        ' when that value is Nothing or empty.
        If String.IsNullOrEmpty(LicenseSiteKeyComputerName) Then
            lblLicComputerName.Text = strServerPCName
        Else
            lblLicComputerName.Text = LicenseSiteKeyComputerName
        End If

L0:     Exit Sub
' Err.Description is logged with the handler name, and Resume L0 clears the error and exits, so
' the form still opens with whatever labels were already set.
L1:     LogError(Err.Description, "frmAbout_Load")
        Resume L0
    End Sub

    Private Sub frmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape reuses the OK handler, so it both closes and disposes the form, exactly as the
        ' button does.
        If e.KeyCode = Keys.Escape Then
            Call butOk_Click(sender, New System.EventArgs())
        End If
    End Sub

    Private Sub lnklabSupportEmail_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        ' The link's LinkData is passed to the shell, which opens it with the program registered
        ' for that kind of target.
        System.Diagnostics.Process.Start(e.Link.LinkData)
    End Sub

    Private Sub butOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butOk.Click
        ' Close is followed by Dispose; once disposed, the next DefInstance read sees IsDisposed
        ' and builds a new form.
        Me.Close()
        Me.Dispose()
    End Sub

    Private Sub lblWebsite_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWebsite.LinkClicked
        On Error GoTo L1

        ' If Shell cannot start the process it raises an error, which L1 logs and reports through
        ' ReportErrors before leaving by L0.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.northwind-soft.example", AppWinStyle.MaximizedFocus)

L0:     Exit Sub
L1:     LogError("frmAbout - lblWebsite_Click")
        ReportErrors()
        Resume L0
    End Sub

    Private Sub butBrowseDBPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowseDBPath.Click
        ' Explorer receives the label text as its argument; this handler has no error handler, so
        ' a failed start propagates out of the click handler.
        Shell("EXPLORER.EXE " & labDBPath.Text, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub butBrowseProgramPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butBrowseProgramPath.Click
        Shell("EXPLORER.EXE " & labAppPath.Text, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub butSurrenderLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub butActivateProduct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Each failing statement is skipped and the next one runs, so the registration dialog is
        ' still shown even if the settings lookup or the license check fails.
        On Error Resume Next
        Dim strLoginName As String

        ' The KeyValue of the first settings row keyed ServerPCName is used when such a row
        ' exists. Otherwise the local machine name is upper-cased, for example "pc-01" becomes
        ' "PC-01".
        If dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'").Length > 0 Then
            strLoginName = dsApplicationSetting.Tables(0).Select("KeyName ='ServerPCName'")(0)("KeyValue")
        Else
            strLoginName = UCase(System.Windows.Forms.SystemInformation.ComputerName)
        End If

        ' The check runs first, and then ShowDialog blocks until the registration form closes.
        frmRegistration.CheckLicense(strLoginName)
        frmRegistration.DefInstance.ShowDialog()

    End Sub

    ' Permit/Prevent changing of the TPCRN
    Private Sub lblTPCRN_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblUserID.MouseDoubleClick
        ' The whole displayed text is copied, including any bracketed TPCRN suffix added during
        ' load. BringToFront places the text box over the label it replaces.
        txtTPCRN.Text = lblUserID.Text
        txtTPCRN.Visible = True
        txtTPCRN.BringToFront()
    End Sub

    Private Sub btnActivationWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnActivationWindow.Click
        ' Unlike the modal ShowDialog in butActivateProduct_Click, Show leaves this form usable.
        ' BringToFront raises the registration form when it is already open behind other windows.
        frmRegistration.DefInstance.Show()
        frmRegistration.DefInstance.BringToFront()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Every RegistrationDetails row with the one fixed FY value is deleted, whatever license
        ' is currently loaded. StrSql is not local, so this overwrites whatever text it held
        ' before.
        StrSql = "Delete From [RegistrationDetails] Where FY ='2025-2026'"
        Dim com1 As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        ' cnDraleTix is shared and must already be open. There is no error handler here, so a
        ' failure propagates out of the click handler.
        com1.ExecuteNonQuery()
        ' The message appears whenever ExecuteNonQuery returns, even if no row matched the filter,
        ' because the returned row count is not checked.
        MsgBox("License Deleted Successfully")
    End Sub

End Class
