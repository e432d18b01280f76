Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports NPOI.HSSF.UserModel
Imports XBRL
Imports XBRL.My

' The new-template Excel import through frmImportFromExcellNew, and ConvertToHTML's
' WebBrowser round trip. Needs the SQL Server stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ExcelImportTests
    Const DBName As String = "ExcelImportTests"

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        TestSupport.OpenFreshDatabase(DBName,
            {"CREATE TABLE [BalanceSheetFY12] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ReportType tinyint, ElementName nvarchar(max), CYAmount nvarchar(max), PYAmount nvarchar(max), FootNotesCY nvarchar(max), FootNotesPY nvarchar(max))",
             "CREATE TABLE [Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(10), YearDetail nvarchar(10), ReportType bit, CarryingAmountOfMaterialIntangibleAsset nvarchar(max), DescriptionOfMaterialIntangibleAsset nvarchar(max), MaterialIndividualIntangibleAssetsMember nvarchar(max), MemberName nvarchar(max), RemainingAmortizationPeriodOfMaterialIntangibleAsset nvarchar(max))",
             "CREATE TABLE [NotesChangesInAccountingPolicies] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ReportType tinyint, ElementName nvarchar(max), CYAmount nvarchar(max), PYAmount nvarchar(max), FootNotesCY nvarchar(max), FootNotesPY nvarchar(max))"}.Concat(TaxonomyTests.TaxonomyTables()).ToArray())
        DRALETIX.intCompanyID = 1
        DRALETIX.strFY = "2025-2026"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
        ' The label and taxonomy tables the import looks labels up in, as the program loads them.
        TaxonomyTests.LoadTaxonomy()
    End Sub

    ' A workbook in the template's shape: 46 sheets, the version in E1 of BalanceSheet, labels in
    ' column A from row 3, current year in C and previous year in D (where the export writes them).
    Private Function MakeTemplate(version As String, Optional more As Action(Of HSSFWorkbook) = Nothing) As String
        Dim wb As New HSSFWorkbook
        For i = 1 To 46
            wb.CreateSheet(If(i = 7, "BalanceSheet", "Sheet" & i))
        Next
        Dim bs = wb.GetSheet("BalanceSheet")
        bs.CreateRow(0).CreateCell(4).SetCellValue(version)
        Dim r = bs.CreateRow(2)
        r.CreateCell(0).SetCellValue("Trade payables")
        r.CreateCell(2).SetCellValue(1250.75)
        r.CreateCell(3).SetCellValue(980)
        r = bs.CreateRow(3)
        r.CreateCell(0).SetCellValue("Other current liabilities")
        r.CreateCell(2).SetCellValue(75)
        If more IsNot Nothing Then more(wb)
        Dim file = Path.Combine(Path.GetTempPath(), "template-" & Guid.NewGuid().ToString("N") & ".xls")
        Using fs As New FileStream(file, FileMode.Create)
            wb.Write(fs)
        End Using
        Return file
    End Function

    ' Opens the import form as the menu does, ticks only the Balance Sheet row (or gridRow) (Select
    ' All on and off, then its box), and presses Import; answer is the button a question gets.
    Private Function Import(file As String, Optional answer As String = "", Optional gridRow As Integer = 1) As List(Of String)
        Dim frm = MyProject.Forms.frmImportFromExcellNew
        frm.Show()
        frm.BringToFront()
        frm.txtPath.Text = file
        frm.chkSelectAll.Checked = True
        frm.chkSelectAll.Checked = False
        frm.sprSchedule_Sheet1.Cells(gridRow, 0).Value = True
        Return TestSupport.AnswerDialogs(Sub() TestSupport.Click(frm.btnImportExcel), answer)
    End Function

    Private Function StoredRows(Optional table As String = "BalanceSheetFY12") As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT ElementName, CYAmount, PYAmount FROM [" & table & "] WHERE CompanyID = @C AND FY = @FY AND ReportType = 0 ORDER BY ID", DRALETIX.cnDraleTix)
            da.SelectCommand.Parameters.AddWithValue("@C", 1)
            da.SelectCommand.Parameters.AddWithValue("@FY", "2025-2026")
            da.Fill(dt)
        End Using
        Return dt
    End Function

    <Test>
    Public Sub ImportedBalanceSheetLandsInTheDatabase()
        Dim seen = Import(MakeTemplate("Version 16.0.0"))
        Assert.That(seen, Iz.EqualTo({"Import Process Completed"}))
        Dim rows = StoredRows()
        Assert.That(rows.Rows.Count, Iz.EqualTo(2))
        Assert.That(rows.Rows(0).ItemArray, Iz.EqualTo({"TradePayables", "1250.75", "980"}))
        Assert.That(rows.Rows(1)("ElementName"), Iz.EqualTo("OtherCurrentLiabilities"))
        Assert.That(rows.Rows(1)("CYAmount"), Iz.EqualTo("75"))
        Assert.That(MyProject.Forms.frmImportFromExcellNew.sprSchedule_Sheet1.Cells(1, 2).Text, Iz.EqualTo("successfully"))
    End Sub

    ' The accounting policies note is text blocks under abstract headings: the text blocks are
    ' stored, the headings are not.
    <Test>
    Public Sub AccountingPoliciesKeepTextBlocksAndSkipHeadings()
        Dim file = MakeTemplate("Version 16.0.0",
            Sub(wb)
                wb.SetSheetName(11, "DisclosureOfAccountingPolicies")
                Dim labels = {"Disclosure of accounting policies explanatory text block", "Description of changes in accounting estimates abstract", "Nature of changes in accounting estimate"}
                For i = 0 To 2
                    Dim row = wb.GetSheetAt(11).CreateRow(2 + i)
                    row.CreateCell(0).SetCellValue(labels(i))
                    If i <> 1 Then row.CreateCell(2).SetCellValue("Note " & i)
                Next
            End Sub)
        Assert.That(Import(file, gridRow:=12), Iz.EqualTo({"Import Process Completed"}))
        Dim rows = StoredRows("NotesChangesInAccountingPolicies")
        Assert.That(rows.Rows.Cast(Of DataRow)().Select(Function(r) r("ElementName")), Iz.EqualTo({"DisclosureOfAccountingPoliciesExplanatoryTextBlock", "NatureOfChangesInAccountingEstimate"}))
        Assert.That(rows.Rows(0)("CYAmount"), Iz.EqualTo("Note 0"))
    End Sub

    <Test>
    Public Sub OlderTemplateDeclinedImportsNothing()
        TestSupport.Exec("DELETE FROM [BalanceSheetFY12]")
        TestSupport.Exec("INSERT INTO [BalanceSheetFY12] (CompanyID, FY, ReportType, ElementName, CYAmount) VALUES (@p0, @p1, @p2, @p3, @p4)", 1, "2025-2026", 0, "Kept", "1")
        Dim seen = Import(MakeTemplate("Version 15.0.0"), "No")
        Assert.That(seen.Count, Iz.EqualTo(1))
        Assert.That(seen(0), Does.Contain("not latest"))
        Assert.That(StoredRows().Rows(0).ItemArray, Iz.EqualTo({"Kept", "1", DBNull.Value}))
        Assert.That(StoredRows().Rows.Count, Iz.EqualTo(1))
    End Sub

    ' The material intangible assets block of the IntangibleAssets sheet left blank, as in a template
    ' the user did not fill: both years import (one row per template row) and replace the old rows.
    <TestCase("ImportCYInformationOnMaterialIndividualIntangibleAssets", 216, 237, "2025-2026")>
    <TestCase("ImportPYInformationOnMaterialIndividualIntangibleAssets", 243, 264, "2024-2025")>
    Public Sub BlankMaterialIntangibleAssetsBlockImports(routine As String, firstRow As Integer, lastRow As Integer, yearDetail As String)
        Const Table As String = "Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets"
        DRALETIX.strPreviousYear = "2024-2025"
        TestSupport.Exec("DELETE FROM [" & Table & "]")
        TestSupport.Exec("INSERT INTO [" & Table & "] (CompanyID, FY, YearDetail, ReportType, MemberName) VALUES (@p0, @p1, @p2, @p3, @p4)", 1, "2025-2026", yearDetail, 0, "Old")
        Dim wb As New HSSFWorkbook
        wb.CreateSheet("IntangibleAssets").CreateRow(firstRow - 2).CreateCell(3).SetCellValue("Carrying amount")
        Assert.That(RunImport(MyProject.Forms.frmImportFromExcellNew, wb, routine, Table, CShort(firstRow), CShort(4), firstRow - 1, 6, lastRow, 2), Iz.Empty)
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [" & Table & "] WHERE YearDetail = @p0", yearDetail), Iz.EqualTo(lastRow - firstRow + 1))
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [" & Table & "] WHERE MemberName = @p0", "Old"), Iz.EqualTo(0))
    End Sub

    ' Writes wb, hands its first sheet to the form as the sheet being imported and runs routine
    ' there; returns the text of each message box it shows.
    Private Function RunImport(frm As Form, wb As HSSFWorkbook, routine As String, ParamArray args() As Object) As List(Of String)
        Dim file = Path.Combine(Path.GetTempPath(), "sheet-" & Guid.NewGuid().ToString("N") & ".xls")
        Using fs As New FileStream(file, FileMode.Create)
            wb.Write(fs)
        End Using
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        Try
            frm.GetType().GetField("Sheet", BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(frm, xl.Workbooks.Open(file).Sheets(1))
            Return TestSupport.AnswerDialogs(Sub() frm.GetType().GetMethod(routine, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(frm, args))
        Finally
            xl.Quit()
        End Try
    End Function

    ' Previous-year products go under this FY, tagged by YearDetail; last year's own rows (its
    ' current year then) stay.
    <TestCase("frmImportFromExcellOld")>
    <TestCase("frmImportFromExcellNew")>
    Public Sub PreviousYearProductsKeepLastYearsOwnRows(form As String)
        DRALETIX.strPreviousYear = "2024-2025"
        TestSupport.Exec("DROP TABLE IF EXISTS [DetailsOfGeneralInformation]")
        TestSupport.Exec("CREATE TABLE [DetailsOfGeneralInformation] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), YearDetail nvarchar(50), ReportType tinyint, ITCNumberOfProduct nvarchar(max), DescriptionOfProductOrServices nvarchar(max), UnitOfMeasurementOfPrincipalProductOrServices nvarchar(max), TurnoverOfPrincipalProductOrServices nvarchar(max), QuantityOfPrincipalProductOrServices nvarchar(max))")
        TestSupport.Exec("INSERT INTO [DetailsOfGeneralInformation] (CompanyID, FY, YearDetail, ReportType, ITCNumberOfProduct) VALUES (@p0, @p1, @p1, @p2, @p3)", 1, "2024-2025", 0, "Kept")
        Dim wb As New HSSFWorkbook
        wb.CreateSheet("Products").CreateRow(3).CreateCell(0).SetCellValue("Widgets")
        Dim frm = CType(MyProject.Forms.GetType().GetProperty(form).GetValue(MyProject.Forms), Form)
        Assert.That(RunImport(frm, wb, "ImportPYDetailsOfGeneralInformation"), Iz.Empty)
        Assert.That(TestSupport.Exec("SELECT ITCNumberOfProduct FROM [DetailsOfGeneralInformation] WHERE FY = @p0", "2024-2025"), Iz.EqualTo("Kept"))
        Assert.That(TestSupport.Exec("SELECT ITCNumberOfProduct FROM [DetailsOfGeneralInformation] WHERE FY = @p0 AND YearDetail = @p1", "2025-2026", "2024-2025"), Iz.EqualTo("Widgets"))
    End Sub

    ' A sheet with more rows than the table has columns: the import fails and clears the success
    ' an earlier import of the same schedule set.
    <Test>
    Public Sub FailedRowFieldNameImportShowsAsFailed()
        TestSupport.Exec("DROP TABLE IF EXISTS [DetailsAuditorOpinionFY12]")
        TestSupport.Exec("CREATE TABLE [DetailsAuditorOpinionFY12] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), YearDetail nvarchar(50), ReportType tinyint, Opinion nvarchar(max))")
        Dim wb As New HSSFWorkbook
        Dim ws = wb.CreateSheet("Opinion")
        ws.CreateRow(3).CreateCell(0).SetCellValue("Opinion")
        ws.CreateRow(4).CreateCell(0).SetCellValue("Remark")
        Dim frm = MyProject.Forms.frmImportFromExcellOld
        Dim status = frm.GetType().GetField("blnUploadStatus", BindingFlags.NonPublic Or BindingFlags.Instance)
        status.SetValue(frm, True)
        Assert.That(RunImport(frm, wb, "ImportCYDetailsOfTableRowFieldName", "DetailsAuditorOpinionFY12", CShort(4), CShort(2), 3, 2, 5).Count, Iz.EqualTo(1))
        Assert.That(status.GetValue(frm), Iz.False)
    End Sub

    ' Cost template, a table import failing after its delete (a row with more amounts than the
    ' table has columns), run after the row's text-block import succeeded as in [100320]: the
    ' stored rows come back and the import reports failure.
    <Test>
    Public Sub FailedCostTableImportKeepsRowsAndShowsAsFailed()
        TestSupport.Exec("DROP TABLE IF EXISTS [Cost - Groups]")
        TestSupport.Exec("CREATE TABLE [Cost - Groups] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(10), YearDetail nvarchar(10), ReportType bit, MemberName nvarchar(max))")
        TestSupport.Exec("INSERT INTO [Cost - Groups] (CompanyID, FY, YearDetail, ReportType, MemberName) VALUES (@p0, @p1, @p1, @p2, @p3)", 1, "2025-2026", 0, "Kept")
        Dim wb As New HSSFWorkbook
        wb.CreateSheet("Groups").CreateRow(0).CreateCell(0).SetCellValue("Product or activity group")
        Dim row = wb.GetSheet("Groups").CreateRow(3)
        row.CreateCell(0).SetCellValue("Steel")
        row.CreateCell(1).SetCellValue("A")
        row.CreateCell(2).SetCellValue("B")
        Dim frm = MyProject.Forms.frmImportFromExcellXBRLCOST
        Dim status = frm.GetType().GetField("blnUploadStatus", BindingFlags.NonPublic Or BindingFlags.Instance)
        status.SetValue(frm, True)
        Assert.That(RunImport(frm, wb, "ImportCYDetailsOfTableXBRLCOST", "Cost - Groups", CShort(4), CShort(2), 3, 3, 0, 1).Count, Iz.EqualTo(2))
        Assert.That(status.GetValue(frm), Iz.False)
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [Cost - Groups] WHERE MemberName = @p0", "Kept"), Iz.EqualTo(1))
    End Sub

    ' Old template, last year's tangible assets block with a blank first class cell, after the
    ' schedule note of the same row succeeded: the stored rows stay and the import reports failure.
    <Test>
    Public Sub FailedOldTangibleAssetsImportShowsAsFailed()
        Const Table As String = "Notes - Tangible assets - DisclosureOfTangibleAssetsFY12"
        DRALETIX.strPreviousYear = "2024-2025"
        TestSupport.Exec("DROP TABLE IF EXISTS [" & Table & "]")
        TestSupport.Exec("CREATE TABLE [" & Table & "] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(10), YearDetail nvarchar(10), ReportType bit, MemberName nvarchar(max))")
        TestSupport.Exec("INSERT INTO [" & Table & "] (CompanyID, FY, YearDetail, ReportType, MemberName) VALUES (@p0, @p1, @p2, @p3, @p4)", 1, "2025-2026", "2024-2025", 0, "Kept")
        Dim wb As New HSSFWorkbook
        wb.CreateSheet("DisclosureOfTangibleAssets").CreateRow(78).CreateCell(1).SetCellValue("Owned assets")
        Dim frm = MyProject.Forms.frmImportFromExcellOld
        Dim status = frm.GetType().GetField("blnUploadStatus", BindingFlags.NonPublic Or BindingFlags.Instance)
        status.SetValue(frm, True)
        Assert.That(RunImport(frm, wb, "ImportPYTangibleORInTangibleAsset", Table, CShort(79), CShort(4), 76, 30, 3, 147).Count, Iz.EqualTo(1))
        Assert.That(status.GetValue(frm), Iz.False)
        Assert.That(TestSupport.Exec("SELECT COUNT(*) FROM [" & Table & "] WHERE MemberName = @p0", "Kept"), Iz.EqualTo(1))
    End Sub

    ' The program's own CREATE TABLE of table, from the database script.
    Private Sub CreateTable(table As String)
        TestSupport.Exec("DROP TABLE IF EXISTS [" & table & "]")
        TestSupport.Exec(Regex.Match(TaxonomyTests.Script("GalreRen XBRL 2012.sql"), "CREATE TABLE \[dbo\]\.\[" & Regex.Escape(table) & "\] \(.*?\n\)", RegexOptions.Singleline).Value)
    End Sub

    ' Cost template, the subsidiaries note imported for the standalone report: the consolidated
    ' report's subsidiaries of the same year stay.
    <Test>
    Public Sub CostSubsidiaryImportKeepsTheOtherReportsRows()
        CreateTable("NoteSubsidiaryInformation")
        TestSupport.Exec("INSERT INTO [NoteSubsidiaryInformation] (CompanyID, FY, ReportType, NameOfSubsidiary) VALUES (@p0, @p1, @p2, @p3)", 1, "2025-2026", 1, "Consolidated Sub Ltd")
        Dim wb As New HSSFWorkbook
        wb.CreateSheet("Subsidiaries").CreateRow(4).CreateCell(0).SetCellValue("Alpha Subsidiary Ltd")
        Assert.That(RunImport(MyProject.Forms.frmImportFromExcellXBRLCOST, wb, "ImportDetailsOfNotesSubsidiaryInformation"), Iz.Empty)
        Assert.That(TestSupport.Exec("SELECT NameOfSubsidiary FROM [NoteSubsidiaryInformation] WHERE ReportType = 0"), Iz.EqualTo("Alpha Subsidiary Ltd"))
        Assert.That(TestSupport.Exec("SELECT NameOfSubsidiary FROM [NoteSubsidiaryInformation] WHERE ReportType = 1"), Iz.EqualTo("Consolidated Sub Ltd"))
    End Sub

    ' Old template, the lessor's finance leases (columns I to K of DetailsOfLeasesTables, like the
    ' other lease tables this year's rows under the header in row 4, last year's under row 10):
    ' each year stores its own three rows with their amounts.
    <Test>
    Public Sub OldTemplateLessorFinanceLeasesImportEachYearsRows()
        DRALETIX.strPreviousYear = "2024-2025"
        For Each t In {"NotesLeases", "Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", "Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", "Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", "Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12"}
            CreateTable(t)
        Next
        Dim labels = {"Not later than one year", "Later than one year and not later than five years", "Later than five years"}
        Dim file = TaxonomyTests.Template(102, "Leases",
            Sub(sh)
                sh.Workbook.SetSheetName(5, "DetailsOfLeasesTables")
                Dim tables = sh.Workbook.GetSheet("DetailsOfLeasesTables")
                For Each top In {3, 9}
                    Dim head = tables.CreateRow(top)
                    head.CreateCell(0).SetCellValue("Maturity")
                    head.CreateCell(8).SetCellValue("Gross investment in finance lease")
                    For i = 0 To 2
                        Dim row = tables.CreateRow(top + 1 + i)
                        row.CreateCell(0).SetCellValue(labels(i))
                        row.CreateCell(8).SetCellValue(top * 100 + i)
                    Next
                Next
            End Sub)
        Assert.That(TaxonomyTests.ImportSchedule("frmImportFromExcellOld", file, "[201400] Notes - Leases"), Iz.EqualTo({"Import Process Completed"}))
        For Each fy In {"2025-2026", "2024-2025"}
            Dim dt As New DataTable
            Using da As New SqlDataAdapter("SELECT * FROM [Notes - Leases - DetailsOfFinanceLeaseByLessorFY12] WHERE YearDetail = @y ORDER BY ID", DRALETIX.cnDraleTix)
                da.SelectCommand.Parameters.AddWithValue("@y", fy)
                da.Fill(dt)
            End Using
            Assert.That(dt.Rows.Count, Iz.EqualTo(3), fy)
            Assert.That(dt.Rows(2).ItemArray, Has.Member(If(fy = "2025-2026", "302", "902")), fy)
        Next
    End Sub

    ' A directors' report row whose label is neither a standard label nor a known element is
    ' stored as text instead of ending the import.
    <Test>
    Public Sub DirectorsReportRowWithUnknownLabelImports()
        TestSupport.Exec("DROP TABLE IF EXISTS [DisclosuresDirectorReport]")
        TestSupport.Exec("CREATE TABLE [DisclosuresDirectorReport] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ReportType tinyint, ElementName nvarchar(max), CYAmount nvarchar(max))")
        Dim wb As New HSSFWorkbook
        Dim row = wb.CreateSheet("DirectorsReport").CreateRow(0)
        row.CreateCell(0).SetCellValue("Remarks of the board")
        row.CreateCell(1).SetCellValue("None")
        RunImport(MyProject.Forms.frmImportFromExcellNew, wb, "ImportDisclosureDirectosReport")
        Assert.That(TestSupport.Exec("SELECT CYAmount FROM [DisclosuresDirectorReport] WHERE ElementName = @p0", "Remarks of the board"), Iz.EqualTo("None"))
    End Sub

    <Test>
    Public Sub WebBrowserRoundTripReturnsTheLoadedHtml()
        Directory.CreateDirectory(Path.Combine(Windows.Forms.Application.StartupPath, "Temp"))
        DRALETIX.lnDisclosure = 1
        Dim convert = GetType(ConvertToHTML).GetMethod("ConvertToHTML2", BindingFlags.NonPublic Or BindingFlags.Static)
        Dim html = CStr(convert.Invoke(Nothing, {"{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 Going concern.\par}"}))
        Assert.That(html, Does.Contain("Going concern."))
        Assert.That(html, Iz.EqualTo(File.ReadAllText(Path.Combine(Windows.Forms.Application.StartupPath, "Temp", "TPDisclosureTemp1.htm"))))
        Assert.That(DRALETIX.lnDisclosure, Iz.EqualTo(2))
    End Sub
End Class
