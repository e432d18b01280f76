Imports System.IO
Imports XBRL
Imports XBRL.My

' The company index's own controls: a toolbar button, the signatories, the Director Details
' and Principal Product & Services grids, and the company list of a user other than ADMIN. Needs the
' SQL Server stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class CompanyIndexTests
    Const FY As String = "2025-2026"

    ' The program's own database (schema and taxonomy rows); company 1, standalone, added through the
    ' index as ADMIN in DEMO.
    <OneTimeSetUp>
    Public Sub FreshDatabase()
        TestSupport.OpenFreshDatabase("CompanyIndexTests", TaxonomyTests.Script("GalreRen XBRL 2012.sql"), TaxonomyTests.Script("GalreRen XBRL 2012 Taxonomy.sql"))
        TaxonomyTests.LoadTaxonomy()
        DRALETIX.LicenseType = DRALETIX.License_Type.DEMO_ACTIVE
        DRALETIX.blnAdminLevel = True
        DRALETIX.strLoginUserName = "ADMIN"
        Dim ci = Index()
        ci.txtCompanyName.Text = "Alpha Ltd"
        ci.cboNatureOfReport.Text = "Standalone"
        TestSupport.Click(ci.btnAddSave)
        Assert.That(DRALETIX.intCompanyID, Iz.EqualTo(1))
    End Sub

    ' Selecting a company enabled the main window's menu: later fixtures get a new main window, and
    ' no taxonomy loaded.
    <OneTimeTearDown>
    Public Sub CloseIndex()
        MyProject.Forms.frmCompanyIndex = Nothing
        MyProject.Forms.frmMainForm = Nothing
        DRALETIX.dtBusinessRule = New DataTable : DRALETIX.dtBusinessRuleCost = New DataTable
        DRALETIX.dtTaxonomy = New DataTable : DRALETIX.dtTaxonomyCost = New DataTable
        DRALETIX.dtLabelDefination = New DataTable : DRALETIX.dtLabelDefinationCost = New DataTable
        DRALETIX.dtMandatory = New DataTable : DRALETIX.dtMandatoryCost = New DataTable
    End Sub

    ' The company index as the program shows it after login; a new one, as after a restart, when asked.
    Private Shared Function Index(Optional restart As Boolean = False) As frmCompanyIndex
        If restart Then MyProject.Forms.frmCompanyIndex = Nothing
        Dim ci = MyProject.Forms.frmCompanyIndex
        If Not ci.Visible Then TestSupport.Open(ci)
        Return ci
    End Function

    ' Selects a company in the list as a click does; the list gets its window first (its form has none
    ' while the main window stays hidden, and a list without one keeps no selection).
    Private Shared Sub SelectCompany(ci As frmCompanyIndex, name As String)
        ci.lstCompanyList.Handle.ToString()
        ci.lstCompanyList.Items.Cast(Of ListViewItem)().First(Function(i) i.Text = name).Selected = True
    End Sub

    <Test>
    Public Sub CreateInstanceDocumentButtonOpensTheGenerator()
        Dim ci = Index()
        Dim seen = TestSupport.AnswerDialogs(Sub() ci.ToolStripCreateInstanceDocument.PerformClick())
        Assert.That(seen, Has.Member("frmGenerateInstanceDocument"))
    End Sub

    <Test>
    Public Sub SignatoriesComeBackAfterRestart()
        Dim ci = Index()
        SelectCompany(ci, "Alpha Ltd")
        ci.chkDirector.Checked = False
        ci.chkCFO.Checked = True
        ci.mskDateOfSigningBalanceSheet.Text = "20/05/2026"
        TestSupport.Click(ci.btnAddSave)
        ci = Index(restart:=True)
        SelectCompany(ci, "Alpha Ltd")
        Assert.That({ci.chkDirector.Checked, ci.chkCS.Checked, ci.chkCFO.Checked, ci.chkManager.Checked}, Iz.EqualTo({False, False, True, False}))
        Assert.That(ci.mskDateOfSigningBalanceSheet.Text, Iz.EqualTo("20/05/2026"))
    End Sub

    ' A director typed into the Director Details grid and saved with the company is written by the
    ' generator's signatory block, once a signatory row of the year names him (as the Excel import's
    ' signatory sheet writes it).
    <Test>
    Public Sub DirectorReachesTheGeneratorsSignatoryBlock()
        Dim ci = Index()
        SelectCompany(ci, "Alpha Ltd")
        ci.rdoDirectorDtls.Checked = True
        With ci.sprDirectorDetails_Sheet1
            .Cells(0, 0).Text = "01234567"
            .Cells(0, 1).Text = "Ravi"
            .Cells(0, 3).Text = "Shah"
            .Cells(0, 5).Text = "Director"
        End With
        ci.chkDirector.Checked = True
        ci.mskStartDate.Text = "01/04/2025"
        ci.mskEndDate.Text = "31/03/2026"
        TestSupport.Click(ci.btnAddSave)
        Assert.That(TestSupport.Exec("SELECT FullName FROM [Director Details] WHERE CompanyID = 1 AND DIN = @p0", "01234567"), Iz.EqualTo("Ravi Shah"))
        TestSupport.Exec("INSERT INTO [Signatory Director] (CompanyID, FY, ReportType, DirectorName, DateOfSigning) VALUES (1, @p0, 0, @p1, @p2)", FY, "Ravi Shah", "20/05/2026")

        Dim xml = Path.Combine(Path.GetTempPath(), "instance-" & Guid.NewGuid().ToString("N") & ".xml")
        Directory.CreateDirectory(Path.Combine(Windows.Forms.Application.StartupPath, "temp"))
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Dim gen = MyProject.Forms.frmGenerateInstanceDocument
        Try
            TestSupport.AnswerDialogs(Sub() gen.Show())
            TestSupport.AnswerDialogs(Sub() TestSupport.Click(gen.btnGenerateFinancialStatementInstanceDocument),
                                      answerWindow:=Sub(f)
                                                        If f.GetType().Name <> "DialogForm" Then f.Close() : Return
                                                        AllControls(f).OfType(Of ComboBox)().First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = xml
                                                        AllControls(f).OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = "Save").PerformClick()
                                                    End Sub)
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            gen.Close()
        End Try
        Dim text = File.ReadAllText(xml)
        Dim context = "contextRef=""D2026-DetailsOfDirectorsSigningFinancialStatementsTable1"">"
        StringAssert.Contains(context & "Ravi</in-gaap:FirstNameOfDirector>", text)
        StringAssert.Contains(context & "01234567</in-gaap:DirectorIdentificationNumberOfDirector>", text)
        StringAssert.Contains(context & "2026-05-20</in-gaap:DateOfSigningOfFinancialStatementsByDirector>", text)
    End Sub

    ' A product row typed for the year is saved under the keys the generator reads it by (company, FY,
    ' report type, year detail) and comes back when the company is selected again.
    <Test>
    Public Sub PrincipalProductComesBack()
        Dim ci = Index()
        SelectCompany(ci, "Alpha Ltd")
        ci.rdoPrincipalDtls.Checked = True
        With ci.sprPrincipalProduct_Sheet1
            .Cells(0, 0).Text = "8471"
            .Cells(0, 1).Text = "Laptops"
            .Cells(0, 3).Text = "1500000"
        End With
        TestSupport.Click(ci.btnAddSave)
        Assert.That(TestSupport.Exec("SELECT DescriptionOfProductOrServices FROM [Details of Product And ServicesFY12] WHERE CompanyID = 1 AND FY = @p0 AND ReportType = 0 AND YearDetail = @p0", FY), Iz.EqualTo("Laptops"))
        ci = Index(restart:=True)
        SelectCompany(ci, "Alpha Ltd")
        Assert.That(ci.sprPrincipalProduct_Sheet1.Cells(0, 3).Text, Iz.EqualTo("1500000"))
    End Sub

    ' A user other than ADMIN lists only the companies User Management permitted him (the row its Apply
    ' stores for a ticked company).
    <Test>
    Public Sub SecondUserSeesOnlyPermittedCompanies()
        Dim ci = Index()
        For Each name In {"Beta Ltd", "Gamma Ltd"}
            TestSupport.Click(ci.btnCancel)
            ci.txtCompanyName.Text = name
            TestSupport.Click(ci.btnAddSave)
        Next
        Dim beta = TestSupport.Exec("SELECT CompanyID FROM [CompanyInfo] WHERE CompanyName = @p0", "Beta Ltd")
        TestSupport.Exec("INSERT INTO [User Permissions] (UserID, CompanyID, Permission) VALUES (@p0, @p1, 1)", "Clerk1", beta)
        DRALETIX.strLoginUserName = "CLERK1"
        DRALETIX.blnAdminLevel = False
        Try
            ci = Index(restart:=True)
            Assert.That(ci.lstCompanyList.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text), Iz.EqualTo({"Beta Ltd"}))
        Finally
            DRALETIX.strLoginUserName = "ADMIN"
            DRALETIX.blnAdminLevel = True
        End Try
        ci = Index(restart:=True)
        Assert.That(ci.lstCompanyList.Items.Count, Iz.EqualTo(3))
    End Sub
End Class
