Partial Class frmCostAbridgedCostStatementService
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCostAbridgedCostStatementService))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(36).Tag = "NetSalesRealizationOfService"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(37).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(37).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(37).Tag = "AmountOfMarginOfServiceAsPerCostAccounts"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(38).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(38).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(38).Tag = "CostPerUnitDetailsOfManufacturedProductAbstract"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(39).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(39).Tag = "CostPerUnitOfMaterialsConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(40).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(40).Tag = "CostPerUnitOfUtilitiesConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(41).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(41).Tag = "CostPerUnitOfDirectEmployees"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(42).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(42).Tag = "CostPerUnitOfDirectExpenses"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(43).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(43).Tag = "CostPerUnitOfStoresAndSparesConsumed"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(44).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(44).Tag = "CostPerUnitOfRepairsAndMaintenance"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(45).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(45).Tag = "CostPerUnitOfQualityControl"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(46).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(46).Tag = "CostPerUnitOfResearchAndDevelopment"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(47).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(47).Tag = "CostPerUnitOfTechnicalKnowhowFeeOrRoyalty"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(48).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(48).Tag = "CostPerUnitOfDepreciationOrAmortization"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(49).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(49).Tag = "CostPerUnitOfOtherOverheads"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(50).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(50).Tag = "CostPerUnitOfIndustrySpecificOperatingExpenses"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(51).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(51).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(51).Tag = "CostPerUnitOfTotalInputsAndConversionCostForService"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(52).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(52).Tag = "CostPerUnitOfCreditsForRecoveries"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(53).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(53).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(53).Tag = "CostPerUnitOfServiceProvided"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(54).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(54).Tag = "CostPerUnitOfOutsourcedOrContractualServices"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(55).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(55).Tag = "CostPerUnitOfServiceAvailable"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(56).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(56).Tag = "CostPerUnitOfOtherAdjustments"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(57).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(57).Locked = False
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(57).Tag = "PerUnitCostOfServicesSoldOfService"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(58).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(58).Tag = "CostPerUnitOfAdministrativeOverheads"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(59).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(59).Tag = "CostPerUnitOfSellingAndDistributionOverheads"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(60).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(60).Tag = "PerUnitCostOfServicesSoldBeforeInterest"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(61).Tag = "CostPerUnitOfInterestAndFinancingCharges"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(62).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(62).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(62).Tag = "PerUnitCostOfServicesSold"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(63).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(63).Tag = "PerUnitNetSalesRealizationOfService"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(64).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(64).Locked = True
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(64).Tag = "PerUnitMarginAsPerCostAccountsOfService"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(65).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(65).Height = 25.0!
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(65).Tag = "NotesToAbridgedCostStatementOfServiceExplanatory"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(217, Byte), Integer), CType(CType(188, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.VerticalGridLine = New FarPoint.Win.Spread.GridLine(FarPoint.Win.Spread.GridLineType.Flat, System.Drawing.Color.Black, System.Drawing.SystemColors.ControlLightLight, System.Drawing.SystemColors.ControlDark, 1)
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprTypeOfIndirectTaxesOfCompany.SetViewportLeftColumn(0, 0, 1)
        Me.sprTypeOfIndirectTaxesOfCompany.SetActiveViewport(0, 0, -1)
        Me.grpFootNote.Controls.Add(Me.lblColumn)
        Me.grpFootNote.Controls.Add(Me.lblRow)
        Me.grpFootNote.Controls.Add(Me.btnClear)
        Me.grpFootNote.Controls.Add(Me.btnCancel)
        Me.grpFootNote.Controls.Add(Me.btnOk)
        Me.grpFootNote.Controls.Add(Me.txtFootNote)
        Me.grpFootNote.Controls.Add(Me.lblFootNoteFY)
        Me.grpFootNote.Controls.Add(Me.Label7)
        Me.grpFootNote.Controls.Add(Me.lblElementName)
        Me.grpFootNote.Controls.Add(Me.Label18)
        Me.grpFootNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFootNote.Location = New System.Drawing.Point(21, 219)
        Me.grpFootNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Name = "grpFootNote"
        Me.grpFootNote.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpFootNote.Size = New System.Drawing.Size(680, 283)
        Me.grpFootNote.TabIndex = 172
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(91, 247)
        Me.lblColumn.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(66, 17)
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(13, 247)
        Me.lblRow.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(66, 17)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(424, 245)
        Me.btnClear.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(120, 31)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(296, 245)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(120, 31)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(168, 245)
        Me.btnOk.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(120, 31)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(23, 108)
        Me.txtFootNote.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(638, 135)
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(159, 71)
        Me.lblFootNoteFY.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(504, 30)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(19, 71)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(112, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(159, 28)
        Me.lblElementName.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(504, 30)
        Me.lblElementName.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(19, 28)
        Me.Label18.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(112, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(20, 98)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(908, 34)
        Me.Label3.TabIndex = 179
        Me.Label3.Text = "Note : This ELR shall be applicable If value of SelectSectorForClassifyingManufac" &
    "turedProductOrService is 'Service' in any dimensional member in '[100320] Manufa" &
    "ctured product or service'"
        '
        'cboFY
        '
        Me.cboFY.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFY.FormattingEnabled = True
        Me.cboFY.Location = New System.Drawing.Point(172, 70)
        Me.cboFY.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboFY.Name = "cboFY"
        Me.cboFY.Size = New System.Drawing.Size(141, 24)
        Me.cboFY.TabIndex = 178
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(19, 75)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 17)
        Me.Label2.TabIndex = 177
        Me.Label2.Text = "Financial Year"
        '
        'btnViewChange
        '
        Me.btnViewChange.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnViewChange.Location = New System.Drawing.Point(947, 101)
        Me.btnViewChange.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnViewChange.Name = "btnViewChange"
        Me.btnViewChange.Size = New System.Drawing.Size(120, 28)
        Me.btnViewChange.TabIndex = 180
        Me.btnViewChange.Text = "Large View"
        Me.btnViewChange.UseVisualStyleBackColor = True
        '
        'btnValidateData
        '
        Me.btnValidateData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateData.Location = New System.Drawing.Point(16, 38)
        Me.btnValidateData.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnValidateData.Name = "btnValidateData"
        Me.btnValidateData.Size = New System.Drawing.Size(169, 28)
        Me.btnValidateData.TabIndex = 181
        Me.btnValidateData.Text = "&ValidateData"
        Me.btnValidateData.UseVisualStyleBackColor = True
        Me.btnValidateData.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.Maroon
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox4.Font = New System.Drawing.Font("Arial Narrow", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(901, 58)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(22, 19)
        Me.TextBox4.TabIndex = 182
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(921, 54)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(397, 37)
        Me.Label4.TabIndex = 183
        Me.Label4.Text = "Monetory Items that should be given as per Levels of Rounding (Actual, Thousands," &
    " Lakhs,...etc)"
        '
        'frmCostAbridgedCostStatementService
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1371, 898)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnValidateData)
        Me.Controls.Add(Me.btnViewChange)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnPreviewPrint)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboFY)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.grpTypeOfIndirectTaxes)
        Me.Controls.Add(Me.grpText)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.lblstatus)
        Me.Controls.Add(Me.lblFillFrom)
        Me.Controls.Add(Me.lblSubsidies)
        Me.Controls.Add(Me.grpFootNote)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmCostAbridgedCostStatementService"
        Me.Tag = "111"
        Me.Text = "Cost Audit - [100342] Abridged cost statement of service"
        Me.grpText.ResumeLayout(False)
        Me.grpText.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpTypeOfIndirectTaxes.ResumeLayout(False)
        Me.grpTypeOfIndirectTaxes.PerformLayout()
        CType(Me.sprTypeOfIndirectTaxesOfCompany, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        CType(Me.sprTypeOfIndirectTaxesOfCompany_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpFootNote.ResumeLayout(False)
        Me.grpFootNote.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
