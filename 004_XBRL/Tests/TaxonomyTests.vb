Imports System.IO
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel
Imports XBRL
Imports XBRL.My

' The taxonomy reference rows ship with the database (Data\GalreRen XBRL 2012 Taxonomy.sql).
' With them the financial generator writes the facts of saved form data, Find Schedule Name finds an
' element's schedule, and the old and cost Excel imports store each amount in its own year (the new
' template: ExcelImportTests). Needs the SQL Server stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class TaxonomyTests
    Const DBName As String = "TaxonomyTests"

    ' A script of src\Data, which the build turns into the program's database.
    Friend Shared Function Script(name As String) As String
        Return File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "src", "Data", name))
    End Function

    ' For a fixture whose database holds only its own tables: the schema's CREATE TABLE of the
    ' taxonomy tables, then their shipped rows.
    Friend Shared Function TaxonomyTables() As String()
        Dim schema = Script("GalreRen XBRL 2012.sql")
        Dim creates = Regex.Matches(schema, "CREATE TABLE \[dbo\]\.\[(Taxonomy-2016|Label Defination2016|BusinessRule2016|ElementNameWithSchedule2016|Cost - [^\]]*(Taxonomy|Label|BusinessRule|ElementNameWithSchedule)[^\]]*)\] \(.*?\n\)", RegexOptions.Singleline)
        Return creates.Cast(Of Match)().Select(Function(m) m.Value).Concat({Script("GalreRen XBRL 2012 Taxonomy.sql")}).ToArray()
    End Function

    ' Fills the program's taxonomy, label and mandatory tables from the database as the company
    ' index does when the program starts.
    Friend Shared Sub LoadTaxonomy()
        DRALETIX.dtBusinessRule = New DataTable
        DRALETIX.dtBusinessRuleCost = New DataTable
        DRALETIX.dtTaxonomy = New DataTable
        DRALETIX.dtTaxonomyCost = New DataTable
        DRALETIX.dtLabelDefination = New DataTable
        DRALETIX.dtLabelDefinationCost = New DataTable
        Using f As New frmCompanyIndex
            GetType(frmCompanyIndex).GetMethod("LoadTaxonomy", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, Nothing)
        End Using
    End Sub

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        TestSupport.OpenFreshDatabase(DBName, Script("GalreRen XBRL 2012.sql"), Script("GalreRen XBRL 2012 Taxonomy.sql"))
        LoadTaxonomy()
        DRALETIX.intCompanyID = 1
        DRALETIX.strFY = "2025-2026"
        DRALETIX.strPreviousYear = "2024-2025"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
    End Sub

    ' Answers a window a click opens: a message box is noted and closed with its first button; a
    ' file dialog or an input box gets typed in its box and its Save or OK button pressed.
    Private Shared Sub Answer(f As Form, typed As String, seen As List(Of String))
        Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then
            seen.Add(CStr(text.GetValue(f)))
            f.Controls.OfType(Of Button)().First().PerformClick()
            Return
        End If
        Dim all As New List(Of Control)
        Dim q As New Queue(Of Control)({f})
        While q.Count > 0
            Dim c = q.Dequeue()
            all.Add(c)
            For Each k As Control In c.Controls
                q.Enqueue(k)
            Next
        End While
        Dim box As Control = all.OfType(Of ComboBox)().FirstOrDefault(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown)
        If box Is Nothing Then box = all.OfType(Of TextBox)().First()
        box.Text = typed
        all.OfType(Of Button)().First(Function(b) {"Save", "OK"}.Contains(b.Text.Replace("&", ""))).PerformClick()
    End Sub

    ' Values saved in the Balance Sheet reach the instance document that the Generate button
    ' writes for company 1 (standalone, DEMO), under the period contexts of their years.
    <Test>
    Public Sub FinancialInstanceHoldsTheSavedBalanceSheet()
        Dim bs As New frmBalanceSheet
        TestSupport.Open(bs)
        Dim r = Enumerable.Range(0, bs.sprBalanceSheet_Sheet1.RowCount).First(Function(i) CStr(bs.sprBalanceSheet_Sheet1.Cells(i, 0).Tag).Trim() = "MoneyReceivedAgainstShareWarrants")
        bs.sprBalanceSheet_Sheet1.Cells(r, 1).Text = "1234567"
        bs.sprBalanceSheet_Sheet1.Cells(r, 2).Text = "7654321"
        Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Click(bs.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        bs.Close()

        ' The company as the company index shows it, and the date format frmMainForm_Load sets.
        Dim ci = MyProject.Forms.frmCompanyIndex
        ci.txtCompanyName.Text = "Alpha Traders Private Limited"
        ci.mskStartDate.Text = "01/04/2025" : ci.mskEndDate.Text = "31/03/2026"
        ci.mskStartDatePY.Text = "01/04/2024" : ci.mskEndDatePY.Text = "31/03/2025"
        DRALETIX.strCompanyLevelsOfRounding = "Actual"
        DRALETIX.LicenseType = DRALETIX.License_Type.DEMO_ACTIVE
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Dim cult = CType(culture.Clone(), Globalization.CultureInfo)
        cult.DateTimeFormat.ShortDatePattern = "dd/MM/yyyy"
        cult.DateTimeFormat.DateSeparator = "/"
        Threading.Thread.CurrentThread.CurrentCulture = cult
        Directory.CreateDirectory(Path.Combine(Windows.Forms.Application.StartupPath, "temp"))
        Dim file = Path.Combine(Path.GetTempPath(), "instance-" & Guid.NewGuid().ToString("N") & ".xml")
        Dim seen As New List(Of String)
        Dim gen = MyProject.Forms.frmGenerateInstanceDocument
        Try
            TestSupport.AnswerDialogs(Sub() gen.Show())
            TestSupport.AnswerDialogs(Sub() TestSupport.Click(gen.btnGenerateFinancialStatementInstanceDocument), answerWindow:=Sub(f) Answer(f, file, seen))
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
            gen.Close()
            MyProject.Forms.frmCompanyIndex = Nothing
        End Try
        Assert.That(seen.Last(), Does.Contain("Created Successfully"))
        Assert.That(seen.Where(Function(s) s.Contains("Index was outside")), Iz.Empty)
        Dim text = IO.File.ReadAllText(file)
        StringAssert.Contains("contextRef=""I2026"" unitRef=""INR"">1234567</in-gaap:MoneyReceivedAgainstShareWarrants>", text)
        StringAssert.Contains("contextRef=""I2025"" unitRef=""INR"">7654321</in-gaap:MoneyReceivedAgainstShareWarrants>", text)
    End Sub

    ' The balance sheet rows given (element, this year, last year) of company 9 written by the
    ' generator's WriteSchedule inside a root, with its contexts taken as written already; the
    ' messages it shows go to seen.
    Private Shared Function BalanceSheetFacts(seen As List(Of String), ParamArray rows As String()()) As Xml.XmlElement
        Return ScheduleFacts("BalanceSheetFY12", seen, rows)
    End Function

    ' The same for the rows of another schedule table.
    Private Shared Function ScheduleFacts(table As String, seen As List(Of String), ParamArray rows As String()()) As Xml.XmlElement
        For Each r In rows
            TestSupport.Exec("INSERT INTO [" & table & "] (CompanyID, FY, ReportType, ElementName, CYAmount, PYAmount) VALUES (9, @p0, 0, @p1, @p2, @p3)", DRALETIX.strFY, r(0), r(1), r(2))
        Next
        DRALETIX.intCompanyID = 9
        DRALETIX.LoadMandatoryElement()
        Dim gen As New frmGenerateInstanceDocument
        Call New SqlDataAdapter("Select * From ElementTagging Where CompanyID = 9", DRALETIX.cnDraleTix).Fill(gen.dsElementTaging, "ElementTagging")
        Call New SqlDataAdapter("Select * From ContextReference Where CompanyID = 9", DRALETIX.cnDraleTix).Fill(gen.dsContextReference, "ContextReference")
        gen.dtElementTaging = gen.dsElementTaging.Tables("ElementTagging")
        gen.dtContextReference = gen.dsContextReference.Tables("ContextReference")
        For Each c In {"I2026", "D2026", "I2025", "D2025"}
            Dim row = gen.dtContextReference.NewRow()
            row("ContextReference") = c
            gen.dtContextReference.Rows.Add(row)
        Next
        Dim sw As New StringWriter
        Dim w As New Xml.XmlTextWriter(sw)
        w.WriteStartElement("xbrli:xbrl")
        Try
            seen.AddRange(TestSupport.AnswerDialogs(Sub() GetType(frmGenerateInstanceDocument).GetMethod("WriteSchedule", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(gen, New Object() {table, w, 0L, "0"})))
            w.WriteEndElement()
        Finally
            DRALETIX.intCompanyID = 1
            TestSupport.Exec("DELETE FROM [" & table & "] WHERE CompanyID = 9")
            gen.Dispose()
            MyProject.Forms.frmCompanyIndex = Nothing
        End Try
        Dim doc As New Xml.XmlDocument
        doc.Load(New Xml.XmlTextReader(New StringReader(sw.ToString())) With {.Namespaces = False})
        Return doc.DocumentElement
    End Function

    ' A row with this year's amount, then a row with both years' amounts, make three facts, each
    ' with an id of its own.
    <Test>
    Public Sub BalanceSheetFactsEachHaveTheirOwnId()
        Dim root = BalanceSheetFacts(New List(Of String), {"MoneyReceivedAgainstShareWarrants", "100", ""}, {"TradePayables", "200", "180"})
        Dim ids = root.ChildNodes.Cast(Of Xml.XmlElement)().Select(Function(x) x.GetAttribute("id")).ToList()
        Assert.That(ids.Count, Iz.EqualTo(3))
        Assert.That(ids, Iz.Unique)
    End Sub

    ' The CSR note's last-year amount, which only the generator's second previous-year pass
    ' writes, has the decimals that this year's has.
    <Test>
    Public Sub LastYearsMonetaryFactHasItsDecimals()
        Dim root = ScheduleFacts("NotesCorporateSocialResponsibility", New List(Of String), {"AmountCSRSpentForFinancialYear", "500", "400"})
        Assert.That(root.ChildNodes.Cast(Of Xml.XmlElement)().Select(Function(x) x.GetAttribute("decimals")), Iz.EqualTo({"0", "0"}))
    End Sub

    ' The amalgamation note's last-year amount of an instant element is dated at the end of last
    ' year, not at the end of this year.
    <Test>
    Public Sub LastYearsInstantFactHasLastYearsContext()
        Dim root = ScheduleFacts("NotesAmalgamationFY12", New List(Of String), {"PrincipalDueRemainingUnpaid", "500", "400"})
        Assert.That(root.ChildNodes.Cast(Of Xml.XmlElement)().Select(Function(x) x.GetAttribute("contextRef")), Iz.EqualTo({"I2026", "I2025"}))
    End Sub

    ' A date that cannot be read is reported; the fact after it still goes inside the root.
    <Test>
    Public Sub UnreadableDateLeavesTheNextFactInsideTheRoot()
        Dim seen As New List(Of String)
        Dim root = BalanceSheetFacts(seen, {"DateOfStartOfReportingPeriod", "not a date", ""}, {"MoneyReceivedAgainstShareWarrants", "100", ""})
        Assert.That(seen, Has.Some.Contains("DateOfStartOfReportingPeriod"))
        Assert.That(root.ChildNodes.Cast(Of Xml.XmlNode)().Select(Function(x) x.Name), Iz.EqualTo({"in-gaap:DateOfStartOfReportingPeriod", "in-gaap:MoneyReceivedAgainstShareWarrants"}))
    End Sub

    ' Tools > Find Schedule Name from Element shows the schedule of the element typed.
    <Test>
    Public Sub FindScheduleNameShowsTheElementsSchedule()
        Dim seen As New List(Of String)
        TestSupport.AnswerDialogs(Sub() GetType(frmMainForm).GetMethod("FindScheduleNameForElementToolStripMenuItem_Click", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(MyProject.Forms.frmMainForm, {Nothing, EventArgs.Empty}),
                                  answerWindow:=Sub(f) Answer(f, "TradePayables", seen))
        Assert.That(seen.Count, Iz.EqualTo(1))
        StringAssert.StartsWith("[100100] Balance sheet", seen(0))
    End Sub

    ' Old template: the standard label in column A maps to its element; B is this year, C the last.
    ' Cost template: the element itself in column A; C is this year, D the last. The workbook has
    ' the template's number of sheets, the data row at row 4 of the sheet the schedule reads; a
    ' next row's label with an apostrophe does not stop the schedule.
    <TestCase("frmImportFromExcellOld", 102, "Balance Sheet", "Trade payables", 1, "[100100] Balance Sheet", "BalanceSheetFY12", "TradePayables")>
    <TestCase("frmImportFromExcellOld", 102, "Earnings Per Share", "ProfitLossForPeriod-Total", 1, "[300300] Notes - Earnings Per Share", "NotesEarningPerShare", "ProfitLossForPeriodTotal")>
    <TestCase("frmImportFromExcellXBRLCOST", 23, "100400 Fin Posi And Ratio Analy", "ShareCapital", 2, "[100400] Financial position and ratio analysis", "Cost - FinancialPositionandRatioAnalysis", "ShareCapital")>
    <TestCase("frmImportFromExcellXBRLCOST", 23, "100400 Fin Posi And Ratio Analy", "ShareCapital", 2, "[100400] Financial position and ratio analysis", "Cost - FinancialPositionandRatioAnalysis", "ShareCapital", "Auditor's remarks")>
    Public Sub TemplateStoresEachAmountInItsYear(form As String, sheets As Integer, sheet As String, label As String, cyColumn As Integer, title As String, table As String, element As String, Optional nextLabel As String = "")
        Dim file = Template(sheets, sheet,
            Sub(sh)
                Dim row = sh.CreateRow(3)
                row.CreateCell(0).SetCellValue(label)
                row.CreateCell(cyColumn).SetCellValue(1250.75)
                row.CreateCell(cyColumn + 1).SetCellValue(980)
                If nextLabel <> "" Then sh.CreateRow(4).CreateCell(0).SetCellValue(nextLabel)
            End Sub)
        Assert.That(ImportSchedule(form, file, title), Iz.EqualTo({"Import Process Completed"}))

        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT CYAmount, PYAmount FROM [" & table & "] WHERE CompanyID = 1 AND FY = '2025-2026' AND ElementName = @e", DRALETIX.cnDraleTix)
            da.SelectCommand.Parameters.AddWithValue("@e", element)
            da.Fill(dt)
        End Using
        Assert.That(dt.Rows.Cast(Of DataRow)().Single().ItemArray, Iz.EqualTo({"1250.75", "980"}))
    End Sub

    ' A workbook of the template's number of sheets, the fifth named sheet and filled by fill.
    Friend Shared Function Template(sheets As Integer, sheet As String, fill As Action(Of NPOI.SS.UserModel.ISheet)) As String
        Dim wb As New HSSFWorkbook
        For i = 1 To sheets
            wb.CreateSheet(If(i = 5, sheet, "Sheet" & i))
        Next
        fill(wb.GetSheet(sheet))
        Dim file = Path.GetTempFileName() & ".xls"
        Using fs = IO.File.Create(file)
            wb.Write(fs)
        End Using
        Return file
    End Function

    ' The import form as the Forms menu opens it; only the schedule titled title ticked, then
    ' Import. Gives the messages shown.
    Friend Shared Function ImportSchedule(form As String, file As String, title As String) As List(Of String)
        Dim frm = CType(MyProject.Forms.GetType().GetProperty(form).GetValue(MyProject.Forms), Form)
        Dim part = Function(name As String) frm.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
        frm.Show()
        CType(part("txtPath"), TextBox).Text = file
        CType(part("chkSelectAll"), CheckBox).Checked = True
        CType(part("chkSelectAll"), CheckBox).Checked = False
        Dim list = CType(part("sprSchedule_Sheet1"), FarPoint.Win.Spread.SheetView)
        list.Cells(Enumerable.Range(0, list.RowCount).First(Function(i) list.Cells(i, 1).Text.Trim() = title), 0).Value = True
        Dim seen = TestSupport.AnswerDialogs(Sub() TestSupport.Click(CType(part("btnImportExcel"), Button)))
        frm.Close()
        Return seen
    End Function

    ' Cost template, a table read row by row (incomes not considered in the profit reconciliation):
    ' a row label only the cost labels know, or a column header only the general labels know, is
    ' read like any other, and the row is stored under its member.
    <TestCase("Other comprehensive income", "Particulars")>
    <TestCase("Interest received", "Revenue")>
    Public Sub CostTableTakesLabelsOfEitherTaxonomy(label As String, header As String)
        Dim file = Template(23, "100360a PR-Details of Income",
            Sub(sh)
                sh.CreateRow(0).CreateCell(0).SetCellValue(header)
                sh.GetRow(0).CreateCell(1).SetCellValue("Amount")
                sh.CreateRow(2).CreateCell(0).SetCellValue(label)
                sh.GetRow(2).CreateCell(1).SetCellValue(100)
            End Sub)
        Assert.That(ImportSchedule("frmImportFromExcellXBRLCOST", file, "[100360a] Profit reconciliation-Details of incomes not considered"), Iz.EqualTo({"Import Process Completed"}))
        Assert.That(TestSupport.Exec("SELECT AmountOfIncomesNotConsideredInCostAccounts FROM [Cost - ProfitReconciliationDetailsOfIncomesNotConsidered] WHERE MemberName = @p0", label), Iz.EqualTo("100"))
    End Sub

    ' Cost template, the subsidiaries note: a subsidiary's row, from row 5, keeps the amount
    ' guaranteed for it (column 35).
    <Test>
    Public Sub CostSubsidiaryRowKeepsAmountGuaranteed()
        Dim file = Template(5, "Subsidiaries",
            Sub(sh)
                Dim row = sh.CreateRow(4)
                row.CreateCell(0).SetCellValue("Alpha Subsidiary Ltd")
                row.CreateCell(34).SetCellValue(2500)
            End Sub)
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        Dim frm = MyProject.Forms.frmImportFromExcellXBRLCOST
        frm.GetType().GetField("Sheet", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, xl.Workbooks.Open(file).Sheets("Subsidiaries"))
        Try
            Dim seen = TestSupport.AnswerDialogs(Sub() frm.GetType().GetMethod("ImportDetailsOfNotesSubsidiaryInformation", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing))
            Assert.That(seen, Iz.Empty)
        Finally
            xl.Quit()
        End Try
        Assert.That(TestSupport.Exec("SELECT AmountGuaranteedSubsidiary FROM [NoteSubsidiaryInformation] WHERE NameOfSubsidiary = @p0", "Alpha Subsidiary Ltd"), Iz.EqualTo("2500"))
    End Sub

    ' Old template, a notes table read row by row (director remuneration): a heading row whose label
    ' ends in "Abstract" is not a data row, so only the director under it is stored.
    <Test>
    Public Sub OldTemplateTableLeavesOutAbstractHeadingRows()
        Dim file = Template(102, "DirectorRemunAndOtherInfo",
            Sub(sh)
                sh.CreateRow(3).CreateCell(0).SetCellValue("Details Of Directors Abstract")
                sh.CreateRow(4).CreateCell(0).SetCellValue("Ravi Kumar")
            End Sub)
        Assert.That(ImportSchedule("frmImportFromExcellOld", file, "[300700] Notes - Director Remuneration And Other Information"), Iz.EqualTo({"Import Process Completed"}))

        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT AllowancesDirector FROM [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector] WHERE CompanyID = 1 AND FY = '2025-2026'", DRALETIX.cnDraleTix)
            da.Fill(dt)
        End Using
        Assert.That(dt.Rows.Cast(Of DataRow)().Select(Function(r) CStr(r(0))), Iz.EqualTo({"Ravi Kumar"}))
    End Sub
End Class
