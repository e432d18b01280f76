<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmValidation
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
        Dim TextCellType3 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType4 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.sprvalidation = New FarPoint.Win.Spread.FpSpread()
        Me.sprvalidation_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.sprvalidation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprvalidation_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(336, 451)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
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
        Me.sprvalidation.Size = New System.Drawing.Size(966, 409)
        Me.sprvalidation.TabIndex = 120
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprvalidation.TextTipAppearance = TipAppearance1
        Me.sprvalidation.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprvalidation.VisualStyles = FarPoint.Win.VisualStyles.Off
        '
        'sprvalidation_Sheet1
        '
        Me.sprvalidation_Sheet1.Reset()
        Me.sprvalidation_Sheet1.SheetName = "Sheet1"
        Me.sprvalidation_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        '
        'sprvalidation_Sheet1.OLD
        '
        Me.sprvalidation_Sheet1.ColumnCount = 6
        Me.sprvalidation_Sheet1.RowCount = 15
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Element Name"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Descriptions"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 2).Value = "Year"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 3).Value = "Validation Status"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 4).Value = "Row Number"
        Me.sprvalidation_Sheet1.ColumnHeader.Cells.Get(0, 5).Value = "Col Number"
        Me.sprvalidation_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprvalidation_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprvalidation_Sheet1.ColumnHeader.Rows.Get(0).Height = 28.0!
        TextCellType1.MaxLength = 0
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        Me.sprvalidation_Sheet1.Columns.Get(0).CellType = TextCellType1
        Me.sprvalidation_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.Columns.Get(0).Label = "Element Name"
        Me.sprvalidation_Sheet1.Columns.Get(0).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(0).Width = 229.0!
        TextCellType2.MaxLength = 0
        TextCellType2.Multiline = True
        TextCellType2.WordWrap = True
        Me.sprvalidation_Sheet1.Columns.Get(1).CellType = TextCellType2
        Me.sprvalidation_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprvalidation_Sheet1.Columns.Get(1).Label = "Descriptions"
        Me.sprvalidation_Sheet1.Columns.Get(1).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(1).Width = 439.0!
        TextCellType3.MaxLength = 0
        TextCellType3.Multiline = True
        TextCellType3.WordWrap = True
        Me.sprvalidation_Sheet1.Columns.Get(2).CellType = TextCellType3
        Me.sprvalidation_Sheet1.Columns.Get(2).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprvalidation_Sheet1.Columns.Get(2).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(2).Label = "Year"
        Me.sprvalidation_Sheet1.Columns.Get(2).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(2).Width = 128.0!
        TextCellType4.MaxLength = 0
        TextCellType4.Multiline = True
        TextCellType4.WordWrap = True
        Me.sprvalidation_Sheet1.Columns.Get(3).CellType = TextCellType4
        Me.sprvalidation_Sheet1.Columns.Get(3).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.sprvalidation_Sheet1.Columns.Get(3).HorizontalAlignment = FarPoint.Win.Spread.CellHorizontalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(3).Label = "Validation Status"
        Me.sprvalidation_Sheet1.Columns.Get(3).VerticalAlignment = FarPoint.Win.Spread.CellVerticalAlignment.Center
        Me.sprvalidation_Sheet1.Columns.Get(3).Visible = False
        Me.sprvalidation_Sheet1.Columns.Get(3).Width = 146.0!
        Me.sprvalidation_Sheet1.Columns.Get(4).Label = "Row Number"
        Me.sprvalidation_Sheet1.Columns.Get(4).Visible = False
        Me.sprvalidation_Sheet1.Columns.Get(4).Width = 63.0!
        Me.sprvalidation_Sheet1.Columns.Get(5).Label = "Col Number"
        Me.sprvalidation_Sheet1.Columns.Get(5).Visible = False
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
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(-3, 433)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(742, 15)
        Me.Label1.TabIndex = 121
        Me.Label1.Text = " Note   1.  If we want to enter correct value for above element then double click o" & _
    "n particular element name and enter correct value"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Maroon
        Me.Label2.Location = New System.Drawing.Point(-2, 412)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(742, 15)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = " If value for Element with blue color is Balnk then it will consider as '0' for N" & _
    "umeric and """"(Blank) for Text element in File Generation"
        '
        'frmValidation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 481)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sprvalidation)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmValidation"
        Me.Text = "Data Validation"
        CType(Me.sprvalidation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprvalidation_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents sprvalidation As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprvalidation_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
