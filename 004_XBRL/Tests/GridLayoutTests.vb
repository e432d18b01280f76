Imports System.Reflection
Imports FarPoint.Win.Spread
Imports XBRL

' The grids whose sheet layout lived in the missing .resx (share capital, subclassification
' of liabilities and assets, additional information of the statement of profit and loss, cost
' product details). Values typed into each, saved, come back when the form is opened again; the
' sub-screens open from their row buttons; the Balance Sheet's Auto Fill takes the saved share
' capital. Needs the SQL Server stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class GridLayoutTests
    <OneTimeSetUp>
    Public Sub FreshDatabase()
        ' The program's own schema script, as its first run creates the database from it.
        TestSupport.OpenFreshDatabase("GridLayoutTests", IO.File.ReadAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "src", "Data", "GalreRen XBRL 2012.sql")))
        DRALETIX.intCompanyID = 18
        DRALETIX.strFY = "2024-2025"
        DRALETIX.strPreviousYear = "2023-2024"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
        ' The label, mandatory and taxonomy tables the forms look elements up in, empty.
        For Each dt In {DRALETIX.dtLabelDefination, DRALETIX.dtLabelDefinationCost, DRALETIX.dtMandatory, DRALETIX.dtMandatoryCost, DRALETIX.dtTaxonomyCost}
            For Each c In {"ElementName", "StandardLabel", "DataType"}
                If Not dt.Columns.Contains(c) Then dt.Columns.Add(c)
            Next
        Next
    End Sub

    ' A new form of type T, shown with its Load raised.
    Private Shared Function Open(Of T As {Form, New})() As T
        Dim f As New T
        TestSupport.Open(f)
        Return f
    End Function

    Private Shared Function RowOf(sheet As SheetView, element As String) As Integer
        For r = 0 To sheet.RowCount - 1
            If CStr(If(sheet.Cells(r, 0).Tag, sheet.Cells(r, 0).Text)).Trim = element Then Return r
        Next
        Return -1
    End Function

    ' Opens a form of type T (and, given one, the sub-screen of a row button), types values
    ' (row, column, text) into sheet, saves with save, closes; then opens a new form the same way and
    ' returns it (still open) for the caller to look at.
    Private Shared Function SaveAndReopen(Of T As {Form, New})(sheet As Func(Of T, SheetView), save As Func(Of T, Button),
                                                             values As (Row As Integer, Col As Integer, Text As String)(),
                                                             Optional opens As Action(Of T) = Nothing) As T
        Dim f = Open(Of T)()
        If opens IsNot Nothing Then opens(f)
        For Each v In values
            sheet(f).Cells(v.Row, v.Col).Text = v.Text
        Next
        Assert.That(AnswerDialogs(Sub() Click(save(f))), Iz.EqualTo({"Saved Successfully"}))
        f.Close()
        Dim g = Open(Of T)()
        If opens IsNot Nothing Then opens(g)
        Return g
    End Function

    <Test>
    Public Sub ShareCapitalReachesBalanceSheetAutoFill()
        Dim closing = RowOf(Open(Of frmShareCapital)().sprShareDetails_Sheet1, "ShareCapital-Closing *")
        Dim g = SaveAndReopen(Of frmShareCapital)(Function(f) f.sprShareDetails_Sheet1, Function(f) f.btnSaveClassShareCapital,
                                                  {(0, 1, "Equity"), (closing, 1, "500000"), (closing, 11, "100000")},
                                                  Sub(f) ClickButtonCell(f, "sprShareCapital_ButtonClicked", f.sprShareCapital, 2, 1))
        Assert.That({g.sprShareDetails_Sheet1.Cells(0, 0).Text.Trim, g.sprShareDetails_Sheet1.Cells(closing, 1).Text}, Iz.EqualTo({"TypeOfShare *", "500000"}))
        g.Close()
        Dim b = Open(Of frmBalanceSheet)()
        AnswerDialogs(Sub() Click(b.btnFillFromSchedules))
        Assert.That(b.sprBalanceSheet_Sheet1.Cells(3, 1).Value, Iz.EqualTo(600000))
        b.Close()
    End Sub

    ' Validate marks this year's opening share capital red when last year's closing (1500.5)
    ' differs, with that value in its note; a double-click takes the value over as it is.
    <Test>
    Public Sub ShareCapitalOpeningTakesLastYearsDecimalClosing()
        Dim closing = RowOf(Open(Of frmShareCapital)().sprShareDetails_Sheet1, "ShareCapital-Closing *")
        SaveAndReopen(Of frmShareCapital)(Function(f) f.sprShareDetails_Sheet1, Function(f) f.btnSaveClassShareCapital, {(closing, 1, "1500.5")},
                                          Sub(f) ClickButtonCell(f, "sprShareCapital_ButtonClicked", f.sprShareCapital, 2, 2)).Close()
        Dim g = Open(Of frmShareCapital)()
        ClickButtonCell(g, "sprShareCapital_ButtonClicked", g.sprShareCapital, 2, 1)
        AnswerDialogs(Sub() Click(g.btnValidate))
        Dim s = g.sprShareDetails_Sheet1
        Assert.That(s.Cells(51, 1).BackColor, Iz.EqualTo(Drawing.Color.Red))
        Dim e = Activator.CreateInstance(GetType(CellClickEventArgs), BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {51, 1, MouseButtons.Left, False, False}, Nothing)
        GetType(frmShareCapital).GetMethod("sprShareDetails_CellDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {g.sprShareDetails, e})
        Assert.That(Val(s.Cells(51, 1).Text), Iz.EqualTo(1500.5))
        XBRL.My.MyProject.Forms.frmValidation.Close()
        g.Close()
    End Sub

    <Test>
    Public Sub ShareholdingComesBack()
        Dim g = SaveAndReopen(Of frmShareCapital)(Function(f) f.sprShareholding_Sheet1, Function(f) f.btnSaveShareHolding,
                                                  {(0, 0, "Holder1Member"), (0, 3, "Asha Rao"), (0, 8, "12.5")},
                                                  Sub(f) ClickButtonCell(f, "sprShareCapital_ButtonClicked", f.sprShareCapital, 5, 1))
        Assert.That({g.sprShareholding_Sheet1.Cells(0, 0).Text, g.sprShareholding_Sheet1.Cells(0, 3).Text, g.sprShareholding_Sheet1.Cells(0, 8).Text}, Iz.EqualTo({"Holder1Member", "Asha Rao", "12.50"}))
        g.Close()
    End Sub

    <Test>
    Public Sub AdditionalInformationComesBack()
        Dim row = RowOf(Open(Of frmAdditionalDetIncomeTaxStmt)().sprIncomeStatement_Sheet1, "RevenueFromSaleOfProducts")
        Dim g = SaveAndReopen(Of frmAdditionalDetIncomeTaxStmt)(Function(f) f.sprIncomeStatement_Sheet1, Function(f) f.btnSave, {(row, 1, "750")})
        Assert.That(Val(g.sprIncomeStatement_Sheet1.Cells(row, 1).Text), Iz.EqualTo(750))
        g.Close()
    End Sub

    ' The MSMED grid open for this year, its previous-year button pressed: the grid shows last
    ' year's rows, and Save keeps them as they were.
    <Test>
    Public Sub MsmedPreviousYearButtonOnTheOpenGridLoadsLastYear()
        TestSupport.Exec("INSERT INTO NotesDetailsMSMEDFY12 (CompanyID, FY, YearDetail, ReportType, NameSupplierBeingMicroSmallMediumEnterprises) VALUES (18, @p0, @p1, 0, 'Supplier PY')", DRALETIX.strFY, DRALETIX.strPreviousYear)
        ' Shown in a window of its own, so that the open grid reads as visible.
        Dim host As New Form With {.IsMdiContainer = True}
        host.Show()
        Dim f As New frmAddtInfoRegToBalSht With {.MdiParent = host}
        TestSupport.Open(f)
        ClickButtonCell(f, "sprAdditionalInfoRelBaSheet1_ButtonClicked", f.sprAdditionalInfoRelBaSheet1, 28, 1)
        f.sprMSMED_Sheet1.Cells(0, 9).Text = "Supplier CY"
        ClickButtonCell(f, "sprAdditionalInfoRelBaSheet1_ButtonClicked", f.sprAdditionalInfoRelBaSheet1, 28, 2)
        Assert.That(f.sprMSMED_Sheet1.Cells(0, 9).Text, Iz.EqualTo("Supplier PY"))
        Assert.That(AnswerDialogs(Sub() Click(f.btnSaveMSMED)), Iz.EqualTo({"Saved Successfully"}))
        Assert.That(TestSupport.Exec("SELECT NameSupplierBeingMicroSmallMediumEnterprises FROM NotesDetailsMSMEDFY12 WHERE CompanyID = 18 AND YearDetail = @p0", DRALETIX.strPreviousYear), Iz.EqualTo("Supplier PY"))
        AnswerDialogs(Sub() f.Close(), "No")
        host.Close()
    End Sub

    <Test>
    Public Sub RawMaterialsOpenFromTheirRowButton()
        Dim g = SaveAndReopen(Of frmAdditionalDetIncomeTaxStmt)(Function(f) f.sprRawMaterial_Sheet1, Function(f) f.btnSaveDetailsOfRawMaterial,
                                                                {(0, 1, "Steel"), (0, 2, "300")},
                                                                Sub(f) ClickButtonCell(f, "sprIncomeStatement_ButtonClicked", f.sprIncomeStatement, 38, 1))
        Assert.That({g.grpDetailsOfRawMaterial.Text, g.sprRawMaterial_Sheet1.Cells(0, 1).Text, g.sprRawMaterial_Sheet1.Cells(0, 2).Text},
                    Iz.EqualTo({"Details of Raw Material Consumed For F.Y. 2024-2025", "Steel", "300.00"}))
        g.Close()
    End Sub

    <Test>
    Public Sub SubclassificationComesBack()
        Dim row = RowOf(Open(Of frmNotesSubclassification)().sprNotesSubclassification_Sheet1, "OtherCurrentAssets")
        Dim g = SaveAndReopen(Of frmNotesSubclassification)(Function(f) f.sprNotesSubclassification_Sheet1, Function(f) f.btnSave, {(row, 1, "42")})
        Assert.That(Val(g.sprNotesSubclassification_Sheet1.Cells(row, 1).Text), Iz.EqualTo(42))
        g.Close()
    End Sub

    <Test>
    Public Sub LoansAndAdvancesOpenFromTheirRowButton()
        Dim g = SaveAndReopen(Of frmNotesSubclassification)(Function(f) f.sprLoansAndAdvances_Sheet1, Function(f) f.btnSaveLoansAndAdvances,
                                                            {(0, 0, "LongTermMember"), (0, 1, "OtherLoansAndAdvancesMember"), (0, 5, "900")},
                                                            Sub(f) ClickButtonCell(f, "sprNotesSubclassification_ButtonClicked", f.sprNotesSubclassification, 88, 1))
        Assert.That({g.lblFY4.Text, g.sprLoansAndAdvances_Sheet1.Cells(0, 1).Text, g.sprLoansAndAdvances_Sheet1.Cells(0, 5).Text},
                    Iz.EqualTo({"2024-2025", "OtherLoansAndAdvancesMember", "900.00"}))
        g.Close()
    End Sub

    ' Producing properties' Validate with fewer previous-year rows stored than the sheet compares:
    ' opening fills and the check compares only the stored rows, and Validate reports its result.
    <Test>
    Public Sub ProducingValidationReportsWithFewerPreviousYearRows()
        TestSupport.Exec("INSERT INTO [NotesSubclassificationFY12-DetailProducingProertiesFY12] (CompanyID, FY, YearDetail, ReportType, MemberName, [ProducingProperties-Closing]) VALUES (18, @p0, @p1, 0, 'GrossCarryingAmountMember', '250')", DRALETIX.strFY, DRALETIX.strPreviousYear)
        Dim f = Open(Of frmNotesSubclassification)()
        Assert.That(AnswerDialogs(Sub() ClickButtonCell(f, "sprNotesSubclassification_ButtonClicked", f.sprNotesSubclassification, 79, 1)), Iz.Empty)
        Assert.That(AnswerDialogs(Sub() Click(f.btnValidateProducing)), Iz.EqualTo({"Data Validation Successful"}))
        f.Close()
    End Sub

    <Test>
    Public Sub ProvisionsScreenOpensFromItsRowButton()
        Dim f = Open(Of frmNotesSubclassification)()
        DRALETIX.intGroupBoxVisibleNo = 0
        ClickButtonCell(f, "sprNotesSubclassification_ButtonClicked", f.sprNotesSubclassification, RowOf(f.sprNotesSubclassification_Sheet1, "DisclosureOfBreakupOfProvisionsTable"), 1)
        Assert.That({DRALETIX.intGroupBoxVisibleNo, CObj(DRALETIX.frmDiscloserFY)}, Iz.EqualTo({1, "2024-2025"}))
        Assert.That(XBRL.My.MyProject.Forms.frmNotesSubclasificationOne.Visible, Iz.True)
        XBRL.My.MyProject.Forms.frmNotesSubclasificationOne.Close()
        f.Close()
    End Sub

    ' The auditors' report's details of auditors: an auditor typed into a row the grid grew by
    ' (as its Advance grows it past the sixth), saved, comes back when the panel is opened again.
    <Test>
    Public Sub AuditorPastTheSixthRowComesBack()
        Dim f = Open(Of FrmDisclosuresAuditorsReport)()
        ClickButtonCell(f, "SprDisclosuresAuditorReport_ButtonClicked", f.sprDisclosure, 8, 1)
        f.SprDetailsAuditor_Sheet1.RowCount = 7
        f.SprDetailsAuditor_Sheet1.Cells(6, 1).Text = "Rao Associates"
        f.SprDetailsAuditor_Sheet1.Cells(6, 2).Text = "Asha Rao"
        Assert.That(AnswerDialogs(Sub() Click(f.BtnDetailSave)), Iz.EqualTo({"Saved Successfully"}))
        f.Close()
        Dim g = Open(Of FrmDisclosuresAuditorsReport)()
        Assert.That(AnswerDialogs(Sub() ClickButtonCell(g, "SprDisclosuresAuditorReport_ButtonClicked", g.sprDisclosure, 8, 1)), Iz.Empty)
        Assert.That({g.SprDetailsAuditor_Sheet1.Cells(6, 1).Text, g.SprDetailsAuditor_Sheet1.Cells(6, 2).Text}, Iz.EqualTo({"Rao Associates", "Asha Rao"}))
        g.Close()
    End Sub

    <Test>
    Public Sub CostProductDetailsComeBack()
        Dim g = SaveAndReopen(Of frmCostProductActivityGroup)(Function(f) f.sprDetailsProductORActivity_Sheet1, Function(f) f.btnSave, {(0, 2, "7214"), (0, 9, "1200")})
        Assert.That({g.sprDetailsProductORActivity_Sheet1.Cells(0, 2).Text, g.sprDetailsProductORActivity_Sheet1.Cells(0, 9).Text}, Iz.EqualTo({"7214", "1200.00"}))
        g.Close()
    End Sub
End Class
