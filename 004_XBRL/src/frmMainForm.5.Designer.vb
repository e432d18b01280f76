Partial Class frmMainForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents FindAuditorNameFromMemberShipNoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindCostAuditorNameFromMembershipNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindProductActivityGroupCodeForCostComplianceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserManagementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ServerSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateXBRLUtility As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AppeareanceSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportMasterFromGalreRenXBRL20102011ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportCompanyFromBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RunToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GalreRenXBRLExcelTemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadLatesTemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadGalreRenXBRLCostAuditExcelTemplateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GalreRenXBRLUserGuideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineUpdateGalreRenXBRLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MCAXBRLEFilingManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StepsForEFilingXBRLInstanceDocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MCAStandardTrainingMaterialToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompaniesAccountingStandardsRules2006ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FrameworkForThePreparationAndPresentationOfFinancialStatementsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GuidanceNoteOnTheRevisedScheduleVIToTheCompaniesACT1956ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RevisedScheduleVINotificationDated28032011ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilingManualForCostingTaxonomyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents picPrevious As System.Windows.Forms.PictureBox
    Friend WithEvents picHome As System.Windows.Forms.PictureBox
    Friend WithEvents picNext As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
End Class
