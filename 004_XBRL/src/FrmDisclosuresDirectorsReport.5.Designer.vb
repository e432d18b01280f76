Partial Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    ' The grids' sheets are set up in InitializeComponentPart2 (FrmDisclosuresDirectorsReport.6.Designer.vb).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance6 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance7 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance8 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance9 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance10 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance11 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance12 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance13 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance14 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance15 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance16 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance17 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance18 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance19 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDirectorReport = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rtxtDisclosure = New System.Windows.Forms.RichTextBox()
        Me.btnViewDisclosure = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.sprDisclosure = New FarPoint.Win.Spread.FpSpread()
        Me.sprDisclosure_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LblFY = New System.Windows.Forms.Label()
        Me.SprDirecorReport = New FarPoint.Win.Spread.FpSpread()
        Me.SprDirecorReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.BtnDetailsSave = New System.Windows.Forms.Button()
        Me.btnDeleteDirectorSigningBoardReport = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnCloseDirectorDetails = New System.Windows.Forms.Button()
        Me.btnValidateDataDirectorSigningBoardReport = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLoadFromDirectorDetail = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PanelDirectorReport = New System.Windows.Forms.Panel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblFinYr = New System.Windows.Forms.Label()
        Me.sprRelatingToEmployeeStockOptionScheme = New FarPoint.Win.Spread.FpSpread()
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveEmployeeStockOptionScheme = New System.Windows.Forms.Button()
        Me.btnDeleteEmployeeStockOptionScheme = New System.Windows.Forms.Button()
        Me.btnPreviewEmployeeStockOption = New System.Windows.Forms.Button()
        Me.btnCloseEmployeeStockOptionScheme = New System.Windows.Forms.Button()
        Me.btnValidateDataEmployeeStockOption = New System.Windows.Forms.Button()
        Me.pnlCategoriesOfEmpStockOption = New System.Windows.Forms.Panel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblFinYear = New System.Windows.Forms.Label()
        Me.sprRelatingToEmployeeStockPurchaseScheme = New FarPoint.Win.Spread.FpSpread()
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnDeleteEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnPreviewEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnCloseEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnValidateDataEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.pnlCategoryOfEmpStockPurchaseScheme = New System.Windows.Forms.Panel()
        Me.sprContractArrangementTransactions = New FarPoint.Win.Spread.FpSpread()
        Me.sprContractArrangementTransactions_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveContract = New System.Windows.Forms.Button()
        Me.btnDeleteContract = New System.Windows.Forms.Button()
        Me.btnPreviewContract = New System.Windows.Forms.Button()
        Me.btnCloseContract = New System.Windows.Forms.Button()
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis = New System.Windows.Forms.GroupBox()
        Me.sprMaterialContractTransactions = New FarPoint.Win.Spread.FpSpread()
        Me.sprMaterialContractTransactions_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveMaterialContract = New System.Windows.Forms.Button()
        Me.btnDeleteMaterialContract = New System.Windows.Forms.Button()
        Me.btnPreviewMaterialContract = New System.Windows.Forms.Button()
        Me.btnCloseMaterialContract = New System.Windows.Forms.Button()
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis = New System.Windows.Forms.GroupBox()
        Me.sprPrincipalBusinessActivities = New FarPoint.Win.Spread.FpSpread()
        Me.sprPrincipalBusinessActivities_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveBusinessActivity = New System.Windows.Forms.Button()
        Me.btnDeleteBusinessActivity = New System.Windows.Forms.Button()
        Me.btnPreviewBusinessActivity = New System.Windows.Forms.Button()
        Me.btnCloseBusinessActivity = New System.Windows.Forms.Button()
        Me.grpDetailsOfPrincipalBusinessActivities = New System.Windows.Forms.GroupBox()
        Me.sprParticularsOfHoldingSubsidiary = New FarPoint.Win.Spread.FpSpread()
        Me.sprParticularsOfHoldingSubsidiary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.btnDeleteHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.btnPreviewHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.btnCloseHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies = New System.Windows.Forms.GroupBox()
        Me.sprShareholdingPattern = New FarPoint.Win.Spread.FpSpread()
        Me.sprShareholdingPattern_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveShareholdingPattern = New System.Windows.Forms.Button()
        Me.btnDeleteShareholdingPattern = New System.Windows.Forms.Button()
        Me.btnPreviewShareholdingPattern = New System.Windows.Forms.Button()
        Me.btnCloseShareholdingPattern = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingPattern = New System.Windows.Forms.GroupBox()
        Me.sprDetailsOfShareholdingOfPromoters = New FarPoint.Win.Spread.FpSpread()
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveShareholdingPrometer = New System.Windows.Forms.Button()
        Me.btnDeleteShareholdingPrometer = New System.Windows.Forms.Button()
        Me.btnPreviewShareholdingPrometer = New System.Windows.Forms.Button()
        Me.btnCloseShareholdingPrometer = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingOfPromoters = New System.Windows.Forms.GroupBox()
        Me.sprChangesInPromotersShareHolding = New FarPoint.Win.Spread.FpSpread()
        Me.sprChangesInPromotersShareHolding_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.btnDeleteChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.btnPreviewChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.btnCloseChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.grpDetailsOfChangeInPromotersShareholding = New System.Windows.Forms.GroupBox()
        Me.sprTop10ShareHolders = New FarPoint.Win.Spread.FpSpread()
        Me.sprTop10ShareHolders_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.GroupBox()
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne = New FarPoint.Win.Spread.FpSpread()
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne = New System.Windows.Forms.GroupBox()
        Me.sprIndebtednessOfCompany = New FarPoint.Win.Spread.FpSpread()
        Me.sprIndebtednessOfCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.btnCLoseDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.grpDetailsOfIndebtednessOfCompany = New System.Windows.Forms.GroupBox()
        Me.sprPenaltyPunishment = New FarPoint.Win.Spread.FpSpread()
        Me.sprPenaltyPunishment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.GroupBox()
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.GroupBox()
        Me.sprSecretaryInformation = New FarPoint.Win.Spread.FpSpread()
        Me.sprSecretaryInformation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.GroupBox()
        Me.sprManegerialPersonnelsRenumeration = New FarPoint.Win.Spread.FpSpread()
        Me.sprManegerialPersonnelsRenumeration_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.grpDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.GroupBox()
        Me.sprKeyManegeralPersonnel = New FarPoint.Win.Spread.FpSpread()
        Me.sprKeyManegeralPersonnel_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.sprDisclosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDisclosure_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.grpFootNote.SuspendLayout()
        CType(Me.SprDirecorReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDirecorReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.PanelDirectorReport.SuspendLayout()
        CType(Me.sprRelatingToEmployeeStockOptionScheme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRelatingToEmployeeStockOptionScheme_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCategoriesOfEmpStockOption.SuspendLayout()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCategoryOfEmpStockPurchaseScheme.SuspendLayout()
        CType(Me.sprContractArrangementTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprContractArrangementTransactions_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.SuspendLayout()
        CType(Me.sprMaterialContractTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprMaterialContractTransactions_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.SuspendLayout()
        CType(Me.sprPrincipalBusinessActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPrincipalBusinessActivities_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfPrincipalBusinessActivities.SuspendLayout()
        CType(Me.sprParticularsOfHoldingSubsidiary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprParticularsOfHoldingSubsidiary_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.SuspendLayout()
        CType(Me.sprShareholdingPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprShareholdingPattern_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingPattern.SuspendLayout()
        CType(Me.sprDetailsOfShareholdingOfPromoters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDetailsOfShareholdingOfPromoters_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingOfPromoters.SuspendLayout()
        CType(Me.sprChangesInPromotersShareHolding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChangesInPromotersShareHolding_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfChangeInPromotersShareholding.SuspendLayout()
        CType(Me.sprTop10ShareHolders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTop10ShareHolders_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.SuspendLayout()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.SuspendLayout()
        CType(Me.sprIndebtednessOfCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIndebtednessOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfIndebtednessOfCompany.SuspendLayout()
        CType(Me.sprPenaltyPunishment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPenaltyPunishment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.SuspendLayout()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.SuspendLayout()
        CType(Me.sprSecretaryInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSecretaryInformation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.SuspendLayout()
        CType(Me.sprManegerialPersonnelsRenumeration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprManegerialPersonnelsRenumeration_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfManagerialPersonnelsRemuneration.SuspendLayout()
        CType(Me.sprKeyManegeralPersonnel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKeyManegeralPersonnel_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDisclosureToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(267, 52)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem, Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(400, 76)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(399, 24)
        Me.ToolStripMenuItem1.Text = "Delete Row"
        '
        'AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem
        '
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Name = "AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem"
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(399, 24)
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Text = "Auto Fill Director Details from DIN for Selected Row"
        '
        'AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem
        '
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.Name = "AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem"
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.Size = New System.Drawing.Size(399, 24)
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.Text = "Auto Fill Director Details from DIN for All Rows"
        '
        'lblDirectorReport
        '
        Me.lblDirectorReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirectorReport.Location = New System.Drawing.Point(0, 7)
        Me.lblDirectorReport.Name = "lblDirectorReport"
        Me.lblDirectorReport.Size = New System.Drawing.Size(1355, 20)
        Me.lblDirectorReport.TabIndex = 1
        Me.lblDirectorReport.Text = "[400400] Disclosures - Directors report"
        Me.lblDirectorReport.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(420, 17)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Disclosure in board of directors report explanatory text block"
        '
        'rtxtDisclosure
        '
        Me.rtxtDisclosure.BackColor = System.Drawing.Color.LightCyan
        Me.rtxtDisclosure.Location = New System.Drawing.Point(5, 40)
        Me.rtxtDisclosure.Name = "rtxtDisclosure"
        Me.rtxtDisclosure.Size = New System.Drawing.Size(1049, 62)
        Me.rtxtDisclosure.TabIndex = 3
        Me.rtxtDisclosure.Text = ""
        '
        'btnViewDisclosure
        '
        Me.btnViewDisclosure.BackColor = System.Drawing.Color.Transparent
        Me.btnViewDisclosure.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewDisclosure.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnViewDisclosure.Location = New System.Drawing.Point(890, 105)
        Me.btnViewDisclosure.Name = "btnViewDisclosure"
        Me.btnViewDisclosure.Size = New System.Drawing.Size(164, 30)
        Me.btnViewDisclosure.TabIndex = 4
        Me.btnViewDisclosure.Text = "&View Disclosure"
        Me.btnViewDisclosure.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnViewDisclosure)
        Me.GroupBox1.Controls.Add(Me.rtxtDisclosure)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 30)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1059, 142)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = ""
        '
        'sprDisclosure
        '
        Me.sprDisclosure.About = "3.0.2004.2005"
        Me.sprDisclosure.AccessibleDescription = "sprDisclosure, Sheet1, Row 0, Column 0, "
        Me.sprDisclosure.BackColor = System.Drawing.SystemColors.Control
        Me.sprDisclosure.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDisclosure.EditModeReplace = True
        Me.sprDisclosure.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDisclosure.Location = New System.Drawing.Point(16, 181)
        Me.sprDisclosure.Name = "sprDisclosure"
        Me.sprDisclosure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDisclosure.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDisclosure_Sheet1})
        Me.sprDisclosure.Size = New System.Drawing.Size(1059, 400)
        Me.sprDisclosure.TabIndex = 6
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDisclosure.TextTipAppearance = TipAppearance1
        Me.sprDisclosure.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Transparent
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Location = New System.Drawing.Point(16, 590)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(92, 31)
        Me.btnSave.TabIndex = 7
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = False
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.Transparent
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.Location = New System.Drawing.Point(116, 590)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(92, 31)
        Me.btnDelete.TabIndex = 8
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewPrint.Location = New System.Drawing.Point(216, 590)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewPrint.TabIndex = 9
        Me.btnPreviewPrint.Text = "&Preview"
        Me.btnPreviewPrint.UseVisualStyleBackColor = False
        '
        'btnValidateData
        '
        Me.btnValidateData.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateData.Location = New System.Drawing.Point(316, 590)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(137, 31)
        Me.btnValidateData.TabIndex = 10
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(480, 597)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(180, 18)
        Me.LinkLabel1.TabIndex = 11
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Open MCA web site"
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.Red
        Me.lblFillFrom.Location = New System.Drawing.Point(0, 628)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1355, 18)
        Me.lblFillFrom.TabIndex = 12
        Me.lblFillFrom.Text = "Data is filled from saved data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.Location = New System.Drawing.Point(0, 650)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1355, 18)
        Me.lblstatus.TabIndex = 13
        Me.lblstatus.Text = ""
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.White
        Me.txtRule.Location = New System.Drawing.Point(6, 20)
        Me.txtRule.Multiline = True
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Name = "txtRule"
        Me.txtRule.Size = New System.Drawing.Size(508, 82)
        Me.txtRule.TabIndex = 14
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Location = New System.Drawing.Point(16, 672)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(520, 110)
        Me.GroupBox3.TabIndex = 15
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Rule"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.White
        Me.txtDefination.Location = New System.Drawing.Point(6, 20)
        Me.txtDefination.Multiline = True
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.Size = New System.Drawing.Size(518, 82)
        Me.txtDefination.TabIndex = 16
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Location = New System.Drawing.Point(545, 672)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(530, 110)
        Me.GroupBox4.TabIndex = 17
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Definition"
        '
        'txtNotetext
        '
        Me.txtNotetext.Location = New System.Drawing.Point(6, 20)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.Size = New System.Drawing.Size(238, 150)
        Me.txtNotetext.TabIndex = 18
        '
        'btnRefresh
        '
        Me.btnRefresh.BackColor = System.Drawing.Color.Transparent
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(6, 178)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(120, 31)
        Me.btnRefresh.TabIndex = 19
        Me.btnRefresh.Text = "&Assign Text"
        Me.btnRefresh.UseVisualStyleBackColor = False
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Location = New System.Drawing.Point(1085, 181)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(250, 220)
        Me.grpText.TabIndex = 20
        Me.grpText.TabStop = False
        Me.grpText.Text = "Note Text"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(10, 25)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(110, 18)
        Me.Label18.TabIndex = 21
        Me.Label18.Text = "Element Name :"
        '
        'lblElementName
        '
        Me.lblElementName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblElementName.Location = New System.Drawing.Point(125, 25)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(370, 18)
        Me.lblElementName.TabIndex = 22
        Me.lblElementName.Text = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(10, 50)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 18)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Financial Year :"
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFootNoteFY.Location = New System.Drawing.Point(125, 50)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(150, 18)
        Me.lblFootNoteFY.TabIndex = 24
        Me.lblFootNoteFY.Text = ""
        '
        'lblRow
        '
        Me.lblRow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRow.Location = New System.Drawing.Point(300, 50)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(60, 18)
        Me.lblRow.TabIndex = 25
        Me.lblRow.Text = ""
        Me.lblRow.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblColumn.Location = New System.Drawing.Point(370, 50)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(60, 18)
        Me.lblColumn.TabIndex = 26
        Me.lblColumn.Text = ""
        Me.lblColumn.Visible = False
        '
        'txtFootNote
        '
        Me.txtFootNote.Location = New System.Drawing.Point(10, 75)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(488, 100)
        Me.txtFootNote.TabIndex = 27
        '
        'btnOk
        '
        Me.btnOk.BackColor = System.Drawing.Color.Transparent
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOk.Location = New System.Drawing.Point(190, 185)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(92, 31)
        Me.btnOk.TabIndex = 28
        Me.btnOk.Text = "&OK"
        Me.btnOk.UseVisualStyleBackColor = False
        '
        'btnClear
        '
        Me.btnClear.BackColor = System.Drawing.Color.Transparent
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClear.Location = New System.Drawing.Point(290, 185)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(92, 31)
        Me.btnClear.TabIndex = 29
        Me.btnClear.Text = "C&lear"
        Me.btnClear.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(390, 185)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(92, 31)
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'grpFootNote
        '
        Me.grpFootNote.Controls.Add(Me.btnCancel)
        Me.grpFootNote.Controls.Add(Me.btnClear)
        Me.grpFootNote.Controls.Add(Me.btnOk)
        Me.grpFootNote.Controls.Add(Me.txtFootNote)
        Me.grpFootNote.Controls.Add(Me.lblColumn)
        Me.grpFootNote.Controls.Add(Me.lblRow)
        Me.grpFootNote.Controls.Add(Me.lblFootNoteFY)
        Me.grpFootNote.Controls.Add(Me.Label4)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Location = New System.Drawing.Point(253, 256)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 229)
        Me.grpFootNote.TabIndex = 31
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note"
        Me.grpFootNote.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(360, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(400, 18)
        Me.Label2.TabIndex = 32
        Me.Label2.Text = "Details of Directors Signing Board Report"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 17)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "Financial Year"
        '
        'LblFY
        '
        Me.LblFY.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFY.Location = New System.Drawing.Point(120, 15)
        Me.LblFY.Name = "LblFY"
        Me.LblFY.Size = New System.Drawing.Size(107, 16)
        Me.LblFY.TabIndex = 34
        Me.LblFY.Text = ""
        '
        'SprDirecorReport
        '
        Me.SprDirecorReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SprDirecorReport.About = "3.0.2004.2005"
        Me.SprDirecorReport.AccessibleDescription = "SprDirecorReport, Sheet1, Row 0, Column 0, "
        Me.SprDirecorReport.BackColor = System.Drawing.SystemColors.Control
        Me.SprDirecorReport.ContextMenuStrip = Me.ContextMenuStrip2
        Me.SprDirecorReport.EditModeReplace = True
        Me.SprDirecorReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDirecorReport.Location = New System.Drawing.Point(10, 45)
        Me.SprDirecorReport.Name = "SprDirecorReport"
        Me.SprDirecorReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprDirecorReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDirecorReport_Sheet1})
        Me.SprDirecorReport.Size = New System.Drawing.Size(985, 260)
        Me.SprDirecorReport.TabIndex = 35
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprDirecorReport.TextTipAppearance = TipAppearance2
        Me.SprDirecorReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'BtnDetailsSave
        '
        Me.BtnDetailsSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDetailsSave.BackColor = System.Drawing.Color.Transparent
        Me.BtnDetailsSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDetailsSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDetailsSave.Location = New System.Drawing.Point(460, 350)
        Me.BtnDetailsSave.Name = "BtnDetailsSave"
        Me.BtnDetailsSave.Size = New System.Drawing.Size(92, 31)
        Me.BtnDetailsSave.TabIndex = 36
        Me.BtnDetailsSave.Text = "&Save"
        Me.BtnDetailsSave.UseVisualStyleBackColor = False
        '
        'btnDeleteDirectorSigningBoardReport
        '
        Me.btnDeleteDirectorSigningBoardReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDirectorSigningBoardReport.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDirectorSigningBoardReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDirectorSigningBoardReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDirectorSigningBoardReport.Location = New System.Drawing.Point(560, 350)
        Me.btnDeleteDirectorSigningBoardReport.Name = "btnDeleteDirectorSigningBoardReport"
        Me.btnDeleteDirectorSigningBoardReport.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDirectorSigningBoardReport.TabIndex = 37
        Me.btnDeleteDirectorSigningBoardReport.Text = "&Delete"
        Me.btnDeleteDirectorSigningBoardReport.UseVisualStyleBackColor = False
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.BackColor = System.Drawing.Color.Transparent
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreview.Location = New System.Drawing.Point(660, 350)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(92, 31)
        Me.btnPreview.TabIndex = 38
        Me.btnPreview.Text = "&Preview"
        Me.btnPreview.UseVisualStyleBackColor = False
        '
        'btnCloseDirectorDetails
        '
        Me.btnCloseDirectorDetails.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseDirectorDetails.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDirectorDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDirectorDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDirectorDetails.Location = New System.Drawing.Point(760, 350)
        Me.btnCloseDirectorDetails.Name = "btnCloseDirectorDetails"
        Me.btnCloseDirectorDetails.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseDirectorDetails.TabIndex = 39
        Me.btnCloseDirectorDetails.Text = "&Close"
        Me.btnCloseDirectorDetails.UseVisualStyleBackColor = False
        '
        'btnValidateDataDirectorSigningBoardReport
        '
        Me.btnValidateDataDirectorSigningBoardReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnValidateDataDirectorSigningBoardReport.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateDataDirectorSigningBoardReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataDirectorSigningBoardReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataDirectorSigningBoardReport.Location = New System.Drawing.Point(860, 350)
        Me.btnValidateDataDirectorSigningBoardReport.Name = "btnValidateDataDirectorSigningBoardReport"
        Me.btnValidateDataDirectorSigningBoardReport.Size = New System.Drawing.Size(137, 31)
        Me.btnValidateDataDirectorSigningBoardReport.TabIndex = 40
        Me.btnValidateDataDirectorSigningBoardReport.Text = "&Validate Data"
        Me.btnValidateDataDirectorSigningBoardReport.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(10, 312)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(254, 17)
        Me.Label1.TabIndex = 41
        Me.Label1.Text = "Note : Fields with * are Mandatory"
        '
        'btnLoadFromDirectorDetail
        '
        Me.btnLoadFromDirectorDetail.BackColor = System.Drawing.Color.Transparent
        Me.btnLoadFromDirectorDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadFromDirectorDetail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLoadFromDirectorDetail.Location = New System.Drawing.Point(10, 350)
        Me.btnLoadFromDirectorDetail.Name = "btnLoadFromDirectorDetail"
        Me.btnLoadFromDirectorDetail.Size = New System.Drawing.Size(220, 31)
        Me.btnLoadFromDirectorDetail.TabIndex = 42
        Me.btnLoadFromDirectorDetail.Text = "&Load from Director Details"
        Me.btnLoadFromDirectorDetail.UseVisualStyleBackColor = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(6, 20)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(188, 40)
        Me.WebBrowser1.TabIndex = 43
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WebBrowser1)
        Me.GroupBox2.Location = New System.Drawing.Point(240, 312)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(200, 66)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = ""
        Me.GroupBox2.Visible = False
        '
        'PanelDirectorReport
        '
        Me.PanelDirectorReport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelDirectorReport.Controls.Add(Me.BtnDetailsSave)
        Me.PanelDirectorReport.Controls.Add(Me.btnDeleteDirectorSigningBoardReport)
        Me.PanelDirectorReport.Controls.Add(Me.btnPreview)
        Me.PanelDirectorReport.Controls.Add(Me.btnCloseDirectorDetails)
        Me.PanelDirectorReport.Controls.Add(Me.btnValidateDataDirectorSigningBoardReport)
        Me.PanelDirectorReport.Controls.Add(Me.SprDirecorReport)
        Me.PanelDirectorReport.Controls.Add(Me.LblFY)
        Me.PanelDirectorReport.Controls.Add(Me.Label3)
        Me.PanelDirectorReport.Controls.Add(Me.Label2)
        Me.PanelDirectorReport.Controls.Add(Me.Label1)
        Me.PanelDirectorReport.Controls.Add(Me.btnLoadFromDirectorDetail)
        Me.PanelDirectorReport.Controls.Add(Me.GroupBox2)
        Me.PanelDirectorReport.Location = New System.Drawing.Point(2, 70)
        Me.PanelDirectorReport.Name = "PanelDirectorReport"
        Me.PanelDirectorReport.Size = New System.Drawing.Size(1007, 400)
        Me.PanelDirectorReport.TabIndex = 45
        Me.PanelDirectorReport.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(360, 15)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(400, 18)
        Me.Label9.TabIndex = 46
        Me.Label9.Text = "Categories of Employee Stock Option Scheme"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 17)
        Me.Label8.TabIndex = 47
        Me.Label8.Text = "Financial Year"
        '
        'LblFinYr
        '
        Me.LblFinYr.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFinYr.Location = New System.Drawing.Point(120, 15)
        Me.LblFinYr.Name = "LblFinYr"
        Me.LblFinYr.Size = New System.Drawing.Size(107, 16)
        Me.LblFinYr.TabIndex = 48
        Me.LblFinYr.Text = ""
        '
        'sprRelatingToEmployeeStockOptionScheme
        '
        Me.sprRelatingToEmployeeStockOptionScheme.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprRelatingToEmployeeStockOptionScheme.About = "3.0.2004.2005"
        Me.sprRelatingToEmployeeStockOptionScheme.AccessibleDescription = "sprRelatingToEmployeeStockOptionScheme, Sheet1, Row 0, Column 0, "
        Me.sprRelatingToEmployeeStockOptionScheme.BackColor = System.Drawing.SystemColors.Control
        Me.sprRelatingToEmployeeStockOptionScheme.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprRelatingToEmployeeStockOptionScheme.EditModeReplace = True
        Me.sprRelatingToEmployeeStockOptionScheme.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatingToEmployeeStockOptionScheme.Location = New System.Drawing.Point(10, 45)
        Me.sprRelatingToEmployeeStockOptionScheme.Name = "sprRelatingToEmployeeStockOptionScheme"
        Me.sprRelatingToEmployeeStockOptionScheme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRelatingToEmployeeStockOptionScheme.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRelatingToEmployeeStockOptionScheme_Sheet1})
        Me.sprRelatingToEmployeeStockOptionScheme.Size = New System.Drawing.Size(983, 304)
        Me.sprRelatingToEmployeeStockOptionScheme.TabIndex = 49
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRelatingToEmployeeStockOptionScheme.TextTipAppearance = TipAppearance3
        Me.sprRelatingToEmployeeStockOptionScheme.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveEmployeeStockOptionScheme
        '
        Me.btnSaveEmployeeStockOptionScheme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveEmployeeStockOptionScheme.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveEmployeeStockOptionScheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveEmployeeStockOptionScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveEmployeeStockOptionScheme.Location = New System.Drawing.Point(458, 394)
        Me.btnSaveEmployeeStockOptionScheme.Name = "btnSaveEmployeeStockOptionScheme"
        Me.btnSaveEmployeeStockOptionScheme.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveEmployeeStockOptionScheme.TabIndex = 50
        Me.btnSaveEmployeeStockOptionScheme.Text = "&Save"
        Me.btnSaveEmployeeStockOptionScheme.UseVisualStyleBackColor = False
        '
        'btnDeleteEmployeeStockOptionScheme
        '
        Me.btnDeleteEmployeeStockOptionScheme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteEmployeeStockOptionScheme.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteEmployeeStockOptionScheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteEmployeeStockOptionScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteEmployeeStockOptionScheme.Location = New System.Drawing.Point(558, 394)
        Me.btnDeleteEmployeeStockOptionScheme.Name = "btnDeleteEmployeeStockOptionScheme"
        Me.btnDeleteEmployeeStockOptionScheme.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteEmployeeStockOptionScheme.TabIndex = 51
        Me.btnDeleteEmployeeStockOptionScheme.Text = "&Delete"
        Me.btnDeleteEmployeeStockOptionScheme.UseVisualStyleBackColor = False
        '
        'btnPreviewEmployeeStockOption
        '
        Me.btnPreviewEmployeeStockOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewEmployeeStockOption.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewEmployeeStockOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewEmployeeStockOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewEmployeeStockOption.Location = New System.Drawing.Point(658, 394)
        Me.btnPreviewEmployeeStockOption.Name = "btnPreviewEmployeeStockOption"
        Me.btnPreviewEmployeeStockOption.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewEmployeeStockOption.TabIndex = 52
        Me.btnPreviewEmployeeStockOption.Text = "&Preview"
        Me.btnPreviewEmployeeStockOption.UseVisualStyleBackColor = False
        '
        'btnCloseEmployeeStockOptionScheme
        '
        Me.btnCloseEmployeeStockOptionScheme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseEmployeeStockOptionScheme.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseEmployeeStockOptionScheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseEmployeeStockOptionScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseEmployeeStockOptionScheme.Location = New System.Drawing.Point(758, 394)
        Me.btnCloseEmployeeStockOptionScheme.Name = "btnCloseEmployeeStockOptionScheme"
        Me.btnCloseEmployeeStockOptionScheme.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseEmployeeStockOptionScheme.TabIndex = 53
        Me.btnCloseEmployeeStockOptionScheme.Text = "&Close"
        Me.btnCloseEmployeeStockOptionScheme.UseVisualStyleBackColor = False
        '
        'btnValidateDataEmployeeStockOption
        '
        Me.btnValidateDataEmployeeStockOption.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnValidateDataEmployeeStockOption.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateDataEmployeeStockOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataEmployeeStockOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataEmployeeStockOption.Location = New System.Drawing.Point(858, 394)
        Me.btnValidateDataEmployeeStockOption.Name = "btnValidateDataEmployeeStockOption"
        Me.btnValidateDataEmployeeStockOption.Size = New System.Drawing.Size(137, 31)
        Me.btnValidateDataEmployeeStockOption.TabIndex = 54
        Me.btnValidateDataEmployeeStockOption.Text = "&Validate Data"
        Me.btnValidateDataEmployeeStockOption.UseVisualStyleBackColor = False
        '
        'pnlCategoriesOfEmpStockOption
        '
        Me.pnlCategoriesOfEmpStockOption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnSaveEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnDeleteEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnPreviewEmployeeStockOption)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnCloseEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnValidateDataEmployeeStockOption)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.sprRelatingToEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.LblFinYr)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.Label8)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.Label9)
        Me.pnlCategoriesOfEmpStockOption.Location = New System.Drawing.Point(2, 70)
        Me.pnlCategoriesOfEmpStockOption.Name = "pnlCategoriesOfEmpStockOption"
        Me.pnlCategoriesOfEmpStockOption.Size = New System.Drawing.Size(1005, 444)
        Me.pnlCategoriesOfEmpStockOption.TabIndex = 55
        Me.pnlCategoriesOfEmpStockOption.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(360, 15)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(400, 18)
        Me.Label13.TabIndex = 56
        Me.Label13.Text = "Categories of Employee Stock Purchase Scheme"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 15)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(98, 17)
        Me.Label12.TabIndex = 57
        Me.Label12.Text = "Financial Year"
        '
        'lblFinYear
        '
        Me.lblFinYear.Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinYear.Location = New System.Drawing.Point(120, 15)
        Me.lblFinYear.Name = "lblFinYear"
        Me.lblFinYear.Size = New System.Drawing.Size(107, 16)
        Me.lblFinYear.TabIndex = 58
        Me.lblFinYear.Text = ""
        '
        'sprRelatingToEmployeeStockPurchaseScheme
        '
        Me.sprRelatingToEmployeeStockPurchaseScheme.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprRelatingToEmployeeStockPurchaseScheme.About = "3.0.2004.2005"
        Me.sprRelatingToEmployeeStockPurchaseScheme.AccessibleDescription = "sprRelatingToEmployeeStockPurchaseScheme, Sheet1, Row 0, Column 0, "
        Me.sprRelatingToEmployeeStockPurchaseScheme.BackColor = System.Drawing.SystemColors.Control
        Me.sprRelatingToEmployeeStockPurchaseScheme.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprRelatingToEmployeeStockPurchaseScheme.EditModeReplace = True
        Me.sprRelatingToEmployeeStockPurchaseScheme.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatingToEmployeeStockPurchaseScheme.Location = New System.Drawing.Point(10, 45)
        Me.sprRelatingToEmployeeStockPurchaseScheme.Name = "sprRelatingToEmployeeStockPurchaseScheme"
        Me.sprRelatingToEmployeeStockPurchaseScheme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRelatingToEmployeeStockPurchaseScheme.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1})
        Me.sprRelatingToEmployeeStockPurchaseScheme.Size = New System.Drawing.Size(983, 271)
        Me.sprRelatingToEmployeeStockPurchaseScheme.TabIndex = 59
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRelatingToEmployeeStockPurchaseScheme.TextTipAppearance = TipAppearance4
        Me.sprRelatingToEmployeeStockPurchaseScheme.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveEmployeeStockPurchase
        '
        Me.btnSaveEmployeeStockPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveEmployeeStockPurchase.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveEmployeeStockPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveEmployeeStockPurchase.Location = New System.Drawing.Point(458, 361)
        Me.btnSaveEmployeeStockPurchase.Name = "btnSaveEmployeeStockPurchase"
        Me.btnSaveEmployeeStockPurchase.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveEmployeeStockPurchase.TabIndex = 60
        Me.btnSaveEmployeeStockPurchase.Text = "&Save"
        Me.btnSaveEmployeeStockPurchase.UseVisualStyleBackColor = False
        '
        'btnDeleteEmployeeStockPurchase
        '
        Me.btnDeleteEmployeeStockPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteEmployeeStockPurchase.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteEmployeeStockPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteEmployeeStockPurchase.Location = New System.Drawing.Point(558, 361)
        Me.btnDeleteEmployeeStockPurchase.Name = "btnDeleteEmployeeStockPurchase"
        Me.btnDeleteEmployeeStockPurchase.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteEmployeeStockPurchase.TabIndex = 61
        Me.btnDeleteEmployeeStockPurchase.Text = "&Delete"
        Me.btnDeleteEmployeeStockPurchase.UseVisualStyleBackColor = False
        '
        'btnPreviewEmployeeStockPurchase
        '
        Me.btnPreviewEmployeeStockPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewEmployeeStockPurchase.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewEmployeeStockPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewEmployeeStockPurchase.Location = New System.Drawing.Point(658, 361)
        Me.btnPreviewEmployeeStockPurchase.Name = "btnPreviewEmployeeStockPurchase"
        Me.btnPreviewEmployeeStockPurchase.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewEmployeeStockPurchase.TabIndex = 62
        Me.btnPreviewEmployeeStockPurchase.Text = "&Preview"
        Me.btnPreviewEmployeeStockPurchase.UseVisualStyleBackColor = False
        '
        'btnCloseEmployeeStockPurchase
        '
        Me.btnCloseEmployeeStockPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseEmployeeStockPurchase.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseEmployeeStockPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseEmployeeStockPurchase.Location = New System.Drawing.Point(758, 361)
        Me.btnCloseEmployeeStockPurchase.Name = "btnCloseEmployeeStockPurchase"
        Me.btnCloseEmployeeStockPurchase.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseEmployeeStockPurchase.TabIndex = 63
        Me.btnCloseEmployeeStockPurchase.Text = "&Close"
        Me.btnCloseEmployeeStockPurchase.UseVisualStyleBackColor = False
        '
        'btnValidateDataEmployeeStockPurchase
        '
        Me.btnValidateDataEmployeeStockPurchase.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnValidateDataEmployeeStockPurchase.BackColor = System.Drawing.Color.Transparent
        Me.btnValidateDataEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataEmployeeStockPurchase.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataEmployeeStockPurchase.Location = New System.Drawing.Point(858, 361)
        Me.btnValidateDataEmployeeStockPurchase.Name = "btnValidateDataEmployeeStockPurchase"
        Me.btnValidateDataEmployeeStockPurchase.Size = New System.Drawing.Size(137, 31)
        Me.btnValidateDataEmployeeStockPurchase.TabIndex = 64
        Me.btnValidateDataEmployeeStockPurchase.Text = "&Validate Data"
        Me.btnValidateDataEmployeeStockPurchase.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(10, 323)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(254, 17)
        Me.Label10.TabIndex = 65
        Me.Label10.Text = "Note : Fields with * are Mandatory"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(10, 367)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(120, 17)
        Me.LinkLabel3.TabIndex = 66
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Delete row: right click"
        '
        'pnlCategoryOfEmpStockPurchaseScheme
        '
        Me.pnlCategoryOfEmpStockPurchaseScheme.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnSaveEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnDeleteEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnPreviewEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnCloseEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnValidateDataEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.sprRelatingToEmployeeStockPurchaseScheme)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.lblFinYear)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.Label12)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.Label13)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.Label10)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.LinkLabel3)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Location = New System.Drawing.Point(2, 70)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Name = "pnlCategoryOfEmpStockPurchaseScheme"
        Me.pnlCategoryOfEmpStockPurchaseScheme.Size = New System.Drawing.Size(1005, 411)
        Me.pnlCategoryOfEmpStockPurchaseScheme.TabIndex = 67
        Me.pnlCategoryOfEmpStockPurchaseScheme.Visible = False
        '
        'sprContractArrangementTransactions
        '
        Me.sprContractArrangementTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprContractArrangementTransactions.About = "3.0.2004.2005"
        Me.sprContractArrangementTransactions.AccessibleDescription = "sprContractArrangementTransactions, Sheet1, Row 0, Column 0, "
        Me.sprContractArrangementTransactions.BackColor = System.Drawing.SystemColors.Control
        Me.sprContractArrangementTransactions.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprContractArrangementTransactions.EditModeReplace = True
        Me.sprContractArrangementTransactions.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprContractArrangementTransactions.Location = New System.Drawing.Point(8, 24)
        Me.sprContractArrangementTransactions.Name = "sprContractArrangementTransactions"
        Me.sprContractArrangementTransactions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprContractArrangementTransactions.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprContractArrangementTransactions_Sheet1})
        Me.sprContractArrangementTransactions.Size = New System.Drawing.Size(958, 374)
        Me.sprContractArrangementTransactions.TabIndex = 68
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprContractArrangementTransactions.TextTipAppearance = TipAppearance5
        Me.sprContractArrangementTransactions.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveContract
        '
        Me.btnSaveContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveContract.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveContract.Location = New System.Drawing.Point(574, 406)
        Me.btnSaveContract.Name = "btnSaveContract"
        Me.btnSaveContract.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveContract.TabIndex = 69
        Me.btnSaveContract.Text = "&Save"
        Me.btnSaveContract.UseVisualStyleBackColor = False
        '
        'btnDeleteContract
        '
        Me.btnDeleteContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteContract.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteContract.Location = New System.Drawing.Point(674, 406)
        Me.btnDeleteContract.Name = "btnDeleteContract"
        Me.btnDeleteContract.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteContract.TabIndex = 70
        Me.btnDeleteContract.Text = "&Delete"
        Me.btnDeleteContract.UseVisualStyleBackColor = False
        '
        'btnPreviewContract
        '
        Me.btnPreviewContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewContract.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewContract.Location = New System.Drawing.Point(774, 406)
        Me.btnPreviewContract.Name = "btnPreviewContract"
        Me.btnPreviewContract.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewContract.TabIndex = 71
        Me.btnPreviewContract.Text = "&Preview"
        Me.btnPreviewContract.UseVisualStyleBackColor = False
        '
        'btnCloseContract
        '
        Me.btnCloseContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseContract.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseContract.Location = New System.Drawing.Point(874, 406)
        Me.btnCloseContract.Name = "btnCloseContract"
        Me.btnCloseContract.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseContract.TabIndex = 72
        Me.btnCloseContract.Text = "&Close"
        Me.btnCloseContract.UseVisualStyleBackColor = False
        '
        'grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis
        '
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnCloseContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnPreviewContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnDeleteContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnSaveContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.sprContractArrangementTransactions)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Name = "grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis"
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Size = New System.Drawing.Size(974, 454)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.TabIndex = 73
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.TabStop = False
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Text = "Details of Contracts/Arrangements/Transactions not at arm's length basis"
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Visible = False
        '
        'sprMaterialContractTransactions
        '
        Me.sprMaterialContractTransactions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprMaterialContractTransactions.About = "3.0.2004.2005"
        Me.sprMaterialContractTransactions.AccessibleDescription = "sprMaterialContractTransactions, Sheet1, Row 0, Column 0, "
        Me.sprMaterialContractTransactions.BackColor = System.Drawing.SystemColors.Control
        Me.sprMaterialContractTransactions.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprMaterialContractTransactions.EditModeReplace = True
        Me.sprMaterialContractTransactions.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprMaterialContractTransactions.Location = New System.Drawing.Point(8, 24)
        Me.sprMaterialContractTransactions.Name = "sprMaterialContractTransactions"
        Me.sprMaterialContractTransactions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprMaterialContractTransactions.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMaterialContractTransactions_Sheet1})
        Me.sprMaterialContractTransactions.Size = New System.Drawing.Size(984, 350)
        Me.sprMaterialContractTransactions.TabIndex = 74
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprMaterialContractTransactions.TextTipAppearance = TipAppearance6
        Me.sprMaterialContractTransactions.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveMaterialContract
        '
        Me.btnSaveMaterialContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveMaterialContract.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveMaterialContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveMaterialContract.Location = New System.Drawing.Point(600, 382)
        Me.btnSaveMaterialContract.Name = "btnSaveMaterialContract"
        Me.btnSaveMaterialContract.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveMaterialContract.TabIndex = 75
        Me.btnSaveMaterialContract.Text = "&Save"
        Me.btnSaveMaterialContract.UseVisualStyleBackColor = False
        '
        'btnDeleteMaterialContract
        '
        Me.btnDeleteMaterialContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteMaterialContract.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteMaterialContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteMaterialContract.Location = New System.Drawing.Point(700, 382)
        Me.btnDeleteMaterialContract.Name = "btnDeleteMaterialContract"
        Me.btnDeleteMaterialContract.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteMaterialContract.TabIndex = 76
        Me.btnDeleteMaterialContract.Text = "&Delete"
        Me.btnDeleteMaterialContract.UseVisualStyleBackColor = False
        '
        'btnPreviewMaterialContract
        '
        Me.btnPreviewMaterialContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewMaterialContract.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewMaterialContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewMaterialContract.Location = New System.Drawing.Point(800, 382)
        Me.btnPreviewMaterialContract.Name = "btnPreviewMaterialContract"
        Me.btnPreviewMaterialContract.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewMaterialContract.TabIndex = 77
        Me.btnPreviewMaterialContract.Text = "&Preview"
        Me.btnPreviewMaterialContract.UseVisualStyleBackColor = False
        '
        'btnCloseMaterialContract
        '
        Me.btnCloseMaterialContract.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseMaterialContract.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseMaterialContract.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseMaterialContract.Location = New System.Drawing.Point(900, 382)
        Me.btnCloseMaterialContract.Name = "btnCloseMaterialContract"
        Me.btnCloseMaterialContract.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseMaterialContract.TabIndex = 78
        Me.btnCloseMaterialContract.Text = "&Close"
        Me.btnCloseMaterialContract.UseVisualStyleBackColor = False
        '
        'grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis
        '
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnCloseMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnPreviewMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnDeleteMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnSaveMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.sprMaterialContractTransactions)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Name = "grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis"
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Size = New System.Drawing.Size(1000, 430)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.TabIndex = 79
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.TabStop = False
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Text = "Details of Material Contracts/Arrangements/Transactions at arm's length basis"
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Visible = False
        '
        'sprPrincipalBusinessActivities
        '
        Me.sprPrincipalBusinessActivities.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprPrincipalBusinessActivities.About = "3.0.2004.2005"
        Me.sprPrincipalBusinessActivities.AccessibleDescription = "sprPrincipalBusinessActivities, Sheet1, Row 0, Column 0, "
        Me.sprPrincipalBusinessActivities.BackColor = System.Drawing.SystemColors.Control
        Me.sprPrincipalBusinessActivities.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprPrincipalBusinessActivities.EditModeReplace = True
        Me.sprPrincipalBusinessActivities.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPrincipalBusinessActivities.Location = New System.Drawing.Point(8, 24)
        Me.sprPrincipalBusinessActivities.Name = "sprPrincipalBusinessActivities"
        Me.sprPrincipalBusinessActivities.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPrincipalBusinessActivities.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrincipalBusinessActivities_Sheet1})
        Me.sprPrincipalBusinessActivities.Size = New System.Drawing.Size(792, 317)
        Me.sprPrincipalBusinessActivities.TabIndex = 80
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPrincipalBusinessActivities.TextTipAppearance = TipAppearance7
        Me.sprPrincipalBusinessActivities.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveBusinessActivity
        '
        Me.btnSaveBusinessActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveBusinessActivity.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBusinessActivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveBusinessActivity.Location = New System.Drawing.Point(408, 349)
        Me.btnSaveBusinessActivity.Name = "btnSaveBusinessActivity"
        Me.btnSaveBusinessActivity.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveBusinessActivity.TabIndex = 81
        Me.btnSaveBusinessActivity.Text = "&Save"
        Me.btnSaveBusinessActivity.UseVisualStyleBackColor = False
        '
        'btnDeleteBusinessActivity
        '
        Me.btnDeleteBusinessActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteBusinessActivity.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteBusinessActivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteBusinessActivity.Location = New System.Drawing.Point(508, 349)
        Me.btnDeleteBusinessActivity.Name = "btnDeleteBusinessActivity"
        Me.btnDeleteBusinessActivity.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteBusinessActivity.TabIndex = 82
        Me.btnDeleteBusinessActivity.Text = "&Delete"
        Me.btnDeleteBusinessActivity.UseVisualStyleBackColor = False
        '
        'btnPreviewBusinessActivity
        '
        Me.btnPreviewBusinessActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewBusinessActivity.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewBusinessActivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewBusinessActivity.Location = New System.Drawing.Point(608, 349)
        Me.btnPreviewBusinessActivity.Name = "btnPreviewBusinessActivity"
        Me.btnPreviewBusinessActivity.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewBusinessActivity.TabIndex = 83
        Me.btnPreviewBusinessActivity.Text = "&Preview"
        Me.btnPreviewBusinessActivity.UseVisualStyleBackColor = False
        '
        'btnCloseBusinessActivity
        '
        Me.btnCloseBusinessActivity.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseBusinessActivity.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseBusinessActivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseBusinessActivity.Location = New System.Drawing.Point(708, 349)
        Me.btnCloseBusinessActivity.Name = "btnCloseBusinessActivity"
        Me.btnCloseBusinessActivity.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseBusinessActivity.TabIndex = 84
        Me.btnCloseBusinessActivity.Text = "&Close"
        Me.btnCloseBusinessActivity.UseVisualStyleBackColor = False
        '
        'grpDetailsOfPrincipalBusinessActivities
        '
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnCloseBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnPreviewBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnDeleteBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnSaveBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.sprPrincipalBusinessActivities)
        Me.grpDetailsOfPrincipalBusinessActivities.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfPrincipalBusinessActivities.Name = "grpDetailsOfPrincipalBusinessActivities"
        Me.grpDetailsOfPrincipalBusinessActivities.Size = New System.Drawing.Size(808, 397)
        Me.grpDetailsOfPrincipalBusinessActivities.TabIndex = 85
        Me.grpDetailsOfPrincipalBusinessActivities.TabStop = False
        Me.grpDetailsOfPrincipalBusinessActivities.Text = "Details of Principal Business Activities"
        Me.grpDetailsOfPrincipalBusinessActivities.Visible = False
        '
        'sprParticularsOfHoldingSubsidiary
        '
        Me.sprParticularsOfHoldingSubsidiary.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprParticularsOfHoldingSubsidiary.About = "3.0.2004.2005"
        Me.sprParticularsOfHoldingSubsidiary.AccessibleDescription = "sprParticularsOfHoldingSubsidiary, Sheet1, Row 0, Column 0, "
        Me.sprParticularsOfHoldingSubsidiary.BackColor = System.Drawing.SystemColors.Control
        Me.sprParticularsOfHoldingSubsidiary.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprParticularsOfHoldingSubsidiary.EditModeReplace = True
        Me.sprParticularsOfHoldingSubsidiary.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprParticularsOfHoldingSubsidiary.Location = New System.Drawing.Point(8, 24)
        Me.sprParticularsOfHoldingSubsidiary.Name = "sprParticularsOfHoldingSubsidiary"
        Me.sprParticularsOfHoldingSubsidiary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprParticularsOfHoldingSubsidiary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprParticularsOfHoldingSubsidiary_Sheet1})
        Me.sprParticularsOfHoldingSubsidiary.Size = New System.Drawing.Size(923, 292)
        Me.sprParticularsOfHoldingSubsidiary.TabIndex = 86
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprParticularsOfHoldingSubsidiary.TextTipAppearance = TipAppearance8
        Me.sprParticularsOfHoldingSubsidiary.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveHoldingSubsidiary
        '
        Me.btnSaveHoldingSubsidiary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveHoldingSubsidiary.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveHoldingSubsidiary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveHoldingSubsidiary.Location = New System.Drawing.Point(539, 324)
        Me.btnSaveHoldingSubsidiary.Name = "btnSaveHoldingSubsidiary"
        Me.btnSaveHoldingSubsidiary.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveHoldingSubsidiary.TabIndex = 87
        Me.btnSaveHoldingSubsidiary.Text = "&Save"
        Me.btnSaveHoldingSubsidiary.UseVisualStyleBackColor = False
        '
        'btnDeleteHoldingSubsidiary
        '
        Me.btnDeleteHoldingSubsidiary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteHoldingSubsidiary.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteHoldingSubsidiary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteHoldingSubsidiary.Location = New System.Drawing.Point(639, 324)
        Me.btnDeleteHoldingSubsidiary.Name = "btnDeleteHoldingSubsidiary"
        Me.btnDeleteHoldingSubsidiary.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteHoldingSubsidiary.TabIndex = 88
        Me.btnDeleteHoldingSubsidiary.Text = "&Delete"
        Me.btnDeleteHoldingSubsidiary.UseVisualStyleBackColor = False
        '
        'btnPreviewHoldingSubsidiary
        '
        Me.btnPreviewHoldingSubsidiary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewHoldingSubsidiary.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewHoldingSubsidiary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewHoldingSubsidiary.Location = New System.Drawing.Point(739, 324)
        Me.btnPreviewHoldingSubsidiary.Name = "btnPreviewHoldingSubsidiary"
        Me.btnPreviewHoldingSubsidiary.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewHoldingSubsidiary.TabIndex = 89
        Me.btnPreviewHoldingSubsidiary.Text = "&Preview"
        Me.btnPreviewHoldingSubsidiary.UseVisualStyleBackColor = False
        '
        'btnCloseHoldingSubsidiary
        '
        Me.btnCloseHoldingSubsidiary.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseHoldingSubsidiary.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseHoldingSubsidiary.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseHoldingSubsidiary.Location = New System.Drawing.Point(839, 324)
        Me.btnCloseHoldingSubsidiary.Name = "btnCloseHoldingSubsidiary"
        Me.btnCloseHoldingSubsidiary.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseHoldingSubsidiary.TabIndex = 90
        Me.btnCloseHoldingSubsidiary.Text = "&Close"
        Me.btnCloseHoldingSubsidiary.UseVisualStyleBackColor = False
        '
        'grpParticularsOfHoldingSubsidiaryAndAssociateCompanies
        '
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnCloseHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnPreviewHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnDeleteHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnSaveHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.sprParticularsOfHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Location = New System.Drawing.Point(2, 145)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Name = "grpParticularsOfHoldingSubsidiaryAndAssociateCompanies"
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Size = New System.Drawing.Size(939, 372)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.TabIndex = 91
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.TabStop = False
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Text = "Particulars of Holding, Subsidiary and Associate Companies"
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Visible = False
        '
        'sprShareholdingPattern
        '
        Me.sprShareholdingPattern.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprShareholdingPattern.About = "3.0.2004.2005"
        Me.sprShareholdingPattern.AccessibleDescription = "sprShareholdingPattern, Sheet1, Row 0, Column 0, "
        Me.sprShareholdingPattern.BackColor = System.Drawing.SystemColors.Control
        Me.sprShareholdingPattern.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprShareholdingPattern.EditModeReplace = True
        Me.sprShareholdingPattern.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprShareholdingPattern.Location = New System.Drawing.Point(8, 24)
        Me.sprShareholdingPattern.Name = "sprShareholdingPattern"
        Me.sprShareholdingPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprShareholdingPattern.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprShareholdingPattern_Sheet1})
        Me.sprShareholdingPattern.Size = New System.Drawing.Size(983, 407)
        Me.sprShareholdingPattern.TabIndex = 92
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprShareholdingPattern.TextTipAppearance = TipAppearance9
        Me.sprShareholdingPattern.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveShareholdingPattern
        '
        Me.btnSaveShareholdingPattern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveShareholdingPattern.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveShareholdingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveShareholdingPattern.Location = New System.Drawing.Point(599, 439)
        Me.btnSaveShareholdingPattern.Name = "btnSaveShareholdingPattern"
        Me.btnSaveShareholdingPattern.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveShareholdingPattern.TabIndex = 93
        Me.btnSaveShareholdingPattern.Text = "&Save"
        Me.btnSaveShareholdingPattern.UseVisualStyleBackColor = False
        '
        'btnDeleteShareholdingPattern
        '
        Me.btnDeleteShareholdingPattern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteShareholdingPattern.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteShareholdingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteShareholdingPattern.Location = New System.Drawing.Point(699, 439)
        Me.btnDeleteShareholdingPattern.Name = "btnDeleteShareholdingPattern"
        Me.btnDeleteShareholdingPattern.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteShareholdingPattern.TabIndex = 94
        Me.btnDeleteShareholdingPattern.Text = "&Delete"
        Me.btnDeleteShareholdingPattern.UseVisualStyleBackColor = False
        '
        'btnPreviewShareholdingPattern
        '
        Me.btnPreviewShareholdingPattern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewShareholdingPattern.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewShareholdingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewShareholdingPattern.Location = New System.Drawing.Point(799, 439)
        Me.btnPreviewShareholdingPattern.Name = "btnPreviewShareholdingPattern"
        Me.btnPreviewShareholdingPattern.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewShareholdingPattern.TabIndex = 95
        Me.btnPreviewShareholdingPattern.Text = "&Preview"
        Me.btnPreviewShareholdingPattern.UseVisualStyleBackColor = False
        '
        'btnCloseShareholdingPattern
        '
        Me.btnCloseShareholdingPattern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseShareholdingPattern.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseShareholdingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseShareholdingPattern.Location = New System.Drawing.Point(899, 439)
        Me.btnCloseShareholdingPattern.Name = "btnCloseShareholdingPattern"
        Me.btnCloseShareholdingPattern.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseShareholdingPattern.TabIndex = 96
        Me.btnCloseShareholdingPattern.Text = "&Close"
        Me.btnCloseShareholdingPattern.UseVisualStyleBackColor = False
        '
        'grpDetailsOfShareholdingPattern
        '
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnCloseShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnPreviewShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnDeleteShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnSaveShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.sprShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfShareholdingPattern.Name = "grpDetailsOfShareholdingPattern"
        Me.grpDetailsOfShareholdingPattern.Size = New System.Drawing.Size(999, 487)
        Me.grpDetailsOfShareholdingPattern.TabIndex = 97
        Me.grpDetailsOfShareholdingPattern.TabStop = False
        Me.grpDetailsOfShareholdingPattern.Text = "Details of Shareholding Pattern"
        Me.grpDetailsOfShareholdingPattern.Visible = False
        '
        'sprDetailsOfShareholdingOfPromoters
        '
        Me.sprDetailsOfShareholdingOfPromoters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprDetailsOfShareholdingOfPromoters.About = "3.0.2004.2005"
        Me.sprDetailsOfShareholdingOfPromoters.AccessibleDescription = "sprDetailsOfShareholdingOfPromoters, Sheet1, Row 0, Column 0, "
        Me.sprDetailsOfShareholdingOfPromoters.BackColor = System.Drawing.SystemColors.Control
        Me.sprDetailsOfShareholdingOfPromoters.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDetailsOfShareholdingOfPromoters.EditModeReplace = True
        Me.sprDetailsOfShareholdingOfPromoters.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetailsOfShareholdingOfPromoters.Location = New System.Drawing.Point(8, 24)
        Me.sprDetailsOfShareholdingOfPromoters.Name = "sprDetailsOfShareholdingOfPromoters"
        Me.sprDetailsOfShareholdingOfPromoters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsOfShareholdingOfPromoters.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsOfShareholdingOfPromoters_Sheet1})
        Me.sprDetailsOfShareholdingOfPromoters.Size = New System.Drawing.Size(878, 324)
        Me.sprDetailsOfShareholdingOfPromoters.TabIndex = 98
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsOfShareholdingOfPromoters.TextTipAppearance = TipAppearance10
        Me.sprDetailsOfShareholdingOfPromoters.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveShareholdingPrometer
        '
        Me.btnSaveShareholdingPrometer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveShareholdingPrometer.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveShareholdingPrometer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveShareholdingPrometer.Location = New System.Drawing.Point(494, 356)
        Me.btnSaveShareholdingPrometer.Name = "btnSaveShareholdingPrometer"
        Me.btnSaveShareholdingPrometer.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveShareholdingPrometer.TabIndex = 99
        Me.btnSaveShareholdingPrometer.Text = "&Save"
        Me.btnSaveShareholdingPrometer.UseVisualStyleBackColor = False
        '
        'btnDeleteShareholdingPrometer
        '
        Me.btnDeleteShareholdingPrometer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteShareholdingPrometer.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteShareholdingPrometer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteShareholdingPrometer.Location = New System.Drawing.Point(594, 356)
        Me.btnDeleteShareholdingPrometer.Name = "btnDeleteShareholdingPrometer"
        Me.btnDeleteShareholdingPrometer.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteShareholdingPrometer.TabIndex = 100
        Me.btnDeleteShareholdingPrometer.Text = "&Delete"
        Me.btnDeleteShareholdingPrometer.UseVisualStyleBackColor = False
        '
        'btnPreviewShareholdingPrometer
        '
        Me.btnPreviewShareholdingPrometer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewShareholdingPrometer.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewShareholdingPrometer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewShareholdingPrometer.Location = New System.Drawing.Point(694, 356)
        Me.btnPreviewShareholdingPrometer.Name = "btnPreviewShareholdingPrometer"
        Me.btnPreviewShareholdingPrometer.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewShareholdingPrometer.TabIndex = 101
        Me.btnPreviewShareholdingPrometer.Text = "&Preview"
        Me.btnPreviewShareholdingPrometer.UseVisualStyleBackColor = False
        '
        'btnCloseShareholdingPrometer
        '
        Me.btnCloseShareholdingPrometer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseShareholdingPrometer.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseShareholdingPrometer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseShareholdingPrometer.Location = New System.Drawing.Point(794, 356)
        Me.btnCloseShareholdingPrometer.Name = "btnCloseShareholdingPrometer"
        Me.btnCloseShareholdingPrometer.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseShareholdingPrometer.TabIndex = 102
        Me.btnCloseShareholdingPrometer.Text = "&Close"
        Me.btnCloseShareholdingPrometer.UseVisualStyleBackColor = False
        '
        'grpDetailsOfShareholdingOfPromoters
        '
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnCloseShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnPreviewShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnDeleteShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnSaveShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.sprDetailsOfShareholdingOfPromoters)
        Me.grpDetailsOfShareholdingOfPromoters.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfShareholdingOfPromoters.Name = "grpDetailsOfShareholdingOfPromoters"
        Me.grpDetailsOfShareholdingOfPromoters.Size = New System.Drawing.Size(894, 404)
        Me.grpDetailsOfShareholdingOfPromoters.TabIndex = 103
        Me.grpDetailsOfShareholdingOfPromoters.TabStop = False
        Me.grpDetailsOfShareholdingOfPromoters.Text = "Details of Shareholding of Promoters"
        Me.grpDetailsOfShareholdingOfPromoters.Visible = False
        '
        'sprChangesInPromotersShareHolding
        '
        Me.sprChangesInPromotersShareHolding.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprChangesInPromotersShareHolding.About = "3.0.2004.2005"
        Me.sprChangesInPromotersShareHolding.AccessibleDescription = "sprChangesInPromotersShareHolding, Sheet1, Row 0, Column 0, "
        Me.sprChangesInPromotersShareHolding.BackColor = System.Drawing.SystemColors.Control
        Me.sprChangesInPromotersShareHolding.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprChangesInPromotersShareHolding.EditModeReplace = True
        Me.sprChangesInPromotersShareHolding.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprChangesInPromotersShareHolding.Location = New System.Drawing.Point(8, 24)
        Me.sprChangesInPromotersShareHolding.Name = "sprChangesInPromotersShareHolding"
        Me.sprChangesInPromotersShareHolding.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprChangesInPromotersShareHolding.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChangesInPromotersShareHolding_Sheet1})
        Me.sprChangesInPromotersShareHolding.Size = New System.Drawing.Size(964, 329)
        Me.sprChangesInPromotersShareHolding.TabIndex = 104
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprChangesInPromotersShareHolding.TextTipAppearance = TipAppearance11
        Me.sprChangesInPromotersShareHolding.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveChangeInPromotersShareholding
        '
        Me.btnSaveChangeInPromotersShareholding.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveChangeInPromotersShareholding.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveChangeInPromotersShareholding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveChangeInPromotersShareholding.Location = New System.Drawing.Point(580, 361)
        Me.btnSaveChangeInPromotersShareholding.Name = "btnSaveChangeInPromotersShareholding"
        Me.btnSaveChangeInPromotersShareholding.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveChangeInPromotersShareholding.TabIndex = 105
        Me.btnSaveChangeInPromotersShareholding.Text = "&Save"
        Me.btnSaveChangeInPromotersShareholding.UseVisualStyleBackColor = False
        '
        'btnDeleteChangeInPromotersShareholding
        '
        Me.btnDeleteChangeInPromotersShareholding.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteChangeInPromotersShareholding.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteChangeInPromotersShareholding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteChangeInPromotersShareholding.Location = New System.Drawing.Point(680, 361)
        Me.btnDeleteChangeInPromotersShareholding.Name = "btnDeleteChangeInPromotersShareholding"
        Me.btnDeleteChangeInPromotersShareholding.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteChangeInPromotersShareholding.TabIndex = 106
        Me.btnDeleteChangeInPromotersShareholding.Text = "&Delete"
        Me.btnDeleteChangeInPromotersShareholding.UseVisualStyleBackColor = False
        '
        'btnPreviewChangeInPromotersShareholding
        '
        Me.btnPreviewChangeInPromotersShareholding.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewChangeInPromotersShareholding.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewChangeInPromotersShareholding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewChangeInPromotersShareholding.Location = New System.Drawing.Point(780, 361)
        Me.btnPreviewChangeInPromotersShareholding.Name = "btnPreviewChangeInPromotersShareholding"
        Me.btnPreviewChangeInPromotersShareholding.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewChangeInPromotersShareholding.TabIndex = 107
        Me.btnPreviewChangeInPromotersShareholding.Text = "&Preview"
        Me.btnPreviewChangeInPromotersShareholding.UseVisualStyleBackColor = False
        '
        'btnCloseChangeInPromotersShareholding
        '
        Me.btnCloseChangeInPromotersShareholding.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseChangeInPromotersShareholding.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseChangeInPromotersShareholding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseChangeInPromotersShareholding.Location = New System.Drawing.Point(880, 361)
        Me.btnCloseChangeInPromotersShareholding.Name = "btnCloseChangeInPromotersShareholding"
        Me.btnCloseChangeInPromotersShareholding.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseChangeInPromotersShareholding.TabIndex = 108
        Me.btnCloseChangeInPromotersShareholding.Text = "&Close"
        Me.btnCloseChangeInPromotersShareholding.UseVisualStyleBackColor = False
        '
        'grpDetailsOfChangeInPromotersShareholding
        '
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnCloseChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnPreviewChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnDeleteChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnSaveChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.sprChangesInPromotersShareHolding)
        Me.grpDetailsOfChangeInPromotersShareholding.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfChangeInPromotersShareholding.Name = "grpDetailsOfChangeInPromotersShareholding"
        Me.grpDetailsOfChangeInPromotersShareholding.Size = New System.Drawing.Size(980, 409)
        Me.grpDetailsOfChangeInPromotersShareholding.TabIndex = 109
        Me.grpDetailsOfChangeInPromotersShareholding.TabStop = False
        Me.grpDetailsOfChangeInPromotersShareholding.Text = "Details of Change in Promoters' Shareholding"
        Me.grpDetailsOfChangeInPromotersShareholding.Visible = False
        '
        'sprTop10ShareHolders
        '
        Me.sprTop10ShareHolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprTop10ShareHolders.About = "3.0.2004.2005"
        Me.sprTop10ShareHolders.AccessibleDescription = "sprTop10ShareHolders, Sheet1, Row 0, Column 0, "
        Me.sprTop10ShareHolders.BackColor = System.Drawing.SystemColors.Control
        Me.sprTop10ShareHolders.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprTop10ShareHolders.EditModeReplace = True
        Me.sprTop10ShareHolders.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTop10ShareHolders.Location = New System.Drawing.Point(8, 24)
        Me.sprTop10ShareHolders.Name = "sprTop10ShareHolders"
        Me.sprTop10ShareHolders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTop10ShareHolders.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTop10ShareHolders_Sheet1})
        Me.sprTop10ShareHolders.Size = New System.Drawing.Size(994, 295)
        Me.sprTop10ShareHolders.TabIndex = 110
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTop10ShareHolders.TextTipAppearance = TipAppearance12
        Me.sprTop10ShareHolders.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(610, 327)
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnSaveDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 111
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Save"
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(710, 327)
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 112
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Delete"
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(810, 327)
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 113
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Preview"
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = False
        '
        'btnCloseDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(910, 327)
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnCloseDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 114
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Close"
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = False
        '
        'grpDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.sprTop10ShareHolders)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Name = "grpDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(1010, 375)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 115
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.TabStop = False
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Text = "Details of Shareholding Pattern of top 10 shareholders"
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Visible = False
        '
        'sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne
        '
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.About = "3.0.2004.2005"
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.AccessibleDescription = "sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne, Sheet1, Row 0, Column 0, "
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.BackColor = System.Drawing.SystemColors.Control
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.EditModeReplace = True
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Location = New System.Drawing.Point(8, 24)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Name = "sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne"
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1})
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Size = New System.Drawing.Size(973, 305)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TabIndex = 116
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TextTipAppearance = TipAppearance13
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(589, 337)
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 117
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Save"
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(689, 337)
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 118
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Delete"
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(789, 337)
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 119
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Preview"
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = False
        '
        'btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(889, 337)
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 120
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Close"
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = False
        '
        'grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne
        '
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Name = "grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne"
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Size = New System.Drawing.Size(989, 385)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TabIndex = 121
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TabStop = False
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Text = "Details of shareholding pattern of Directors and Key Managerial Personnel"
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Visible = False
        '
        'sprIndebtednessOfCompany
        '
        Me.sprIndebtednessOfCompany.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprIndebtednessOfCompany.About = "3.0.2004.2005"
        Me.sprIndebtednessOfCompany.AccessibleDescription = "sprIndebtednessOfCompany, Sheet1, Row 0, Column 0, "
        Me.sprIndebtednessOfCompany.BackColor = System.Drawing.SystemColors.Control
        Me.sprIndebtednessOfCompany.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprIndebtednessOfCompany.EditModeReplace = True
        Me.sprIndebtednessOfCompany.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIndebtednessOfCompany.Location = New System.Drawing.Point(8, 24)
        Me.sprIndebtednessOfCompany.Name = "sprIndebtednessOfCompany"
        Me.sprIndebtednessOfCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIndebtednessOfCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIndebtednessOfCompany_Sheet1})
        Me.sprIndebtednessOfCompany.Size = New System.Drawing.Size(994, 211)
        Me.sprIndebtednessOfCompany.TabIndex = 122
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIndebtednessOfCompany.TextTipAppearance = TipAppearance14
        Me.sprIndebtednessOfCompany.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveDetailsOfIndebtednessOfCompany
        '
        Me.btnSaveDetailsOfIndebtednessOfCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDetailsOfIndebtednessOfCompany.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfIndebtednessOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(610, 243)
        Me.btnSaveDetailsOfIndebtednessOfCompany.Name = "btnSaveDetailsOfIndebtednessOfCompany"
        Me.btnSaveDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveDetailsOfIndebtednessOfCompany.TabIndex = 123
        Me.btnSaveDetailsOfIndebtednessOfCompany.Text = "&Save"
        Me.btnSaveDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsOfIndebtednessOfCompany
        '
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDetailsOfIndebtednessOfCompany.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(710, 243)
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Name = "btnDeleteDetailsOfIndebtednessOfCompany"
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDetailsOfIndebtednessOfCompany.TabIndex = 124
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Text = "&Delete"
        Me.btnDeleteDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsOfIndebtednessOfCompany
        '
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewDetailsOfIndebtednessOfCompany.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(810, 243)
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Name = "btnPreviewDetailsOfIndebtednessOfCompany"
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewDetailsOfIndebtednessOfCompany.TabIndex = 125
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Text = "&Preview"
        Me.btnPreviewDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = False
        '
        'btnCLoseDetailsOfIndebtednessOfCompany
        '
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCLoseDetailsOfIndebtednessOfCompany.BackColor = System.Drawing.Color.Transparent
        Me.btnCLoseDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(910, 243)
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Name = "btnCLoseDetailsOfIndebtednessOfCompany"
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(92, 31)
        Me.btnCLoseDetailsOfIndebtednessOfCompany.TabIndex = 126
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Text = "&Close"
        Me.btnCLoseDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = False
        '
        'grpDetailsOfIndebtednessOfCompany
        '
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnCLoseDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnPreviewDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnDeleteDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnSaveDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.sprIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfIndebtednessOfCompany.Name = "grpDetailsOfIndebtednessOfCompany"
        Me.grpDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(1010, 291)
        Me.grpDetailsOfIndebtednessOfCompany.TabIndex = 127
        Me.grpDetailsOfIndebtednessOfCompany.TabStop = False
        Me.grpDetailsOfIndebtednessOfCompany.Text = "Details of indebtedness of company"
        Me.grpDetailsOfIndebtednessOfCompany.Visible = False
        '
        'sprPenaltyPunishment
        '
        Me.sprPenaltyPunishment.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprPenaltyPunishment.About = "3.0.2004.2005"
        Me.sprPenaltyPunishment.AccessibleDescription = "sprPenaltyPunishment, Sheet1, Row 0, Column 0, "
        Me.sprPenaltyPunishment.BackColor = System.Drawing.SystemColors.Control
        Me.sprPenaltyPunishment.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprPenaltyPunishment.EditModeReplace = True
        Me.sprPenaltyPunishment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPenaltyPunishment.Location = New System.Drawing.Point(8, 24)
        Me.sprPenaltyPunishment.Name = "sprPenaltyPunishment"
        Me.sprPenaltyPunishment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPenaltyPunishment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPenaltyPunishment_Sheet1})
        Me.sprPenaltyPunishment.Size = New System.Drawing.Size(994, 281)
        Me.sprPenaltyPunishment.TabIndex = 128
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPenaltyPunishment.TextTipAppearance = TipAppearance15
        Me.sprPenaltyPunishment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(610, 313)
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 129
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Save"
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(710, 313)
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 130
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Delete"
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(810, 313)
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 131
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Preview"
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = False
        '
        'btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(910, 313)
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 132
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Close"
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = False
        '
        'grpDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.sprPenaltyPunishment)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "grpDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(1010, 361)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 133
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.TabStop = False
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "Details of Penalty/Punishment/Compounding of Offence"
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Visible = False
        '
        'sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.About = "3.0.2004.2005"
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.AccessibleDescription = "sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport, Sheet1, Row 0, Column 0, "
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.BackColor = System.Drawing.SystemColors.Control
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.EditModeReplace = True
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(8, 24)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1})
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(790, 262)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 134
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TextTipAppearance = TipAppearance16
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(406, 294)
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 135
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "&Save"
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(506, 294)
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 136
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "&Delete"
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(606, 294)
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 137
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "&Preview"
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(706, 294)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 31)
        Me.btnClose.TabIndex = 138
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnClose)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(806, 342)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 139
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabStop = False
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "Details regarding auditors' qualification(s), reservation(s) adverse remark(s) in auditors' report"
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Visible = False
        '
        'sprSecretaryInformation
        '
        Me.sprSecretaryInformation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprSecretaryInformation.About = "3.0.2004.2005"
        Me.sprSecretaryInformation.AccessibleDescription = "sprSecretaryInformation, Sheet1, Row 0, Column 0, "
        Me.sprSecretaryInformation.BackColor = System.Drawing.SystemColors.Control
        Me.sprSecretaryInformation.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprSecretaryInformation.EditModeReplace = True
        Me.sprSecretaryInformation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSecretaryInformation.Location = New System.Drawing.Point(8, 24)
        Me.sprSecretaryInformation.Name = "sprSecretaryInformation"
        Me.sprSecretaryInformation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSecretaryInformation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSecretaryInformation_Sheet1})
        Me.sprSecretaryInformation.Size = New System.Drawing.Size(772, 257)
        Me.sprSecretaryInformation.TabIndex = 140
        TipAppearance17.BackColor = System.Drawing.SystemColors.Info
        TipAppearance17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance17.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSecretaryInformation.TextTipAppearance = TipAppearance17
        Me.sprSecretaryInformation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(388, 289)
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 141
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Save"
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(488, 289)
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 142
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Delete"
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(588, 289)
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 143
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Preview"
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = False
        '
        'btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(688, 289)
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 144
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Close"
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = False
        '
        'grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.sprSecretaryInformation)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(788, 337)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 145
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabStop = False
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "Details regarding company secretary's qualification, observation or other remarks in secretarial audit report"
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Visible = False
        '
        'sprManegerialPersonnelsRenumeration
        '
        Me.sprManegerialPersonnelsRenumeration.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sprManegerialPersonnelsRenumeration.About = "3.0.2004.2005"
        Me.sprManegerialPersonnelsRenumeration.AccessibleDescription = "sprManegerialPersonnelsRenumeration, Sheet1, Row 0, Column 0, "
        Me.sprManegerialPersonnelsRenumeration.BackColor = System.Drawing.SystemColors.Control
        Me.sprManegerialPersonnelsRenumeration.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprManegerialPersonnelsRenumeration.EditModeReplace = True
        Me.sprManegerialPersonnelsRenumeration.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprManegerialPersonnelsRenumeration.Location = New System.Drawing.Point(8, 24)
        Me.sprManegerialPersonnelsRenumeration.Name = "sprManegerialPersonnelsRenumeration"
        Me.sprManegerialPersonnelsRenumeration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprManegerialPersonnelsRenumeration.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManegerialPersonnelsRenumeration_Sheet1})
        Me.sprManegerialPersonnelsRenumeration.Size = New System.Drawing.Size(614, 281)
        Me.sprManegerialPersonnelsRenumeration.TabIndex = 146
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprManegerialPersonnelsRenumeration.TextTipAppearance = TipAppearance18
        Me.sprManegerialPersonnelsRenumeration.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'btnSaveDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(230, 313)
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Name = "btnSaveDetailsOfManagerialPersonnelsRemuneration"
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(92, 31)
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.TabIndex = 147
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Text = "&Save"
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(330, 313)
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Name = "btnDeleteDetailsOfManagerialPersonnelsRemuneration"
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(92, 31)
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.TabIndex = 148
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Text = "&Delete"
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = False
        '
        'btnPreviewDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.BackColor = System.Drawing.Color.Transparent
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(430, 313)
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Name = "btnPreviewDetailsOfManagerialPersonnelsRemuneration"
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(92, 31)
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.TabIndex = 149
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Text = "&Preview"
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = False
        '
        'btnCloseDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(530, 313)
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Name = "btnCloseDetailsOfManagerialPersonnelsRemuneration"
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(92, 31)
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.TabIndex = 150
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Text = "&Close"
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = False
        '
        'grpDetailsOfManagerialPersonnelsRemuneration
        '
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnCloseDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnSaveDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.sprManegerialPersonnelsRenumeration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(2, 145)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Name = "grpDetailsOfManagerialPersonnelsRemuneration"
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(630, 361)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.TabIndex = 151
        Me.grpDetailsOfManagerialPersonnelsRemuneration.TabStop = False
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Text = "Details of Managerial Personnels Remuneration"
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Visible = False
        '
        'sprKeyManegeralPersonnel
        '
        Me.sprKeyManegeralPersonnel.About = "3.0.2004.2005"
        Me.sprKeyManegeralPersonnel.AccessibleDescription = "sprKeyManegeralPersonnel, Sheet1, Row 0, Column 0, "
        Me.sprKeyManegeralPersonnel.BackColor = System.Drawing.SystemColors.Control
        Me.sprKeyManegeralPersonnel.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprKeyManegeralPersonnel.EditModeReplace = True
        Me.sprKeyManegeralPersonnel.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprKeyManegeralPersonnel.Location = New System.Drawing.Point(16, 790)
        Me.sprKeyManegeralPersonnel.Name = "sprKeyManegeralPersonnel"
        Me.sprKeyManegeralPersonnel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprKeyManegeralPersonnel.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKeyManegeralPersonnel_Sheet1})
        Me.sprKeyManegeralPersonnel.Size = New System.Drawing.Size(400, 100)
        Me.sprKeyManegeralPersonnel.TabIndex = 152
        TipAppearance19.BackColor = System.Drawing.SystemColors.Info
        TipAppearance19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance19.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprKeyManegeralPersonnel.TextTipAppearance = TipAppearance19
        Me.sprKeyManegeralPersonnel.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprKeyManegeralPersonnel.Visible = False
        InitializeComponentPart2()
        '
        'FrmDisclosuresDirectorsReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1355, 912)
        Me.Controls.Add(Me.PanelDirectorReport)
        Me.Controls.Add(Me.pnlCategoriesOfEmpStockOption)
        Me.Controls.Add(Me.pnlCategoryOfEmpStockPurchaseScheme)
        Me.Controls.Add(Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis)
        Me.Controls.Add(Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis)
        Me.Controls.Add(Me.grpDetailsOfPrincipalBusinessActivities)
        Me.Controls.Add(Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies)
        Me.Controls.Add(Me.grpDetailsOfShareholdingPattern)
        Me.Controls.Add(Me.grpDetailsOfShareholdingOfPromoters)
        Me.Controls.Add(Me.grpDetailsOfChangeInPromotersShareholding)
        Me.Controls.Add(Me.grpDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.Controls.Add(Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne)
        Me.Controls.Add(Me.grpDetailsOfIndebtednessOfCompany)
        Me.Controls.Add(Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.Controls.Add(Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.Controls.Add(Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.Controls.Add(Me.grpDetailsOfManagerialPersonnelsRemuneration)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.sprKeyManegeralPersonnel)
        Me.Controls.Add(Me.lblDirectorReport)
        Me.Controls.Add(Me.sprDisclosure)
        Me.Name = "FrmDisclosuresDirectorsReport"
        Me.Tag = "19"
        Me.Text = "[400400] Disclosures - Directors report"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.sprDisclosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDisclosure_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        CType(Me.SprDirecorReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDirecorReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.PanelDirectorReport.ResumeLayout(False)
        Me.PanelDirectorReport.PerformLayout()
        CType(Me.sprRelatingToEmployeeStockOptionScheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRelatingToEmployeeStockOptionScheme_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCategoriesOfEmpStockOption.ResumeLayout(False)
        Me.pnlCategoriesOfEmpStockOption.PerformLayout()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCategoryOfEmpStockPurchaseScheme.ResumeLayout(False)
        Me.pnlCategoryOfEmpStockPurchaseScheme.PerformLayout()
        CType(Me.sprContractArrangementTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprContractArrangementTransactions_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.ResumeLayout(False)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.PerformLayout()
        CType(Me.sprMaterialContractTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprMaterialContractTransactions_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.ResumeLayout(False)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.PerformLayout()
        CType(Me.sprPrincipalBusinessActivities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrincipalBusinessActivities_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfPrincipalBusinessActivities.ResumeLayout(False)
        Me.grpDetailsOfPrincipalBusinessActivities.PerformLayout()
        CType(Me.sprParticularsOfHoldingSubsidiary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprParticularsOfHoldingSubsidiary_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.ResumeLayout(False)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.PerformLayout()
        CType(Me.sprShareholdingPattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprShareholdingPattern_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingPattern.ResumeLayout(False)
        Me.grpDetailsOfShareholdingPattern.PerformLayout()
        CType(Me.sprDetailsOfShareholdingOfPromoters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDetailsOfShareholdingOfPromoters_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingOfPromoters.ResumeLayout(False)
        Me.grpDetailsOfShareholdingOfPromoters.PerformLayout()
        CType(Me.sprChangesInPromotersShareHolding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChangesInPromotersShareHolding_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfChangeInPromotersShareholding.ResumeLayout(False)
        Me.grpDetailsOfChangeInPromotersShareholding.PerformLayout()
        CType(Me.sprTop10ShareHolders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTop10ShareHolders_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.ResumeLayout(False)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.PerformLayout()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.ResumeLayout(False)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.PerformLayout()
        CType(Me.sprIndebtednessOfCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIndebtednessOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfIndebtednessOfCompany.ResumeLayout(False)
        Me.grpDetailsOfIndebtednessOfCompany.PerformLayout()
        CType(Me.sprPenaltyPunishment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPenaltyPunishment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.ResumeLayout(False)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.PerformLayout()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.ResumeLayout(False)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.PerformLayout()
        CType(Me.sprSecretaryInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSecretaryInformation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.ResumeLayout(False)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.PerformLayout()
        CType(Me.sprManegerialPersonnelsRenumeration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprManegerialPersonnelsRenumeration_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfManagerialPersonnelsRemuneration.ResumeLayout(False)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.PerformLayout()
        CType(Me.sprKeyManegeralPersonnel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKeyManegeralPersonnel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
