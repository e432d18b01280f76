<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteRelatedParties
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
        Dim TextCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType7 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType8 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim ButtonCellType1 As FarPoint.Win.Spread.CellType.ButtonCellType = New FarPoint.Win.Spread.CellType.ButtonCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.cboFY = New System.Windows.Forms.ComboBox()
        Me.sprRelatedParty = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprRelatedParty_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.GRPRelatedPartyTransaction = New System.Windows.Forms.GroupBox()
        Me.lblRowId = New System.Windows.Forms.Label()
        Me.btnSaveTransaction = New System.Windows.Forms.Button()
        Me.btnCloseTransaction = New System.Windows.Forms.Button()
        Me.sprRelatedPartyTransaction = New FarPoint.Win.Spread.FpSpread()
        Me.sprRelatedPartyTransaction_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprRelatedParty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GRPRelatedPartyTransaction.SuspendLayout()
        CType(Me.sprRelatedPartyTransaction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprRelatedPartyTransaction_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprRelatedParty_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(0, 2)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 17
        Me.lblFormName.Text = "[201600] Notes - Related party"
        Me.lblFormName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnSave
        '
        Me.btnSave.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSave.Location = New System.Drawing.Point(12, 22)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(62, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "&Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(77, 22)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 91
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnPreviewPrint
        '
        Me.btnPreviewPrint.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnPreviewPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPreviewPrint.Location = New System.Drawing.Point(142, 22)
        Me.btnPreviewPrint.Name = "btnPreviewPrint"
        Me.btnPreviewPrint.Size = New System.Drawing.Size(90, 23)
        Me.btnPreviewPrint.TabIndex = 69
        Me.btnPreviewPrint.Text = "&Preview / Print"
        Me.btnPreviewPrint.UseVisualStyleBackColor = True
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Lavender
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(235, 22)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 126
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(0, 50)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1024, 17)
        Me.lblFillFrom.TabIndex = 90
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(333, 66)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(350, 17)
        Me.lblstatus.TabIndex = 111
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'lblFY
        '
        Me.lblFY.AutoSize = True
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(338, 27)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(86, 13)
        Me.lblFY.TabIndex = 173
        Me.lblFY.Text = "Financial Year"
        '
        'cboFY
        '
        Me.cboFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFY.FormattingEnabled = True
        Me.cboFY.Location = New System.Drawing.Point(428, 23)
        Me.cboFY.Name = "cboFY"
        Me.cboFY.Size = New System.Drawing.Size(107, 21)
        Me.cboFY.TabIndex = 174
        '
        'sprRelatedParty
        '
        Me.sprRelatedParty.About = "3.0.2004.2005"
        Me.sprRelatedParty.AccessibleDescription = "sprRelatedParty, Sheet1, Row 0, Column 0, "
        Me.sprRelatedParty.BackColor = System.Drawing.SystemColors.Control
        Me.sprRelatedParty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRelatedParty.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRelatedParty.EditModeReplace = True
        Me.sprRelatedParty.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatedParty.Location = New System.Drawing.Point(3, 86)
        Me.sprRelatedParty.Name = "sprRelatedParty"
        Me.sprRelatedParty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRelatedParty.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRelatedParty_Sheet1})
        Me.sprRelatedParty.Size = New System.Drawing.Size(1008, 450)
        Me.sprRelatedParty.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRelatedParty.TextTipAppearance = TipAppearance1
        Me.sprRelatedParty.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewDisclosureToolStripMenuItem, Me.DeleteRowToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(160, 48)
        '
        'ViewDisclosureToolStripMenuItem
        '
        Me.ViewDisclosureToolStripMenuItem.Name = "ViewDisclosureToolStripMenuItem"
        Me.ViewDisclosureToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ViewDisclosureToolStripMenuItem.Text = "View Disclosure"
        '
        'DeleteRowToolStripMenuItem
        '
        Me.DeleteRowToolStripMenuItem.Name = "DeleteRowToolStripMenuItem"
        Me.DeleteRowToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DeleteRowToolStripMenuItem.Text = "Delete Row"
        '
        'sprRelatedParty_Sheet1
        '
        Me.sprRelatedParty_Sheet1.Reset()
        Me.sprRelatedParty_Sheet1.SheetName = "Sheet1"
        Me.sprRelatedParty_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRelatedParty_Sheet1.ColumnCount = 9
        Me.sprRelatedParty_Sheet1.RowCount = 10
        Me.sprRelatedParty_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprRelatedParty_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRelatedParty_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprRelatedParty_Sheet1.Columns.Get(0).Label = "Name of related party"
        Me.sprRelatedParty_Sheet1.Columns.Get(0).Tag = "NameOfRelatedParty"
        Me.sprRelatedParty_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprRelatedParty_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of related party"
        Me.sprRelatedParty_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfRelatedParty"
        Me.sprRelatedParty_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprRelatedParty_Sheet1.Columns.Get(2).Label = "Permanent account number of related party"
        Me.sprRelatedParty_Sheet1.Columns.Get(2).Tag = "PermanentAccountNumberOfRelatedParty"
        Me.sprRelatedParty_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprRelatedParty_Sheet1.Columns.Get(3).Label = "CIN of related party"
        Me.sprRelatedParty_Sheet1.Columns.Get(3).Tag = "CINOfRelatedParty"
        Me.sprRelatedParty_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprRelatedParty_Sheet1.Columns.Get(4).Label = "Identification number of foreign related party in country of incorporation or residence"
        Me.sprRelatedParty_Sheet1.Columns.Get(4).Tag = "IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence"
        Me.sprRelatedParty_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprRelatedParty_Sheet1.Columns.Get(5).Label = "Nature of issuing authority in country of incorporation or residence"
        Me.sprRelatedParty_Sheet1.Columns.Get(5).Tag = "NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence"
        Me.sprRelatedParty_Sheet1.Columns.Get(5).Width = 150.0!
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprRelatedParty_Sheet1.Columns.Get(6).Label = "Description of nature of related party relationship"
        Me.sprRelatedParty_Sheet1.Columns.Get(6).Tag = "DescriptionOfNatureOfRelatedPartyRelationship"
        Me.sprRelatedParty_Sheet1.Columns.Get(6).Width = 150.0!
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprRelatedParty_Sheet1.Columns.Get(7).CellType = TextCellType8
        Me.sprRelatedParty_Sheet1.Columns.Get(7).Label = "Description of nature of transactions with related party"
        Me.sprRelatedParty_Sheet1.Columns.Get(7).Tag = "DescriptionOfNatureOfTransactionsWithRelatedParty"
        Me.sprRelatedParty_Sheet1.Columns.Get(7).Width = 150.0!
        Me.sprRelatedParty_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ButtonCellType1.ButtonColor = System.Drawing.Color.FromArgb(CType(CType(179, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(221, Byte), Integer))
        ButtonCellType1.ButtonColor2 = System.Drawing.SystemColors.ButtonFace
        ButtonCellType1.Text = "Details"
        Me.sprRelatedParty_Sheet1.Columns.Get(8).CellType = ButtonCellType1
        Me.sprRelatedParty_Sheet1.Columns.Get(8).Label = "Related party transactions [Abstract]"
        Me.sprRelatedParty_Sheet1.Columns.Get(8).Tag = "RelatedPartyTransactionsAbstract"
        Me.sprRelatedParty_Sheet1.Columns.Get(8).Width = 115.0!
        Me.sprRelatedParty_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'GRPRelatedPartyTransaction
        '
        Me.GRPRelatedPartyTransaction.Controls.Add(Me.lblRowId)
        Me.GRPRelatedPartyTransaction.Controls.Add(Me.sprRelatedPartyTransaction)
        Me.GRPRelatedPartyTransaction.Controls.Add(Me.btnSaveTransaction)
        Me.GRPRelatedPartyTransaction.Controls.Add(Me.btnCloseTransaction)
        Me.GRPRelatedPartyTransaction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GRPRelatedPartyTransaction.ForeColor = System.Drawing.Color.Maroon
        Me.GRPRelatedPartyTransaction.Location = New System.Drawing.Point(3, 86)
        Me.GRPRelatedPartyTransaction.Name = "GRPRelatedPartyTransaction"
        Me.GRPRelatedPartyTransaction.Size = New System.Drawing.Size(1004, 200)
        Me.GRPRelatedPartyTransaction.TabIndex = 175
        Me.GRPRelatedPartyTransaction.TabStop = False
        Me.GRPRelatedPartyTransaction.Text = "Related party transactions"
        Me.GRPRelatedPartyTransaction.Visible = False
        '
        'lblRowId
        '
        Me.lblRowId.AutoSize = True
        Me.lblRowId.Location = New System.Drawing.Point(489, 18)
        Me.lblRowId.Name = "lblRowId"
        Me.lblRowId.Size = New System.Drawing.Size(51, 15)
        Me.lblRowId.TabIndex = 136
        Me.lblRowId.Text = "Row Id"
        Me.lblRowId.Visible = False
        '
        'btnSaveTransaction
        '
        Me.btnSaveTransaction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSaveTransaction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveTransaction.ForeColor = System.Drawing.Color.Black
        Me.btnSaveTransaction.Location = New System.Drawing.Point(5, 160)
        Me.btnSaveTransaction.Name = "btnSaveTransaction"
        Me.btnSaveTransaction.Size = New System.Drawing.Size(62, 26)
        Me.btnSaveTransaction.TabIndex = 1
        Me.btnSaveTransaction.Text = "&Save"
        Me.btnSaveTransaction.UseVisualStyleBackColor = True
        '
        'btnCloseTransaction
        '
        Me.btnCloseTransaction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseTransaction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseTransaction.ForeColor = System.Drawing.Color.Black
        Me.btnCloseTransaction.Location = New System.Drawing.Point(72, 160)
        Me.btnCloseTransaction.Name = "btnCloseTransaction"
        Me.btnCloseTransaction.Size = New System.Drawing.Size(62, 26)
        Me.btnCloseTransaction.TabIndex = 2
        Me.btnCloseTransaction.Text = "&Close"
        Me.btnCloseTransaction.UseVisualStyleBackColor = True
        '
        'sprRelatedPartyTransaction
        '
        Me.sprRelatedPartyTransaction.About = "3.0.2004.2005"
        Me.sprRelatedPartyTransaction.AccessibleDescription = "sprRelatedPartyTransaction, Sheet1, Row 0, Column 0, "
        Me.sprRelatedPartyTransaction.BackColor = System.Drawing.SystemColors.Control
        Me.sprRelatedPartyTransaction.EditModeReplace = True
        Me.sprRelatedPartyTransaction.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprRelatedPartyTransaction.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatedPartyTransaction.Location = New System.Drawing.Point(5, 40)
        Me.sprRelatedPartyTransaction.Name = "sprRelatedPartyTransaction"
        Me.sprRelatedPartyTransaction.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRelatedPartyTransaction.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRelatedPartyTransaction_Sheet1})
        Me.sprRelatedPartyTransaction.Size = New System.Drawing.Size(991, 110)
        Me.sprRelatedPartyTransaction.TabIndex = 0
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRelatedPartyTransaction.TextTipAppearance = TipAppearance2
        Me.sprRelatedPartyTransaction.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprRelatedPartyTransaction_Sheet1
        '
        Me.sprRelatedPartyTransaction_Sheet1.Reset()
        Me.sprRelatedPartyTransaction_Sheet1.SheetName = "Sheet1"
        Me.sprRelatedPartyTransaction_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRelatedPartyTransaction_Sheet1.RowCount = 1
        Me.sprRelatedPartyTransaction_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprRelatedPartyTransaction_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRelatedPartyTransaction_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        Me.sprRelatedPartyTransaction_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'frmNoteRelatedParties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 741)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.cboFY)
        Me.Controls.Add(Me.lblFY)
        Me.Controls.Add(Me.lblFormName)
        Me.Controls.Add(Me.GRPRelatedPartyTransaction)
        Me.Controls.Add(Me.sprRelatedParty)
        Me.Name = "frmNoteRelatedParties"
        Me.Tag = "13"
        Me.Text = "[201600] Notes - Related party"
        CType(Me.sprRelatedParty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprRelatedParty_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRelatedPartyTransaction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprRelatedPartyTransaction_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GRPRelatedPartyTransaction.ResumeLayout(False)
        Me.GRPRelatedPartyTransaction.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFormName As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents lblFY As System.Windows.Forms.Label
    Friend WithEvents cboFY As System.Windows.Forms.ComboBox
    Friend WithEvents sprRelatedParty As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRelatedParty_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GRPRelatedPartyTransaction As System.Windows.Forms.GroupBox
    Friend WithEvents lblRowId As System.Windows.Forms.Label
    Friend WithEvents btnSaveTransaction As System.Windows.Forms.Button
    Friend WithEvents btnCloseTransaction As System.Windows.Forms.Button
    Friend WithEvents sprRelatedPartyTransaction As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRelatedPartyTransaction_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
