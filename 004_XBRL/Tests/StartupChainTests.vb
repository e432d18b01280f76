Imports System.Data.SqlClient
Imports System.IO
Imports XBRL
Imports XBRL.My

' frmMainForm_Load from no settings file and no database (the stand-in on 127.0.0.1:SQL_PORT)
' through frmApplicationSetting, frmLogin and frmRegistration in DEMO to the company index. Run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class StartupChainTests
    Const DBName As String = "GalreRen XBRL 2012"

    ' A first run: the database is gone, no settings file lies beside the exe, and the program's
    ' own Data\GalreRen XBRL 2012.mdf (from the build) is there to be attached.
    Private Sub FirstRun()
        Using cn As New SqlConnection(TestSupport.ConnStr("master"))
            cn.Open()
            Call New SqlCommand("DROP DATABASE IF EXISTS [" & DBName & "]", cn).ExecuteNonQuery()
        End Using
        Dim exeDir = Windows.Forms.Application.StartupPath
        File.Delete(Path.Combine(exeDir, "ApplicationSetting2025.xml"))
        Directory.CreateDirectory(Path.Combine(exeDir, "Data"))
        File.Copy(Path.Combine(TestContext.CurrentContext.TestDirectory, "Data", DBName & ".mdf"), Path.Combine(exeDir, "Data", DBName & ".mdf"), True)
        DRALETIX.dsApplicationSetting = New DataSet
        DRALETIX.strRegConnectionString = ""
    End Sub

    ' Answers the start-up dialogs as a user does; any other window (a message box) is closed.
    Friend Shared Sub Answer(f As Form, user As String, password As String)
        If TypeOf f Is frmApplicationSetting Then
            Dim s = DirectCast(f, frmApplicationSetting)
            s.txtServername.Text = "127.0.0.1," & TestSupport.Port
            s.cboAuthenticationMode.SelectedIndex = 1
            s.txtuserId.Text = "sa"
            s.txtPassword.Text = "sa"
            TestSupport.Click(s.btnOk)
        ElseIf TypeOf f Is frmLogin Then
            Dim l = DirectCast(f, frmLogin)
            l.txtUserID.Text = user
            l.txtPassword.Text = password
            TestSupport.Click(l.btnOk)
        ElseIf TypeOf f Is frmRegistration Then
            TestSupport.Click(DirectCast(f, frmRegistration).butDEMO)
        Else
            f.Close()
        End If
    End Sub

    <Test, Order(1)>
    Public Sub FirstRunReachesCompanyIndexAndSavesCompany()
        FirstRun()
        TestSupport.AnswerDialogs(Sub() MyProject.Forms.frmMainForm.Show(), answerWindow:=Sub(f) Answer(f, "ADMIN", "admin"))
        Assert.That(File.Exists(Path.Combine(Windows.Forms.Application.StartupPath, "ApplicationSetting2025.xml")))
        Assert.That(DRALETIX.strUserID, Iz.EqualTo("ADMIN"))
        Assert.That(DRALETIX.blnAdminLevel)
        Dim ci = MyProject.Forms.frmCompanyIndex
        Assert.That(ci.Visible)
        Assert.That(MyProject.Forms.frmMainForm.MenuStrip1.Enabled, Iz.False)

        ci.txtCompanyName.Text = "First Company Ltd"
        ci.txtCorporateID.Text = "U12345MH2020PTC123456"
        ci.cboNatureOfReport.Text = "Consolidated"
        TestSupport.Click(ci.btnAddSave)

        Assert.That(DRALETIX.intCompanyID, Iz.GreaterThan(0))
        Assert.That(DRALETIX.strFY, Iz.EqualTo("2025-2026"))
        Assert.That(DRALETIX.strPreviousYear, Iz.EqualTo("2024-2025"))
        Assert.That(DRALETIX.intNatureOfReport, Iz.EqualTo(1))
        Assert.That(MyProject.Forms.frmMainForm.MenuStrip1.Enabled)
        Assert.That(ci.lstCompanyList.SelectedItems(0).Text, Iz.EqualTo("First Company Ltd"))
        Assert.That(TestSupport.Exec("SELECT CompanyName FROM [CompanyInfo] WHERE CompanyID = @p0", DRALETIX.intCompanyID), Iz.EqualTo("First Company Ltd"))
        Assert.That(TestSupport.Exec("SELECT NatureOfReport FROM [Company Document Info] WHERE CompanyID = @p0 AND FY = @p1", DRALETIX.intCompanyID, "2025-2026"), Iz.EqualTo("Consolidated"))
    End Sub

    <Test, Order(2)>
    Public Sub WrongPasswordIsRefused()
        DRALETIX.blnAdminLevel = False
        Dim l = frmLogin.DefInstance
        l.Show()
        Answer(l, "ADMIN", "Admin")
        Assert.That(l.Visible)
        Assert.That(DRALETIX.blnSucceccfulLogin, Iz.False)
        Assert.That(DRALETIX.blnAdminLevel, Iz.False)
        Assert.That(l.lblStatus.Text, Does.Contain("Invalid"))
        l.Close()
    End Sub

    <OneTimeTearDown>
    Public Sub CloseProgram()
        MyProject.Forms.frmMainForm.Close()
    End Sub

    ' The licence server refuses, so a second check still leaves DEMO and the title says so.
    <Test, Order(3)>
    Public Sub DemoStaysDemo()
        Call New LicenseTool().CheckLicenseFromDB(DRALETIX.strServerPCName, DRALETIX.LicenseCheckFY)
        Assert.That(DRALETIX.LicenseType, Iz.EqualTo(DRALETIX.License_Type.DEMO_ACTIVE))
        Assert.That(MyProject.Forms.frmMainForm.Text, Does.Contain("Demo Active"))
    End Sub
End Class
