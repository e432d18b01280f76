Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Math
Imports System.Decimal
Imports System.String


Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The non-admin branch returns before frmUserManagement is touched, so this handler never
    ''' accesses that form's default instance for such users.
    ''' </summary>
    Private Sub UserManagementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UserManagementToolStripMenuItem.Click
        ' Only users with blnAdminLevel set get the user management form. Everyone else sees a
        ' message and nothing opens.
        If blnAdminLevel = False Then
            ' MsgBoxStyle.Information shows a single OK button, so the call blocks until the user
            ' dismisses it and its result needs no check.
            MsgBox("You are not authorised user. Contact your administrator.", MsgBoxStyle.Information)
            ' The cursor is reset to the default arrow so that a wait cursor, if one was set on
            ' the main form before this point, does not stay after the refusal.
            Me.Cursor = Cursors.Default
            Exit Sub
        Else
            ' frmUserManagement is the default instance, so a second click brings the existing
            ' window forward instead of opening another.
            If frmUserManagement.Visible = True Then
                ' Show is skipped on this path because the form is already visible and a second
                ' Show would change nothing; BringToFront only raises it in the z-order.
                frmUserManagement.BringToFront()
                Exit Sub
            Else
                ' On the first call this access creates the default instance, and its Load event
                ' runs during Show; later Show calls on the same live instance do not run Load
                ' again.
                frmUserManagement.Show()
                ' Show alone does not guarantee the window ends up above the main form, so
                ' BringToFront follows it; most handlers in this class use the same
                ' Show-then-BringToFront pair.
                frmUserManagement.BringToFront()
            End If
        End If
    End Sub

    Private Sub CompanyOrDirectorDetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompanyOrDirectorDetailsToolStripMenuItem.Click
        ' Like most handlers below, this uses the form's default instance. Repeated clicks reuse
        ' one window, and once that window has been closed the next access creates a fresh one.
        frmWeb.Show()
        ' Because the instance is reused while it stays open, anything the form reads in its Load
        ' event is read once; clicking the menu again only raises the open window and does not
        ' reload it.
        frmWeb.BringToFront()
    End Sub

    Private Sub mnuAdditionalDisclosuresonBL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdditionalDisclosuresonBL.Click
        ' Each note handler from here on opens a different form with the same two calls; a new
        ' menu entry follows the same pattern with its own form's default instance.
        frmAddtInfoRegToBalSht.Show()
        frmAddtInfoRegToBalSht.BringToFront()
    End Sub
    Private Sub mnuNotesRelatedParty_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesRelatedParty.Click
        frmNoteRelatedParties.Show()
        frmNoteRelatedParties.BringToFront()
    End Sub
    Private Sub mnuNotesInvestmentInAssociates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesInvestmentInAssociates.Click
        frmNoteInvestmentsinAssociates.Show()
        frmNoteInvestmentsinAssociates.BringToFront()
    End Sub

    Private Sub mnuInterestInJointVenture_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInterestInJointVenture.Click
        frmNotesInvestmentsinointentures.Show()
        frmNotesInvestmentsinointentures.BringToFront()
    End Sub
    ''' <summary>
    ''' The Handles clause is what binds this method to the frmDisclosureAuditorReport item's Click
    ''' event, so renaming that menu item requires changing the clause as well.
    ''' </summary>
    Private Sub frmDisclosureAuditorReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles frmDisclosureAuditorReport.Click
        FrmDisclosuresAuditorsReport.Show()
        FrmDisclosuresAuditorsReport.BringToFront()
    End Sub

    Private Sub mnuDisclosureDirectorReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisclosureDirectorReport.Click
        FrmDisclosuresDirectorsReport.Show()
        FrmDisclosuresDirectorsReport.BringToFront()
    End Sub

    Private Sub mnuPLStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPLStatement.Click
        frmIncomeStatementMain.Show()
        frmIncomeStatementMain.BringToFront()
    End Sub

    Private Sub mnuNotesEffectOfChangesForeignExchange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesEffectOfChangesForeignExchange.Click
        frmNoteForeignExchangeTransaction.Show()
        frmNoteForeignExchangeTransaction.BringToFront()
    End Sub

    Private Sub NotesDirectorRemunerationAndOtherInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NotesDirectorRemunerationAndOtherInformationToolStripMenuItem.Click
        FrmNotesDirectorRemuerationAndOtherInformatiion.Show()
        FrmNotesDirectorRemuerationAndOtherInformatiion.BringToFront()
    End Sub

    Private Sub mnuEventOccuringAfterBalanceSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEventOccuringAfterBalanceSheet.Click
        frmNoteEventsOccuringAfterBalanceSheetDate.Show()
        frmNoteEventsOccuringAfterBalanceSheetDate.BringToFront()
    End Sub

    Private Sub mnuNotesEmployeeBenefit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesEmployeeBenefit.Click
        frmNoteEmployeeBenefits.Show()
        frmNoteEmployeeBenefits.BringToFront()
    End Sub

    Private Sub mnuNotesSegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesSegment.Click
        FrmNotesSegmentReporting.Show()
        FrmNotesSegmentReporting.BringToFront()
    End Sub

    Private Sub mnuNotesLease_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesLease.Click
        frmNoteLeases.Show()
        frmNoteLeases.BringToFront()
    End Sub

    Private Sub mnuNotesImpairment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesImpairment.Click
        frmNoteImpairmentofAssets.Show()
        frmNoteImpairmentofAssets.BringToFront()
    End Sub

    Private Sub mnuNotesGovernmentGrants_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesGovernmentGrants.Click
        frmNotesGovernmentGrantsAndSubsidies.Show()
        frmNotesGovernmentGrantsAndSubsidies.BringToFront()
    End Sub

    Private Sub mnuNotesIncomeTaxes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesIncomeTaxes.Click
        frmNotesIncomeTax.Show()
        frmNotesIncomeTax.BringToFront()
    End Sub

    Private Sub mnuNotesDiscontinueOperation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesDiscontinueOperation.Click
        frmNotesDiscontinuingOperations.Show()
        frmNotesDiscontinuingOperations.BringToFront()
    End Sub

    Private Sub mnuNotesAmalgamation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesAmalgamation.Click
        frmNoteAmalgamation.Show()
        frmNoteAmalgamation.BringToFront()
    End Sub

    Private Sub mnuNotesCashFlowStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesCashFlowStatement.Click
        FrmNotesCashFlowStatementAndBalances.Show()
        FrmNotesCashFlowStatementAndBalances.BringToFront()
    End Sub

    Private Sub mnuNotesEarningPerShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesEarningPerShare.Click
        frmNotesEarningsPerShare.Show()
        frmNotesEarningsPerShare.BringToFront()
    End Sub

    Private Sub mnuNotesOtherProvision_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesOtherProvision.Click
        frmNotesOtherProvisions.Show()
        frmNotesOtherProvisions.BringToFront()
    End Sub

    ''' <summary>
    ''' Every default instance opened here is independent of the others, so any number of these note
    ''' windows can be open side by side.
    ''' </summary>
    Private Sub mnuConsolidateFinancialStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuConsolidateFinancialStatement.Click
        frmNotesConsolidateFinancialStatement.Show()
        frmNotesConsolidateFinancialStatement.BringToFront()
    End Sub

    Private Sub mnuBorrowing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBorrowing.Click
        frmNotesBorrowing.Show()
        frmNotesBorrowing.BringToFront()
    End Sub

    ''' <summary>
    ''' frmNotesBorrowingCost is a separate default instance from frmNotesBorrowing above, so the
    ''' two menu entries never share a window.
    ''' </summary>
    Private Sub mnuBorrowingCost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBorrowingCost.Click
        frmNotesBorrowingCost.Show()
        frmNotesBorrowingCost.BringToFront()
    End Sub

    Private Sub mnuTangibleAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTangibleAssets.Click
        frmNotesTangibleAssests.Show()
        frmNotesTangibleAssests.BringToFront()
    End Sub

    Private Sub mnuNonCurrentInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNonCurrentInvestment.Click
        ' A new instance is created on every click, so each click opens another independent
        ' window, unlike the default-instance handlers around it.
        Dim frmNCI As New frmNotesNonCurrentInvestment
        ' No BringToFront is called, since a form shown for the first time is normally activated
        ' on top. frmNCI goes out of scope at End Sub, yet the window stays open, and nothing in
        ' this class keeps a reference to it afterwards.
        frmNCI.Show()
    End Sub

    ''' <summary>
    ''' Unlike the non-current investment entry just above, this one reuses a single default
    ''' instance, so a second click raises the existing window.
    ''' </summary>
    Private Sub mnuCurrentInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentInvestment.Click
        frmNotesCurrentInvestment.Show()
        frmNotesCurrentInvestment.BringToFront()
    End Sub

    Private Sub mnuNotesRevenue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesRevenue.Click
        frmNotesRevenue.Show()
        frmNotesRevenue.BringToFront()
    End Sub

    Private Sub mnuNotesEmployeeShare_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesEmployeeShare.Click
        frmNotesEmployeeShare.Show()
        frmNotesEmployeeShare.BringToFront()
    End Sub

    Private Sub mnuNotesConstructionContracts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesConstructionContracts.Click
        frmNotesConstructionContracts.Show()
        frmNotesConstructionContracts.BringToFront()
    End Sub

    Private Sub mnuNotesFinancialInstrument_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesFinancialInstrument.Click
        frmNoteFinancialInstrument.Show()
        frmNoteFinancialInstrument.BringToFront()
    End Sub

    Private Sub mnuNotesDisclosureRealEstate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesDisclosureRealEstate.Click
        frmNotesDisclosurespertainingtorealestate.Show()
        frmNotesDisclosurespertainingtorealestate.BringToFront()
    End Sub

    Private Sub mnuIntangibleAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIntangibleAsset.Click
        ' A fresh instance per click here as well, so several copies of this form can be open at
        ' once.
        Dim frmNoteFA As New frmNoteIntangibleAssets
        ' frmNoteFA is local, so after End Sub nothing here can reach that window to refresh or
        ' close it; each copy lives until the user closes it.
        frmNoteFA.Show()
        frmNoteFA.BringToFront()
    End Sub

    Private Sub mnuSubClassificationIncomeExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubClassificationIncomeExpense.Click
        frmNotesSubClassificationIncomeExpense.Show()
        frmNotesSubClassificationIncomeExpense.BringToFront()
    End Sub

    ''' <summary>
    ''' frmNotesSubclassification and frmNotesSubClassificationIncomeExpense above are separate
    ''' forms with separate default instances.
    ''' </summary>
    Private Sub mnuNotesSubclassification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNotesSubclassification.Click
        frmNotesSubclassification.Show()
        frmNotesSubclassification.BringToFront()
    End Sub

    Private Sub CompaniesAccountingStandardsRules2006ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CompaniesAccountingStandardsRules2006ToolStripMenuItem.Click
        ' Starts Internet Explorer from this fixed path with the page as its argument. There is no
        ' error handler here, so if the executable is not found, the error raised by Shell reaches
        ' the caller.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://www.mca.gov.in/Ministry/notification/notification_comp_Acct.html", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub FrameworkForThePreparationAndPresentationOfFinancialStatementsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrameworkForThePreparationAndPresentationOfFinancialStatementsToolStripMenuItem.Click
        ' Same launch as the handler above with a different document as the argument. Shell
        ' returns the new process ID, which is discarded here, and does not wait for the browser
        ' to exit.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/framework_fin_statements.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub GuidanceNoteOnTheRevisedScheduleVIToTheCompaniesACT1956ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GuidanceNoteOnTheRevisedScheduleVIToTheCompaniesACT1956ToolStripMenuItem.Click
        ' MaximizedFocus opens the browser window maximized and gives it the focus, so it covers
        ' the main form until the user switches back.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/Guidance_Note_Rev_ScheduleVI.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub RevisedScheduleVINotificationDated28032011ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RevisedScheduleVINotificationDated28032011ToolStripMenuItem.Click
        ' Like the two handlers above, this one has no On Error statement, so a failed Shell
        ' surfaces as an unhandled exception from the click event.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/Notification_Schedule_VI.pdf", AppWinStyle.MaximizedFocus)

    End Sub

    ''' <summary>
    ''' Replaces this year's company and director master rows with a copy from the previous year's
    ''' database, then ends the application. Both databases are named with three-part names through
    ''' the one connection, so they must be on the same SQL Server instance. cnDraleTix must already
    ''' be open, since this handler never opens it.
    ''' </summary>
    Private Sub ImportMasterFromGalreRenXBRL20102011ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportMasterFromGalreRenXBRL20102011ToolStripMenuItem.Click
        ' Any failure in the four statements below jumps to L1. L1 shows the error, undoes the
        ' statements through the transaction, then leaves through L0.
        On Error GoTo L1
        ' Cmd is replaced by a new SqlCommand before each statement, each built on cnDraleTix and
        ' Tx.
        Dim Cmd As New SqlClient.SqlCommand
        ' Tx starts as Nothing so that L1 can still pass it to RollbackTransaction when the jump
        ' happens before BeginTransaction has returned, for example because the connection is
        ' closed.
        Dim Tx As SqlClient.SqlTransaction = Nothing

        ' Only an explicit Yes continues. No, or closing the box, leaves both tables untouched.
        If MsgBox("This will delete all present Master Index and Import Master from Previous Year XBRL S/w. Make sure previous year data is present." & vbCrLf & "Do you want to continue", MsgBoxStyle.YesNo) <> vbYes Then
            ' Leaving here happens before BeginTransaction, so there is nothing to roll back and
            ' no message is shown.
            Exit Sub
        End If
        ' All four statements run in one transaction, committed only when all succeed. The delete
        ' runs first so the copy does not add to the old rows. If the insert below then fails, for
        ' example because the previous-year database is absent, the delete is rolled back.
        Tx = cnDraleTix.BeginTransaction()
        ' StrSql is not declared in this handler, so it is shared with other code in the class or
        ' module. Each statement overwrites it before running, so after a failure it still holds
        ' the text of the statement that was running.
        StrSql = "Delete From [GalreRen XBRL 2012].[dbo].[CompanyInfo]"
        ' The command must carry Tx: SqlClient refuses to run a command on a connection with a
        ' pending local transaction unless the command's Transaction is set to it. That refusal is
        ' an InvalidOperationException, which On Error would route to L1.
        Cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix, Tx)
        ' The returned row count is ignored; an already empty table deletes zero rows and the step
        ' still succeeds.
        Cmd.ExecuteNonQuery()
        ' INSERT ... SELECT matches columns by position, not by name. The Nth column in the first
        ' list receives the Nth column in the second, so both lists must be changed together and
        ' kept in the same order.
        StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[CompanyInfo]([CompanyName],[CorporateID],[PAN],[CompanyAddrress] ,[City],[CompanyState],[Pincode],[TypeOfIndustry],[DateOfIncorporation],[EfilingID],[EfilingPassword] ,[CompanyType] ,[EmailID]) Select [CompanyName] ,[CorporateID] ,[PAN] ,[CompanyAddrress] ,[City] ,[CompanyState] ,[Pincode],[TypeOfIndustry],[DateOfIncorporation],[EfilingID],[EfilingPassword] ,[CompanyType] ,[EmailID] From [GalreRen XBRL].[dbo].[CompanyInfo]"
        ' There are thirteen columns in each list. For example, the fourth target,
        ' CompanyAddrress, receives the fourth selected column, also CompanyAddrress. If the
        ' previous-year table has no rows, nothing is inserted and the commit leaves CompanyInfo
        ' empty.
        Cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix, Tx)
        Cmd.ExecuteNonQuery()

        ' Director rows are cleared only after CompanyInfo has been copied. A failure before this
        ' point leaves Director Details as it was.
        StrSql = "Delete From [GalreRen XBRL 2012].[dbo].[Director Details]"
        Cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix, Tx)
        Cmd.ExecuteNonQuery()
        ' Same positional matching as the CompanyInfo copy, with nine columns in each list.
        ' CompanyID is copied exactly as it is stored in the source rows.
        StrSql = "INSERT INTO [GalreRen XBRL 2012].[dbo].[Director Details]([CompanyID],[DIN] ,[FirstName] ,[MiddleName],[LastName] ,[FullName],[Designation],[DOB],[Qualification])Select [CompanyID],[DIN] ,[FirstName] ,[MiddleName] ,[LastName],[FullName] ,[Designation],[DOB],[Qualification] From [GalreRen XBRL].[dbo].[Director Details]"
        ' Both Director Details statements share the transaction with the CompanyInfo pair, so a
        ' failure here also undoes the CompanyInfo delete and insert. The two tables are replaced
        ' together or not at all.
        Cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix, Tx)
        Cmd.ExecuteNonQuery()
        ' Commit is still inside the On Error region, so a failing commit also goes to L1 with Tx
        ' set.
        Tx.Commit()

        ' Reached only when all four statements succeed. End stops the process at once without
        ' raising FormClosing or FormClosed on any open form, and the message asks the user to
        ' reopen to see the refreshed master index.
        MsgBox("Imported Successfully. It will closed the s/w. Reopen to view updated Master Index", MsgBoxStyle.Information)
        End
