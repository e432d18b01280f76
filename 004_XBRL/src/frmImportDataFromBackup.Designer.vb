<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportDataFromBackup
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
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType2 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportDataFromBackup))
        Me.btnClose = New System.Windows.Forms.Button()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtFolder = New System.Windows.Forms.TextBox()
        Me.lblImport = New System.Windows.Forms.Label()
        Me.sprAssesseeImport = New FarPoint.Win.Spread.FpSpread()
        Me.sprAssesseeImport_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboImportFY = New System.Windows.Forms.ComboBox()
        Me.btnImportConsolidateDataFromBackup = New System.Windows.Forms.Button()
        Me.btnImportStandaloneDataFromBackup = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.sprAssesseeImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprAssesseeImport_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(917, 13)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(4)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(143, 28)
        Me.btnClose.TabIndex = 58
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnBrowse
        '
        Me.btnBrowse.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBrowse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBrowse.Location = New System.Drawing.Point(767, 13)
        Me.btnBrowse.Margin = New System.Windows.Forms.Padding(4)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(143, 28)
        Me.btnBrowse.TabIndex = 56
        Me.btnBrowse.Text = "&Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(19, 15)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(230, 18)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Select SQL Database Backup"
        '
        'txtFolder
        '
        Me.txtFolder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFolder.Location = New System.Drawing.Point(325, 13)
        Me.txtFolder.Margin = New System.Windows.Forms.Padding(4)
        Me.txtFolder.Name = "txtFolder"
        Me.txtFolder.ReadOnly = True
        Me.txtFolder.Size = New System.Drawing.Size(433, 22)
        Me.txtFolder.TabIndex = 55
        '
        'lblImport
        '
        Me.lblImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblImport.ForeColor = System.Drawing.Color.Red
        Me.lblImport.Location = New System.Drawing.Point(645, 137)
        Me.lblImport.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblImport.Name = "lblImport"
        Me.lblImport.Size = New System.Drawing.Size(467, 273)
        Me.lblImport.TabIndex = 59
        '
        'sprAssesseeImport
        '
        Me.sprAssesseeImport.About = "3.0.2004.2005"
        Me.sprAssesseeImport.AccessibleDescription = "sprAssesseeImport, Sheet1, Row 0, Column 0, "
        Me.sprAssesseeImport.BackColor = System.Drawing.Color.White
        Me.sprAssesseeImport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprAssesseeImport.ClipboardOptions = FarPoint.Win.Spread.ClipboardOptions.NoHeaders
        Me.sprAssesseeImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprAssesseeImport.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprAssesseeImport.Location = New System.Drawing.Point(22, 171)
        Me.sprAssesseeImport.Margin = New System.Windows.Forms.Padding(4)
        Me.sprAssesseeImport.MoveActiveOnFocus = False
        Me.sprAssesseeImport.Name = "sprAssesseeImport"
        Me.sprAssesseeImport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprAssesseeImport.SelectionBlockOptions = FarPoint.Win.Spread.SelectionBlockOptions.Columns
        Me.sprAssesseeImport.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprAssesseeImport_Sheet1})
        Me.sprAssesseeImport.Size = New System.Drawing.Size(583, 480)
        Me.sprAssesseeImport.TabIndex = 62
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprAssesseeImport.TextTipAppearance = TipAppearance1
        Me.sprAssesseeImport.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprAssesseeImport_Sheet1
        '
        Me.sprAssesseeImport_Sheet1.Reset()
        Me.sprAssesseeImport_Sheet1.SheetName = "Sheet1"
        Me.sprAssesseeImport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprAssesseeImport_Sheet1.ColumnCount = 3
        Me.sprAssesseeImport_Sheet1.RowCount = 1
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "AssesseeNo"
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Company Name"
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "PAN"
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Columns.Default.Resizable = True
        Me.sprAssesseeImport_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssesseeImport_Sheet1.ColumnHeader.Rows.Get(0).Height = 27.0!
        Me.sprAssesseeImport_Sheet1.Columns.Default.Resizable = True
        Me.sprAssesseeImport_Sheet1.Columns.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAssesseeImport_Sheet1.Columns.Get(0).Label = "AssesseeNo"
        Me.sprAssesseeImport_Sheet1.Columns.Get(0).Locked = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(0).Visible = False
        Me.sprAssesseeImport_Sheet1.Columns.Get(0).Width = 59.0!
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).AllowAutoFilter = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).AllowAutoSort = True
        TextCellType1.MaxLength = 500
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).CellType = TextCellType1
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).Label = "Company Name"
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).Locked = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(1).Width = 289.0!
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).AllowAutoFilter = True
        TextCellType2.MaxLength = 500
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).CellType = TextCellType2
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).Label = "PAN"
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).Locked = True
        Me.sprAssesseeImport_Sheet1.Columns.Get(2).Width = 97.0!
        Me.sprAssesseeImport_Sheet1.DefaultStyle.Parent = "DataAreaDefault"
        Me.sprAssesseeImport_Sheet1.DefaultStyle.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAssesseeImport_Sheet1.GrayAreaBackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.SingleSelect
        Me.sprAssesseeImport_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprAssesseeImport_Sheet1.RowHeader.Columns.Get(0).Width = 31.0!
        Me.sprAssesseeImport_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAssesseeImport_Sheet1.Rows.Default.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAssesseeImport_Sheet1.SelectionPolicy = FarPoint.Win.Spread.Model.SelectionPolicy.Single
        Me.sprAssesseeImport_Sheet1.SelectionUnit = FarPoint.Win.Spread.Model.SelectionUnit.Row
        Me.sprAssesseeImport_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.Transparent
        Me.sprAssesseeImport_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAssesseeImport_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAssesseeImport_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(19, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 20)
        Me.Label1.TabIndex = 63
        Me.Label1.Text = "For FY"
        '
        'cboImportFY
        '
        Me.cboImportFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboImportFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboImportFY.FormattingEnabled = True
        Me.cboImportFY.Items.AddRange(New Object() {"2025-2026", "2024-2025", "2023-2024", "2022-2023", "2021-2022", "2020-2021", "2019-2020", "2018-2019", "2017-2018", "2016-2017"})
        Me.cboImportFY.Location = New System.Drawing.Point(87, 82)
        Me.cboImportFY.Name = "cboImportFY"
        Me.cboImportFY.Size = New System.Drawing.Size(193, 28)
        Me.cboImportFY.TabIndex = 64
        '
        'btnImportConsolidateDataFromBackup
        '
        Me.btnImportConsolidateDataFromBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportConsolidateDataFromBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportConsolidateDataFromBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportConsolidateDataFromBackup.Location = New System.Drawing.Point(325, 78)
        Me.btnImportConsolidateDataFromBackup.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportConsolidateDataFromBackup.Name = "btnImportConsolidateDataFromBackup"
        Me.btnImportConsolidateDataFromBackup.Size = New System.Drawing.Size(346, 28)
        Me.btnImportConsolidateDataFromBackup.TabIndex = 67
        Me.btnImportConsolidateDataFromBackup.Text = "Import Consolidate Data for Selected Assessee from Backup"
        Me.btnImportConsolidateDataFromBackup.UseVisualStyleBackColor = True
        '
        'btnImportStandaloneDataFromBackup
        '
        Me.btnImportStandaloneDataFromBackup.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnImportStandaloneDataFromBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnImportStandaloneDataFromBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImportStandaloneDataFromBackup.Location = New System.Drawing.Point(714, 78)
        Me.btnImportStandaloneDataFromBackup.Margin = New System.Windows.Forms.Padding(4)
        Me.btnImportStandaloneDataFromBackup.Name = "btnImportStandaloneDataFromBackup"
        Me.btnImportStandaloneDataFromBackup.Size = New System.Drawing.Size(346, 28)
        Me.btnImportStandaloneDataFromBackup.TabIndex = 68
        Me.btnImportStandaloneDataFromBackup.Text = "Import Standalone Data for Selected Assessee from Backup"
        Me.btnImportStandaloneDataFromBackup.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(322, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(559, 17)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Backup must contains data for FY for which you want to import from backup."
        '
        'frmImportDataFromBackup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1399, 767)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnImportStandaloneDataFromBackup)
        Me.Controls.Add(Me.btnImportConsolidateDataFromBackup)
        Me.Controls.Add(Me.cboImportFY)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sprAssesseeImport)
        Me.Controls.Add(Me.lblImport)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtFolder)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmImportDataFromBackup"
        Me.Text = "Import XBRL Data from Backup"
        CType(Me.sprAssesseeImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAssesseeImport_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtFolder As System.Windows.Forms.TextBox
    Friend WithEvents lblImport As System.Windows.Forms.Label
    Friend WithEvents sprAssesseeImport As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAssesseeImport_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboImportFY As System.Windows.Forms.ComboBox
    Friend WithEvents btnImportConsolidateDataFromBackup As System.Windows.Forms.Button
    Friend WithEvents btnImportStandaloneDataFromBackup As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
