Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuInterestInJointVenture As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuConsolidateFinancialStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesSubsidiaryInformation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents frmDisclosureAuditorReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisclosureDirectorReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfitAndLossToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuPLStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesEffectOfChangesForeignExchange As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesRevenue As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSubClassificationIncomeExpense As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdditionalDetailsIncomeStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesDirectorRemunerationAndOtherInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NotesOtherToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDisclosureAccountingPolicies As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEventOccuringAfterBalanceSheet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesEmployeeBenefit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesSegment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesLease As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesImpairment As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesGovernmentGrants As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBorrowingCost As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesIncomeTaxes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesDiscontinueOperation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesOtherProvision As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesAmalgamation As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesCashFlowStatement As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesConstructionContracts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesEarningPerShare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesEmployeeShare As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesDisclosureRealEstate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuNotesFinancialInstrument As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CostAuditReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CostAuditReportFormIIToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CostAccountingPolicyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductOrActivityGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
