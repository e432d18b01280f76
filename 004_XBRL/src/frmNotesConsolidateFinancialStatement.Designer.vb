<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotesConsolidateFinancialStatement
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
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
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
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.sprSubsidiaries = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprSubsidiaries_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.lblEntitiesConsolidated = New System.Windows.Forms.Label()
        Me.sprEntitiesConsolidated = New FarPoint.Win.Spread.FpSpread()
        Me.sprEntitiesConsolidated_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprSubsidiaries, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprSubsidiaries_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEntitiesConsolidated, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprEntitiesConsolidated_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(0, 2)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 17
        Me.lblFormName.Text = "[202600] Notes - Consolidated financial statements"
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
        'sprSubsidiaries
        '
        Me.sprSubsidiaries.About = "3.0.2004.2005"
        Me.sprSubsidiaries.AccessibleDescription = "sprSubsidiaries, Sheet1, Row 0, Column 0, "
        Me.sprSubsidiaries.BackColor = System.Drawing.SystemColors.Control
        Me.sprSubsidiaries.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprSubsidiaries.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprSubsidiaries.EditModeReplace = True
        Me.sprSubsidiaries.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprSubsidiaries.Location = New System.Drawing.Point(3, 86)
        Me.sprSubsidiaries.Name = "sprSubsidiaries"
        Me.sprSubsidiaries.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprSubsidiaries.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprSubsidiaries_Sheet1})
        Me.sprSubsidiaries.Size = New System.Drawing.Size(1008, 230)
        Me.sprSubsidiaries.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprSubsidiaries.TextTipAppearance = TipAppearance1
        Me.sprSubsidiaries.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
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
        'lblEntitiesConsolidated
        '
        Me.lblEntitiesConsolidated.AutoSize = True
        Me.lblEntitiesConsolidated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEntitiesConsolidated.Location = New System.Drawing.Point(3, 324)
        Me.lblEntitiesConsolidated.Name = "lblEntitiesConsolidated"
        Me.lblEntitiesConsolidated.Size = New System.Drawing.Size(300, 13)
        Me.lblEntitiesConsolidated.TabIndex = 201
        Me.lblEntitiesConsolidated.Text = "Details of entities consolidated"
        '
        'sprEntitiesConsolidated
        '
        Me.sprEntitiesConsolidated.About = "3.0.2004.2005"
        Me.sprEntitiesConsolidated.AccessibleDescription = "sprEntitiesConsolidated, Sheet1, Row 0, Column 0, "
        Me.sprEntitiesConsolidated.BackColor = System.Drawing.SystemColors.Control
        Me.sprEntitiesConsolidated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprEntitiesConsolidated.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprEntitiesConsolidated.EditModeReplace = True
        Me.sprEntitiesConsolidated.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEntitiesConsolidated.Location = New System.Drawing.Point(3, 340)
        Me.sprEntitiesConsolidated.Name = "sprEntitiesConsolidated"
        Me.sprEntitiesConsolidated.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprEntitiesConsolidated.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEntitiesConsolidated_Sheet1})
        Me.sprEntitiesConsolidated.Size = New System.Drawing.Size(1008, 150)
        Me.sprEntitiesConsolidated.TabIndex = 1
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprEntitiesConsolidated.TextTipAppearance = TipAppearance2
        Me.sprEntitiesConsolidated.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprSubsidiaries_Sheet1
        '
        Me.sprSubsidiaries_Sheet1.Reset()
        Me.sprSubsidiaries_Sheet1.SheetName = "Sheet1"
        Me.sprSubsidiaries_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprSubsidiaries_Sheet1.ColumnCount = 6
        Me.sprSubsidiaries_Sheet1.RowCount = 10
        Me.sprSubsidiaries_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprSubsidiaries_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprSubsidiaries_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprSubsidiaries_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprSubsidiaries_Sheet1.Columns.Get(0).Label = "Name of subsidiary consolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(0).Tag = "NameOfSubsidiaryConsolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprSubsidiaries_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprSubsidiaries_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of subsidiary consolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfSubsidiaryConsolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprSubsidiaries_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprSubsidiaries_Sheet1.Columns.Get(2).Label = "Proportion of ownership interest in subsidiary consolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(2).Tag = "ProportionOfOwnershipInterestInSubsidiaryConsolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprSubsidiaries_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprSubsidiaries_Sheet1.Columns.Get(3).Label = "Proportion of voting power held in subsidiary consolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(3).Tag = "ProportionOfVotingPowerHeldInSubsidiaryConsolidated"
        Me.sprSubsidiaries_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprSubsidiaries_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprSubsidiaries_Sheet1.Columns.Get(4).Label = "Description of nature of relationship with subsidiary where parent has directly or indirectly less than half of voting power"
        Me.sprSubsidiaries_Sheet1.Columns.Get(4).Tag = "DescriptionOfNatureOfRelationshipWithSubsidiaryWhereParentHasDirectlyOrIndirectlyLessThanHalfOfVotingPower"
        Me.sprSubsidiaries_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprSubsidiaries_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprSubsidiaries_Sheet1.Columns.Get(5).Label = "End of reporting period of financial statements of subsidiary when different from parent"
        Me.sprSubsidiaries_Sheet1.Columns.Get(5).Tag = "EndOfReportingPeriodOfFinancialStatementsOfSubsidiaryWhenDifferentFromParent"
        Me.sprSubsidiaries_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprSubsidiaries_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'sprEntitiesConsolidated_Sheet1
        '
        Me.sprEntitiesConsolidated_Sheet1.Reset()
        Me.sprEntitiesConsolidated_Sheet1.SheetName = "Sheet1"
        Me.sprEntitiesConsolidated_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprEntitiesConsolidated_Sheet1.ColumnCount = 6
        Me.sprEntitiesConsolidated_Sheet1.RowCount = 4
        Me.sprEntitiesConsolidated_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEntitiesConsolidated_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprEntitiesConsolidated_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(0).CellType = TextCellType7
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(0).Label = "Name of entity consolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(0).Tag = "NameOfEntityConsolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(1).CellType = TextCellType8
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(1).Label = "Type of entity consolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(1).Tag = "TypeOfEntityConsolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(2).CellType = TextCellType9
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(2).Label = "Amount of net assets of entity consolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(2).Tag = "AmountOfNetAssetsOfEntityConsolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(3).CellType = TextCellType10
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(3).Label = "Net assets of entity as percentage of consolidated net assets"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(3).Tag = "NetAssetsOfEntityAsPercentageOfConsolidatedNetAssets"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(4).CellType = TextCellType11
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(4).Label = "Amount of share in profit or loss of entity consolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(4).Tag = "AmountOfShareInProfitOrLossOfEntityConsolidated"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(5).CellType = TextCellType12
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(5).Label = "Share in profit or loss of entity as percentage of consolidated profit or loss"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(5).Tag = "ShareInProfitOrLossOfEntityAsPercentageOfConsolidatedProfitOrLoss"
        Me.sprEntitiesConsolidated_Sheet1.Columns.Get(5).Width = 150.0!
        Me.sprEntitiesConsolidated_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'frmNotesConsolidateFinancialStatement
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
        Me.Controls.Add(Me.lblFormName)
        Me.Controls.Add(Me.sprSubsidiaries)
        Me.Controls.Add(Me.lblEntitiesConsolidated)
        Me.Controls.Add(Me.sprEntitiesConsolidated)
        Me.Name = "frmNotesConsolidateFinancialStatement"
        Me.Tag = "16"
        Me.Text = "[202600] Notes - Consolidated financial statements"
        CType(Me.sprSubsidiaries, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprSubsidiaries_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEntitiesConsolidated, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEntitiesConsolidated_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents sprSubsidiaries As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSubsidiaries_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblEntitiesConsolidated As System.Windows.Forms.Label
    Friend WithEvents sprEntitiesConsolidated As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprEntitiesConsolidated_Sheet1 As FarPoint.Win.Spread.SheetView
End Class
