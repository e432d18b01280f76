Partial Class frmNoteEmployeeBenefits
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder7 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder8 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim LineBorder9 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim LineBorder10 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder11 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder12 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder13 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder14 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder15 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder16 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder17 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder18 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder19 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder20 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder21 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder22 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder23 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder24 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder25 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder26 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder27 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder28 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder29 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder30 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder31 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder32 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder33 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder34 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder35 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder36 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder37 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder38 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder39 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder40 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder41 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder42 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder43 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder44 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType23 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder45 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType24 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder46 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder47 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder48 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder49 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder50 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType25 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder51 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType26 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder52 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder53 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType27 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder54 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType28 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder55 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder56 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder57 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder58 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim LineBorder59 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim TextCellType29 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder60 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim TextCellType30 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.Panel400800 = New System.Windows.Forms.Panel()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.sprNotes = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprNotes_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblEmployeeBenefits = New System.Windows.Forms.Label()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.grpDetailsOfEmployeeBenefits = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataDefinedBenefitPlans = New System.Windows.Forms.Button()
        Me.btnDeleteDefinedBenefitPlans = New System.Windows.Forms.Button()
        Me.sprEmployeeBenefits = New FarPoint.Win.Spread.FpSpread()
        Me.sprEmployeeBenefits_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.btnValidateData = New System.Windows.Forms.Button()
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.grpText.SuspendLayout()
        Me.grpDetailsOfEmployeeBenefits.SuspendLayout()
        CType(Me.sprEmployeeBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEmployeeBenefits_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel400800
        '
        Me.Panel400800.Location = New System.Drawing.Point(3, 701)
        Me.Panel400800.Name = "Panel400800"
        Me.Panel400800.Size = New System.Drawing.Size(10, 28)
        Me.Panel400800.TabIndex = 0
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'sprNotes
        '
        Me.sprNotes.About = "3.0.2004.2005"
        Me.sprNotes.AccessibleDescription = "sprNotes, Sheet1, Row 0, Column 0, DisclosureOfEmployeeBenefitsExplanatoryTextBl" & _
    "ock"
        Me.sprNotes.AllowDragDrop = True
        Me.sprNotes.BackColor = System.Drawing.SystemColors.Window
        Me.sprNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprNotes.EditModeReplace = True
        Me.sprNotes.HorizontalScrollBarHeight = 1
        Me.sprNotes.Location = New System.Drawing.Point(5, 74)
        Me.sprNotes.Name = "sprNotes"
        Me.sprNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNotes.RowSplitBoxPolicy = FarPoint.Win.Spread.SplitBoxPolicy.Never
        Me.sprNotes.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotes_Sheet1})
        Me.sprNotes.Size = New System.Drawing.Size(795, 533)
        Me.sprNotes.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNotes.TextTipAppearance = TipAppearance1
        Me.sprNotes.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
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
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        'Formulas and custom names must be loaded with R1C1 reference style
        Me.sprNotes_Sheet1.ColumnCount = 4
        Me.sprNotes_Sheet1.RowCount = 20
        Me.sprNotes_Sheet1.RowHeader.ColumnCount = 0
        Me.sprNotes_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Border = LineBorder1
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfEmployeeBenefitsExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(0, 1).Border = LineBorder2
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprNotes_Sheet1.Cells.Get(0, 1).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(0, 2).Border = LineBorder3
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprNotes_Sheet1.Cells.Get(0, 2).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Border = LineBorder4
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Value = "     DisclosureOfDefinedBenefitPlansAbstract"
        Me.sprNotes_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Border = LineBorder5
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(1, 1).CellType = TextCellType1
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(1, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Border = LineBorder6
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(1, 2).CellType = TextCellType2
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(1, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(1, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Border = LineBorder7
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Value = "          DisclosureOfDefinedBenefitPlansTable"
        Me.sprNotes_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(2, 1).Border = LineBorder8
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(2, 1).CellType = ButtonCellType1
        Me.sprNotes_Sheet1.Cells.Get(2, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(2, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(2, 2).Border = LineBorder9
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "Details"
        Me.sprNotes_Sheet1.Cells.Get(2, 2).CellType = ButtonCellType2
        Me.sprNotes_Sheet1.Cells.Get(2, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(2, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Border = LineBorder10
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Value = "             DescriptionOfFactThatMultiemployerPlanIsDefinedBenefitPlanButAccountedAsDefine" & _
    "dContributionPlan"
        Me.sprNotes_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(3, 1).Border = LineBorder11
        TextCellType3.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(3, 1).CellType = TextCellType3
        Me.sprNotes_Sheet1.Cells.Get(3, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(3, 2).Border = LineBorder12
        TextCellType4.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(3, 2).CellType = TextCellType4
        Me.sprNotes_Sheet1.Cells.Get(3, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Border = LineBorder13
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Value = "             DescriptionOfReasonWhySufficientInformationIsNotAvailableToAccountForMultiemp" & _
    "loyerPlanAsDefinedBenefitPlan"
        Me.sprNotes_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(4, 1).Border = LineBorder14
        TextCellType5.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(4, 1).CellType = TextCellType5
        Me.sprNotes_Sheet1.Cells.Get(4, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(4, 2).Border = LineBorder15
        TextCellType6.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(4, 2).CellType = TextCellType6
        Me.sprNotes_Sheet1.Cells.Get(4, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Border = LineBorder16
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Value = "             DescriptionOfInformationAboutSurplusOrDeficitOfMultiemployerPlan"
        Me.sprNotes_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(5, 1).Border = LineBorder17
        TextCellType7.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(5, 1).CellType = TextCellType7
        Me.sprNotes_Sheet1.Cells.Get(5, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(5, 2).Border = LineBorder18
        TextCellType8.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(5, 2).CellType = TextCellType8
        Me.sprNotes_Sheet1.Cells.Get(5, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Border = LineBorder19
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Value = "             DescriptionOfBasisUsedToDetermineSurplusOrDeficitOfMultiemployerPlan"
        Me.sprNotes_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(6, 1).Border = LineBorder20
        TextCellType9.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(6, 1).CellType = TextCellType9
        Me.sprNotes_Sheet1.Cells.Get(6, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(6, 2).Border = LineBorder21
        TextCellType10.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(6, 2).CellType = TextCellType10
        Me.sprNotes_Sheet1.Cells.Get(6, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Border = LineBorder22
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Value = "             DescriptionOfImplicationsOfSurplusOrDeficitOnMultiemployerPlanForEnterprise"
        Me.sprNotes_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(7, 1).Border = LineBorder23
        TextCellType11.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(7, 1).CellType = TextCellType11
        Me.sprNotes_Sheet1.Cells.Get(7, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(7, 2).Border = LineBorder24
        TextCellType12.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(7, 2).CellType = TextCellType12
        Me.sprNotes_Sheet1.Cells.Get(7, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Border = LineBorder25
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Value = "          DescriptionOfRelatedPartyTransactionsInRelationToPostemploymentBenefitPlansAbst" & _
    "ract"
        Me.sprNotes_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Border = LineBorder26
        TextCellType13.MaxLength = 0
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(8, 1).CellType = TextCellType13
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(8, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(8, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Border = LineBorder27
        TextCellType14.MaxLength = 0
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(8, 2).CellType = TextCellType14
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(8, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(8, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Border = LineBorder28
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Value = "                  InformationAboutRelatedPartyTransactionsWithPostemploymentBenefitPlans"
        Me.sprNotes_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(9, 1).Border = LineBorder29
        TextCellType15.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(9, 1).CellType = TextCellType15
        Me.sprNotes_Sheet1.Cells.Get(9, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(9, 2).Border = LineBorder30
        TextCellType16.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(9, 2).CellType = TextCellType16
        Me.sprNotes_Sheet1.Cells.Get(9, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Border = LineBorder31
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Value = "                  InformationAboutPostemploymentBenefitsForKeyManagementPersonnel"
        Me.sprNotes_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(10, 1).Border = LineBorder32
        TextCellType17.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(10, 1).CellType = TextCellType17
        Me.sprNotes_Sheet1.Cells.Get(10, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(10, 2).Border = LineBorder33
        TextCellType18.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(10, 2).CellType = TextCellType18
        Me.sprNotes_Sheet1.Cells.Get(10, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Border = LineBorder34
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Value = "     DetailsOnTerminationBenefitsAbstract"
        Me.sprNotes_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 1).Border = LineBorder35
        NumberCellType1.MaximumValue = 9.9999999999999E+13R
        NumberCellType1.MinimumValue = -9.99999999999999E+12R
        Me.sprNotes_Sheet1.Cells.Get(11, 1).CellType = NumberCellType1
        Me.sprNotes_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(11, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 2).Border = LineBorder36
        NumberCellType2.MaximumValue = 9.9999999999999E+13R
        NumberCellType2.MinimumValue = -9.99999999999999E+12R
        Me.sprNotes_Sheet1.Cells.Get(11, 2).CellType = NumberCellType2
        Me.sprNotes_Sheet1.Cells.Get(11, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(11, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(11, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Border = LineBorder37
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Value = "              DescriptionOfNatureOfObligationTerminationBenefitsContingentLiability"
        Me.sprNotes_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(12, 1).Border = LineBorder38
        TextCellType19.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(12, 1).CellType = TextCellType19
        Me.sprNotes_Sheet1.Cells.Get(12, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(12, 2).Border = LineBorder39
        TextCellType20.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(12, 2).CellType = TextCellType20
        Me.sprNotes_Sheet1.Cells.Get(12, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Border = LineBorder40
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Value = "              DescriptionOfInformationAboutTerminationBenefitsForKeyManagementPersonnel"
        Me.sprNotes_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(13, 1).Border = LineBorder41
        TextCellType21.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(13, 1).CellType = TextCellType21
        Me.sprNotes_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(13, 2).Border = LineBorder42
        TextCellType22.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(13, 2).CellType = TextCellType22
        Me.sprNotes_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Border = LineBorder43
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Value = "              DescriptionOfNatureOfTerminationBenefitsExpense"
        Me.sprNotes_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(14, 1).Border = LineBorder44
        TextCellType23.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(14, 1).CellType = TextCellType23
        Me.sprNotes_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(14, 2).Border = LineBorder45
        TextCellType24.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(14, 2).CellType = TextCellType24
        Me.sprNotes_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Border = LineBorder46
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Value = "              TerminationBenefitsExpense"
        Me.sprNotes_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(15, 1).Border = LineBorder47
        NumberCellType3.MaximumValue = 9.9999999999999E+13R
        NumberCellType3.MinimumValue = -9.99999999999999E+12R
        Me.sprNotes_Sheet1.Cells.Get(15, 1).CellType = NumberCellType3
        Me.sprNotes_Sheet1.Cells.Get(15, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(15, 2).Border = LineBorder48
        NumberCellType4.MaximumValue = 9.9999999999999E+13R
        NumberCellType4.MinimumValue = -9.99999999999999E+12R
        Me.sprNotes_Sheet1.Cells.Get(15, 2).CellType = NumberCellType4
        Me.sprNotes_Sheet1.Cells.Get(15, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Border = LineBorder49
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Value = "       DescriptionOfInformationShortTermEmployeeBenefitsForKeyManagementPersonnel"
        Me.sprNotes_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(16, 1).Border = LineBorder50
        TextCellType25.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(16, 1).CellType = TextCellType25
        Me.sprNotes_Sheet1.Cells.Get(16, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(16, 2).Border = LineBorder51
        TextCellType26.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(16, 2).CellType = TextCellType26
        Me.sprNotes_Sheet1.Cells.Get(16, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Border = LineBorder52
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(17, 0).Value = "     DetailsOfDefinedContributionPlansAbstract"
        Me.sprNotes_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(17, 1).Border = LineBorder53
        TextCellType27.MaxLength = 0
        TextCellType27.Multiline = True
        TextCellType27.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(17, 1).CellType = TextCellType27
        Me.sprNotes_Sheet1.Cells.Get(17, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(17, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(17, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(17, 2).Border = LineBorder54
        TextCellType28.MaxLength = 0
        TextCellType28.Multiline = True
        TextCellType28.WordWrap = True
        Me.sprNotes_Sheet1.Cells.Get(17, 2).CellType = TextCellType28
        Me.sprNotes_Sheet1.Cells.Get(17, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(17, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(17, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Border = LineBorder55
        Me.sprNotes_Sheet1.Cells.Get(18, 0).Value = "              AmountRecognisedAsExpenseForDefinedContributionPlans"
        Me.sprNotes_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(18, 1).Border = LineBorder56
        NumberCellType5.MaximumValue = 9.9999999999999E+13R
        NumberCellType5.MinimumValue = -9.99999999999999E+12R
        Me.sprNotes_Sheet1.Cells.Get(18, 1).CellType = NumberCellType5
        Me.sprNotes_Sheet1.Cells.Get(18, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(18, 2).Border = LineBorder57
        NumberCellType6.MaximumValue = 9.9999999999999E+13R
        NumberCellType6.MinimumValue = -9.99999999999999E+12R
        Me.sprNotes_Sheet1.Cells.Get(18, 2).CellType = NumberCellType6
        Me.sprNotes_Sheet1.Cells.Get(18, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Border = LineBorder58
        Me.sprNotes_Sheet1.Cells.Get(19, 0).Value = "              DescriptionOfInformationOnDefinedContributionPlansForKeyManagementPersonnel"
        Me.sprNotes_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(19, 1).Border = LineBorder59
        TextCellType29.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(19, 1).CellType = TextCellType29
        Me.sprNotes_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(19, 2).Border = LineBorder60
        TextCellType30.MaxLength = 0
        Me.sprNotes_Sheet1.Cells.Get(19, 2).CellType = TextCellType30
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprNotes_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprNotes_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprNotes_Sheet1.Columns.Get(0).Locked = False
        Me.sprNotes_Sheet1.Columns.Get(0).TabStop = False
        Me.sprNotes_Sheet1.Columns.Get(0).Width = 532.0!
        Me.sprNotes_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprNotes_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprNotes_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprNotes_Sheet1.Columns.Get(2).Width = 130.0!
        Me.sprNotes_Sheet1.Columns.Get(3).Visible = False
        Me.sprNotes_Sheet1.FrozenColumnCount = 1
        Me.sprNotes_Sheet1.PrintInfo.Footer = ""
        Me.sprNotes_Sheet1.PrintInfo.Header = ""
        Me.sprNotes_Sheet1.PrintInfo.JobName = ""
        Me.sprNotes_Sheet1.PrintInfo.Printer = ""
        Me.sprNotes_Sheet1.PrintInfo.UseMax = False
        Me.sprNotes_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprNotes_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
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
        Me.sprNotes_Sheet1.Rows.Get(15).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(15).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(16).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(16).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(17).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(18).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(18).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.Rows.Get(19).Height = 25.0!
        Me.sprNotes_Sheet1.Rows.Get(19).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprNotes.SetViewportLeftColumn(0, 0, 1)
        Me.sprNotes.SetActiveViewport(0, 0, -1)
        '
        'lblEmployeeBenefits
        '
        Me.lblEmployeeBenefits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeeBenefits.Location = New System.Drawing.Point(-4, 2)
        Me.lblEmployeeBenefits.Name = "lblEmployeeBenefits"
        Me.lblEmployeeBenefits.Size = New System.Drawing.Size(1024, 17)
        Me.lblEmployeeBenefits.TabIndex = 15
        Me.lblEmployeeBenefits.Text = "[201200] Notes - Employee Benefits"
        Me.lblEmployeeBenefits.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(144, 4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 52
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
        Me.grpFootNote.Controls.Add(Me.Label10)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(57, 439)
        Me.grpFootNote.Name = "grpFootNote"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub
End Class
