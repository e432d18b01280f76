Partial Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim RichTextCellType3 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType4 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType5 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType6 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType7 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType8 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType7 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType8 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprNotes = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprNotes_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblSegmentReport = New System.Windows.Forms.Label()
        Me.PanelPrimarySegment = New System.Windows.Forms.Panel()
        Me.SprDetailsOfPrimarySeg = New FarPoint.Win.Spread.FpSpread()
        Me.SprDetailsOfPrimarySeg_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnValidateDataDetailsOfPrimarySegment = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsofPrimarySegment = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPreviewDetailsOfPrimarySegment = New System.Windows.Forms.Button()
        Me.lblFinYear = New System.Windows.Forms.Label()
        Me.LBFY = New System.Windows.Forms.Label()
        Me.btnCloseDetailsofPrimarySegment = New System.Windows.Forms.Button()
        Me.btnSaveDetailsofPrimarySegment = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelSecSegment = New System.Windows.Forms.Panel()
        Me.btnValidateDataDetailsOfSecondaryStatement = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsOfSecondaryStatement = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnPrintDetailsOfSecondaryStatement = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCloseDetailsOfSecondaryStatement = New System.Windows.Forms.Button()
        Me.btnSaveDetailsOfSecondaryStatement = New System.Windows.Forms.Button()
        Me.SprDetailsOfSecondarySeg = New FarPoint.Win.Spread.FpSpread()
        Me.SprDetailsOfSecondarySeg_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.PanelCustBaseOnCustLocation = New System.Windows.Forms.Panel()
        Me.btnDeleteAddGeoRevenueCustLoc = New System.Windows.Forms.Button()
        Me.btnPreviewAddGeoRevenueCustLoc = New System.Windows.Forms.Button()
        Me.lblFYCustLoc = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnCloseAddGeoRevenueCustLoc = New System.Windows.Forms.Button()
        Me.btnSaveAddGeoRevenueCustLoc = New System.Windows.Forms.Button()
        Me.SprDetailsOfCustomerBasedLoc = New FarPoint.Win.Spread.FpSpread()
        Me.SprDetailsOfCustomerBasedLoc_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.SprDetailsOfCustBasedLocOfAssesst = New FarPoint.Win.Spread.FpSpread()
        Me.btnSaveAddGeoDetailsOnAssetLoc = New System.Windows.Forms.Button()
        Me.btnCloseAddGeoDetailsOnAssetLoc = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFYDetailsOfAsset = New System.Windows.Forms.Label()
        Me.btnPreviewAddGeoDetailsOnAssetLoc = New System.Windows.Forms.Button()
        Me.btnDeleteAddGeoDetailsOnAssetLoc = New System.Windows.Forms.Button()
        Me.PanelLocOfAssets = New System.Windows.Forms.Panel()
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelPrimarySegment.SuspendLayout()
        CType(Me.SprDetailsOfPrimarySeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDetailsOfPrimarySeg_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelSecSegment.SuspendLayout()
        CType(Me.SprDetailsOfSecondarySeg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDetailsOfSecondarySeg_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.PanelCustBaseOnCustLocation.SuspendLayout()
        CType(Me.SprDetailsOfCustomerBasedLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDetailsOfCustomerBasedLoc_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.SprDetailsOfCustBasedLocOfAssesst_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDetailsOfCustBasedLocOfAssesst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelLocOfAssets.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprNotes
        '
        Me.sprNotes.About = "3.0.2004.2005"
        Me.sprNotes.AccessibleDescription = "sprNotes, Sheet1, Row 0, Column 0, DisclosureOfEnterprisesReportableSegmentsExpl" &
    "anatoryTextBlock"
        Me.sprNotes.BackColor = System.Drawing.SystemColors.Control
        Me.sprNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprNotes.EditModeReplace = True
        Me.sprNotes.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprNotes.Location = New System.Drawing.Point(5, 70)
        Me.sprNotes.Name = "sprNotes"
        Me.sprNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNotes.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotes_Sheet1})
        Me.sprNotes.Size = New System.Drawing.Size(778, 407)
        Me.sprNotes.TabIndex = 3
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNotes.TextTipAppearance = TipAppearance1
        Me.sprNotes.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Always
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDisclosureToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(224, 48)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'sprNotes_Sheet1
        '
        Me.sprNotes_Sheet1.Reset()
        Me.sprNotes_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNotes_Sheet1.ColumnCount = 3
        Me.sprNotes_Sheet1.RowCount = 16
        Me.sprNotes_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin2", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, False)
        Me.sprNotes_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfEnterprisesReportableSegmentsExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprNotes_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprNotes_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Value = "     DescriptionOfFactThatThereIsOnlyOneBusinessSegmentAndOneGeographicSegment"
        Me.sprNotes_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType8.MaxLength = 0
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(1, 1).CellType = TextCellType8
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType9.MaxLength = 0
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(1, 2).CellType = TextCellType9
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(2, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Value = "     DescriptionOfBasisOfAccountingAndChangesInBasisForTransactionsBetweenReportable" &
    "Segments"
        Me.sprNotes_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType10.MaxLength = 0
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(2, 1).CellType = TextCellType10
        Me.sprNotes_Sheet1.Cells.Get(2, 1).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType11.MaxLength = 0
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(2, 2).CellType = TextCellType11
        Me.sprNotes_Sheet1.Cells.Get(2, 2).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Value = "     DescriptionOfNatureOfChangesFromPriorPeriodsInAccountingPoliciesOnReportedSeg" &
    "mentAbstract"
        Me.sprNotes_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        RichTextCellType3.MaxLength = 0
        RichTextCellType3.Multiline = True
        RichTextCellType3.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(3, 1).CellType = RichTextCellType3
        Me.sprNotes_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        RichTextCellType4.MaxLength = 0
        RichTextCellType4.Multiline = True
        RichTextCellType4.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(3, 2).CellType = RichTextCellType4
        Me.sprNotes_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Value = "               NatureOfChangesFromPriorPeriodsInAccountingPoliciesOnReportedSegment"
        Me.sprNotes_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.PeachPuff
        RichTextCellType5.MaxLength = 0
        RichTextCellType5.Multiline = True
        RichTextCellType5.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(4, 1).CellType = RichTextCellType5
        Me.sprNotes_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.PeachPuff
        RichTextCellType6.MaxLength = 0
        RichTextCellType6.Multiline = True
        RichTextCellType6.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(4, 2).CellType = RichTextCellType6
        Me.sprNotes_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(5, 0).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Value = "               FinancialEffectOfChangesFromPriorPeriodsInAccountingPoliciesOnReportedSegment"
        Me.sprNotes_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.PeachPuff
        RichTextCellType7.MaxLength = 0
        RichTextCellType7.Multiline = True
        RichTextCellType7.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(5, 1).CellType = RichTextCellType7
        Me.sprNotes_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.PeachPuff
        RichTextCellType8.MaxLength = 0
        RichTextCellType8.Multiline = True
        RichTextCellType8.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(5, 2).CellType = RichTextCellType8
        Me.sprNotes_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Value = "     DisclosureOfReportableSegmentsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(6, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(6, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(6, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(6, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Value = "          DisclosureOfPrimaryReportableSegmentsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(7, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(7, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(7, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(7, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Value = "               DisclosureOfPrimaryReportableSegmentsTable"
        Me.sprNotes_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 2
        ButtonCellType1.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(8, 1).CellType = ButtonCellType1
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 2
        ButtonCellType2.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(8, 2).CellType = ButtonCellType2
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Value = "          DisclosureOfSecondaryReportableSegmentsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Value = "               DisclosureOfSecondaryReportableSegmentsTable"
        Me.sprNotes_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType3.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.ShadowSize = 2
        ButtonCellType3.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(10, 1).CellType = ButtonCellType3
        Me.sprNotes_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(10, 1).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType4.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.ShadowSize = 2
        ButtonCellType4.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(10, 2).CellType = ButtonCellType4
        Me.sprNotes_Sheet1.Cells.Get(10, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(10, 2).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Value = "     AdditionalGeographicalDisclosureOfRevenueFromCustomersBasedOnCustomerLocationA" &
    "bstract"
        Me.sprNotes_Sheet1.Cells.Get(11, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Value = "          AdditionalGeographicalDisclosureOfRevenueFromCustomersBasedOnCustomerLocat" &
    "ionTable"
        Me.sprNotes_Sheet1.Cells.Get(12, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType5.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.ShadowSize = 2
        ButtonCellType5.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(12, 1).CellType = ButtonCellType5
        Me.sprNotes_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(12, 1).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType6.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.ShadowSize = 2
        ButtonCellType6.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(12, 2).CellType = ButtonCellType6
        Me.sprNotes_Sheet1.Cells.Get(12, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(12, 2).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Value = "     AdditionalGeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsAbst" &
    "ract"
        Me.sprNotes_Sheet1.Cells.Get(13, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(13, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(13, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(13, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Value = "          AdditionalGeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsTable"
        Me.sprNotes_Sheet1.Cells.Get(14, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType7.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType7.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType7.ShadowSize = 2
        ButtonCellType7.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(14, 1).CellType = ButtonCellType7
        Me.sprNotes_Sheet1.Cells.Get(14, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(14, 1).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType8.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType8.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType8.ShadowSize = 2
        ButtonCellType8.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(14, 2).CellType = ButtonCellType8
        Me.sprNotes_Sheet1.Cells.Get(14, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(14, 2).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Value = "               GeographicalDisclosureOfDetailsOnAssetsBasedOnLocationOfAssetsAxis"
        Me.sprNotes_Sheet1.Cells.Get(15, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(15, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(15, 2).Locked = True
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprNotes_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNotes_Sheet1.ColumnHeader.Rows.Get(0).Height = 29.0!
        Me.sprNotes_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprNotes_Sheet1.Columns.Get(0).Locked = True
        Me.sprNotes_Sheet1.Columns.Get(0).Width = 515.0!
        Me.sprNotes_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprNotes_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprNotes_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprNotes_Sheet1.Columns.Get(2).Width = 130.0!
        Me.sprNotes_Sheet1.FrozenColumnCount = 1
        Me.sprNotes_Sheet1.PrintInfo.Footer = ""
        Me.sprNotes_Sheet1.PrintInfo.Header = ""
        Me.sprNotes_Sheet1.PrintInfo.JobName = ""
        Me.sprNotes_Sheet1.PrintInfo.Printer = ""
        Me.sprNotes_Sheet1.PrintInfo.ShowShadows = False
        Me.sprNotes_Sheet1.PrintInfo.UseMax = False
        Me.sprNotes_Sheet1.RowHeader.AutoText = FarPoint.Win.Spread.HeaderAutoText.Numbers
        Me.sprNotes_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprNotes_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNotes_Sheet1.RowHeader.Visible = False
        Me.sprNotes_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(10).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(11).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(12).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(12).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(13).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(13).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(14).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(14).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(15).Visible = False
        Me.sprNotes_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprNotes_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprNotes.SetViewportLeftColumn(0, 0, 1)
        Me.sprNotes.SetActiveViewport(0, 0, -1)
        '
        'lblSegmentReport
        '
        Me.lblSegmentReport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSegmentReport.Location = New System.Drawing.Point(0, 2)
        Me.lblSegmentReport.Name = "lblSegmentReport"
        Me.lblSegmentReport.Size = New System.Drawing.Size(1020, 17)
        Me.lblSegmentReport.TabIndex = 4
        Me.lblSegmentReport.Text = "[201300] Notes - Segments "
        Me.lblSegmentReport.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PanelPrimarySegment
        '
        Me.PanelPrimarySegment.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelPrimarySegment.Controls.Add(Me.SprDetailsOfPrimarySeg)
        Me.PanelPrimarySegment.Controls.Add(Me.btnValidateDataDetailsOfPrimarySegment)
        Me.PanelPrimarySegment.Controls.Add(Me.btnDeleteDetailsofPrimarySegment)
        Me.PanelPrimarySegment.Controls.Add(Me.Label1)
        Me.PanelPrimarySegment.Controls.Add(Me.btnPreviewDetailsOfPrimarySegment)
        Me.PanelPrimarySegment.Controls.Add(Me.lblFinYear)
        Me.PanelPrimarySegment.Controls.Add(Me.LBFY)
        Me.PanelPrimarySegment.Controls.Add(Me.btnCloseDetailsofPrimarySegment)
        Me.PanelPrimarySegment.Controls.Add(Me.btnSaveDetailsofPrimarySegment)
        Me.PanelPrimarySegment.Controls.Add(Me.Label3)
        Me.PanelPrimarySegment.Controls.Add(Me.Label2)
        Me.PanelPrimarySegment.ImeMode = System.Windows.Forms.ImeMode.[On]
        Me.PanelPrimarySegment.Location = New System.Drawing.Point(5, 70)
        Me.PanelPrimarySegment.Name = "PanelPrimarySegment"
        Me.PanelPrimarySegment.Size = New System.Drawing.Size(1005, 518)
        Me.PanelPrimarySegment.TabIndex = 5
        Me.PanelPrimarySegment.Visible = False
        '
        'SprDetailsOfPrimarySeg
        '
        Me.SprDetailsOfPrimarySeg.About = "3.0.2004.2005"
        Me.SprDetailsOfPrimarySeg.AccessibleDescription = "SprDetailsOfPrimarySeg, Sheet1, Row 0, Column 0,           PrimaryReportableSegments1" &
    "Member"
        Me.SprDetailsOfPrimarySeg.BackColor = System.Drawing.SystemColors.Control
        Me.SprDetailsOfPrimarySeg.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SprDetailsOfPrimarySeg.EditModeReplace = True
        Me.SprDetailsOfPrimarySeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsOfPrimarySeg.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDetailsOfPrimarySeg.Location = New System.Drawing.Point(8, 56)
        Me.SprDetailsOfPrimarySeg.Name = "SprDetailsOfPrimarySeg"
        Me.SprDetailsOfPrimarySeg.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprDetailsOfPrimarySeg.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDetailsOfPrimarySeg_Sheet1})
        Me.SprDetailsOfPrimarySeg.Size = New System.Drawing.Size(963, 405)
        Me.SprDetailsOfPrimarySeg.TabIndex = 5
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprDetailsOfPrimarySeg.TextTipAppearance = TipAppearance2
        Me.SprDetailsOfPrimarySeg.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprDetailsOfPrimarySeg_Sheet1
        '
        Me.SprDetailsOfPrimarySeg_Sheet1.Reset()
        Me.SprDetailsOfPrimarySeg_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprDetailsOfPrimarySeg_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDetailsOfPrimarySeg_Sheet1.ColumnCount = 20
        Me.SprDetailsOfPrimarySeg_Sheet1.RowCount = 23
        Me.SprDetailsOfPrimarySeg_Sheet1.RowHeader.ColumnCount = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 0).CellType = TextCellType1
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 0).Value = "          PrimaryReportableSegments1Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReportabl" &
    "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 9).TabStop = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResults" &
    "PrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS1" &
    "6BorrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportab" &
    "leSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(0, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRep" &
    "ortableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 0).CellType = TextCellType2
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 0).Value = "          PrimaryReportableSegments2Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 1).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 1).Tag = "NatureOfPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 2).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 2).Tag = "RevenuePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 3).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 3).Tag = "RevenuesFromTransactionsWithOtherReportableSegmentsOfSameEnterprisePrimaryReportabl" &
    "eSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 4).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 4).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 4).Tag = "RevenuesFromExternalCustomersAndTransactionsWithOtherReportableSegmentsOfSameEnterp" &
    "risePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 4).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 5).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 5).Tag = "SegmentResultPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 6).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 6).Tag = "AssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 7).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 7).Tag = "LiabilitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 8).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 8).Tag = "CostIncurredToAcquireTangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 9).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 9).Tag = "CostIncurredToAcquireIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 10).Formula = "RC[-2]+RC[-1]"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 10).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 10).TabStop = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 10).Tag = "CostIncurredToAcquireTangibleAndIntangibleAssetsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 10).Value = 0
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 11).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 11).Tag = "DepreciationAndAmortisationExpensePrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 12).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 12).Tag = "NoncashItemsOtherThanDepreciationAndAmortizationIncludedInArrivingAtSegmentResults" &
    "PrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 13).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 13).Tag = "CashFlowsFromUsedInOperatingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 14).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 14).Tag = "CashFlowsFromUsedInInvestingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 15).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 15).Tag = "CashFlowsFromUsedInFinancingActivitiesPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 16).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 16).Tag = "DescriptionOfMaterialReconcilingItemsPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 17).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 17).Tag = "DescriptionOfFactThatSegmentResultHasBeenArrivedAtAfterConsideringInterestAsPerAS1" &
    "6BorrowingCostPrimaryReportableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 18).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 18).Tag = "DescriptionOfTypesOfProductsAndServicesIncludedInEachReportedSegmentPrimaryReportab" &
    "leSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 19).Locked = False
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(1, 19).Tag = "DescriptionOfCompositionOfGeographySegmentsIncludedInEachReportedSegmentPrimaryRep" &
    "ortableSegment"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 0).CellType = TextCellType6
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 0).Locked = True
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 0).Value = "          PrimaryReportableSegments3Member"
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.SprDetailsOfPrimarySeg_Sheet1.Cells.Get(2, 1).Locked = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
        InitializeComponentPart8()
    End Sub
End Class
