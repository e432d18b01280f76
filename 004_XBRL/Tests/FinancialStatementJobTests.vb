Imports System.Reflection
Imports FarPoint.Win.Spread
Imports XBRL
Imports XBRL.My

' The jobs of the financial statements and their notes that had no test: the balance
' sheet's Auto Fill, difference, Validate, footnote, Delete and Export; the profit and loss
' statement's Auto Fill; the cash flow totals and checks; a note's sub-grid; Validate on a cost
' and a compliance form; the generate dialog's Delete Log. Needs the SQL Server stand-in on
' 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class FinancialStatementJobTests
    Const Company As Integer = 21

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        ' The program's own schema and taxonomy scripts, as its first run creates the database from them.
        OpenFreshDatabase("FinancialStatementJobTests", TaxonomyTests.Script("GalreRen XBRL 2012.sql"), TaxonomyTests.Script("GalreRen XBRL 2012 Taxonomy.sql"))
        DRALETIX.intCompanyID = Company
        DRALETIX.strFY = "2024-2025"
        DRALETIX.strPreviousYear = "2023-2024"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
        TaxonomyTests.LoadTaxonomy()
    End Sub

    ' A new form of the menu's kind, shown with its Load raised; no message may open.
    Private Shared Function Opened(Of T As {Form, New})() As T
        Dim f As New T
        Assert.That(AnswerDialogs(Sub() Open(f)), Iz.Empty, "messages on opening " & f.Name)
        Return f
    End Function

    Private Shared Function Count(table As String) As Integer
        Return CInt(Exec("SELECT COUNT(*) FROM [" & table & "] WHERE CompanyID = @p0", Company))
    End Function

    ' The entries frmValidation lists after a Validate, the given columns of each joined (0 element,
    ' 1 rule, 2 year, 4 the grid row).
    Private Shared Function Listed(ParamArray cols() As Integer) As List(Of String)
        Dim s = MyProject.Forms.frmValidation.sprvalidation_Sheet1
        Return Enumerable.Range(0, s.RowCount).Where(Function(r) s.Cells(r, 0).Text <> "").Select(Function(r) String.Join(" / ", cols.Select(Function(c) s.Cells(r, c).Text.Trim))).ToList()
    End Function

    ' The reserves note's changes-in-reserves grid saved with Capital reserves 5000 + 1000 and
    ' Debenture redemption reserve 2000: the grid's own formulas close Reserves at 8000.
    Private Shared Sub SaveReserves()
        Dim n = Opened(Of frmNotesReservesAndSurplus)()
        ClickButtonCell(n, "sprReservesAndSurplus_ButtonClicked", n.sprReservesAndSurplus, 2, 1)
        Dim s = n.sprStatemetofChangesInReserves_Sheet1
        s.Cells(1, 1).Value = 5000
        s.Cells(1, 3).Value = 1000
        s.Cells(4, 1).Value = 2000
        Assert.That(AnswerDialogs(Sub() Click(n.btnsubmit)), Iz.EqualTo({"Saved Successfully"}))
        AnswerDialogs(Sub() n.Close(), "No")
    End Sub

    <Test>
    Public Sub BalanceSheetAutoFillTakesTheSavedReservesAndShowsTheDifference()
        SaveReserves()
        Dim f = Opened(Of frmBalanceSheet)()
        Click(f.btnFillFromSchedules)
        Assert.That(Val(f.sprBalanceSheet_Sheet1.Cells(4, 1).Value), Iz.EqualTo(8000), "ReservesAndSurplus from the note")
        Assert.That(f.txtDifferenceCY.Text, Iz.EqualTo("8000"), "liabilities 8000, no assets")
        Assert.That(f.txtDifferenceCY.BackColor, Iz.EqualTo(Drawing.Color.Red))
        ' Assets typed to match: the difference is gone and the box is light blue again.
        f.sprBalanceSheet_Sheet1.Cells(44, 1).Value = 8000
        Assert.That(f.txtDifferenceCY.Text, Iz.EqualTo("0"))
        Assert.That(f.txtDifferenceCY.BackColor, Iz.EqualTo(Drawing.Color.FromArgb(195, 225, 255)))
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    <Test>
    Public Sub BalanceSheetValidateListsLiabilitiesUnequalToAssets()
        Dim f = Opened(Of frmBalanceSheet)()
        f.sprBalanceSheet_Sheet1.Cells(3, 1).Value = 1111
        f.sprBalanceSheet_Sheet1.Cells(3, 2).Value = 2222
        f.sprBalanceSheet_Sheet1.Cells(44, 2).Value = 2222
        Click(f.btnValidateData)
        Assert.That(Listed(2, 4), Has.Member("Current Year / 23").And.Not.Member("Previous Year / 23"), "EquityAndLiabilities, current year only")
        MyProject.Forms.frmValidation.Close()
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    <Test>
    Public Sub BalanceSheetFootnotesAreSavedWithTheRowAndDeleteRemovesThem()
        Dim f = Opened(Of frmBalanceSheet)()
        Dim s = f.sprBalanceSheet_Sheet1
        s.Cells(5, 1).Value = 300
        ' Ok on (5,1); a changed text then Cancelled keeps it.
        s.SetActiveCell(5, 1)
        f.InsertFootToolStripMenuItem.PerformClick()
        Assert.That(f.lblElementName.Text, Iz.EqualTo(CStr(s.Cells(5, 0).Tag).Trim))
        Assert.That(f.lblFootNoteFY.Text, Iz.EqualTo("2024-2025"))
        f.txtFootNote.Text = "Note for warrants CY"
        Click(f.btnOk)
        f.InsertFootToolStripMenuItem.PerformClick()
        f.txtFootNote.Text = "changed"
        Click(f.btnCancel)
        ' Ok then Clear on (5,2).
        s.SetActiveCell(5, 2)
        f.InsertFootToolStripMenuItem.PerformClick()
        Assert.That(f.lblFootNoteFY.Text, Iz.EqualTo("2023-2024"))
        f.txtFootNote.Text = "Note PY"
        Click(f.btnOk)
        Assert.That(s.Cells(5, 2).Note, Iz.EqualTo("Note PY"))
        f.InsertFootToolStripMenuItem.PerformClick()
        Click(f.btnClear)
        Assert.That(AnswerDialogs(Sub() Click(f.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        f.Close()

        Dim g = Opened(Of frmBalanceSheet)()
        Assert.That(g.sprBalanceSheet_Sheet1.Cells(5, 1).Note, Iz.EqualTo("Note for warrants CY"))
        Assert.That(g.sprBalanceSheet_Sheet1.Cells(5, 2).Note, Iz.Empty)
        Assert.That(Count("BalanceSheetFY12"), Iz.GreaterThan(0))
        Assert.That(AnswerDialogs(Sub() Click(g.btnDelete), "Yes"), Iz.EqualTo({"Do you want to delete All Data saved in the form?", "Data Deleted Successfully"}))
        Assert.That(Count("BalanceSheetFY12"), Iz.EqualTo(0))
        Assert.That(g.sprBalanceSheet_Sheet1.Cells(5, 1).Text, Iz.Empty)
        g.Close()
    End Sub

    <Test>
    Public Sub BalanceSheetExportWritesAnXlsWithTheElementRows()
        Dim f = Opened(Of frmBalanceSheet)()
        f.sprBalanceSheet_Sheet1.Cells(3, 1).Value = 1111
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "bs-export-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        ' The save dialog gets the folder and name typed, then its Save button.
        Dim seen As New List(Of String)
        AnswerDialogs(Sub() Click(f.btnExcel), answerWindow:=
            Sub(d)
                Dim all = AllControls(d)
                Dim name = all.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                If name Is Nothing Then seen.Add(d.GetType().Name & ": " & d.Controls.OfType(Of Label)().Select(Function(l) l.Text).FirstOrDefault()) : d.Close() : Return
                name.Text = IO.Path.Combine(dir, "Balance Sheet")
                all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save").PerformClick()
            End Sub)
        f.Close()
        Dim file = IO.Path.Combine(dir, "Balance Sheet.xls")
        Assert.That(IO.File.Exists(file), Iz.True, String.Join("; ", seen))
        Assert.That(IO.File.ReadAllBytes(file).Take(4), Iz.EqualTo(New Byte() {&HD0, &HCF, &H11, &HE0}), "an OLE (BIFF) workbook")
        Dim back As New FpSpread
        Assert.That(back.OpenExcel(file), Iz.True)
        Dim rows = Enumerable.Range(0, back.ActiveSheet.RowCount).Select(Function(r) back.ActiveSheet.Cells(r, 0).Text.Trim).ToList()
        Assert.That(rows, Has.Some.Contains("Share capital"))
        IO.Directory.Delete(dir, True)
    End Sub


    ' Revenue from sale of products saved in the subclassification note as gross 1111 less
    ' rebates 2222 (-1111) reaches the statement, and the statement's totals follow it.
    <Test>
    Public Sub ProfitAndLossAutoFillTakesTheSubclassificationNote()
        Dim n = Opened(Of frmNotesSubClassificationIncomeExpense)()
        n.sprNotes_Sheet1.Cells(4, 1).Value = 1111
        n.sprNotes_Sheet1.Cells(5, 1).Value = 2222
        Assert.That(AnswerDialogs(Sub() Click(n.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        n.Close()
        Dim f = Opened(Of frmIncomeStatementMain)()
        Click(f.btnFillFromSchedules)
        Dim s = f.sprIncomeStatement_Sheet1
        Assert.That(Val(s.Cells(3, 1).Value), Iz.EqualTo(-1111), "RevenueFromSaleOfProducts")
        Assert.That(f.lblFillFrom.Text, Iz.EqualTo("Filled From Schedules"))
        ' Revenue from operations, revenue, profit before tax and profit for the period.
        For Each r In {9, 14, 16, 32, 37, 49}
            Assert.That(Val(s.Cells(r, 1).Value), Iz.EqualTo(-1111), CStr(s.Cells(r, 0).Tag).Trim)
        Next
        s.Cells(21, 1).Value = 500
        Assert.That(Val(s.Cells(31, 1).Value), Iz.EqualTo(500), "Expenses")
        Assert.That(Val(s.Cells(49, 1).Value), Iz.EqualTo(-1611), "ProfitLossForPeriod")
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' Other non-operating income: liabilities written off 300 add to it, other allowances 100 are
    ' deducted from it.
    <Test>
    Public Sub OtherNonoperatingIncomeAddsLiabilitiesWrittenOffLessAllowances()
        Dim n = Opened(Of frmNotesSubClassificationIncomeExpense)()
        Dim s = n.sprNotes_Sheet1
        s.Cells(70, 1).Value = 1000
        s.Cells(81, 1).Value = 300
        s.Cells(82, 1).Value = 100
        Assert.That(Val(s.Cells(84, 1).Value), Iz.EqualTo(1200), CStr(s.Cells(84, 0).Tag).Trim)
        AnswerDialogs(Sub() n.Close(), "No")
    End Sub

    ' A double click on an opening that Validate marked red takes last year's closing quoted in
    ' its note, decimals included.
    <Test>
    Public Sub ReservesDoubleClickTakesLastYearsClosingWithItsDecimals()
        Dim n = Opened(Of frmNotesReservesAndSurplus)()
        ClickButtonCell(n, "sprReservesAndSurplus_ButtonClicked", n.sprReservesAndSurplus, 2, 1)
        Dim s = n.sprStatemetofChangesInReserves_Sheet1
        s.Cells(1, 1).BackColor = Drawing.Color.Red
        s.Cells(1, 1).Note = "Previous Year 'Reserves at end of period *' column values are not matching with the Current Year 'Reserves at beginning of period *' Column Values, Please Double Click to Replace content with Correct Value :" & 1000.25
        Dim e = Activator.CreateInstance(GetType(CellClickEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {1, 1, MouseButtons.Left, False, False}, Nothing)
        GetType(frmNotesReservesAndSurplus).GetMethod("sprStatemetofChangesInReserves_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(n, {n.sprStatemetofChangesInReserves, e})
        Assert.That(Val(s.Cells(1, 1).Value), Iz.EqualTo(1000.25))
        Assert.That(s.Cells(1, 1).BackColor, Iz.EqualTo(Drawing.Color.White))
        AnswerDialogs(Sub() n.Close(), "No")
    End Sub

    ' Moving about the revenue note changes nothing, so closing asks nothing; a footnote goes to the
    ' cell its panel was opened on even when another cell is entered before OK.
    <Test>
    Public Sub RevenueFootnoteKeepsItsCellAndMovingIsNoChange()
        Dim f = Opened(Of frmNotesRevenue)()
        Dim s = f.sprRevenue_Sheet1
        s.SetActiveCell(1, 1)
        PressKey(f.sprRevenue, Keys.Down)
        Dim closing = GetType(Form).GetMethod("OnFormClosing", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.That(AnswerDialogs(Sub() closing.Invoke(f, {New FormClosingEventArgs(CloseReason.UserClosing, False)})), Iz.Empty)
        s.SetActiveCell(1, 1)
        f.InsertFootNoteForElementToolStripMenuItem.PerformClick()
        f.txtFootNote.Text = "Sales of goods"
        PressKey(f.sprRevenue, Keys.Down)
        Click(f.btnOk)
        Assert.That(s.Cells(1, 1).Note, Iz.EqualTo("Sales of goods"))
        Assert.That(s.Cells(2, 1).Note, Iz.Empty)
        f.Close()
    End Sub

    ' Receipts 1000 less payments 400 give 600 through the direct method's totals.
    <Test>
    Public Sub CashFlowDirectTotalsFollowTheReceiptsAndPayments()
        Dim f = Opened(Of frmStmtOfCashFlowDirectMethod)()
        Dim s = f.sprStmtOfCashFlowDirtMethod_Sheet1
        s.Cells(4, 1).Value = 1000
        s.Cells(10, 1).Value = 400
        s.Cells(70, 2).Value = 250
        For Each r In {15, 21, 24, 65, 68}
            Assert.That(Val(s.Cells(r, 1).Value), Iz.EqualTo(600), CStr(s.Cells(r, 0).Tag).Trim)
        Next
        Assert.That(Val(s.Cells(69, 1).Value), Iz.EqualTo(250), "opening = last year's closing")
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' Real estate note: construction and development cost is the cost incurred directly plus the
    ' cost apportioned (100 + (30 + 5)).
    <Test>
    Public Sub RealEstateConstructionCostAddsBothSubtotals()
        Dim f = Opened(Of frmNotesDisclosurespertainingtorealestate)()
        Dim s = f.sprNotesDisclosurespertainingtorealestate_Sheet1
        s.Cells(57, 1).Value = 100
        s.Cells(60, 1).Value = 30
        s.Cells(64, 1).Value = 5
        Assert.That(Val(s.Cells(66, 1).Value), Iz.EqualTo(135), CStr(s.Cells(66, 0).Tag).Trim)
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' The footnote panel opened on receipts (4,1) writes there though another cell was clicked
    ' before Ok; a value cleared with Delete then counts as a change, so closing asks to save.
    <Test>
    Public Sub CashFlowDirectFootnoteKeepsItsCellAndDeleteAsksToSave()
        Dim f = Opened(Of frmStmtOfCashFlowDirectMethod)()
        Dim s = f.sprStmtOfCashFlowDirtMethod_Sheet1
        s.SetActiveCell(4, 1)
        f.InsertFootNoteForElementToolStripMenuItem.PerformClick()
        s.SetActiveCell(10, 2)
        f.txtFootNote.Text = "Receipts note"
        Click(f.btnOk)
        Assert.That({s.Cells(4, 1).Note, s.Cells(10, 2).Note}, Iz.EqualTo({"Receipts note", ""}))
        Assert.That(AnswerDialogs(Sub() Click(f.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        s.SetActiveCell(3, 1)
        PressKey(f.sprStmtOfCashFlowDirtMethod, Keys.Down)
        PressKey(f.sprStmtOfCashFlowDirtMethod, Keys.Delete)
        ' Close raises no FormClosing on a form without a window here; the close's own event is raised.
        Dim closing = GetType(Form).GetMethod("OnFormClosing", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.That(AnswerDialogs(Sub() closing.Invoke(f, {New FormClosingEventArgs(CloseReason.UserClosing, False)}), "Yes"), Iz.EqualTo({"Do you want to Save the Changes Made in " & f.Text & "?", "Saved Successfully"}))
        f.Close()
    End Sub

    ' Indirect method: the increase must equal closing less opening, and the saved closing cash
    ' must equal the cash notes' figures, else frmError lists the three.
    <Test>
    Public Sub CashFlowIndirectValidateChecksTheIncreaseAndTheNotes()
        Dim f = Opened(Of frmCashFlowStatementIndirectMethod)()
        Dim s = f.sprCashFlow_Sheet1
        s.Cells(78, 1).Value = 500
        s.Cells(81, 2).Value = 1000
        s.Cells(81, 1).Value = 1500
        Assert.That(AnswerDialogs(Sub() Click(f.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        Assert.That(AnswerDialogs(Sub() Click(f.btnValidate)), Iz.Empty, "500 = 1500 - 1000, but the notes differ: no success message")
        Dim errs = MyProject.Forms.frmError.sprvalidation_Sheet1
        Assert.That(errs.Cells(1, 1).Text, Iz.EqualTo("Equivalents Cash Flow Statement-Closing"))
        Assert.That(errs.Cells(1, 2).Text, Iz.EqualTo("1500"))
        Assert.That(errs.Cells(2, 2).Text, Iz.EqualTo("0"), "no cash note saved")
        MyProject.Forms.frmError.Close()
        ' A closing cash that does not follow from the increase is listed.
        s.Cells(81, 1).Value = 1600
        Assert.That(AnswerDialogs(Sub() Click(f.btnValidate)), Iz.Empty)
        Assert.That(Listed(1), Has.Some.EqualTo("CashAndCashEquivalents should be equal to closing - opening"))
        MyProject.Forms.frmValidation.Close()
        MyProject.Forms.frmError.Close()
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' The CSR note's net-profits sub-grid: its Save stores the rows and averages them into the
    ' main grid; its Delete removes them.
    <Test>
    Public Sub CsrNetProfitsSubGridSavesAndDeletes()
        Dim f = Opened(Of FrmNotesCorporateSocialResposibility)()
        ClickButtonCell(f, "sprCorporateSpecialResponsibility_ButtonClicked", f.sprCorporateSpecialResponsibility, 3, 1)
        Assert.That(f.lblFYNetProfit.Text, Iz.EqualTo("2024-2025"))
        Dim s = f.sprNetProfitLast3FY_Sheet1
        s.Cells(0, 4).Value = 300
        s.Cells(1, 4).Value = 600
        Assert.That(AnswerDialogs(Sub() Click(f.btnSaveNetProfit3FY)), Iz.EqualTo({"Saved Successfully"}))
        Assert.That(Val(f.sprCorporateSpecialResponsibility_Sheet1.Cells(13, 1).Text), Iz.EqualTo(450), "average net profit")
        Const Table As String = "NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears"
        Assert.That(Count(Table), Iz.EqualTo(2))
        Assert.That(AnswerDialogs(Sub() Click(f.btnDeleteNetProfit3FY), "Yes"), Iz.EqualTo({"Do you want to delete Table Details", "Data Deleted Successfully"}))
        Assert.That(Count(Table), Iz.EqualTo(0))
        Assert.That(s.Cells(0, 4).Text, Iz.Empty)
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' C-21 related party transactions: Validate asks for data first, then lists the party's name
    ' left empty as mandatory.
    <Test>
    Public Sub CostRelatedPartyValidateListsTheMissingName()
        Dim f = Opened(Of frmCostRelatedPartyTransactions)()
        Assert.That(AnswerDialogs(Sub() Click(f.btnValidateData)), Iz.EqualTo({"Please Enter data and then Validate"}))
        f.sprRelatedPartyTransactions_Sheet1.Cells(0, 6).Text = "SaleOfProductMember"
        AnswerDialogs(Sub() Click(f.btnValidateData))
        Assert.That(Listed(0, 1), Has.Some.EqualTo("Name of related party / It is Mandatory"))
        MyProject.Forms.frmValidation.Close()
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' Cost value addition: net revenue is the gross revenue less taxes, and the distribution of
    ' earnings is the earnings available; Validate lists neither when the sheet's own totals hold.
    <Test>
    Public Sub CostValueAdditionValidateAcceptsTheSheetsOwnTotals()
        Dim saved = DRALETIX.dtMandatoryCost
        DRALETIX.dtMandatoryCost = New DataTable : DRALETIX.dtMandatoryCost.Columns.Add("ElementName")
        DRALETIX.dtMandatoryCost.Rows.Add("NetRevenueFromOperationsOfCompanyForValueAddition")
        DRALETIX.dtMandatoryCost.Rows.Add("DistributionOfEarnings")
        Try
            Dim f = Opened(Of frmCostValueAdditionAndDistributionOfEarnings)()
            Dim s = f.sprValueAddition_Sheet1
            s.Cells(2, 1).Value = 1000.01
            s.Cells(3, 1).Value = 10.07
            s.Cells(20, 1).Value = 989.94
            AnswerDialogs(Sub() Click(f.btnValidate))
            Assert.That(Listed(0, 4), Iz.Empty, "1000.01 - 10.07 = 989.94, all of it distributed")
            MyProject.Forms.frmValidation.Close()
            AnswerDialogs(Sub() f.Close(), "No")
        Finally
            DRALETIX.dtMandatoryCost = saved
        End Try
    End Sub

    ' Cost material consumed: a row's description left empty is listed, a double click on the
    ' entry marks its cell yellow, and Validate again gives the cell back its column's peach.
    <Test>
    Public Sub CostMaterialConsumedRevalidateGivesTheMarkedCellItsColourBack()
        Dim saved = DRALETIX.dtMandatoryCost
        DRALETIX.dtMandatoryCost = New DataTable : DRALETIX.dtMandatoryCost.Columns.Add("ElementName")
        Try
            Dim f = Opened(Of frmCostAbridgeCostDetaildOfMeterialConsumed)()
            Dim s = f.sprAbridgedCost_Sheet1
            s.Cells(0, 0).Text = "MaterialConsumed1Member"
            s.Cells(0, 5).Text = "Imported"
            s.Cells(0, 9).Value = 100
            AnswerDialogs(Sub() Click(f.btnValidate))
            Assert.That(Listed(4, 5), Iz.EqualTo({"0 / 4"}))
            Dim v = MyProject.Forms.frmValidation
            Dim e = Activator.CreateInstance(GetType(CellClickEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {0, 0, MouseButtons.Left, False, False}, Nothing)
            GetType(frmValidation).GetMethod("sprvalidation_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(v, {v.sprvalidation, e})
            Assert.That(s.Cells(0, 4).BackColor, Iz.EqualTo(Drawing.Color.Yellow))
            AnswerDialogs(Sub() Click(f.btnValidate))
            Assert.That(s.Cells(0, 4).BackColor, Iz.EqualTo(Drawing.Color.PeachPuff))
            MyProject.Forms.frmValidation.Close()
            AnswerDialogs(Sub() f.Close(), "No")
        Finally
            DRALETIX.dtMandatoryCost = saved
        End Try
    End Sub

    ' Cost profitability statement: the first member column has 7 empty cells and the second 4,
    ' 11 in all, as many as the grid's rows; Validate still runs.
    <Test>
    Public Sub CostProfitabilityValidateRunsWithBlanksSpreadOverColumns()
        Dim f = Opened(Of frmCostOperatingRatioAnalysis)()
        Dim s = f.sprProductOrActivityGroup_Sheet1
        s.Cells(1, 1).Text = "Cement" : s.Cells(7, 1).Value = 1000 : s.Cells(8, 1).Value = 800
        s.Cells(1, 2).Text = "Steel" : s.Cells(2, 2).Text = "7214" : s.Cells(3, 2).Text = "10"
        s.Cells(5, 2).Text = "20" : s.Cells(7, 2).Value = 500 : s.Cells(8, 2).Value = 300
        Assert.That(AnswerDialogs(Sub() Click(f.btnValidate)), Has.None.EqualTo("Please Enter Data and then Validate"))
        MyProject.Forms.frmValidation.Close()
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' A P&L sheet's partnership end date under a start date that is empty (current year) or no
    ' date (previous year): Validate lists those rows instead of failing.
    <Test>
    Public Sub PartnershipEndDateUnderNoStartDateIsListed()
        Const Tail = "DateOfAccountingPeriodOfPartnershipFirmOrAssociationOfPersonsOrLimitedLiabilityPartnershipsInRespectOfWhichProfitOrLossesHaveBeenAccountedInCompanysBooksInCaseWhereYearEndingIsDifferentForPartnershipFirmOrAssociationOfPersonsOrLimitedLiabilityPartnershipsAndCompany"
        Dim saved = DRALETIX.dtMandatory
        DRALETIX.dtMandatory = New DataTable : DRALETIX.dtMandatory.Columns.Add("ElementName")
        DRALETIX.dtMandatory.Rows.Add("Start" & Tail) : DRALETIX.dtMandatory.Rows.Add("End" & Tail)
        Dim s As New SheetView With {.RowCount = 2, .ColumnCount = 3}
        s.Cells(0, 0).Text = "Start" & Tail : s.Cells(0, 2).Text = "not known"
        s.Cells(1, 0).Text = "End" & Tail : s.Cells(1, 1).Text = "2024-03-31" : s.Cells(1, 2).Text = "2024-03-31"
        MyProject.Forms.frmValidation.Close()
        Try
            DRALETIX.ValidatePLSheet(s)
        Finally
            DRALETIX.dtMandatory = saved
        End Try
        Assert.That(Listed(2, 4), Iz.EqualTo({"Previous Year / 0", "Current Year / 1", "Previous Year / 1"}))
        MyProject.Forms.frmValidation.Close()
    End Sub

    ' Compliance reconciliation: the incomes not considered in cost accounts, itemised in their
    ' details form, must add up to the amount saved in the reconciliation statement.
    <Test>
    Public Sub ComplianceIncomesNotConsideredValidateChecksTheirTotal()
        Dim k = Opened(Of frmComplianceReconciliationStatement)()
        k.sprReconciliationStatement_Sheet1.Cells(6, 1).Value = 1500
        Assert.That(AnswerDialogs(Sub() Click(k.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        k.Close()
        ' The default instance, as the menu opens it and the check looks for it.
        Dim f = MyProject.Forms.frmComplianceReconciliationStatementDetailsofIncomesNotConsidered
        Assert.That(AnswerDialogs(Sub() Open(f)), Iz.Empty)
        f.sprReconciliationStatementDetails_Sheet1.Cells(0, 1).Value = 1000
        AnswerDialogs(Sub() Click(f.btnValidateData))
        Assert.That(Listed(0), Iz.EqualTo({"AmountOfIncomesNotConsideredInCostAccounts"}))
        f.sprReconciliationStatementDetails_Sheet1.Cells(1, 1).Value = 500
        AnswerDialogs(Sub() Click(f.btnValidateData))
        Assert.That(Listed(0), Iz.Empty, "1000 + 500 = 1500")
        MyProject.Forms.frmValidation.Close()
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' Compliance reconciliation, previous year: the profit as per financial accounts is the cost
    ' accounts' profit plus incomes not considered, less expenses not considered, plus the stock
    ' valuation difference, as in the current-year column; Save stores it.
    <Test>
    Public Sub ComplianceReconciliationPreviousYearTotalIsSaved()
        Dim f = Opened(Of frmComplianceReconciliationStatement)()
        Dim s = f.sprReconciliationStatement_Sheet1
        s.Cells(2, 2).Value = 1000
        s.Cells(7, 2).Value = 100
        s.Cells(8, 2).Value = 50
        Assert.That(Val(s.Cells(9, 2).Text), Iz.EqualTo(950), "1000 - 100 + 50")
        Assert.That(AnswerDialogs(Sub() Click(f.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        Dim saved = Exec("SELECT PYAmount FROM [Compliance - ReconciliationStatement] WHERE CompanyID = @p0 AND ElementName = 'ProfitLossAsPerFinancialAccounts'", Company)
        Assert.That(Val(saved), Iz.EqualTo(950))
        AnswerDialogs(Sub() f.Close(), "No")
    End Sub

    ' The generate dialog lists another PC's open form of the company; Delete Log removes that
    ' lock and keeps this PC's own.
    <Test>
    Public Sub GenerateDialogDeleteLogRemovesAnotherPcsLock()
        Const Insert As String = "INSERT INTO ManageXBRLForms (CompanyID, FY, FormName, ComputerName, FormDescription) VALUES (@p0, '2024-2025', 'frmBalanceSheet', @p1, 'Balance Sheet')"
        Const LocksOfPc As String = "SELECT COUNT(*) FROM ManageXBRLForms WHERE ComputerName = @p0"
        Exec(Insert, Company, "OTHERPC")
        Exec(Insert, Company, Environment.MachineName)
        Dim mine = CInt(Exec(LocksOfPc, Environment.MachineName))
        Dim f = Opened(Of frmGenerateInstanceDocument)()
        Assert.That(f.sprUserInfo_Sheet1.Cells(0, 1).Text, Iz.EqualTo("OTHERPC"))
        Assert.That(AnswerDialogs(Sub() f.DeleteLogToolStripMenuItem.PerformClick()), Iz.EqualTo({"Open Forms Logs Deleted for Selected Company."}))
        Assert.That(CInt(Exec(LocksOfPc, "OTHERPC")), Iz.EqualTo(0))
        Assert.That(CInt(Exec(LocksOfPc, Environment.MachineName)), Iz.EqualTo(mine))
        Assert.That(f.sprUserInfo_Sheet1.Cells(0, 1).Text, Iz.Empty)
        f.Close()
        MyProject.Forms.frmCompanyIndex = Nothing
    End Sub
End Class
