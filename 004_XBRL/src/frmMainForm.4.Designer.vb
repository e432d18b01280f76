Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents QuantitativeInformationOfProductOrActivityGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbridgedCostStatementOfProductOrActivityGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AAbridgedCostStatementDetailsOfMaterialConsumedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BAbridgedCostStatementDetailsOfUtilitiesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuantitativeInformationOfServiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbridgedCostStatementOfServiceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AAbridgedCostStatementDetailsOfMaterialConsumedToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BAbridgedCostStatementDetailsOfUtilitiesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CAbridgedCostStatementDetailsOfIndustrySpecificOperatingExpensesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OperatingRatioAnalysisOfProductOrActivityGroupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProfitReconciliationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AProfitReconciliationDetailsOfIncomesNotConsideredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BProfitReconciliationDetailsOfExpensesNotConsideredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ValueAdditionAndDistributionOfEarningsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinancialPositionAndRatioAnalysisToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RelatedPartyTransactionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReconciliationOfIndirectTaxesNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReconciliationOfIndirectTaxesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateInstanceDocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComplianceReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GeneralInformationComplianceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuantitativeInformationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReconciliationStatementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AReconciliationStatementDetailsOfIncomesNotConsideredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BReconciliationStatementDetailsOfExpensesNotConsideredToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ComplianceReportFormBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenerateInstanceDocumentToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindScheduleNameForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyOrDirectorDetailsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
