Partial Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim CharacterCellType5 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim CharacterCellType6 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim RichTextCellType5 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim RichTextCellType6 As FarPoint.Win.Spread.CellType.RichTextCellType = New FarPoint.Win.Spread.CellType.RichTextCellType()
        Dim TextCellType11 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim TextCellType12 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType1 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim TextCellType13 As FarPoint.Win.Spread.CellType.TextCellType = New FarPoint.Win.Spread.CellType.TextCellType()
        Dim NumberCellType2 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim NumberCellType3 As FarPoint.Win.Spread.CellType.NumberCellType = New FarPoint.Win.Spread.CellType.NumberCellType()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNoteIntangibleAssets))
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(0, 9).Value = "Intangible assets restrictions on title [Abstract]"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 9).RowSpan = 2
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 9).Value = "Carrying amount of intangible assets restrictions on title"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 10).RowSpan = 2
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 10).Value = "Description of existence of restrictions on title intangible assets"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 11).RowSpan = 2
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 11).Value = "Carrying amount of intangible assets pledged as security"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 12).RowSpan = 2
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Cells.Get(1, 12).Value = "Contractual commitments for acquisition of intangible assets"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Rows.Get(0).Height = 22.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Rows.Get(1).Height = 25.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ColumnHeader.Rows.Get(2).Height = 61.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(0).Locked = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(0).TabStop = False
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(0).Width = 187.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(1).Locked = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(1).TabStop = False
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(1).Width = 176.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(2).Locked = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(2).TabStop = False
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(2).Width = 272.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(3).BackColor = System.Drawing.Color.PeachPuff
        CharacterCellType5.MaxLength = 0
        CharacterCellType5.Multiline = True
        CharacterCellType5.WordWrap = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(3).CellType = CharacterCellType5
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(3).Width = 102.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(4).BackColor = System.Drawing.Color.PeachPuff
        CharacterCellType6.MaxLength = 0
        CharacterCellType6.Multiline = True
        CharacterCellType6.WordWrap = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(4).CellType = CharacterCellType6
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(4).Width = 100.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(5).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType5.MaxLength = 0
        RichTextCellType5.Multiline = True
        RichTextCellType5.WordWrap = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(5).CellType = RichTextCellType5
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(5).Width = 135.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(6).BackColor = System.Drawing.Color.LightCyan
        RichTextCellType6.MaxLength = 0
        RichTextCellType6.Multiline = True
        RichTextCellType6.WordWrap = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(6).CellType = RichTextCellType6
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(6).Width = 133.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(7).BackColor = System.Drawing.Color.PeachPuff
        TextCellType11.MaxLength = 0
        TextCellType11.Multiline = True
        TextCellType11.WordWrap = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(7).CellType = TextCellType11
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(7).Width = 139.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(8).BackColor = System.Drawing.Color.PeachPuff
        TextCellType12.MaxLength = 0
        TextCellType12.Multiline = True
        TextCellType12.WordWrap = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(8).CellType = TextCellType12
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(8).Width = 118.0!
        NumberCellType1.DecimalPlaces = 2
        NumberCellType1.MaximumValue = 9999999999999.99R
        NumberCellType1.MinimumValue = -9999999999999.99R
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(9).CellType = NumberCellType1
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(9).Width = 100.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(10).BackColor = System.Drawing.Color.PeachPuff
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(10).CellType = TextCellType13
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(10).Width = 88.0!
        NumberCellType2.DecimalPlaces = 2
        NumberCellType2.MaximumValue = 9999999999999.99R
        NumberCellType2.MinimumValue = -9999999999999.99R
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(11).CellType = NumberCellType2
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(11).Width = 79.0!
        NumberCellType3.DecimalPlaces = 2
        NumberCellType3.MaximumValue = 9999999999999.99R
        NumberCellType3.MinimumValue = -9999999999999.99R
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(12).CellType = NumberCellType3
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.Columns.Get(12).Width = 90.0!
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.FrozenColumnCount = 3
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.HorizontalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.PrintInfo.Footer = ""
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.PrintInfo.Header = ""
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.PrintInfo.JobName = ""
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.PrintInfo.Printer = ""
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.PrintInfo.ShowShadows = False
        CType(Me.sprAdditionalInformationIntangibleAssets_Sheet1.RowHeader.Columns.Default, FarPoint.Win.Spread.Column).Resizable = True
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.RowHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.VisualStyles = FarPoint.Win.VisualStyles.Off
        Me.sprAdditionalInformationIntangibleAssets_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprAdditionalInformationIntangibleAssets.SetViewportLeftColumn(0, 0, 3)
        Me.sprAdditionalInformationIntangibleAssets.SetActiveViewport(0, 0, -1)
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(234, 4)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(90, 23)
        Me.btnValidateData.TabIndex = 131
        Me.btnValidateData.Text = "&Validate Data"
        Me.btnValidateData.UseVisualStyleBackColor = True
        Me.btnValidateData.Visible = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1016, 673)
        Me.Controls.Add(Me.grpIntangibleAssetDetails)
        Me.Controls.Add(Me.grpFootNote)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.lblIntangibleAssets)
        Me.Controls.Add(Me.sprIntangibleAssets)
        Me.Controls.Add(Me.lblstatus)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmNoteIntangibleAssets"
        Me.Tag = "12"
        Me.Text = "[201100] Notes - Intangible Assets"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        CType(Me.sprIntangibleAssets_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprIntangibleAssets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpIntangibleAssetDetails.ResumeLayout(False)
        Me.grpIntangibleAssetDetails.PerformLayout()
        CType(Me.sprInTangibleAssetsDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInTangibleAssetsDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInformationOnMaterialIndividualIntangibleAssetsTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAdditionalInformationIntangibleAssets, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprAdditionalInformationIntangibleAssets_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
