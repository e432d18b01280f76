Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
''' <summary>
''' Window built around a split container: Panel1 receives one filing form at a time, and a FarPoint
''' grid, sprExcelImport, shows a loaded Excel workbook. Two check boxes choose a group of forms,
''' and CmbForms chooses one form from that group. Clicking a grid cell copies its text to the
''' clipboard. frmFormNameActive is the shared state that ties selection, replacement and closing
''' together.
''' </summary>
Public Class frmFillFromExcelFile
    Public a As New Form
    Public a1 As New FarPoint.Win.Spread.SheetView
    ''' <summary>
    ''' Form most recently placed in Panel1 by CmbForms_SelectedIndexChanged. It starts as Nothing
    ''' and is overwritten only after the previous form has been closed. Unchecking a group box does
    ''' not clear it, so it keeps pointing at the last opened form until the next selection or
    ''' FormClosing.
    ''' </summary>
    Dim frmFormNameActive As Form
    ''' <summary>
    ''' After InitializeComponent, MdiParent is set to frmMainForm, so each instance of this window
    ''' is an MDI child of the main form from construction on, before Load runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Only stores the chosen path in txtPath. Nothing is read from the file until
    ''' btnLoadExcelFileData is clicked, so browsing twice simply replaces the path.
    ''' </summary>
    Private Sub lnkBrowse_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBrowse.LinkClicked
        ' The handler is installed before the dialog is created, so a failure in the dialog's
        ' construction or in ShowDialog is also logged.
        On Error GoTo L1
        ' The dialog is created without a Filter, so it lists every file type and the chosen name
        ' is used as it is.
        Dim OFD As New OpenFileDialog
        ' Cancel leaves txtPath unchanged.
        If OFD.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        ' FileName is the full path of the selected file, which btnLoadExcelFileData later hands
        ' to OpenExcel unchanged.
        txtPath.Text = OFD.FileName
L0:     Exit Sub
' Any error is logged and the routine exits through L0, so a failed browse never reaches the user
' as an exception.
L1:     LogError(Err.Description, "frmImportFromExcel _ lnkBrowse_LinkClicked")
        ' Resume L0 also clears the pending error, so the handler ends through the ordinary Exit
        ' Sub at L0 rather than with Err still set.
        Resume L0
    End Sub

    ''' <summary>
    ''' Runs on every close of this window. e.Cancel is never set, so the close always goes ahead
    ''' after these two steps.
    ''' </summary>
    Private Sub frmFillFromExcelFile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the CellFill flag that the checkbox handlers set to True when a form group is
        ' chosen.
        XBRLCostAudit.CellFill = False
        ' frmFormNameActive is the form that the last selection placed in Panel1. The Load path
        ' sets it before the user can close this form.
        frmFormNameActive.Close()
    End Sub

    ''' <summary>
    ''' Copies the clicked cell's Text, the string the grid displays, so a formatted value is copied
    ''' as shown rather than as its stored value. For example, a cell shown as 1,250.00 puts
    ''' 1,250.00 on the clipboard.
    ''' </summary>
    Private Sub sprExcelImport_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprExcelImport.CellClick
        ' The blank test compares the displayed text with an empty string only, so a cell holding
        ' just spaces counts as filled and its spaces are copied.
        If sprExcelImport.ActiveSheet.Cells.Item(e.Row, e.Column).Text <> "" Then
            ' Clipboard.SetText throws on an empty string, which is why blank cells take the Clear
            ' branch.
            System.Windows.Forms.Clipboard.SetText(sprExcelImport.ActiveSheet.Cells.Item(e.Row, e.Column).Text)
        Else
            ' Clears the clipboard so that a value copied from an earlier cell is not pasted for a
            ' blank one.
            Clipboard.Clear()
        End If
    End Sub

    ''' <summary>
    ''' This clears Panel1, the panel that holds the filing form; the Excel grid stays in Panel2.
    ''' </summary>
    Private Sub ResetSplitContainerPanel1()
        ' Controls.Clear only detaches the panel's child controls; it neither closes nor disposes
        ' them. A form removed this way stays alive and still needs its own Close.
        SplitContainer1.Panel1.Controls.Clear()
    End Sub
    ''' <summary>
    ''' Returns True when an error occurred and False on success. Callers must test for True to
    ''' detect failure.
    ''' </summary>
    Private Function SetFormAttributesToLoadInPanel1(ByVal formNameToChange As Form) As Boolean
        ' The handler is installed before the first assignment, so every property set in the
        ' function is covered by it.
        On Error GoTo ErrorHandler
        ' Makes the form an MDI child of this window, shown without a border or caption at 300 by
        ' 200 pixels.
        formNameToChange.MdiParent = Me
        ' IsMdiContainer is turned off after MdiParent is assigned, so the hosted form does not
        ' itself accept MDI children.
        formNameToChange.IsMdiContainer = False
        formNameToChange.FormBorderStyle = FormBorderStyle.None
        formNameToChange.Text = ""
        formNameToChange.Visible = True
        formNameToChange.Width = 300
        formNameToChange.Height = 200
        ' Return False leaves before the ErrorHandler label, so the message box and the True
        ' result are reached only through an error jump.
        Return False
