Partial Class frmNoteEmployeeBenefits
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim TipAppearance2 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance()
        Me.grpFootNote.Size = New System.Drawing.Size(510, 230)
        Me.grpFootNote.TabIndex = 53
        Me.grpFootNote.TabStop = False
        Me.grpFootNote.Text = "Foot Note "
        Me.grpFootNote.Visible = False
        '
        'lblColumn
        '
        Me.lblColumn.AutoSize = True
        Me.lblColumn.Location = New System.Drawing.Point(68, 201)
        Me.lblColumn.Name = "lblColumn"
        Me.lblColumn.Size = New System.Drawing.Size(52, 13)
        Me.lblColumn.TabIndex = 9
        Me.lblColumn.Text = "Label14"
        Me.lblColumn.Visible = False
        '
        'lblRow
        '
        Me.lblRow.AutoSize = True
        Me.lblRow.Location = New System.Drawing.Point(10, 201)
        Me.lblRow.Name = "lblRow"
        Me.lblRow.Size = New System.Drawing.Size(52, 13)
        Me.lblRow.TabIndex = 8
        Me.lblRow.Text = "Label14"
        Me.lblRow.Visible = False
        '
        'btnClear
        '
        Me.btnClear.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClear.Location = New System.Drawing.Point(318, 199)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(90, 25)
        Me.btnClear.TabIndex = 7
        Me.btnClear.Text = "Clear"
        Me.btnClear.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(222, 199)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 25)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOk
        '
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOk.Location = New System.Drawing.Point(126, 199)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(90, 25)
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "&Ok"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'txtFootNote
        '
        Me.txtFootNote.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtFootNote.Location = New System.Drawing.Point(17, 88)
        Me.txtFootNote.Multiline = True
        Me.txtFootNote.Name = "txtFootNote"
        Me.txtFootNote.Size = New System.Drawing.Size(479, 110)
        Me.txtFootNote.TabIndex = 4
        '
        'lblFootNoteFY
        '
        Me.lblFootNoteFY.Location = New System.Drawing.Point(119, 58)
        Me.lblFootNoteFY.Name = "lblFootNoteFY"
        Me.lblFootNoteFY.Size = New System.Drawing.Size(378, 24)
        Me.lblFootNoteFY.TabIndex = 3
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(14, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(88, 13)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Financial Year"
        '
        'lblElementName
        '
        Me.lblElementName.Location = New System.Drawing.Point(119, 23)
        Me.lblElementName.Name = "lblElementName"
        Me.lblElementName.Size = New System.Drawing.Size(378, 24)
        Me.lblElementName.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(14, 23)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(88, 13)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Element Name"
        '
        'lblFillFrom
        '
        Me.lblFillFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFillFrom.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblFillFrom.Location = New System.Drawing.Point(-4, 52)
        Me.lblFillFrom.Name = "lblFillFrom"
        Me.lblFillFrom.Size = New System.Drawing.Size(1024, 17)
        Me.lblFillFrom.TabIndex = 54
        Me.lblFillFrom.Text = "Filled From Saved Data"
        Me.lblFillFrom.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblFillFrom.Visible = False
        '
        'btnDelete
        '
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelete.Location = New System.Drawing.Point(78, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(62, 23)
        Me.btnDelete.TabIndex = 55
        Me.btnDelete.Text = "&Delete"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'grpText
        '
        Me.grpText.Controls.Add(Me.btnRefresh)
        Me.grpText.Controls.Add(Me.txtNotetext)
        Me.grpText.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpText.ForeColor = System.Drawing.Color.Maroon
        Me.grpText.Location = New System.Drawing.Point(807, 285)
        Me.grpText.Name = "grpText"
        Me.grpText.Size = New System.Drawing.Size(205, 195)
        Me.grpText.TabIndex = 56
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
        'lblstatus
        '
        Me.lblstatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblstatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblstatus.Location = New System.Drawing.Point(-4, 32)
        Me.lblstatus.Name = "lblstatus"
        Me.lblstatus.Size = New System.Drawing.Size(1024, 17)
        Me.lblstatus.TabIndex = 57
        Me.lblstatus.Text = "Status"
        Me.lblstatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblstatus.Visible = False
        '
        'grpDetailsOfEmployeeBenefits
        '
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.btnValidateDataDefinedBenefitPlans)
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.btnDeleteDefinedBenefitPlans)
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.sprEmployeeBenefits)
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.Button1)
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.lblFY)
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.btnclose)
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.Label1)
        Me.grpDetailsOfEmployeeBenefits.Controls.Add(Me.btnsubmit)
        Me.grpDetailsOfEmployeeBenefits.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpDetailsOfEmployeeBenefits.ForeColor = System.Drawing.Color.Maroon
        Me.grpDetailsOfEmployeeBenefits.Location = New System.Drawing.Point(3, 62)
        Me.grpDetailsOfEmployeeBenefits.Name = "grpDetailsOfEmployeeBenefits"
        Me.grpDetailsOfEmployeeBenefits.Size = New System.Drawing.Size(1010, 520)
        Me.grpDetailsOfEmployeeBenefits.TabIndex = 58
        Me.grpDetailsOfEmployeeBenefits.TabStop = False
        Me.grpDetailsOfEmployeeBenefits.Text = "Disclosure Of Defined Benefit Plans"
        Me.grpDetailsOfEmployeeBenefits.Visible = False
        '
        'btnValidateDataDefinedBenefitPlans
        '
        Me.btnValidateDataDefinedBenefitPlans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnValidateDataDefinedBenefitPlans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnValidateDataDefinedBenefitPlans.ForeColor = System.Drawing.Color.Black
        Me.btnValidateDataDefinedBenefitPlans.Location = New System.Drawing.Point(586, 486)
        Me.btnValidateDataDefinedBenefitPlans.Name = "btnValidateDataDefinedBenefitPlans"
        Me.btnValidateDataDefinedBenefitPlans.Size = New System.Drawing.Size(100, 26)
        Me.btnValidateDataDefinedBenefitPlans.TabIndex = 7
        Me.btnValidateDataDefinedBenefitPlans.Text = "&Validate Data"
        Me.btnValidateDataDefinedBenefitPlans.UseVisualStyleBackColor = True
        '
        'btnDeleteDefinedBenefitPlans
        '
        Me.btnDeleteDefinedBenefitPlans.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteDefinedBenefitPlans.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteDefinedBenefitPlans.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteDefinedBenefitPlans.Location = New System.Drawing.Point(396, 486)
        Me.btnDeleteDefinedBenefitPlans.Name = "btnDeleteDefinedBenefitPlans"
        Me.btnDeleteDefinedBenefitPlans.Size = New System.Drawing.Size(100, 26)
        Me.btnDeleteDefinedBenefitPlans.TabIndex = 6
        Me.btnDeleteDefinedBenefitPlans.Text = "&Delete"
        Me.btnDeleteDefinedBenefitPlans.UseVisualStyleBackColor = True
        '
        'sprEmployeeBenefits
        '
        Me.sprEmployeeBenefits.About = "3.0.2004.2005"
        Me.sprEmployeeBenefits.AccessibleDescription = "sprEmployeeBenefits, Sheet1, Row 0, Column 0, "
        Me.sprEmployeeBenefits.BackColor = System.Drawing.SystemColors.Control
        Me.sprEmployeeBenefits.EditModeReplace = True
        Me.sprEmployeeBenefits.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprEmployeeBenefits.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprEmployeeBenefits.Location = New System.Drawing.Point(9, 50)
        Me.sprEmployeeBenefits.Name = "sprEmployeeBenefits"
        Me.sprEmployeeBenefits.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprEmployeeBenefits.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprEmployeeBenefits_Sheet1})
        Me.sprEmployeeBenefits.Size = New System.Drawing.Size(990, 430)
        Me.sprEmployeeBenefits.TabIndex = 5
        TipAppearance2.BackColor = System.Drawing.SystemColors.Info
        TipAppearance2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance2.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprEmployeeBenefits.TextTipAppearance = TipAppearance2
        Me.sprEmployeeBenefits.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        '
        'sprEmployeeBenefits_Sheet1
        '
        Me.sprEmployeeBenefits_Sheet1.Reset()
        Me.sprEmployeeBenefits_Sheet1.SheetName = "Sheet1"
        '  Formulas and custom names must be loaded with R1C1 reference style
        Me.sprEmployeeBenefits_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprEmployeeBenefits_Sheet1.ColumnCount = 4
        Me.sprEmployeeBenefits_Sheet1.ColumnHeader.RowCount = 2
        Me.sprEmployeeBenefits_Sheet1.RowCount = 107
        Me.sprEmployeeBenefits_Sheet1.RowHeader.ColumnCount = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 0).Value = "DisclosureOfDefinedBenefitPlansAbstract"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(0, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(1, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(1, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(1, 0).Value = "     DescriptionOfAccountingPolicyForDefinedBenefitPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(1, 1).Tag = "DescriptionOfAccountingPolicyForDefinedBenefitPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(1, 2).Tag = "DescriptionOfAccountingPolicyForDefinedBenefitPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(1, 3).Tag = "DescriptionOfAccountingPolicyForDefinedBenefitPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(2, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(2, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(2, 0).Value = "     DescriptionOfTypeOfPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(2, 1).Tag = "DescriptionOfTypeOfPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(2, 2).Tag = "DescriptionOfTypeOfPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(2, 3).Tag = "DescriptionOfTypeOfPlan"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 0).Value = "     DefinedBenefitObligationAtPresentValueAbstract"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(3, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 0).Value = "              DefinedBenefitObligationAtPresentValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 1).Tag = "DefinedBenefitObligationAtPresentValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 2).Tag = "DefinedBenefitObligationAtPresentValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(4, 3).Tag = "DefinedBenefitObligationAtPresentValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 0).Value = "              ChangesInDefinedBenefitObligationAtPresentValueAbstract"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(5, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 0).Value = "                        IncreaseDecreaseThroughCurrentServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 1).Tag = "IncreaseDecreaseThroughCurrentServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 2).Tag = "IncreaseDecreaseThroughCurrentServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(6, 3).Tag = "IncreaseDecreaseThroughCurrentServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 0).Value = "                        IncreaseDecreaseThroughInterestCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 1).Tag = "IncreaseDecreaseThroughInterestCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 2).Tag = "IncreaseDecreaseThroughInterestCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(7, 3).Tag = "IncreaseDecreaseThroughInterestCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 0).Value = "                        AmalgamationsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 1).Tag = "AmalgamationsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 2).Tag = "AmalgamationsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(8, 3).Tag = "AmalgamationsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 0).Value = "                        DecreaseIncreaseThroughActuarialGainsLossesDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 1).Tag = "DecreaseIncreaseThroughActuarialGainsLossesDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 2).Tag = "DecreaseIncreaseThroughActuarialGainsLossesDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(9, 3).Tag = "DecreaseIncreaseThroughActuarialGainsLossesDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 0).Value = "                        ContributionsByPlanParticipantsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 1).Tag = "ContributionsByPlanParticipantsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 2).Tag = "ContributionsByPlanParticipantsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(10, 3).Tag = "ContributionsByPlanParticipantsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 0).Value = "                        DecreaseThroughBenefitsPaidDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 1).Tag = "DecreaseThroughBenefitsPaidDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 2).Tag = "DecreaseThroughBenefitsPaidDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(11, 3).Tag = "DecreaseThroughBenefitsPaidDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 0).Value = "                        IncreaseDecreaseThroughPastServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 1).Tag = "IncreaseDecreaseThroughPastServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 2).Tag = "IncreaseDecreaseThroughPastServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(12, 3).Tag = "IncreaseDecreaseThroughPastServiceCostDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 0).Value = "                        DecreaseIncreaseThroughCurtailmentsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 1).Tag = "DecreaseIncreaseThroughCurtailmentsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 2).Tag = "DecreaseIncreaseThroughCurtailmentsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(13, 3).Tag = "DecreaseIncreaseThroughCurtailmentsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 0).Value = "                        DecreaseIncreaseThroughSettlementsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 1).Tag = "DecreaseIncreaseThroughSettlementsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 2).Tag = "DecreaseIncreaseThroughSettlementsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(14, 3).Tag = "DecreaseIncreaseThroughSettlementsDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 0).Value = "                        IncreaseDecreaseThroughNetExchangeDifferencesDefinedBenefitObligationAtPresentV"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 1).Tag = "IncreaseDecreaseThroughNetExchangeDifferencesDefinedBenefitObligationAtPresentV"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 2).Tag = "IncreaseDecreaseThroughNetExchangeDifferencesDefinedBenefitObligationAtPresentV"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(15, 3).Tag = "IncreaseDecreaseThroughNetExchangeDifferencesDefinedBenefitObligationAtPresentV"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 0).Value = "              ChangesInDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 1).Formula = "R[-10]C+R[-9]C+R[-8]C-R[-7]C+R[-6]C-R[-5]C+R[-4]C-R[-3]C-R[-2]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 1).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 1).Tag = "ChangesInDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 1).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 2).Formula = "R[-10]C+R[-9]C+R[-8]C-R[-7]C+R[-6]C-R[-5]C+R[-4]C-R[-3]C-R[-2]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 2).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 2).Tag = "ChangesInDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 2).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 3).Formula = "R[-10]C+R[-9]C+R[-8]C-R[-7]C+R[-6]C-R[-5]C+R[-4]C-R[-3]C-R[-2]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 3).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 3).Tag = "ChangesInDefinedBenefitObligationAtPresentValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(16, 3).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 0).Value = "              DefinedBenefitObligationAtPresentValue-Closing"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 1).Formula = "R[-13]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 1).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 1).Tag = "DefinedBenefitObligationAtPresentValue-Closing"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 1).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 2).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 2).Formula = "R[-13]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 2).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 2).Tag = "DefinedBenefitObligationAtPresentValue-Closing"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 2).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(195, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 3).Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 3).Formula = "R[-13]C+R[-1]C"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 3).TabStop = False
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 3).Tag = "DefinedBenefitObligationAtPresentValue-Closing"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(17, 3).Value = 0
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 0).Value = "              DefinedBenefitObligationArisingFromWhollyUnfundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 1).Tag = "DefinedBenefitObligationArisingFromWhollyUnfundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 2).Tag = "DefinedBenefitObligationArisingFromWhollyUnfundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(18, 3).Tag = "DefinedBenefitObligationArisingFromWhollyUnfundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 0).Value = "              DefinedBenefitObligationArisingFromWhollyOrPartlyFundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 1).Tag = "DefinedBenefitObligationArisingFromWhollyOrPartlyFundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 2).Tag = "DefinedBenefitObligationArisingFromWhollyOrPartlyFundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(19, 3).Tag = "DefinedBenefitObligationArisingFromWhollyOrPartlyFundedPlans"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 0).Value = "     PlanAssetsAtFairValueAbstract"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(20, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 0).Value = "              PlanAssetsAtFairValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 1).Tag = "PlanAssetsAtFairValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 2).Tag = "PlanAssetsAtFairValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(21, 3).Tag = "PlanAssetsAtFairValue-Opening"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 0).Value = "              ChangesInPlanAssetsAtFairValueAbstract"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 1).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 1).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 2).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 2).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 3).BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(22, 3).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 0).Value = "                        IncreaseDecreaseThroughActuarialGainsLossesPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 1).Tag = "IncreaseDecreaseThroughActuarialGainsLossesPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 2).Tag = "IncreaseDecreaseThroughActuarialGainsLossesPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(23, 3).Tag = "IncreaseDecreaseThroughActuarialGainsLossesPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 0).Value = "                        AmalgamationsPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 1).Tag = "AmalgamationsPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 2).Tag = "AmalgamationsPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 3).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(24, 3).Tag = "AmalgamationsPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 0).BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 0).Locked = True
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 0).Value = "                        IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 1).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 1).Tag = "IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 2).BackColor = System.Drawing.Color.White
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 2).Tag = "IncreaseDecreaseThroughExpectedReturnPlanAssetsAtFairValue"
        Me.sprEmployeeBenefits_Sheet1.Cells.Get(25, 3).BackColor = System.Drawing.Color.White
    End Sub

End Class
