Imports System.Data.SqlClient
Imports System.Drawing
Imports System.IO
Imports System.Reflection
Imports FarPoint.Win.Spread
Imports XBRL
Imports XBRL.My

' The jobs of a session past the start: the company index (search, a second year, delete),
' the main window (picHome, picNext/picPrevious, F12, About > Delete License) and Tools (Application
' Setting, Appearance, User Management). On the program's database made from its shipped script, on the
' SQL Server stand-in 127.0.0.1:SQL_PORT, as ADMIN; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SessionJobTests
    Const DBName As String = "GalreRen XBRL 2012"
    Private ReadOnly Main As frmMainForm = MyProject.Forms.frmMainForm
    Private ReadOnly SettingsFile As String = Path.Combine(Windows.Forms.Application.StartupPath, "ApplicationSetting2025.xml")

    ' The program's start on it, as StartupChainTests answers it: the login as ADMIN, then DEMO.
    <OneTimeSetUp>
    Public Sub StartProgram()
        Dim script = Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "src", "Data", DBName & ".sql")
        TestSupport.OpenFreshDatabase(DBName, File.ReadAllText(script))
        DRALETIX.AddUpdateApplicationSetting("SQLConnectionString", TestSupport.ConnStr(DBName))
        DRALETIX.dsApplicationSetting = New DataSet
        TestSupport.AnswerDialogs(Sub() Main.Show(), answerWindow:=Sub(f) StartupChainTests.Answer(f, "ADMIN", "admin"))
        Assert.That(MyProject.Forms.frmCompanyIndex.Visible)
    End Sub

    <SetUp>
    Public Sub LoggedInAsAdmin()
        DRALETIX.strUserID = "ADMIN"
        DRALETIX.blnAdminLevel = True
        DRALETIX.blnReadOnly = False
    End Sub

    <OneTimeTearDown>
    Public Sub CloseProgram()
        Main.Close()
    End Sub

    ' Raises a control's own On... method as the mouse or a key does.
    Private Shared Sub Raise(c As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    ' Presses Space on a grid's button or check box cell.
    Private Shared Sub Press(spread As FpSpread, row As Integer, col As Integer)
        spread.ActiveSheet.SetActiveCell(row, col)
        Raise(spread, "OnKeyDown", New KeyEventArgs(Keys.Space))
    End Sub

    ' Types text into a grid cell: a key opens the cell's editor, the text goes into it, Enter ends it.
    Private Shared Sub Type(spread As FpSpread, row As Integer, col As Integer, text As String)
        spread.ActiveSheet.SetActiveCell(row, col)
        Raise(spread, "OnKeyPress", New KeyPressEventArgs(text(0)))
        spread.Controls.OfType(Of TextBox)().Single(Function(t) t.Visible).Text = text
        Raise(spread, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ' The company index the start shows, with a new company typed and saved.
    Private Shared Function AddCompany(name As String) As frmCompanyIndex
        Dim ci = MyProject.Forms.frmCompanyIndex
        TestSupport.Click(ci.btnCancel)
        ci.txtCompanyName.Text = name
        TestSupport.Click(ci.btnAddSave)
        Return ci
    End Function

    Private Shared Function Listed(ci As frmCompanyIndex) As String()
        Return ci.lstCompanyList.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()
    End Function

    <Test>
    Public Sub SearchListsTheCompaniesFound()
        Dim ci = AddCompany("Gamma Traders Ltd")
        AddCompany("Delta Mills Ltd")
        ci.txtSearchText.Text = "Gam"
        TestSupport.Click(ci.btnFind)
        Assert.That(Listed(ci), Iz.EqualTo({"Gamma Traders Ltd"}))
        ci.txtSearchText.Text = ""
        TestSupport.Click(ci.btnFind)
        Assert.That(Listed(ci), Has.Member("Gamma Traders Ltd").And.Member("Delta Mills Ltd"))
    End Sub

    <Test>
    Public Sub EachYearKeepsItsDocumentInfo()
        Dim ci = AddCompany("Epsilon Foods Ltd")
        ci.txtNoOfEmployee.Text = "43"
        TestSupport.Click(ci.btnAddSave)
        ci.cboFinancialYear.SelectedItem = "2018-2019"
        Assert.That(DRALETIX.strFY, Iz.EqualTo("2018-2019"))
        Assert.That(DRALETIX.strPreviousYear, Iz.EqualTo("2017-2018"))
        Assert.That(ci.txtNoOfEmployee.Text, Iz.Empty)
        ci.txtNoOfEmployee.Text = "18"
        TestSupport.Click(ci.btnAddSave)
        ci.cboFinancialYear.SelectedItem = DRALETIX.LicenseCheckFY
        Assert.That(ci.txtNoOfEmployee.Text, Iz.EqualTo("43"))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [Company Document Info] WHERE CompanyID = @p0", DRALETIX.intCompanyID), Iz.EqualTo(2))
    End Sub

    <Test>
    Public Sub DeleteRemovesTheCompanyAndSwitchesTheMenuOff()
        Dim ci = AddCompany("Zeta Metals Ltd")
        Dim id = DRALETIX.intCompanyID
        Assert.That(Main.MenuStrip1.Enabled)
        Dim seen = TestSupport.AnswerDialogs(Sub() ci.ToolStripDeleteCompany.PerformClick(), "Yes")
        Assert.That(seen, Iz.EqualTo({"Do you want to delete the company Zeta Metals Ltd?"}))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [CompanyInfo] WHERE CompanyID = @p0", id), Iz.EqualTo(0))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [Company Document Info] WHERE CompanyID = @p0", id), Iz.EqualTo(0))
        Assert.That(Listed(ci), Has.No.Member("Zeta Metals Ltd"))
        Assert.That(DRALETIX.intCompanyID, Iz.EqualTo(0))
        Assert.That(Main.MenuStrip1.Enabled, Iz.False)
    End Sub

    ' picNext and picPrevious step through the open windows in their order; picHome closes all
    ' but the company index.
    <Test>
    Public Sub HomeNextAndPrevious()
        TestSupport.AnswerDialogs(Sub()
                                      Main.mnuBalanceSheet.PerformClick()
                                      Main.mnuCashFlowIndirect.PerformClick()
                                  End Sub)
        Dim open = Main.MdiChildren
        Assert.That(open, Has.Member(MyProject.Forms.frmBalanceSheet).And.Member(MyProject.Forms.frmCashFlowStatementIndirectMethod))
        Dim active = Main.ActiveMdiChild
        Raise(Main.picNext, "OnClick", EventArgs.Empty)
        Assert.That(Main.ActiveMdiChild, Iz.SameAs(open((Array.IndexOf(open, active) + 1) Mod open.Length)))
        Raise(Main.picPrevious, "OnClick", EventArgs.Empty)
        Assert.That(Main.ActiveMdiChild, Iz.SameAs(active))
        Raise(Main.picHome, "OnClick", EventArgs.Empty)
        Assert.That(Main.MdiChildren, Iz.EqualTo({MyProject.Forms.frmCompanyIndex}))
    End Sub

    <Test>
    Public Sub F12OpensAbout()
        Dim seen = TestSupport.AnswerDialogs(Sub() Raise(Main, "OnKeyDown", New KeyEventArgs(Keys.F12)))
        Assert.That(seen, Iz.EqualTo({"frmAbout"}))
    End Sub

    ' The year's registration row goes; another year's stays. The rows are made up: no key in them.
    <Test>
    Public Sub DeleteLicenseRemovesTheYearsRegistration()
        For Each fy In {DRALETIX.LicenseCheckFY, "2024-2025"}
            TestSupport.Exec("INSERT INTO RegistrationDetails (UserID, Location, FY) VALUES (@p0, @p1, @p2)", "user1", "Pune", fy)
        Next
        Dim seen = TestSupport.AnswerDialogs(Sub() TestSupport.Click(MyProject.Forms.frmAbout.Button1))
        Assert.That(seen, Iz.EqualTo({"License Deleted Successfully"}))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM RegistrationDetails WHERE FY = @p0", DRALETIX.LicenseCheckFY), Iz.EqualTo(0))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM RegistrationDetails WHERE FY = @p0", "2024-2025"), Iz.EqualTo(1))
    End Sub

    Private Function Setting(key As String) As String
        Dim ds As New DataSet
        ds.ReadXml(SettingsFile)
        Return CStr(ds.Tables(0).Select("KeyName = '" & key & "'")(0)("KeyValue"))
    End Function

    ' Tools > Application Setting, filled in for the stand-in with SQL Server authentication.
    Private Function OpenApplicationSetting(cloudHosted As Boolean) As frmApplicationSetting
        Main.ServerSettingToolStripMenuItem.PerformClick()
        Dim s = MyProject.Forms.frmApplicationSetting
        s.chkCloudHosted.Checked = cloudHosted
        s.txtServername.Text = "127.0.0.1," & TestSupport.Port
        s.cboAuthenticationMode.SelectedIndex = 1
        s.txtuserId.Text = "sa"
        s.txtPassword.Text = "sa"
        Return s
    End Function

    ' Tools > Application Setting: OK writes the settings file whose connection the next start opens;
    ' so too with Cloud hosted ticked when the settings name no server yet, so no data folder was read.
    <TestCase(False), TestCase(True)>
    Public Sub ApplicationSettingWritesTheSettingsFile(cloudHosted As Boolean)
        If cloudHosted Then DRALETIX.AddUpdateApplicationSetting("SQlServerName", "")
        File.Delete(SettingsFile)
        Dim s = OpenApplicationSetting(cloudHosted)
        Try
            Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Click(s.btnOk)), Iz.Empty)
            Assert.That(Setting("SQlServerName"), Iz.EqualTo("127.0.0.1," & TestSupport.Port))
            Assert.That(Setting("IsCloudHosted"), Iz.EqualTo(If(cloudHosted, "1", "0")))
            Using cn As New SqlConnection(Setting("SQLConnectionString"))
                cn.Open()
                Assert.That(cn.Database, Iz.EqualTo(DBName))
            End Using
        Finally
            DRALETIX.IsCloudHosted = False
        End Try
    End Sub

    ' Cloud hosted with a database the server lists no data file of that name for (as when restored
    ' under a new name): OK still writes the settings.
    <Test>
    Public Sub ApplicationSettingTakesACloudDatabaseWithItsFileNamedOtherwise()
        DRALETIX.AddUpdateApplicationSetting("SQlServerName", "")
        Dim s = OpenApplicationSetting(True)
        s.txtDBName.Text = "Restored Co"
        Try
            Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Click(s.btnOk)), Iz.Empty)
            Assert.That(Setting("CloudDatabaseName"), Iz.EqualTo("Restored Co"))
        Finally
            DRALETIX.IsCloudHosted = False
            DRALETIX.AddUpdateApplicationSetting("CloudDatabaseName", DBName)
            DRALETIX.CloudDatabaseName = DBName
        End Try
    End Sub

    <Test>
    Public Sub AppearanceColourIsSavedAndUsedByTheNextForm()
        TestSupport.AnswerDialogs(Sub() Main.AppeareanceSettingToolStripMenuItem.PerformClick(),
                                  answerWindow:=Sub(f)
                                                    Dim c = DirectCast(f, frmColorSetting)
                                                    c.txtRed.Text = "200"
                                                    c.txtGreen.Text = "220"
                                                    c.txtBlue.Text = "240"
                                                    TestSupport.Click(c.btnOk)
                                                End Sub)
        Assert.That({Setting("Red"), Setting("Green"), Setting("Blue")}, Iz.EqualTo({"200", "220", "240"}))
        Dim l = frmLogin.DefInstance
        l.Show()
        Assert.That(l.BackColor, Iz.EqualTo(Color.FromArgb(200, 220, 240)))
        l.Close()
    End Sub

    ' Tools > Update XBRL Validation utility, Yes, with no way to the MCA site: the failed download
    ' shows its error and the update stops. Should it wait for the zip instead, a guard puts an
    ' empty one in its place after 10 s, so the test fails instead of hanging.
    <Test>
    Public Sub UpdateXBRLUtilityStopsWhenTheDownloadFails()
        Dim zip = Windows.Forms.Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip"
        Using guard As New Threading.Timer(Sub(state) File.WriteAllBytes(zip, {}), Nothing, 10000, Threading.Timeout.Infinite)
            Try
                Dim seen = TestSupport.AnswerDialogs(Sub() Main.UpdateXBRLUtility.PerformClick(), "Yes")
                Assert.That(seen.Last(), Does.StartWith("Error occurred"))
            Finally
                guard.Change(Threading.Timeout.Infinite, Threading.Timeout.Infinite)
                File.Delete(zip)
            End Try
        End Using
        Assert.That(Main.Cursor, Iz.EqualTo(Cursors.Default))
    End Sub

    ' Tools > User Management as ADMIN: a user typed into the grid and saved can log in, is no
    ' administrator and is refused User Management.
    <Test>
    Public Sub NewUserLogsInAndIsRefusedUserManagement()
        Main.UserManagementToolStripMenuItem.PerformClick()
        Dim um = MyProject.Forms.frmUserManagement
        Dim row = um.sprUserinfo_Sheet1.NonEmptyRowCount
        Type(um.sprUserinfo, row, 0, "CLERK1")
        Type(um.sprUserinfo, row, 1, "pw123")
        TestSupport.Click(um.btnSaveUserInfo)
        Assert.That(TestSupport.Exec("SELECT Password FROM [Login Details] WHERE UserID = @p0", "CLERK1"), Iz.EqualTo("pw123"))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [Login Details] WHERE UserID = @p0", "ADMIN"), Iz.EqualTo(1))

        Dim l = frmLogin.DefInstance
        l.Show()
        l.txtUserID.Text = "CLERK1"
        l.txtPassword.Text = "pw123"
        TestSupport.Click(l.btnOk)
        Assert.That(DRALETIX.blnSucceccfulLogin)
        Assert.That(DRALETIX.blnAdminLevel, Iz.False)
        Dim seen = TestSupport.AnswerDialogs(Sub() Main.UserManagementToolStripMenuItem.PerformClick())
        Assert.That(seen, Iz.EqualTo({"You are not authorised user. Contact your administrator."}))
    End Sub

    ' The Permission button of a user, Grant ticked for a company, Apply; so too by an administrator
    ' who is read-only, as Save allows.
    <TestCase("CLERK2", False), TestCase("CLERK3", True)>
    Public Sub ApplyStoresThePermission(user As String, readOnlyAdmin As Boolean)
        DRALETIX.blnReadOnly = readOnlyAdmin
        TestSupport.Exec("INSERT INTO [Login Details] (UserID, Password) VALUES (@p0, @p1)", user, "pw")
        TestSupport.Exec("INSERT INTO [CompanyInfo] (CompanyName) VALUES (@p0)", "Permitted Ltd")
        Dim id = CInt(TestSupport.Exec("SELECT CompanyID FROM [CompanyInfo] WHERE CompanyName = @p0", "Permitted Ltd"))
        Main.UserManagementToolStripMenuItem.PerformClick()
        Dim um = MyProject.Forms.frmUserManagement
        Press(um.sprUserinfo, Enumerable.Range(0, um.sprUserinfo_Sheet1.RowCount).First(Function(r) um.sprUserinfo_Sheet1.Cells(r, 0).Text = user), 2)
        Press(um.sprUserPermission, Enumerable.Range(0, um.sprUserPermission_Sheet1.RowCount).First(Function(r) um.sprUserPermission_Sheet1.Cells(r, 0).Text = CStr(id)), 2)
        TestSupport.Click(um.btnApply)
        TestSupport.Click(um.btnCloseUserInfo)
        Assert.That(TestSupport.Exec("SELECT Permission FROM [User Permissions] WHERE UserID = @p0 AND CompanyID = @p1", user, id), Iz.True)
    End Sub

    ' A user typed, then his Permission button: the user is saved and his permissions are shown on
    ' the form, which stays open.
    <Test>
    Public Sub PermissionButtonAfterTypingAUserSavesAndShowsThePermissions()
        Main.UserManagementToolStripMenuItem.PerformClick()
        Dim um = MyProject.Forms.frmUserManagement
        Dim row = um.sprUserinfo_Sheet1.NonEmptyRowCount
        Type(um.sprUserinfo, row, 0, "CLERK4")
        Type(um.sprUserinfo, row, 1, "pw4")
        Press(um.sprUserinfo, row, 2)
        Assert.That(um.IsDisposed, Iz.False)
        Assert.That(um.pnlPermission.Visible)
        TestSupport.Click(um.btnCloseUserInfo)
        Assert.That(TestSupport.Exec("SELECT Password FROM [Login Details] WHERE UserID = @p0", "CLERK4"), Iz.EqualTo("pw4"))
    End Sub
End Class
