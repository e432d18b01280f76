Partial Class frmNotesReservesAndSurplus
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim TextCellType1 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim RichTextCellType1 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(30).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(30).Locked = True
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(30).Tag = "Reserves-Closing"
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(30).Width = 120.0!
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(31).BackColor = System.Drawing.Color.PeachPuff
        TextCellType1.MaxLength = 32000
        TextCellType1.Multiline = True
        TextCellType1.WordWrap = True
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(31).CellType = TextCellType1
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(31).Tag = "DescriptionOfNatureAndPurposeOfOtherReserves"
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(31).Width = 160.0!
        NumberCellType1.DecimalPlaces = 6
        NumberCellType1.MaximumValue = 99999999999999.0R
        NumberCellType1.MinimumValue = -99999999999999.0R
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(32).CellType = NumberCellType1
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(32).Tag = "VenturersShareOfPostAcquisitionReservesOfJointlyControlledEnterprise"
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(32).Width = 140.0!
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(33).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType1.MaxLength = 0
        RichTextCellType1.Multiline = True
        RichTextCellType1.WordWrap = True
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(33).CellType = RichTextCellType1
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(33).Tag = "DisclosureOfDetailsOfTransferToCapitalRedemptionReserveOnAccountOfCompanyPurchas" & _
            "esOfOwnShares"
        sprStatemetofChangesInReserves_Sheet1.Columns.Get(33).Width = 180.0!
        sprStatemetofChangesInReserves_Sheet1.FrozenColumnCount = 1
        sprStatemetofChangesInReserves_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        sprStatemetofChangesInReserves_Sheet1.RowHeader.ColumnCount = 0
        sprStatemetofChangesInReserves_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        sprStatemetofChangesInReserves_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        sprStatemetofChangesInReserves_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        sprStatemetofChangesInReserves_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        sprStatemetofChangesInReserves_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        sprStatemetofChangesInReserves_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        '
        'sprStatemetofChangesInReserves
        '
        Me.sprStatemetofChangesInReserves.About = "3.0.2004.2005"
        Me.sprStatemetofChangesInReserves.AccessibleDescription = "sprStatemetofChangesInReserves, Sheet1, Row 0, Column 0, "
        Me.sprStatemetofChangesInReserves.BackColor = System.Drawing.SystemColors.Control
        Me.sprStatemetofChangesInReserves.EditModeReplace = True
        Me.sprStatemetofChangesInReserves.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprStatemetofChangesInReserves.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprStatemetofChangesInReserves.Location = New System.Drawing.Point(8, 62)
        Me.sprStatemetofChangesInReserves.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.sprStatemetofChangesInReserves.Name = "sprStatemetofChangesInReserves"
        Me.sprStatemetofChangesInReserves.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprStatemetofChangesInReserves.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprStatemetofChangesInReserves_Sheet1})
        Me.sprStatemetofChangesInReserves.Size = New System.Drawing.Size(1320, 560)
        Me.sprStatemetofChangesInReserves.TabIndex = 5
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprStatemetofChangesInReserves.TextTipAppearance = TipAppearance2
        Me.sprStatemetofChangesInReserves.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprStatemetofChangesInReserves.SetViewportLeftColumn(0, 0, 1)
        Me.sprStatemetofChangesInReserves.SetActiveViewport(0, 0, -1)
        '
        'btnsubmit
        '
        Me.btnsubmit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnsubmit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnsubmit.ForeColor = System.Drawing.Color.Black
        Me.btnsubmit.Location = New System.Drawing.Point(615, 25)
        Me.btnsubmit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(100, 32)
        Me.btnsubmit.TabIndex = 1
        Me.btnsubmit.Text = "&Save"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'btnValidate
        '
        Me.btnValidate.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidate.ForeColor = System.Drawing.Color.Black
        Me.btnValidate.Location = New System.Drawing.Point(831, 25)
        Me.btnValidate.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnValidate.Name = "btnValidate"
        Me.btnValidate.Size = New System.Drawing.Size(120, 32)
        Me.btnValidate.TabIndex = 6
        Me.btnValidate.Text = "&Validate Data"
        Me.btnValidate.UseVisualStyleBackColor = True
        '
        'btnDeleteChangesInReserves
        '
        Me.btnDeleteChangesInReserves.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteChangesInReserves.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteChangesInReserves.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteChangesInReserves.Location = New System.Drawing.Point(959, 25)
        Me.btnDeleteChangesInReserves.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDeleteChangesInReserves.Name = "btnDeleteChangesInReserves"
        Me.btnDeleteChangesInReserves.Size = New System.Drawing.Size(100, 32)
        Me.btnDeleteChangesInReserves.TabIndex = 7
        Me.btnDeleteChangesInReserves.Text = "&Delete"
        Me.btnDeleteChangesInReserves.UseVisualStyleBackColor = True
        '
        'grpDetailsOfChangesinReserves
        '
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.btnDeleteChangesInReserves)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.btnValidate)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.btnsubmit)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.sprStatemetofChangesInReserves)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.Label2)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.Button1)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.lblFY)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.btnclose)
        Me.grpDetailsOfChangesinReserves.Controls.Add(Me.Label1)
        Me.grpDetailsOfChangesinReserves.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfChangesinReserves.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfChangesinReserves.Location = New System.Drawing.Point(3, 29)
        Me.grpDetailsOfChangesinReserves.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetailsOfChangesinReserves.Name = "grpDetailsOfChangesinReserves"
        Me.grpDetailsOfChangesinReserves.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpDetailsOfChangesinReserves.Size = New System.Drawing.Size(1340, 680)
        Me.grpDetailsOfChangesinReserves.TabIndex = 112
        Me.grpDetailsOfChangesinReserves.TabStop = False
        Me.grpDetailsOfChangesinReserves.Text = "Statement of changes in reserves"
        Me.grpDetailsOfChangesinReserves.Visible = False
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.ForeColor = System.Drawing.Color.Black
        Me.btnValidateData.Location = New System.Drawing.Point(305, 4)
        Me.btnValidateData.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(120, 28)
        Me.btnValidateData.TabIndex = 113
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        '
        'frmNotesReservesAndSurplus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1362, 720)
        Me.Controls.Add(Me.grpDetailsOfChangesinReserves)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.sprReservesAndSurplus)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblReserveAndSurplus)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmNotesReservesAndSurplus"
        Me.Text = "[200200] Notes - Reserves and Surplus"
        CType(Me.sprReservesAndSurplus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprReservesAndSurplus_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        CType(Me.sprStatemetofChangesInReserves_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprStatemetofChangesInReserves, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDetailsOfChangesinReserves.ResumeLayout(False)
        Me.grpDetailsOfChangesinReserves.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
