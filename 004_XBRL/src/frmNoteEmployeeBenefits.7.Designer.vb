Partial Class frmNoteEmployeeBenefits
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim PercentCellType60 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim PercentCellType61 As FarPoint.Win.Spread.CellType.PercentCellType = New FarPoint.Win.Spread.CellType.PercentCellType()
        Dim NumberCellType46 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType47 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType48 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType49 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType50 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType51 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteEmployeeBenefits))
        PercentCellType60.DecimalPlaces = 4
        PercentCellType60.MaximumValue = 1.0R
        PercentCellType60.MinimumValue = 0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(99).CellType = PercentCellType60
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(99).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(99).Tag = "PercentageOfExperienceAdjustmentsOnPlanLiabilities"
        PercentCellType61.DecimalPlaces = 4
        PercentCellType61.MaximumValue = 1.0R
        PercentCellType61.MinimumValue = 0R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(100).CellType = PercentCellType61
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(100).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(100).Tag = "PercentageOfExperienceAdjustmentsOnPlanAssets"
        NumberCellType46.MaximumValue = 9.9999999999999E+13R
        NumberCellType46.MinimumValue = -9.9999999999999E+13R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(101).CellType = NumberCellType46
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(101).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(101).Tag = "EstimateOfContributionsExpectedToBePaidToPlan"
        NumberCellType47.MaximumValue = 9.9999999999999E+13R
        NumberCellType47.MinimumValue = -9.9999999999999E+13R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(102).CellType = NumberCellType47
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(102).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(102).Locked = True
        NumberCellType48.MaximumValue = 9.9999999999999E+13R
        NumberCellType48.MinimumValue = -9.9999999999999E+13R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(103).CellType = NumberCellType48
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(103).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(103).Tag = "EffectOfIncreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCost"
        NumberCellType49.MaximumValue = 9.9999999999999E+13R
        NumberCellType49.MinimumValue = -9.9999999999999E+13R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(104).CellType = NumberCellType49
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(104).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(104).Tag = "EffectOfDecreaseOfOnePercentagePointAggregateCurrentServiceCostAndInterestCost"
        NumberCellType50.MaximumValue = 9.9999999999999E+13R
        NumberCellType50.MinimumValue = -9.9999999999999E+13R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(105).CellType = NumberCellType50
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(105).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(105).Tag = "EffectOfIncreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligationForM" & _
    "edicalCosts"
        NumberCellType51.MaximumValue = 9.9999999999999E+13R
        NumberCellType51.MinimumValue = -9.9999999999999E+13R
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(106).CellType = NumberCellType51
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(106).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits_Sheet1.Rows.Get(106).Tag = "EffectOfDecreaseOfOnePercentagePointAccumulatedPostemploymentBenefitObligationForM" & _
    "edicalCosts"
        Me.sprEmployeeBenefits_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprEmployeeBenefits_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprEmployeeBenefits_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprEmployeeBenefits_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprEmployeeBenefits.SetViewportLeftColumn(0, 0, 1)
        Me.sprEmployeeBenefits.SetActiveViewport(0, 0, -1)
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Black
        Me.Button1.Location = New System.Drawing.Point(286, 486)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(141, 26)
        Me.Button1.TabIndex = 62
        Me.Button1.Text = "&Preview / Print"
        Me.Button1.UseVisualStyleBackColor = True
        Me.lblFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFY.Location = New System.Drawing.Point(124, 24)
        Me.lblFY.Name = "lblFY"
        Me.lblFY.Size = New System.Drawing.Size(172, 21)
        Me.lblFY.TabIndex = 4
        Me.lblFY.Visible = False
        Me.btnclose.BackColor = System.Drawing.Color.Transparent
        Me.btnclose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnclose.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ForeColor = System.Drawing.Color.Black
        Me.btnclose.Location = New System.Drawing.Point(508, 486)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 26)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = False
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Financial Year"
        Me.Label1.Visible = False
        Me.btnsubmit.BackColor = System.Drawing.Color.Transparent
        Me.btnsubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsubmit.ForeColor = System.Drawing.Color.Black
        Me.btnsubmit.Location = New System.Drawing.Point(208, 486)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(75, 26)
        Me.btnsubmit.TabIndex = 1
        Me.btnsubmit.Text = "Save"
        Me.btnsubmit.UseVisualStyleBackColor = False
        Me.GroupBox4.Controls.Add(Me.txtDefination)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox4.Location = New System.Drawing.Point(807, 177)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(205, 97)
        Me.GroupBox4.TabIndex = 123
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Element Reference as per Taxanomy"
        Me.txtDefination.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtDefination.Location = New System.Drawing.Point(8, 17)
        Me.txtDefination.Multiline = True
        Me.txtDefination.Name = "txtDefination"
        Me.txtDefination.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDefination.Size = New System.Drawing.Size(187, 70)
        Me.txtDefination.TabIndex = 1
        Me.GroupBox3.Controls.Add(Me.txtRule)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Maroon
        Me.GroupBox3.Location = New System.Drawing.Point(807, 70)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(205, 103)
        Me.GroupBox3.TabIndex = 122
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Business Rule for Element"
        Me.txtRule.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.txtRule.Location = New System.Drawing.Point(8, 17)
        Me.txtRule.Multiline = True
        Me.txtRule.Name = "txtRule"
        Me.txtRule.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtRule.Size = New System.Drawing.Size(187, 80)
        Me.txtRule.TabIndex = 0
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(238, 4)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 124
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.grpDetailsOfEmployeeBenefits)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Panel400800)
        Me.Controls.Add(Me.lblEmployeeBenefits)
        Me.Controls.Add(Me.sprNotes)
        Me.Controls.Add(Me.grpFootNote)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNoteEmployeeBenefits"
        Me.Tag = "29"
        Me.Text = "[201200] Notes - Employee Benefits"
        CType(Me.sprNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprNotes_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.grpDetailsOfEmployeeBenefits.ResumeLayout(False)
        Me.grpDetailsOfEmployeeBenefits.PerformLayout()
        CType(Me.sprEmployeeBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprEmployeeBenefits_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
