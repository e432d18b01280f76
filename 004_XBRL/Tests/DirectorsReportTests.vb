Imports System.Reflection
Imports XBRL

' [400400] Disclosures - Directors report. An element value and a director signing the
' board report, entered and saved, come back when the form is opened again. Needs the SQL Server
' stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class DirectorsReportTests
    Const Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        Const KeyColumns As String = "ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ReportType bit"
        OpenFreshDatabase("DirectorsReportTests",
            "CREATE TABLE [ManageXBRLForms] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID nvarchar(50), FY nvarchar(50), FormName nvarchar(200), ComputerName nvarchar(200), FormDescription nvarchar(max))",
            "CREATE TABLE [DisclosuresDirectorReport] (" & KeyColumns & ", ElementName nvarchar(max), CYAmount nvarchar(max), FootNotesCY nvarchar(max))",
            "CREATE TABLE [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] (" & KeyColumns & ", YearDetail nvarchar(50), FirstNameOfDirector nvarchar(max), MiddleNameOfDirector nvarchar(max), LastNameOfDirector nvarchar(max), DesignationOfDirector nvarchar(max), DirectorIdentificationNumberOfDirector nvarchar(max), DateOfSigningBoardReport nvarchar(max))")
        DRALETIX.intCompanyID = 11
        DRALETIX.strFY = "2024-2025"
        DRALETIX.strPreviousYear = "2023-2024"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
        DRALETIX.dtMandatory = New DataTable : DRALETIX.dtMandatory.Columns.Add("ElementName")
        DRALETIX.dtLabelDefination = New DataTable : DRALETIX.dtLabelDefination.Columns.Add("ElementName") : DRALETIX.dtLabelDefination.Columns.Add("StandardLabel")
    End Sub

    ' A new form, shown with its Load raised (TestSupport.Open; the main window stays hidden).
    Private Shared Function Open() As FrmDisclosuresDirectorsReport
        Dim f As New FrmDisclosuresDirectorsReport
        TestSupport.Open(f)
        Return f
    End Function

    ' The "Details" button of a main-grid row, current-year column.
    Private Shared Sub Details(f As FrmDisclosuresDirectorsReport, row As Integer)
        Dim e = Activator.CreateInstance(GetType(FarPoint.Win.Spread.EditorNotifyEventArgs), Flags, Nothing, {row, 1, Nothing}, Nothing)
        GetType(FrmDisclosuresDirectorsReport).GetMethod("SprDisclosure_ButtonClicked", Flags).Invoke(f, {f.sprDisclosure, e})
    End Sub

    <Test>
    Public Sub ElementValueComesBack()
        Dim f = Open()
        Assert.That(CStr(f.sprDisclosure_Sheet1.Cells(1, 0).Tag).Trim, Iz.EqualTo("DescriptionOfStateOfCompanysAffair"))
        f.sprDisclosure_Sheet1.Cells(1, 1).Text = "Profit rose"
        Assert.That(AnswerDialogs(Sub() Click(f.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        f.Close()
        Dim g = Open()
        Assert.That(g.sprDisclosure_Sheet1.Cells(1, 1).Text, Iz.EqualTo("Profit rose"))
        g.Close()
    End Sub

    <Test>
    Public Sub DirectorSigningBoardReportComesBack()
        Dim f = Open()
        Details(f, 131)
        Assert.That(f.LblFY.Text, Iz.EqualTo("2024-2025"))
        f.SprDirecorReport_Sheet1.Cells(0, 0).Text = "Asha"
        f.SprDirecorReport_Sheet1.Cells(0, 4).Text = "01234567"
        Assert.That(AnswerDialogs(Sub() Click(f.BtnDetailsSave)), Iz.EqualTo({"Saved Successfully"}))
        f.Close()
        Dim g = Open()
        Details(g, 131)
        Assert.That(g.SprDirecorReport_Sheet1.Cells(0, 0).Text, Iz.EqualTo("Asha"))
        Assert.That(g.SprDirecorReport_Sheet1.Cells(0, 4).Text, Iz.EqualTo("01234567"))
        g.Close()
    End Sub

    ' Auto-fill for all rows looks each row's DIN up on the registry's site in turn; with no answer
    ' from it (none can be had here) it returns and leaves the names empty. Its wait loop swallows
    ' the timeout's abort under Mono, so a timer still waiting after 10 s takes the browser to
    ' the blank page the loop waits for, and the test fails instead of hanging the run.
    <Test, Timeout(30000)>
    Public Sub AutoFillFromDinForAllRowsReturns()
        Dim f = Open()
        Details(f, 131)
        f.SprDirecorReport_Sheet1.Cells(0, 4).Text = "01234567"
        f.SprDirecorReport_Sheet1.Cells(1, 4).Text = "07654321"
        f.ActiveControl = f.SprDirecorReport
        Dim hung = False
        Dim guard As New Timer With {.Interval = 10000}
        AddHandler guard.Tick, Sub()
                                   guard.Stop()
                                   hung = True
                                   f.WebBrowser1.Navigate("http://mca.gov.in/mcafoportal/showVerifyDIN.do")
                               End Sub
        guard.Start()
        Assert.That(AnswerDialogs(Sub() f.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.PerformClick()), Iz.Empty)
        guard.Stop()
        Assert.That(hung, Iz.False, "still waiting for the lookup after 10 s")
        Assert.That({f.SprDirecorReport_Sheet1.Cells(0, 0).Text, f.SprDirecorReport_Sheet1.Cells(1, 0).Text}, Iz.EqualTo({"", ""}))
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub
End Class
