Partial Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNotesTangibleAssests))
        NumberCellType51.DecimalPlaces = 2
        NumberCellType51.MaximumValue = 99999999999999.0R
        NumberCellType51.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(11).CellType = NumberCellType51
        Me.sprTangibleAssets_Sheet1.Columns.Get(11).Label = "Increase (decrease) through net exchange differences tangible assets"
        Me.sprTangibleAssets_Sheet1.Columns.Get(11).Width = 108.0!
        NumberCellType52.DecimalPlaces = 2
        NumberCellType52.MaximumValue = 99999999999999.0R
        NumberCellType52.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(12).CellType = NumberCellType52
        Me.sprTangibleAssets_Sheet1.Columns.Get(12).Label = "Other adjustments tangible assets, others"
        Me.sprTangibleAssets_Sheet1.Columns.Get(12).Width = 108.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(13).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType53.DecimalPlaces = 2
        NumberCellType53.MaximumValue = 99999999999999.0R
        NumberCellType53.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(13).CellType = NumberCellType53
        Me.sprTangibleAssets_Sheet1.Columns.Get(13).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(13).Label = "Total other adjustments tangible assets"
        Me.sprTangibleAssets_Sheet1.Columns.Get(13).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(13).Width = 99.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(14).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType54.DecimalPlaces = 2
        NumberCellType54.MaximumValue = 99999999999999.0R
        NumberCellType54.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(14).CellType = NumberCellType54
        Me.sprTangibleAssets_Sheet1.Columns.Get(14).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(14).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(14).Width = 81.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(15).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType55.DecimalPlaces = 2
        NumberCellType55.MaximumValue = 99999999999999.0R
        NumberCellType55.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(15).CellType = NumberCellType55
        Me.sprTangibleAssets_Sheet1.Columns.Get(15).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(15).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(15).Width = 71.0!
        NumberCellType56.DecimalPlaces = 2
        NumberCellType56.MaximumValue = 99999999999999.0R
        NumberCellType56.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(16).CellType = NumberCellType56
        Me.sprTangibleAssets_Sheet1.Columns.Get(16).Width = 74.0!
        NumberCellType57.DecimalPlaces = 2
        NumberCellType57.MaximumValue = 99999999999999.0R
        NumberCellType57.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(17).CellType = NumberCellType57
        Me.sprTangibleAssets_Sheet1.Columns.Get(17).Width = 80.0!
        NumberCellType58.DecimalPlaces = 2
        NumberCellType58.MaximumValue = 99999999999999.0R
        NumberCellType58.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(18).CellType = NumberCellType58
        Me.sprTangibleAssets_Sheet1.Columns.Get(18).Width = 79.0!
        NumberCellType59.DecimalPlaces = 2
        NumberCellType59.MaximumValue = 99999999999999.0R
        NumberCellType59.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(19).CellType = NumberCellType59
        Me.sprTangibleAssets_Sheet1.Columns.Get(19).Width = 80.0!
        NumberCellType60.DecimalPlaces = 2
        NumberCellType60.MaximumValue = 99999999999999.0R
        NumberCellType60.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(20).CellType = NumberCellType60
        Me.sprTangibleAssets_Sheet1.Columns.Get(20).Label = "Disposals tangible assets through demergers"
        Me.sprTangibleAssets_Sheet1.Columns.Get(20).Width = 95.0!
        NumberCellType61.DecimalPlaces = 2
        NumberCellType61.MaximumValue = 99999999999999.0R
        NumberCellType61.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(21).CellType = NumberCellType61
        Me.sprTangibleAssets_Sheet1.Columns.Get(21).Label = "Disposals tangible assets, others"
        Me.sprTangibleAssets_Sheet1.Columns.Get(21).Width = 77.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(22).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType62.DecimalPlaces = 2
        NumberCellType62.MaximumValue = 99999999999999.0R
        NumberCellType62.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(22).CellType = NumberCellType62
        Me.sprTangibleAssets_Sheet1.Columns.Get(22).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(22).Label = "Total disposals tangible assets"
        Me.sprTangibleAssets_Sheet1.Columns.Get(22).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(22).Width = 89.0!
        NumberCellType63.DecimalPlaces = 2
        NumberCellType63.MaximumValue = 99999999999999.0R
        NumberCellType63.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(23).CellType = NumberCellType63
        Me.sprTangibleAssets_Sheet1.Columns.Get(23).Label = "Increase (decrease) through net exchange differences tangible assets"
        Me.sprTangibleAssets_Sheet1.Columns.Get(23).Width = 108.0!
        NumberCellType64.DecimalPlaces = 2
        NumberCellType64.MaximumValue = 99999999999999.0R
        NumberCellType64.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(24).CellType = NumberCellType64
        Me.sprTangibleAssets_Sheet1.Columns.Get(24).Label = "Other adjustments tangible assets, others"
        Me.sprTangibleAssets_Sheet1.Columns.Get(24).Width = 108.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(25).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType65.DecimalPlaces = 2
        NumberCellType65.MaximumValue = 99999999999999.0R
        NumberCellType65.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(25).CellType = NumberCellType65
        Me.sprTangibleAssets_Sheet1.Columns.Get(25).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(25).Label = "Total other adjustments tangible assets"
        Me.sprTangibleAssets_Sheet1.Columns.Get(25).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(25).Width = 99.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(26).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType66.DecimalPlaces = 2
        NumberCellType66.MaximumValue = 99999999999999.0R
        NumberCellType66.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(26).CellType = NumberCellType66
        Me.sprTangibleAssets_Sheet1.Columns.Get(26).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(26).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(26).Width = 81.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(27).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType67.DecimalPlaces = 2
        NumberCellType67.MaximumValue = 99999999999999.0R
        NumberCellType67.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(27).CellType = NumberCellType67
        Me.sprTangibleAssets_Sheet1.Columns.Get(27).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(27).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(27).Width = 73.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(28).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType68.DecimalPlaces = 2
        NumberCellType68.MaximumValue = 99999999999999.0R
        NumberCellType68.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(28).CellType = NumberCellType68
        Me.sprTangibleAssets_Sheet1.Columns.Get(28).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(28).Locked = True
        Me.sprTangibleAssets_Sheet1.Columns.Get(28).Width = 76.0!
        Me.sprTangibleAssets_Sheet1.Columns.Get(29).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        NumberCellType69.DecimalPlaces = 2
        NumberCellType69.MaximumValue = 99999999999999.0R
        NumberCellType69.MinimumValue = -99999999999999.0R
        Me.sprTangibleAssets_Sheet1.Columns.Get(29).CellType = NumberCellType69
        Me.sprTangibleAssets_Sheet1.Columns.Get(29).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprTangibleAssets_Sheet1.Columns.Get(29).Locked = False
        Me.sprTangibleAssets_Sheet1.Columns.Get(29).Width = 88.0!
        Me.sprTangibleAssets_Sheet1.FrozenColumnCount = 3
        Me.sprTangibleAssets_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        CType(Me.sprTangibleAssets_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprTangibleAssets_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTangibleAssets_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprTangibleAssets_Sheet1.RowHeader.Visible = False
        Me.sprTangibleAssets_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTangibleAssets_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTangibleAssets_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprTangibleAssets_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTangibleAssets.SetViewportLeftColumn(0, 0, 3)
        Me.sprTangibleAssets.SetActiveViewport(0, 0, -1)
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(815, 174)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 97)
        Me.GroupBox4.TabIndex = 122
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element reference as per taxanomy"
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
        Me.GroupBox3.Location = New System.Drawing.Point(815, 67)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 103)
        Me.GroupBox3.TabIndex = 121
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
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(815, 272)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(205, 195)
        Me.grpText.TabIndex = 124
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
        'frmNotesTangibleAssests
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.grpDetailsOfTangibleAssets)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblTangibleAssets)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.sprNotes)
        Me.Controls.Add(Me.lblstatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNotesTangibleAssests"
        Me.Tag = "11"
        Me.Text = "[201000] Notes - Tangible Assets"
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfTangibleAssets.ResumeLayout(False)
        Me.grpDetailsOfTangibleAssets.PerformLayout()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        CType(Me.sprTangibleAdditionalInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTangibleAdditionalInfo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTangibleAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprTangibleAssets_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
