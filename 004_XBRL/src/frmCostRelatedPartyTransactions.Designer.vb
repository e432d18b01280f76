<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCostRelatedPartyTransactions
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
        Dim TextCellType9 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType10 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.lblFY = New System.Windows.Forms.Label()
        Me.cboFY = New System.Windows.Forms.ComboBox()
        Me.sprRelatedPartyTransactions = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprRelatedPartyTransactions_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprRelatedPartyTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprRelatedPartyTransactions_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(0, 2)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 17
        Me.lblFormName.Text = "[100410] Related party transactions for the company"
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
        'sprRelatedPartyTransactions
        '
        Me.sprRelatedPartyTransactions.About = "3.0.2004.2005"
        Me.sprRelatedPartyTransactions.AccessibleDescription = "sprRelatedPartyTransactions, Sheet1, Row 0, Column 0, "
        Me.sprRelatedPartyTransactions.BackColor = System.Drawing.SystemColors.Control
        Me.sprRelatedPartyTransactions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprRelatedPartyTransactions.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprRelatedPartyTransactions.EditModeReplace = True
        Me.sprRelatedPartyTransactions.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprRelatedPartyTransactions.Location = New System.Drawing.Point(3, 86)
        Me.sprRelatedPartyTransactions.Name = "sprRelatedPartyTransactions"
        Me.sprRelatedPartyTransactions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprRelatedPartyTransactions.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprRelatedPartyTransactions_Sheet1})
        Me.sprRelatedPartyTransactions.Size = New System.Drawing.Size(1008, 450)
        Me.sprRelatedPartyTransactions.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprRelatedPartyTransactions.TextTipAppearance = TipAppearance1
        Me.sprRelatedPartyTransactions.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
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
        'sprRelatedPartyTransactions_Sheet1
        '
        Me.sprRelatedPartyTransactions_Sheet1.Reset()
        Me.sprRelatedPartyTransactions_Sheet1.SheetName = "Sheet1"
        Me.sprRelatedPartyTransactions_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprRelatedPartyTransactions_Sheet1.ColumnCount = 16
        Me.sprRelatedPartyTransactions_Sheet1.RowCount = 10
        Me.sprRelatedPartyTransactions_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprRelatedPartyTransactions_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprRelatedPartyTransactions_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(0).Label = "Name of related party"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(0).Tag = "NameOfRelatedParty"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(1).Label = "CIN of related party"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(1).Tag = "CINOfRelatedParty"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(2).Label = "Permanent account number of related party"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(2).Tag = "PermanentAccountNumberOfRelatedParty"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(2).Width = 150.0!
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(3).Tag = ""
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(3).Visible = False
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(4).Tag = ""
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(4).Visible = False
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(5).CellType = TextCellType4
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(5).Label = "Country of related party"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(5).Tag = "CountryOfRelatedParty"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(5).Width = 150.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(6).CellType = TextCellType5
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(6).Label = "Nature of related party transactions domain"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(6).Tag = "NatureOfRelatedPartyTransactionsDomain"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(6).Width = 150.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(7).CellType = TextCellType6
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(7).Label = "Name of product or service"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(7).Tag = "NameOfProductOrService"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(7).Width = 150.0!
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(8).Tag = ""
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(8).Visible = False
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(9).CellType = TextCellType7
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(9).Label = "Aggregate quantity of related party transaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(9).Tag = "AggregateQuantityOfRelatedPartyTransaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(9).Width = 150.0!
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(10).CellType = TextCellType8
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(10).Label = "Average transfer price of related party transaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(10).Tag = "AverageTransferPriceOfRelatedPartyTransaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(10).Width = 150.0!
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(11).CellType = TextCellType9
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(11).Label = "Aggregate amount of transaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(11).Tag = "AggregateAmountOfTransaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(11).Width = 150.0!
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(12).CellType = TextCellType10
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(12).Label = "Average normal price of related party transaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(12).Tag = "AverageNormalPriceOfRelatedPartyTransaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(12).Width = 150.0!
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(13).CellType = TextCellType11
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(13).Label = "Difference between average transfer price and average normal price"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(13).Tag = "DifferenceBetweenAverageTransferPriceAndAverageNormalPrice"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(13).Width = 150.0!
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(14).CellType = TextCellType12
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(14).Label = "Basis adopted to determine normal price of related party transaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(14).Tag = "BasisAdoptedToDetermineNormalPriceOfRelatedPartyTransaction"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(14).Width = 150.0!
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(15).CellType = TextCellType13
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(15).Label = "Description of other basis adopted to determine normal price"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(15).Tag = "DescriptionOfOtherBasisAdoptedToDetermineNormalPrice"
        Me.sprRelatedPartyTransactions_Sheet1.Columns.Get(15).Width = 150.0!
        Me.sprRelatedPartyTransactions_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'frmCostRelatedPartyTransactions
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
        Me.Controls.Add(Me.sprRelatedPartyTransactions)
        Me.Name = "frmCostRelatedPartyTransactions"
        Me.Tag = "121"
        Me.Text = "[100410] Related party transactions for the company"
        CType(Me.sprRelatedPartyTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprRelatedPartyTransactions_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents sprRelatedPartyTransactions As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprRelatedPartyTransactions_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
