Imports XBRL
Imports XBRL.My

' The licence stays DEMO against the refusing licence stand-in
' (127.0.0.1:LICENCE_PORT), and the generators keep their DEMO rules. Needs the SQL Server
' stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class LicenceTests
    Const DBName As String = "LicenceTests"
    Private ReadOnly SiteKey As String = PrideTor.LicenseKey.GetServerBoundSiteKey()

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        TestSupport.OpenFreshDatabase(DBName,
            "CREATE TABLE [LicenseDetails] (ID bigint IDENTITY(1,1) PRIMARY KEY, TPCRN nvarchar(max), Location nvarchar(max), SiteKey nvarchar(max), surrenderDate nvarchar(max), ActivationCycleNo nvarchar(max))",
            "CREATE TABLE [LicenseProducts] (ID bigint IDENTITY(1,1) PRIMARY KEY, ProductName nvarchar(max), PCName nvarchar(max), UnlimitedClientFlag nvarchar(max))",
            "CREATE TABLE [ElementTagging] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, ElementName nvarchar(max), TAGName nvarchar(max))",
            "CREATE TABLE [ContextReference] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ContextID nvarchar(max))",
            "CREATE TABLE [Cost - GeneralInfo] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ReportType tinyint, ElementName nvarchar(max), CYAmount nvarchar(max))")
        ' The start-up's own step creates RegistrationDetails.
        DBChanges.UpdateDBChanges()
        Dim url = "http://127.0.0.1:" & If(Environment.GetEnvironmentVariable("LICENCE_PORT"), "18080") & "/api"
        PrideTor.RegistrationApi.ApiBaseUrl = url
        PrideTor.RegistrationApi.AuthApiBaseUrl = url
        DRALETIX.strFY = "2025-2026"
    End Sub

    ' Every test begins where frmMainForm_Load begins: DEMO, nothing registered.
    <SetUp>
    Public Sub Demo()
        DRALETIX.LicenseType = DRALETIX.License_Type.DEMO_ACTIVE
        DRALETIX.IsLicenseBlocked = False
        PrideTor.RegistrationApi.CrmAuthToken = Nothing
        TestSupport.Exec("DELETE FROM RegistrationDetails")
    End Sub

    Private Function Registered() As Integer
        Return CInt(TestSupport.Exec("SELECT COUNT(*) FROM RegistrationDetails WHERE FY = @p0", DRALETIX.LicenseCheckFY))
    End Function

    ' An empty ServerPCName takes the server's branch on any machine: the old licence file, then
    ' the licence server by TPCRN.
    <Test>
    Public Sub EmptyRegistrationLeavesDemo()
        Dim tool As New LicenseTool
        tool.CheckLicenseFromDB("", DRALETIX.LicenseCheckFY)
        Assert.That(DRALETIX.LicenseType, Iz.EqualTo(DRALETIX.License_Type.DEMO_ACTIVE))
        Assert.That(Registered(), Iz.EqualTo(0))
    End Sub

    ' A registration of an earlier year is renewed online at start; the server's refusal is shown.
    <Test>
    Public Sub OnlineRenewalIsRefused()
        TestSupport.Exec("INSERT INTO RegistrationDetails (UserID, Location, Password, FY, SiteKey) VALUES (@p0, @p1, @p2, @p3, @p4)", "user1", "Pune", "pwd", "2024-2025", SiteKey)
        Dim seen = TestSupport.AnswerDialogs(Sub()
                                                 Dim tool As New LicenseTool
                                                 tool.CheckLicenseFromDB("", DRALETIX.LicenseCheckFY)
                                             End Sub)
        Assert.That(seen.Count, Iz.EqualTo(1))
        Assert.That(seen(0), Does.Not.Contain("Activated").And.Not.Contain("Updated"))
        Assert.That(DRALETIX.LicenseType, Iz.EqualTo(DRALETIX.License_Type.DEMO_ACTIVE))
        Assert.That(Registered(), Iz.EqualTo(0))
    End Sub

    ' The activation window the start shows in DEMO: Product Activation, once the site key is
    ' found, opens the licence-file import; closing it leaves DEMO.
    <Test>
    Public Sub ActivationWindowLeavesDemo()
        Dim frm = frmRegistration.DefInstance
        frm.Show()
        Dim until = Date.Now.AddSeconds(10)
        While frm.txtSiteKey.Text = "" AndAlso Date.Now < until
            Windows.Forms.Application.DoEvents()
        End While
        Dim seen = TestSupport.AnswerDialogs(Sub() TestSupport.Click(frm.butActivate))
        frm.Close()
        Assert.That(seen, Iz.EqualTo({"frmImportLicense"}))
        Assert.That(DRALETIX.LicenseType, Iz.EqualTo(DRALETIX.License_Type.DEMO_ACTIVE))
    End Sub

    ' Opens a generator (closing what its Load reports) and runs its button for a company with one
    ' tagging row; the generator clears the company's tagging rows only past its licence check.
    Private Function Generate(frm As Form, button As Button, company As Integer, nature As Byte, ByRef tagsLeft As Integer) As List(Of String)
        TestSupport.Exec("DELETE FROM ElementTagging")
        TestSupport.Exec("INSERT INTO ElementTagging (CompanyID, ElementName) VALUES (@p0, @p1)", company, "Kept")
        DRALETIX.intCompanyID = company
        DRALETIX.intNatureOfReport = nature
        TestSupport.AnswerDialogs(Sub() frm.Show())
        Dim seen = TestSupport.AnswerDialogs(Sub() TestSupport.Click(button))
        tagsLeft = CInt(TestSupport.Exec("SELECT COUNT(*) FROM ElementTagging"))
        Return seen
    End Function

    <TestCase(2, 0, True)>
    <TestCase(1, 1, True)>
    <TestCase(1, 0, False)>
    Public Sub FinancialGeneratorInDemoServesOnlyCompanyOneStandalone(company As Integer, nature As Byte, refused As Boolean)
        Dim frm = MyProject.Forms.frmGenerateInstanceDocument
        Dim left As Integer
        Dim seen = Generate(frm, frm.btnGenerateFinancialStatementInstanceDocument, company, nature, left)
        Assert.That(seen.Any(Function(s) s.Contains("Demo Version")), Iz.EqualTo(refused))
        Assert.That(left, Iz.EqualTo(If(refused, 1, 0)))
    End Sub

    <Test>
    Public Sub CostGeneratorInDemoNeverGenerates()
        Dim frm = MyProject.Forms.frmGenerateInstanceDocumentCost
        Dim left As Integer
        Dim seen = Generate(frm, frm.btnGenerateCostAudit, 1, 0, left)
        Assert.That(seen.Count, Iz.EqualTo(1))
        Assert.That(seen(0), Does.Contain("Demo Version"))
        Assert.That(left, Iz.EqualTo(1))
    End Sub
End Class
