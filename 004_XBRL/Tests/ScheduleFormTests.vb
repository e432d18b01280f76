Imports FarPoint.Win.Spread
Imports XBRL

' The schedule forms the menus open. A row entered and saved in each comes back when the
' form is opened again. Needs the SQL Server stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ScheduleFormTests
    Const DBName As String = "ScheduleFormTests"

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        ' The program's own schema script and taxonomy rows, as its first run creates the database from them.
        TestSupport.OpenFreshDatabase(DBName, TaxonomyTests.Script("GalreRen XBRL 2012.sql"), TaxonomyTests.Script("GalreRen XBRL 2012 Taxonomy.sql"))
        TaxonomyTests.LoadTaxonomy()
        DRALETIX.intCompanyID = 9
        DRALETIX.strFY = "2024-2025"
        DRALETIX.strPreviousYear = "2023-2024"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
    End Sub

    ' Opens a form, types a value into row 0 of column col, saves, closes; then opens a new form
    ' and returns it (still open) for the caller to look at. The main window stays hidden here, so
    ' Mono makes no window for its children: Show raises no Load and PerformClick skips their
    ' (hidden) buttons; TestSupport's Open and Click raise both themselves.
    Private Function SaveAndReopen(Of T As Form)(make As Func(Of T), sheet As Func(Of T, SheetView), save As Func(Of T, Button),
                                                col As Integer, value As String,
                                                Optional before As Action(Of T) = Nothing) As T
        Dim f = make()
        TestSupport.Open(f)
        sheet(f).Cells(0, col).Text = value
        If before IsNot Nothing Then before(f)
        Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Click(save(f))).Count, Iz.EqualTo(1), "one message: saved")
        f.Close()
        Dim g = make()
        TestSupport.Open(g)
        Return g
    End Function

    <Test>
    Public Sub InvestmentsInAssociatesRowAndAnswerComeBack()
        Dim g = SaveAndReopen(Function() New frmNoteInvestmentsinAssociates, Function(f) f.sprInvestmentsInAssoc_Sheet1, Function(f) f.btnSave,
                              1, "Associate One", Sub(f) f.cboInvestment.SelectedIndex = 0)
        Assert.That(g.sprInvestmentsInAssoc_Sheet1.Cells(0, 1).Text, Iz.EqualTo("Associate One"))
        Assert.That(g.cboInvestment.Text, Iz.EqualTo("Yes"))
        g.Close()
    End Sub

    <Test>
    Public Sub RelatedPartyRowComesBackForItsYearOnly()
        Dim g = SaveAndReopen(Function() New frmNoteRelatedParties, Function(f) f.sprRelatedParty_Sheet1, Function(f) f.btnSave,
                              3, "U12345MH2001PLC000001")
        Assert.That(g.sprRelatedParty_Sheet1.Cells(0, 3).Text, Iz.EqualTo("U12345MH2001PLC000001"))
        g.cboFY.SelectedIndex = 1
        Assert.That(g.sprRelatedParty_Sheet1.Cells(0, 3).Text, Iz.EqualTo(""), "saved under the current year only")
        g.Close()
    End Sub

    ' A party and its transaction amounts saved in the form come back, and reach the financial
    ' generator's writer of the schedule, the amounts under the party's own context.
    <Test>
    Public Sub RelatedPartyTransactionsComeBackAndReachTheGenerator()
        Dim f = SaveAndReopen(Function() New frmNoteRelatedParties, Function(x) x.sprRelatedParty_Sheet1, Function(x) x.btnSave, 0, "Party One")
        PressDetails(f)
        f.sprRelatedPartyTransaction_Sheet1.Cells(0, 0).Text = "1500"
        Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Click(f.btnSaveTransaction)), Iz.EqualTo({"Saved Successfully"}))
        f.Close()
        Dim g As New frmNoteRelatedParties
        TestSupport.Open(g)
        PressDetails(g)
        Assert.That(g.sprRelatedPartyTransaction_Sheet1.Cells(0, 0).Text, Iz.EqualTo("1500"))
        g.Close()

        ' The generator's context dates.
        DRALETIX.strCompanyLevelsOfRounding = "Actual"
        XBRL.My.MyProject.Forms.frmCompanyIndex.mskStartDate.Text = "01/04/2024"
        XBRL.My.MyProject.Forms.frmCompanyIndex.mskEndDate.Text = "01/03/2025"
        Dim gen As New frmGenerateInstanceDocument
        Call New SqlClient.SqlDataAdapter("Select * From ElementTagging", DRALETIX.cnDraleTix).Fill(gen.dsElementTaging, "ElementTagging")
        Call New SqlClient.SqlDataAdapter("Select * From ContextReference", DRALETIX.cnDraleTix).Fill(gen.dsContextReference, "ContextReference")
        gen.dtElementTaging = gen.dsElementTaging.Tables("ElementTagging")
        gen.dtContextReference = gen.dsContextReference.Tables("ContextReference")
        Dim sw As New IO.StringWriter
        Dim w As New Xml.XmlTextWriter(sw)
        w.WriteStartElement("xbrli:xbrl")
        Try
            Assert.That(TestSupport.AnswerDialogs(Sub() GetType(frmGenerateInstanceDocument).GetMethod("WriteScheduleDetailsWithoutMember", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(gen,
                New Object() {"NotesDetailsOfRelatedPartyFY12", "CategoriesOfRelatedPartiesAxis", w, 0L, "0", "DisclosureOfRelationshipAndTransactionsBetweenRelatedPartiesTable", DRALETIX.strFY, -1, ""})), Iz.Empty)
        Finally
            XBRL.My.MyProject.Forms.frmCompanyIndex = Nothing
            gen.Dispose()
        End Try
        w.WriteEndElement()
        Dim ctx = "contextRef=""D2025-DisclosureOfRelationshipAndTransactionsBetweenRelatedPartiesTable1"""
        StringAssert.Contains(ctx & ">Party One</in-gaap:NameOfRelatedParty>", sw.ToString())
        StringAssert.Contains(ctx & " unitRef=""INR"">1500</in-gaap:PurchasesOfGoodsRelatedPartyTransactions>", sw.ToString())
    End Sub

    ' Presses Space on the Details button of the first party row, as a user opening its transactions.
    Private Shared Sub PressDetails(f As frmNoteRelatedParties)
        f.sprRelatedParty_Sheet1.SetActiveCell(0, 8)
        TestSupport.AnswerDialogs(Sub() PressKey(f.sprRelatedParty, Keys.Space))
        Assert.That(f.lblRowId.Text, Iz.EqualTo("0"), "the transactions of row 0 opened")
    End Sub

    <Test>
    Public Sub JointVentureRowsComeBack()
        Dim g = SaveAndReopen(Function() New frmNotesInvestmentsinointentures, Function(f) f.sprInvestmentsInJoint_sheet1, Function(f) f.btnSave,
                              5, "JV One", Sub(f) f.sprJointVenturesLiquidated_Sheet1.Cells(0, 0).Text = "JV Sold")
        Assert.That(g.sprInvestmentsInJoint_sheet1.Cells(0, 5).Text, Iz.EqualTo("JV One"))
        Assert.That(g.sprJointVenturesLiquidated_Sheet1.Cells(0, 0).Text, Iz.EqualTo("JV Sold"))
        g.Close()
    End Sub

    <Test>
    Public Sub ConsolidatedSubsidiaryRowComesBack()
        Dim g = SaveAndReopen(Function() New frmNotesConsolidateFinancialStatement, Function(f) f.sprSubsidiaries_Sheet1, Function(f) f.btnSave,
                              0, "Sub One")
        Assert.That(g.sprSubsidiaries_Sheet1.Cells(0, 0).Text, Iz.EqualTo("Sub One"))
        g.Close()
    End Sub

    <Test>
    Public Sub SubsidiaryInformationRowsComeBack()
        ' The generator writes the subsidiary rows only when the row of other information exists.
        Dim g = SaveAndReopen(Function() New frmNoteSubsidiaryInformation, Function(f) f.sprSubsidiary_Sheet1, Function(f) f.btnSave,
                              2, "U00000DL2010PTC000002", Sub(f) f.sprSubsidiaryOthers_Sheet1.Cells(0, 1).Text = "Yes")
        Assert.That(g.sprSubsidiary_Sheet1.Cells(0, 2).Text, Iz.EqualTo("U00000DL2010PTC000002"))
        Assert.That(g.sprSubsidiaryOthers_Sheet1.Cells(0, 1).Text, Iz.EqualTo("Yes"))
        g.Close()
    End Sub

    <Test>
    Public Sub AmalgamationRowComesBack()
        Dim g = SaveAndReopen(Function() New frmNoteAmalgamation, Function(f) f.sprAmalgamation_Sheet1, Function(f) f.btnSave,
                              0, "Amalgamating Co")
        Assert.That(g.sprAmalgamation_Sheet1.Cells(0, 0).Text, Iz.EqualTo("Amalgamating Co"))
        g.Close()
    End Sub

    ' A detail save that fails after its delete (a cell tag naming no column) keeps the stored rows.
    <Test>
    Public Sub CurrentInvestmentDetailsSurviveAFailedSave()
        TestSupport.Exec("INSERT INTO NotesDetailsCurrentInvestmentFY12 (CompanyID, FY, YearDetail, ReportType, CurrentInvestments) VALUES (9, @p0, @p0, 0, 'Stored')", DRALETIX.strFY)
        Dim s As New SheetView With {.RowCount = 1, .ColumnCount = 2}
        s.Cells(0, 0).Text = "New"
        s.Cells(0, 0).Tag = "NoSuchColumn"
        Dim f As New frmNotesCurrentInvestment
        TestSupport.AnswerDialogs(Sub() GetType(frmNotesCurrentInvestment).GetMethod("SaveHoriZontalSpreadDetailsCurrentInvestment", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {s, DRALETIX.strFY, DRALETIX.strFY, "NotesDetailsCurrentInvestmentFY12", 0}))
        f.Dispose()
        Assert.That(DRALETIX.blnSaved, Iz.False)
        Assert.That(TestSupport.Exec("SELECT CurrentInvestments FROM NotesDetailsCurrentInvestmentFY12 WHERE CompanyID = 9"), Iz.EqualTo("Stored"))
    End Sub

    ' Delete Row on the last current investment detail row keeps it when answered No; answered Yes
    ' it goes with its own partnership rows, not those of the row above.
    <Test>
    Public Sub CurrentInvestmentDeleteRowTakesItsOwnPartnershipRowsWhenConfirmed()
        For r = 0 To 1
            TestSupport.Exec("INSERT INTO NotesDetailsCurrentInvestmentInPartnershipFY12 (CompanyID, FY, YearDetail, ReportType, RelatedID) VALUES (9, @p0, @p0, 0, @p1)", DRALETIX.strFY, r.ToString)
        Next
        Dim f As New frmNotesCurrentInvestment
        TestSupport.Open(f)
        TestSupport.ClickButtonCell(f, "sprCurrentInvestment_ButtonClicked", f.sprCurrentInvestment, 4, 1)
        f.sprDetailsOfCurrentInvestment_Sheet1.RowCount = 2
        f.sprDetailsOfCurrentInvestment_Sheet1.SetActiveCell(1, 0)
        f.ActiveControl = f.sprDetailsOfCurrentInvestment
        Assert.That(TestSupport.AnswerDialogs(Sub() f.ToolStripMenuItem1.PerformClick(), "No").Count, Iz.EqualTo(1))
        Assert.That(f.sprDetailsOfCurrentInvestment_Sheet1.RowCount, Iz.EqualTo(2), "No keeps the row")
        TestSupport.AnswerDialogs(Sub() f.ToolStripMenuItem1.PerformClick(), "Yes")
        Assert.That(f.sprDetailsOfCurrentInvestment_Sheet1.RowCount, Iz.EqualTo(1))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM NotesDetailsCurrentInvestmentInPartnershipFY12 WHERE CompanyID = 9 AND RelatedID = '0'"), Iz.EqualTo(1))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM NotesDetailsCurrentInvestmentInPartnershipFY12 WHERE CompanyID = 9 AND RelatedID = '1'"), Iz.EqualTo(0))
        f.Close()
    End Sub

    ' Deleting the first non-current investment detail row moves the partnership rows of the rows
    ' below up with them.
    <Test>
    Public Sub NonCurrentInvestmentDeleteRowKeepsLaterPartnershipRowsWithTheirRows()
        For r = 0 To 2
            TestSupport.Exec("INSERT INTO NotesDetailsNonCurrentInvestmentInPartnershipFY12 (CompanyID, FY, YearDetail, ReportType, RelatedID, NameOfPartnershipFirmWhereNoncurrentInvestmentIsMade) VALUES (9, @p0, @p0, 0, @p1, @p2)", DRALETIX.strFY, r.ToString, "Firm " & r)
        Next
        Dim f As New frmNotesNonCurrentInvestment
        TestSupport.Open(f)
        TestSupport.ClickButtonCell(f, "sprNonCurrentInvestment_ButtonClicked", f.sprNonCurrentInvestment, 4, 1)
        f.sprDetailsOfNonCurrentInvestment_Sheet1.RowCount = 3
        f.sprDetailsOfNonCurrentInvestment_Sheet1.SetActiveCell(0, 0)
        f.ActiveControl = f.sprDetailsOfNonCurrentInvestment
        TestSupport.AnswerDialogs(Sub() f.ToolStripMenuItem1.PerformClick(), "Yes")
        f.Close()
        Dim w = " FROM NotesDetailsNonCurrentInvestmentInPartnershipFY12 WHERE CompanyID = 9 AND NameOfPartnershipFirmWhereNoncurrentInvestmentIsMade = "
        Assert.That(TestSupport.Exec("SELECT COUNT(*)" & w & "'Firm 0'"), Iz.EqualTo(0))
        Assert.That(TestSupport.Exec("SELECT RelatedID" & w & "'Firm 1'"), Iz.EqualTo("0"))
        Assert.That(TestSupport.Exec("SELECT RelatedID" & w & "'Firm 2'"), Iz.EqualTo("1"))
    End Sub

    ' The non-current investment details Delete answered No keeps the partnership rows; answered
    ' Yes takes them with the details.
    <Test>
    Public Sub NonCurrentInvestmentDetailsDeleteAnsweredNoKeepsPartnershipRows()
        TestSupport.Exec("INSERT INTO NotesDetailsNonCurrentInvestmentFY12 (CompanyID, FY, YearDetail, ReportType, NameOfBodyCorporateInWhomInvestmentHasBeenMade) VALUES (9, @p0, @p0, 0, 'Body')", DRALETIX.strFY)
        TestSupport.Exec("INSERT INTO NotesDetailsNonCurrentInvestmentInPartnershipFY12 (CompanyID, FY, YearDetail, ReportType, RelatedID) VALUES (9, @p0, @p0, 0, '0')", DRALETIX.strFY)
        Dim f As New frmNotesNonCurrentInvestment
        TestSupport.Open(f)
        TestSupport.ClickButtonCell(f, "sprNonCurrentInvestment_ButtonClicked", f.sprNonCurrentInvestment, 4, 1)
        Dim count = "SELECT COUNT(*) FROM NotesDetailsNonCurrentInvestmentInPartnershipFY12 WHERE CompanyID = 9"
        TestSupport.AnswerDialogs(Sub() TestSupport.Click(f.btnDeleteDetailsofNonCurrentInvestments), "No")
        Assert.That(TestSupport.Exec(count), Iz.GreaterThan(0))
        TestSupport.AnswerDialogs(Sub() TestSupport.Click(f.btnDeleteDetailsofNonCurrentInvestments), "Yes")
        Assert.That(TestSupport.Exec(count), Iz.EqualTo(0))
        f.Close()
    End Sub

    ' A stored disclosure record is appended to the other provisions disclosure grid as a new row.
    <Test>
    Public Sub OtherProvisionsDisclosureRecordLoadsIntoANewRow()
        TestSupport.Exec("INSERT INTO NotesOtherProvisionDiscloserFY12 (CompanyID, FY, YearDetail, ReportType, [OtherProvisions-Opening]) VALUES (9, @p0, @p0, 0, '125')", DRALETIX.strFY)
        Dim f As New frmNotesOtherProvisions
        Dim s = f.sprOtherProvisionsDiscloser_Sheet1
        Dim rows = s.RowCount
        Assert.That(TestSupport.AnswerDialogs(Sub() GetType(frmNotesOtherProvisions).GetMethod("LoadDiscloserDetails", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {s, DRALETIX.strFY, "NotesOtherProvisionDiscloserFY12"})), Iz.Empty)
        Assert.That(s.RowCount, Iz.EqualTo(rows + 1))
        Assert.That(s.Cells(rows, 1).Text, Does.StartWith("125"))
        f.Dispose()
    End Sub

    <Test>
    Public Sub CostRelatedPartyTransactionRowComesBack()
        Dim g = SaveAndReopen(Function() New frmCostRelatedPartyTransactions, Function(f) f.sprRelatedPartyTransactions_Sheet1, Function(f) f.btnSave,
                              6, "SaleOfProductMember")
        Assert.That(g.sprRelatedPartyTransactions_Sheet1.Cells(0, 6).Text, Iz.EqualTo("SaleOfProductMember"))
        g.Close()
    End Sub
End Class
