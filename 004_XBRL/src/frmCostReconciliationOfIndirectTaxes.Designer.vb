<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostReconciliationOfIndirectTaxes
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
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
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
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType52 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType53 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType54 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType55 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType56 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType57 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType58 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType59 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType60 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType61 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType62 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType63 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType64 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType65 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType66 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType67 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType68 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType69 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType70 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType71 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType72 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType73 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType74 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType75 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType76 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType77 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType78 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType79 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType80 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType81 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType82 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType83 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType84 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType85 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType86 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType87 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType88 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType89 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType90 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType91 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType92 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType93 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType94 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType95 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType3 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType4 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType5 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostReconciliationOfIndirectTaxes))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.sprTypeOfIndirectTaxesOfCompany = New FarPoint.Win.Spread.FpSpread()
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.grpTypeOfIndirectTaxes = New System.Windows.Forms.GroupBox()
        Me.lblFormName = New System.Windows.Forms.Label()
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
        Me.btnViewChange = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.sprTypeOfIndirectTaxesOfCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprTypeOfIndirectTaxesOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpText.SuspendLayout()
        Me.grpTypeOfIndirectTaxes.SuspendLayout()
        Me.grpFootNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(807, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 101)
        Me.GroupBox3.TabIndex = 167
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
        Me.txtRule.TabIndex = 0
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(8, 17)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(187, 145)
        Me.txtNotetext.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 547)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(295, 15)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Note : The Fields with * are Mandatory Fields"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(807, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 101)
        Me.GroupBox4.TabIndex = 168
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
        Me.txtDefination.TabIndex = 1
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(5, 32)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1024, 17)
        Me.lblstatus.TabIndex = 165
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'sprTypeOfIndirectTaxesOfCompany
        '
        Me.sprTypeOfIndirectTaxesOfCompany.About = "3.0.2004.2005"
        Me.sprTypeOfIndirectTaxesOfCompany.AccessibleDescription = "sprTypeOfIndirectTaxesOfCompany, Sheet1, Row 0, Column 0, "
        Me.sprTypeOfIndirectTaxesOfCompany.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany.EditModeReplace = True
        Me.sprTypeOfIndirectTaxesOfCompany.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTypeOfIndirectTaxesOfCompany.Location = New System.Drawing.Point(12, 25)
        Me.sprTypeOfIndirectTaxesOfCompany.Name = "sprTypeOfIndirectTaxesOfCompany"
        Me.sprTypeOfIndirectTaxesOfCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprTypeOfIndirectTaxesOfCompany.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprTypeOfIndirectTaxesOfCompany_Sheet1})
        Me.sprTypeOfIndirectTaxesOfCompany.Size = New System.Drawing.Size(770, 503)
        Me.sprTypeOfIndirectTaxesOfCompany.TabIndex = 159
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprTypeOfIndirectTaxesOfCompany.TextTipAppearance = TipAppearance1
        Me.sprTypeOfIndirectTaxesOfCompany.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprTypeOfIndirectTaxesOfCompany.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprTypeOfIndirectTaxesOfCompany_Sheet1
        '
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Reset()
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount = 6
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount = 23
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowHeader.ColumnCount = 0
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 0).Value = "    ExciseDutyPayableOfCompanyAbstract"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(0, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 0).Value = "          ExciseDutyPayableForDomesticClearances"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.White
        NumberCellType1.DecimalPlaces = 6
        NumberCellType1.MaximumValue = 9999999999999.99R
        NumberCellType1.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 1).CellType = NumberCellType1
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.White
        NumberCellType2.DecimalPlaces = 6
        NumberCellType2.MaximumValue = 9999999999999.99R
        NumberCellType2.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 2).CellType = NumberCellType2
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 3).BackColor = System.Drawing.Color.White
        NumberCellType3.DecimalPlaces = 6
        NumberCellType3.MaximumValue = 9999999999999.99R
        NumberCellType3.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 3).CellType = NumberCellType3
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 4).BackColor = System.Drawing.Color.White
        NumberCellType4.DecimalPlaces = 6
        NumberCellType4.MaximumValue = 9999999999999.99R
        NumberCellType4.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 4).CellType = NumberCellType4
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 5).BackColor = System.Drawing.Color.White
        NumberCellType5.DecimalPlaces = 6
        NumberCellType5.MaximumValue = 9999999999999.99R
        NumberCellType5.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 5).CellType = NumberCellType5
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(1, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 0).Value = "          ExciseDutyPayableForExportClearances"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.White
        NumberCellType6.DecimalPlaces = 6
        NumberCellType6.MaximumValue = 9999999999999.99R
        NumberCellType6.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 1).CellType = NumberCellType6
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.White
        NumberCellType7.DecimalPlaces = 6
        NumberCellType7.MaximumValue = 9999999999999.99R
        NumberCellType7.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 2).CellType = NumberCellType7
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 3).BackColor = System.Drawing.Color.White
        NumberCellType8.DecimalPlaces = 6
        NumberCellType8.MaximumValue = 9999999999999.99R
        NumberCellType8.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 3).CellType = NumberCellType8
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 4).BackColor = System.Drawing.Color.White
        NumberCellType9.DecimalPlaces = 6
        NumberCellType9.MaximumValue = 9999999999999.99R
        NumberCellType9.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 4).CellType = NumberCellType9
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 5).BackColor = System.Drawing.Color.White
        NumberCellType10.DecimalPlaces = 6
        NumberCellType10.MaximumValue = 9999999999999.99R
        NumberCellType10.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 5).CellType = NumberCellType10
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(2, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 0).Value = "          ExciseDutyPayableOnStockTransfers"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.White
        NumberCellType11.DecimalPlaces = 6
        NumberCellType11.MaximumValue = 9999999999999.99R
        NumberCellType11.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 1).CellType = NumberCellType11
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.White
        NumberCellType12.DecimalPlaces = 6
        NumberCellType12.MaximumValue = 9999999999999.99R
        NumberCellType12.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 2).CellType = NumberCellType12
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.White
        NumberCellType13.DecimalPlaces = 6
        NumberCellType13.MaximumValue = 9999999999999.99R
        NumberCellType13.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 3).CellType = NumberCellType13
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 4).BackColor = System.Drawing.Color.White
        NumberCellType14.DecimalPlaces = 6
        NumberCellType14.MaximumValue = 9999999999999.99R
        NumberCellType14.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 4).CellType = NumberCellType14
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 5).BackColor = System.Drawing.Color.White
        NumberCellType15.DecimalPlaces = 6
        NumberCellType15.MaximumValue = 9999999999999.99R
        NumberCellType15.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 5).CellType = NumberCellType15
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(3, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 0).Value = "          ExciseDutyPayableOnOtherClearances"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.White
        NumberCellType16.DecimalPlaces = 6
        NumberCellType16.MaximumValue = 9999999999999.99R
        NumberCellType16.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 1).CellType = NumberCellType16
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.White
        NumberCellType17.DecimalPlaces = 6
        NumberCellType17.MaximumValue = 9999999999999.99R
        NumberCellType17.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 2).CellType = NumberCellType17
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.White
        NumberCellType18.DecimalPlaces = 6
        NumberCellType18.MaximumValue = 9999999999999.99R
        NumberCellType18.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 3).CellType = NumberCellType18
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 4).BackColor = System.Drawing.Color.White
        NumberCellType19.DecimalPlaces = 6
        NumberCellType19.MaximumValue = 9999999999999.99R
        NumberCellType19.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 4).CellType = NumberCellType19
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 5).BackColor = System.Drawing.Color.White
        NumberCellType20.DecimalPlaces = 6
        NumberCellType20.MaximumValue = 9999999999999.99R
        NumberCellType20.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 5).CellType = NumberCellType20
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(4, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 0).Value = "    ExciseDutyPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType21.DecimalPlaces = 6
        NumberCellType21.MaximumValue = 9999999999999.99R
        NumberCellType21.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).CellType = NumberCellType21
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 1).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType22.DecimalPlaces = 6
        NumberCellType22.MaximumValue = 9999999999999.99R
        NumberCellType22.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).CellType = NumberCellType22
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 2).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType23.DecimalPlaces = 6
        NumberCellType23.MaximumValue = 9999999999999.99R
        NumberCellType23.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).CellType = NumberCellType23
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 3).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType24.DecimalPlaces = 6
        NumberCellType24.MaximumValue = 9999999999999.99R
        NumberCellType24.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).CellType = NumberCellType24
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 4).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType25.DecimalPlaces = 6
        NumberCellType25.MaximumValue = 9999999999999.99R
        NumberCellType25.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).CellType = NumberCellType25
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(5, 5).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 0).Value = "     ServiceTaxPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.White
        NumberCellType26.DecimalPlaces = 6
        NumberCellType26.MaximumValue = 9999999999999.99R
        NumberCellType26.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 1).CellType = NumberCellType26
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.White
        NumberCellType27.DecimalPlaces = 6
        NumberCellType27.MaximumValue = 9999999999999.99R
        NumberCellType27.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 2).CellType = NumberCellType27
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 3).BackColor = System.Drawing.Color.White
        NumberCellType28.DecimalPlaces = 6
        NumberCellType28.MaximumValue = 9999999999999.99R
        NumberCellType28.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 3).CellType = NumberCellType28
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 4).BackColor = System.Drawing.Color.White
        NumberCellType29.DecimalPlaces = 6
        NumberCellType29.MaximumValue = 9999999999999.99R
        NumberCellType29.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 4).CellType = NumberCellType29
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 5).BackColor = System.Drawing.Color.White
        NumberCellType30.DecimalPlaces = 6
        NumberCellType30.MaximumValue = 9999999999999.99R
        NumberCellType30.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 5).CellType = NumberCellType30
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(6, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 0).Value = "     ValueAddedTaxAndCentralSalesTaxPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.White
        NumberCellType31.DecimalPlaces = 6
        NumberCellType31.MaximumValue = 9999999999999.99R
        NumberCellType31.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 1).CellType = NumberCellType31
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.White
        NumberCellType32.DecimalPlaces = 6
        NumberCellType32.MaximumValue = 9999999999999.99R
        NumberCellType32.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 2).CellType = NumberCellType32
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 3).BackColor = System.Drawing.Color.White
        NumberCellType33.DecimalPlaces = 6
        NumberCellType33.MaximumValue = 9999999999999.99R
        NumberCellType33.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 3).CellType = NumberCellType33
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 4).BackColor = System.Drawing.Color.White
        NumberCellType34.DecimalPlaces = 6
        NumberCellType34.MaximumValue = 9999999999999.99R
        NumberCellType34.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 4).CellType = NumberCellType34
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 5).BackColor = System.Drawing.Color.White
        NumberCellType35.DecimalPlaces = 6
        NumberCellType35.MaximumValue = 9999999999999.99R
        NumberCellType35.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 5).CellType = NumberCellType35
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(7, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 0).Value = "     OtherStateTaxesPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.White
        NumberCellType36.DecimalPlaces = 6
        NumberCellType36.MaximumValue = 9999999999999.99R
        NumberCellType36.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 1).CellType = NumberCellType36
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.White
        NumberCellType37.DecimalPlaces = 6
        NumberCellType37.MaximumValue = 9999999999999.99R
        NumberCellType37.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 2).CellType = NumberCellType37
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.White
        NumberCellType38.DecimalPlaces = 6
        NumberCellType38.MaximumValue = 9999999999999.99R
        NumberCellType38.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 3).CellType = NumberCellType38
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 4).BackColor = System.Drawing.Color.White
        NumberCellType39.DecimalPlaces = 6
        NumberCellType39.MaximumValue = 9999999999999.99R
        NumberCellType39.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 4).CellType = NumberCellType39
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 5).BackColor = System.Drawing.Color.White
        NumberCellType40.DecimalPlaces = 6
        NumberCellType40.MaximumValue = 9999999999999.99R
        NumberCellType40.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 5).CellType = NumberCellType40
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(8, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 0).Value = "DutiesTaxesPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType41.DecimalPlaces = 6
        NumberCellType41.MaximumValue = 9999999999999.99R
        NumberCellType41.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).CellType = NumberCellType41
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 1).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType42.DecimalPlaces = 6
        NumberCellType42.MaximumValue = 9999999999999.99R
        NumberCellType42.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).CellType = NumberCellType42
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 2).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType43.DecimalPlaces = 6
        NumberCellType43.MaximumValue = 9999999999999.99R
        NumberCellType43.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).CellType = NumberCellType43
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 3).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType44.DecimalPlaces = 6
        NumberCellType44.MaximumValue = 9999999999999.99R
        NumberCellType44.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).CellType = NumberCellType44
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 4).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType45.DecimalPlaces = 6
        NumberCellType45.MaximumValue = 9999999999999.99R
        NumberCellType45.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).CellType = NumberCellType45
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(9, 5).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 0).Value = "DutiesTaxesPaidByCompanyAbstract"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(10, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 0).Value = "     CenvatUtilisedAbstract"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(11, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 0).Value = "         InputCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.White
        NumberCellType46.DecimalPlaces = 6
        NumberCellType46.MaximumValue = 9999999999999.99R
        NumberCellType46.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).CellType = NumberCellType46
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.White
        NumberCellType47.DecimalPlaces = 6
        NumberCellType47.MaximumValue = 9999999999999.99R
        NumberCellType47.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).CellType = NumberCellType47
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).BackColor = System.Drawing.Color.White
        NumberCellType48.DecimalPlaces = 6
        NumberCellType48.MaximumValue = 9999999999999.99R
        NumberCellType48.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).CellType = NumberCellType48
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 4).BackColor = System.Drawing.Color.White
        NumberCellType49.DecimalPlaces = 6
        NumberCellType49.MaximumValue = 9999999999999.99R
        NumberCellType49.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 4).CellType = NumberCellType49
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 5).BackColor = System.Drawing.Color.White
        NumberCellType50.DecimalPlaces = 6
        NumberCellType50.MaximumValue = 9999999999999.99R
        NumberCellType50.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 5).CellType = NumberCellType50
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(12, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 0).Value = "         CapitalGoodsCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.White
        NumberCellType51.DecimalPlaces = 6
        NumberCellType51.MaximumValue = 9999999999999.99R
        NumberCellType51.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).CellType = NumberCellType51
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.White
        NumberCellType52.DecimalPlaces = 6
        NumberCellType52.MaximumValue = 9999999999999.99R
        NumberCellType52.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).CellType = NumberCellType52
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.White
        NumberCellType53.DecimalPlaces = 6
        NumberCellType53.MaximumValue = 9999999999999.99R
        NumberCellType53.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).CellType = NumberCellType53
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 4).BackColor = System.Drawing.Color.White
        NumberCellType54.DecimalPlaces = 6
        NumberCellType54.MaximumValue = 9999999999999.99R
        NumberCellType54.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 4).CellType = NumberCellType54
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 5).BackColor = System.Drawing.Color.White
        NumberCellType55.DecimalPlaces = 6
        NumberCellType55.MaximumValue = 9999999999999.99R
        NumberCellType55.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 5).CellType = NumberCellType55
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(13, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 0).Value = "         InputServicesCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.White
        NumberCellType56.DecimalPlaces = 6
        NumberCellType56.MaximumValue = 9999999999999.99R
        NumberCellType56.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 1).CellType = NumberCellType56
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.White
        NumberCellType57.DecimalPlaces = 6
        NumberCellType57.MaximumValue = 9999999999999.99R
        NumberCellType57.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 2).CellType = NumberCellType57
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 3).BackColor = System.Drawing.Color.White
        NumberCellType58.DecimalPlaces = 6
        NumberCellType58.MaximumValue = 9999999999999.99R
        NumberCellType58.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 3).CellType = NumberCellType58
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 4).BackColor = System.Drawing.Color.White
        NumberCellType59.DecimalPlaces = 6
        NumberCellType59.MaximumValue = 9999999999999.99R
        NumberCellType59.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 4).CellType = NumberCellType59
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 5).BackColor = System.Drawing.Color.White
        NumberCellType60.DecimalPlaces = 6
        NumberCellType60.MaximumValue = 9999999999999.99R
        NumberCellType60.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 5).CellType = NumberCellType60
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(14, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 0).Value = "         OtherCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.White
        NumberCellType61.DecimalPlaces = 6
        NumberCellType61.MaximumValue = 9999999999999.99R
        NumberCellType61.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).CellType = NumberCellType61
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.White
        NumberCellType62.DecimalPlaces = 6
        NumberCellType62.MaximumValue = 9999999999999.99R
        NumberCellType62.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).CellType = NumberCellType62
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).BackColor = System.Drawing.Color.White
        NumberCellType63.DecimalPlaces = 6
        NumberCellType63.MaximumValue = 9999999999999.99R
        NumberCellType63.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).CellType = NumberCellType63
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 4).BackColor = System.Drawing.Color.White
        NumberCellType64.DecimalPlaces = 6
        NumberCellType64.MaximumValue = 9999999999999.99R
        NumberCellType64.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 4).CellType = NumberCellType64
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 5).BackColor = System.Drawing.Color.White
        NumberCellType65.DecimalPlaces = 6
        NumberCellType65.MaximumValue = 9999999999999.99R
        NumberCellType65.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 5).CellType = NumberCellType65
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(15, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 0).Value = "     CreditsUtilisedByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType66.DecimalPlaces = 6
        NumberCellType66.MaximumValue = 9999999999999.99R
        NumberCellType66.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).CellType = NumberCellType66
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 1).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType67.DecimalPlaces = 6
        NumberCellType67.MaximumValue = 9999999999999.99R
        NumberCellType67.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).CellType = NumberCellType67
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 2).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType68.DecimalPlaces = 6
        NumberCellType68.MaximumValue = 9999999999999.99R
        NumberCellType68.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).CellType = NumberCellType68
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 3).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType69.DecimalPlaces = 6
        NumberCellType69.MaximumValue = 9999999999999.99R
        NumberCellType69.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).CellType = NumberCellType69
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 4).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType70.DecimalPlaces = 6
        NumberCellType70.MaximumValue = 9999999999999.99R
        NumberCellType70.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).CellType = NumberCellType70
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).Formula = "R[-4]C+R[-3]C+R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(16, 5).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 0).Value = "      IndirectTaxesPaidThroughPLAOrCash"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.White
        NumberCellType71.DecimalPlaces = 6
        NumberCellType71.MaximumValue = 9999999999999.99R
        NumberCellType71.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 1).CellType = NumberCellType71
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.White
        NumberCellType72.DecimalPlaces = 6
        NumberCellType72.MaximumValue = 9999999999999.99R
        NumberCellType72.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 2).CellType = NumberCellType72
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 3).BackColor = System.Drawing.Color.White
        NumberCellType73.DecimalPlaces = 6
        NumberCellType73.MaximumValue = 9999999999999.99R
        NumberCellType73.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 3).CellType = NumberCellType73
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 4).BackColor = System.Drawing.Color.White
        NumberCellType74.DecimalPlaces = 6
        NumberCellType74.MaximumValue = 9999999999999.99R
        NumberCellType74.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 4).CellType = NumberCellType74
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 5).BackColor = System.Drawing.Color.White
        NumberCellType75.DecimalPlaces = 6
        NumberCellType75.MaximumValue = 9999999999999.99R
        NumberCellType75.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 5).CellType = NumberCellType75
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(17, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 0).Value = "DutiesTaxesPaidByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType76.DecimalPlaces = 6
        NumberCellType76.MaximumValue = 9999999999999.99R
        NumberCellType76.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).CellType = NumberCellType76
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).Formula = "R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 1).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType77.DecimalPlaces = 6
        NumberCellType77.MaximumValue = 9999999999999.99R
        NumberCellType77.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).CellType = NumberCellType77
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).Formula = "R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 2).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType78.DecimalPlaces = 6
        NumberCellType78.MaximumValue = 9999999999999.99R
        NumberCellType78.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).CellType = NumberCellType78
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).Formula = "R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 3).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType79.DecimalPlaces = 6
        NumberCellType79.MaximumValue = 9999999999999.99R
        NumberCellType79.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).CellType = NumberCellType79
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).Formula = "R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 4).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType80.DecimalPlaces = 6
        NumberCellType80.MaximumValue = 9999999999999.99R
        NumberCellType80.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).CellType = NumberCellType80
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).Formula = "R[-2]C+R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(18, 5).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 0).Value = "DutiesTaxesRecoveredByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.White
        NumberCellType81.DecimalPlaces = 6
        NumberCellType81.MaximumValue = 9999999999999.99R
        NumberCellType81.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 1).CellType = NumberCellType81
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.White
        NumberCellType82.DecimalPlaces = 6
        NumberCellType82.MaximumValue = 9999999999999.99R
        NumberCellType82.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 2).CellType = NumberCellType82
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 3).BackColor = System.Drawing.Color.White
        NumberCellType83.DecimalPlaces = 6
        NumberCellType83.MaximumValue = 9999999999999.99R
        NumberCellType83.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 3).CellType = NumberCellType83
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 4).BackColor = System.Drawing.Color.White
        NumberCellType84.DecimalPlaces = 6
        NumberCellType84.MaximumValue = 9999999999999.99R
        NumberCellType84.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 4).CellType = NumberCellType84
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 5).BackColor = System.Drawing.Color.White
        NumberCellType85.DecimalPlaces = 6
        NumberCellType85.MaximumValue = 9999999999999.99R
        NumberCellType85.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 5).CellType = NumberCellType85
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(19, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 0).Value = "DifferenceBetweenDutiesTaxesPaidAndRecovered"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType86.DecimalPlaces = 6
        NumberCellType86.MaximumValue = 9999999999999.99R
        NumberCellType86.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).CellType = NumberCellType86
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).Formula = "R[-2]C-R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 1).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType87.DecimalPlaces = 6
        NumberCellType87.MaximumValue = 9999999999999.99R
        NumberCellType87.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).CellType = NumberCellType87
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).Formula = "R[-2]C-R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 2).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType88.DecimalPlaces = 6
        NumberCellType88.MaximumValue = 9999999999999.99R
        NumberCellType88.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).CellType = NumberCellType88
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).Formula = "R[-2]C-R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 3).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType89.DecimalPlaces = 6
        NumberCellType89.MaximumValue = 9999999999999.99R
        NumberCellType89.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).CellType = NumberCellType89
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).Formula = "R[-2]C-R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 4).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType90.DecimalPlaces = 6
        NumberCellType90.MaximumValue = 9999999999999.99R
        NumberCellType90.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).CellType = NumberCellType90
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).Formula = "R[-2]C-R[-1]C"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(20, 5).Value = CType(0, Object)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 0).Value = "InterestPenaltyFinesPaidByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 1).BackColor = System.Drawing.Color.White
        NumberCellType91.DecimalPlaces = 6
        NumberCellType91.MaximumValue = 9999999999999.99R
        NumberCellType91.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 1).CellType = NumberCellType91
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 2).BackColor = System.Drawing.Color.White
        NumberCellType92.DecimalPlaces = 6
        NumberCellType92.MaximumValue = 9999999999999.99R
        NumberCellType92.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 2).CellType = NumberCellType92
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 3).BackColor = System.Drawing.Color.White
        NumberCellType93.DecimalPlaces = 6
        NumberCellType93.MaximumValue = 9999999999999.99R
        NumberCellType93.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 3).CellType = NumberCellType93
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 4).BackColor = System.Drawing.Color.White
        NumberCellType94.DecimalPlaces = 6
        NumberCellType94.MaximumValue = 9999999999999.99R
        NumberCellType94.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 4).CellType = NumberCellType94
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 5).BackColor = System.Drawing.Color.White
        NumberCellType95.DecimalPlaces = 6
        NumberCellType95.MaximumValue = 9999999999999.99R
        NumberCellType95.MinimumValue = -9999999999999.99R
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 5).CellType = NumberCellType95
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(21, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 0).TabStop = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 0).Value = "NotesToReconciliationOfIndirectTaxesExplanatory"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 1).CellType = RichTextCellType1
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 1).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        RichTextCellType2.WordWrap = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 2).CellType = RichTextCellType2
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 2).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType3.MaxLength = 0
        RichTextCellType3.Multiline = True
        RichTextCellType3.WordWrap = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 3).CellType = RichTextCellType3
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 3).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType4.MaxLength = 0
        RichTextCellType4.Multiline = True
        RichTextCellType4.WordWrap = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 4).CellType = RichTextCellType4
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 4).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 5).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        RichTextCellType5.MaxLength = 0
        RichTextCellType5.Multiline = True
        RichTextCellType5.WordWrap = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 5).CellType = RichTextCellType5
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Get(22, 5).Tag = ""
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 0).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Types of indirect taxes of company [axis]"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 1).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "AssessableValueMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "ExciseDutyMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "ServiceTaxMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "CessAndOthersMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 5).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "ValueAddedTaxMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Cells.Get(0, 5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnHeader.Rows.Get(0).Height = 57.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(0).Label = "Types of indirect taxes of company [axis]"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(0).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(0).Width = 305.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(1).Label = "AssessableValueMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(1).Tag = "AssessableValueMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(1).Width = 82.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(2).Label = "ExciseDutyMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(2).Tag = "ExciseDutyMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(2).Width = 77.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(3).Label = "ServiceTaxMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(3).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(3).Tag = "ServiceTaxMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(3).Width = 78.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(4).Label = "CessAndOthersMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(4).Tag = "CessAndOthersMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(4).Width = 98.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(5).Label = "ValueAddedTaxMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(5).Tag = "ValueAddedTaxMember"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(5).Width = 101.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.FrozenColumnCount = 1
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(1).Tag = "ExciseDutyPayableForDomesticClearances"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(2).Tag = "ExciseDutyPayableForExportClearances"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(3).Tag = "ExciseDutyPayableOnStockTransfers"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(4).Tag = "ExciseDutyPayableOnOtherClearances"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(5).Tag = "ExciseDutyPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(6).Tag = "ServiceTaxPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(7).Tag = "ValueAddedTaxAndCentralSalesTaxPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(8).Tag = "OtherStateTaxesPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(9).Tag = "DutiesTaxesPayableByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(10).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(11).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(12).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(12).Tag = "InputCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(13).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(13).Tag = "CapitalGoodsCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(14).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(14).Tag = "InputServicesCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(15).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(15).Tag = "OtherCreditsUtilised"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(16).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(16).Tag = "CreditsUtilisedByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(17).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(17).Tag = "IndirectTaxesPaidThroughPLAOrCash"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(18).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(18).Tag = "DutiesTaxesPaidByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(19).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(19).Tag = "DutiesTaxesRecoveredByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(20).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(20).Tag = "DifferenceBetweenDutiesTaxesPaidAndRecovered"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(21).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(21).Tag = "InterestPenaltyFinesPaidByCompany"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(22).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(22).Tag = "NotesToReconciliationOfIndirectTaxesExplanatory"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTypeOfIndirectTaxesOfCompany.SetViewportLeftColumn(0, 0, 1)
        Me.sprTypeOfIndirectTaxesOfCompany.SetActiveViewport(0, 0, -1)
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(5, 52)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1024, 17)
        Me.lblFillFrom.TabIndex = 164
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(77, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 163
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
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
        Me.grpText.TabIndex = 169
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
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Save &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 5)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 162
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 161
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'grpTypeOfIndirectTaxes
        '
        Me.grpTypeOfIndirectTaxes.Controls.Add(Me.Label1)
        Me.grpTypeOfIndirectTaxes.Controls.Add(Me.sprTypeOfIndirectTaxesOfCompany)
        Me.grpTypeOfIndirectTaxes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTypeOfIndirectTaxes.ForeColor = System.Drawing.Color.Maroon
        Me.grpTypeOfIndirectTaxes.Location = New System.Drawing.Point(5, 70)
        Me.grpTypeOfIndirectTaxes.Name = "grpTypeOfIndirectTaxes"
        Me.grpTypeOfIndirectTaxes.Size = New System.Drawing.Size(795, 570)
        Me.grpTypeOfIndirectTaxes.TabIndex = 170
        Me.grpTypeOfIndirectTaxes.TabStop = False
        Me.grpTypeOfIndirectTaxes.Text = "Types Of Indirect Taxes Of Company"
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(5, 10)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 160
        Me.lblFormName.Text = "Cost Audit - [100420] Reconciliation of indirect taxes"
        Me.lblFormName.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        Me.grpFootNote.Location = New System.Drawing.Point(19, 197)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
        Me.grpFootNote.TabIndex = 171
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
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(10, 201)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(52, 13)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(318, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 25)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(222, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(126, 199)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 5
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
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 58)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(14, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 23)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'btnViewChange
        '
        Me.btnViewChange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewChange.Location = New System.Drawing.Point(807, 41)
        Me.btnViewChange.Name = "btnViewChange"
        Me.btnViewChange.Size = New System.Drawing.Size(90, 23)
        Me.btnViewChange.TabIndex = 184
        Me.btnViewChange.Text = "Large View"
        Me.btnViewChange.UseVisualStyleBackColor = True
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(235, 5)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 185
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        Me.btnValidateData.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.Maroon
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Arial Narrow", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(12, 37)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(17, 17)
        Me.TextBox4.TabIndex = 186
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(27, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(298, 30)
        Me.Label4.TabIndex = 187
        Me.Label4.Text = "Monetory Items that should be given as per Levels of Rounding (Actual, Thousands," &
    " Lakhs,...etc)"
        '
        'frmCostReconciliationOfIndirectTaxes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.btnViewChange)
        Me.Controls.Add(Me.grpTypeOfIndirectTaxes)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblFormName)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.lblstatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmCostReconciliationOfIndirectTaxes"
        Me.Tag = "122"
        Me.Text = "[100420] Reconciliation of indirect taxes"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.sprTypeOfIndirectTaxesOfCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTypeOfIndirectTaxesOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.grpTypeOfIndirectTaxes.ResumeLayout(False)
        Me.grpTypeOfIndirectTaxes.PerformLayout()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents sprReconciliationOfDirectTax As FarPoint.Win.Spread.FpSpread
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents sprTypeOfIndirectTaxesOfCompany As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTypeOfIndirectTaxesOfCompany_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents grpTypeOfIndirectTaxes As System.Windows.Forms.GroupBox
    Friend WithEvents lblFormName As System.Windows.Forms.Label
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
    Friend WithEvents btnViewChange As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
