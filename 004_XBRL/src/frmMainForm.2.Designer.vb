Imports System.ComponentModel

Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents bgUpdate As BackgroundWorker
    Friend WithEvents FormsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CreateXBRLInstanceDocumentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GenerateCostAuditAndComplianceInstanceDocumentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportDataFromExcelTemplateNewForFY201415ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportDataFromExcelTemplateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImportDataFromCostTemplate As ToolStripMenuItem
    Friend WithEvents exportDataToExcel As ToolStripMenuItem
    Friend WithEvents ImportDataFromExcelFileToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents XBRLEFormsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormAOC4XBRLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormAOC4AdditionalAttachmentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormAOC4XBRLHelpDocumentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents XBRLeFormsCostAusitComplianceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormIXBRLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormIXBRLHelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormAXBRLHelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormCRA4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FormCRA4HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UploadXBRLEFormsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BalanceSheetToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents mnuBalanceSheet As ToolStripMenuItem
    Friend WithEvents mnuCashFlowDirect As ToolStripMenuItem
    Friend WithEvents mnuCashFlowIndirect As ToolStripMenuItem
    Friend WithEvents mnuShareCapital As ToolStripMenuItem
    Friend WithEvents mnuReserveAndSurplus As ToolStripMenuItem
    Friend WithEvents mnuBorrowing As ToolStripMenuItem
    Friend WithEvents mnuNonCurrentInvestment As ToolStripMenuItem
    Friend WithEvents mnuCurrentInvestment As ToolStripMenuItem
    Friend WithEvents mnuNotesSubclassification As ToolStripMenuItem
    Friend WithEvents mnuAdditionalDisclosuresonBL As ToolStripMenuItem
    Friend WithEvents mnuTangibleAssets As ToolStripMenuItem
    Friend WithEvents mnuIntangibleAsset As ToolStripMenuItem
    Friend WithEvents mnuNotesRelatedParty As ToolStripMenuItem
    Friend WithEvents mnuNotesInvestmentInAssociates As ToolStripMenuItem
End Class
