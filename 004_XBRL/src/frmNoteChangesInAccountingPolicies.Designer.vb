<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteChangesInAccountingPolicies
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
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim LineBorder25 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder26 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder27 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType2 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder28 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder29 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType3 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder30 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType4 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder31 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder32 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType5 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder33 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType6 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder34 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder35 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType7 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder36 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim RichTextCellType8 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim LineBorder37 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder38 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder39 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder40 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder41 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder42 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder43 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder44 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder45 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder46 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder47 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder48 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim NumberCellType4 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder49 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder50 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder51 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder52 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder53 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder54 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder55 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder56 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder57 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder58 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder59 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder60 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder61 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder62 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder63 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder64 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder65 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType15 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder66 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType16 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder67 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder68 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType17 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder69 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType18 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder70 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder71 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType19 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder72 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType20 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder73 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim LineBorder74 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType21 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim LineBorder75 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, False, True, True)
        Dim TextCellType22 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteChangesInAccountingPolicies))
        Me.btnSave = New System.Windows.Forms.Button()
        Me.sprNotes = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprNotes_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblChangesInAccPolicy = New System.Windows.Forms.Label()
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
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'sprNotes
        '
        Me.sprNotes.About = "3.0.2004.2005"
        Me.sprNotes.AccessibleDescription = "sprNotes, Sheet1, Row 0, Column 0, DisclosureOfAccountingPoliciesChangeInAccount" & _
    "ingPoliciesAndChangesInEstimatesExplanatoryTextBlock"
        Me.sprNotes.BackColor = System.Drawing.SystemColors.Window
        Me.sprNotes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprNotes.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprNotes.EditModeReplace = True
        Me.sprNotes.HorizontalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
        Me.sprNotes.Location = New System.Drawing.Point(5, 70)
        Me.sprNotes.Name = "sprNotes"
        Me.sprNotes.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNotes.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNotes_Sheet1})
        Me.sprNotes.Size = New System.Drawing.Size(782, 457)
        Me.sprNotes.TabIndex = 1
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNotes.TextTipAppearance = TipAppearance5
        Me.sprNotes.VerticalScrollBarPolicy = CType(0, FarPoint.Win.Spread.ScrollBarPolicy)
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
        Me.sprNotes_Sheet1.ColumnCount = 3
        Me.sprNotes_Sheet1.RowCount = 17
        Me.sprNotes_Sheet1.RowHeader.ColumnCount = 0
        Me.sprNotes_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin1", System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.LightGray, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.WhiteSmoke, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprNotes_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Border = LineBorder25
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfAccountingPoliciesChangeInAccountingPoliciesAndChangesInEstimatesExpl" & _
    "anatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(0, 1).Border = LineBorder26
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprNotes_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(0, 2).Border = LineBorder27
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprNotes_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Border = LineBorder28
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Locked = False
        Me.sprNotes_Sheet1.Cells.Get(1, 0).Value = "     DisclosureOfGeneralInformationAboutCompanyTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(1, 1).Border = LineBorder29
        RichTextCellType3.MaxLength = 0
        RichTextCellType3.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(1, 1).CellType = RichTextCellType3
        Me.sprNotes_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(1, 2).Border = LineBorder30
        RichTextCellType4.MaxLength = 0
        RichTextCellType4.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(1, 2).CellType = RichTextCellType4
        Me.sprNotes_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Border = LineBorder31
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(2, 0).Value = "     DisclosureOfAccountingPoliciesExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(2, 1).Border = LineBorder32
        RichTextCellType5.MaxLength = 0
        RichTextCellType5.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(2, 1).CellType = RichTextCellType5
        Me.sprNotes_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(2, 2).Border = LineBorder33
        RichTextCellType6.MaxLength = 0
        RichTextCellType6.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(2, 2).CellType = RichTextCellType6
        Me.sprNotes_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Border = LineBorder34
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(3, 0).Value = "     ChangesInAccountingEstimateAndAccountingPolicyExplanatoryTextBlock"
        Me.sprNotes_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(3, 1).Border = LineBorder35
        RichTextCellType7.MaxLength = 0
        RichTextCellType7.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(3, 1).CellType = RichTextCellType7
        Me.sprNotes_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.LightCyan
        Me.sprNotes_Sheet1.Cells.Get(3, 2).Border = LineBorder36
        RichTextCellType8.MaxLength = 0
        RichTextCellType8.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(3, 2).CellType = RichTextCellType8
        Me.sprNotes_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Border = LineBorder37
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(4, 0).Value = "          DescriptionOfChangesInAccountingEstimatesAbstract"
        Me.sprNotes_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 1).Border = LineBorder38
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(4, 1).CellType = TextCellType1
        Me.sprNotes_Sheet1.Cells.Get(4, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(4, 2).Border = LineBorder39
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(4, 2).CellType = TextCellType2
        Me.sprNotes_Sheet1.Cells.Get(4, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(4, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Border = LineBorder40
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(5, 0).Value = "                    NatureOfChangesInAccountingEstimate"
        Me.sprNotes_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(5, 1).Border = LineBorder41
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(5, 1).CellType = TextCellType3
        Me.sprNotes_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(5, 2).Border = LineBorder42
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(5, 2).CellType = TextCellType4
        Me.sprNotes_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Border = LineBorder43
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(6, 0).Value = "                    AmountOfChangesInAccountingEstimateHavingMaterialEffectInCurre" & _
    "ntPeriod"
        Me.sprNotes_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(6, 1).Border = LineBorder44
        NumberCellType1.MaximumValue = 999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(6, 1).CellType = NumberCellType1
        Me.sprNotes_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(6, 2).Border = LineBorder45
        NumberCellType2.MaximumValue = 999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(6, 2).CellType = NumberCellType2
        Me.sprNotes_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Border = LineBorder46
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(7, 0).Value = "                    AmountOfChangesInAccountingEstimateHavingMaterialEffectInSubse" & _
    "quentPeriod"
        Me.sprNotes_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(7, 1).Border = LineBorder47
        NumberCellType3.MaximumValue = 999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(7, 1).CellType = NumberCellType3
        Me.sprNotes_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.White
        Me.sprNotes_Sheet1.Cells.Get(7, 2).Border = LineBorder48
        NumberCellType4.MaximumValue = 999999999999.99R
        Me.sprNotes_Sheet1.Cells.Get(7, 2).CellType = NumberCellType4
        Me.sprNotes_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Border = LineBorder49
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(8, 0).Value = "                    DescriptionOfFactThatChangeInEstimateIsNotQuantifiable"
        Me.sprNotes_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(8, 1).Border = LineBorder50
        TextCellType5.MaxLength = 0
        TextCellType5.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(8, 1).CellType = TextCellType5
        Me.sprNotes_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(8, 2).Border = LineBorder51
        TextCellType6.MaxLength = 0
        TextCellType6.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(8, 2).CellType = TextCellType6
        Me.sprNotes_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Border = LineBorder52
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(9, 0).Value = "          DescriptionOfChangesInAccountingPolicyAbstract"
        Me.sprNotes_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 1).Border = LineBorder53
        TextCellType7.MaxLength = 0
        TextCellType7.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(9, 1).CellType = TextCellType7
        Me.sprNotes_Sheet1.Cells.Get(9, 1).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 1).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(9, 2).Border = LineBorder54
        TextCellType8.MaxLength = 0
        TextCellType8.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(9, 2).CellType = TextCellType8
        Me.sprNotes_Sheet1.Cells.Get(9, 2).Locked = True
        Me.sprNotes_Sheet1.Cells.Get(9, 2).TabStop = False
        Me.sprNotes_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Border = LineBorder55
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(10, 0).Value = "                    DescriptionOfChangeInAccountingPolicy"
        Me.sprNotes_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(10, 1).Border = LineBorder56
        TextCellType9.MaxLength = 0
        TextCellType9.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(10, 1).CellType = TextCellType9
        Me.sprNotes_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(10, 2).Border = LineBorder57
        TextCellType10.MaxLength = 0
        TextCellType10.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(10, 2).CellType = TextCellType10
        Me.sprNotes_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Border = LineBorder58
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(11, 0).Value = "                    NewPolicyOfAccounting"
        Me.sprNotes_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(11, 1).Border = LineBorder59
        TextCellType11.MaxLength = 0
        TextCellType11.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(11, 1).CellType = TextCellType11
        Me.sprNotes_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(11, 2).Border = LineBorder60
        TextCellType12.MaxLength = 0
        TextCellType12.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(11, 2).CellType = TextCellType12
        Me.sprNotes_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Border = LineBorder61
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(12, 0).Value = "                    OldPolicyOfAccounting"
        Me.sprNotes_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(12, 1).Border = LineBorder62
        TextCellType13.MaxLength = 0
        TextCellType13.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(12, 1).CellType = TextCellType13
        Me.sprNotes_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(12, 2).Border = LineBorder63
        TextCellType14.MaxLength = 0
        TextCellType14.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(12, 2).CellType = TextCellType14
        Me.sprNotes_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Border = LineBorder64
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(13, 0).Value = "                    ReasonForChangingAccountingPolicies"
        Me.sprNotes_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(13, 1).Border = LineBorder65
        TextCellType15.MaxLength = 0
        TextCellType15.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(13, 1).CellType = TextCellType15
        Me.sprNotes_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(13, 2).Border = LineBorder66
        TextCellType16.MaxLength = 0
        TextCellType16.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(13, 2).CellType = TextCellType16
        Me.sprNotes_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Border = LineBorder67
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(14, 0).Value = "                    DescriptionOfImpactOfAndAdjustmentsResultingFromChangeInAccoun" & _
    "tingPolicy"
        Me.sprNotes_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(14, 1).Border = LineBorder68
        TextCellType17.MaxLength = 0
        TextCellType17.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(14, 1).CellType = TextCellType17
        Me.sprNotes_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(14, 2).Border = LineBorder69
        TextCellType18.MaxLength = 0
        TextCellType18.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(14, 2).CellType = TextCellType18
        Me.sprNotes_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Border = LineBorder70
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(15, 0).Value = "                    DescriptionOfFactThatEffectOfChangeInAccountingPolicyIsNotAsce" & _
    "rtainable"
        Me.sprNotes_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(15, 1).Border = LineBorder71
        TextCellType19.MaxLength = 0
        TextCellType19.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(15, 1).CellType = TextCellType19
        Me.sprNotes_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(15, 2).Border = LineBorder72
        TextCellType20.MaxLength = 0
        TextCellType20.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(15, 2).CellType = TextCellType20
        Me.sprNotes_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Border = LineBorder73
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNotes_Sheet1.Cells.Get(16, 0).Value = "     DescriptionOfFactThatFundamentalAccountingAssumptionIsNotFollowed"
        Me.sprNotes_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(16, 1).Border = LineBorder74
        TextCellType21.MaxLength = 0
        TextCellType21.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(16, 1).CellType = TextCellType21
        Me.sprNotes_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.PeachPuff
        Me.sprNotes_Sheet1.Cells.Get(16, 2).Border = LineBorder75
        TextCellType22.MaxLength = 0
        TextCellType22.Multiline = True
        Me.sprNotes_Sheet1.Cells.Get(16, 2).CellType = TextCellType22
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprNotes_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprNotes_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.sprNotes_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNotes_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprNotes_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNotes_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.sprNotes_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprNotes_Sheet1.Columns.Get(0).Locked = True
        Me.sprNotes_Sheet1.Columns.Get(0).TabStop = False
        Me.sprNotes_Sheet1.Columns.Get(0).Width = 515.0!
        Me.sprNotes_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.Silver
        Me.sprNotes_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprNotes_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprNotes_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.Silver
        Me.sprNotes_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprNotes_Sheet1.Columns.Get(2).Locked = False
        Me.sprNotes_Sheet1.Columns.Get(2).Width = 130.0!
        Me.sprNotes_Sheet1.FrozenColumnCount = 1
        Me.sprNotes_Sheet1.PrintInfo.Footer = ""
        Me.sprNotes_Sheet1.PrintInfo.Header = ""
        Me.sprNotes_Sheet1.PrintInfo.JobName = ""
        Me.sprNotes_Sheet1.PrintInfo.Printer = ""
        Me.sprNotes_Sheet1.PrintInfo.ShowShadows = False
        Me.sprNotes_Sheet1.PrintInfo.UseMax = False
        CType(Me.sprNotes_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprNotes_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.sprNotes_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNotes_Sheet1.Rows.Default.Height = 35.0!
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
        Me.sprNotes_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.WhiteSmoke
        Me.sprNotes_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprNotes_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprNotes_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprNotes.SetViewportLeftColumn(0, 0, 1)
        Me.sprNotes.SetActiveViewport(0, 0, -1)
        '
        'lblChangesInAccPolicy
        '
        Me.lblChangesInAccPolicy.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChangesInAccPolicy.Location = New System.Drawing.Point(38, 2)
        Me.lblChangesInAccPolicy.Name = "lblChangesInAccPolicy"
        Me.lblChangesInAccPolicy.Size = New System.Drawing.Size(1017, 37)
        Me.lblChangesInAccPolicy.TabIndex = 25
        Me.lblChangesInAccPolicy.Text = "[200800] Notes - Disclosure of Accounting Policies, Changes" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " in Accounting Policies and" & _
    " Estimates"
        Me.lblChangesInAccPolicy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 5)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 51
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
        Me.grpFootNote.Location = New System.Drawing.Point(159, 190)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
        Me.grpFootNote.TabIndex = 52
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
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Financial Year"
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
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(-1, 52)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1018, 17)
        Me.lblFillFrom.TabIndex = 54
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(77, 5)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 55
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(807, 275)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(205, 195)
        Me.grpText.TabIndex = 86
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(56, 166)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(93, 23)
        Me.btnRefresh.TabIndex = 62
        Me.btnRefresh.Text = "Assign &Changes"
        Me.btnRefresh.UseVisualStyleBackColor = True
        '
        'txtNotetext
        '
        Me.txtNotetext.BackColor = System.Drawing.Color.PeachPuff
        Me.txtNotetext.Location = New System.Drawing.Point(8, 16)
        Me.txtNotetext.Multiline = True
        Me.txtNotetext.Name = "txtNotetext"
        Me.txtNotetext.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotetext.Size = New System.Drawing.Size(187, 145)
        Me.txtNotetext.TabIndex = 0
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(333, 35)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(350, 17)
        Me.lblstatus.TabIndex = 111
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(807, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 97)
        Me.GroupBox4.TabIndex = 112
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference as per Taxonomy"
        '
        'txtDefination
        '
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(8, 19)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(187, 70)
        Me.txtDefination.TabIndex = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(807, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 103)
        Me.GroupBox3.TabIndex = 113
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
        Me.txtRule.Size = New System.Drawing.Size(187, 80)
        Me.txtRule.TabIndex = 0
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(236, 5)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 114
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'frmNoteChangesInAccountingPolicies
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblChangesInAccPolicy)
        Me.Controls.Add(Me.sprNotes)
        Me.Controls.Add(Me.grpFootNote)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNoteChangesInAccountingPolicies"
        Me.Tag = "27"
        Me.Text = "[200800] Notes - Disclosure of Accounting Policies, Changes in Accounting P" & _
    "olicies and Estimates"
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents sprNotes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotes_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblChangesInAccPolicy As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
End Class
