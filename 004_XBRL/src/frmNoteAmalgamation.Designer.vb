<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNoteAmalgamation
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
        Dim TextCellType14 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.lblFormName = New System.Windows.Forms.Label()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnPreviewPrint = New System.Windows.Forms.Button()
        Me.btnValidateData = New System.Windows.Forms.Button()
        Me.lblFillFrom = New System.Windows.Forms.Label()
        Me.lblstatus = New System.Windows.Forms.Label()
        Me.sprAmalgamation = New FarPoint.Win.Spread.FpSpread()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewDisclosureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteRowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.sprAmalgamation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        CType(Me.sprAmalgamation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprAmalgamation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFormName
        '
        Me.lblFormName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFormName.Location = New System.Drawing.Point(0, 2)
        Me.lblFormName.Name = "lblFormName"
        Me.lblFormName.Size = New System.Drawing.Size(1024, 17)
        Me.lblFormName.TabIndex = 17
        Me.lblFormName.Text = "[202300] Notes - Amalgamation"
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
        'sprAmalgamation
        '
        Me.sprAmalgamation.About = "3.0.2004.2005"
        Me.sprAmalgamation.AccessibleDescription = "sprAmalgamation, Sheet1, Row 0, Column 0, "
        Me.sprAmalgamation.BackColor = System.Drawing.SystemColors.Control
        Me.sprAmalgamation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAmalgamation.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprAmalgamation.EditModeReplace = True
        Me.sprAmalgamation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAmalgamation.Location = New System.Drawing.Point(3, 86)
        Me.sprAmalgamation.Name = "sprAmalgamation"
        Me.sprAmalgamation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAmalgamation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAmalgamation_Sheet1})
        Me.sprAmalgamation.Size = New System.Drawing.Size(1008, 450)
        Me.sprAmalgamation.TabIndex = 0
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAmalgamation.TextTipAppearance = TipAppearance1
        Me.sprAmalgamation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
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
        'sprAmalgamation_Sheet1
        '
        Me.sprAmalgamation_Sheet1.Reset()
        Me.sprAmalgamation_Sheet1.SheetName = "Sheet1"
        Me.sprAmalgamation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAmalgamation_Sheet1.ColumnCount = 14
        Me.sprAmalgamation_Sheet1.RowCount = 10
        Me.sprAmalgamation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprAmalgamation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAmalgamation_Sheet1.ColumnHeader.Rows.Get(0).Height = 60.0!
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprAmalgamation_Sheet1.Columns.Get(0).Label = "Name of amalgamating company"
        Me.sprAmalgamation_Sheet1.Columns.Get(0).Tag = "NameOfAmalgamatingCompany"
        Me.sprAmalgamation_Sheet1.Columns.Get(0).Width = 150.0!
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprAmalgamation_Sheet1.Columns.Get(1).Label = "Country of incorporation or residence of amalgamating company"
        Me.sprAmalgamation_Sheet1.Columns.Get(1).Tag = "CountryOfIncorporationOrResidenceOfAmalgamatingCompany"
        Me.sprAmalgamation_Sheet1.Columns.Get(1).Width = 150.0!
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprAmalgamation_Sheet1.Columns.Get(2).Label = "CIN of amalgamating company"
        Me.sprAmalgamation_Sheet1.Columns.Get(2).Tag = "CINOfAmalgamatingCompany"
        Me.sprAmalgamation_Sheet1.Columns.Get(2).Width = 150.0!
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprAmalgamation_Sheet1.Columns.Get(3).Label = "Effective date of amalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(3).Tag = "EffectiveDateOfAmalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(3).Width = 150.0!
        TextCellType5.Multiline = True
        TextCellType5.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(4).CellType = TextCellType5
        Me.sprAmalgamation_Sheet1.Columns.Get(4).Label = "General nature of business of amalgamating company"
        Me.sprAmalgamation_Sheet1.Columns.Get(4).Tag = "GeneralNatureOfBusinessOfAmalgamatingCompany"
        Me.sprAmalgamation_Sheet1.Columns.Get(4).Width = 150.0!
        TextCellType6.Multiline = True
        TextCellType6.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(5).CellType = TextCellType6
        Me.sprAmalgamation_Sheet1.Columns.Get(5).Label = "Method of accounting followed for amalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(5).Tag = "MethodOfAccountingFollowedForAmalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(5).Width = 150.0!
        TextCellType7.Multiline = True
        TextCellType7.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(6).CellType = TextCellType7
        Me.sprAmalgamation_Sheet1.Columns.Get(6).Label = "Particulars of scheme sanctioned under statute"
        Me.sprAmalgamation_Sheet1.Columns.Get(6).Tag = "ParticularsOfSchemeSanctionedUnderStatute"
        Me.sprAmalgamation_Sheet1.Columns.Get(6).Width = 150.0!
        TextCellType8.Multiline = True
        TextCellType8.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(7).CellType = TextCellType8
        Me.sprAmalgamation_Sheet1.Columns.Get(7).Label = "Description of accounting treatment given to reserves"
        Me.sprAmalgamation_Sheet1.Columns.Get(7).Tag = "DescriptionOfAccountingTreatmentGivenToReserves"
        Me.sprAmalgamation_Sheet1.Columns.Get(7).Width = 150.0!
        TextCellType9.Multiline = True
        TextCellType9.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(8).CellType = TextCellType9
        Me.sprAmalgamation_Sheet1.Columns.Get(8).Label = "Deviation in accounting treatment of reserves followed as prescribed in statute"
        Me.sprAmalgamation_Sheet1.Columns.Get(8).Tag = "DeviationInAccountingTreatmentOfReservesFollowedAsPrescribedInStatute"
        Me.sprAmalgamation_Sheet1.Columns.Get(8).Width = 150.0!
        TextCellType10.Multiline = True
        TextCellType10.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(9).CellType = TextCellType10
        Me.sprAmalgamation_Sheet1.Columns.Get(9).Label = "Reason for following different treatment for reserves from prescribed in statement of amalgamating company"
        Me.sprAmalgamation_Sheet1.Columns.Get(9).Tag = "ReasonForFollowingDifferentTreatmentForReservesFromPrescribedInStatementOfAmalgamatingCompany"
        Me.sprAmalgamation_Sheet1.Columns.Get(9).Width = 150.0!
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(10).CellType = TextCellType11
        Me.sprAmalgamation_Sheet1.Columns.Get(10).Label = "Description of shares issued under pooling of interest method"
        Me.sprAmalgamation_Sheet1.Columns.Get(10).Tag = "DescriptionOfSharesIssuedUnderPoolingOfInterestMethod"
        Me.sprAmalgamation_Sheet1.Columns.Get(10).Width = 150.0!
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(11).CellType = TextCellType12
        Me.sprAmalgamation_Sheet1.Columns.Get(11).Label = "Number of shares issued in scheme of amalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(11).Tag = "NumberOfSharesIssuedInSchemeOfAmalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(11).Width = 150.0!
        TextCellType13.Multiline = True
        TextCellType13.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(12).CellType = TextCellType13
        Me.sprAmalgamation_Sheet1.Columns.Get(12).Label = "Percentage of each company equity shares exchanged to effect amalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(12).Tag = "PercentageOfEachCompanyEquitySharesExchangedToEffectAmalgamation"
        Me.sprAmalgamation_Sheet1.Columns.Get(12).Width = 150.0!
        TextCellType14.Multiline = True
        TextCellType14.WordWrap = True
        Me.sprAmalgamation_Sheet1.Columns.Get(13).CellType = TextCellType14
        Me.sprAmalgamation_Sheet1.Columns.Get(13).Label = "Description of consideration paid under purchase method"
        Me.sprAmalgamation_Sheet1.Columns.Get(13).Tag = "DescriptionOfConsiderationPaidUnderPurchaseMethod"
        Me.sprAmalgamation_Sheet1.Columns.Get(13).Width = 150.0!
        Me.sprAmalgamation_Sheet1.RowHeader.Columns.Default.Resizable = False
        '
        'frmNoteAmalgamation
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
        Me.Controls.Add(Me.sprAmalgamation)
        Me.Name = "frmNoteAmalgamation"
        Me.Tag = "38"
        Me.Text = "[202300] Notes - Amalgamation"
        CType(Me.sprAmalgamation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprAmalgamation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents sprAmalgamation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAmalgamation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
