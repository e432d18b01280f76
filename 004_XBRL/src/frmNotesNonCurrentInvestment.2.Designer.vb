Partial Class frmNotesNonCurrentInvestment
    Inherits System.Windows.Forms.Form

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
        Dim LineBorder51 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim LineBorder52 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim NumberCellType11 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder53 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, True)
        Dim NumberCellType12 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder54 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim LineBorder55 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType14 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim LineBorder56 As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(System.Drawing.SystemColors.WindowFrame, 1, False, True, True, False)
        Dim NumberCellType15 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TipAppearance3 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim TipAppearance4 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim ComboBoxCellType1 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim ComboBoxCellType2 As FarPoint.Win.Spread.CellType.ComboBoxCellType = New FarPoint.Win.Spread.CellType.ComboBoxCellType()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType16 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType17 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType3 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance5 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Dim RichTextCellType5 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType18 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim DateTimeCellType2 As FarPoint.Win.Spread.CellType.DateTimeCellType = New FarPoint.Win.Spread.CellType.DateTimeCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotesNonCurrentInvestment))
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprNonCurrentInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpText = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.txtNotetext = New System.Windows.Forms.TextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.InsertFootNoteForElementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewDiscloserToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprNonCurrentInvestment = New FarPoint.Win.Spread.FpSpread()
        Me.txtRule = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtDefination = New System.Windows.Forms.TextBox()
        Me.lblHeading = New System.Windows.Forms.Label()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.GRPDetailsOfNonCurrentInvestment = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataNonCurrentInvestment = New System.Windows.Forms.Button()
        Me.sprDetailsOfNonCurrentInvestment = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprDetailsOfNonCurrentInvestment_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnPreviewNonCurrentInvestment = New System.Windows.Forms.Button()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.btnDeleteDetailsofNonCurrentInvestments = New System.Windows.Forms.Button()
        Me.GRPDetailsNonCurrentInvestmentinPartnership = New System.Windows.Forms.GroupBox()
        Me.btnValidateDataNonCurrentFirm = New System.Windows.Forms.Button()
        Me.lblRowId = New System.Windows.Forms.Label()
        Me.SprDetailsNonCurrentInvestmentinPartnership = New FarPoint.Win.Spread.FpSpread()
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.btnPreviewNoncurrentFirm = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCloseNoncurrentFirm = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSaveNonCurrentFirm = New System.Windows.Forms.Button()
        Me.btnDeleteNonCurrentFirm = New System.Windows.Forms.Button()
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
        Me.btnValidateData = New System.Windows.Forms.Button()
        CType(Me.sprNonCurrentInvestment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpText.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprNonCurrentInvestment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GRPDetailsOfNonCurrentInvestment.SuspendLayout()
        CType(Me.sprDetailsOfNonCurrentInvestment, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        CType(Me.sprDetailsOfNonCurrentInvestment_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRPDetailsNonCurrentInvestmentinPartnership.SuspendLayout()
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpFootNote.SuspendLayout()
        Me.SuspendLayout()
        '
        'sprNonCurrentInvestment_Sheet1
        '
        Me.sprNonCurrentInvestment_Sheet1.Reset()
        Me.sprNonCurrentInvestment_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprNonCurrentInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprNonCurrentInvestment_Sheet1.ColumnCount = 3
        Me.sprNonCurrentInvestment_Sheet1.RowCount = 12
        Me.sprNonCurrentInvestment_Sheet1.RowHeader.ColumnCount = 0
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfNotesOnNoncurrentInvestmentsExplanatoryTextBlock"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(0, 1).CellType = RichTextCellType1
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType2.MaxLength = 0
        RichTextCellType2.Multiline = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(0, 2).CellType = RichTextCellType2
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(1, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(1, 0).Value = "        NoncurrentInvestmentsAbstract"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(1, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(1, 1).Locked = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(1, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(1, 2).Locked = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(2, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(2, 0).Value = "            AccountingPolicyForDeterminationOfCarryingAmountOfInvestmentsTextBlock"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(2, 1).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType3.MaxLength = 0
        RichTextCellType3.Multiline = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(2, 1).CellType = RichTextCellType3
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(2, 2).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType4.MaxLength = 0
        RichTextCellType4.Multiline = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(2, 2).CellType = RichTextCellType4
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(3, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(3, 0).Value = "              DisclosureOfDetailsOfNoncurrentInvestmentsAbstract"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 0).Value = "                    DetailsOfNoncurrentInvestmentsTable"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.ShadowSize = 2
        ButtonCellType1.Text = "Details"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 1).CellType = ButtonCellType1
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 1).Locked = False
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType2.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType2.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType2.ShadowSize = 2
        ButtonCellType2.Text = "Details"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 2).CellType = ButtonCellType2
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(4, 2).Locked = False
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(5, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(5, 0).Value = "                    ClassificationOfNoncurrentInvestmentsAxis"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(5, 2).Locked = True
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(6, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(6, 0).Value = "          AggregateAmountOfQuotedNoncurrentInvestments"
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(6, 1).CellType = NumberCellType1
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(6, 2).CellType = NumberCellType2
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(7, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(7, 0).Value = "          MarketValueOfQuotedNoncurrentInvestments"
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(7, 1).CellType = NumberCellType3
        NumberCellType4.DecimalPlaces = 2
        NumberCellType4.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(7, 2).CellType = NumberCellType4
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(8, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(8, 0).Value = "          AggregateAmountOfUnquotedNoncurrentInvestments"
        NumberCellType5.DecimalPlaces = 2
        NumberCellType5.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(8, 1).CellType = NumberCellType5
        NumberCellType6.DecimalPlaces = 2
        NumberCellType6.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(8, 2).CellType = NumberCellType6
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(9, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(9, 0).Value = "          AggregateProvisionForDiminutionInValueOfNoncurrentInvestments"
        NumberCellType7.DecimalPlaces = 2
        NumberCellType7.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(9, 1).CellType = NumberCellType7
        NumberCellType8.DecimalPlaces = 2
        NumberCellType8.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(9, 2).CellType = NumberCellType8
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(10, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(10, 0).Value = "          ExplanationOfSignificantRestrictionsOnRightOfOwnershipRealizabilityOfInvestment" & _
    "sOrRemittanceOfIncomeOrProceedsOfDisposal"
        NumberCellType9.DecimalPlaces = 2
        NumberCellType9.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(10, 1).CellType = NumberCellType9
        NumberCellType10.DecimalPlaces = 2
        NumberCellType10.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(10, 2).CellType = NumberCellType10
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(11, 0).Border = LineBorder51
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(11, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(11, 0).Value = "          ShareNoncurrentInvestmentsJointVentures"
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(11, 1).Border = LineBorder52
        NumberCellType11.DecimalPlaces = 2
        NumberCellType11.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(11, 1).CellType = NumberCellType11
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(11, 2).Border = LineBorder53
        NumberCellType12.DecimalPlaces = 2
        NumberCellType12.MaximumValue = 999999999999.99R
        Me.sprNonCurrentInvestment_Sheet1.Cells.Get(11, 2).CellType = NumberCellType12
        Me.sprNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Current Year"
        Me.sprNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Previous Year"
        Me.sprNonCurrentInvestment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprNonCurrentInvestment_Sheet1.ColumnHeader.Rows.Get(0).Height = 30.0!
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(0).Border = LineBorder54
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(0).Locked = False
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(0).TabStop = False
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(0).Width = 530.0!
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.White
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(1).Border = LineBorder55
        NumberCellType14.MaximumValue = 99999999999999.0R
        NumberCellType14.MinimumValue = -99999999999999.0R
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(1).CellType = NumberCellType14
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(1).Label = "Current Year"
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(1).Width = 130.0!
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.White
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(2).Border = LineBorder56
        NumberCellType15.MaximumValue = 99999999999999.0R
        NumberCellType15.MinimumValue = -99999999999999.0R
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(2).CellType = NumberCellType15
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(2).Label = "Previous Year"
        Me.sprNonCurrentInvestment_Sheet1.Columns.Get(2).Width = 130.0!
        CType(Me.sprNonCurrentInvestment_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprNonCurrentInvestment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(0).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(1).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(2).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(3).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(4).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(5).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(5).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(5).Visible = False
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(6).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(6).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(7).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(7).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(8).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(8).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(9).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(9).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(10).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(10).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(11).Height = 25.0!
        Me.sprNonCurrentInvestment_Sheet1.Rows.Get(11).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprNonCurrentInvestment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprNonCurrentInvestment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprNonCurrentInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(815, 270)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(205, 195)
        Me.grpText.TabIndex = 132
        Me.grpText.TabStop = False
        Me.grpText.Text = "Text for Element"
        Me.grpText.Visible = False
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRefresh.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(55, 166)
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
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InsertFootNoteForElementToolStripMenuItem, Me.ViewDiscloserToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(224, 48)
        '
        'InsertFootNoteForElementToolStripMenuItem
        '
        Me.InsertFootNoteForElementToolStripMenuItem.Name = "InsertFootNoteForElementToolStripMenuItem"
        Me.InsertFootNoteForElementToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.InsertFootNoteForElementToolStripMenuItem.Text = "Insert Foot Note for Element"
        '
        'ViewDiscloserToolStripMenuItem
        '
        Me.ViewDiscloserToolStripMenuItem.Name = "ViewDiscloserToolStripMenuItem"
        Me.ViewDiscloserToolStripMenuItem.Size = New System.Drawing.Size(223, 22)
        Me.ViewDiscloserToolStripMenuItem.Text = "View Discloser"
        '
        'sprNonCurrentInvestment
        '
        Me.sprNonCurrentInvestment.About = "3.0.2004.2005"
        Me.sprNonCurrentInvestment.AccessibleDescription = "sprNonCurrentInvestment, Sheet1, Row 0, Column 0, "
        Me.sprNonCurrentInvestment.BackColor = System.Drawing.SystemColors.Control
        Me.sprNonCurrentInvestment.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprNonCurrentInvestment.EditModeReplace = True
        Me.sprNonCurrentInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprNonCurrentInvestment.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprNonCurrentInvestment.Location = New System.Drawing.Point(13, 65)
        Me.sprNonCurrentInvestment.Name = "sprNonCurrentInvestment"
        Me.sprNonCurrentInvestment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprNonCurrentInvestment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprNonCurrentInvestment_Sheet1})
        Me.sprNonCurrentInvestment.Size = New System.Drawing.Size(795, 310)
        Me.sprNonCurrentInvestment.TabIndex = 125
        TipAppearance3.BackColor = System.Drawing.SystemColors.Info
        TipAppearance3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance3.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprNonCurrentInvestment.TextTipAppearance = TipAppearance3
        Me.sprNonCurrentInvestment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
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
        'btnSave
        '
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Location = New System.Drawing.Point(15, 4)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 124
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(815, 65)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 103)
        Me.GroupBox3.TabIndex = 126
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(815, 172)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(208, 97)
        Me.GroupBox4.TabIndex = 127
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference As Per Taxonomy"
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
        'lblHeading
        '
        Me.lblHeading.AutoSize = True
        Me.lblHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeading.Location = New System.Drawing.Point(376, 3)
        Me.lblHeading.Name = "lblHeading"
        Me.lblHeading.Size = New System.Drawing.Size(259, 16)
        Me.lblHeading.TabIndex = 123
        Me.lblHeading.Text = "[200400] Notes - Non-Current Investments"
        Me.lblHeading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Location = New System.Drawing.Point(80, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 131
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'lblFillFrom
        '
        Me.lblFillFrom.AutoSize = True
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(422, 32)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(139, 13)
        Me.lblFillFrom.TabIndex = 130
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewPrint.Location = New System.Drawing.Point(145, 4)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 128
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'lblstatus
        '
        Me.lblstatus.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblstatus.AutoSize = True
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(475, 3)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(43, 13)
        Me.lblstatus.TabIndex = 133
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'GRPDetailsOfNonCurrentInvestment
        '
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.btnValidateDataNonCurrentInvestment)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.sprDetailsOfNonCurrentInvestment)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.Label4)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.btnPreviewNonCurrentInvestment)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.lblFY)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.btnclose)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.Label1)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.btnsubmit)
        Me.GRPDetailsOfNonCurrentInvestment.Controls.Add(Me.btnDeleteDetailsofNonCurrentInvestments)
        Me.GRPDetailsOfNonCurrentInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRPDetailsOfNonCurrentInvestment.ForeColor = System.Drawing.Color.Maroon
        Me.GRPDetailsOfNonCurrentInvestment.Location = New System.Drawing.Point(39, 394)
        Me.GRPDetailsOfNonCurrentInvestment.Name = "GRPDetailsOfNonCurrentInvestment"
        Me.GRPDetailsOfNonCurrentInvestment.Size = New System.Drawing.Size(184, 139)
        Me.GRPDetailsOfNonCurrentInvestment.TabIndex = 137
        Me.GRPDetailsOfNonCurrentInvestment.TabStop = False
        Me.GRPDetailsOfNonCurrentInvestment.Text = "Details of non-current investments"
        Me.GRPDetailsOfNonCurrentInvestment.Visible = False
        '
        'btnValidateDataNonCurrentInvestment
        '
        Me.btnValidateDataNonCurrentInvestment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataNonCurrentInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataNonCurrentInvestment.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataNonCurrentInvestment.Location = New System.Drawing.Point(616, 365)
        Me.btnValidateDataNonCurrentInvestment.Name = "btnValidateDataNonCurrentInvestment"
        Me.btnValidateDataNonCurrentInvestment.Size = New System.Drawing.Size(141, 25)
        Me.btnValidateDataNonCurrentInvestment.TabIndex = 147
        Me.btnValidateDataNonCurrentInvestment.Text = "&Validate Data"
        Me.btnValidateDataNonCurrentInvestment.UseVisualStyleBackColor = True
        '
        'sprDetailsOfNonCurrentInvestment
        '
        Me.sprDetailsOfNonCurrentInvestment.About = "3.0.2004.2005"
        Me.sprDetailsOfNonCurrentInvestment.AccessibleDescription = "sprDetailsOfNonCurrentInvestment, Sheet1, Row 0, Column 0, "
        Me.sprDetailsOfNonCurrentInvestment.BackColor = System.Drawing.SystemColors.Control
        Me.sprDetailsOfNonCurrentInvestment.ContextMenuStrip = Me.ContextMenuStrip2
        Me.sprDetailsOfNonCurrentInvestment.EditModeReplace = True
        Me.sprDetailsOfNonCurrentInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfNonCurrentInvestment.Location = New System.Drawing.Point(11, 44)
        Me.sprDetailsOfNonCurrentInvestment.Name = "sprDetailsOfNonCurrentInvestment"
        Me.sprDetailsOfNonCurrentInvestment.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprDetailsOfNonCurrentInvestment.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDetailsOfNonCurrentInvestment_Sheet1})
        Me.sprDetailsOfNonCurrentInvestment.Size = New System.Drawing.Size(983, 308)
        Me.sprDetailsOfNonCurrentInvestment.TabIndex = 136
        TipAppearance4.BackColor = System.Drawing.SystemColors.Info
        TipAppearance4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance4.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprDetailsOfNonCurrentInvestment.TextTipAppearance = TipAppearance4
        Me.sprDetailsOfNonCurrentInvestment.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(134, 26)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(133, 22)
        Me.ToolStripMenuItem1.Text = "Delete Row"
        '
        'sprDetailsOfNonCurrentInvestment_Sheet1
        '
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Reset()
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnCount = 10
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowCount = 10
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 0).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 1).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 2).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 3).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 4).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 5).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 6).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 7).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 8).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 9).Locked = False
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Cells.Get(0, 9).Tag = ""
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.AutoTextIndex = 0
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Type of non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Class of non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Nature of non-current investments"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Basis of valuation of non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Name of body corporate in whom investment has been made *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Details of whether such body corporate is subsidiary, associate, joint venture or " & _
    "controlled special purpose entity"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 7).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 7).Value = "Number of shares of non-current investment made in body corporate"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 8).Font = New System.Drawing.Font("Times New Roman", 9.0!)
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 8).Value = "Details of non-current investments made in body corporate which are partly paid"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Details of non-current investment made in partnership firms [Abstract]"
        CType(Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ColumnHeader.Rows.Get(0).Height = 87.0!
        ComboBoxCellType1.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType1.Items = New String() {"Investment in public sector equity instruments", "Investment in subsidiaries equity instruments", "Investment in other Indian companies equity instruments", "Investment in public sector preference shares", "Investment in subsidiaries preference shares", "Investment in other Indian companies preference shares", "Investments in government or trust securities", "Investments in debentures or bond" & _
            "s", "Investments in mutual funds", "Investments in partnership firms", "Investment property", "Investment in foreign sources", "Other non-current investments"}
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(0).CellType = ComboBoxCellType1
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(0).Label = "Type of non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(0).Tag = "TypeOfNoncurrentInvestments"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(0).Width = 234.0!
        ComboBoxCellType2.ButtonAlign = FarPoint.Win.ButtonAlign.Right
        ComboBoxCellType2.Items = New String() {"Trade investments", "Other investments"}
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(1).CellType = ComboBoxCellType2
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(1).Label = "Class of non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(1).Tag = "ClassOfNoncurrentInvestments"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(1).Width = 128.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(2).CellType = TextCellType1
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(2).Label = "Nature of non-current investments"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(2).Tag = "NatureOfNoncurrentInvestments"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(2).Width = 209.0!
        NumberCellType16.DecimalPlaces = 2
        NumberCellType16.MaximumValue = 9999999999999.99R
        NumberCellType16.MinimumValue = -99999999999.99R
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(3).CellType = NumberCellType16
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(3).Label = "Non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(3).Tag = "NoncurrentInvestments"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(3).Width = 135.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.PeachPuff
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(4).CellType = TextCellType2
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(4).Label = "Basis of valuation of non-current investments *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(4).Tag = "BasisOfValuationOfNoncurrentInvestments"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(4).Width = 135.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.PeachPuff
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(5).CellType = TextCellType3
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(5).Label = "Name of body corporate in whom investment has been made *"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(5).Tag = "NameOfBodyCorporateInWhomInvestmentHasBeenMade"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(5).Width = 209.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.PeachPuff
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(6).CellType = TextCellType4
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(6).Label = "Details of whether such body corporate is subsidiary, associate, joint venture or " & _
    "controlled special purpose entity"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(6).Tag = "DetailsOfWhetherSuchBodyCorporateIsSubsidiaryAssociateJointVentureOrControlledSp" & _
    "ecialPurposeEntity"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(6).Width = 170.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.White
        NumberCellType17.DecimalPlaces = 0
        NumberCellType17.MaximumValue = 10000000000.0R
        NumberCellType17.MinimumValue = -10000000.0R
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(7).CellType = NumberCellType17
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(7).Label = "Number of shares of non-current investment made in body corporate"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(7).Tag = "NatureOfNoncurrentInvestmentMadeInBodyCorporate"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(7).Width = 170.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.PeachPuff
        TextCellType5.MaxLength = 0
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(8).CellType = TextCellType5
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(8).Label = "Details of non-current investments made in body corporate which are partly paid"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(8).Tag = "DetailsOfNoncurrentInvestmentsMadeInBodyCorporateWhichArePartlyPaid"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(8).Width = 144.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(9).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType3.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType3.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType3.Text = "Details"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(9).CellType = ButtonCellType3
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(9).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(9).Label = "Details of non-current investment made in partnership firms [Abstract]"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(9).Tag = "DetailsOfNoncurrentInvestmentMadeInPartnershipFirmsAbstract"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Columns.Get(9).Width = 115.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.AutoTextIndex = 0
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(0, 0).Value = "0"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(1, 0).Value = "1"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(2, 0).Value = "2"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(3, 0).Value = "3"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(4, 0).Value = "4"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(5, 0).Value = "5"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(6, 0).Value = "6"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(7, 0).Value = "7"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Cells.Get(8, 0).Value = "8"
        CType(Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        CType(Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Columns.Get(0).Width = 38.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.sprDetailsOfNonCurrentInvestment_Sheet1.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.Rows.Get(3).Height = 19.0!
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.StartingRowNumber = 0
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprDetailsOfNonCurrentInvestment_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(3, 91)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(299, 30)
        Me.Label4.TabIndex = 137
        Me.Label4.Text = " Note : The fields with  * are Mandatory Fields" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'btnPreviewNonCurrentInvestment
        '
        Me.btnPreviewNonCurrentInvestment.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewNonCurrentInvestment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewNonCurrentInvestment.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewNonCurrentInvestment.Location = New System.Drawing.Point(308, 365)
        Me.btnPreviewNonCurrentInvestment.Name = "btnPreviewNonCurrentInvestment"
        Me.btnPreviewNonCurrentInvestment.Size = New System.Drawing.Size(141, 25)
        Me.btnPreviewNonCurrentInvestment.TabIndex = 62
        Me.btnPreviewNonCurrentInvestment.Text = "&Preview / Print"
        Me.btnPreviewNonCurrentInvestment.UseVisualStyleBackColor = True
        '
        'lblFY
        '
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(152, 17)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(172, 21)
        Me.lblFY.TabIndex = 4
        Me.lblFY.Visible = False
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Black
        Me.btnclose.Location = New System.Drawing.Point(535, 365)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 25)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "&Close"
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(41, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Financial Year"
        Me.Label1.Visible = False
        '
        'btnsubmit
        '
        Me.btnsubmit.BackColor = System.Drawing.Color.Transparent
        Me.btnsubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsubmit.ForeColor = System.Drawing.Color.Black
        Me.btnsubmit.Location = New System.Drawing.Point(227, 365)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 25)
        Me.btnsubmit.TabIndex = 1
        Me.btnsubmit.Text = "&Save"
        Me.btnsubmit.UseVisualStyleBackColor = False
        '
        'btnDeleteDetailsofNonCurrentInvestments
        '
        Me.btnDeleteDetailsofNonCurrentInvestments.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteDetailsofNonCurrentInvestments.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDetailsofNonCurrentInvestments.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDetailsofNonCurrentInvestments.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteDetailsofNonCurrentInvestments.Location = New System.Drawing.Point(454, 365)
        Me.btnDeleteDetailsofNonCurrentInvestments.Name = "btnDeleteDetailsofNonCurrentInvestments"
        Me.btnDeleteDetailsofNonCurrentInvestments.Size = New System.Drawing.Size(75, 25)
        Me.btnDeleteDetailsofNonCurrentInvestments.TabIndex = 146
        Me.btnDeleteDetailsofNonCurrentInvestments.Text = "&Delete"
        Me.btnDeleteDetailsofNonCurrentInvestments.UseVisualStyleBackColor = False
        '
        'GRPDetailsNonCurrentInvestmentinPartnership
        '
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.btnValidateDataNonCurrentFirm)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.lblRowId)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.SprDetailsNonCurrentInvestmentinPartnership)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.btnPreviewNoncurrentFirm)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.Label2)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.btnCloseNoncurrentFirm)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.Label3)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.btnSaveNonCurrentFirm)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Controls.Add(Me.btnDeleteNonCurrentFirm)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRPDetailsNonCurrentInvestmentinPartnership.ForeColor = System.Drawing.Color.Maroon
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Location = New System.Drawing.Point(12, 67)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Name = "GRPDetailsNonCurrentInvestmentinPartnership"
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Size = New System.Drawing.Size(1004, 311)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.TabIndex = 138
        Me.GRPDetailsNonCurrentInvestmentinPartnership.TabStop = False
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Text = "Details of non-current investment made in partnership firms explanatory "
        Me.GRPDetailsNonCurrentInvestmentinPartnership.Visible = False
        '
        'btnValidateDataNonCurrentFirm
        '
        Me.btnValidateDataNonCurrentFirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataNonCurrentFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataNonCurrentFirm.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataNonCurrentFirm.Location = New System.Drawing.Point(607, 250)
        Me.btnValidateDataNonCurrentFirm.Name = "btnValidateDataNonCurrentFirm"
        Me.btnValidateDataNonCurrentFirm.Size = New System.Drawing.Size(141, 26)
        Me.btnValidateDataNonCurrentFirm.TabIndex = 147
        Me.btnValidateDataNonCurrentFirm.Text = "&Validate Data"
        Me.btnValidateDataNonCurrentFirm.UseVisualStyleBackColor = True
        Me.btnValidateDataNonCurrentFirm.Visible = False
        '
        'lblRowId
        '
        Me.lblRowId.AutoSize = True
        Me.lblRowId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRowId.Location = New System.Drawing.Point(489, 18)
        Me.lblRowId.Name = "lblRowId"
        Me.lblRowId.Size = New System.Drawing.Size(51, 15)
        Me.lblRowId.TabIndex = 136
        Me.lblRowId.Text = "Row Id"
        Me.lblRowId.Visible = False
        '
        'SprDetailsNonCurrentInvestmentinPartnership
        '
        Me.SprDetailsNonCurrentInvestmentinPartnership.About = "3.0.2004.2005"
        Me.SprDetailsNonCurrentInvestmentinPartnership.AccessibleDescription = "SprDetailsNonCurrentInvestmentinPartnership, Sheet1, Row 0, Column 0, "
        Me.SprDetailsNonCurrentInvestmentinPartnership.BackColor = System.Drawing.SystemColors.Control
        Me.SprDetailsNonCurrentInvestmentinPartnership.ContextMenuStrip = Me.ContextMenuStrip2
        Me.SprDetailsNonCurrentInvestmentinPartnership.EditModeReplace = True
        Me.SprDetailsNonCurrentInvestmentinPartnership.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.SprDetailsNonCurrentInvestmentinPartnership.Location = New System.Drawing.Point(5, 43)
        Me.SprDetailsNonCurrentInvestmentinPartnership.Name = "SprDetailsNonCurrentInvestmentinPartnership"
        Me.SprDetailsNonCurrentInvestmentinPartnership.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.SprDetailsNonCurrentInvestmentinPartnership.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1})
        Me.SprDetailsNonCurrentInvestmentinPartnership.Size = New System.Drawing.Size(991, 190)
        Me.SprDetailsNonCurrentInvestmentinPartnership.TabIndex = 135
        TipAppearance5.BackColor = System.Drawing.SystemColors.Info
        TipAppearance5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance5.ForeColor = System.Drawing.SystemColors.InfoText
        Me.SprDetailsNonCurrentInvestmentinPartnership.TextTipAppearance = TipAppearance5
        Me.SprDetailsNonCurrentInvestmentinPartnership.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'SprDetailsNonCurrentInvestmentinPartnership_Sheet1
        '
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Reset()
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnCount = 7
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowCount = 6
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ActiveSkin = New FarPoint.Win.Spread.SheetSkin("CustomSkin3", System.Drawing.SystemColors.Control, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.DarkSlateBlue, FarPoint.Win.Spread.GridLines.Both, System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer)), System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, System.Drawing.Color.Empty, False, False, False, True, True)
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(0, 0).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(0, 1).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(0, 2).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(0, 3).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(0, 4).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(0, 5).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(0, 6).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(1, 0).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(1, 1).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(1, 2).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(1, 3).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(1, 4).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(1, 5).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(1, 6).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(2, 0).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(2, 1).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(2, 2).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(2, 3).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(2, 4).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(2, 5).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(2, 6).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(3, 0).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(3, 1).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(3, 2).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(3, 3).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(3, 4).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(3, 5).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(3, 6).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(4, 0).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(4, 1).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(4, 2).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(4, 3).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(4, 4).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(4, 5).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(4, 6).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(5, 0).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(5, 1).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(5, 2).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(5, 3).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(5, 4).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(5, 5).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Cells.Get(5, 6).Tag = ""
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Details of non-current investment made in partnership firms explanatory [Text Block]"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Name of partnership firm where non-current investment is made"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Names of all partners in partnership firm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Total capital of partnership firm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 4).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Date to which capital of partnership firm relates"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 5).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Details of share of each partner in capital of partnership firm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 6).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Details of share of each partner in profits of partnership firm"
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ColumnHeader.Rows.Get(0).Height = 65.0!
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(0).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType5.MaxLength = 0
        RichTextCellType5.Multiline = True
        RichTextCellType5.WordWrap = True
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(0).CellType = RichTextCellType5
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(0).ForeColor = System.Drawing.Color.Black
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(0).Label = "Details of non-current investment made in partnership firms explanatory [Text Block]"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(0).Tag = "DetailsOfNoncurrentInvestmentMadeInPartnershipFirmsExplanatoryTextBlock"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(0).Width = 163.0!
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(1).BackColor = System.Drawing.Color.PeachPuff
        TextCellType6.MaxLength = 0
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(1).CellType = TextCellType6
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(1).ForeColor = System.Drawing.Color.Black
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(1).Label = "Name of partnership firm where non-current investment is made"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(1).Tag = "NameOfPartnershipFirmWhereNoncurrentInvestmentIsMade"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(1).Width = 131.0!
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(2).BackColor = System.Drawing.Color.PeachPuff
        TextCellType7.MaxLength = 0
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(2).CellType = TextCellType7
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(2).Label = "Names of all partners in partnership firm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(2).Tag = "NamesOfAllPartnersInPartnershipFirm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(2).Width = 199.0!
        NumberCellType18.DecimalPlaces = 2
        NumberCellType18.MaximumValue = 999999999999.99R
        NumberCellType18.MinimumValue = -99999999999.99R
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(3).CellType = NumberCellType18
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(3).Label = "Total capital of partnership firm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(3).Tag = "TotalCapitalOfPartnershipFirm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(3).Width = 96.0!
        DateTimeCellType2.Calendar = CType(resources.GetObject("DateTimeCellType1.Calendar"), System.Globalization.Calendar)
        DateTimeCellType2.CalendarDayFont = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DateTimeCellType2.CalendarSurroundingDaysColor = System.Drawing.SystemColors.GrayText
        DateTimeCellType2.DateDefault = New Date(2012, 9, 11, 14, 31, 7, 0)
        DateTimeCellType2.DateTimeFormat = FarPoint.Win.Spread.CellType.DateTimeFormat.UserDefined
        DateTimeCellType2.TimeDefault = New Date(2012, 9, 11, 14, 31, 7, 0)
        DateTimeCellType2.UserDefinedFormat = "dd/MM/yyyy"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(4).CellType = DateTimeCellType2
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(4).ForeColor = System.Drawing.Color.Black
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(4).Label = "Date to which capital of partnership firm relates"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(4).Tag = "DateToWhichCapitalOfPartnershipFirmRelates"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(4).Width = 90.0!
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.PeachPuff
        TextCellType8.MaxLength = 0
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(5).CellType = TextCellType8
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(5).Label = "Details of share of each partner in capital of partnership firm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(5).Tag = "DetailsOfShareOfEachPartnerInCapitalOfPartnershipFirm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(5).Width = 121.0!
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.PeachPuff
        TextCellType9.MaxLength = 0
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(6).CellType = TextCellType9
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(6).Label = "Details of share of each partner in profits of partnership firm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(6).Tag = "DetailsOfShareOfEachPartnerInProfitsOfPartnershipFirm"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.Columns.Get(6).Width = 148.0!
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.DefaultStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(0, 0).Value = "1"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(1, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(1, 0).Value = "2"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(2, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(2, 0).Value = "3"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(3, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(3, 0).Value = "4"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(4, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(4, 0).Value = "5"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(5, 0).Font = New System.Drawing.Font("Times New Roman", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Cells.Get(5, 0).Value = "6"
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Columns.Get(0).Width = 38.0!
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.RowHeader.Rows.Default, FarPoint.Win.Spread.Row).VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.SheetCornerStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'btnPreviewNoncurrentFirm
        '
        Me.btnPreviewNoncurrentFirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewNoncurrentFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPreviewNoncurrentFirm.ForeColor = System.Drawing.Color.Black
        Me.btnPreviewNoncurrentFirm.Location = New System.Drawing.Point(300, 250)
        Me.btnPreviewNoncurrentFirm.Name = "btnPreviewNoncurrentFirm"
        Me.btnPreviewNoncurrentFirm.Size = New System.Drawing.Size(141, 26)
        Me.btnPreviewNoncurrentFirm.TabIndex = 62
        Me.btnPreviewNoncurrentFirm.Text = "&Preview / Print"
        Me.btnPreviewNoncurrentFirm.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(152, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(172, 21)
        Me.Label2.TabIndex = 4
        Me.Label2.Visible = False
        '
        'btnCloseNoncurrentFirm
        '
        Me.btnCloseNoncurrentFirm.BackColor = System.Drawing.Color.Transparent
        Me.btnCloseNoncurrentFirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseNoncurrentFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseNoncurrentFirm.ForeColor = System.Drawing.Color.Black
        Me.btnCloseNoncurrentFirm.Location = New System.Drawing.Point(526, 250)
        Me.btnCloseNoncurrentFirm.Name = "btnCloseNoncurrentFirm"
        Me.btnCloseNoncurrentFirm.Size = New System.Drawing.Size(75, 26)
        Me.btnCloseNoncurrentFirm.TabIndex = 2
        Me.btnCloseNoncurrentFirm.Text = "&Close"
        Me.btnCloseNoncurrentFirm.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(41, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(99, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Financial Year"
        Me.Label3.Visible = False
        '
        'btnSaveNonCurrentFirm
        '
        Me.btnSaveNonCurrentFirm.BackColor = System.Drawing.Color.Transparent
        Me.btnSaveNonCurrentFirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveNonCurrentFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveNonCurrentFirm.ForeColor = System.Drawing.Color.Black
        Me.btnSaveNonCurrentFirm.Location = New System.Drawing.Point(219, 250)
        Me.btnSaveNonCurrentFirm.Name = "btnSaveNonCurrentFirm"
        Me.btnSaveNonCurrentFirm.Size = New System.Drawing.Size(75, 26)
        Me.btnSaveNonCurrentFirm.TabIndex = 1
        Me.btnSaveNonCurrentFirm.Text = "&Save"
        Me.btnSaveNonCurrentFirm.UseVisualStyleBackColor = False
        '
        'btnDeleteNonCurrentFirm
        '
        Me.btnDeleteNonCurrentFirm.BackColor = System.Drawing.Color.Transparent
        Me.btnDeleteNonCurrentFirm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteNonCurrentFirm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteNonCurrentFirm.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteNonCurrentFirm.Location = New System.Drawing.Point(446, 250)
        Me.btnDeleteNonCurrentFirm.Name = "btnDeleteNonCurrentFirm"
        Me.btnDeleteNonCurrentFirm.Size = New System.Drawing.Size(75, 25)
        Me.btnDeleteNonCurrentFirm.TabIndex = 146
        Me.btnDeleteNonCurrentFirm.Text = "&Delete"
        Me.btnDeleteNonCurrentFirm.UseVisualStyleBackColor = False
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
        Me.grpFootNote.Location = New System.Drawing.Point(261, 153)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
        Me.grpFootNote.TabIndex = 139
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
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(14, 58)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Financial Year"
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
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(238, 4)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 140
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'frmNotesNonCurrentInvestment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.lblHeading)
        Me.Controls.Add(Me.sprNonCurrentInvestment)
        Me.Controls.Add(Me.GRPDetailsNonCurrentInvestmentinPartnership)
        Me.Controls.Add(Me.GRPDetailsOfNonCurrentInvestment)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNotesNonCurrentInvestment"
        Me.Tag = "8"
        Me.Text = "[200400] Notes - Non-Current Investments"
        CType(Me.sprNonCurrentInvestment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprNonCurrentInvestment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GRPDetailsOfNonCurrentInvestment.ResumeLayout(False)
        Me.GRPDetailsOfNonCurrentInvestment.PerformLayout()
        CType(Me.sprDetailsOfNonCurrentInvestment, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.sprDetailsOfNonCurrentInvestment_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRPDetailsNonCurrentInvestmentinPartnership.ResumeLayout(False)
        Me.GRPDetailsNonCurrentInvestmentinPartnership.PerformLayout()
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SprDetailsNonCurrentInvestmentinPartnership_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
