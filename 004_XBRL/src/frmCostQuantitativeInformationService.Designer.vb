<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostQuantitativeInformationService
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType3 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType5 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType6 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType7 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType8 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType9 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType10 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType13 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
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
        Dim NumberCellType39 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType40 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType41 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType42 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType43 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType44 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType45 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType3 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType4 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ComboBoxCellType5 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostQuantitativeInformationService))
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.grpProductOrActivityGroup = New System.Windows.Forms.GroupBox()
        Me.lnProductGroup = New System.Windows.Forms.LinkLabel()
        Me.sprProductOrActivityGroup = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClearToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprProductOrActivityGroup_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label11 = New System.Windows.Forms.Label()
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboFY = New System.Windows.Forms.ComboBox()
        Me.btnValidate = New System.Windows.Forms.Button()
        Me.btnViewChange = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grpText.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpProductOrActivityGroup.SuspendLayout()
        CType(Me.sprProductOrActivityGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprProductOrActivityGroup_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(3, 39)
        Me.lblstatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1353, 21)
        Me.lblstatus.TabIndex = 117
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(3, 64)
        Me.lblFillFrom.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1353, 21)
        Me.lblFillFrom.TabIndex = 116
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
        Me.btnDelete.TabIndex = 115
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
        Me.btnPreviewPrint.TabIndex = 114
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
        Me.btnSave.TabIndex = 113
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(193, 12)
        Me.lblFormName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1163, 22)
        Me.lblFormName.TabIndex = 112
        Me.lblFormName.Text = "Cost Audit - [100341] Quantitative information of service"
        Me.lblFormName.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.grpText.Size = New System.Drawing.Size(272, 240)
        Me.grpText.TabIndex = 121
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
        Me.GroupBox4.TabIndex = 120
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Defination for Element"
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
        Me.GroupBox3.TabIndex = 119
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
        Me.txtRule.Size = New System.Drawing.Size(248, 86)
        Me.txtRule.TabIndex = 0
        '
        'grpProductOrActivityGroup
        '
        Me.grpProductOrActivityGroup.Controls.Add(Me.lnProductGroup)
        Me.grpProductOrActivityGroup.Controls.Add(Me.sprProductOrActivityGroup)
        Me.grpProductOrActivityGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpProductOrActivityGroup.ForeColor = System.Drawing.Color.Maroon
        Me.grpProductOrActivityGroup.Location = New System.Drawing.Point(7, 135)
        Me.grpProductOrActivityGroup.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpProductOrActivityGroup.Name = "grpProductOrActivityGroup"
        Me.grpProductOrActivityGroup.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpProductOrActivityGroup.Size = New System.Drawing.Size(1060, 738)
        Me.grpProductOrActivityGroup.TabIndex = 122
        Me.grpProductOrActivityGroup.TabStop = False
        Me.grpProductOrActivityGroup.Text = "Quantitative Information Of Product Or Activity Group "
        Me.grpProductOrActivityGroup.Visible = False
        '
        'lnProductGroup
        '
        Me.lnProductGroup.AutoSize = True
        Me.lnProductGroup.BackColor = System.Drawing.Color.Transparent
        Me.lnProductGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnProductGroup.Location = New System.Drawing.Point(564, 11)
        Me.lnProductGroup.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lnProductGroup.Name = "lnProductGroup"
        Me.lnProductGroup.Size = New System.Drawing.Size(145, 17)
        Me.lnProductGroup.TabIndex = 197
        Me.lnProductGroup.TabStop = True
        Me.lnProductGroup.Text = "Product Group List"
        Me.lnProductGroup.Visible = False
        '
        'sprProductOrActivityGroup
        '
        Me.sprProductOrActivityGroup.About = "3.0.2004.2005"
        Me.sprProductOrActivityGroup.AccessibleDescription = "sprProductOrActivityGroup, Sheet1, Row 0, Column 0, IdentificationOfManufactured" &
    "ProductOrServiceAxis"
        Me.sprProductOrActivityGroup.BackColor = System.Drawing.SystemColors.Control
        Me.sprProductOrActivityGroup.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprProductOrActivityGroup.EditModeReplace = True
        Me.sprProductOrActivityGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprProductOrActivityGroup.Location = New System.Drawing.Point(16, 31)
        Me.sprProductOrActivityGroup.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprProductOrActivityGroup.Name = "sprProductOrActivityGroup"
        Me.sprProductOrActivityGroup.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprProductOrActivityGroup.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprProductOrActivityGroup_Sheet1})
        Me.sprProductOrActivityGroup.Size = New System.Drawing.Size(1025, 682)
        Me.sprProductOrActivityGroup.TabIndex = 119
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprProductOrActivityGroup.TextTipAppearance = TipAppearance1
        Me.sprProductOrActivityGroup.VisualStyles = CType(2, FarPoint.Win.VisualStyles)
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
        'sprProductOrActivityGroup_Sheet1
        '
        Me.sprProductOrActivityGroup_Sheet1.Reset()
        Me.sprProductOrActivityGroup_Sheet1.SheetName = "Sheet1"
        Me.sprProductOrActivityGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprProductOrActivityGroup_Sheet1.ColumnCount = 4
        Me.sprProductOrActivityGroup_Sheet1.RowCount = 26
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 0).Value = "IdentificationOfManufacturedProductOrServiceAxis"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 1).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 2).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(0, 3).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 0).CellType = TextCellType1
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 0).Value = "     NameOfService"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.White
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.White
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(1, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(2, 0).CellType = TextCellType2
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(2, 0).Value = "     ServiceCode"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(2, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(2, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(2, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(3, 0).CellType = TextCellType3
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(3, 0).Tag = "SubheadingOfCETACode"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(3, 0).Value = "     SubheadingOfServiceCode"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 0).CellType = TextCellType4
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 0).Value = "     UnitOfMeasurementForService"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.White
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Editable = True
        ComboBoxCellType1.Items = New String() {"CRT", "CUM", "KGS", "LTR", "MT", "MTR", "NOS", "PRS", "SQM", "TON", ""}
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 1).CellType = ComboBoxCellType1
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 1).Value = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.White
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Editable = True
        ComboBoxCellType2.Items = New String() {"CRT", "CUM", "KGS", "LTR", "MT", "MTR", "NOS", "PRS", "SQM", "TON", ""}
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 2).CellType = ComboBoxCellType2
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 2).Value = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.White
        ComboBoxCellType3.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType3.Editable = True
        ComboBoxCellType3.Items = New String() {"CRT", "CUM", "KGS", "LTR", "MT", "MTR", "NOS", "PRS", "SQM", "TON", ""}
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 3).CellType = ComboBoxCellType3
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(4, 3).Value = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 0).Value = "AvailableCapacityOfServiceAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 1).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 2).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 2).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 3).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 3).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(5, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 0).Value = "     InstalledCapacityOnStartOfReportingPeriod"
        NumberCellType1.DecimalPlaces = 6
        NumberCellType1.MaximumValue = 9999999999999.99R
        NumberCellType1.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 1).CellType = NumberCellType1
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 1).Tag = ""
        NumberCellType2.DecimalPlaces = 6
        NumberCellType2.MaximumValue = 9999999999999.99R
        NumberCellType2.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 2).CellType = NumberCellType2
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 2).Tag = ""
        NumberCellType3.DecimalPlaces = 6
        NumberCellType3.MaximumValue = 9999999999999.99R
        NumberCellType3.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 3).CellType = NumberCellType3
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(6, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 0).Value = "     CapacityEnhancedDuringReportingPeriod"
        NumberCellType4.DecimalPlaces = 6
        NumberCellType4.MaximumValue = 9999999999999.99R
        NumberCellType4.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 1).CellType = NumberCellType4
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 1).Tag = ""
        NumberCellType5.DecimalPlaces = 6
        NumberCellType5.MaximumValue = 9999999999999.99R
        NumberCellType5.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 2).CellType = NumberCellType5
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 2).Tag = ""
        NumberCellType6.DecimalPlaces = 6
        NumberCellType6.MaximumValue = 9999999999999.99R
        NumberCellType6.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 3).CellType = NumberCellType6
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(7, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 0).Value = "     AvailableCapacityOfService"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType7.DecimalPlaces = 6
        NumberCellType7.MaximumValue = 9999999999999.99R
        NumberCellType7.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 1).CellType = NumberCellType7
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 1).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType8.DecimalPlaces = 6
        NumberCellType8.MaximumValue = 9999999999999.99R
        NumberCellType8.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 2).CellType = NumberCellType8
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 2).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType9.DecimalPlaces = 6
        NumberCellType9.MaximumValue = 9999999999999.99R
        NumberCellType9.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 3).CellType = NumberCellType9
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 3).Formula = "R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(8, 3).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 0).Value = "ActualServiceProvidedAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(9, 3).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 0).Value = "     OwnServices"
        NumberCellType10.DecimalPlaces = 6
        NumberCellType10.MaximumValue = 9999999999999.99R
        NumberCellType10.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 1).CellType = NumberCellType10
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 1).Tag = ""
        NumberCellType11.DecimalPlaces = 6
        NumberCellType11.MaximumValue = 9999999999999.99R
        NumberCellType11.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 2).CellType = NumberCellType11
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 2).Tag = ""
        NumberCellType12.DecimalPlaces = 6
        NumberCellType12.MaximumValue = 9999999999999.99R
        NumberCellType12.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 3).CellType = NumberCellType12
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(10, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 0).Value = "     ServicesUnderContractualArrangement"
        NumberCellType13.DecimalPlaces = 6
        NumberCellType13.MaximumValue = 9999999999999.99R
        NumberCellType13.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 1).CellType = NumberCellType13
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 1).Tag = ""
        NumberCellType14.DecimalPlaces = 6
        NumberCellType14.MaximumValue = 9999999999999.99R
        NumberCellType14.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 2).CellType = NumberCellType14
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 2).Tag = ""
        NumberCellType15.DecimalPlaces = 6
        NumberCellType15.MaximumValue = 9999999999999.99R
        NumberCellType15.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 3).CellType = NumberCellType15
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(11, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 0).Value = "     OutsourcedServices"
        NumberCellType16.DecimalPlaces = 6
        NumberCellType16.MaximumValue = 9999999999999.99R
        NumberCellType16.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 1).CellType = NumberCellType16
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 1).Tag = ""
        NumberCellType17.DecimalPlaces = 6
        NumberCellType17.MaximumValue = 9999999999999.99R
        NumberCellType17.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 2).CellType = NumberCellType17
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 2).Tag = ""
        NumberCellType18.DecimalPlaces = 6
        NumberCellType18.MaximumValue = 9999999999999.99R
        NumberCellType18.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 3).CellType = NumberCellType18
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(12, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 0).Value = "     ActualServiceProvided"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType19.DecimalPlaces = 6
        NumberCellType19.MaximumValue = 9999999999999.99R
        NumberCellType19.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).CellType = NumberCellType19
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 1).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType20.DecimalPlaces = 6
        NumberCellType20.MaximumValue = 9999999999999.99R
        NumberCellType20.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 2).CellType = NumberCellType20
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 2).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 2).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 2).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType21.DecimalPlaces = 6
        NumberCellType21.MaximumValue = 9999999999999.99R
        NumberCellType21.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).CellType = NumberCellType21
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).Formula = "R[-3]C+R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).Locked = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(13, 3).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 0).Value = "ServicesProvidedAsPerServiceTaxOrGSTRecords"
        NumberCellType22.DecimalPlaces = 6
        NumberCellType22.MaximumValue = 9999999999999.99R
        NumberCellType22.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 1).CellType = NumberCellType22
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 1).Tag = ""
        NumberCellType23.DecimalPlaces = 6
        NumberCellType23.MaximumValue = 9999999999999.99R
        NumberCellType23.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 2).CellType = NumberCellType23
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 2).Tag = ""
        NumberCellType24.DecimalPlaces = 6
        NumberCellType24.MaximumValue = 9999999999999.99R
        NumberCellType24.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 3).CellType = NumberCellType24
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(14, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 0).Value = "InHouseCapacityUtilization"
        NumberCellType25.DecimalPlaces = 6
        NumberCellType25.MaximumValue = 9999999999999.99R
        NumberCellType25.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 1).CellType = NumberCellType25
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 1).Tag = ""
        NumberCellType26.DecimalPlaces = 6
        NumberCellType26.MaximumValue = 9999999999999.99R
        NumberCellType26.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 2).CellType = NumberCellType26
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 2).Tag = ""
        NumberCellType27.DecimalPlaces = 6
        NumberCellType27.MaximumValue = 9999999999999.99R
        NumberCellType27.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 3).CellType = NumberCellType27
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(15, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(16, 0).Value = "OtherAdjustmentsAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(16, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(17, 0).Value = "    CaptiveConsumption"
        NumberCellType28.DecimalPlaces = 6
        NumberCellType28.MaximumValue = 999999999999.99R
        NumberCellType28.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(17, 1).CellType = NumberCellType28
        NumberCellType29.DecimalPlaces = 6
        NumberCellType29.MaximumValue = 999999999999.99R
        NumberCellType29.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(17, 2).CellType = NumberCellType29
        NumberCellType30.DecimalPlaces = 6
        NumberCellType30.MaximumValue = 999999999999.99R
        NumberCellType30.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(17, 3).CellType = NumberCellType30
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(18, 0).Value = "    OtherQuantitativeAdjustments"
        NumberCellType31.DecimalPlaces = 6
        NumberCellType31.MaximumValue = 999999999999.99R
        NumberCellType31.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(18, 1).CellType = NumberCellType31
        NumberCellType32.DecimalPlaces = 6
        NumberCellType32.MaximumValue = 999999999999.99R
        NumberCellType32.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(18, 2).CellType = NumberCellType32
        NumberCellType33.DecimalPlaces = 6
        NumberCellType33.MaximumValue = 999999999999.99R
        NumberCellType33.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(18, 3).CellType = NumberCellType33
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 0).Value = "    OtherAdjustmentsTowardsManufacturedProductOrService"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType34.DecimalPlaces = 6
        NumberCellType34.MaximumValue = 999999999999.99R
        NumberCellType34.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 1).CellType = NumberCellType34
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 1).Formula = "-R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 1).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 1).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType35.DecimalPlaces = 6
        NumberCellType35.MaximumValue = 999999999999.99R
        NumberCellType35.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 2).CellType = NumberCellType35
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 2).Formula = "-R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 2).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 2).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 2).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType36.DecimalPlaces = 6
        NumberCellType36.MaximumValue = 999999999999.99R
        NumberCellType36.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 3).CellType = NumberCellType36
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 3).Formula = "-R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 3).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 3).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(19, 3).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 0).Value = "AvailableServicesForSale"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType37.DecimalPlaces = 6
        NumberCellType37.MaximumValue = 999999999999.99R
        NumberCellType37.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 1).CellType = NumberCellType37
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 1).Formula = "R[-7]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 1).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 1).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType38.DecimalPlaces = 6
        NumberCellType38.MaximumValue = 999999999999.99R
        NumberCellType38.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 2).CellType = NumberCellType38
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 2).Formula = "R[-7]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 2).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 2).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 2).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType39.DecimalPlaces = 6
        NumberCellType39.MaximumValue = 999999999999.99R
        NumberCellType39.MinimumValue = -999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 3).CellType = NumberCellType39
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 3).Formula = "R[-7]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 3).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 3).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(20, 3).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 0).Value = "ActualServiceRenderedAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 2).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(21, 3).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 0).Value = "     DomesticServiceRendered"
        NumberCellType40.DecimalPlaces = 6
        NumberCellType40.MaximumValue = 9999999999999.99R
        NumberCellType40.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 1).CellType = NumberCellType40
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 1).Tag = ""
        NumberCellType41.DecimalPlaces = 6
        NumberCellType41.MaximumValue = 9999999999999.99R
        NumberCellType41.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 2).CellType = NumberCellType41
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 2).Tag = ""
        NumberCellType42.DecimalPlaces = 6
        NumberCellType42.MaximumValue = 9999999999999.99R
        NumberCellType42.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 3).CellType = NumberCellType42
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(22, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 0).Value = "     ExportServiceRendered"
        NumberCellType43.DecimalPlaces = 6
        NumberCellType43.MaximumValue = 9999999999999.99R
        NumberCellType43.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 1).CellType = NumberCellType43
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 1).Tag = ""
        NumberCellType44.DecimalPlaces = 6
        NumberCellType44.MaximumValue = 9999999999999.99R
        NumberCellType44.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 2).CellType = NumberCellType44
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 2).Tag = ""
        NumberCellType45.DecimalPlaces = 6
        NumberCellType45.MaximumValue = 9999999999999.99R
        NumberCellType45.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 3).CellType = NumberCellType45
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(23, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 0).Value = "     ActualServiceRendered"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType46.DecimalPlaces = 6
        NumberCellType46.MaximumValue = 9999999999999.99R
        NumberCellType46.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).CellType = NumberCellType46
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 1).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType47.DecimalPlaces = 6
        NumberCellType47.MaximumValue = 9999999999999.99R
        NumberCellType47.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 2).CellType = NumberCellType47
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 2).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 2).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType48.DecimalPlaces = 6
        NumberCellType48.MaximumValue = 9999999999999.99R
        NumberCellType48.MinimumValue = -9999999999999.99R
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).CellType = NumberCellType48
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).Formula = "R[-2]C+R[-1]C"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).Locked = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(24, 3).Value = CType(0R, Object)
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 0).Value = "NotesToQuantitativeInformationForServiceExplanatory"
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 1).CellType = RichTextCellType1
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 1).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 2).CellType = RichTextCellType2
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 2).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType3.MaxLength = 0
        RichTextCellType3.Multiline = True
        RichTextCellType3.WordWrap = True
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 3).CellType = RichTextCellType3
        Me.sprProductOrActivityGroup_Sheet1.Cells.Get(25, 3).Tag = ""
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Product Or Service Group"
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Details of Service"
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Details of Service"
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Details of Service"
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprProductOrActivityGroup_Sheet1.ColumnHeader.Rows.Get(0).Height = 26.0!
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(0).CellType = TextCellType5
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(0).Label = "Product Or Service Group"
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(0).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(0).Width = 399.0!
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(1).Label = "Details of Service"
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(1).Width = 111.0!
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(2).Label = "Details of Service"
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(2).Width = 115.0!
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(3).Label = "Details of Service"
        Me.sprProductOrActivityGroup_Sheet1.Columns.Get(3).Width = 112.0!
        Me.sprProductOrActivityGroup_Sheet1.FrozenColumnCount = 1
        Me.sprProductOrActivityGroup_Sheet1.GrayAreaBackColor = System.Drawing.Color.WhiteSmoke
        Me.sprProductOrActivityGroup_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprProductOrActivityGroup_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprProductOrActivityGroup_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprProductOrActivityGroup_Sheet1.RowHeader.Visible = False
        Me.sprProductOrActivityGroup_Sheet1.Rows.Default.Height = 15.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(0).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(1).BackColor = System.Drawing.Color.PeachPuff
        ComboBoxCellType4.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType4.Editable = True
        ComboBoxCellType4.Items = New String() {"Accommodation, food and beverage services", "Accounting, auditing and bookkeeping services", "Advertising services", "Any other service activity not elsewhere specified", "Architectural and engineering services", "Banking services", "Basic telephone services - wired and WLL", "Book publishing", "Broadcasting and related services", "Brokerage and agency services", "Business support services", "Cable landing stations", "Cargo and baggage handling activities", "Cellular mobile telephone services - wireless and WLL", "Collection & waste management services", "Construction & real estate related services", "Construction of highways, roads, rails, bridges, etc.", "Construction of industrial & non-industrial plants, structures & facilities", "Construction of non-residential buildings", "Construction of residential buildings", "Courier services", "Dyeing, colouring, washing and dry-cleaning services", "Education services", "Financial leasing services", "General cleaning services", "General public administration activities", "Global mobile personal communication services", "HR placement & management services", "Human healthcare services", "Information technology (IT) and IT enabled services", "Installation, maintenance and repair services", "International long distance services", "Internet & broadband services", "Investigation and security services", "Investment banking services", "Laying of pipelines, communication and power lines", "Leasing of non-financial intangible assets", "Leasing or rental of tangible assets", "Legal services", "Life insurance services", "Management consulting services", "Market intermediaries services", "Market research and public opinion polling services", "National long distance services", "News agency activities", "Non-banking financial services", "Non-life insurance services", "Other communication services not elsewhere specified", "Other construction activities not elsewhere specified", "Other personal service activities", "Other professional services", "Other social services", "Packaging services", "Passive telecom infrastructure & tower facilities", "Pension services", "Performing art and entertainment services", "Photographic services", "Port activities", "Postal services", "Public mobile radio trunk services", "Publishing of newspapers, journals and periodicals", "Real estate development activities", "Reinsurance services", "Rental services of transport vehicles", "Research and experimental development services", "Service activities incidental to transportation", "Services auxiliary to banking & financial services", "Sports, amusement and recreational activities", "Storage and warehousing activities", "Tours and travel activities", "Transmission / distribution of electricity", "Transportation / distribution of goods - by air", "Transportation / distribution of goods - by pipeline", "Transportation / distribution of goods - by rail", "Transportation / distribution of goods - by road", "Transportation / distribution of goods - by water", "Transportation of passengers - by air", "Transportation of passengers - by rail", "Transportation of passengers - by road", "Transportation of passengers - by water", "Veterinary services"}
        ComboBoxCellType4.ListWidth = 0
        ComboBoxCellType4.MaxDrop = 20
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(1).CellType = ComboBoxCellType4
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(1).Tag = "NameOfService"
        TextCellType6.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType6.MaxLength = 6
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(2).CellType = TextCellType6
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(2).Tag = "ServiceCode"
        TextCellType7.CharacterSet = FarPoint.Win.Spread.CellType.CharacterSet.Numeric
        TextCellType7.MaxLength = 4
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(3).CellType = TextCellType7
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(3).Height = 23.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(3).Tag = "SubheadingOfServiceCode"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(4).BackColor = System.Drawing.Color.PeachPuff
        ComboBoxCellType5.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType5.Editable = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(4).CellType = ComboBoxCellType5
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(4).Tag = "UnitOfMeasurementForService"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(5).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(5).Tag = "AvailableCapacityOfServiceAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(6).Tag = "InstalledCapacityOnStartOfReportingPeriod"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(7).Tag = "CapacityEnhancedDuringReportingPeriod"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(8).Tag = "AvailableCapacityOfService"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(9).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(9).Tag = "ActualServiceProvidedAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(10).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(10).Tag = "OwnServices"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(11).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(11).Tag = "ServicesUnderContractualArrangement"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(12).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(12).Tag = "OutsourcedServices"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(13).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(13).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(13).Tag = "ActualServiceProvided"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(14).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(14).Tag = "ServicesProvidedAsPerServiceTaxRecords"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(15).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(15).Tag = "InHouseCapacityUtilization"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(16).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(16).Tag = "OtherAdjustmentsAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(17).Tag = "CaptiveConsumption"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(18).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(18).Tag = "OtherQuantitativeAdjustments"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(19).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(19).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(19).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(19).Tag = "OtherAdjustmentsTowardsManufacturedProductOrService"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(20).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(20).TabStop = False
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(20).Tag = "AvailableServicesForSale"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(21).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(21).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(21).Tag = "ActualServiceRenderedAbstract"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(22).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(22).Tag = "DomesticServiceRendered"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(23).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(23).Tag = "ExportServiceRendered"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(24).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(24).Locked = True
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(24).Tag = "ActualServiceRendered"
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(25).Height = 25.0!
        Me.sprProductOrActivityGroup_Sheet1.Rows.Get(25).Tag = "NotesToQuantitativeInformationForServiceExplanatory"
        Me.sprProductOrActivityGroup_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprProductOrActivityGroup_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprProductOrActivityGroup_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprProductOrActivityGroup_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprProductOrActivityGroup.SetViewportLeftColumn(0, 0, 1)
        Me.sprProductOrActivityGroup.SetActiveViewport(0, 0, -1)
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 49)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 17)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Financial Year"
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
        Me.grpFootNote.Controls.Add(Me.Label7)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(60, 256)
        Me.grpFootNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Size = New System.Drawing.Size(680, 283)
        Me.grpFootNote.TabIndex = 123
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 71)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Financial Year"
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
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 92)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(949, 34)
        Me.Label1.TabIndex = 124
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'cboFY
        '
        Me.cboFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFY.FormattingEnabled = True
        Me.cboFY.Location = New System.Drawing.Point(167, 44)
        Me.cboFY.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboFY.Name = "cboFY"
        Me.cboFY.Size = New System.Drawing.Size(141, 24)
        Me.cboFY.TabIndex = 123
        '
        'btnValidate
        '
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidate.Location = New System.Drawing.Point(313, 6)
        Me.btnValidate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(120, 28)
        Me.btnValidate.TabIndex = 125
        Me.btnValidate.Text = "&Validate Data"
        Me.btnValidate.UseVisualStyleBackColor = True
        Me.btnValidate.Visible = False
        '
        'btnViewChange
        '
        Me.btnViewChange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewChange.Location = New System.Drawing.Point(947, 92)
        Me.btnViewChange.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnViewChange.Name = "btnViewChange"
        Me.btnViewChange.Size = New System.Drawing.Size(120, 28)
        Me.btnViewChange.TabIndex = 181
        Me.btnViewChange.Text = "Large View"
        Me.btnViewChange.UseVisualStyleBackColor = True
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.Maroon
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Arial Narrow", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(919, 59)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(22, 19)
        Me.TextBox4.TabIndex = 182
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(939, 55)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(397, 37)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "Monetory Items that should be given as per Levels of Rounding (Actual, Thousands," &
    " Lakhs,...etc)"
        '
        'frmCostQuantitativeInformationService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1355, 912)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnViewChange)
        Me.Controls.Add(Me.btnValidate)
        Me.Controls.Add(Me.cboFY)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.grpProductOrActivityGroup)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblFormName)
        Me.Controls.Add(Me.grpFootNote)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmCostQuantitativeInformationService"
        Me.Tag = "110"
        Me.Text = "[100341] Quantitative information of service"
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpProductOrActivityGroup.ResumeLayout(False)
        Me.grpProductOrActivityGroup.PerformLayout()
        CType(Me.sprProductOrActivityGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.sprProductOrActivityGroup_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblFormName As System.Windows.Forms.Label
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents grpProductOrActivityGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents sprProductOrActivityGroup As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprProductOrActivityGroup_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboFY As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnViewChange As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnProductGroup As System.Windows.Forms.LinkLabel
End Class
