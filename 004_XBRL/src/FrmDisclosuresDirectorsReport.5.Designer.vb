Partial Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType8 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType9 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType10 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType11 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType12 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType13 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType14 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType15 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType16 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType17 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType1 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblDirectorReport = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.sprDisclosure = New FarPoint.Win.Spread.FpSpread()
        Me.sprDisclosure_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.rtxtDisclosure = New System.Windows.Forms.RichTextBox()
        Me.btnViewDisclosure = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis = New System.Windows.Forms.GroupBox()
        Me.sprContractArrangementTransactions = New FarPoint.Win.Spread.FpSpread()
        Me.sprContractArrangementTransactions_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveContract = New System.Windows.Forms.Button()
        Me.btnPreviewContract = New System.Windows.Forms.Button()
        Me.btnDeleteContract = New System.Windows.Forms.Button()
        Me.btnCloseContract = New System.Windows.Forms.Button()
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis = New System.Windows.Forms.GroupBox()
        Me.sprMaterialContractTransactions = New FarPoint.Win.Spread.FpSpread()
        Me.sprMaterialContractTransactions_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveMaterialContract = New System.Windows.Forms.Button()
        Me.btnPreviewMaterialContract = New System.Windows.Forms.Button()
        Me.btnDeleteMaterialContract = New System.Windows.Forms.Button()
        Me.btnCloseMaterialContract = New System.Windows.Forms.Button()
        Me.grpDetailsOfPrincipalBusinessActivities = New System.Windows.Forms.GroupBox()
        Me.sprPrincipalBusinessActivities = New FarPoint.Win.Spread.FpSpread()
        Me.sprPrincipalBusinessActivities_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveBusinessActivity = New System.Windows.Forms.Button()
        Me.btnPreviewBusinessActivity = New System.Windows.Forms.Button()
        Me.btnDeleteBusinessActivity = New System.Windows.Forms.Button()
        Me.btnCloseBusinessActivity = New System.Windows.Forms.Button()
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies = New System.Windows.Forms.GroupBox()
        Me.sprParticularsOfHoldingSubsidiary = New FarPoint.Win.Spread.FpSpread()
        Me.sprParticularsOfHoldingSubsidiary_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.btnPreviewHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.btnDeleteHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.btnCloseHoldingSubsidiary = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingPattern = New System.Windows.Forms.GroupBox()
        Me.sprShareholdingPattern = New FarPoint.Win.Spread.FpSpread()
        Me.sprShareholdingPattern_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveShareholdingPattern = New System.Windows.Forms.Button()
        Me.btnPreviewShareholdingPattern = New System.Windows.Forms.Button()
        Me.btnDeleteShareholdingPattern = New System.Windows.Forms.Button()
        Me.btnCloseShareholdingPattern = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingOfPromoters = New System.Windows.Forms.GroupBox()
        Me.sprDetailsOfShareholdingOfPromoters = New FarPoint.Win.Spread.FpSpread()
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveShareholdingPrometer = New System.Windows.Forms.Button()
        Me.btnPreviewShareholdingPrometer = New System.Windows.Forms.Button()
        Me.btnDeleteShareholdingPrometer = New System.Windows.Forms.Button()
        Me.btnCloseShareholdingPrometer = New System.Windows.Forms.Button()
        Me.grpDetailsOfChangeInPromotersShareholding = New System.Windows.Forms.GroupBox()
        Me.sprChangesInPromotersShareHolding = New FarPoint.Win.Spread.FpSpread()
        Me.sprChangesInPromotersShareHolding_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.btnPreviewChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.btnDeleteChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.btnCloseChangeInPromotersShareholding = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.GroupBox()
        Me.sprTop10ShareHolders = New FarPoint.Win.Spread.FpSpread()
        Me.sprTop10ShareHolders_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder = New System.Windows.Forms.Button()
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne = New System.Windows.Forms.GroupBox()
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne = New FarPoint.Win.Spread.FpSpread()
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel = New System.Windows.Forms.Button()
        Me.grpDetailsOfIndebtednessOfCompany = New System.Windows.Forms.GroupBox()
        Me.sprIndebtednessOfCompany = New FarPoint.Win.Spread.FpSpread()
        Me.sprIndebtednessOfCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.btnCLoseDetailsOfIndebtednessOfCompany = New System.Windows.Forms.Button()
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.GroupBox()
        Me.sprPenaltyPunishment = New FarPoint.Win.Spread.FpSpread()
        Me.sprPenaltyPunishment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence = New System.Windows.Forms.Button()
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.GroupBox()
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.GroupBox()
        Me.sprSecretaryInformation = New FarPoint.Win.Spread.FpSpread()
        Me.sprSecretaryInformation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport = New System.Windows.Forms.Button()
        Me.grpDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.GroupBox()
        Me.sprManegerialPersonnelsRenumeration = New FarPoint.Win.Spread.FpSpread()
        Me.sprManegerialPersonnelsRenumeration_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration = New System.Windows.Forms.Button()
        Me.sprKeyManegeralPersonnel = New FarPoint.Win.Spread.FpSpread()
        Me.sprKeyManegeralPersonnel_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.pnlCategoriesOfEmpStockOption = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblFinYr = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.sprRelatingToEmployeeStockOptionScheme = New FarPoint.Win.Spread.FpSpread()
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveEmployeeStockOptionScheme = New System.Windows.Forms.Button()
        Me.btnPreviewEmployeeStockOption = New System.Windows.Forms.Button()
        Me.btnDeleteEmployeeStockOptionScheme = New System.Windows.Forms.Button()
        Me.btnValidateDataEmployeeStockOption = New System.Windows.Forms.Button()
        Me.btnCloseEmployeeStockOptionScheme = New System.Windows.Forms.Button()
        Me.pnlCategoryOfEmpStockPurchaseScheme = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblFinYear = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.sprRelatingToEmployeeStockPurchaseScheme = New FarPoint.Win.Spread.FpSpread()
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSaveEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnPreviewEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnDeleteEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnValidateDataEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.btnCloseEmployeeStockPurchase = New System.Windows.Forms.Button()
        Me.PanelDirectorReport = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblFY = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.SprDirecorReport = New FarPoint.Win.Spread.FpSpread()
        Me.SprDirecorReport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.BtnDetailsSave = New System.Windows.Forms.Button()
        Me.btnPreview = New System.Windows.Forms.Button()
        Me.btnDeleteDirectorSigningBoardReport = New System.Windows.Forms.Button()
        Me.btnValidateDataDirectorSigningBoardReport = New System.Windows.Forms.Button()
        Me.btnLoadFromDirectorDetail = New System.Windows.Forms.Button()
        Me.btnCloseDirectorDetails = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprDisclosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDisclosure_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.SuspendLayout()
        CType(Me.sprContractArrangementTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprContractArrangementTransactions_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.SuspendLayout()
        CType(Me.sprMaterialContractTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprMaterialContractTransactions_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfPrincipalBusinessActivities.SuspendLayout()
        CType(Me.sprPrincipalBusinessActivities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPrincipalBusinessActivities_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.SuspendLayout()
        CType(Me.sprParticularsOfHoldingSubsidiary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprParticularsOfHoldingSubsidiary_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingPattern.SuspendLayout()
        CType(Me.sprShareholdingPattern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprShareholdingPattern_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingOfPromoters.SuspendLayout()
        CType(Me.sprDetailsOfShareholdingOfPromoters, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDetailsOfShareholdingOfPromoters_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfChangeInPromotersShareholding.SuspendLayout()
        CType(Me.sprChangesInPromotersShareHolding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprChangesInPromotersShareHolding_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.SuspendLayout()
        CType(Me.sprTop10ShareHolders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTop10ShareHolders_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.SuspendLayout()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfIndebtednessOfCompany.SuspendLayout()
        CType(Me.sprIndebtednessOfCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprIndebtednessOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.SuspendLayout()
        CType(Me.sprPenaltyPunishment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPenaltyPunishment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.SuspendLayout()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.SuspendLayout()
        CType(Me.sprSecretaryInformation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprSecretaryInformation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfManagerialPersonnelsRemuneration.SuspendLayout()
        CType(Me.sprManegerialPersonnelsRenumeration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprManegerialPersonnelsRenumeration_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKeyManegeralPersonnel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprKeyManegeralPersonnel_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCategoriesOfEmpStockOption.SuspendLayout()
        CType(Me.sprRelatingToEmployeeStockOptionScheme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRelatingToEmployeeStockOptionScheme_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCategoryOfEmpStockPurchaseScheme.SuspendLayout()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelDirectorReport.SuspendLayout()
        CType(Me.SprDirecorReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDirecorReport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDisclosureToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(250, 48)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem, Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(250, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(249, 22)
        Me.ToolStripMenuItem1.Text = "Delete Row"
        '
        'AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem
        '
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Name = "AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem"
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Text = "Auto fill director details from DIN for selected row"
        '
        'AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem
        '
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.Name = "AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem"
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.Size = New System.Drawing.Size(249, 22)
        Me.AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.Text = "Auto fill director details from DIN for all rows"
        '
        'lblDirectorReport
        '
        Me.lblDirectorReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDirectorReport.Location = New System.Drawing.Point(5, 10)
        Me.lblDirectorReport.Name = "lblDirectorReport"
        Me.lblDirectorReport.Size = New System.Drawing.Size(1024, 17)
        Me.lblDirectorReport.TabIndex = 1
        Me.lblDirectorReport.Text = "[400400] Disclosures - Directors Report"
        Me.lblDirectorReport.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(5, 32)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1024, 17)
        Me.lblstatus.TabIndex = 2
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(5, 52)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1024, 17)
        Me.lblFillFrom.TabIndex = 3
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 4
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(77, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 5
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 5)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 6
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(235, 5)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 7
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(5, 612)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(260, 15)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Note : Fields with * are Mandatory"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(807, 612)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(120, 15)
        Me.LinkLabel1.TabIndex = 9
        Me.LinkLabel1.Text = "Verify DIN on MCA site"
        '
        'sprDisclosure
        '
        Me.sprDisclosure.About = "3.0.2004.2005"
        Me.sprDisclosure.AccessibleDescription = "sprDisclosure, Sheet1, Row 0, Column 0, "
        Me.sprDisclosure.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDisclosure.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprDisclosure.EditModeReplace = True
        Me.sprDisclosure.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDisclosure.Location = New System.Drawing.Point(5, 74)
        Me.sprDisclosure.Name = "sprDisclosure"
        Me.sprDisclosure.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDisclosure.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDisclosure_Sheet1})
        Me.sprDisclosure.Size = New System.Drawing.Size(795, 533)
        Me.sprDisclosure.TabIndex = 10
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDisclosure.TextTipAppearance = TipAppearance1
        Me.sprDisclosure.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDisclosure.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDisclosure_Sheet1
        '
        Me.sprDisclosure_Sheet1.Reset()
        Me.sprDisclosure_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDisclosure_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDisclosure_Sheet1.ColumnCount = 2
        Me.sprDisclosure_Sheet1.RowCount = 132
        Me.sprDisclosure_Sheet1.RowHeader.ColumnCount = 0
        Me.sprDisclosure_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(0, 0).Value = "DisclosureInBoardOfDirectorsReportExplanatory"
        Me.sprDisclosure_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprDisclosure_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprDisclosure_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(1, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(1, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(1, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(2, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(2, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(2, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(2, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(3, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(3, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(3, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(4, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(4, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(4, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(5, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(5, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(5, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(6, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(6, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(6, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(7, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(7, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(7, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(8, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(8, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(8, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(9, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(9, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(9, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(10, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(10, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(10, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(10, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(11, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(11, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(11, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(12, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(12, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(12, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(13, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(13, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(13, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(14, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(14, 0).Value = "     DetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis"
        Me.sprDisclosure_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.White
        ButtonCellType1.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(14, 1).CellType = ButtonCellType1
        Me.sprDisclosure_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(15, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(15, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(15, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(15, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(16, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(16, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(16, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(16, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(17, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(17, 0).Value = "     DetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis"
        Me.sprDisclosure_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.White
        ButtonCellType2.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(17, 1).CellType = ButtonCellType2
        Me.sprDisclosure_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(18, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(18, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(18, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(18, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(19, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(19, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(19, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(19, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(19, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(20, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(20, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(20, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(20, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(20, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(21, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(21, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(21, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(21, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(21, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(22, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(22, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(22, 0).Value = "     DetailsOfPrincipalBusinessActivities"
        Me.sprDisclosure_Sheet1.Cells.Get(22, 1).BackColor = System.Drawing.Color.White
        ButtonCellType3.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(22, 1).CellType = ButtonCellType3
        Me.sprDisclosure_Sheet1.Cells.Get(23, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(23, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(23, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(23, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(23, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(23, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(23, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(23, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(24, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(24, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(24, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(24, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(24, 0).Value = "     ParticularsOfHoldingSubsidiaryAndAssociateCompanies"
        Me.sprDisclosure_Sheet1.Cells.Get(24, 1).BackColor = System.Drawing.Color.White
        ButtonCellType4.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(24, 1).CellType = ButtonCellType4
        Me.sprDisclosure_Sheet1.Cells.Get(25, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(25, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(25, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(25, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(25, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(25, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(25, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(26, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(26, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(26, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(26, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(26, 0).Value = "     DetailsOfShareholdingPattern"
        Me.sprDisclosure_Sheet1.Cells.Get(26, 1).BackColor = System.Drawing.Color.White
        ButtonCellType5.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(26, 1).CellType = ButtonCellType5
        Me.sprDisclosure_Sheet1.Cells.Get(27, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(27, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(27, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(27, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(27, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(27, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(27, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(27, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(28, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(28, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(28, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(28, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(28, 0).Value = "     DetailsOfShareholdingOfPromoters"
        Me.sprDisclosure_Sheet1.Cells.Get(28, 1).BackColor = System.Drawing.Color.White
        ButtonCellType6.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(28, 1).CellType = ButtonCellType6
        Me.sprDisclosure_Sheet1.Cells.Get(29, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(29, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(29, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(29, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(29, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(29, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(29, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(29, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(30, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(30, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(30, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(30, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(30, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(30, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(30, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(30, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(31, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(31, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(31, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(31, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(31, 0).Value = "     DetailsOfChangeInPromotersShareholding"
        Me.sprDisclosure_Sheet1.Cells.Get(31, 1).BackColor = System.Drawing.Color.White
        ButtonCellType7.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(31, 1).CellType = ButtonCellType7
        Me.sprDisclosure_Sheet1.Cells.Get(32, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(32, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(32, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(32, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(32, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(32, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(32, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(32, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(33, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(33, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(33, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(33, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(33, 0).Value = "     DetailsOfShareholdingPatternOfTop10Shareholders"
        Me.sprDisclosure_Sheet1.Cells.Get(33, 1).BackColor = System.Drawing.Color.White
        ButtonCellType8.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(33, 1).CellType = ButtonCellType8
        Me.sprDisclosure_Sheet1.Cells.Get(34, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(34, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(34, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(34, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(34, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(34, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(34, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(34, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(35, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(35, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(35, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(35, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(35, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(35, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(35, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(35, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(36, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(36, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(36, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(36, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(36, 0).Value = "     DetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.sprDisclosure_Sheet1.Cells.Get(36, 1).BackColor = System.Drawing.Color.White
        ButtonCellType9.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(36, 1).CellType = ButtonCellType9
        Me.sprDisclosure_Sheet1.Cells.Get(37, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(37, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(37, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(37, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(37, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(37, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(37, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(37, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(38, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(38, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(38, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(38, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(38, 0).Value = "     DetailsOfIndebtednessOfCompany"
        Me.sprDisclosure_Sheet1.Cells.Get(38, 1).BackColor = System.Drawing.Color.White
        ButtonCellType10.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(38, 1).CellType = ButtonCellType10
        Me.sprDisclosure_Sheet1.Cells.Get(39, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(39, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(39, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(39, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(39, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(39, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(39, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(39, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(40, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(40, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(40, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(40, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(40, 0).Value = "     DetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.sprDisclosure_Sheet1.Cells.Get(40, 1).BackColor = System.Drawing.Color.White
        ButtonCellType11.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(40, 1).CellType = ButtonCellType11
        Me.sprDisclosure_Sheet1.Cells.Get(41, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(41, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(41, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(41, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(41, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(41, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(41, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(41, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(42, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(42, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(42, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(42, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(42, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(42, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(42, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(42, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(43, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(43, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(43, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(43, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(43, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(43, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(43, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(43, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(44, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(44, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(44, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(44, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(44, 0).Value = "     DetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.sprDisclosure_Sheet1.Cells.Get(44, 1).BackColor = System.Drawing.Color.White
        ButtonCellType12.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(44, 1).CellType = ButtonCellType12
        Me.sprDisclosure_Sheet1.Cells.Get(45, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(45, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(45, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(45, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(45, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(45, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(45, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(45, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(46, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(46, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(46, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(46, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(46, 0).Value = "     DetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.sprDisclosure_Sheet1.Cells.Get(46, 1).BackColor = System.Drawing.Color.White
        ButtonCellType13.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(46, 1).CellType = ButtonCellType13
        Me.sprDisclosure_Sheet1.Cells.Get(47, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(47, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(47, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(47, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(47, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(47, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(47, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(47, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(48, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(48, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(48, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(48, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(48, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(48, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(48, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(48, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(49, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(49, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(49, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(49, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(49, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(49, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(49, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(49, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(50, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(50, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(50, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(50, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(50, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(50, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(50, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(50, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(51, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(51, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(51, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(51, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(51, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(51, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(51, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(51, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(52, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(52, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(52, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(52, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(52, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(52, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(52, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(52, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(53, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(53, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(53, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(53, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(53, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(53, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(53, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(53, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(54, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(54, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(54, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(54, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(54, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(54, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(54, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(54, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(55, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(55, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(55, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(55, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(55, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(55, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(55, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(55, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(56, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(56, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(56, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(56, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(56, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(56, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(56, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(56, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(57, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(57, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(57, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(57, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(57, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(57, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(57, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(57, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(58, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(58, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(58, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(58, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(58, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(58, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(58, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(58, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(59, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(59, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(59, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(59, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(59, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(59, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(59, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(59, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(60, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(60, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(60, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(60, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(60, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(60, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(60, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(60, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(61, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(61, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(61, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(61, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(61, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(61, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(61, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(61, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(62, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(62, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(62, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(62, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(62, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(62, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(62, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(62, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(63, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(63, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(63, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(63, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(63, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(63, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(63, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(63, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(64, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(64, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(64, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(64, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(64, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(64, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(64, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(64, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(65, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(65, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(65, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(65, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(65, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(65, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(65, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(65, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(66, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(66, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(66, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(66, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(66, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(66, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(66, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(66, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(67, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(67, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(67, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(67, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(67, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(67, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(67, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(67, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(68, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(68, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(68, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(68, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(68, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(68, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(68, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(68, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(69, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(69, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(69, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(69, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(69, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(69, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(69, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(69, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(70, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(70, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(70, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(70, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(70, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(70, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(70, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(70, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(71, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(71, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(71, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(71, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(71, 0).Value = "     DetailsOfManagerialPersonnelsRemuneration"
        Me.sprDisclosure_Sheet1.Cells.Get(71, 1).BackColor = System.Drawing.Color.White
        ButtonCellType14.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(71, 1).CellType = ButtonCellType14
        Me.sprDisclosure_Sheet1.Cells.Get(72, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(72, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(72, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(72, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(72, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(72, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(72, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(72, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(73, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(73, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(73, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(73, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(73, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(73, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(73, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(73, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(74, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(74, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(74, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(74, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(74, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(74, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(74, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(74, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(75, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(75, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(75, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(75, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(75, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(75, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(75, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(75, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(76, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(76, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(76, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(76, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(76, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(76, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(76, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(76, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(77, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(77, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(77, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(77, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(77, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(77, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(77, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(77, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(78, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(78, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(78, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(78, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(78, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(78, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(78, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(78, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(79, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(79, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(79, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(79, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(79, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(79, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(79, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(79, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(80, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(80, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(80, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(80, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(80, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(80, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(80, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(80, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(81, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(81, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(81, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(81, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(81, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(81, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(81, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(81, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(82, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(82, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(82, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(82, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(82, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(82, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(82, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(82, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(83, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(83, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(83, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(83, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(83, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(83, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(83, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(83, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(84, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(84, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(84, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(84, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(84, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(84, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(84, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(84, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(85, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(85, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(85, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(85, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(85, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(85, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(85, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(85, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(86, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(86, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(86, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(86, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(86, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(86, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(86, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(86, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(87, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(87, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(87, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(87, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(87, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(87, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(87, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(87, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(88, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(88, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(88, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(88, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(88, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(88, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(88, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(88, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(89, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(89, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(89, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(89, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(89, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(89, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(89, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(89, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(90, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(90, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(90, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(90, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(90, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(90, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(90, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(90, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(91, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(91, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(91, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(91, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(91, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(91, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(91, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(91, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(92, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(92, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(92, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(92, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(92, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(92, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(92, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(92, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(93, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(93, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(93, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(93, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(93, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(93, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(93, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(93, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(94, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(94, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(94, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(94, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(94, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(94, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(94, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(94, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(95, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(95, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(95, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(95, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(95, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(95, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(95, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(95, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(96, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(96, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(96, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(96, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(96, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(96, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(96, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(96, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(97, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(97, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(97, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(97, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(97, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(97, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(97, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(97, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(98, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(98, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(98, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(98, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(98, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(98, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(98, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(98, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(99, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(99, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(99, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(99, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(99, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(99, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(99, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(99, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(100, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(100, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(100, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(100, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(100, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(100, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(100, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(100, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(101, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(101, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(101, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(101, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(101, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(101, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(101, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(101, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(102, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(102, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(102, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(102, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(102, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(102, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(102, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(102, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(103, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(103, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(103, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(103, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(103, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(103, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(103, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(103, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(104, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(104, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(104, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(104, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(104, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(104, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(104, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(104, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(105, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(105, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(105, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(105, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(105, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(105, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(105, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(105, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(106, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(106, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(106, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(106, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(106, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(106, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(106, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(106, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(107, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(107, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(107, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(107, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(107, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(107, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(107, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(107, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(108, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(108, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(108, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(108, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(108, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(108, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(108, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(108, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(109, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(109, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(109, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(109, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(109, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(109, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(109, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(109, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(110, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(110, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(110, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(110, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(110, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(110, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(110, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(110, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(111, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(111, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(111, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(111, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(111, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(111, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(111, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(111, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(112, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(112, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(112, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(112, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(112, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(112, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(112, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(112, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(113, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(113, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(113, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(113, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(113, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(113, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(113, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(113, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(114, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(114, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(114, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(114, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(114, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(114, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(114, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(114, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(115, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(115, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(115, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(115, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(115, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(115, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(115, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(115, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(116, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(116, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(116, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(116, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(116, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(116, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(116, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(116, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(117, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(117, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(117, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(117, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(117, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(117, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(117, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(117, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(118, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(118, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(118, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(118, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(118, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(118, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(118, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(118, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(119, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(119, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(119, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(119, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(119, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(119, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(119, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(119, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(120, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(120, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(120, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(120, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(120, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(120, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(120, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(120, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(121, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(121, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(121, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(121, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(121, 0).Value = "     DisclosuresRelatingToEmployeeStockOptionScheme"
        Me.sprDisclosure_Sheet1.Cells.Get(121, 1).BackColor = System.Drawing.Color.White
        ButtonCellType15.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(121, 1).CellType = ButtonCellType15
        Me.sprDisclosure_Sheet1.Cells.Get(122, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(122, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(122, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(122, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(122, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(122, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(122, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(122, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(123, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(123, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(123, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(123, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(123, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(123, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(123, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(123, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(124, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(124, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(124, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(124, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(124, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(124, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(124, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(124, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(125, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(125, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(125, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(125, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(125, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(125, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(125, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(125, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(126, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(126, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(126, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(126, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(126, 0).Value = "     DisclosuresRelatingToEmployeeStockPurchaseScheme"
        Me.sprDisclosure_Sheet1.Cells.Get(126, 1).BackColor = System.Drawing.Color.White
        ButtonCellType16.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(126, 1).CellType = ButtonCellType16
        Me.sprDisclosure_Sheet1.Cells.Get(127, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(127, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(127, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(127, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(127, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(127, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(127, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(127, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(128, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(128, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(128, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(128, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(128, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(128, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(128, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(128, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(129, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(129, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(129, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(129, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(129, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(129, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(129, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(129, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(130, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(130, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(130, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(130, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(130, 0).Value = ""
        Me.sprDisclosure_Sheet1.Cells.Get(130, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(130, 1).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(130, 1).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(131, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDisclosure_Sheet1.Cells.Get(131, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDisclosure_Sheet1.Cells.Get(131, 0).Locked = True
        Me.sprDisclosure_Sheet1.Cells.Get(131, 0).TabStop = False
        Me.sprDisclosure_Sheet1.Cells.Get(131, 0).Value = "     DetailsOfDirectorsSigningBoardReport"
        Me.sprDisclosure_Sheet1.Cells.Get(131, 1).BackColor = System.Drawing.Color.White
        ButtonCellType17.Text = "Details"
        Me.sprDisclosure_Sheet1.Cells.Get(131, 1).CellType = ButtonCellType17
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprDisclosure_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprDisclosure_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDisclosure_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDisclosure_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprDisclosure_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprDisclosure_Sheet1.Columns.Get(0).Locked = True
        Me.sprDisclosure_Sheet1.Columns.Get(0).Width = 600.0!
        Me.sprDisclosure_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprDisclosure_Sheet1.Columns.Get(1).Width = 180.0!
        Me.sprDisclosure_Sheet1.FrozenColumnCount = 1
        Me.sprDisclosure_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprDisclosure_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDisclosure_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDisclosure_Sheet1.Rows.Get(0).Height = 40.0!
        Me.sprDisclosure_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(10).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(11).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(12).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(13).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(14).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(15).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(16).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(18).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(19).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(20).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(21).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(22).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(23).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(24).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(25).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(26).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(27).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(28).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(29).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(30).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(31).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(32).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(33).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(34).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(35).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(36).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(37).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(38).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(39).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(40).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(41).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(42).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(43).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(44).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(45).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(46).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(47).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(48).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(49).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(50).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(51).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(52).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(53).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(54).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(55).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(56).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(57).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(58).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(59).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(60).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(61).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(62).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(63).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(64).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(65).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(66).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(67).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(68).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(69).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(70).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(71).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(72).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(73).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(74).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(75).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(76).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(77).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(78).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(79).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(80).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(81).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(82).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(83).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(84).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(85).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(86).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(87).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(88).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(89).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(90).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(91).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(92).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(93).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(94).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(95).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(96).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(97).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(98).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(99).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(100).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(101).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(102).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(103).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(104).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(105).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(106).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(107).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(108).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(109).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(110).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(111).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(112).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(113).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(114).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(115).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(116).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(117).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(118).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(119).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(120).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(121).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(122).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(123).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(124).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(125).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(126).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(127).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(128).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(129).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(130).Height = 25.0!
        Me.sprDisclosure_Sheet1.Rows.Get(131).Height = 25.0!
        Me.sprDisclosure_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDisclosure_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDisclosure_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprDisclosure_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDisclosure.SetViewportLeftColumn(0, 0, 1)
        Me.sprDisclosure.SetActiveViewport(0, 0, -1)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(807, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 101)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(8, 17)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(187, 71)
        Me.txtRule.TabIndex = 12
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(807, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 101)
        Me.GroupBox4.TabIndex = 13
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference as per Taxanomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(8, 17)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(187, 71)
        Me.txtDefination.TabIndex = 14
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(807, 285)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(204, 195)
        Me.grpText.TabIndex = 15
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        Me.grpText.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(59, 167)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(87, 23)
        Me.btnRefresh.TabIndex = 16
        Me.btnRefresh.Text = "Save &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(8, 17)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(187, 145)
        Me.txtNotetext.TabIndex = 17
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.rtxtDisclosure)
        Me.GroupBox1.Controls.Add(Me.btnViewDisclosure)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox1.Location = New System.Drawing.Point(807, 500)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(205, 100)
        Me.GroupBox1.TabIndex = 18
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Disclosure"
        Me.GroupBox1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Board report text"
        '
        'rtxtDisclosure
        '
        Me.rtxtDisclosure.Location = New System.Drawing.Point(8, 33)
        Me.rtxtDisclosure.Name = "rtxtDisclosure"
        Me.rtxtDisclosure.Size = New System.Drawing.Size(187, 30)
        Me.rtxtDisclosure.TabIndex = 20
        '
        'btnViewDisclosure
        '
        Me.btnViewDisclosure.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewDisclosure.Location = New System.Drawing.Point(8, 68)
        Me.btnViewDisclosure.Name = "btnViewDisclosure"
        Me.btnViewDisclosure.Size = New System.Drawing.Size(110, 23)
        Me.btnViewDisclosure.TabIndex = 21
        Me.btnViewDisclosure.Text = "View &Disclosure"
        Me.btnViewDisclosure.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.WebBrowser1)
        Me.GroupBox2.Location = New System.Drawing.Point(600, 400)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(400, 200)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "DIN details"
        Me.GroupBox2.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(6, 19)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(388, 175)
        Me.WebBrowser1.TabIndex = 23
        '
        'grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis
        '
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.sprContractArrangementTransactions)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnSaveContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnPreviewContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnDeleteContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Controls.Add(Me.btnCloseContract)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Name = "grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis"
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.TabIndex = 24
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.TabStop = False
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Text = "Details of contracts/arrangements/transactions not at arm's length basis"
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.Visible = False
        '
        'sprContractArrangementTransactions
        '
        Me.sprContractArrangementTransactions.About = "3.0.2004.2005"
        Me.sprContractArrangementTransactions.AccessibleDescription = "sprContractArrangementTransactions, Sheet1, Row 0, Column 0, "
        Me.sprContractArrangementTransactions.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprContractArrangementTransactions.EditModeReplace = True
        Me.sprContractArrangementTransactions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprContractArrangementTransactions.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprContractArrangementTransactions.Location = New System.Drawing.Point(10, 49)
        Me.sprContractArrangementTransactions.Name = "sprContractArrangementTransactions"
        Me.sprContractArrangementTransactions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprContractArrangementTransactions.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprContractArrangementTransactions_Sheet1})
        Me.sprContractArrangementTransactions.Size = New System.Drawing.Size(980, 340)
        Me.sprContractArrangementTransactions.TabIndex = 25
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprContractArrangementTransactions.TextTipAppearance = TipAppearance2
        Me.sprContractArrangementTransactions.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprContractArrangementTransactions.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprContractArrangementTransactions_Sheet1
        '
        Me.sprContractArrangementTransactions_Sheet1.Reset()
        Me.sprContractArrangementTransactions_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprContractArrangementTransactions_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprContractArrangementTransactions_Sheet1.ColumnCount = 0
        Me.sprContractArrangementTransactions_Sheet1.RowCount = 10
        Me.sprContractArrangementTransactions_Sheet1.RowHeader.ColumnCount = 0
        Me.sprContractArrangementTransactions_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprContractArrangementTransactions_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprContractArrangementTransactions_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprContractArrangementTransactions_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprContractArrangementTransactions_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprContractArrangementTransactions_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprContractArrangementTransactions_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprContractArrangementTransactions_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprContractArrangementTransactions_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprContractArrangementTransactions_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprContractArrangementTransactions.SetViewportLeftColumn(0, 0, 0)
        Me.sprContractArrangementTransactions.SetActiveViewport(0, 0, -1)
        '
        'btnSaveContract
        '
        Me.btnSaveContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveContract.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveContract.Name = "btnSaveContract"
        Me.btnSaveContract.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveContract.TabIndex = 26
        Me.btnSaveContract.Text = "&Save"
        Me.btnSaveContract.UseVisualStyleBackColor = True
        '
        'btnPreviewContract
        '
        Me.btnPreviewContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewContract.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewContract.Name = "btnPreviewContract"
        Me.btnPreviewContract.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewContract.TabIndex = 27
        Me.btnPreviewContract.Text = "&Preview / Print"
        Me.btnPreviewContract.UseVisualStyleBackColor = True
        '
        'btnDeleteContract
        '
        Me.btnDeleteContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteContract.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteContract.Name = "btnDeleteContract"
        Me.btnDeleteContract.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteContract.TabIndex = 28
        Me.btnDeleteContract.Text = "&Delete"
        Me.btnDeleteContract.UseVisualStyleBackColor = True
        '
        'btnCloseContract
        '
        Me.btnCloseContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseContract.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseContract.Name = "btnCloseContract"
        Me.btnCloseContract.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseContract.TabIndex = 29
        Me.btnCloseContract.Text = "&Close"
        Me.btnCloseContract.UseVisualStyleBackColor = True
        '
        'grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis
        '
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.sprMaterialContractTransactions)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnSaveMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnPreviewMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnDeleteMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Controls.Add(Me.btnCloseMaterialContract)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Name = "grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis"
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.TabIndex = 30
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.TabStop = False
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Text = "Details of material contracts/arrangements/transactions at arm's length basis"
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.Visible = False
        '
        'sprMaterialContractTransactions
        '
        Me.sprMaterialContractTransactions.About = "3.0.2004.2005"
        Me.sprMaterialContractTransactions.AccessibleDescription = "sprMaterialContractTransactions, Sheet1, Row 0, Column 0, "
        Me.sprMaterialContractTransactions.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMaterialContractTransactions.EditModeReplace = True
        Me.sprMaterialContractTransactions.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprMaterialContractTransactions.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprMaterialContractTransactions.Location = New System.Drawing.Point(10, 49)
        Me.sprMaterialContractTransactions.Name = "sprMaterialContractTransactions"
        Me.sprMaterialContractTransactions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprMaterialContractTransactions.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprMaterialContractTransactions_Sheet1})
        Me.sprMaterialContractTransactions.Size = New System.Drawing.Size(980, 340)
        Me.sprMaterialContractTransactions.TabIndex = 31
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprMaterialContractTransactions.TextTipAppearance = TipAppearance3
        Me.sprMaterialContractTransactions.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprMaterialContractTransactions.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprMaterialContractTransactions_Sheet1
        '
        Me.sprMaterialContractTransactions_Sheet1.Reset()
        Me.sprMaterialContractTransactions_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprMaterialContractTransactions_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprMaterialContractTransactions_Sheet1.ColumnCount = 0
        Me.sprMaterialContractTransactions_Sheet1.RowCount = 10
        Me.sprMaterialContractTransactions_Sheet1.RowHeader.ColumnCount = 0
        Me.sprMaterialContractTransactions_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMaterialContractTransactions_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprMaterialContractTransactions_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprMaterialContractTransactions_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprMaterialContractTransactions_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMaterialContractTransactions_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprMaterialContractTransactions_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprMaterialContractTransactions_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprMaterialContractTransactions_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprMaterialContractTransactions_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprMaterialContractTransactions.SetViewportLeftColumn(0, 0, 0)
        Me.sprMaterialContractTransactions.SetActiveViewport(0, 0, -1)
        '
        'btnSaveMaterialContract
        '
        Me.btnSaveMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveMaterialContract.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveMaterialContract.Name = "btnSaveMaterialContract"
        Me.btnSaveMaterialContract.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveMaterialContract.TabIndex = 32
        Me.btnSaveMaterialContract.Text = "&Save"
        Me.btnSaveMaterialContract.UseVisualStyleBackColor = True
        '
        'btnPreviewMaterialContract
        '
        Me.btnPreviewMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewMaterialContract.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewMaterialContract.Name = "btnPreviewMaterialContract"
        Me.btnPreviewMaterialContract.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewMaterialContract.TabIndex = 33
        Me.btnPreviewMaterialContract.Text = "&Preview / Print"
        Me.btnPreviewMaterialContract.UseVisualStyleBackColor = True
        '
        'btnDeleteMaterialContract
        '
        Me.btnDeleteMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteMaterialContract.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteMaterialContract.Name = "btnDeleteMaterialContract"
        Me.btnDeleteMaterialContract.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteMaterialContract.TabIndex = 34
        Me.btnDeleteMaterialContract.Text = "&Delete"
        Me.btnDeleteMaterialContract.UseVisualStyleBackColor = True
        '
        'btnCloseMaterialContract
        '
        Me.btnCloseMaterialContract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseMaterialContract.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseMaterialContract.Name = "btnCloseMaterialContract"
        Me.btnCloseMaterialContract.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseMaterialContract.TabIndex = 35
        Me.btnCloseMaterialContract.Text = "&Close"
        Me.btnCloseMaterialContract.UseVisualStyleBackColor = True
        '
        'grpDetailsOfPrincipalBusinessActivities
        '
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.sprPrincipalBusinessActivities)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnSaveBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnPreviewBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnDeleteBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Controls.Add(Me.btnCloseBusinessActivity)
        Me.grpDetailsOfPrincipalBusinessActivities.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfPrincipalBusinessActivities.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfPrincipalBusinessActivities.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfPrincipalBusinessActivities.Name = "grpDetailsOfPrincipalBusinessActivities"
        Me.grpDetailsOfPrincipalBusinessActivities.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfPrincipalBusinessActivities.TabIndex = 36
        Me.grpDetailsOfPrincipalBusinessActivities.TabStop = False
        Me.grpDetailsOfPrincipalBusinessActivities.Text = "Details of principal business activities"
        Me.grpDetailsOfPrincipalBusinessActivities.Visible = False
        '
        'sprPrincipalBusinessActivities
        '
        Me.sprPrincipalBusinessActivities.About = "3.0.2004.2005"
        Me.sprPrincipalBusinessActivities.AccessibleDescription = "sprPrincipalBusinessActivities, Sheet1, Row 0, Column 0, "
        Me.sprPrincipalBusinessActivities.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPrincipalBusinessActivities.EditModeReplace = True
        Me.sprPrincipalBusinessActivities.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPrincipalBusinessActivities.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPrincipalBusinessActivities.Location = New System.Drawing.Point(10, 49)
        Me.sprPrincipalBusinessActivities.Name = "sprPrincipalBusinessActivities"
        Me.sprPrincipalBusinessActivities.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPrincipalBusinessActivities.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrincipalBusinessActivities_Sheet1})
        Me.sprPrincipalBusinessActivities.Size = New System.Drawing.Size(980, 340)
        Me.sprPrincipalBusinessActivities.TabIndex = 37
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPrincipalBusinessActivities.TextTipAppearance = TipAppearance4
        Me.sprPrincipalBusinessActivities.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPrincipalBusinessActivities.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPrincipalBusinessActivities_Sheet1
        '
        Me.sprPrincipalBusinessActivities_Sheet1.Reset()
        Me.sprPrincipalBusinessActivities_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPrincipalBusinessActivities_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPrincipalBusinessActivities_Sheet1.ColumnCount = 0
        Me.sprPrincipalBusinessActivities_Sheet1.RowCount = 10
        Me.sprPrincipalBusinessActivities_Sheet1.RowHeader.ColumnCount = 0
        Me.sprPrincipalBusinessActivities_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPrincipalBusinessActivities_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPrincipalBusinessActivities_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprPrincipalBusinessActivities_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprPrincipalBusinessActivities_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPrincipalBusinessActivities_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPrincipalBusinessActivities_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPrincipalBusinessActivities_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPrincipalBusinessActivities_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprPrincipalBusinessActivities_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPrincipalBusinessActivities.SetViewportLeftColumn(0, 0, 0)
        Me.sprPrincipalBusinessActivities.SetActiveViewport(0, 0, -1)
        '
        'btnSaveBusinessActivity
        '
        Me.btnSaveBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveBusinessActivity.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveBusinessActivity.Name = "btnSaveBusinessActivity"
        Me.btnSaveBusinessActivity.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveBusinessActivity.TabIndex = 38
        Me.btnSaveBusinessActivity.Text = "&Save"
        Me.btnSaveBusinessActivity.UseVisualStyleBackColor = True
        '
        'btnPreviewBusinessActivity
        '
        Me.btnPreviewBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewBusinessActivity.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewBusinessActivity.Name = "btnPreviewBusinessActivity"
        Me.btnPreviewBusinessActivity.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewBusinessActivity.TabIndex = 39
        Me.btnPreviewBusinessActivity.Text = "&Preview / Print"
        Me.btnPreviewBusinessActivity.UseVisualStyleBackColor = True
        '
        'btnDeleteBusinessActivity
        '
        Me.btnDeleteBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteBusinessActivity.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteBusinessActivity.Name = "btnDeleteBusinessActivity"
        Me.btnDeleteBusinessActivity.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteBusinessActivity.TabIndex = 40
        Me.btnDeleteBusinessActivity.Text = "&Delete"
        Me.btnDeleteBusinessActivity.UseVisualStyleBackColor = True
        '
        'btnCloseBusinessActivity
        '
        Me.btnCloseBusinessActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseBusinessActivity.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseBusinessActivity.Name = "btnCloseBusinessActivity"
        Me.btnCloseBusinessActivity.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseBusinessActivity.TabIndex = 41
        Me.btnCloseBusinessActivity.Text = "&Close"
        Me.btnCloseBusinessActivity.UseVisualStyleBackColor = True
        '
        'grpParticularsOfHoldingSubsidiaryAndAssociateCompanies
        '
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.sprParticularsOfHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnSaveHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnPreviewHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnDeleteHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Controls.Add(Me.btnCloseHoldingSubsidiary)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.ForeColor = System.Drawing.Color.Maroon
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Location = New System.Drawing.Point(3, 73)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Name = "grpParticularsOfHoldingSubsidiaryAndAssociateCompanies"
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Size = New System.Drawing.Size(1000, 444)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.TabIndex = 42
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.TabStop = False
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Text = "Particulars of holding, subsidiary and associate companies"
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.Visible = False
        '
        'sprParticularsOfHoldingSubsidiary
        '
        Me.sprParticularsOfHoldingSubsidiary.About = "3.0.2004.2005"
        Me.sprParticularsOfHoldingSubsidiary.AccessibleDescription = "sprParticularsOfHoldingSubsidiary, Sheet1, Row 0, Column 0, "
        Me.sprParticularsOfHoldingSubsidiary.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprParticularsOfHoldingSubsidiary.EditModeReplace = True
        Me.sprParticularsOfHoldingSubsidiary.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprParticularsOfHoldingSubsidiary.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprParticularsOfHoldingSubsidiary.Location = New System.Drawing.Point(10, 49)
        Me.sprParticularsOfHoldingSubsidiary.Name = "sprParticularsOfHoldingSubsidiary"
        Me.sprParticularsOfHoldingSubsidiary.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprParticularsOfHoldingSubsidiary.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprParticularsOfHoldingSubsidiary_Sheet1})
        Me.sprParticularsOfHoldingSubsidiary.Size = New System.Drawing.Size(980, 340)
        Me.sprParticularsOfHoldingSubsidiary.TabIndex = 43
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprParticularsOfHoldingSubsidiary.TextTipAppearance = TipAppearance5
        Me.sprParticularsOfHoldingSubsidiary.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprParticularsOfHoldingSubsidiary.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprParticularsOfHoldingSubsidiary_Sheet1
        '
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.Reset()
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.ColumnCount = 0
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.RowCount = 10
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.RowHeader.ColumnCount = 0
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprParticularsOfHoldingSubsidiary_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprParticularsOfHoldingSubsidiary.SetViewportLeftColumn(0, 0, 0)
        Me.sprParticularsOfHoldingSubsidiary.SetActiveViewport(0, 0, -1)
        '
        'btnSaveHoldingSubsidiary
        '
        Me.btnSaveHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveHoldingSubsidiary.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveHoldingSubsidiary.Name = "btnSaveHoldingSubsidiary"
        Me.btnSaveHoldingSubsidiary.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveHoldingSubsidiary.TabIndex = 44
        Me.btnSaveHoldingSubsidiary.Text = "&Save"
        Me.btnSaveHoldingSubsidiary.UseVisualStyleBackColor = True
        '
        'btnPreviewHoldingSubsidiary
        '
        Me.btnPreviewHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewHoldingSubsidiary.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewHoldingSubsidiary.Name = "btnPreviewHoldingSubsidiary"
        Me.btnPreviewHoldingSubsidiary.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewHoldingSubsidiary.TabIndex = 45
        Me.btnPreviewHoldingSubsidiary.Text = "&Preview / Print"
        Me.btnPreviewHoldingSubsidiary.UseVisualStyleBackColor = True
        '
        'btnDeleteHoldingSubsidiary
        '
        Me.btnDeleteHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteHoldingSubsidiary.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteHoldingSubsidiary.Name = "btnDeleteHoldingSubsidiary"
        Me.btnDeleteHoldingSubsidiary.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteHoldingSubsidiary.TabIndex = 46
        Me.btnDeleteHoldingSubsidiary.Text = "&Delete"
        Me.btnDeleteHoldingSubsidiary.UseVisualStyleBackColor = True
        '
        'btnCloseHoldingSubsidiary
        '
        Me.btnCloseHoldingSubsidiary.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseHoldingSubsidiary.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseHoldingSubsidiary.Name = "btnCloseHoldingSubsidiary"
        Me.btnCloseHoldingSubsidiary.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseHoldingSubsidiary.TabIndex = 47
        Me.btnCloseHoldingSubsidiary.Text = "&Close"
        Me.btnCloseHoldingSubsidiary.UseVisualStyleBackColor = True
        '
        'grpDetailsOfShareholdingPattern
        '
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.sprShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnSaveShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnPreviewShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnDeleteShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Controls.Add(Me.btnCloseShareholdingPattern)
        Me.grpDetailsOfShareholdingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfShareholdingPattern.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfShareholdingPattern.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfShareholdingPattern.Name = "grpDetailsOfShareholdingPattern"
        Me.grpDetailsOfShareholdingPattern.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfShareholdingPattern.TabIndex = 48
        Me.grpDetailsOfShareholdingPattern.TabStop = False
        Me.grpDetailsOfShareholdingPattern.Text = "Details of shareholding pattern"
        Me.grpDetailsOfShareholdingPattern.Visible = False
        '
        'sprShareholdingPattern
        '
        Me.sprShareholdingPattern.About = "3.0.2004.2005"
        Me.sprShareholdingPattern.AccessibleDescription = "sprShareholdingPattern, Sheet1, Row 0, Column 0, "
        Me.sprShareholdingPattern.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareholdingPattern.EditModeReplace = True
        Me.sprShareholdingPattern.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprShareholdingPattern.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprShareholdingPattern.Location = New System.Drawing.Point(10, 49)
        Me.sprShareholdingPattern.Name = "sprShareholdingPattern"
        Me.sprShareholdingPattern.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprShareholdingPattern.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprShareholdingPattern_Sheet1})
        Me.sprShareholdingPattern.Size = New System.Drawing.Size(980, 340)
        Me.sprShareholdingPattern.TabIndex = 49
        TipAppearance6.BackColor = System.Drawing.SystemColors.Info
        TipAppearance6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance6.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprShareholdingPattern.TextTipAppearance = TipAppearance6
        Me.sprShareholdingPattern.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprShareholdingPattern.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprShareholdingPattern_Sheet1
        '
        Me.sprShareholdingPattern_Sheet1.Reset()
        Me.sprShareholdingPattern_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprShareholdingPattern_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprShareholdingPattern_Sheet1.ColumnCount = 0
        Me.sprShareholdingPattern_Sheet1.RowCount = 10
        Me.sprShareholdingPattern_Sheet1.RowHeader.ColumnCount = 0
        Me.sprShareholdingPattern_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareholdingPattern_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprShareholdingPattern_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprShareholdingPattern_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprShareholdingPattern_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareholdingPattern_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprShareholdingPattern_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprShareholdingPattern_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprShareholdingPattern_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprShareholdingPattern_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprShareholdingPattern.SetViewportLeftColumn(0, 0, 0)
        Me.sprShareholdingPattern.SetActiveViewport(0, 0, -1)
        '
        'btnSaveShareholdingPattern
        '
        Me.btnSaveShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveShareholdingPattern.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveShareholdingPattern.Name = "btnSaveShareholdingPattern"
        Me.btnSaveShareholdingPattern.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveShareholdingPattern.TabIndex = 50
        Me.btnSaveShareholdingPattern.Text = "&Save"
        Me.btnSaveShareholdingPattern.UseVisualStyleBackColor = True
        '
        'btnPreviewShareholdingPattern
        '
        Me.btnPreviewShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewShareholdingPattern.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewShareholdingPattern.Name = "btnPreviewShareholdingPattern"
        Me.btnPreviewShareholdingPattern.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewShareholdingPattern.TabIndex = 51
        Me.btnPreviewShareholdingPattern.Text = "&Preview / Print"
        Me.btnPreviewShareholdingPattern.UseVisualStyleBackColor = True
        '
        'btnDeleteShareholdingPattern
        '
        Me.btnDeleteShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteShareholdingPattern.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteShareholdingPattern.Name = "btnDeleteShareholdingPattern"
        Me.btnDeleteShareholdingPattern.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteShareholdingPattern.TabIndex = 52
        Me.btnDeleteShareholdingPattern.Text = "&Delete"
        Me.btnDeleteShareholdingPattern.UseVisualStyleBackColor = True
        '
        'btnCloseShareholdingPattern
        '
        Me.btnCloseShareholdingPattern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseShareholdingPattern.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseShareholdingPattern.Name = "btnCloseShareholdingPattern"
        Me.btnCloseShareholdingPattern.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseShareholdingPattern.TabIndex = 53
        Me.btnCloseShareholdingPattern.Text = "&Close"
        Me.btnCloseShareholdingPattern.UseVisualStyleBackColor = True
        '
        'grpDetailsOfShareholdingOfPromoters
        '
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.sprDetailsOfShareholdingOfPromoters)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnSaveShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnPreviewShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnDeleteShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Controls.Add(Me.btnCloseShareholdingPrometer)
        Me.grpDetailsOfShareholdingOfPromoters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfShareholdingOfPromoters.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfShareholdingOfPromoters.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfShareholdingOfPromoters.Name = "grpDetailsOfShareholdingOfPromoters"
        Me.grpDetailsOfShareholdingOfPromoters.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfShareholdingOfPromoters.TabIndex = 54
        Me.grpDetailsOfShareholdingOfPromoters.TabStop = False
        Me.grpDetailsOfShareholdingOfPromoters.Text = "Details of shareholding of promoters"
        Me.grpDetailsOfShareholdingOfPromoters.Visible = False
        '
        'sprDetailsOfShareholdingOfPromoters
        '
        Me.sprDetailsOfShareholdingOfPromoters.About = "3.0.2004.2005"
        Me.sprDetailsOfShareholdingOfPromoters.AccessibleDescription = "sprDetailsOfShareholdingOfPromoters, Sheet1, Row 0, Column 0, "
        Me.sprDetailsOfShareholdingOfPromoters.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingOfPromoters.EditModeReplace = True
        Me.sprDetailsOfShareholdingOfPromoters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfShareholdingOfPromoters.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetailsOfShareholdingOfPromoters.Location = New System.Drawing.Point(10, 49)
        Me.sprDetailsOfShareholdingOfPromoters.Name = "sprDetailsOfShareholdingOfPromoters"
        Me.sprDetailsOfShareholdingOfPromoters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsOfShareholdingOfPromoters.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsOfShareholdingOfPromoters_Sheet1})
        Me.sprDetailsOfShareholdingOfPromoters.Size = New System.Drawing.Size(980, 340)
        Me.sprDetailsOfShareholdingOfPromoters.TabIndex = 55
        TipAppearance7.BackColor = System.Drawing.SystemColors.Info
        TipAppearance7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance7.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsOfShareholdingOfPromoters.TextTipAppearance = TipAppearance7
        Me.sprDetailsOfShareholdingOfPromoters.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetailsOfShareholdingOfPromoters.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDetailsOfShareholdingOfPromoters_Sheet1
        '
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.Reset()
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.ColumnCount = 0
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.RowCount = 10
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.RowHeader.ColumnCount = 0
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprDetailsOfShareholdingOfPromoters_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDetailsOfShareholdingOfPromoters.SetViewportLeftColumn(0, 0, 0)
        Me.sprDetailsOfShareholdingOfPromoters.SetActiveViewport(0, 0, -1)
        '
        'btnSaveShareholdingPrometer
        '
        Me.btnSaveShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveShareholdingPrometer.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveShareholdingPrometer.Name = "btnSaveShareholdingPrometer"
        Me.btnSaveShareholdingPrometer.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveShareholdingPrometer.TabIndex = 56
        Me.btnSaveShareholdingPrometer.Text = "&Save"
        Me.btnSaveShareholdingPrometer.UseVisualStyleBackColor = True
        '
        'btnPreviewShareholdingPrometer
        '
        Me.btnPreviewShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewShareholdingPrometer.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewShareholdingPrometer.Name = "btnPreviewShareholdingPrometer"
        Me.btnPreviewShareholdingPrometer.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewShareholdingPrometer.TabIndex = 57
        Me.btnPreviewShareholdingPrometer.Text = "&Preview / Print"
        Me.btnPreviewShareholdingPrometer.UseVisualStyleBackColor = True
        '
        'btnDeleteShareholdingPrometer
        '
        Me.btnDeleteShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteShareholdingPrometer.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteShareholdingPrometer.Name = "btnDeleteShareholdingPrometer"
        Me.btnDeleteShareholdingPrometer.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteShareholdingPrometer.TabIndex = 58
        Me.btnDeleteShareholdingPrometer.Text = "&Delete"
        Me.btnDeleteShareholdingPrometer.UseVisualStyleBackColor = True
        '
        'btnCloseShareholdingPrometer
        '
        Me.btnCloseShareholdingPrometer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseShareholdingPrometer.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseShareholdingPrometer.Name = "btnCloseShareholdingPrometer"
        Me.btnCloseShareholdingPrometer.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseShareholdingPrometer.TabIndex = 59
        Me.btnCloseShareholdingPrometer.Text = "&Close"
        Me.btnCloseShareholdingPrometer.UseVisualStyleBackColor = True
        '
        'grpDetailsOfChangeInPromotersShareholding
        '
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.sprChangesInPromotersShareHolding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnSaveChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnPreviewChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnDeleteChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Controls.Add(Me.btnCloseChangeInPromotersShareholding)
        Me.grpDetailsOfChangeInPromotersShareholding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfChangeInPromotersShareholding.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfChangeInPromotersShareholding.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfChangeInPromotersShareholding.Name = "grpDetailsOfChangeInPromotersShareholding"
        Me.grpDetailsOfChangeInPromotersShareholding.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfChangeInPromotersShareholding.TabIndex = 60
        Me.grpDetailsOfChangeInPromotersShareholding.TabStop = False
        Me.grpDetailsOfChangeInPromotersShareholding.Text = "Details of change in promoters shareholding"
        Me.grpDetailsOfChangeInPromotersShareholding.Visible = False
        '
        'sprChangesInPromotersShareHolding
        '
        Me.sprChangesInPromotersShareHolding.About = "3.0.2004.2005"
        Me.sprChangesInPromotersShareHolding.AccessibleDescription = "sprChangesInPromotersShareHolding, Sheet1, Row 0, Column 0, "
        Me.sprChangesInPromotersShareHolding.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprChangesInPromotersShareHolding.EditModeReplace = True
        Me.sprChangesInPromotersShareHolding.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprChangesInPromotersShareHolding.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprChangesInPromotersShareHolding.Location = New System.Drawing.Point(10, 49)
        Me.sprChangesInPromotersShareHolding.Name = "sprChangesInPromotersShareHolding"
        Me.sprChangesInPromotersShareHolding.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprChangesInPromotersShareHolding.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprChangesInPromotersShareHolding_Sheet1})
        Me.sprChangesInPromotersShareHolding.Size = New System.Drawing.Size(980, 340)
        Me.sprChangesInPromotersShareHolding.TabIndex = 61
        TipAppearance8.BackColor = System.Drawing.SystemColors.Info
        TipAppearance8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance8.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprChangesInPromotersShareHolding.TextTipAppearance = TipAppearance8
        Me.sprChangesInPromotersShareHolding.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprChangesInPromotersShareHolding.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprChangesInPromotersShareHolding_Sheet1
        '
        Me.sprChangesInPromotersShareHolding_Sheet1.Reset()
        Me.sprChangesInPromotersShareHolding_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprChangesInPromotersShareHolding_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprChangesInPromotersShareHolding_Sheet1.ColumnCount = 0
        Me.sprChangesInPromotersShareHolding_Sheet1.RowCount = 10
        Me.sprChangesInPromotersShareHolding_Sheet1.RowHeader.ColumnCount = 0
        Me.sprChangesInPromotersShareHolding_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprChangesInPromotersShareHolding_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprChangesInPromotersShareHolding_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprChangesInPromotersShareHolding_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprChangesInPromotersShareHolding_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprChangesInPromotersShareHolding_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprChangesInPromotersShareHolding_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprChangesInPromotersShareHolding_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprChangesInPromotersShareHolding_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprChangesInPromotersShareHolding_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprChangesInPromotersShareHolding.SetViewportLeftColumn(0, 0, 0)
        Me.sprChangesInPromotersShareHolding.SetActiveViewport(0, 0, -1)
        '
        'btnSaveChangeInPromotersShareholding
        '
        Me.btnSaveChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveChangeInPromotersShareholding.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveChangeInPromotersShareholding.Name = "btnSaveChangeInPromotersShareholding"
        Me.btnSaveChangeInPromotersShareholding.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveChangeInPromotersShareholding.TabIndex = 62
        Me.btnSaveChangeInPromotersShareholding.Text = "&Save"
        Me.btnSaveChangeInPromotersShareholding.UseVisualStyleBackColor = True
        '
        'btnPreviewChangeInPromotersShareholding
        '
        Me.btnPreviewChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewChangeInPromotersShareholding.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewChangeInPromotersShareholding.Name = "btnPreviewChangeInPromotersShareholding"
        Me.btnPreviewChangeInPromotersShareholding.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewChangeInPromotersShareholding.TabIndex = 63
        Me.btnPreviewChangeInPromotersShareholding.Text = "&Preview / Print"
        Me.btnPreviewChangeInPromotersShareholding.UseVisualStyleBackColor = True
        '
        'btnDeleteChangeInPromotersShareholding
        '
        Me.btnDeleteChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteChangeInPromotersShareholding.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteChangeInPromotersShareholding.Name = "btnDeleteChangeInPromotersShareholding"
        Me.btnDeleteChangeInPromotersShareholding.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteChangeInPromotersShareholding.TabIndex = 64
        Me.btnDeleteChangeInPromotersShareholding.Text = "&Delete"
        Me.btnDeleteChangeInPromotersShareholding.UseVisualStyleBackColor = True
        '
        'btnCloseChangeInPromotersShareholding
        '
        Me.btnCloseChangeInPromotersShareholding.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseChangeInPromotersShareholding.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseChangeInPromotersShareholding.Name = "btnCloseChangeInPromotersShareholding"
        Me.btnCloseChangeInPromotersShareholding.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseChangeInPromotersShareholding.TabIndex = 65
        Me.btnCloseChangeInPromotersShareholding.Text = "&Close"
        Me.btnCloseChangeInPromotersShareholding.UseVisualStyleBackColor = True
        '
        'grpDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.sprTop10ShareHolders)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Controls.Add(Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Name = "grpDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 66
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.TabStop = False
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Text = "Details of shareholding pattern of top 10 shareholders"
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.Visible = False
        '
        'sprTop10ShareHolders
        '
        Me.sprTop10ShareHolders.About = "3.0.2004.2005"
        Me.sprTop10ShareHolders.AccessibleDescription = "sprTop10ShareHolders, Sheet1, Row 0, Column 0, "
        Me.sprTop10ShareHolders.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTop10ShareHolders.EditModeReplace = True
        Me.sprTop10ShareHolders.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTop10ShareHolders.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTop10ShareHolders.Location = New System.Drawing.Point(10, 49)
        Me.sprTop10ShareHolders.Name = "sprTop10ShareHolders"
        Me.sprTop10ShareHolders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTop10ShareHolders.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTop10ShareHolders_Sheet1})
        Me.sprTop10ShareHolders.Size = New System.Drawing.Size(980, 340)
        Me.sprTop10ShareHolders.TabIndex = 67
        TipAppearance9.BackColor = System.Drawing.SystemColors.Info
        TipAppearance9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance9.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTop10ShareHolders.TextTipAppearance = TipAppearance9
        Me.sprTop10ShareHolders.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTop10ShareHolders.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTop10ShareHolders_Sheet1
        '
        Me.sprTop10ShareHolders_Sheet1.Reset()
        Me.sprTop10ShareHolders_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTop10ShareHolders_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTop10ShareHolders_Sheet1.ColumnCount = 0
        Me.sprTop10ShareHolders_Sheet1.RowCount = 10
        Me.sprTop10ShareHolders_Sheet1.RowHeader.ColumnCount = 0
        Me.sprTop10ShareHolders_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTop10ShareHolders_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTop10ShareHolders_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprTop10ShareHolders_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprTop10ShareHolders_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTop10ShareHolders_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTop10ShareHolders_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTop10ShareHolders_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTop10ShareHolders_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprTop10ShareHolders_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTop10ShareHolders.SetViewportLeftColumn(0, 0, 0)
        Me.sprTop10ShareHolders.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnSaveDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 68
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Save"
        Me.btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = True
        '
        'btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 69
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Preview / Print"
        Me.btnPreviewDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 70
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Delete"
        Me.btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = True
        '
        'btnCloseDetailsOfShareholdingPatternOfTop10Shareholder
        '
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Name = "btnCloseDetailsOfShareholdingPatternOfTop10Shareholder"
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.TabIndex = 71
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.Text = "&Close"
        Me.btnCloseDetailsOfShareholdingPatternOfTop10Shareholder.UseVisualStyleBackColor = True
        '
        'grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne
        '
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Controls.Add(Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Name = "grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne"
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TabIndex = 72
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TabStop = False
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Text = "Details of shareholding pattern of directors and key managerial personnel"
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Visible = False
        '
        'sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne
        '
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.About = "3.0.2004.2005"
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.AccessibleDescription = "sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne, Sheet1, Row 0, Column 0, "
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.EditModeReplace = True
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Location = New System.Drawing.Point(10, 49)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Name = "sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne"
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1})
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.Size = New System.Drawing.Size(980, 340)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TabIndex = 73
        TipAppearance10.BackColor = System.Drawing.SystemColors.Info
        TipAppearance10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance10.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.TextTipAppearance = TipAppearance10
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1
        '
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.Reset()
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ColumnCount = 0
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.RowCount = 10
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.RowHeader.ColumnCount = 0
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.SetViewportLeftColumn(0, 0, 0)
        Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 74
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Save"
        Me.btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = True
        '
        'btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 75
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Preview / Print"
        Me.btnPreviewDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 76
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Delete"
        Me.btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = True
        '
        'btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel
        '
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Name = "btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel"
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.TabIndex = 77
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Text = "&Close"
        Me.btnCloseDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.UseVisualStyleBackColor = True
        '
        'grpDetailsOfIndebtednessOfCompany
        '
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.sprIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnSaveDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnPreviewDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnDeleteDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Controls.Add(Me.btnCLoseDetailsOfIndebtednessOfCompany)
        Me.grpDetailsOfIndebtednessOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfIndebtednessOfCompany.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfIndebtednessOfCompany.Name = "grpDetailsOfIndebtednessOfCompany"
        Me.grpDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfIndebtednessOfCompany.TabIndex = 78
        Me.grpDetailsOfIndebtednessOfCompany.TabStop = False
        Me.grpDetailsOfIndebtednessOfCompany.Text = "Details of indebtedness of company"
        Me.grpDetailsOfIndebtednessOfCompany.Visible = False
        '
        'sprIndebtednessOfCompany
        '
        Me.sprIndebtednessOfCompany.About = "3.0.2004.2005"
        Me.sprIndebtednessOfCompany.AccessibleDescription = "sprIndebtednessOfCompany, Sheet1, Row 0, Column 0, "
        Me.sprIndebtednessOfCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprIndebtednessOfCompany.EditModeReplace = True
        Me.sprIndebtednessOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprIndebtednessOfCompany.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIndebtednessOfCompany.Location = New System.Drawing.Point(10, 49)
        Me.sprIndebtednessOfCompany.Name = "sprIndebtednessOfCompany"
        Me.sprIndebtednessOfCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprIndebtednessOfCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprIndebtednessOfCompany_Sheet1})
        Me.sprIndebtednessOfCompany.Size = New System.Drawing.Size(980, 340)
        Me.sprIndebtednessOfCompany.TabIndex = 79
        TipAppearance11.BackColor = System.Drawing.SystemColors.Info
        TipAppearance11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance11.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprIndebtednessOfCompany.TextTipAppearance = TipAppearance11
        Me.sprIndebtednessOfCompany.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprIndebtednessOfCompany.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprIndebtednessOfCompany_Sheet1
        '
        Me.sprIndebtednessOfCompany_Sheet1.Reset()
        Me.sprIndebtednessOfCompany_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprIndebtednessOfCompany_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprIndebtednessOfCompany_Sheet1.ColumnCount = 0
        Me.sprIndebtednessOfCompany_Sheet1.RowCount = 10
        Me.sprIndebtednessOfCompany_Sheet1.RowHeader.ColumnCount = 0
        Me.sprIndebtednessOfCompany_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprIndebtednessOfCompany_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprIndebtednessOfCompany_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprIndebtednessOfCompany_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprIndebtednessOfCompany_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprIndebtednessOfCompany_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprIndebtednessOfCompany_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprIndebtednessOfCompany_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprIndebtednessOfCompany_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprIndebtednessOfCompany_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprIndebtednessOfCompany.SetViewportLeftColumn(0, 0, 0)
        Me.sprIndebtednessOfCompany.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsOfIndebtednessOfCompany
        '
        Me.btnSaveDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveDetailsOfIndebtednessOfCompany.Name = "btnSaveDetailsOfIndebtednessOfCompany"
        Me.btnSaveDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsOfIndebtednessOfCompany.TabIndex = 80
        Me.btnSaveDetailsOfIndebtednessOfCompany.Text = "&Save"
        Me.btnSaveDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = True
        '
        'btnPreviewDetailsOfIndebtednessOfCompany
        '
        Me.btnPreviewDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Name = "btnPreviewDetailsOfIndebtednessOfCompany"
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewDetailsOfIndebtednessOfCompany.TabIndex = 81
        Me.btnPreviewDetailsOfIndebtednessOfCompany.Text = "&Preview / Print"
        Me.btnPreviewDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsOfIndebtednessOfCompany
        '
        Me.btnDeleteDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Name = "btnDeleteDetailsOfIndebtednessOfCompany"
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsOfIndebtednessOfCompany.TabIndex = 82
        Me.btnDeleteDetailsOfIndebtednessOfCompany.Text = "&Delete"
        Me.btnDeleteDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = True
        '
        'btnCLoseDetailsOfIndebtednessOfCompany
        '
        Me.btnCLoseDetailsOfIndebtednessOfCompany.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Location = New System.Drawing.Point(279, 400)
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Name = "btnCLoseDetailsOfIndebtednessOfCompany"
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Size = New System.Drawing.Size(75, 26)
        Me.btnCLoseDetailsOfIndebtednessOfCompany.TabIndex = 83
        Me.btnCLoseDetailsOfIndebtednessOfCompany.Text = "&Close"
        Me.btnCLoseDetailsOfIndebtednessOfCompany.UseVisualStyleBackColor = True
        '
        'grpDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.sprPenaltyPunishment)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Controls.Add(Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "grpDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 84
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.TabStop = False
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "Details of penalty/punishment/compounding of offence"
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.Visible = False
        '
        'sprPenaltyPunishment
        '
        Me.sprPenaltyPunishment.About = "3.0.2004.2005"
        Me.sprPenaltyPunishment.AccessibleDescription = "sprPenaltyPunishment, Sheet1, Row 0, Column 0, "
        Me.sprPenaltyPunishment.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPenaltyPunishment.EditModeReplace = True
        Me.sprPenaltyPunishment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprPenaltyPunishment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPenaltyPunishment.Location = New System.Drawing.Point(10, 49)
        Me.sprPenaltyPunishment.Name = "sprPenaltyPunishment"
        Me.sprPenaltyPunishment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprPenaltyPunishment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPenaltyPunishment_Sheet1})
        Me.sprPenaltyPunishment.Size = New System.Drawing.Size(980, 340)
        Me.sprPenaltyPunishment.TabIndex = 85
        TipAppearance12.BackColor = System.Drawing.SystemColors.Info
        TipAppearance12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance12.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprPenaltyPunishment.TextTipAppearance = TipAppearance12
        Me.sprPenaltyPunishment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprPenaltyPunishment.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprPenaltyPunishment_Sheet1
        '
        Me.sprPenaltyPunishment_Sheet1.Reset()
        Me.sprPenaltyPunishment_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprPenaltyPunishment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprPenaltyPunishment_Sheet1.ColumnCount = 0
        Me.sprPenaltyPunishment_Sheet1.RowCount = 10
        Me.sprPenaltyPunishment_Sheet1.RowHeader.ColumnCount = 0
        Me.sprPenaltyPunishment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPenaltyPunishment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprPenaltyPunishment_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprPenaltyPunishment_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprPenaltyPunishment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPenaltyPunishment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprPenaltyPunishment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprPenaltyPunishment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprPenaltyPunishment_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprPenaltyPunishment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprPenaltyPunishment.SetViewportLeftColumn(0, 0, 0)
        Me.sprPenaltyPunishment.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 86
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Save"
        Me.btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = True
        '
        'btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 87
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Preview / Print"
        Me.btnPreviewDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 88
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Delete"
        Me.btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = True
        '
        'btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence
        '
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Name = "btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence"
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.TabIndex = 89
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.Text = "&Close"
        Me.btnCloseDetailsOfPenaltyPunishmentCompoundingOfOffence.UseVisualStyleBackColor = True
        '
        'grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Controls.Add(Me.btnClose)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 90
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabStop = False
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "Details regarding auditors qualifications, reservations, adverse remarks in auditors report"
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Visible = False
        '
        'sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.About = "3.0.2004.2005"
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.AccessibleDescription = "sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport, Sheet1, Row 0, Column 0, "
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.EditModeReplace = True
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(10, 49)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1})
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(980, 340)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 91
        TipAppearance13.BackColor = System.Drawing.SystemColors.Info
        TipAppearance13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance13.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TextTipAppearance = TipAppearance13
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1
        '
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.Reset()
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ColumnCount = 0
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.RowCount = 10
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.RowHeader.ColumnCount = 0
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.SetViewportLeftColumn(0, 0, 0)
        Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 92
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "&Save"
        Me.btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.UseVisualStyleBackColor = True
        '
        'btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 93
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "&Preview / Print"
        Me.btnPreviewDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport
        '
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Name = "btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport"
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.TabIndex = 94
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Text = "&Delete"
        Me.btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Location = New System.Drawing.Point(279, 400)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 26)
        Me.btnClose.TabIndex = 95
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.sprSecretaryInformation)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Controls.Add(Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 96
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabStop = False
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "Details regarding company secretary qualification, observation or other remarks in secretarial audit report"
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Visible = False
        '
        'sprSecretaryInformation
        '
        Me.sprSecretaryInformation.About = "3.0.2004.2005"
        Me.sprSecretaryInformation.AccessibleDescription = "sprSecretaryInformation, Sheet1, Row 0, Column 0, "
        Me.sprSecretaryInformation.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprSecretaryInformation.EditModeReplace = True
        Me.sprSecretaryInformation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprSecretaryInformation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSecretaryInformation.Location = New System.Drawing.Point(10, 49)
        Me.sprSecretaryInformation.Name = "sprSecretaryInformation"
        Me.sprSecretaryInformation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSecretaryInformation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSecretaryInformation_Sheet1})
        Me.sprSecretaryInformation.Size = New System.Drawing.Size(980, 340)
        Me.sprSecretaryInformation.TabIndex = 97
        TipAppearance14.BackColor = System.Drawing.SystemColors.Info
        TipAppearance14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance14.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSecretaryInformation.TextTipAppearance = TipAppearance14
        Me.sprSecretaryInformation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSecretaryInformation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprSecretaryInformation_Sheet1
        '
        Me.sprSecretaryInformation_Sheet1.Reset()
        Me.sprSecretaryInformation_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprSecretaryInformation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSecretaryInformation_Sheet1.ColumnCount = 0
        Me.sprSecretaryInformation_Sheet1.RowCount = 10
        Me.sprSecretaryInformation_Sheet1.RowHeader.ColumnCount = 0
        Me.sprSecretaryInformation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprSecretaryInformation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSecretaryInformation_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprSecretaryInformation_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprSecretaryInformation_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprSecretaryInformation_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprSecretaryInformation_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprSecretaryInformation_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprSecretaryInformation_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprSecretaryInformation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprSecretaryInformation.SetViewportLeftColumn(0, 0, 0)
        Me.sprSecretaryInformation.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 98
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Save"
        Me.btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = True
        '
        'btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 99
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Preview / Print"
        Me.btnPreviewDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 100
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Delete"
        Me.btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = True
        '
        'btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport
        '
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Name = "btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport"
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.TabIndex = 101
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Text = "&Close"
        Me.btnCloseDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.UseVisualStyleBackColor = True
        '
        'grpDetailsOfManagerialPersonnelsRemuneration
        '
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.sprManegerialPersonnelsRenumeration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnSaveDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.btnCloseDetailsOfManagerialPersonnelsRemuneration)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Controls.Add(Me.sprKeyManegeralPersonnel)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfManagerialPersonnelsRemuneration.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(3, 73)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Name = "grpDetailsOfManagerialPersonnelsRemuneration"
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(1000, 444)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.TabIndex = 102
        Me.grpDetailsOfManagerialPersonnelsRemuneration.TabStop = False
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Text = "Details of managerial personnels remuneration"
        Me.grpDetailsOfManagerialPersonnelsRemuneration.Visible = False
        '
        'sprManegerialPersonnelsRenumeration
        '
        Me.sprManegerialPersonnelsRenumeration.About = "3.0.2004.2005"
        Me.sprManegerialPersonnelsRenumeration.AccessibleDescription = "sprManegerialPersonnelsRenumeration, Sheet1, Row 0, Column 0, "
        Me.sprManegerialPersonnelsRenumeration.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprManegerialPersonnelsRenumeration.EditModeReplace = True
        Me.sprManegerialPersonnelsRenumeration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprManegerialPersonnelsRenumeration.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprManegerialPersonnelsRenumeration.Location = New System.Drawing.Point(10, 49)
        Me.sprManegerialPersonnelsRenumeration.Name = "sprManegerialPersonnelsRenumeration"
        Me.sprManegerialPersonnelsRenumeration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprManegerialPersonnelsRenumeration.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprManegerialPersonnelsRenumeration_Sheet1})
        Me.sprManegerialPersonnelsRenumeration.Size = New System.Drawing.Size(980, 340)
        Me.sprManegerialPersonnelsRenumeration.TabIndex = 103
        TipAppearance15.BackColor = System.Drawing.SystemColors.Info
        TipAppearance15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance15.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprManegerialPersonnelsRenumeration.TextTipAppearance = TipAppearance15
        Me.sprManegerialPersonnelsRenumeration.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprManegerialPersonnelsRenumeration.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprManegerialPersonnelsRenumeration_Sheet1
        '
        Me.sprManegerialPersonnelsRenumeration_Sheet1.Reset()
        Me.sprManegerialPersonnelsRenumeration_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprManegerialPersonnelsRenumeration_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprManegerialPersonnelsRenumeration_Sheet1.ColumnCount = 0
        Me.sprManegerialPersonnelsRenumeration_Sheet1.RowCount = 10
        Me.sprManegerialPersonnelsRenumeration_Sheet1.RowHeader.ColumnCount = 0
        Me.sprManegerialPersonnelsRenumeration_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprManegerialPersonnelsRenumeration_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprManegerialPersonnelsRenumeration_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprManegerialPersonnelsRenumeration_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprManegerialPersonnelsRenumeration_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprManegerialPersonnelsRenumeration_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprManegerialPersonnelsRenumeration_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprManegerialPersonnelsRenumeration_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprManegerialPersonnelsRenumeration_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprManegerialPersonnelsRenumeration_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprManegerialPersonnelsRenumeration.SetViewportLeftColumn(0, 0, 0)
        Me.sprManegerialPersonnelsRenumeration.SetActiveViewport(0, 0, -1)
        '
        'btnSaveDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Name = "btnSaveDetailsOfManagerialPersonnelsRemuneration"
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.TabIndex = 104
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.Text = "&Save"
        Me.btnSaveDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = True
        '
        'btnPreviewDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Name = "btnPreviewDetailsOfManagerialPersonnelsRemuneration"
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.TabIndex = 105
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.Text = "&Preview / Print"
        Me.btnPreviewDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = True
        '
        'btnDeleteDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Name = "btnDeleteDetailsOfManagerialPersonnelsRemuneration"
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.TabIndex = 106
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.Text = "&Delete"
        Me.btnDeleteDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = True
        '
        'btnCloseDetailsOfManagerialPersonnelsRemuneration
        '
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Location = New System.Drawing.Point(279, 400)
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Name = "btnCloseDetailsOfManagerialPersonnelsRemuneration"
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.TabIndex = 107
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.Text = "&Close"
        Me.btnCloseDetailsOfManagerialPersonnelsRemuneration.UseVisualStyleBackColor = True
        '
        'sprKeyManegeralPersonnel
        '
        Me.sprKeyManegeralPersonnel.About = "3.0.2004.2005"
        Me.sprKeyManegeralPersonnel.AccessibleDescription = "sprKeyManegeralPersonnel, Sheet1, Row 0, Column 0, "
        Me.sprKeyManegeralPersonnel.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprKeyManegeralPersonnel.EditModeReplace = True
        Me.sprKeyManegeralPersonnel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprKeyManegeralPersonnel.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprKeyManegeralPersonnel.Location = New System.Drawing.Point(10, 49)
        Me.sprKeyManegeralPersonnel.Name = "sprKeyManegeralPersonnel"
        Me.sprKeyManegeralPersonnel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprKeyManegeralPersonnel.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprKeyManegeralPersonnel_Sheet1})
        Me.sprKeyManegeralPersonnel.Size = New System.Drawing.Size(980, 340)
        Me.sprKeyManegeralPersonnel.TabIndex = 108
        TipAppearance16.BackColor = System.Drawing.SystemColors.Info
        TipAppearance16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance16.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprKeyManegeralPersonnel.TextTipAppearance = TipAppearance16
        Me.sprKeyManegeralPersonnel.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprKeyManegeralPersonnel.Visible = False
        Me.sprKeyManegeralPersonnel.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprKeyManegeralPersonnel_Sheet1
        '
        Me.sprKeyManegeralPersonnel_Sheet1.Reset()
        Me.sprKeyManegeralPersonnel_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprKeyManegeralPersonnel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprKeyManegeralPersonnel_Sheet1.ColumnCount = 0
        Me.sprKeyManegeralPersonnel_Sheet1.RowCount = 0
        Me.sprKeyManegeralPersonnel_Sheet1.RowHeader.ColumnCount = 0
        Me.sprKeyManegeralPersonnel_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprKeyManegeralPersonnel_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprKeyManegeralPersonnel_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.sprKeyManegeralPersonnel_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprKeyManegeralPersonnel_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprKeyManegeralPersonnel_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprKeyManegeralPersonnel_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprKeyManegeralPersonnel_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprKeyManegeralPersonnel_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprKeyManegeralPersonnel_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprKeyManegeralPersonnel.SetViewportLeftColumn(0, 0, 0)
        Me.sprKeyManegeralPersonnel.SetActiveViewport(0, 0, -1)
        '
        'pnlCategoriesOfEmpStockOption
        '
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.Label8)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.LblFinYr)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.Label9)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.sprRelatingToEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnSaveEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnPreviewEmployeeStockOption)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnDeleteEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnValidateDataEmployeeStockOption)
        Me.pnlCategoriesOfEmpStockOption.Controls.Add(Me.btnCloseEmployeeStockOptionScheme)
        Me.pnlCategoriesOfEmpStockOption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlCategoriesOfEmpStockOption.ForeColor = System.Drawing.Color.Maroon
        Me.pnlCategoriesOfEmpStockOption.Location = New System.Drawing.Point(3, 73)
        Me.pnlCategoriesOfEmpStockOption.Name = "pnlCategoriesOfEmpStockOption"
        Me.pnlCategoriesOfEmpStockOption.Size = New System.Drawing.Size(1000, 444)
        Me.pnlCategoriesOfEmpStockOption.TabIndex = 109
        Me.pnlCategoriesOfEmpStockOption.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 15)
        Me.Label8.TabIndex = 110
        Me.Label8.Text = "Financial Year : "
        '
        'LblFinYr
        '
        Me.LblFinYr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFinYr.Location = New System.Drawing.Point(124, 24)
        Me.LblFinYr.Name = "LblFinYr"
        Me.LblFinYr.Size = New System.Drawing.Size(169, 20)
        Me.LblFinYr.TabIndex = 111
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(300, 4)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(400, 15)
        Me.Label9.TabIndex = 112
        Me.Label9.Text = "Disclosures relating to employee stock option scheme"
        '
        'sprRelatingToEmployeeStockOptionScheme
        '
        Me.sprRelatingToEmployeeStockOptionScheme.About = "3.0.2004.2005"
        Me.sprRelatingToEmployeeStockOptionScheme.AccessibleDescription = "sprRelatingToEmployeeStockOptionScheme, Sheet1, Row 0, Column 0, "
        Me.sprRelatingToEmployeeStockOptionScheme.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockOptionScheme.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprRelatingToEmployeeStockOptionScheme.EditModeReplace = True
        Me.sprRelatingToEmployeeStockOptionScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRelatingToEmployeeStockOptionScheme.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatingToEmployeeStockOptionScheme.Location = New System.Drawing.Point(10, 49)
        Me.sprRelatingToEmployeeStockOptionScheme.Name = "sprRelatingToEmployeeStockOptionScheme"
        Me.sprRelatingToEmployeeStockOptionScheme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRelatingToEmployeeStockOptionScheme.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRelatingToEmployeeStockOptionScheme_Sheet1})
        Me.sprRelatingToEmployeeStockOptionScheme.Size = New System.Drawing.Size(980, 340)
        Me.sprRelatingToEmployeeStockOptionScheme.TabIndex = 113
        TipAppearance17.BackColor = System.Drawing.SystemColors.Info
        TipAppearance17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance17.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRelatingToEmployeeStockOptionScheme.TextTipAppearance = TipAppearance17
        Me.sprRelatingToEmployeeStockOptionScheme.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatingToEmployeeStockOptionScheme.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRelatingToEmployeeStockOptionScheme_Sheet1
        '
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.Reset()
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.ColumnCount = 0
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.RowCount = 10
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.RowHeader.ColumnCount = 0
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprRelatingToEmployeeStockOptionScheme_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprRelatingToEmployeeStockOptionScheme.SetViewportLeftColumn(0, 0, 0)
        Me.sprRelatingToEmployeeStockOptionScheme.SetActiveViewport(0, 0, -1)
        '
        'btnSaveEmployeeStockOptionScheme
        '
        Me.btnSaveEmployeeStockOptionScheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveEmployeeStockOptionScheme.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveEmployeeStockOptionScheme.Name = "btnSaveEmployeeStockOptionScheme"
        Me.btnSaveEmployeeStockOptionScheme.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveEmployeeStockOptionScheme.TabIndex = 114
        Me.btnSaveEmployeeStockOptionScheme.Text = "&Save"
        Me.btnSaveEmployeeStockOptionScheme.UseVisualStyleBackColor = True
        '
        'btnPreviewEmployeeStockOption
        '
        Me.btnPreviewEmployeeStockOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewEmployeeStockOption.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewEmployeeStockOption.Name = "btnPreviewEmployeeStockOption"
        Me.btnPreviewEmployeeStockOption.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewEmployeeStockOption.TabIndex = 115
        Me.btnPreviewEmployeeStockOption.Text = "&Preview / Print"
        Me.btnPreviewEmployeeStockOption.UseVisualStyleBackColor = True
        '
        'btnDeleteEmployeeStockOptionScheme
        '
        Me.btnDeleteEmployeeStockOptionScheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteEmployeeStockOptionScheme.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteEmployeeStockOptionScheme.Name = "btnDeleteEmployeeStockOptionScheme"
        Me.btnDeleteEmployeeStockOptionScheme.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteEmployeeStockOptionScheme.TabIndex = 116
        Me.btnDeleteEmployeeStockOptionScheme.Text = "&Delete"
        Me.btnDeleteEmployeeStockOptionScheme.UseVisualStyleBackColor = True
        '
        'btnValidateDataEmployeeStockOption
        '
        Me.btnValidateDataEmployeeStockOption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataEmployeeStockOption.Location = New System.Drawing.Point(279, 400)
        Me.btnValidateDataEmployeeStockOption.Name = "btnValidateDataEmployeeStockOption"
        Me.btnValidateDataEmployeeStockOption.Size = New System.Drawing.Size(100, 26)
        Me.btnValidateDataEmployeeStockOption.TabIndex = 117
        Me.btnValidateDataEmployeeStockOption.Text = "&Validate Data"
        Me.btnValidateDataEmployeeStockOption.UseVisualStyleBackColor = True
        '
        'btnCloseEmployeeStockOptionScheme
        '
        Me.btnCloseEmployeeStockOptionScheme.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseEmployeeStockOptionScheme.Location = New System.Drawing.Point(382, 400)
        Me.btnCloseEmployeeStockOptionScheme.Name = "btnCloseEmployeeStockOptionScheme"
        Me.btnCloseEmployeeStockOptionScheme.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseEmployeeStockOptionScheme.TabIndex = 118
        Me.btnCloseEmployeeStockOptionScheme.Text = "&Close"
        Me.btnCloseEmployeeStockOptionScheme.UseVisualStyleBackColor = True
        '
        'pnlCategoryOfEmpStockPurchaseScheme
        '
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.Label12)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.lblFinYear)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.Label13)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.Label10)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.LinkLabel3)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.sprRelatingToEmployeeStockPurchaseScheme)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnSaveEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnPreviewEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnDeleteEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnValidateDataEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Controls.Add(Me.btnCloseEmployeeStockPurchase)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlCategoryOfEmpStockPurchaseScheme.ForeColor = System.Drawing.Color.Maroon
        Me.pnlCategoryOfEmpStockPurchaseScheme.Location = New System.Drawing.Point(3, 73)
        Me.pnlCategoryOfEmpStockPurchaseScheme.Name = "pnlCategoryOfEmpStockPurchaseScheme"
        Me.pnlCategoryOfEmpStockPurchaseScheme.Size = New System.Drawing.Size(1000, 444)
        Me.pnlCategoryOfEmpStockPurchaseScheme.TabIndex = 119
        Me.pnlCategoryOfEmpStockPurchaseScheme.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(110, 15)
        Me.Label12.TabIndex = 120
        Me.Label12.Text = "Financial Year : "
        '
        'lblFinYear
        '
        Me.lblFinYear.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinYear.Location = New System.Drawing.Point(124, 24)
        Me.lblFinYear.Name = "lblFinYear"
        Me.lblFinYear.Size = New System.Drawing.Size(169, 20)
        Me.lblFinYear.TabIndex = 121
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Maroon
        Me.Label13.Location = New System.Drawing.Point(300, 4)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(400, 15)
        Me.Label13.TabIndex = 122
        Me.Label13.Text = "Disclosures relating to employee stock purchase scheme"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(300, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(260, 15)
        Me.Label10.TabIndex = 123
        Me.Label10.Text = "Note : Fields with * are Mandatory"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(600, 24)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(120, 15)
        Me.LinkLabel3.TabIndex = 124
        Me.LinkLabel3.Text = "Verify DIN on MCA site"
        '
        'sprRelatingToEmployeeStockPurchaseScheme
        '
        Me.sprRelatingToEmployeeStockPurchaseScheme.About = "3.0.2004.2005"
        Me.sprRelatingToEmployeeStockPurchaseScheme.AccessibleDescription = "sprRelatingToEmployeeStockPurchaseScheme, Sheet1, Row 0, Column 0, "
        Me.sprRelatingToEmployeeStockPurchaseScheme.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockPurchaseScheme.EditModeReplace = True
        Me.sprRelatingToEmployeeStockPurchaseScheme.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRelatingToEmployeeStockPurchaseScheme.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatingToEmployeeStockPurchaseScheme.Location = New System.Drawing.Point(10, 49)
        Me.sprRelatingToEmployeeStockPurchaseScheme.Name = "sprRelatingToEmployeeStockPurchaseScheme"
        Me.sprRelatingToEmployeeStockPurchaseScheme.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRelatingToEmployeeStockPurchaseScheme.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1})
        Me.sprRelatingToEmployeeStockPurchaseScheme.Size = New System.Drawing.Size(980, 340)
        Me.sprRelatingToEmployeeStockPurchaseScheme.TabIndex = 125
        TipAppearance18.BackColor = System.Drawing.SystemColors.Info
        TipAppearance18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance18.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRelatingToEmployeeStockPurchaseScheme.TextTipAppearance = TipAppearance18
        Me.sprRelatingToEmployeeStockPurchaseScheme.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatingToEmployeeStockPurchaseScheme.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprRelatingToEmployeeStockPurchaseScheme_Sheet1
        '
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.Reset()
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ColumnCount = 0
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.RowCount = 10
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.RowHeader.ColumnCount = 0
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprRelatingToEmployeeStockPurchaseScheme.SetViewportLeftColumn(0, 0, 0)
        Me.sprRelatingToEmployeeStockPurchaseScheme.SetActiveViewport(0, 0, -1)
        '
        'btnSaveEmployeeStockPurchase
        '
        Me.btnSaveEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveEmployeeStockPurchase.Location = New System.Drawing.Point(10, 400)
        Me.btnSaveEmployeeStockPurchase.Name = "btnSaveEmployeeStockPurchase"
        Me.btnSaveEmployeeStockPurchase.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveEmployeeStockPurchase.TabIndex = 126
        Me.btnSaveEmployeeStockPurchase.Text = "&Save"
        Me.btnSaveEmployeeStockPurchase.UseVisualStyleBackColor = True
        '
        'btnPreviewEmployeeStockPurchase
        '
        Me.btnPreviewEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewEmployeeStockPurchase.Location = New System.Drawing.Point(88, 400)
        Me.btnPreviewEmployeeStockPurchase.Name = "btnPreviewEmployeeStockPurchase"
        Me.btnPreviewEmployeeStockPurchase.Size = New System.Drawing.Size(110, 26)
        Me.btnPreviewEmployeeStockPurchase.TabIndex = 127
        Me.btnPreviewEmployeeStockPurchase.Text = "&Preview / Print"
        Me.btnPreviewEmployeeStockPurchase.UseVisualStyleBackColor = True
        '
        'btnDeleteEmployeeStockPurchase
        '
        Me.btnDeleteEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteEmployeeStockPurchase.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteEmployeeStockPurchase.Name = "btnDeleteEmployeeStockPurchase"
        Me.btnDeleteEmployeeStockPurchase.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteEmployeeStockPurchase.TabIndex = 128
        Me.btnDeleteEmployeeStockPurchase.Text = "&Delete"
        Me.btnDeleteEmployeeStockPurchase.UseVisualStyleBackColor = True
        '
        'btnValidateDataEmployeeStockPurchase
        '
        Me.btnValidateDataEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataEmployeeStockPurchase.Location = New System.Drawing.Point(279, 400)
        Me.btnValidateDataEmployeeStockPurchase.Name = "btnValidateDataEmployeeStockPurchase"
        Me.btnValidateDataEmployeeStockPurchase.Size = New System.Drawing.Size(100, 26)
        Me.btnValidateDataEmployeeStockPurchase.TabIndex = 129
        Me.btnValidateDataEmployeeStockPurchase.Text = "&Validate Data"
        Me.btnValidateDataEmployeeStockPurchase.UseVisualStyleBackColor = True
        '
        'btnCloseEmployeeStockPurchase
        '
        Me.btnCloseEmployeeStockPurchase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseEmployeeStockPurchase.Location = New System.Drawing.Point(382, 400)
        Me.btnCloseEmployeeStockPurchase.Name = "btnCloseEmployeeStockPurchase"
        Me.btnCloseEmployeeStockPurchase.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseEmployeeStockPurchase.TabIndex = 130
        Me.btnCloseEmployeeStockPurchase.Text = "&Close"
        Me.btnCloseEmployeeStockPurchase.UseVisualStyleBackColor = True
        '
        'PanelDirectorReport
        '
        Me.PanelDirectorReport.Controls.Add(Me.Label2)
        Me.PanelDirectorReport.Controls.Add(Me.LblFY)
        Me.PanelDirectorReport.Controls.Add(Me.Label3)
        Me.PanelDirectorReport.Controls.Add(Me.SprDirecorReport)
        Me.PanelDirectorReport.Controls.Add(Me.BtnDetailsSave)
        Me.PanelDirectorReport.Controls.Add(Me.btnPreview)
        Me.PanelDirectorReport.Controls.Add(Me.btnDeleteDirectorSigningBoardReport)
        Me.PanelDirectorReport.Controls.Add(Me.btnValidateDataDirectorSigningBoardReport)
        Me.PanelDirectorReport.Controls.Add(Me.btnLoadFromDirectorDetail)
        Me.PanelDirectorReport.Controls.Add(Me.btnCloseDirectorDetails)
        Me.PanelDirectorReport.Location = New System.Drawing.Point(3, 73)
        Me.PanelDirectorReport.Name = "PanelDirectorReport"
        Me.PanelDirectorReport.Size = New System.Drawing.Size(1000, 444)
        Me.PanelDirectorReport.TabIndex = 131
        Me.PanelDirectorReport.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 15)
        Me.Label2.TabIndex = 132
        Me.Label2.Text = "Financial Year : "
        '
        'LblFY
        '
        Me.LblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFY.Location = New System.Drawing.Point(124, 24)
        Me.LblFY.Name = "LblFY"
        Me.LblFY.Size = New System.Drawing.Size(169, 20)
        Me.LblFY.TabIndex = 133
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Maroon
        Me.Label3.Location = New System.Drawing.Point(300, 4)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(400, 15)
        Me.Label3.TabIndex = 134
        Me.Label3.Text = "Details of directors signing board report"
        '
        'SprDirecorReport
        '
        Me.SprDirecorReport.About = "3.0.2004.2005"
        Me.SprDirecorReport.AccessibleDescription = "SprDirecorReport, Sheet1, Row 0, Column 0, "
        Me.SprDirecorReport.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.SprDirecorReport.ContextMenuStrip = Me.ContextMenuStrip2
        Me.SprDirecorReport.EditModeReplace = True
        Me.SprDirecorReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDirecorReport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDirecorReport.Location = New System.Drawing.Point(10, 49)
        Me.SprDirecorReport.Name = "SprDirecorReport"
        Me.SprDirecorReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprDirecorReport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDirecorReport_Sheet1})
        Me.SprDirecorReport.Size = New System.Drawing.Size(980, 340)
        Me.SprDirecorReport.TabIndex = 135
        TipAppearance19.BackColor = System.Drawing.SystemColors.Info
        TipAppearance19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance19.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprDirecorReport.TextTipAppearance = TipAppearance19
        Me.SprDirecorReport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDirecorReport.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'SprDirecorReport_Sheet1
        '
        Me.SprDirecorReport_Sheet1.Reset()
        Me.SprDirecorReport_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprDirecorReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDirecorReport_Sheet1.ColumnCount = 6
        Me.SprDirecorReport_Sheet1.RowCount = 2
        Me.SprDirecorReport_Sheet1.RowHeader.ColumnCount = 0
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 32000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType2.MaxLength = 32000
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 1).CellType = TextCellType2
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType3.MaxLength = 32000
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 2).CellType = TextCellType3
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.PeachPuff
        TextCellType4.MaxLength = 32000
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 3).CellType = TextCellType4
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.PeachPuff
        TextCellType5.MaxLength = 32000
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 4).CellType = TextCellType5
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.White
        DateTimeCellType1.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType1.UserDefinedFormat = "dd/MM/yyyy"
        Me.SprDirecorReport_Sheet1.Cells.Get(0, 5).CellType = DateTimeCellType1
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.PeachPuff
        TextCellType6.MaxLength = 32000
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 0).CellType = TextCellType6
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType7.MaxLength = 32000
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 1).CellType = TextCellType7
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType8.MaxLength = 32000
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 2).CellType = TextCellType8
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.PeachPuff
        TextCellType9.MaxLength = 32000
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 3).CellType = TextCellType9
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.Color.PeachPuff
        TextCellType10.MaxLength = 32000
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 4).CellType = TextCellType10
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.White
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.UserDefinedFormat = "dd/MM/yyyy"
        Me.SprDirecorReport_Sheet1.Cells.Get(1, 5).CellType = DateTimeCellType2
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "First name of director"
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Middle name of director"
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Last name of director"
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Designation of director"
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Director identification number of director"
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Date of signing board report"
        Me.SprDirecorReport_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDirecorReport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.SprDirecorReport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDirecorReport_Sheet1.ColumnHeader.Rows.Get(0).Height = 45.0!
        Me.SprDirecorReport_Sheet1.Columns.Get(0).Label = "First name of director"
        Me.SprDirecorReport_Sheet1.Columns.Get(0).Tag = "FirstNameOfDirector"
        Me.SprDirecorReport_Sheet1.Columns.Get(0).Width = 140.0!
        Me.SprDirecorReport_Sheet1.Columns.Get(1).Label = "Middle name of director"
        Me.SprDirecorReport_Sheet1.Columns.Get(1).Tag = "MiddleNameOfDirector"
        Me.SprDirecorReport_Sheet1.Columns.Get(1).Width = 140.0!
        Me.SprDirecorReport_Sheet1.Columns.Get(2).Label = "Last name of director"
        Me.SprDirecorReport_Sheet1.Columns.Get(2).Tag = "LastNameOfDirector"
        Me.SprDirecorReport_Sheet1.Columns.Get(2).Width = 140.0!
        Me.SprDirecorReport_Sheet1.Columns.Get(3).Label = "Designation of director"
        Me.SprDirecorReport_Sheet1.Columns.Get(3).Tag = "DesignationOfDirector"
        Me.SprDirecorReport_Sheet1.Columns.Get(3).Width = 160.0!
        Me.SprDirecorReport_Sheet1.Columns.Get(4).Label = "Director identification number of director"
        Me.SprDirecorReport_Sheet1.Columns.Get(4).Tag = "DirectorIdentificationNumberOfDirector"
        Me.SprDirecorReport_Sheet1.Columns.Get(4).Width = 160.0!
        Me.SprDirecorReport_Sheet1.Columns.Get(5).Label = "Date of signing board report"
        Me.SprDirecorReport_Sheet1.Columns.Get(5).Tag = "DateOfSigningBoardReport"
        Me.SprDirecorReport_Sheet1.Columns.Get(5).Width = 120.0!
        Me.SprDirecorReport_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.SprDirecorReport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.SprDirecorReport_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.SprDirecorReport_Sheet1.Rows.Get(0).Height = 40.0!
        Me.SprDirecorReport_Sheet1.Rows.Get(1).Height = 40.0!
        Me.SprDirecorReport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.SprDirecorReport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprDirecorReport_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.SprDirecorReport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.SprDirecorReport.SetViewportLeftColumn(0, 0, 0)
        Me.SprDirecorReport.SetActiveViewport(0, 0, -1)
        '
        'BtnDetailsSave
        '
        Me.BtnDetailsSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDetailsSave.Location = New System.Drawing.Point(10, 400)
        Me.BtnDetailsSave.Name = "BtnDetailsSave"
        Me.BtnDetailsSave.Size = New System.Drawing.Size(75, 26)
        Me.BtnDetailsSave.TabIndex = 136
        Me.BtnDetailsSave.Text = "&Save"
        Me.BtnDetailsSave.UseVisualStyleBackColor = True
        '
        'btnPreview
        '
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreview.Location = New System.Drawing.Point(88, 400)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(110, 26)
        Me.btnPreview.TabIndex = 137
        Me.btnPreview.Text = "&Preview / Print"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnDeleteDirectorSigningBoardReport
        '
        Me.btnDeleteDirectorSigningBoardReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDirectorSigningBoardReport.Location = New System.Drawing.Point(201, 400)
        Me.btnDeleteDirectorSigningBoardReport.Name = "btnDeleteDirectorSigningBoardReport"
        Me.btnDeleteDirectorSigningBoardReport.Size = New System.Drawing.Size(75, 26)
        Me.btnDeleteDirectorSigningBoardReport.TabIndex = 138
        Me.btnDeleteDirectorSigningBoardReport.Text = "&Delete"
        Me.btnDeleteDirectorSigningBoardReport.UseVisualStyleBackColor = True
        '
        'btnValidateDataDirectorSigningBoardReport
        '
        Me.btnValidateDataDirectorSigningBoardReport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataDirectorSigningBoardReport.Location = New System.Drawing.Point(279, 400)
        Me.btnValidateDataDirectorSigningBoardReport.Name = "btnValidateDataDirectorSigningBoardReport"
        Me.btnValidateDataDirectorSigningBoardReport.Size = New System.Drawing.Size(100, 26)
        Me.btnValidateDataDirectorSigningBoardReport.TabIndex = 139
        Me.btnValidateDataDirectorSigningBoardReport.Text = "&Validate Data"
        Me.btnValidateDataDirectorSigningBoardReport.UseVisualStyleBackColor = True
        '
        'btnLoadFromDirectorDetail
        '
        Me.btnLoadFromDirectorDetail.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLoadFromDirectorDetail.Location = New System.Drawing.Point(382, 400)
        Me.btnLoadFromDirectorDetail.Name = "btnLoadFromDirectorDetail"
        Me.btnLoadFromDirectorDetail.Size = New System.Drawing.Size(160, 26)
        Me.btnLoadFromDirectorDetail.TabIndex = 140
        Me.btnLoadFromDirectorDetail.Text = "Load From &Director Details"
        Me.btnLoadFromDirectorDetail.UseVisualStyleBackColor = True
        '
        'btnCloseDirectorDetails
        '
        Me.btnCloseDirectorDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseDirectorDetails.Location = New System.Drawing.Point(545, 400)
        Me.btnCloseDirectorDetails.Name = "btnCloseDirectorDetails"
        Me.btnCloseDirectorDetails.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseDirectorDetails.TabIndex = 141
        Me.btnCloseDirectorDetails.Text = "&Close"
        Me.btnCloseDirectorDetails.UseVisualStyleBackColor = True
        '
        'grpFootNote
        '
        Me.grpFootNote.Controls.Add(Me.lblColumn)
        Me.grpFootNote.Controls.Add(Me.lblRow)
        Me.grpFootNote.Controls.Add(Me.btnClear)
        Me.grpFootNote.Controls.Add(Me.btnCancel)
        Me.grpFootNote.Controls.Add(Me.btnOk)
        Me.grpFootNote.Controls.Add(Me.txtFootNote)
        Me.grpFootNote.Controls.Add(Me.lblFootNoteFY)
        Me.grpFootNote.Controls.Add(Me.Label4)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(19, 197)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
        Me.grpFootNote.TabIndex = 142
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(68, 201)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(52, 13)
        Me.lblColumn.TabIndex = 143
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(10, 201)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(52, 13)
        Me.lblRow.TabIndex = 144
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(318, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 25)
        Me.btnClear.TabIndex = 145
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(222, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 146
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(126, 199)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 147
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(17, 88)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(479, 110)
        Me.txtFootNote.TabIndex = 148
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 58)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 149
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(14, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 150
        Me.Label4.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 23)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 151
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 152
        Me.Label18.Text = "Element Name"
        '
        'FrmDisclosuresDirectorsReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.PanelDirectorReport)
        Me.Controls.Add(Me.pnlCategoryOfEmpStockPurchaseScheme)
        Me.Controls.Add(Me.pnlCategoriesOfEmpStockOption)
        Me.Controls.Add(Me.grpDetailsOfManagerialPersonnelsRemuneration)
        Me.Controls.Add(Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport)
        Me.Controls.Add(Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport)
        Me.Controls.Add(Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence)
        Me.Controls.Add(Me.grpDetailsOfIndebtednessOfCompany)
        Me.Controls.Add(Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne)
        Me.Controls.Add(Me.grpDetailsOfShareholdingPatternOfTop10Shareholder)
        Me.Controls.Add(Me.grpDetailsOfChangeInPromotersShareholding)
        Me.Controls.Add(Me.grpDetailsOfShareholdingOfPromoters)
        Me.Controls.Add(Me.grpDetailsOfShareholdingPattern)
        Me.Controls.Add(Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies)
        Me.Controls.Add(Me.grpDetailsOfPrincipalBusinessActivities)
        Me.Controls.Add(Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis)
        Me.Controls.Add(Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.sprDisclosure)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.lblDirectorReport)
        Me.Name = "FrmDisclosuresDirectorsReport"
        Me.Text = "[400400] Disclosures - Directors Report"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.sprDisclosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDisclosure_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.ResumeLayout(False)
        Me.grpDetailsOfContractsArrangementsTransactionsNotAtArmsLengthBasis.PerformLayout()
        CType(Me.sprContractArrangementTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprContractArrangementTransactions_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.ResumeLayout(False)
        Me.grpDetailsOfMaterialContractsArrangementsTransactionsAtArmsLengthBasis.PerformLayout()
        CType(Me.sprMaterialContractTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprMaterialContractTransactions_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfPrincipalBusinessActivities.ResumeLayout(False)
        Me.grpDetailsOfPrincipalBusinessActivities.PerformLayout()
        CType(Me.sprPrincipalBusinessActivities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrincipalBusinessActivities_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.ResumeLayout(False)
        Me.grpParticularsOfHoldingSubsidiaryAndAssociateCompanies.PerformLayout()
        CType(Me.sprParticularsOfHoldingSubsidiary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprParticularsOfHoldingSubsidiary_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingPattern.ResumeLayout(False)
        Me.grpDetailsOfShareholdingPattern.PerformLayout()
        CType(Me.sprShareholdingPattern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprShareholdingPattern_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingOfPromoters.ResumeLayout(False)
        Me.grpDetailsOfShareholdingOfPromoters.PerformLayout()
        CType(Me.sprDetailsOfShareholdingOfPromoters, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDetailsOfShareholdingOfPromoters_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfChangeInPromotersShareholding.ResumeLayout(False)
        Me.grpDetailsOfChangeInPromotersShareholding.PerformLayout()
        CType(Me.sprChangesInPromotersShareHolding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprChangesInPromotersShareHolding_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.ResumeLayout(False)
        Me.grpDetailsOfShareholdingPatternOfTop10Shareholder.PerformLayout()
        CType(Me.sprTop10ShareHolders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTop10ShareHolders_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.ResumeLayout(False)
        Me.grpDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne.PerformLayout()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonne_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfIndebtednessOfCompany.ResumeLayout(False)
        Me.grpDetailsOfIndebtednessOfCompany.PerformLayout()
        CType(Me.sprIndebtednessOfCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIndebtednessOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.ResumeLayout(False)
        Me.grpDetailsOfPenaltyPunishmentCompoundingOfOffence.PerformLayout()
        CType(Me.sprPenaltyPunishment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPenaltyPunishment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.ResumeLayout(False)
        Me.grpDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.PerformLayout()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.ResumeLayout(False)
        Me.grpDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.PerformLayout()
        CType(Me.sprSecretaryInformation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprSecretaryInformation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfManagerialPersonnelsRemuneration.ResumeLayout(False)
        Me.grpDetailsOfManagerialPersonnelsRemuneration.PerformLayout()
        CType(Me.sprManegerialPersonnelsRenumeration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprManegerialPersonnelsRenumeration_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKeyManegeralPersonnel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprKeyManegeralPersonnel_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCategoriesOfEmpStockOption.ResumeLayout(False)
        Me.pnlCategoriesOfEmpStockOption.PerformLayout()
        CType(Me.sprRelatingToEmployeeStockOptionScheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRelatingToEmployeeStockOptionScheme_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCategoryOfEmpStockPurchaseScheme.ResumeLayout(False)
        Me.pnlCategoryOfEmpStockPurchaseScheme.PerformLayout()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRelatingToEmployeeStockPurchaseScheme_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelDirectorReport.ResumeLayout(False)
        Me.PanelDirectorReport.PerformLayout()
        CType(Me.SprDirecorReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDirecorReport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
