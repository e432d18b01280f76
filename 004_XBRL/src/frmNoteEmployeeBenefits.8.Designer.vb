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
    End Sub

End Class
