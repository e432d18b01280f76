<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostProductActivityGroup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType3 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType4 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType2 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim RichTextCellType5 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType6 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType4 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder1 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim LineBorder2 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder3 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder4 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder5 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder6 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostProductActivityGroup))
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType5 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim ButtonCellType6 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim RichTextCellType7 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType8 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder7 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, True, True, True, False)
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder8 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder9 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder10 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame)
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SheetView1 = New FarPoint.Win.Spread.SheetView()
        Me.PanelProductORActivity = New System.Windows.Forms.Panel()
        Me.lnProductGroup = New System.Windows.Forms.LinkLabel()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnPreviewPrintDetails = New System.Windows.Forms.Button()
        Me.sprDetailsProductORActivity = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDetailsProductORActivity_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.sprProductActivityMain = New FarPoint.Win.Spread.FpSpread()
        Me.sprProductActivityMain_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.GroupBox4.SuspendLayout
        Me.GroupBox3.SuspendLayout
        Me.ContextMenuStrip1.SuspendLayout
        CType(Me.SheetView1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.PanelProductORActivity.SuspendLayout
        CType(Me.sprDetailsProductORActivity,System.ComponentModel.ISupportInitialize).BeginInit
        Me.ContextMenuStrip2.SuspendLayout
        CType(Me.sprDetailsProductORActivity_Sheet1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpText.SuspendLayout
        CType(Me.sprProductActivityMain,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.sprProductActivityMain_Sheet1,System.ComponentModel.ISupportInitialize).BeginInit
        Me.grpFootNote.SuspendLayout
        Me.SuspendLayout
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblstatus.Location = New System.Drawing.Point(7, 39)
        Me.lblstatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1365, 21)
        Me.lblstatus.TabIndex = 136
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = false
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.txtRule.Location = New System.Drawing.Point(11, 21)
        Me.txtRule.Margin = New System.Windows.Forms.Padding(4)
        Me.txtRule.Multiline = true
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(248, 86)
        Me.txtRule.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(1076, 218)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox4.Size = New System.Drawing.Size(273, 124)
        Me.GroupBox4.TabIndex = 141
        Me.GroupBox4.TabStop = false
        Me.GroupBox4.Text = "Element Reference as per Taxanomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255,Byte),Integer), CType(CType(255,Byte),Integer), CType(CType(192,Byte),Integer))
        Me.txtDefination.Location = New System.Drawing.Point(11, 21)
        Me.txtDefination.Margin = New System.Windows.Forms.Padding(4)
        Me.txtDefination.Multiline = true
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(248, 86)
        Me.txtDefination.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(1076, 86)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBox3.Size = New System.Drawing.Size(273, 124)
        Me.GroupBox3.TabIndex = 140
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(103, 6)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 28)
        Me.btnDelete.TabIndex = 135
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = true
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(7, 64)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1365, 21)
        Me.lblFillFrom.TabIndex = 134
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = false
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(189, 6)
        Me.btnPreviewPrint.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(120, 28)
        Me.btnPreviewPrint.TabIndex = 133
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = true
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(16, 6)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 28)
        Me.btnSave.TabIndex = 131
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = true
        '
        'lblHeading
        '
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblHeading.Location = New System.Drawing.Point(7, 12)
        Me.lblHeading.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(1365, 21)
        Me.lblHeading.TabIndex = 132
        Me.lblHeading.Text = "[100320] Product or Activity Group"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'SheetView1
        '
        Me.SheetView1.Reset
        Me.SheetView1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SheetView1.ColumnCount = 3
        Me.SheetView1.RowCount = 9
        Me.SheetView1.RowHeader.ColumnCount = 0
        Me.SheetView1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(0, 0).Value = "DisclosureOfNotesOnOtherProvisionsContingentLiabilitiesAndContingentAssetsExpl"& _ 
    "anatoryTextBlock"
        Me.SheetView1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Top
        Me.SheetView1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = true
        RichTextCellType1.WordWrap = true
        Me.SheetView1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.SheetView1.Cells.Get(0, 1).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = true
        RichTextCellType2.WordWrap = true
        Me.SheetView1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.SheetView1.Cells.Get(0, 2).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(1, 0).Tag = "6646"
        Me.SheetView1.Cells.Get(1, 0).Value = "     DisclosureOfOtherProvisionsExplanatoryTextBlock"
        Me.SheetView1.Cells.Get(1, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType3.MaxLength = 0
        RichTextCellType3.Multiline = true
        RichTextCellType3.WordWrap = true
        Me.SheetView1.Cells.Get(1, 1).CellType = RichTextCellType3
        Me.SheetView1.Cells.Get(1, 1).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(1, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType4.MaxLength = 0
        RichTextCellType4.Multiline = true
        RichTextCellType4.WordWrap = true
        Me.SheetView1.Cells.Get(1, 2).CellType = RichTextCellType4
        Me.SheetView1.Cells.Get(1, 2).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(2, 0).Value = "               DisclosureOfOtherProvisionsAbstract"
        Me.SheetView1.Cells.Get(2, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.SheetView1.Cells.Get(2, 1).Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(2, 1).Locked = true
        Me.SheetView1.Cells.Get(2, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.SheetView1.Cells.Get(2, 2).Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(2, 2).Locked = true
        Me.SheetView1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(3, 0).Value = "                    DisclosureOfOtherProvisionsTable"
        Me.SheetView1.Cells.Get(3, 1).BackColor = System.Drawing.SystemColors.Window
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.SheetView1.Cells.Get(3, 1).CellType = ButtonCellType1
        Me.SheetView1.Cells.Get(3, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(3, 2).BackColor = System.Drawing.SystemColors.Window
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.Text = "Details"
        Me.SheetView1.Cells.Get(3, 2).CellType = ButtonCellType2
        Me.SheetView1.Cells.Get(3, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.SheetView1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(4, 0).Tag = "44444"
        Me.SheetView1.Cells.Get(4, 0).Value = "     DisclosureOfContingentLiabilitiesExplanatoryTextBlock"
        Me.SheetView1.Cells.Get(4, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType5.MaxLength = 0
        RichTextCellType5.Multiline = true
        RichTextCellType5.WordWrap = true
        Me.SheetView1.Cells.Get(4, 1).CellType = RichTextCellType5
        Me.SheetView1.Cells.Get(4, 1).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(4, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType6.MaxLength = 0
        RichTextCellType6.Multiline = true
        RichTextCellType6.WordWrap = true
        Me.SheetView1.Cells.Get(4, 2).CellType = RichTextCellType6
        Me.SheetView1.Cells.Get(4, 2).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(5, 0).Value = "               DisclosureOfContingentLiabilitiesAbstract"
        Me.SheetView1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.SheetView1.Cells.Get(5, 1).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        Me.SheetView1.Cells.Get(5, 2).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(6, 0).Value = "                    DisclosureOfContingentLiabilitiesTable"
        Me.SheetView1.Cells.Get(6, 1).BackColor = System.Drawing.SystemColors.Window
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "Details"
        Me.SheetView1.Cells.Get(6, 1).CellType = ButtonCellType3
        Me.SheetView1.Cells.Get(6, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.SheetView1.Cells.Get(6, 2).BackColor = System.Drawing.SystemColors.Window
        ButtonCellType4.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType4.Text = "Details"
        Me.SheetView1.Cells.Get(6, 2).CellType = ButtonCellType4
        Me.SheetView1.Cells.Get(6, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold)
        Me.SheetView1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(7, 0).Value = "     InformationAboutContingentLiabilitiesThatDisclosureIsNotPracticable"
        Me.SheetView1.Cells.Get(7, 1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = true
        TextCellType1.WordWrap = true
        Me.SheetView1.Cells.Get(7, 1).CellType = TextCellType1
        Me.SheetView1.Cells.Get(7, 1).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(7, 2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = true
        TextCellType2.WordWrap = true
        Me.SheetView1.Cells.Get(7, 2).CellType = TextCellType2
        Me.SheetView1.Cells.Get(7, 2).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(195,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Cells.Get(8, 0).Border = LineBorder1
        Me.SheetView1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.Cells.Get(8, 0).Value = "     ExplanationOfReasonForNondisclosureOfInformationRegardingContingentLiability"
        Me.SheetView1.Cells.Get(8, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.SheetView1.Cells.Get(8, 1).Border = LineBorder2
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = true
        TextCellType3.WordWrap = true
        Me.SheetView1.Cells.Get(8, 1).CellType = TextCellType3
        Me.SheetView1.Cells.Get(8, 1).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.Cells.Get(8, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.SheetView1.Cells.Get(8, 2).Border = LineBorder3
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = true
        TextCellType4.WordWrap = true
        Me.SheetView1.Cells.Get(8, 2).CellType = TextCellType4
        Me.SheetView1.Cells.Get(8, 2).Font = New System.Drawing.Font("Times New Roman", 9.75!)
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.SheetView1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.SheetView1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.SheetView1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217,Byte),Integer), CType(CType(188,Byte),Integer), CType(CType(252,Byte),Integer))
        Me.SheetView1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SheetView1.ColumnHeader.Rows.Get(0).Height = 28!
        Me.SheetView1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.SheetView1.Columns.Get(0).Border = LineBorder4
        Me.SheetView1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.SheetView1.Columns.Get(0).Label = "Element Name"
        Me.SheetView1.Columns.Get(0).Locked = true
        Me.SheetView1.Columns.Get(0).TabStop = false
        Me.SheetView1.Columns.Get(0).Tag = "1111"
        Me.SheetView1.Columns.Get(0).Width = 553!
        Me.SheetView1.Columns.Get(1).Border = LineBorder5
        TextCellType5.Multiline = true
        TextCellType5.WordWrap = true
        Me.SheetView1.Columns.Get(1).CellType = TextCellType5
        Me.SheetView1.Columns.Get(1).Label = "Current Year"
        Me.SheetView1.Columns.Get(1).Tag = "2222"
        Me.SheetView1.Columns.Get(1).Width = 120!
        Me.SheetView1.Columns.Get(2).Border = LineBorder6
        TextCellType6.Multiline = true
        TextCellType6.WordWrap = true
        Me.SheetView1.Columns.Get(2).CellType = TextCellType6
        Me.SheetView1.Columns.Get(2).Label = "Previous Year"
        Me.SheetView1.Columns.Get(2).Tag = "3333"
        Me.SheetView1.Columns.Get(2).Width = 120!
        Me.SheetView1.RowHeader.Columns.Default.Resizable = true
        Me.SheetView1.RowHeader.Visible = false
        Me.SheetView1.Rows.Get(0).Height = 61!
        Me.SheetView1.Rows.Get(1).Height = 45!
        Me.SheetView1.Rows.Get(2).Height = 21!
        Me.SheetView1.Rows.Get(3).Height = 22!
        Me.SheetView1.Rows.Get(4).Height = 45!
        Me.SheetView1.Rows.Get(7).Height = 22!
        Me.SheetView1.Rows.Get(8).Height = 23!
        Me.SheetView1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'PanelProductORActivity
        '
        Me.PanelProductORActivity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelProductORActivity.Controls.Add(Me.lnProductGroup)
        Me.PanelProductORActivity.Controls.Add(Me.txtTotal)
        Me.PanelProductORActivity.Controls.Add(Me.Label1)
        Me.PanelProductORActivity.Controls.Add(Me.btnPreviewPrintDetails)
        Me.PanelProductORActivity.Controls.Add(Me.sprDetailsProductORActivity)
        Me.PanelProductORActivity.Controls.Add(Me.Label6)
        Me.PanelProductORActivity.Location = New System.Drawing.Point(7, 485)
        Me.PanelProductORActivity.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelProductORActivity.Name = "PanelProductORActivity"
        Me.PanelProductORActivity.Size = New System.Drawing.Size(1341, 347)
        Me.PanelProductORActivity.TabIndex = 142
        '
        'lnProductGroup
        '
        Me.lnProductGroup.AutoSize = true
        Me.lnProductGroup.BackColor = System.Drawing.Color.Transparent
        Me.lnProductGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lnProductGroup.Location = New System.Drawing.Point(565, 11)
        Me.lnProductGroup.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnProductGroup.Name = "lnProductGroup"
        Me.lnProductGroup.Size = New System.Drawing.Size(145, 17)
        Me.lnProductGroup.TabIndex = 195
        Me.lnProductGroup.TabStop = true
        Me.lnProductGroup.Text = "Product Group List"
        Me.lnProductGroup.Visible = false
        '
        'txtTotal
        '
        Me.txtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.txtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtTotal.Location = New System.Drawing.Point(488, 316)
        Me.txtTotal.Margin = New System.Windows.Forms.Padding(4)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = true
        Me.txtTotal.Size = New System.Drawing.Size(163, 23)
        Me.txtTotal.TabIndex = 140
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 316)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(428, 17)
        Me.Label1.TabIndex = 136
        Me.Label1.Text = "Total Net operational revenue of product or activity group"
        '
        'btnPreviewPrintDetails
        '
        Me.btnPreviewPrintDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrintDetails.Location = New System.Drawing.Point(329, 5)
        Me.btnPreviewPrintDetails.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPreviewPrintDetails.Name = "btnPreviewPrintDetails"
        Me.btnPreviewPrintDetails.Size = New System.Drawing.Size(123, 28)
        Me.btnPreviewPrintDetails.TabIndex = 134
        Me.btnPreviewPrintDetails.Text = "&Preview / Print"
        Me.btnPreviewPrintDetails.UseVisualStyleBackColor = true
        '
        'sprDetailsProductORActivity
        '
        Me.sprDetailsProductORActivity.About = "3.0.2004.2005"
        Me.sprDetailsProductORActivity.AccessibleDescription = "sprDetailsProductORActivity, Sheet1, Row 0, Column 0, "
        Me.sprDetailsProductORActivity.BackColor = System.Drawing.SystemColors.Control
        Me.sprDetailsProductORActivity.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDetailsProductORActivity.EditModeReplace = true
        Me.sprDetailsProductORActivity.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sprDetailsProductORActivity.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDetailsProductORActivity.Location = New System.Drawing.Point(12, 37)
        Me.sprDetailsProductORActivity.Margin = New System.Windows.Forms.Padding(4)
        Me.sprDetailsProductORActivity.Name = "sprDetailsProductORActivity"
        Me.sprDetailsProductORActivity.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsProductORActivity.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsProductORActivity_Sheet1})
        Me.sprDetailsProductORActivity.Size = New System.Drawing.Size(1311, 274)
        Me.sprDetailsProductORActivity.TabIndex = 47
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsProductORActivity.TextTipAppearance = TipAppearance1
        Me.sprDetailsProductORActivity.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprDetailsProductORActivity.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(156, 28)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(155, 24)
        Me.ToolStripMenuItem1.Text = "&Delete Row"
        '
        'sprDetailsProductORActivity_Sheet1
        '
        Me.sprDetailsProductORActivity_Sheet1.FrozenColumnCount = 1
        Me.sprDetailsProductORActivity_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Dim TextCellTypeDetailsProductORActivity As New FarPoint.Win.Spread.CellType.TextCellType()
        TextCellTypeDetailsProductORActivity.MaxLength = 0
        Dim RichTextCellTypeDetailsProductORActivity As New FarPoint.Win.Spread.CellType.RichTextCellType()
        RichTextCellTypeDetailsProductORActivity.MaxLength = 0
        RichTextCellTypeDetailsProductORActivity.Multiline = True
        RichTextCellTypeDetailsProductORActivity.WordWrap = True
        Dim ComboBoxCellTypeDetailsProductORActivity As New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        ComboBoxCellTypeDetailsProductORActivity.Items = New String() {"Yes", "No"}
        ComboBoxCellTypeDetailsProductORActivity.Editable = True
        Dim NumberCellTypeDetailsProductORActivity As New FarPoint.Win.Spread.CellType.NumberCellType()
        NumberCellTypeDetailsProductORActivity.DecimalPlaces = 2
        Me.sprDetailsProductORActivity_Sheet1.ColumnCount = 10
        Me.sprDetailsProductORActivity_Sheet1.RowCount = 10
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Select Sector For Classifying Manufactured Product Or Service"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(0).CellType = TextCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(0).Tag = "SelectSectorForClassifyingManufacturedProductOrService"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(0).Width = 160!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name Of Manufactured Product Or Service"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.LightCyan
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(1).CellType = RichTextCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(1).Tag = "NameOfManufacturedProductOrService"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(1).Width = 220!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "CETA Code Of Manufactured Product"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(2).CellType = TextCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(2).Tag = "CETACodeOfManufacturedProduct"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(2).Width = 110!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Subheading Of CETA Code"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(3).CellType = TextCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(3).Tag = "SubheadingOfCETACode"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(3).Width = 110!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Service Code"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(4).CellType = TextCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(4).Tag = "ServiceCode"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(4).Width = 110!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Subheading Of Service Code"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(5).CellType = TextCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(5).Tag = "SubheadingOfServiceCode"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(5).Width = 110!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Whether Product Or Activity Group Covered Under Cost Audit"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(6).CellType = ComboBoxCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(6).Tag = "WhetherProductOrActivityGroupCoveredUnderCostAudit"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(6).Width = 120!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Whether Previous Year Figures Are Reported"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(7).CellType = ComboBoxCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(7).Tag = "WhetherPreviousYearFiguresAreReported"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(7).Width = 120!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Details For Not Reporting Previous Year Figures"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.LightCyan
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(8).CellType = RichTextCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(8).Tag = "DetailsForNotReportingPreviousYearFiguresExplanatory"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(8).Width = 200!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Net Operational Revenue Of Manufactured Product Or Service"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(9).CellType = NumberCellTypeDetailsProductORActivity
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(9).Tag = "NetOperationalRevenueOfManufacturedProductOrService"
        Me.sprDetailsProductORActivity_Sheet1.Columns.Get(9).Width = 140!
        Me.sprDetailsProductORActivity_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        Me.sprDetailsProductORActivity_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprDetailsProductORActivity.SetViewportLeftColumn(0, 0, 1)
        Me.sprDetailsProductORActivity.SetActiveViewport(0, 0, -1)
        '
        'Label6
        '
        Me.Label6.AutoSize = true
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 9)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(275, 18)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Details of Product or Activity Group"
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(1076, 351)
        Me.grpText.Margin = New System.Windows.Forms.Padding(4)
        Me.grpText.Name = "grpText"
        Me.grpText.Padding = New System.Windows.Forms.Padding(4)
        Me.grpText.Size = New System.Drawing.Size(273, 240)
        Me.grpText.TabIndex = 144
        Me.grpText.TabStop = false
        Me.grpText.Text = "Text for Element"
        Me.grpText.Visible = false
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(79, 204)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(116, 28)
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Save &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = true
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(11, 21)
        Me.txtNotetext.Margin = New System.Windows.Forms.Padding(4)
        Me.txtNotetext.Multiline = true
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(248, 178)
        Me.txtNotetext.TabIndex = 0
        '
        'btnValidate
        '
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidate.Location = New System.Drawing.Point(313, 6)
        Me.btnValidate.Margin = New System.Windows.Forms.Padding(4)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(120, 28)
        Me.btnValidate.TabIndex = 145
        Me.btnValidate.Text = "&Validate Data"
        Me.btnValidate.UseVisualStyleBackColor = true
        Me.btnValidate.Visible = false
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = true
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(7, 460)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(481, 17)
        Me.LinkLabel1.TabIndex = 146
        Me.LinkLabel1.TabStop = true
        Me.LinkLabel1.Text = "Find Information for Product or Activity Group Name, Code, CETA"
        Me.LinkLabel1.Visible = false
        '
        'sprProductActivityMain
        '
        Me.sprProductActivityMain.About = "3.0.2004.2005"
        Me.sprProductActivityMain.AccessibleDescription = "sprProductActivityMain, Sheet1, Row 0, Column 0, ProductOrActivityGroupAbstract"& _ 
    ""
        Me.sprProductActivityMain.BackColor = System.Drawing.SystemColors.Control
        Me.sprProductActivityMain.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprProductActivityMain.EditModeReplace = true
        Me.sprProductActivityMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sprProductActivityMain.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprProductActivityMain.Location = New System.Drawing.Point(7, 86)
        Me.sprProductActivityMain.Margin = New System.Windows.Forms.Padding(4)
        Me.sprProductActivityMain.Name = "sprProductActivityMain"
        Me.sprProductActivityMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprProductActivityMain.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprProductActivityMain_Sheet1})
        Me.sprProductActivityMain.Size = New System.Drawing.Size(1059, 367)
        Me.sprProductActivityMain.TabIndex = 147
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprProductActivityMain.TextTipAppearance = TipAppearance2
        Me.sprProductActivityMain.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprProductActivityMain.VisualStyles = FarPoint.Win.VisualStyles.On
        '
        'sprProductActivityMain_Sheet1
        '
        Me.sprProductActivityMain_Sheet1.Reset
        Me.sprProductActivityMain_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprProductActivityMain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprProductActivityMain_Sheet1.ColumnCount = 3
        Me.sprProductActivityMain_Sheet1.RowCount = 13
        Me.sprProductActivityMain_Sheet1.RowHeader.ColumnCount = 0
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 0).Value = "ProductOrActivityGroupAbstract"
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        TextCellType7.ReadOnly = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 1).CellType = TextCellType7
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 1).Locked = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 1).TabStop = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        TextCellType8.ReadOnly = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 2).CellType = TextCellType8
        Me.sprProductActivityMain_Sheet1.Cells.Get(0, 2).TabStop = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 0).Value = "     DetailsOfProductOrActivityGroupAbstract"
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        TextCellType9.ReadOnly = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 1).CellType = TextCellType9
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 1).Locked = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 1).TabStop = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer), CType(CType(224,Byte),Integer))
        TextCellType10.ReadOnly = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 2).CellType = TextCellType10
        Me.sprProductActivityMain_Sheet1.Cells.Get(1, 2).TabStop = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(2, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(2, 0).Value = "          ProductOrActivityGroupTable"
        ButtonCellType5.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType5.Text = "Details"
        Me.sprProductActivityMain_Sheet1.Cells.Get(2, 1).CellType = ButtonCellType5
        Me.sprProductActivityMain_Sheet1.Cells.Get(2, 1).Locked = true
        ButtonCellType6.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType6.Text = "Details"
        Me.sprProductActivityMain_Sheet1.Cells.Get(2, 2).CellType = ButtonCellType6
        Me.sprProductActivityMain_Sheet1.Cells.Get(3, 0).Value = "NetOperationalRevenueOfManufacturedProductOrService"
        Me.sprProductActivityMain_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(3, 1).Locked = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sprProductActivityMain_Sheet1.Cells.Get(4, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(4, 0).Value = "OtherOperatingIncomesOfCompany"
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 0).Value = "OperatingIncomesOfCompany"
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 1).Locked = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 1).Value = 0R
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprProductActivityMain_Sheet1.Cells.Get(5, 2).Value = 0R
        Me.sprProductActivityMain_Sheet1.Cells.Get(6, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(6, 0).Value = "OtherIncomesOfCompany"
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 0).Value = "RevenueAsPerFinancialAccounts"
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 1).Locked = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 1).Value = 0R
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprProductActivityMain_Sheet1.Cells.Get(7, 2).Value = 0R
        Me.sprProductActivityMain_Sheet1.Cells.Get(8, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(8, 0).Value = "ExceptionalAndExtraOrdinaryIncome"
        NumberCellType1.DecimalPlaces = 6
        NumberCellType1.MaximumValue = 99999999999.99
        NumberCellType1.MinimumValue = -9999999999.99
        Me.sprProductActivityMain_Sheet1.Cells.Get(8, 1).CellType = NumberCellType1
        Me.sprProductActivityMain_Sheet1.Cells.Get(9, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(9, 0).Value = "OtherComprehensiveIncome"
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 0).Value = "RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome"
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 1).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 1).Value = 0R
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 2).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprProductActivityMain_Sheet1.Cells.Get(10, 2).Value = 0R
        Me.sprProductActivityMain_Sheet1.Cells.Get(11, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(11, 0).Value = "TurnoverAsPerExciseOrServiceTaxOrGSTRecords"
        Me.sprProductActivityMain_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sprProductActivityMain_Sheet1.Cells.Get(12, 0).Locked = false
        Me.sprProductActivityMain_Sheet1.Cells.Get(12, 0).Value = "NotesToManufacturedProductOrServiceExplanatory"
        Me.sprProductActivityMain_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType7.MaxLength = 0
        RichTextCellType7.Multiline = true
        RichTextCellType7.WordWrap = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(12, 1).CellType = RichTextCellType7
        Me.sprProductActivityMain_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType8.MaxLength = 0
        RichTextCellType8.Multiline = true
        RichTextCellType8.WordWrap = true
        Me.sprProductActivityMain_Sheet1.Cells.Get(12, 2).CellType = RichTextCellType8
        Me.sprProductActivityMain_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprProductActivityMain_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprProductActivityMain_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprProductActivityMain_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217,Byte),Integer), CType(CType(188,Byte),Integer), CType(CType(252,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprProductActivityMain_Sheet1.ColumnHeader.Rows.Get(0).Height = 30!
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192,Byte),Integer), CType(CType(192,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).Border = LineBorder7
        TextCellType11.MaxLength = 0
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).CellType = TextCellType11
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).Locked = true
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).TabStop = false
        Me.sprProductActivityMain_Sheet1.Columns.Get(0).Width = 507!
        Me.sprProductActivityMain_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        Me.sprProductActivityMain_Sheet1.Columns.Get(1).Border = LineBorder8
        NumberCellType2.MaximumValue = 99999999999999.9
        NumberCellType2.MinimumValue = -99999999999999.9
        Me.sprProductActivityMain_Sheet1.Columns.Get(1).CellType = NumberCellType2
        Me.sprProductActivityMain_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprProductActivityMain_Sheet1.Columns.Get(1).Width = 142!
        Me.sprProductActivityMain_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        Me.sprProductActivityMain_Sheet1.Columns.Get(2).Border = LineBorder9
        NumberCellType3.MaximumValue = 99999999999999.9
        NumberCellType3.MinimumValue = -99999999999999.9
        Me.sprProductActivityMain_Sheet1.Columns.Get(2).CellType = NumberCellType3
        Me.sprProductActivityMain_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprProductActivityMain_Sheet1.Columns.Get(2).Width = 140!
        Me.sprProductActivityMain_Sheet1.RowHeader.Columns.Default.Resizable = true
        Me.sprProductActivityMain_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprProductActivityMain_Sheet1.RowHeader.Visible = false
        Me.sprProductActivityMain_Sheet1.Rows.Get(0).Height = 25!
        Me.sprProductActivityMain_Sheet1.Rows.Get(1).Height = 24!
        Me.sprProductActivityMain_Sheet1.Rows.Get(2).Height = 25!
        Me.sprProductActivityMain_Sheet1.Rows.Get(2).Visible = false
        Me.sprProductActivityMain_Sheet1.Rows.Get(4).Height = 25!
        Me.sprProductActivityMain_Sheet1.Rows.Get(7).Height = 25!
        Me.sprProductActivityMain_Sheet1.Rows.Get(12).Border = LineBorder10
        Me.sprProductActivityMain_Sheet1.Rows.Get(12).Height = 25!
        Me.sprProductActivityMain_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195,Byte),Integer), CType(CType(225,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.sprProductActivityMain_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprProductActivityMain_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.Maroon
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Arial Narrow", 6!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.TextBox4.Location = New System.Drawing.Point(16, 52)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = true
        Me.TextBox4.Size = New System.Drawing.Size(22, 19)
        Me.TextBox4.TabIndex = 150
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label2.Location = New System.Drawing.Point(36, 48)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(397, 37)
        Me.Label2.TabIndex = 151
        Me.Label2.Text = "Monetory Items that should be given as per Levels of Rounding (Actual, Thousands,"& _ 
    " Lakhs,...etc)"
        '
        'Label18
        '
        Me.Label18.AutoSize = true
        Me.Label18.Location = New System.Drawing.Point(19, 28)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(159, 28)
        Me.lblElementName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(504, 38)
        Me.lblElementName.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = true
        Me.Label4.Location = New System.Drawing.Point(19, 71)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 17)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Financial Year"
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(159, 71)
        Me.lblFootNoteFY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(504, 30)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(23, 108)
        Me.txtFootNote.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFootNote.Multiline = true
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(638, 134)
        Me.txtFootNote.TabIndex = 4
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(168, 249)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(120, 31)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = true
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(296, 249)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 31)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = true
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(424, 249)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 31)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = true
        '
        'lblRow
        '
        Me.lblRow.AutoSize = true
        Me.lblRow.Location = New System.Drawing.Point(13, 247)
        Me.lblRow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(66, 17)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = false
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = true
        Me.lblColumn.Location = New System.Drawing.Point(91, 247)
        Me.lblColumn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(66, 17)
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = false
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
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(717, 486)
        Me.grpFootNote.Margin = New System.Windows.Forms.Padding(4)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Padding = New System.Windows.Forms.Padding(4)
        Me.grpFootNote.Size = New System.Drawing.Size(680, 288)
        Me.grpFootNote.TabIndex = 139
        Me.grpFootNote.TabStop = false
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = false
        '
        'frmCostProductActivityGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = true
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207,Byte),Integer), CType(CType(239,Byte),Integer), CType(CType(252,Byte),Integer))
        Me.ClientSize = New System.Drawing.Size(1355, 912)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.sprProductActivityMain)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.btnValidate)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.PanelProductORActivity)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.grpFootNote)
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCostProductActivityGroup"
        Me.Tag = "104"
        Me.Text = "Cost Audit - [100320] Product or Activity Group"
        Me.GroupBox4.ResumeLayout(false)
        Me.GroupBox4.PerformLayout
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        Me.ContextMenuStrip1.ResumeLayout(false)
        CType(Me.SheetView1,System.ComponentModel.ISupportInitialize).EndInit
        Me.PanelProductORActivity.ResumeLayout(false)
        Me.PanelProductORActivity.PerformLayout
        CType(Me.sprDetailsProductORActivity,System.ComponentModel.ISupportInitialize).EndInit
        Me.ContextMenuStrip2.ResumeLayout(false)
        CType(Me.sprDetailsProductORActivity_Sheet1,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpText.ResumeLayout(false)
        Me.grpText.PerformLayout
        CType(Me.sprProductActivityMain,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.sprProductActivityMain_Sheet1,System.ComponentModel.ISupportInitialize).EndInit
        Me.grpFootNote.ResumeLayout(false)
        Me.grpFootNote.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblHeading As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprProductActivityGroup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents PanelProductORActivity As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents sprDetailsProductORActivity As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDetailsProductORActivity_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnPreviewPrintDetails As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents sprProductActivityMain As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprProductActivityMain_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lnProductGroup As System.Windows.Forms.LinkLabel
End Class
