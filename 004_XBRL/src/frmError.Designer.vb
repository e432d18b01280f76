<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmError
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
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.sprvalidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprvalidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnclose = New System.Windows.Forms.Button()
        CType(Me.sprvalidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprvalidation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'sprvalidation
        '
        Me.sprvalidation.About = "3.0.2004.2005"
        Me.sprvalidation.AccessibleDescription = "sprvalidation, Sheet1, Row 0, Column 0, "
        Me.sprvalidation.BackColor = System.Drawing.SystemColors.Control
        Me.sprvalidation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprvalidation.Dock = System.Windows.Forms.DockStyle.Top
        Me.sprvalidation.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprvalidation.Location = New System.Drawing.Point(0, 0)
        Me.sprvalidation.Name = "sprvalidation"
        Me.sprvalidation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprvalidation.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprvalidation_Sheet1})
        Me.sprvalidation.Size = New System.Drawing.Size(1163, 149)
        Me.sprvalidation.TabIndex = 122
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprvalidation.TextTipAppearance = TipAppearance1
        Me.ToolTip1.SetToolTip(Me.sprvalidation, "Double click on the schedule for the correction.")
        Me.sprvalidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprvalidation.VisualStyles = FarPoint.Win.VisualStyles.[On]
        '
        'sprvalidation_Sheet1
        '
        Me.sprvalidation_Sheet1.Reset()
        Me.sprvalidation_Sheet1.SheetName = "Sheet1"
        Me.sprvalidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprvalidation_Sheet1.ColumnCount = 7
        Me.sprvalidation_Sheet1.RowCount = 5
        Me.sprvalidation_Sheet1.Cells.Get(0, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(0, 2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.General
        Me.sprvalidation_Sheet1.Cells.Get(0, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(1, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(1, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(2, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(2, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(3, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(3, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(4, 2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.Cells.Get(4, 3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Right
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Schedule Name"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Element Name"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Current Year"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "previous Year"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 4).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Validation Status"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Row Number"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 6).Value = "Col Number"
        Me.sprvalidation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprvalidation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprvalidation_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprvalidation_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprvalidation_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.Columns.Get(0).Label = "Schedule Name"
        Me.sprvalidation_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(0).Width = 396.0!
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprvalidation_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprvalidation_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.Columns.Get(1).Label = "Element Name"
        Me.sprvalidation_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(1).Width = 349.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.FixedPoint = False
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        Me.sprvalidation_Sheet1.Columns.Get(2).CellType = NumberCellType1
        Me.sprvalidation_Sheet1.Columns.Get(2).Label = "Current Year"
        Me.sprvalidation_Sheet1.Columns.Get(2).Width = 149.0!
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.FixedPoint = False
        NumberCellType2.MaximumValue = 99999999999999.0R
        NumberCellType2.MinimumValue = -99999999999999.0R
        Me.sprvalidation_Sheet1.Columns.Get(3).CellType = NumberCellType2
        Me.sprvalidation_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprvalidation_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(3).Label = "previous Year"
        Me.sprvalidation_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(3).Width = 139.0!
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprvalidation_Sheet1.Columns.Get(4).CellType = TextCellType3
        Me.sprvalidation_Sheet1.Columns.Get(4).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprvalidation_Sheet1.Columns.Get(4).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(4).Label = "Validation Status"
        Me.sprvalidation_Sheet1.Columns.Get(4).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(4).Visible = False
        Me.sprvalidation_Sheet1.Columns.Get(4).Width = 146.0!
        Me.sprvalidation_Sheet1.Columns.Get(5).Label = "Row Number"
        Me.sprvalidation_Sheet1.Columns.Get(5).Visible = False
        Me.sprvalidation_Sheet1.Columns.Get(5).Width = 63.0!
        Me.sprvalidation_Sheet1.Columns.Get(6).Label = "Col Number"
        Me.sprvalidation_Sheet1.Columns.Get(6).Visible = False
        Me.sprvalidation_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprvalidation_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprvalidation_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprvalidation_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprvalidation_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprvalidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(52, 162)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(625, 17)
        Me.Label1.TabIndex = 123
        Me.Label1.Text = "Description : Current Year and Previous year of all given schedule Shuld be ident" & _
    "ical"
        '
        'ToolTip1
        '
        Me.ToolTip1.Tag = ""
        '
        'btnclose
        '
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.Location = New System.Drawing.Point(545, 191)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(88, 30)
        Me.btnclose.TabIndex = 124
        Me.btnclose.Text = "&Close"
        Me.btnclose.UseVisualStyleBackColor = False
        '
        'frmError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1163, 233)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sprvalidation)
        Me.Name = "frmError"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error"
        CType(Me.sprvalidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprvalidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sprvalidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprvalidation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnclose As System.Windows.Forms.Button
End Class
