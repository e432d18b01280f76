Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class frmCostAbridgedCostStatement

    Inherits System.Windows.Forms.Form


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType6 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType7 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType19 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType20 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType21 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType22 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType23 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType24 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType25 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType26 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType27 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType28 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType29 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType30 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType31 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType32 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType33 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType34 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType35 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType36 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType37 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType38 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblSubsidies = New System.Windows.Forms.Label()
        Me.grpTypeOfIndirectTaxes = New System.Windows.Forms.GroupBox()
        Me.lnProductGroup = New System.Windows.Forms.LinkLabel()
        Me.sprTypeOfIndirectTaxesOfCompany = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpFootNote = New System.Windows.Forms.GroupBox()
        Me.lblColumn = New System.Windows.Forms.Label()
        Me.lblRow = New System.Windows.Forms.Label()
        Me.btnClear = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.txtFootNote = New System.Windows.Forms.TextBox()
        Me.lblFootNoteFY = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblElementName = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboFY = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnViewChange = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpText.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpTypeOfIndirectTaxes.SuspendLayout()
        CType(Me.sprTypeOfIndirectTaxesOfCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprTypeOfIndirectTaxesOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(11, 21)
        Me.txtDefination.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(248, 86)
        Me.txtDefination.TabIndex = 1
        '
        'txtRule
        '
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(11, 21)
        Me.txtRule.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(248, 86)
        Me.txtRule.TabIndex = 0
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(11, 21)
        Me.txtNotetext.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(248, 178)
        Me.txtNotetext.TabIndex = 0
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(1076, 406)
        Me.grpText.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpText.Name = "grpText"
        Me.grpText.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpText.Size = New System.Drawing.Size(273, 240)
        Me.grpText.TabIndex = 133
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(79, 204)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(116, 28)
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Save &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(1076, 271)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox4.Size = New System.Drawing.Size(273, 124)
        Me.GroupBox4.TabIndex = 132
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Defination for Element"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(1076, 135)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox3.Size = New System.Drawing.Size(273, 124)
        Me.GroupBox3.TabIndex = 131
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(7, 39)
        Me.lblstatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1365, 21)
        Me.lblstatus.TabIndex = 129
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(7, 64)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1365, 21)
        Me.lblFillFrom.TabIndex = 128
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(103, 6)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(83, 28)
        Me.btnDelete.TabIndex = 127
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(189, 6)
        Me.btnPreviewPrint.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(120, 28)
        Me.btnPreviewPrint.TabIndex = 126
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(16, 6)
        Me.btnSave.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(83, 28)
        Me.btnSave.TabIndex = 125
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblSubsidies
        '
        Me.lblSubsidies.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubsidies.Location = New System.Drawing.Point(7, 12)
        Me.lblSubsidies.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSubsidies.Name = "lblSubsidies"
        Me.lblSubsidies.Size = New System.Drawing.Size(1365, 21)
        Me.lblSubsidies.TabIndex = 124
        Me.lblSubsidies.Text = "Cost Audit - [100340] Abridged cost statement of Manufactured Product"
        Me.lblSubsidies.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'grpTypeOfIndirectTaxes
        '
        Me.grpTypeOfIndirectTaxes.Controls.Add(Me.lnProductGroup)
        Me.grpTypeOfIndirectTaxes.Controls.Add(Me.sprTypeOfIndirectTaxesOfCompany)
        Me.grpTypeOfIndirectTaxes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTypeOfIndirectTaxes.ForeColor = System.Drawing.Color.Maroon
        Me.grpTypeOfIndirectTaxes.Location = New System.Drawing.Point(7, 135)
        Me.grpTypeOfIndirectTaxes.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpTypeOfIndirectTaxes.Name = "grpTypeOfIndirectTaxes"
        Me.grpTypeOfIndirectTaxes.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpTypeOfIndirectTaxes.Size = New System.Drawing.Size(1060, 738)
        Me.grpTypeOfIndirectTaxes.TabIndex = 171
        Me.grpTypeOfIndirectTaxes.TabStop = False
        Me.grpTypeOfIndirectTaxes.Text = "Product Or Activity Group"
        Me.grpTypeOfIndirectTaxes.Visible = False
        '
        'lnProductGroup
        '
        Me.lnProductGroup.AutoSize = True
        Me.lnProductGroup.BackColor = System.Drawing.Color.Transparent
        Me.lnProductGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnProductGroup.Location = New System.Drawing.Point(500, 11)
        Me.lnProductGroup.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnProductGroup.Name = "lnProductGroup"
        Me.lnProductGroup.Size = New System.Drawing.Size(145, 17)
        Me.lnProductGroup.TabIndex = 173
        Me.lnProductGroup.TabStop = True
        Me.lnProductGroup.Text = "Product Group List"
        Me.lnProductGroup.Visible = False
        '
        'sprTypeOfIndirectTaxesOfCompany
        '
        Me.sprTypeOfIndirectTaxesOfCompany.About = "3.0.2004.2005"
        Me.sprTypeOfIndirectTaxesOfCompany.AccessibleDescription = "sprTypeOfIndirectTaxesOfCompany, Sheet1, Row 0, Column 0, " &
        "IdentificationOfProductOrActivityGroupAxis"
        Me.sprTypeOfIndirectTaxesOfCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprTypeOfIndirectTaxesOfCompany.EditModeReplace = True
        Me.sprTypeOfIndirectTaxesOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTypeOfIndirectTaxesOfCompany.Location = New System.Drawing.Point(9, 31)
        Me.sprTypeOfIndirectTaxesOfCompany.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprTypeOfIndirectTaxesOfCompany.Name = "sprTypeOfIndirectTaxesOfCompany"
        Me.sprTypeOfIndirectTaxesOfCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTypeOfIndirectTaxesOfCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTypeOfIndirectTaxesOfCompany_Sheet1})
        Me.sprTypeOfIndirectTaxesOfCompany.Size = New System.Drawing.Size(1031, 682)
        Me.sprTypeOfIndirectTaxesOfCompany.TabIndex = 159
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTypeOfIndirectTaxesOfCompany.TextTipAppearance = TipAppearance2
        Me.sprTypeOfIndirectTaxesOfCompany.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTypeOfIndirectTaxesOfCompany.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ClearToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(178, 52)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(177, 24)
        Me.ToolStripMenuItem1.Text = "&Delete Column"
        '
        'ClearToolStripMenuItem
        '
        Me.ClearToolStripMenuItem.Name = "ClearToolStripMenuItem"
        Me.ClearToolStripMenuItem.Size = New System.Drawing.Size(177, 24)
        Me.ClearToolStripMenuItem.Text = "&Clear Column"
        '
        'sprTypeOfIndirectTaxesOfCompany_Sheet1
        '
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Reset()
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount = 4
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount = 79
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).Value = "IdentificationOfProductOrActivityGroupAxis"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).CellType = TextCellType4
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).Value = "     NameOfManufacturedProduct"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.White
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 1).Tag = "NameOfProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 1).Value = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 2).Tag = "NameOfProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.White
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 3).Tag = "NameOfProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).Value = "     CTACodeOfManufacturedProduct"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 1).Tag = "ProductOrActivityGroupCode"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 2).Tag = "ProductOrActivityGroupCode"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 3).Tag = "ProductOrActivityGroupCode"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).Value = "     SubheadingOfCTACode"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).Value = "    QuantitativeDetailsOfManufacturedProductAbstract"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).CellType = TextCellType5
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).Value = "          UnitOfMeasurementForManufacturedProduct"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.White
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        ComboBoxCellType5.Items = New String() {"CRT", "CUM", "KGS", "LTR", "MT", "MTR", "NOS", "PRS", "SQM", "TON"}
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).CellType = ComboBoxCellType5
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).Tag = "UnitOfMeasurementForProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.White
        ComboBoxCellType6.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType6.Editable = True
        ComboBoxCellType6.Items = New String() {"CRT", "CUM", "KGS", "LTR", "MT", "MTR", "NOS", "PRS", "SQM", "TON"}
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).CellType = ComboBoxCellType6
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).Tag = "UnitOfMeasurementForProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.Color.White
        ComboBoxCellType7.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType7.Editable = True
        ComboBoxCellType7.Items = New String() {"CRT", "CUM", "KGS", "LTR", "MT", "MTR", "NOS", "PRS", "SQM", "TON"}
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).CellType = ComboBoxCellType7
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).Tag = "UnitOfMeasurementForProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).Value = "          ActualProductionQuantity"
        NumberCellType14.DecimalPlaces = 3
        NumberCellType14.MaximumValue = 9999999999999.99R
        NumberCellType14.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 1).CellType = NumberCellType14
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 1).Tag = "ActualProductionQuantity"
        NumberCellType15.DecimalPlaces = 3
        NumberCellType15.MaximumValue = 9999999999999.99R
        NumberCellType15.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 2).CellType = NumberCellType15
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 2).Tag = "ActualProductionQuantity"
        NumberCellType16.DecimalPlaces = 3
        NumberCellType16.MaximumValue = 9999999999999.99R
        NumberCellType16.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 3).CellType = NumberCellType16
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 3).Tag = "ActualProductionQuantity"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).Value = "          FinishedGoodsPurchased"
        NumberCellType17.DecimalPlaces = 3
        NumberCellType17.MaximumValue = 9999999999999.99R
        NumberCellType17.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 1).CellType = NumberCellType17
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 1).Tag = "FinishedGoodsPurchased"
        NumberCellType18.DecimalPlaces = 3
        NumberCellType18.MaximumValue = 9999999999999.99R
        NumberCellType18.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 2).CellType = NumberCellType18
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 2).Tag = "FinishedGoodsPurchased"
        NumberCellType19.DecimalPlaces = 3
        NumberCellType19.MaximumValue = 9999999999999.99R
        NumberCellType19.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 3).CellType = NumberCellType19
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 3).Tag = "FinishedGoodsPurchased"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).Value = "       StockAndOtherAdjustmentsOfManufacturedProductAbstract"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).Value = "                    ChangeInStockOfFinishedGoods"
        NumberCellType20.DecimalPlaces = 3
        NumberCellType20.MaximumValue = 9999999999999.99R
        NumberCellType20.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).CellType = NumberCellType20
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).Tag = "ChangeInStockOfFinishedGoods"
        NumberCellType21.DecimalPlaces = 3
        NumberCellType21.MaximumValue = 9999999999999.99R
        NumberCellType21.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).CellType = NumberCellType21
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).Tag = "ChangeInStockOfFinishedGoods"
        NumberCellType22.DecimalPlaces = 3
        NumberCellType22.MaximumValue = 9999999999999.99R
        NumberCellType22.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).CellType = NumberCellType22
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).Tag = "ChangeInStockOfFinishedGoods"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).Value = "                    SelfOrCaptiveConsumptionIncludingSamples"
        NumberCellType23.DecimalPlaces = 3
        NumberCellType23.MaximumValue = 9999999999999.99R
        NumberCellType23.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 1).CellType = NumberCellType23
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 1).Tag = "SelfOrCaptiveConsumptionIncludingSamples"
        NumberCellType24.DecimalPlaces = 3
        NumberCellType24.MaximumValue = 9999999999999.99R
        NumberCellType24.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 2).CellType = NumberCellType24
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 2).Tag = "SelfOrCaptiveConsumptionIncludingSamples"
        NumberCellType25.DecimalPlaces = 3
        NumberCellType25.MaximumValue = 9999999999999.99R
        NumberCellType25.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 3).CellType = NumberCellType25
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 3).Tag = "SelfOrCaptiveConsumptionIncludingSamples"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).Value = "                    OtherQuantitativeAdjustments"
        NumberCellType26.DecimalPlaces = 3
        NumberCellType26.MaximumValue = 9999999999999.99R
        NumberCellType26.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 1).CellType = NumberCellType26
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 1).Tag = "OtherQuantitativeAdjustments"
        NumberCellType27.DecimalPlaces = 3
        NumberCellType27.MaximumValue = 9999999999999.99R
        NumberCellType27.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 2).CellType = NumberCellType27
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 2).Tag = "OtherQuantitativeAdjustments"
        NumberCellType28.DecimalPlaces = 8
        NumberCellType28.MaximumValue = 9999999999999.99R
        NumberCellType28.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 3).CellType = NumberCellType28
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 3).Tag = "OtherQuantitativeAdjustments"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).Value = "       StockAndOtherAdjustments"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType29.DecimalPlaces = 3
        NumberCellType29.MaximumValue = 9999999999999.99R
        NumberCellType29.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).CellType = NumberCellType29
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).Formula = "R[-3]C-R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).Tag = "StockAndOtherAdjustments"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).Value = 0.0R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType30.DecimalPlaces = 3
        NumberCellType30.MaximumValue = 9999999999999.99R
        NumberCellType30.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).CellType = NumberCellType30
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).Formula = "R[-3]C-R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).Tag = "StockAndOtherAdjustments"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).Value = 0.0R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType31.DecimalPlaces = 3
        NumberCellType31.MaximumValue = 9999999999999.99R
        NumberCellType31.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).CellType = NumberCellType31
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).Formula = "R[-3]C-R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).Tag = "StockAndOtherAdjustments"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).Value = 0.0R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).Value = "       QuantitySoldOfManufacturedAndTradedProduct"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType32.DecimalPlaces = 3
        NumberCellType32.MaximumValue = 9999999999999.99R
        NumberCellType32.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).CellType = NumberCellType32
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).Formula = "R[-7]C+R[-6]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).Tag = "SalesOfProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).Value = 0.0R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType33.DecimalPlaces = 3
        NumberCellType33.MaximumValue = 9999999999999.99R
        NumberCellType33.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).CellType = NumberCellType33
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).Formula = "R[-7]C+R[-6]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).Tag = "SalesOfProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).Value = 0.0R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType34.DecimalPlaces = 3
        NumberCellType34.MaximumValue = 9999999999999.99R
        NumberCellType34.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).CellType = NumberCellType34
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).Formula = "R[-7]C+R[-6]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).Tag = "SalesOfProductOrActivityGroup"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).Value = 0.0R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).Value = "    CostDetailsOfManufacturedProductAbstract"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).Value = "          CostOfMaterialsConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.White
        NumberCellType35.DecimalPlaces = 6
        NumberCellType35.MaximumValue = 9999999999999.99R
        NumberCellType35.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).CellType = NumberCellType35
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).Tag = "CostOfMaterialsConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.White
        NumberCellType36.DecimalPlaces = 6
        NumberCellType36.MaximumValue = 9999999999999.99R
        NumberCellType36.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).CellType = NumberCellType36
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).Tag = "CostOfMaterialsConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).BackColor = System.Drawing.Color.White
        NumberCellType37.DecimalPlaces = 6
        NumberCellType37.MaximumValue = 9999999999999.99R
        NumberCellType37.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).CellType = NumberCellType37
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).Tag = "CostOfMaterialsConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).Value = "          CostOfProcessMaterialsOrChemicalsConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.White
        NumberCellType38.DecimalPlaces = 6
        NumberCellType38.MaximumValue = 9999999999999.99R
        NumberCellType38.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).CellType = NumberCellType38
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
    End Sub
End Class