ErrorHandler:
        ' Err.Description carries the message of the error that caused the jump. The box is modal,
        ' so the user must dismiss it before the function returns True.
        MsgBox("Error Description: " & Err.Description, MsgBoxStyle.OkOnly, "Error")
        Return True
    End Function

    ''' <summary>
    ''' Opens, in Panel1, the form whose Case text equals the selected item. The two branches are
    ''' tested in order, Balance Sheet and P/L first, so that group would win if both boxes were
    ''' ever checked. And evaluates both operands here, but both are plain property reads, so the
    ''' result matches AndAlso.
    ''' </summary>
    Private Sub CmbForms_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbForms.SelectedIndexChanged
        ' The empty-text check makes any selection change raised while the item list is being
        ' cleared do nothing.
        If CmbForms.Text <> "" And ChkBalanceSheetAndPL.Checked = True Then
            ' Each selection follows the same order: clear Panel1, close the previous form, add
            ' and show the new form, then record it in frmFormNameActive. That record is the form
            ' the next selection and FormClosing will close.
            SplitContainer1.Panel1.Controls.Clear()
            ' Each Case string must match the text added in ChkBalanceSheetAndPL_Click character
            ' for character. Text that matches no Case leaves Panel1 empty, because the panel was
            ' already cleared above.
            Select Case CmbForms.Text
                Case "[100100] Balance Sheet"
                    ' Only this case tests frmFormNameActive before Close, because it is still
                    ' Nothing the first time. Every other case below calls Close on it,
                    ' so it must already hold a form. Load guarantees this: checking
                    ' ChkBalanceSheetAndPL selects index 0, which is this entry, before any other
                    ' selection can run.
                    If frmFormNameActive IsNot Nothing Then frmFormNameActive.Close()
                    ' Controls.Add makes Panel1 the form's parent, so the form is drawn inside the
                    ' panel and is clipped to it.
                    Me.SplitContainer1.Panel1.Controls.Add(frmBalanceSheet)
                    ' Show sets the form visible. Adding it to Panel1 does not change its Visible
                    ' state, so without Show a hidden form would sit in the panel unseen.
                    frmBalanceSheet.Show()
                    ' BringToFront moves the form to the top of Panel1's z-order. Just after the
                    ' clear above, it is also the panel's only control.
                    frmBalanceSheet.BringToFront()
                    ' The assignment comes after Close, Add and Show have run, so the stored
                    ' reference is the form now in Panel1. That is the form the next selection or
                    ' FormClosing will close.
                    frmFormNameActive = frmBalanceSheet

                Case "[100200] Statement Of Profit And Loss"
                    ' Close runs after Panel1 was cleared, so it acts on a form already detached
                    ' from the panel. The new form is added only after the old one has been
                    ' closed.
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmIncomeStatementMain)
                    frmIncomeStatementMain.Show()
                    frmIncomeStatementMain.BringToFront()
                    frmFormNameActive = frmIncomeStatementMain

                ' The comma in this Case text sits inside the quotes, so it is part of one
                ' literal. It does not separate two Case values as an unquoted comma would.
                Case "[100300] Cash Flow Statement, Direct"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmStmtOfCashFlowDirectMethod)
                    frmStmtOfCashFlowDirectMethod.Show()
                    frmStmtOfCashFlowDirectMethod.BringToFront()
                    frmFormNameActive = frmStmtOfCashFlowDirectMethod

                Case "[100400] Cash Flow Statement, Indirect"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCashFlowStatementIndirectMethod)
                    frmCashFlowStatementIndirectMethod.Show()
                    frmCashFlowStatementIndirectMethod.BringToFront()
                    frmFormNameActive = frmCashFlowStatementIndirectMethod


                Case "[200100] Notes - Share Capital"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmShareCapital)
                    frmShareCapital.Show()
                    frmShareCapital.BringToFront()
                    frmFormNameActive = frmShareCapital

                Case "[200200] Notes - Reserves And Surplus"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesReservesAndSurplus)
                    frmNotesReservesAndSurplus.Show()
                    frmNotesReservesAndSurplus.BringToFront()
                    frmFormNameActive = frmNotesReservesAndSurplus

                Case "[200300] Notes - Borrowings"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesBorrowing)
                    frmNotesBorrowing.Show()
                    frmNotesBorrowing.BringToFront()
                    frmFormNameActive = frmNotesBorrowing

                Case "[200400] Notes - Non-Current Investments"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesNonCurrentInvestment)
                    frmNotesNonCurrentInvestment.Show()
                    frmNotesNonCurrentInvestment.BringToFront()
                    frmFormNameActive = frmNotesNonCurrentInvestment

                Case "[200500] Notes - Current Investments"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesCurrentInvestment)
                    frmNotesCurrentInvestment.Show()
                    frmNotesCurrentInvestment.BringToFront()
                    frmFormNameActive = frmNotesCurrentInvestment

                Case "[200600] Notes - Subclassification And Notes On Liabilities And Assets"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesSubclassification)
                    frmNotesSubclassification.Show()
                    frmNotesSubclassification.BringToFront()
                    frmFormNameActive = frmNotesSubclassification

                Case "[200700] Notes - Additional Disclosures On Balance Sheet"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmAddtInfoRegToBalSht)
                    frmAddtInfoRegToBalSht.Show()
                    frmAddtInfoRegToBalSht.BringToFront()
                    frmFormNameActive = frmAddtInfoRegToBalSht

                Case "[200800] Notes - Disclosure Of Accounting Policies, Changes In Accounting Policies And Estimates"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteChangesInAccountingPolicies)
                    frmNoteChangesInAccountingPolicies.Show()
                    frmNoteChangesInAccountingPolicies.BringToFront()
                    frmFormNameActive = frmNoteChangesInAccountingPolicies

                Case "[200900] Notes - Events Occurring After Balance Sheet Date"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteEventsOccuringAfterBalanceSheetDate)
                    frmNoteEventsOccuringAfterBalanceSheetDate.Show()
                    frmNoteEventsOccuringAfterBalanceSheetDate.BringToFront()
                    frmFormNameActive = frmNoteEventsOccuringAfterBalanceSheetDate

                Case "[201000] Notes - Tangible Assets"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesTangibleAssests)
                    frmNotesTangibleAssests.Show()
                    frmNotesTangibleAssests.BringToFront()
                    frmFormNameActive = frmNotesTangibleAssests

                Case "[201100] Notes - Intangible Assets"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteIntangibleAssets)
                    frmNoteIntangibleAssets.Show()
                    frmNoteIntangibleAssets.BringToFront()
                    frmFormNameActive = frmNoteIntangibleAssets

                Case "[201200] Notes - Employee Benefits"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteEmployeeBenefits)
                    frmNoteEmployeeBenefits.Show()
                    frmNoteEmployeeBenefits.BringToFront()
                    frmFormNameActive = frmNoteEmployeeBenefits

                Case "[201300] Notes - Segments"
                    frmFormNameActive.Close()
                    ' FrmNotesSegmentReporting starts with a capital F. Visual Basic identifiers
                    ' are case-insensitive, so the casing has no effect. The same goes for
                    ' FrmNotesCashFlowStatementAndBalances,
                    ' FrmNotesDirectorRemuerationAndOtherInformatiion and the two FrmDisclosures
                    ' forms further down.
                    Me.SplitContainer1.Panel1.Controls.Add(FrmNotesSegmentReporting)
                    FrmNotesSegmentReporting.Show()
                    FrmNotesSegmentReporting.BringToFront()
                    frmFormNameActive = FrmNotesSegmentReporting

                Case "[201400] Notes - Leases"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteLeases)
                    frmNoteLeases.Show()
                    frmNoteLeases.BringToFront()
                    frmFormNameActive = frmNoteLeases

                Case "[201500] Notes - Impairment"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteImpairmentofAssets)
                    frmNoteImpairmentofAssets.Show()
                    frmNoteImpairmentofAssets.BringToFront()
                    frmFormNameActive = frmNoteImpairmentofAssets

                Case "[201600] Notes - Related Party"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteRelatedParties)
                    frmNoteRelatedParties.Show()
                    frmNoteRelatedParties.BringToFront()
                    frmFormNameActive = frmNoteRelatedParties

                Case "[201700] Notes - Government Grants"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesGovernmentGrantsAndSubsidies)
                    frmNotesGovernmentGrantsAndSubsidies.Show()
                    frmNotesGovernmentGrantsAndSubsidies.BringToFront()
                    frmFormNameActive = frmNotesGovernmentGrantsAndSubsidies

                Case "[201800] Notes - Borrowing Cost"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesBorrowingCost)
                    frmNotesBorrowingCost.Show()
                    frmNotesBorrowingCost.BringToFront()
                    frmFormNameActive = frmNotesBorrowingCost

                Case "[201900] Notes - Income Taxes"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesIncomeTax)
                    frmNotesIncomeTax.Show()
                    frmNotesIncomeTax.BringToFront()
                    frmFormNameActive = frmNotesIncomeTax

                Case "[202000] Notes - Discontinuing Operations"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesDiscontinuingOperations)
                    frmNotesDiscontinuingOperations.Show()
                    frmNotesDiscontinuingOperations.BringToFront()
                    frmFormNameActive = frmNotesDiscontinuingOperations

                Case "[202100] Notes - Other Provisions, Contingent Liabilities And Contingent Assets"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesOtherProvisions)
                    frmNotesOtherProvisions.Show()
                    frmNotesOtherProvisions.BringToFront()
                    frmFormNameActive = frmNotesOtherProvisions

                Case "[202200] Notes - Effects Of Changes In Foreign Exchange Rates"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteForeignExchangeTransaction)
                    frmNoteForeignExchangeTransaction.Show()
                    frmNoteForeignExchangeTransaction.BringToFront()
                    frmFormNameActive = frmNoteForeignExchangeTransaction

                Case "[202300] Notes - Amalgamation"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteAmalgamation)
                    frmNoteAmalgamation.Show()
                    frmNoteAmalgamation.BringToFront()
                    frmFormNameActive = frmNoteAmalgamation

                Case "[202400] Notes - Investments In Associates"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteInvestmentsinAssociates)
                    frmNoteInvestmentsinAssociates.Show()
                    frmNoteInvestmentsinAssociates.BringToFront()
                    frmFormNameActive = frmNoteInvestmentsinAssociates

                Case "[202500] Notes - Financial Reporting Of Interests In Joint Ventures"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesInvestmentsinointentures)
                    frmNotesInvestmentsinointentures.Show()
                    frmNotesInvestmentsinointentures.BringToFront()
                    frmFormNameActive = frmNotesInvestmentsinointentures

                Case "[202600] Notes - Consolidated Financial Statements"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesConsolidateFinancialStatement)
                    frmNotesConsolidateFinancialStatement.Show()
                    frmNotesConsolidateFinancialStatement.BringToFront()
                    frmFormNameActive = frmNotesConsolidateFinancialStatement

                Case "[202700] Notes - Cash Flow Statements"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(FrmNotesCashFlowStatementAndBalances)
                    FrmNotesCashFlowStatementAndBalances.Show()
                    FrmNotesCashFlowStatementAndBalances.BringToFront()
                    frmFormNameActive = FrmNotesCashFlowStatementAndBalances

                Case "[202800] Notes - Subsidiary Information"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteSubsidiaryInformation)
                    frmNoteSubsidiaryInformation.Show()
                    frmNoteSubsidiaryInformation.BringToFront()
                    frmFormNameActive = frmNoteSubsidiaryInformation

                Case "[300100] Notes - Revenue"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesRevenue)
                    frmNotesRevenue.Show()
                    frmNotesRevenue.BringToFront()
                    frmFormNameActive = frmNotesRevenue

                Case "[300200] Notes - Construction Contracts"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesConstructionContracts)
                    frmNotesConstructionContracts.Show()
                    frmNotesConstructionContracts.BringToFront()
                    frmFormNameActive = frmNotesConstructionContracts

                Case "[300300] Notes - Earnings Per Share"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesEarningsPerShare)
                    frmNotesEarningsPerShare.Show()
                    frmNotesEarningsPerShare.BringToFront()
                    frmFormNameActive = frmNotesEarningsPerShare

                Case "[300400] Notes - Employee Share-Based Payments"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesEmployeeShare)
                    frmNotesEmployeeShare.Show()
                    frmNotesEmployeeShare.BringToFront()
                    frmFormNameActive = frmNotesEmployeeShare

                Case "[300500] Notes - Subclassification And Notes On Income And Expenses"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesSubClassificationIncomeExpense)
                    frmNotesSubClassificationIncomeExpense.Show()
                    frmNotesSubClassificationIncomeExpense.BringToFront()
                    frmFormNameActive = frmNotesSubClassificationIncomeExpense

                Case "[300600] Notes - Additional Information Statement Of Profit And Loss"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmAdditionalDetIncomeTaxStmt)
                    frmAdditionalDetIncomeTaxStmt.Show()
                    frmAdditionalDetIncomeTaxStmt.BringToFront()
                    frmFormNameActive = frmAdditionalDetIncomeTaxStmt

                Case "[300700] Notes - Director Remuneration And Other Information"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(FrmNotesDirectorRemuerationAndOtherInformatiion)
                    FrmNotesDirectorRemuerationAndOtherInformatiion.Show()
                    FrmNotesDirectorRemuerationAndOtherInformatiion.BringToFront()
                    frmFormNameActive = FrmNotesDirectorRemuerationAndOtherInformatiion

                Case "[300800] Notes - Disclosures Pertaining To Real Estate Enterprises"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNotesDisclosurespertainingtorealestate)
                    frmNotesDisclosurespertainingtorealestate.Show()
                    frmNotesDisclosurespertainingtorealestate.BringToFront()
                    frmFormNameActive = frmNotesDisclosurespertainingtorealestate

                Case "[300900] Notes - Financial Instruments"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmNoteFinancialInstrument)
                    frmNoteFinancialInstrument.Show()
                    frmNoteFinancialInstrument.BringToFront()
                    frmFormNameActive = frmNoteFinancialInstrument

                Case "[400200] Disclosures - Auditors Report"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(FrmDisclosuresAuditorsReport)
                    FrmDisclosuresAuditorsReport.Show()
                    FrmDisclosuresAuditorsReport.BringToFront()
                    frmFormNameActive = FrmDisclosuresAuditorsReport

                Case "[400400] Disclosures - Directors Report"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(FrmDisclosuresDirectorsReport)
                    FrmDisclosuresDirectorsReport.Show()
                    FrmDisclosuresDirectorsReport.BringToFront()
                    frmFormNameActive = FrmDisclosuresDirectorsReport
            End Select
        ElseIf CmbForms.Text <> "" And chkCostAuditAndCR.Checked = True Then
            SplitContainer1.Panel1.Controls.Clear()
            ' Each Case string must match the text added in chkCostAuditAndCR_Click exactly. Both
            ' groups reuse codes such as [100100], so the checked box, not the code, decides which
            ' Select runs.
            Select Case CmbForms.Text
                Case "[100100] General information"
                    ' The first cost-audit case still calls Close on the previous form. It relies
                    ' on frmFormNameActive having been set by the Balance Sheet selection that
                    ' Load triggers.
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostGeneralInformation)
                    frmCostGeneralInformation.Show()
                    frmCostGeneralInformation.BringToFront()
                    ' From here on frmFormNameActive holds a cost-audit form. Switching back to
                    ' the Balance Sheet group closes it through the first Case of the other
                    ' branch, whose Nothing test then finds this form and closes it.
                    frmFormNameActive = frmCostGeneralInformation
                Case "[100300] Cost audit report (Form-II)"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostAuditReportFormII)
                    frmCostAuditReportFormII.Show()
                    frmCostAuditReportFormII.BringToFront()
                    frmFormNameActive = frmCostAuditReportFormII
                Case "[100310] Cost accounting policy"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostAccountingPolicy)
                    frmCostAccountingPolicy.Show()
                    frmCostAccountingPolicy.BringToFront()
                    frmFormNameActive = frmCostAccountingPolicy
                Case "[100320] Product or activity group"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostProductActivityGroup)
                    frmCostProductActivityGroup.Show()
                    frmCostProductActivityGroup.BringToFront()
                    frmFormNameActive = frmCostProductActivityGroup
                Case "[100330] Quantitative information of product or activity group"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostQuantitativeInformation)
                    frmCostQuantitativeInformation.Show()
                    frmCostQuantitativeInformation.BringToFront()
                    frmFormNameActive = frmCostQuantitativeInformation
                Case "[100340] Abridged cost statement of product or activity group"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostAbridgedCostStatement)
                    frmCostAbridgedCostStatement.Show()
                    frmCostAbridgedCostStatement.BringToFront()
                    frmFormNameActive = frmCostAbridgedCostStatement
                ' Codes with a letter suffix are separate items and separate Cases. The whole
                ' string is compared, so [100340a] never falls into the [100340] Case above.
                Case "[100340a] Abridged cost statement-Details of material consumed"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostAbridgeCostDetaildOfMeterialConsumed)
                    frmCostAbridgeCostDetaildOfMeterialConsumed.Show()
                    frmCostAbridgeCostDetaildOfMeterialConsumed.BringToFront()
                    frmFormNameActive = frmCostAbridgeCostDetaildOfMeterialConsumed
                Case "[100340b] Abridged cost statement-Details of utilities"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostAbridgedCostStatementDetailsOfUtilities)
                    frmCostAbridgedCostStatementDetailsOfUtilities.Show()
                    frmCostAbridgedCostStatementDetailsOfUtilities.BringToFront()
                    frmFormNameActive = frmCostAbridgedCostStatementDetailsOfUtilities
                Case "[100340c] Abridged cost statement-Details of industry specific operating expenses"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses)
                    frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses.Show()
                    frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses.BringToFront()
                    frmFormNameActive = frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses
                    frmMainForm.pnlMain.Visible = True
                Case "[100350] Operating ratio analysis of product or activity group"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostOperatingRatioAnalysis)
                    frmCostOperatingRatioAnalysis.Show()
                    frmCostOperatingRatioAnalysis.BringToFront()
                    frmFormNameActive = frmCostOperatingRatioAnalysis
                Case "[100360] Profit reconciliation"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostProfitReconciliation)
                    frmCostProfitReconciliation.Show()
                    frmCostProfitReconciliation.BringToFront()
                    frmFormNameActive = frmCostProfitReconciliation
                Case "[100360a] Profit reconciliation-Details of incomes not considered"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostProfitReconciliationDetailsOfIncomesNotConsidered)
                    frmCostProfitReconciliationDetailsOfIncomesNotConsidered.Show()
                    frmCostProfitReconciliationDetailsOfIncomesNotConsidered.BringToFront()
                    frmFormNameActive = frmCostProfitReconciliationDetailsOfIncomesNotConsidered
                Case "[100360b] Profit reconciliation-Details of expenses not considered"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostProfitReconciliationDetailsOfExpensesNotConsidered)
                    frmCostProfitReconciliationDetailsOfExpensesNotConsidered.Show()
                    frmCostProfitReconciliationDetailsOfExpensesNotConsidered.BringToFront()
                    frmFormNameActive = frmCostProfitReconciliationDetailsOfExpensesNotConsidered
                Case "[100370] Value addition and distribution of earnings"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostValueAdditionAndDistributionOfEarnings)
                    frmCostValueAdditionAndDistributionOfEarnings.Show()
                    frmCostValueAdditionAndDistributionOfEarnings.BringToFront()
                    frmFormNameActive = frmCostValueAdditionAndDistributionOfEarnings
                Case "[100400] Financial position and ratio analysis"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostFinancialPositionAndRatioAnalysis)
                    frmCostFinancialPositionAndRatioAnalysis.Show()
                    frmCostFinancialPositionAndRatioAnalysis.BringToFront()
                    frmFormNameActive = frmCostFinancialPositionAndRatioAnalysis
                Case "[100410] Related party transactions"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostRelatedPartyTransactions)
                    frmCostRelatedPartyTransactions.Show()
                    frmCostRelatedPartyTransactions.BringToFront()
                    frmFormNameActive = frmCostRelatedPartyTransactions
                Case "[100420] Reconciliation of indirect taxes"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmCostReconciliationOfIndirectTaxes)
                    frmCostReconciliationOfIndirectTaxes.Show()
                    frmCostReconciliationOfIndirectTaxes.BringToFront()
                    frmFormNameActive = frmCostReconciliationOfIndirectTaxes
                Case "[200100] General information compliance"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmComplianceGeneralInfo)
                    frmComplianceGeneralInfo.Show()
                    frmComplianceGeneralInfo.BringToFront()
                    frmFormNameActive = frmComplianceGeneralInfo
                Case "[200300] Quantitative information"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmComplianceQuantitativeInformation)
                    frmComplianceQuantitativeInformation.Show()
                    frmComplianceQuantitativeInformation.BringToFront()
                    frmFormNameActive = frmComplianceQuantitativeInformation
                Case "[200400] Reconciliation statement"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmComplianceReconciliationStatement)
                    frmComplianceReconciliationStatement.Show()
                    frmComplianceReconciliationStatement.BringToFront()
                    frmFormNameActive = frmComplianceReconciliationStatement
                Case "[200400a] Reconciliation statement-Details of incomes not considered"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmComplianceReconciliationStatementDetailsofIncomesNotConsidered)
                    frmComplianceReconciliationStatementDetailsofIncomesNotConsidered.Show()
                    frmComplianceReconciliationStatementDetailsofIncomesNotConsidered.BringToFront()
                    frmFormNameActive = frmComplianceReconciliationStatementDetailsofIncomesNotConsidered
                Case "[200400b] Reconciliation statement-Details of expenses not considered"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmComplianceReconciliationStatementDetailsofExpensesNotConsidered)
                    frmComplianceReconciliationStatementDetailsofExpensesNotConsidered.Show()
                    frmComplianceReconciliationStatementDetailsofExpensesNotConsidered.BringToFront()
                    frmFormNameActive = frmComplianceReconciliationStatementDetailsofExpensesNotConsidered
                ' Last of 23 Cases in this branch, the same number as the items
                ' chkCostAuditAndCR_Click adds.
                Case "[200500] Compliance report (Form B)"
                    frmFormNameActive.Close()
                    Me.SplitContainer1.Panel1.Controls.Add(frmComplianceReportFormB)
                    frmComplianceReportFormB.Show()
                    frmComplianceReportFormB.BringToFront()
                    frmFormNameActive = frmComplianceReportFormB
            End Select
            ' The main form's pnlMain is shown after every cost-audit selection, including text
            ' that matches no Case.
            frmMainForm.pnlMain.Visible = True
        End If
        ' Focus moves to the split container after every selection change, whether or not a form
        ' was opened.
        SplitContainer1.Select()
    End Sub
    ''' <summary>
    ''' OpenExcel reads the workbook at the typed or browsed path into sprExcelImport. The grid
    ''' cells loaded this way are what CellClick copies to the clipboard.
    ''' </summary>
    Private Sub btnLoadExcelFileData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoadExcelFileData.Click
        ' Only an empty path is caught here; any other text is passed straight to OpenExcel.
        If txtPath.Text <> "" Then
            sprExcelImport.OpenExcel(txtPath.Text)
        Else
            ' MessageBox.Show is modal, so focus moves to txtPath only after the user dismisses
            ' the message.
            MessageBox.Show("Please Select File Destination You Want to Open.")
            ' Moves focus to the path box so the user can type or browse for a file.
            txtPath.Select()
            Return
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds CmbForms for the cost-audit group when this box is checked and leaves it empty when
    ''' unchecked. Trace of one user click that checks it while Balance Sheet and P/L is checked:
    ''' CheckedChanged runs this handler first, and it unchecks the other box, whose handler clears
    ''' CmbForms again and adds nothing. Back here, 23 items are added and index 0 is selected,
    ''' which closes the Balance Sheet form and opens General information. The Click event then runs
    ''' this handler once more, repeating the clear, fill and selection.
    ''' </summary>
    Private Sub chkCostAuditAndCR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCostAuditAndCR.Click
        ' Label1 is blanked first so that, when this box is being unchecked, no group caption is
        ' left above an empty list.
        Label1.Text = ""
        ' Clearing the items and text first ensures the list never mixes the two groups, even when
        ' both handlers run in turn.
        CmbForms.Items.Clear()
        ' Text is cleared as well as Items because CmbForms_SelectedIndexChanged tests Text, not
        ' SelectedIndex, to decide whether to open anything.
        CmbForms.Text = ""
        CmbForms.Select()
        ' Setting Checked here raises ChkBalanceSheetAndPL.CheckedChanged, which runs
        ' ChkBalanceSheetAndPL_Click synchronously before this line returns. Each handler clears
        ' the other box only when its own box is checked.
        If chkCostAuditAndCR.Checked = True Then
            ChkBalanceSheetAndPL.Checked = False
            ' CellFill is set to True only when this group is chosen. FormClosing resets
            ' XBRLCostAudit.CellFill to False.
            CellFill = True
            Label1.Text = "Select Form From Cost Audit & Compliance Report "
            ' Only the first position matters to the code, since index 0 is opened automatically
            ' at the end of this handler. The other entries are matched by text, so their order
            ' affects only how the drop-down reads.
            CmbForms.Items.Add("[100100] General information")
            CmbForms.Items.Add("[100300] Cost audit report (Form-II)")
            CmbForms.Items.Add("[100310] Cost accounting policy")
            CmbForms.Items.Add("[100320] Product or activity group")
            CmbForms.Items.Add("[100330] Quantitative information of product or activity group")
            CmbForms.Items.Add("[100340] Abridged cost statement of product or activity group")
            CmbForms.Items.Add("[100340a] Abridged cost statement-Details of material consumed")
            CmbForms.Items.Add("[100340b] Abridged cost statement-Details of utilities")
            CmbForms.Items.Add("[100340c] Abridged cost statement-Details of industry specific operating expenses")
            CmbForms.Items.Add("[100350] Operating ratio analysis of product or activity group")
            CmbForms.Items.Add("[100360] Profit reconciliation")
            CmbForms.Items.Add("[100360a] Profit reconciliation-Details of incomes not considered")
            CmbForms.Items.Add("[100360b] Profit reconciliation-Details of expenses not considered")
            CmbForms.Items.Add("[100370] Value addition and distribution of earnings")
            CmbForms.Items.Add("[100400] Financial position and ratio analysis")
            CmbForms.Items.Add("[100410] Related party transactions")
            CmbForms.Items.Add("[100420] Reconciliation of indirect taxes")
            CmbForms.Items.Add("[200100] General information compliance")
            CmbForms.Items.Add("[200300] Quantitative information")
            CmbForms.Items.Add("[200400] Reconciliation statement")
            CmbForms.Items.Add("[200400a] Reconciliation statement-Details of incomes not considered")
            CmbForms.Items.Add("[200400b] Reconciliation statement-Details of expenses not considered")
            CmbForms.Items.Add("[200500] Compliance report (Form B)")
        End If
        ' This Select runs whether or not the box is checked, so focus ends on CmbForms even when
        ' the list has just been emptied.
        CmbForms.Select()
        ' Setting SelectedIndex raises SelectedIndexChanged, which opens [100100] General
        ' information at once.
        If chkCostAuditAndCR.Checked = True Then
            CmbForms.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' A user click raises both CheckedChanged and Click on the box. Both route to
    ''' ChkBalanceSheetAndPL_Click, so its body runs more than once per click and must give the same
    ''' result each time.
    ''' </summary>
    Private Sub ChkBalanceSheetAndPL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanceSheetAndPL.CheckedChanged
        ' ChkBalanceSheetAndPL_Click reads neither sender nor e, so passing CheckedChanged's
        ' arguments through lets it run exactly as for a click.
        ChkBalanceSheetAndPL_Click(sender, e)
    End Sub

    ''' <summary>
    ''' Rebuilds CmbForms with the Balance Sheet and P/L entries when this box is checked and
    ''' empties it when unchecked. Example of unchecking: one user click runs this body through
    ''' CheckedChanged and again through Click. Both runs blank Label1, empty CmbForms, skip the
    ''' fill, leave chkCostAuditAndCR as it is and set no SelectedIndex, so the form already in
    ''' Panel1 stays open.
    ''' </summary>
    Private Sub ChkBalanceSheetAndPL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkBalanceSheetAndPL.Click
        Label1.Text = ""
        ' Clearing Items puts SelectedIndex at -1, so the later assignment of 0 is always a change
        ' and always raises SelectedIndexChanged. This holds even when index 0 was selected before
        ' the rebuild.
        CmbForms.Items.Clear()
        CmbForms.Text = ""
        CmbForms.Select()
        ' Setting Checked here raises chkCostAuditAndCR.CheckedChanged, which runs
        ' chkCostAuditAndCR_Click synchronously before this line returns. That handler clears
        ' CmbForms but leaves ChkBalanceSheetAndPL alone, since its own box is then unchecked.
        If ChkBalanceSheetAndPL.Checked = True Then
            chkCostAuditAndCR.Checked = False
            ' CellFill is set to True only when this group is chosen. FormClosing resets
            ' XBRLCostAudit.CellFill to False.
            CellFill = True
            Label1.Text = "Select Form From Balancesheet and  P/L"
            ' 43 entries follow, the same number as the Cases in the Balance Sheet branch of
            ' CmbForms_SelectedIndexChanged. [100100] Balance Sheet has to stay first: index 0 is
            ' the first form opened after Load, and its Case is the only one that copes with
            ' frmFormNameActive being Nothing.
            CmbForms.Items.Add("[100100] Balance Sheet")
            CmbForms.Items.Add("[100200] Statement Of Profit And Loss")
            CmbForms.Items.Add("[100300] Cash Flow Statement, Direct")
            CmbForms.Items.Add("[100400] Cash Flow Statement, Indirect")
            CmbForms.Items.Add("[200100] Notes - Share Capital")
            CmbForms.Items.Add("[200200] Notes - Reserves And Surplus")
            CmbForms.Items.Add("[200300] Notes - Borrowings")
            CmbForms.Items.Add("[200400] Notes - Non-Current Investments")
            CmbForms.Items.Add("[200500] Notes - Current Investments")
            CmbForms.Items.Add("[200600] Notes - Subclassification And Notes On Liabilities And Assets")
            CmbForms.Items.Add("[200700] Notes - Additional Disclosures On Balance Sheet")
            CmbForms.Items.Add("[200800] Notes - Disclosure Of Accounting Policies, Changes In Accounting Policies And Estimates")
            CmbForms.Items.Add("[200900] Notes - Events Occurring After Balance Sheet Date")
            CmbForms.Items.Add("[201000] Notes - Tangible Assets")
            CmbForms.Items.Add("[201100] Notes - Intangible Assets")
            CmbForms.Items.Add("[201200] Notes - Employee Benefits")
            CmbForms.Items.Add("[201300] Notes - Segments")
            CmbForms.Items.Add("[201400] Notes - Leases")
            CmbForms.Items.Add("[201500] Notes - Impairment")
            CmbForms.Items.Add("[201600] Notes - Related Party")
            CmbForms.Items.Add("[201700] Notes - Government Grants")
            CmbForms.Items.Add("[201800] Notes - Borrowing Cost")
            CmbForms.Items.Add("[201900] Notes - Income Taxes")
            CmbForms.Items.Add("[202000] Notes - Discontinuing Operations")
            CmbForms.Items.Add("[202100] Notes - Other Provisions, Contingent Liabilities And Contingent Assets")
            CmbForms.Items.Add("[202200] Notes - Effects Of Changes In Foreign Exchange Rates")
            CmbForms.Items.Add("[202300] Notes - Amalgamation")
            CmbForms.Items.Add("[202400] Notes - Investments In Associates")
            CmbForms.Items.Add("[202500] Notes - Financial Reporting Of Interests In Joint Ventures")
            CmbForms.Items.Add("[202600] Notes - Consolidated Financial Statements")
            CmbForms.Items.Add("[202700] Notes - Cash Flow Statements")
            CmbForms.Items.Add("[202800] Notes - Subsidiary Information")
            CmbForms.Items.Add("[300100] Notes - Revenue")
            CmbForms.Items.Add("[300200] Notes - Construction Contracts")
            CmbForms.Items.Add("[300300] Notes - Earnings Per Share")
            CmbForms.Items.Add("[300400] Notes - Employee Share-Based Payments")
            CmbForms.Items.Add("[300500] Notes - Subclassification And Notes On Income And Expenses")
            CmbForms.Items.Add("[300600] Notes - Additional Information Statement Of Profit And Loss")
            CmbForms.Items.Add("[300700] Notes - Director Remuneration And Other Information")
            CmbForms.Items.Add("[300800] Notes - Disclosures Pertaining To Real Estate Enterprises")
            CmbForms.Items.Add("[300900] Notes - Financial Instruments")
            CmbForms.Items.Add("[400200] Disclosures - Auditors Report")
            CmbForms.Items.Add("[400400] Disclosures - Directors Report")
        End If
        CmbForms.Select()
        ' Setting SelectedIndex raises SelectedIndexChanged, which opens the first form of the
        ' group at once. When the box is unchecked the list stays empty and no form is opened.
        If ChkBalanceSheetAndPL.Checked = True Then
            CmbForms.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Load runs once, after the constructor and before the window is first shown, so the first
    ''' filing form is already in Panel1 when the user sees this window. Color.FromArgb with three
    ''' arguments gives a fully opaque colour; for example, 240, 240, 240 would give a light grey
    ''' background.
    ''' </summary>
    Private Sub frmFillFromExcelFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CByte throws OverflowException if intRed, intGreen or intBlue is outside 0 to 255, so
        ' these values must stay in byte range.
        Me.BackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
        ' Setting Checked raises CheckedChanged, which fills CmbForms and sets SelectedIndex to 0.
        ' As a result the Balance Sheet form is open and frmFormNameActive is set as soon as Load
        ' finishes.
        ChkBalanceSheetAndPL.Checked = True
    End Sub

    ''' <summary>
    ''' Switches between side-by-side and stacked layouts, using its own caption as the current
    ''' state. A caption equal to neither literal makes the click do nothing.
    ''' </summary>
    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnView.Click
        ' The button caption is the only record of the current layout. Both caption literals,
        ' including the spelling "Verticle", must match the designer text and each other exactly.
        If btnView.Text = "Verticle View" Then
            btnView.Text = "Horizontal View"
            ' Orientation.Vertical places the panels left and right, so the SplitterDistance below
            ' is a width measured from the left edge.
            SplitContainer1.Orientation = Orientation.Vertical
            ' Side by side, the form panel gets 540 pixels and the grid is narrowed to 580 to fit
            ' the rest.
            SplitContainer1.SplitterDistance = 540
            sprExcelImport.Width = 580
        ElseIf btnView.Text = "Horizontal View" Then
            btnView.Text = "Verticle View"
            ' Orientation.Horizontal stacks Panel1 above Panel2, so SplitterDistance now counts
            ' pixels down from the top edge and 300 is a height, not a width.
            SplitContainer1.Orientation = Orientation.Horizontal
            ' 300 is the designer's initial splitter distance, so this restores the stacked
            ' layout; the grid goes back to full width at 980.
            SplitContainer1.SplitterDistance = 300
            sprExcelImport.Width = 980
        End If
    End Sub

    ''' <summary>
    ''' Routes CheckedChanged into the Click handler, so assigning Checked from code rebuilds the
    ''' list just as a mouse click does. A user click therefore runs the handler twice.
    ''' </summary>
    Private Sub chkCostAuditAndCR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCostAuditAndCR.CheckedChanged
        ' chkCostAuditAndCR_Click uses neither sender nor e, so the CheckedChanged arguments can
        ' be passed straight through without changing what it does.
        chkCostAuditAndCR_Click(sender, e)
    End Sub
End Class
