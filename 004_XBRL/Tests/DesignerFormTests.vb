Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports XBRL

' Forms whose designer body was lost. Each opens with its grids, and a value entered and
' saved comes back when the form is opened again; the cost generator refuses DEMO and, behind that
' check, writes the company's facts. Needs the SQL Server stand-in on 127.0.0.1:SQL_PORT; run under
' Xvfb. Every step that may open a modal window runs under TestSupport.AnswerDialogs.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class DesignerFormTests
    <OneTimeSetUp>
    Public Sub FreshDatabase()
        ' These tables exist before any form opens, because the forms and the generators read them
        ' on load.
        Dim creates As New List(Of String) From {
            "CREATE TABLE [ManageXBRLForms] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID nvarchar(50), FY nvarchar(50), FormName nvarchar(200), ComputerName nvarchar(200), FormDescription nvarchar(max))",
            "CREATE TABLE [ElementTagging] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, ElementName nvarchar(max), TAGName nvarchar(max), ContextRefence nvarchar(max), TableName nvarchar(max))",
            "CREATE TABLE [ContextReference] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ContextReference nvarchar(max))"}
        ' Each note table gets the same shape: one row per element, with current-year and
        ' previous-year amounts, report type and the two footnote columns.
        For Each t In {"NotesLeases", "NotesNonCurrentInvestmentFY12", "NotesImpairmentAssets", "NotesTangibleAssetsFY12", "ReservsAndSurplus", "NotesEmployeeBenefits", "Cost - GeneralInfo"}
            creates.Add("CREATE TABLE [" & t & "] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ElementName nvarchar(max), CYAmount nvarchar(max), PYAmount nvarchar(max), ReportType bit, FootNotesCY nvarchar(max), FootNotesPY nvarchar(max))")
        Next
        creates.AddRange(TaxonomyTests.TaxonomyTables())
        TestSupport.OpenFreshDatabase("DesignerFormTests", creates.ToArray())
        ' The tests below save and read under company 7 and these years unless a test sets other
        ' values and restores them.
        DRALETIX.intCompanyID = 7
        DRALETIX.strFY = "2024-2025"
        DRALETIX.strPreviousYear = "2023-2024"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
        ' The label, mandatory and taxonomy tables the forms look elements up in, as the program loads them.
        TaxonomyTests.LoadTaxonomy()
    End Sub

    ' The table a detail grid saves to, with one text column per tag (row tags or column tags).
    Private Shared Sub MakeTable(table As String, tags As IEnumerable(Of Object))
        ' Tags become strings, and empty ones are dropped (CStr of Nothing gives ""), as are
        ' repeats. For example, tags {"A", Nothing, "A", "B"} give ", [A] nvarchar(max), [B]
        ' nvarchar(max)".
        Dim cols = String.Join("", tags.Select(Function(t) CStr(t)).Where(Function(t) t <> "").Distinct().Select(Function(t) ", [" & t & "] nvarchar(max)"))
        ' The fixed key columns come first, and each tag column follows them.
        TestSupport.Exec("CREATE TABLE [" & table & "] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), YearDetail nvarchar(50), ReportType bit, MemberName nvarchar(max)" & cols & ")")
    End Sub

    ' Raises Load as showing the form does (its MDI parent is not shown here); no message may open.
    Private Shared Sub Open(f As Form)
        ' OnLoad is protected, so reflection raises Load without showing the form.
        Dim seen = TestSupport.AnswerDialogs(Sub() GetType(Form).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty}))
        Assert.That(seen, Iz.Empty, "messages on opening " & f.Name)
    End Sub

    Private Shared Sub Save(b As Button)
        ' A save passes only when the click raises exactly one message, reading "Saved
        ' Successfully".
        Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Click(b)), Iz.EqualTo({"Saved Successfully"}))
    End Sub

    ' Presses Space on a grid's button cell, as a user opening its detail grid does.
    Private Shared Sub PressButtonCell(spread As FpSpread, row As Integer, col As Integer)
        ' The active cell must be set first, because the key press acts on the active cell.
        spread.ActiveSheet.SetActiveCell(row, col)
        Dim seen = TestSupport.AnswerDialogs(Sub() PressKey(spread, Keys.Space))
        Assert.That(seen, Iz.Empty, "messages opening the detail grid")
    End Sub

    ' Opens a form, sets a cell through setValue, saves, closes; opens a new one and returns it.
    Private Shared Function SaveAndReopen(Of T As Form)(make As Func(Of T), sheet As Func(Of T, SheetView), saveButton As Func(Of T, Button),
                                                       setValue As Action(Of SheetView), Optional detail As Action(Of T) = Nothing) As T
        ' make builds a new instance each time, so the reopened form's values can only come from
        ' the database.
        Dim f = make()
        Open(f)
        ' detail runs on both forms before the value is set or read, since some sheets fill only
        ' after their detail grid is opened.
        If detail IsNot Nothing Then detail(f)
        setValue(sheet(f))
        Save(saveButton(f))
        f.Close()
        Dim g = make()
        Open(g)
        If detail IsNot Nothing Then detail(g)
        Return g
    End Function

    <Test>
    Public Sub ReconciliationOfIndirectTaxes2019MemberColumnComesBack()
        Dim f As New frmCostReconciliationOfIndirectTaxes2019
        ' A throwaway form supplies the row tags that name the detail table's columns, and it is
        ' closed before the real run.
        MakeTable("Cost - ReconciliationOfIndirectTaxesDetails2019", Enumerable.Range(0, f.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount).Select(Function(r) f.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows(r).Tag))
        f.Close()
        Dim g = SaveAndReopen(Function() New frmCostReconciliationOfIndirectTaxes2019, Function(x) x.sprTypeOfIndirectTaxesOfCompany_Sheet1, Function(x) x.btnSave,
                              Sub(s) s.Cells(1, 1).Value = 1250)
        ' The check compares only the start of the text, since the cell may format 1250 with
        ' decimals.
        Assert.That(g.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(1, 1).Text, Does.StartWith("1250"))
        g.Close()
    End Sub

    <Test>
    Public Sub LeasesAmountComesBack()
        ' Row 6, column 1 is the cell both the save and the reopened form use.
        Dim g = SaveAndReopen(Function() New frmNoteLeases, Function(x) x.sprNotes_Sheet1, Function(x) x.btnSave, Sub(s) s.Cells(6, 1).Value = 75)
        Assert.That(g.sprNotes_Sheet1.Cells(6, 1).Text, Does.StartWith("75"))
        g.Close()
    End Sub

    <Test>
    Public Sub NonCurrentInvestmentAmountComesBack()
        Dim g = SaveAndReopen(Function() New frmNotesNonCurrentInvestment, Function(x) x.sprNonCurrentInvestment_Sheet1, Function(x) x.btnSave, Sub(s) s.Cells(6, 2).Value = 310)
        Assert.That(g.sprNonCurrentInvestment_Sheet1.Cells(6, 2).Text, Does.StartWith("310"))
        g.Close()
    End Sub

    <Test>
    Public Sub ImpairmentNoteTextComesBack()
        Dim g = SaveAndReopen(Function() New frmNoteImpairmentofAssets, Function(x) x.sprImpairment_sheet1, Function(x) x.btnSave, Sub(s) s.Cells(0, 1).Value = "No impairment")
        Assert.That(CStr(g.sprImpairment_sheet1.Cells(0, 1).Value), Does.Contain("No impairment"))
        g.Close()
    End Sub

    <Test>
    Public Sub TangibleAssetsNoteTextComesBack()
        Dim g = SaveAndReopen(Function() New frmNotesTangibleAssests, Function(x) x.sprNotes_Sheet1, Function(x) x.btnSave, Sub(s) s.Cells(0, 2).Value = "Owned assets only")
        Assert.That(CStr(g.sprNotes_Sheet1.Cells(0, 2).Value), Does.Contain("Owned assets only"))
        g.Close()
    End Sub

    <Test>
    Public Sub ChangesInReservesRowComesBack()
        Dim f As New frmNotesReservesAndSurplus
        ' This detail grid is keyed by column header tags rather than by row tags.
        MakeTable("Notes ResurveAndSurplus - ChangesInReserveFY12", Enumerable.Range(0, f.sprStatemetofChangesInReserves_Sheet1.ColumnCount).Select(Function(c) f.sprStatemetofChangesInReserves_Sheet1.ColumnHeader.Columns(c).Tag))
        f.Close()
        Dim g = SaveAndReopen(Function() New frmNotesReservesAndSurplus, Function(x) x.sprStatemetofChangesInReserves_Sheet1, Function(x) x.btnsubmit,
                              Sub(s) s.Cells(1, 2).Value = 500, Sub(x) PressButtonCell(x.sprReservesAndSurplus, 2, 1))
        Assert.That(g.sprStatemetofChangesInReserves_Sheet1.Cells(1, 2).Text, Does.StartWith("500"))
        g.Close()
    End Sub

    <Test>
    Public Sub DefinedBenefitPlanAmountComesBack()
        Dim f As New frmNoteEmployeeBenefits
        MakeTable("NotesOfDefinedBenefitPlansFY12", Enumerable.Range(0, f.sprEmployeeBenefits_Sheet1.RowCount).Select(Function(r) f.sprEmployeeBenefits_Sheet1.Rows(r).Tag))
        f.Close()
        ' Row 101 lies deep in the detail grid, and it must survive the save as well.
        Dim g = SaveAndReopen(Function() New frmNoteEmployeeBenefits, Function(x) x.sprEmployeeBenefits_Sheet1, Function(x) x.btnsubmit,
                              Sub(s) s.Cells(101, 1).Value = 42, Sub(x) PressButtonCell(x.sprNotes, 2, 1))
        Assert.That(g.sprEmployeeBenefits_Sheet1.Cells(101, 1).Text, Does.StartWith("42"))
        g.Close()
    End Sub

    ' Another cell clicked while the footnote box is open: OK and Clear still act on the cell it was opened for.
    <Test>
    Public Sub EmployeeBenefitsFootnoteStaysOnTheCellItWasOpenedFor()
        Dim f As New frmNoteEmployeeBenefits
        Open(f)
        Dim s = f.sprNotes_Sheet1
        ' The footnote box is opened for cell (3,1); the active cell then moves to (5,1) before OK
        ' or Clear.
        s.SetActiveCell(3, 1)
        f.InsertFootNoteForElementToolStripMenuItem.PerformClick()
        f.txtFootNote.Text = "Multiemployer plan note"
        s.SetActiveCell(5, 1)
        TestSupport.Click(f.btnOk)
        Assert.That(s.Cells(3, 1).Note, Iz.EqualTo("Multiemployer plan note"))
        Assert.That(s.Cells(5, 1).Note, Iz.Null.Or.Empty)
        s.SetActiveCell(3, 1)
        f.InsertFootNoteForElementToolStripMenuItem.PerformClick()
        s.SetActiveCell(5, 1)
        TestSupport.Click(f.btnClear)
        Assert.That(s.Cells(3, 1).Note, Iz.Null.Or.Empty)
        ' Closing is wrapped so that any window it raises gets "No" as its answer.
        TestSupport.AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    <Test>
    Public Sub CostGeneratorRefusesDemoAndWritesTheCompanysFacts()
        ' Company 7 gets one general-information fact, which the schedule must write.
        TestSupport.Exec("INSERT INTO [Cost - GeneralInfo] (CompanyID, FY, ElementName, CYAmount, ReportType) VALUES (7, '2024-2025', 'NameOfCompany', 'Demo Co', 0)")
        Dim f As New frmGenerateInstanceDocumentCost
        Open(f)
        ' DEMO is set after the form has opened, so only the generate click meets the licence
        ' check.
        DRALETIX.LicenseType = License_Type.DEMO_ACTIVE
        Dim seen = TestSupport.AnswerDialogs(Sub() TestSupport.Click(f.btnGenerateCostAudit))
        ' Exactly one window means no file dialog followed the demo message.
        Assert.That(seen.Count, Iz.EqualTo(1), "the demo message only, no file dialog")
        StringAssert.StartsWith("This is Demo Version", seen(0))
        ' Behind the licence check: the tagging tables as the generate button loads them, then the schedule.
        Call New SqlDataAdapter("Select * From ElementTagging", DRALETIX.cnDraleTix).Fill(f.dsElementTaging, "ElementTagging")
        Call New SqlDataAdapter("Select * From ContextReference", DRALETIX.cnDraleTix).Fill(f.dsContextReference, "ContextReference")
        f.dtElementTaging = f.dsElementTaging.Tables("ElementTagging")
        f.dtContextReference = f.dsContextReference.Tables("ContextReference")
        For Each n In {"strCYStartDate", "strCYEndDate"}
            ' The private period fields are set by reflection; both hold the same value here.
            GetType(frmGenerateInstanceDocumentCost).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "01/04/2024")
        Next
        Dim sw As New IO.StringWriter
        Dim w As New Xml.XmlTextWriter(sw)
        ' An open root element gives the schedule somewhere to write, and the matching
        ' WriteEndElement closes it.
        w.WriteStartElement("xbrli:xbrl")
        ' The private method is called directly with the table name and the writer, bypassing the
        ' licence check above.
        GetType(frmGenerateInstanceDocumentCost).GetMethod("WriteSchedule", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {"Cost - GeneralInfo", w, 0L, "3"})
        w.WriteEndElement()
        StringAssert.Contains(">Demo Co</in-cost:NameOfCompany>", sw.ToString())
        f.Close()
    End Sub

    ' General information without the reporting period: the generator reports the failure, claims no
    ' success and leaves the company's tagging rows as they were.
    <Test>
    Public Sub CostGeneratorReportsAMissingPeriodInsteadOfSuccess()
        ' Company 8 has general information but no reporting-period rows.
        TestSupport.Exec("INSERT INTO [Cost - GeneralInfo] (CompanyID, FY, ElementName, CYAmount, ReportType) VALUES (8, '2024-2025', 'NameOfCompany', 'Gamma Co', 0)")
        ' This single tagging row for company 8 must still be the only one afterwards.
        TestSupport.Exec("INSERT INTO ElementTagging (CompanyID, ElementName) VALUES (8, 'Kept')")
        ' The licence and company are restored in Finally, so later tests see the fixture's state
        ' even if this one fails.
        Dim licence = DRALETIX.LicenseType
        DRALETIX.intCompanyID = 8
        DRALETIX.LicenseType = License_Type.LIC_GOLD
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "cost-" & Guid.NewGuid().ToString("N") & ".xml")
        Dim seen As New List(Of String)
        Dim f As New frmGenerateInstanceDocumentCost
        Try
            Open(f)
            TestSupport.AnswerDialogs(Sub() TestSupport.Click(f.btnGenerateCostAudit), answerWindow:=
                Sub(d)
                    ' A window with a msgbox_text field counts as a message: its text is recorded
                    ' and it is closed. Any other window is treated as the save dialog, where the
                    ' path goes into its editable combo box and Save is pressed.
                    Dim text = d.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    If text IsNot Nothing Then seen.Add(CStr(text.GetValue(d))) : d.Close() : Return
                    TestSupport.AllControls(d).OfType(Of ComboBox)().First(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown).Text = file
                    TestSupport.AllControls(d).OfType(Of Button)().First(Function(x) x.Text.Replace("&", "") = "Save").PerformClick()
                End Sub)
        Finally
            DRALETIX.intCompanyID = 7
            DRALETIX.LicenseType = licence
            f.Close()
        End Try
        Assert.That(seen, Has.None.Contains("Created Successfully"))
        Assert.That(seen, Has.Some.StartsWith("There is some problem in writing the Cost Audit document"))
        Assert.That(CInt(TestSupport.Exec("SELECT COUNT(*) FROM ElementTagging WHERE CompanyID = 8")), Iz.EqualTo(1))
    End Sub

    ' A fact whose date fails to convert, and a previous-year related-party context, leave no element
    ' open: the root written around each still closes last.
    <Test>
    Public Sub CostGeneratorLeavesNoElementOpen()
        ' The table has one tag column, and its only row holds text that is not a date.
        MakeTable("Cost - MaterialConsumedTest", {"DateOfStartOfReportingPeriod"})
        TestSupport.Exec("INSERT INTO [Cost - MaterialConsumedTest] (CompanyID, FY, YearDetail, ReportType, MemberName, DateOfStartOfReportingPeriod) VALUES (7, '2024-2025', '2024-2025', 0, 'Coal1Member', 'not a date')")
        Dim f As New frmGenerateInstanceDocumentCost
        Open(f)
        Call New SqlDataAdapter("Select * From ElementTagging", DRALETIX.cnDraleTix).Fill(f.dsElementTaging, "ElementTagging")
        Call New SqlDataAdapter("Select * From ContextReference", DRALETIX.cnDraleTix).Fill(f.dsContextReference, "ContextReference")
        f.dtElementTaging = f.dsElementTaging.Tables("ElementTagging")
        f.dtContextReference = f.dsContextReference.Tables("ContextReference")
        Const flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        For Each n In {"strCYStartDate", "strCYEndDate"}
            GetType(frmGenerateInstanceDocumentCost).GetField(n, flags).SetValue(f, "01/04/2024")
        Next
        ' Each argument list holds exactly one Nothing, marking where the writer goes.
        Dim calls As New Dictionary(Of String, Object()) From {
            {"WriteScheduleDetailsWithOneAxisWithoutMemberAndOtherWithMembers", New Object() {"Cost - MaterialConsumedTest", "IdentificationOfManufacturedProductOrServiceAxis", "DetailsOfMaterialConsumedOfManufacturedProductAxis", Nothing, 0L, "3", "NameOfManufacturedProduct", "2024-2025", 0, ""}},
            {"CreateContextReferenceNew", New Object() {"I", "2024", "Cost - RelatedPartyTransactions2015", "", Nothing, "SaleOfGoodsMember", "in-cost", "NameOfRelatedPartyAxis", "", "IdentificationDetailsForProductOrServiceAxis", "", "NatureOfRelatedPartyTransactionsAxis", "SaleOfGoodsMember", "1", "", False, "", "Party A", "Item B"}}}
        For Each c In calls
            Dim sw As New IO.StringWriter
            Dim w As New Xml.XmlTextWriter(sw)
            w.WriteStartElement("xbrli:xbrl")
            ' Array.IndexOf finds that Nothing (index 3 in the first list, 4 in the second); empty
            ' strings do not match it.
            c.Value(Array.IndexOf(c.Value, Nothing)) = w
            ' The call runs under AnswerDialogs, so a message raised by the failed conversion
            ' cannot block the test.
            TestSupport.AnswerDialogs(Sub() GetType(frmGenerateInstanceDocumentCost).GetMethod(c.Key, flags).Invoke(f, c.Value))
            w.WriteEndElement()
            ' If the method left an element open, WriteEndElement would close that element
            ' instead, and the text would not end with the root's closing tag.
            StringAssert.EndsWith("</xbrli:xbrl>", sw.ToString(), c.Key)
        Next
        f.Close()
    End Sub
End Class