' Only L1's Resume reaches L0, because the success path ends the process before this label.
L0:
        Exit Sub
' Resume L0 clears the error state before Exit Sub, so no error reaches the menu.
L1:
        ' Err.Description holds the message of the error that caused the jump, so the user sees
        ' the reason reported for the failing statement.
        MsgBox("Import was not completed." & vbCrLf & Err.Description, MsgBoxStyle.Information)
        ' The message box is shown before this call, so while it is open the transaction is still
        ' pending and keeps the rows it touched locked. RollbackTransaction receives Tx as it was
        ' at the failure, which is Nothing if BeginTransaction had not returned.
        RollbackTransaction(Tx)
        Resume L0

    End Sub

    Private Sub QuantitativeInformationOfProductOrActivityGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuantitativeInformationOfProductOrActivityGroupToolStripMenuItem.Click
        ' The cost-audit entries from here on use the default-instance pattern, so each form keeps
        ' its controls' contents while it stays open and starts afresh once closed and recreated.
        frmCostQuantitativeInformation.Show()
        frmCostQuantitativeInformation.BringToFront()
    End Sub

    Private Sub OperatingRatioAnalysisOfProductOrActivityGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperatingRatioAnalysisOfProductOrActivityGroupToolStripMenuItem.Click
        frmCostOperatingRatioAnalysis.Show()
        frmCostOperatingRatioAnalysis.BringToFront()
    End Sub

    Private Sub GeneralInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneralInformationToolStripMenuItem.Click
        frmCostGeneralInformation.Show()
        frmCostGeneralInformation.BringToFront()
    End Sub

    Private Sub GeneralInformationComplianceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeneralInformationComplianceToolStripMenuItem.Click
        ' frmComplianceGeneralInfo is a different form from frmCostGeneralInformation just above,
        ' so the cost and compliance general-information entries keep separate windows.
        frmComplianceGeneralInfo.Show()
        frmComplianceGeneralInfo.BringToFront()
    End Sub

    Private Sub AbridgedCostStatementOfProductOrActivityGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AbridgedCostStatementOfProductOrActivityGroupToolStripMenuItem.Click
        frmCostAbridgedCostStatement.Show()
        frmCostAbridgedCostStatement.BringToFront()
    End Sub

    Private Sub AAbridgedCostStatementDetailsOfMaterialConsumedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AAbridgedCostStatementDetailsOfMaterialConsumedToolStripMenuItem.Click
        frmCostAbridgeCostDetaildOfMeterialConsumed.Show()
        frmCostAbridgeCostDetaildOfMeterialConsumed.BringToFront()
    End Sub

    Private Sub CAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesToolStripMenuItem.Click
        frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses.Show()
        frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpenses.BringToFront()
    End Sub

    Private Sub BAbridgedCostStatementDetailsOfUtilitiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BAbridgedCostStatementDetailsOfUtilitiesToolStripMenuItem.Click
        frmCostAbridgedCostStatementDetailsOfUtilities.Show()
        frmCostAbridgedCostStatementDetailsOfUtilities.BringToFront()
    End Sub

    Private Sub CostAccountingPolicyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostAccountingPolicyToolStripMenuItem.Click
        frmCostAccountingPolicy.Show()
        frmCostAccountingPolicy.BringToFront()
    End Sub

    Private Sub AProfitReconciliationDetailsOfIncomesNotConsideredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AProfitReconciliationDetailsOfIncomesNotConsideredToolStripMenuItem.Click
        frmCostProfitReconciliationDetailsOfIncomesNotConsidered.Show()
        frmCostProfitReconciliationDetailsOfIncomesNotConsidered.BringToFront()
    End Sub

    Private Sub FinancialPositionAndRatioAnalysisToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinancialPositionAndRatioAnalysisToolStripMenuItem.Click
        frmCostFinancialPositionAndRatioAnalysis.Show()
        frmCostFinancialPositionAndRatioAnalysis.BringToFront()
    End Sub

    Private Sub ValueAdditionAndDistributionOfEarningsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ValueAdditionAndDistributionOfEarningsToolStripMenuItem.Click
        frmCostValueAdditionAndDistributionOfEarnings.Show()
        frmCostValueAdditionAndDistributionOfEarnings.BringToFront()
    End Sub

    Private Sub RelatedPartyTransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RelatedPartyTransactionsToolStripMenuItem.Click
        frmCostRelatedPartyTransactions.Show()
        frmCostRelatedPartyTransactions.BringToFront()
    End Sub

    ''' <summary>
    ''' InitializeComponent creates the menu items and assigns their WithEvents fields. The Handles
    ''' clauses in this class are connected at that assignment, so no click handler here can run
    ''' before this call completes.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

    End Sub

    Private Sub ProfitReconciliationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProfitReconciliationToolStripMenuItem.Click
        frmCostProfitReconciliation.Show()
        frmCostProfitReconciliation.BringToFront()
    End Sub

    Private Sub ReconciliationOfIndirectTaxesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReconciliationOfIndirectTaxesToolStripMenuItem.Click
        frmCostReconciliationOfIndirectTaxes.Show()
        frmCostReconciliationOfIndirectTaxes.BringToFront()
    End Sub

    Private Sub CostAuditReportFormIIToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CostAuditReportFormIIToolStripMenuItem.Click
        frmCostAuditReportFormII.Show()
        frmCostAuditReportFormII.BringToFront()
    End Sub

    Private Sub BProfitReconciliationDetailsOfExpensesNotConsideredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BProfitReconciliationDetailsOfExpensesNotConsideredToolStripMenuItem.Click
        frmCostProfitReconciliationDetailsOfExpensesNotConsidered.Show()
        frmCostProfitReconciliationDetailsOfExpensesNotConsidered.BringToFront()
    End Sub

    Private Sub ProductOrActivityGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProductOrActivityGroupToolStripMenuItem.Click
        frmCostProductActivityGroup.Show()
        frmCostProductActivityGroup.BringToFront()
    End Sub

    Private Sub QuantitativeInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuantitativeInformationToolStripMenuItem.Click
        ' frmComplianceQuantitativeInformation is distinct from frmCostQuantitativeInformation,
        ' opened from the cost menu above, so the two keep separate entered values.
        frmComplianceQuantitativeInformation.Show()
        frmComplianceQuantitativeInformation.BringToFront()
    End Sub

    Private Sub ReconciliationStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReconciliationStatementToolStripMenuItem.Click
        frmComplianceReconciliationStatement.Show()
        frmComplianceReconciliationStatement.BringToFront()
    End Sub

    Private Sub AReconciliationStatementDetailsOfIncomesNotConsideredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AReconciliationStatementDetailsOfIncomesNotConsideredToolStripMenuItem.Click
        frmComplianceReconciliationStatementDetailsofIncomesNotConsidered.Show()
        frmComplianceReconciliationStatementDetailsofIncomesNotConsidered.BringToFront()
    End Sub

    Private Sub BReconciliationStatementDetailsOfExpensesNotConsideredToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BReconciliationStatementDetailsOfExpensesNotConsideredToolStripMenuItem.Click
        frmComplianceReconciliationStatementDetailsofExpensesNotConsidered.Show()
        frmComplianceReconciliationStatementDetailsofExpensesNotConsidered.BringToFront()
    End Sub

    Private Sub ComplianceReportFormBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComplianceReportFormBToolStripMenuItem.Click
        frmComplianceReportFormB.Show()
        frmComplianceReportFormB.BringToFront()
    End Sub


    Private Sub DownloadGalreRenXBRLCostAuditExcelTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadGalreRenXBRLCostAuditExcelTemplateToolStripMenuItem.Click
        ' On Error Resume Next ignores a failed Shell, so a missing browser produces no message.
        On Error Resume Next
        ' Shell returns as soon as the browser starts, and the download itself happens in the
        ' browser, so nothing here learns whether the template arrived.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE https://products.example/Temp/XBRL%20FY%202014-2015%20-%20Cost%20Audit%20Template.xls", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub ImportDataFromExcelFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDataFromExcelFileToolStripMenuItem.Click
        ' frmFillFromExcelFile and frmImportFromExcellXBRLCOST below are different forms reached
        ' from separate menu items, each with its own default instance.
        frmFillFromExcelFile.Show()
        frmFillFromExcelFile.BringToFront()
    End Sub

