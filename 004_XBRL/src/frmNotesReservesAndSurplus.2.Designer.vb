Partial Class frmNotesReservesAndSurplus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.lblReserveAndSurplus = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.sprReservesAndSurplus = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDiscloserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprReservesAndSurplus_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.sprStatemetofChangesInReserves_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.sprStatemetofChangesInReserves = New FarPoint.Win.Spread.FpSpread()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.grpDetailsOfChangesinReserves = New System.Windows.Forms.GroupBox()
        Me.btnDeleteChangesInReserves = New System.Windows.Forms.Button()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        CType(Me.sprReservesAndSurplus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprReservesAndSurplus_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.grpFootNote.SuspendLayout()
        Me.grpText.SuspendLayout()
        CType(Me.sprStatemetofChangesInReserves_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprStatemetofChangesInReserves, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDetailsOfChangesinReserves.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblReserveAndSurplus
        '
        Me.lblReserveAndSurplus.AutoSize = True
        Me.lblReserveAndSurplus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReserveAndSurplus.Location = New System.Drawing.Point(460, 7)
        Me.lblReserveAndSurplus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblReserveAndSurplus.Name = "lblReserveAndSurplus"
        Me.lblReserveAndSurplus.Size = New System.Drawing.Size(340, 20)
        Me.lblReserveAndSurplus.TabIndex = 15
        Me.lblReserveAndSurplus.Text = "[200200] Notes - Reserves and Surplus"
        Me.lblReserveAndSurplus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(8, 4)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 28)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'sprReservesAndSurplus
        '
        Me.sprReservesAndSurplus.About = "3.0.2004.2005"
        Me.sprReservesAndSurplus.AccessibleDescription = "sprReservesAndSurplus, Sheet1, Row 0, Column 0, "
        Me.sprReservesAndSurplus.BackColor = System.Drawing.SystemColors.Control
        Me.sprReservesAndSurplus.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprReservesAndSurplus.EditModeReplace = True
        Me.sprReservesAndSurplus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprReservesAndSurplus.Location = New System.Drawing.Point(7, 86)
        Me.sprReservesAndSurplus.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprReservesAndSurplus.Name = "sprReservesAndSurplus"
        Me.sprReservesAndSurplus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprReservesAndSurplus.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprReservesAndSurplus_Sheet1})
        Me.sprReservesAndSurplus.Size = New System.Drawing.Size(1059, 256)
        Me.sprReservesAndSurplus.TabIndex = 19
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprReservesAndSurplus.TextTipAppearance = TipAppearance1
        Me.sprReservesAndSurplus.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDiscloserToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(267, 52)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDiscloserToolStripMenuItem
        '
        Me.ViewDiscloserToolStripMenuItem.Name = "ViewDiscloserToolStripMenuItem"
        Me.ViewDiscloserToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.ViewDiscloserToolStripMenuItem.Text = "View Discloser"
        '
        'sprReservesAndSurplus_Sheet1
        '
        Me.sprReservesAndSurplus_Sheet1.Reset()
        Me.sprReservesAndSurplus_Sheet1.SheetName = "Sheet1"
        Me.sprReservesAndSurplus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprReservesAndSurplus_Sheet1.ColumnCount = 3
        Me.sprReservesAndSurplus_Sheet1.RowCount = 8
        Me.sprReservesAndSurplus_Sheet1.RowHeader.ColumnCount = 0
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfNotesOnReservesExplanatoryTextBlock"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 0).Value = "     StatementOfChangesInReservesAbstract"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType1.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 1).CellType = NumberCellType1
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType2.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 2).CellType = NumberCellType2
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 0).Value = "          StatementOfChangesInReservesTable"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 2
        ButtonCellType1.Text = "Details"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 1).CellType = ButtonCellType1
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 1).Locked = False
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 2
        ButtonCellType2.Text = "Details"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 2).CellType = ButtonCellType2
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 2).Locked = False
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 0).Value = "               ComponentsOfReservesAxis"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType3.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 1).CellType = NumberCellType3
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType4.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 2).CellType = NumberCellType4
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 0).Value = "     DetailsOfAggregateAmountSetAsideOrProposedToBeSetAsideToReserveAbstract"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType18.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 1).CellType = NumberCellType18
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        NumberCellType19.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 2).CellType = NumberCellType19
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 2).Locked = True
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(5, 0).Value = "          AggregateAmountSetAsideOrProposedToBeSetAsideToReserve"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType20.DecimalPlaces = 2
        NumberCellType20.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(5, 1).CellType = NumberCellType20
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType21.DecimalPlaces = 2
        NumberCellType21.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(5, 2).CellType = NumberCellType21
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(6, 0).Value = "          AggregateAmountsWithdrawnFromSuchReservesSetAside"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(6, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType22.DecimalPlaces = 2
        NumberCellType22.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(6, 1).CellType = NumberCellType22
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        NumberCellType23.DecimalPlaces = 2
        NumberCellType23.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(6, 2).CellType = NumberCellType23
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 0).Border = LineBorder1
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 0).Value = "     ShareReservesJointVentures"
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 1).Border = LineBorder2
        NumberCellType24.DecimalPlaces = 2
        NumberCellType24.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 1).CellType = NumberCellType24
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 2).Border = LineBorder3
        NumberCellType25.DecimalPlaces = 2
        NumberCellType25.MaximumValue = 9.9999999999999E+11R
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 2).CellType = NumberCellType25
        Me.sprReservesAndSurplus_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprReservesAndSurplus_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprReservesAndSurplus_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprReservesAndSurplus_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprReservesAndSurplus_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprReservesAndSurplus_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprReservesAndSurplus_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(0).Border = LineBorder4
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(0).Locked = False
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(0).TabStop = False
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(0).Width = 515.0!
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(1).Border = LineBorder5
        NumberCellType26.MaximumValue = 9.9999999999999E+13R
        NumberCellType26.MinimumValue = -9.9999999999999E+13R
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(1).CellType = NumberCellType26
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(2).Border = LineBorder6
        NumberCellType27.MaximumValue = 9.9999999999999E+13R
        NumberCellType27.MinimumValue = -9.9999999999999E+13R
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(2).CellType = NumberCellType27
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprReservesAndSurplus_Sheet1.Columns.Get(2).Width = 130.0!
        Me.sprReservesAndSurplus_Sheet1.FrozenColumnCount = 1
        Me.sprReservesAndSurplus_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprReservesAndSurplus_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprReservesAndSurplus_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(3).Visible = False
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprReservesAndSurplus_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprReservesAndSurplus_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprReservesAndSurplus_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprReservesAndSurplus.SetViewportLeftColumn(0, 0, 1)
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(1076, 86)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(273, 127)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(11, 21)
        Me.txtRule.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(248, 98)
        Me.txtRule.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(1076, 218)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(273, 119)
        Me.GroupBox4.TabIndex = 25
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element reference as per taxanomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(11, 23)
        Me.txtDefination.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(248, 85)
        Me.txtDefination.TabIndex = 1
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrint.Location = New System.Drawing.Point(181, 4)
        Me.btnPreviewPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(120, 28)
        Me.btnPreviewPrint.TabIndex = 78
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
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
        Me.grpFootNote.Controls.Add(Me.Label13)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(264, 206)
        Me.grpFootNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Size = New System.Drawing.Size(680, 283)
        Me.grpFootNote.TabIndex = 92
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(91, 247)
        Me.lblColumn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(66, 17)
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(13, 247)
        Me.lblRow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(66, 17)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(424, 245)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 31)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(296, 245)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 31)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(168, 245)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(120, 31)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(23, 108)
        Me.txtFootNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(638, 135)
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(159, 71)
        Me.lblFootNoteFY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(504, 30)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(19, 71)
        Me.Label13.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(112, 17)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(159, 28)
        Me.lblElementName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(504, 30)
        Me.lblElementName.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(19, 28)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'lblFillFrom
        '
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(569, 48)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(177, 17)
        Me.lblFillFrom.TabIndex = 98
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(95, 4)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 28)
        Me.btnDelete.TabIndex = 99
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(1076, 338)
        Me.grpText.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpText.Name = "grpText"
        Me.grpText.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpText.Size = New System.Drawing.Size(273, 240)
        Me.grpText.TabIndex = 100
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        Me.grpText.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(73, 204)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(124, 28)
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Assign &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(11, 20)
        Me.txtNotetext.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(248, 178)
        Me.txtNotetext.TabIndex = 0
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(444, 27)
        Me.lblstatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(467, 21)
        Me.lblstatus.TabIndex = 111
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 25)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(129, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Financial Year : "
        Me.Label1.Visible = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Black
        Me.btnclose.Location = New System.Drawing.Point(723, 25)
        Me.btnclose.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(100, 32)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&Close"
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'lblFY
        '
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(207, 25)
        Me.lblFY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(169, 26)
        Me.lblFY.TabIndex = 4
        Me.lblFY.Visible = False
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(423, 25)
        Me.Button1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(188, 32)
        Me.Button1.TabIndex = 62
        Me.Button1.Text = "&Preview / Print"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(4, 681)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(254, 34)
        Me.Label2.TabIndex = 114
        Me.Label2.Text = "Note : Fields with * are Mandatory" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'sprStatemetofChangesInReserves_Sheet1
        '
        Me.sprStatemetofChangesInReserves_Sheet1.Reset()
        Me.sprStatemetofChangesInReserves_Sheet1.SheetName = "Sheet1"
        Me.sprStatemetofChangesInReserves_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprStatemetofChangesInReserves_Sheet1.ColumnCount = 34
        Me.sprStatemetofChangesInReserves_Sheet1.ColumnHeader.RowCount = 2
        Me.sprStatemetofChangesInReserves_Sheet1.RowCount = 27
        Me.sprStatemetofChangesInReserves_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 0).Value = "     ReservesMember"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 1).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 1).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 1).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 2).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 2).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 2).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 3).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 3).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 3).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 4).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 4).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 4).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 5).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 5).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 5).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 6).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 6).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 6).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 6).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 6).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 6).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 7).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 7).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 7).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 7).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 7).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 7).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 8).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 8).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 8).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 8).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 8).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 8).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 9).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 9).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 9).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 9).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 9).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 9).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 10).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 10).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 10).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 10).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 10).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 10).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 11).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 11).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 11).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 11).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 11).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 11).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 12).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 12).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 12).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 12).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 12).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 12).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 13).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 13).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 13).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 13).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 13).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 13).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 14).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 14).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 14).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 14).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 14).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 14).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 15).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 15).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 15).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 15).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 15).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 15).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 16).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 16).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 16).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 16).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 16).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 16).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 17).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 17).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 17).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 17).Locked = True
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 17).Tag = "ReservesOpening"
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 17).Value = 0.0R
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 18).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 18).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprStatemetofChangesInReserves_Sheet1.Cells.Get(0, 18).Formula = "R[1]C+R[2]C+R[3]C+R[4]C+R[5]C+R[6]C+R[9]C+R[10]C+R[11]C+R[12]C+R[13]C+R[24]C+R[2" & "5]C+R[26]C"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub

End Class