Private Sub ImportDataFromCostTemplate_Click(sender As Object, e As EventArgs) Handles ImportDataFromCostTemplate.Click
        frmImportFromExcellXBRLCOST.Show()
        frmImportFromExcellXBRLCOST.BringToFront()
    End Sub

''' <summary>
''' This handler and the two below it open the same default instance, so all three menu items lead
''' to one shared window.
''' </summary>
private   Sub GenerateInstanceDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateInstanceDocumentToolStripMenuItem.Click
        frmGenerateInstanceDocumentCost.Show()
        frmGenerateInstanceDocumentCost.BringToFront()
    End Sub

    Private Sub GenerateInstanceDocumentToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateInstanceDocumentToolStripMenuItem1.Click
        frmGenerateInstanceDocumentCost.Show()
        frmGenerateInstanceDocumentCost.BringToFront()
    End Sub

    Private Sub GenerateCostAuditAndComplianceInstanceDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenerateCostAuditAndComplianceInstanceDocumentToolStripMenuItem.Click
        frmGenerateInstanceDocumentCost.Show()
        frmGenerateInstanceDocumentCost.BringToFront()
    End Sub

    Private Sub FindProductActivityGroupCodeForCostComplianceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindProductActivityGroupCodeForCostComplianceToolStripMenuItem.Click
        ' Same fixed browser path as the reference links above, also without an error handler.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & "https://icmai.in/upload/pd/Third-Ammendment.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub FilingManualForCostingTaxonomyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilingManualForCostingTaxonomyToolStripMenuItem.Click
        ' The executable path and the document are joined with & into the same single command line
        ' that the literal strings above contain.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & "http://mca.gov.in/Ministry/pdf/XBRL_Filing_manual_Costing_1.0.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub XBRLEFormsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XBRLEFormsToolStripMenuItem.Click

    End Sub

    Private Sub FormIXBRLToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormIXBRLToolStripMenuItem.Click
        ' Unlike the earlier reference links, errors in this handler are ignored, so a missing
        ' browser executable produces no message.
        On Error Resume Next
        ' Shell only starts the browser. A PDF missing from the startup folder shows up in the
        ' browser window, not as an error here.
        Dim StrPdfPath As String = Application.StartupPath & "\1142-FormIXBRL.pdf"
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub FormIXBRLHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormIXBRLHelpToolStripMenuItem.Click
        On Error Resume Next
        ' Application.StartupPath is the folder of the running executable without a trailing
        ' backslash, hence the leading backslash in the file name. For a startup folder of C:\App,
        ' the argument becomes C:\App\1142-FormIXBRL_help.pdf.
        Dim StrPdfPath As String = Application.StartupPath & "\1142-FormIXBRL_help.pdf"
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub FormToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormToolStripMenuItem.Click
        On Error Resume Next
        ' The local-PDF handlers differ only in the file name joined to StartupPath, and each file
        ' must sit beside the executable for the browser to open it.
        Dim StrPdfPath As String = Application.StartupPath & "\1143-FormAXBRL.pdf"
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub FormAXBRLHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormAXBRLHelpToolStripMenuItem.Click
        On Error Resume Next
        Dim StrPdfPath As String = Application.StartupPath & "\1143-FormAXBRL_help.pdf"
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub FindAuditorNameFromMemberShipNoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FindAuditorNameFromMemberShipNoToolStripMenuItem.Click
        On Error Resume Next
        Dim strUrl As String = "http://112.133.194.254/lom.asp"
        ' Same silent-failure pattern as the PDF handlers, but with a fixed web address instead of
        ' a local file.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & strUrl, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub AGeneralDetailsOfCostAuditorForPeriodPriorToToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmCostGeneralInformationBeforeApril2014.Show()
        frmCostGeneralInformationBeforeApril2014.BringToFront()
    End Sub

    Private Sub QuantitativeInformationOfServiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuantitativeInformationOfServiceToolStripMenuItem.Click
        ' frmCostQuantitativeInformationService is a different form from
        ' frmCostQuantitativeInformation, so the service entry and the product-group entry keep
        ' separate windows.
        frmCostQuantitativeInformationService.Show()
        frmCostQuantitativeInformationService.BringToFront()
    End Sub

    Private Sub AbridgedCostStatementOfServiceToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbridgedCostStatementOfServiceToolStripMenuItem.Click
        frmCostAbridgedCostStatementService.Show()
        frmCostAbridgedCostStatementService.BringToFront()
    End Sub

    Private Sub AAbridgedCostStatementDetailsOfMaterialConsumedToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AAbridgedCostStatementDetailsOfMaterialConsumedToolStripMenuItem1.Click
        ' Each service handler here opens a form ending in Service, distinct from the matching
        ' product-group form opened earlier in the class.
        frmCostAbridgeCostDetailsOfMeterialConsumedService.Show()
        frmCostAbridgeCostDetailsOfMeterialConsumedService.BringToFront()
    End Sub

    Private Sub BAbridgedCostStatementDetailsOfUtilitiesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BAbridgedCostStatementDetailsOfUtilitiesToolStripMenuItem1.Click
        frmCostAbridgedCostStatementDetailsOfUtilitiesService.Show()
        frmCostAbridgedCostStatementDetailsOfUtilitiesService.BringToFront()
    End Sub

    Private Sub CAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles CAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesToolStripMenuItem1.Click
        frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService.Show()
        frmCostAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesService.BringToFront()
    End Sub

    Private Sub FormCRA4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormCRA4ToolStripMenuItem.Click
        On Error Resume Next
        Dim StrPdfPath As String = Application.StartupPath & "\Form_CRA-4.pdf"
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub FormCRA4HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FormCRA4HelpToolStripMenuItem.Click
        On Error Resume Next
        Dim StrPdfPath As String = Application.StartupPath & "\Form_CRA-4_help.pdf"
        ' The help PDF is a separate file from Form_CRA-4.pdf above, so both must be present in
        ' the startup folder for both menu entries to show a document.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub
End Class
