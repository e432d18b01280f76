<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCINDINDetails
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
        Me.lblIncomeStatement = New System.Windows.Forms.Label()
        Me.DetailsTab = New System.Windows.Forms.TabControl()
        Me.CompanyDetailsTab = New System.Windows.Forms.TabPage()
        Me.btnCINDetails = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtPublic = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtGov = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtState = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtMail = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtDOC = New System.Windows.Forms.MaskedTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSubCategory = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAuthorisedCapital = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCompanyAddress = New System.Windows.Forms.TextBox()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtCIN = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DirectorDetailsTab = New System.Windows.Forms.TabPage()
        Me.btnGetDirectorDetails = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtDirectorDOA = New System.Windows.Forms.MaskedTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtDirectorFatherName = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtDirectorDOB = New System.Windows.Forms.MaskedTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtDirectorAddress = New System.Windows.Forms.TextBox()
        Me.txtDirectorName = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDIN = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.DetailsTab.SuspendLayout()
        Me.CompanyDetailsTab.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.DirectorDetailsTab.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblIncomeStatement
        '
        Me.lblIncomeStatement.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeStatement.ForeColor = System.Drawing.Color.DarkBlue
        Me.lblIncomeStatement.Location = New System.Drawing.Point(4, 2)
        Me.lblIncomeStatement.Name = "lblIncomeStatement"
        Me.lblIncomeStatement.Size = New System.Drawing.Size(919, 17)
        Me.lblIncomeStatement.TabIndex = 28
        Me.lblIncomeStatement.Text = "Company Master Details And Director Details"
        Me.lblIncomeStatement.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DetailsTab
        '
        Me.DetailsTab.Controls.Add(Me.CompanyDetailsTab)
        Me.DetailsTab.Controls.Add(Me.DirectorDetailsTab)
        Me.DetailsTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DetailsTab.Location = New System.Drawing.Point(12, 40)
        Me.DetailsTab.Name = "DetailsTab"
        Me.DetailsTab.SelectedIndex = 0
        Me.DetailsTab.Size = New System.Drawing.Size(902, 518)
        Me.DetailsTab.TabIndex = 29
        '
        'CompanyDetailsTab
        '
        Me.CompanyDetailsTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.CompanyDetailsTab.Controls.Add(Me.btnCINDetails)
        Me.CompanyDetailsTab.Controls.Add(Me.Panel1)
        Me.CompanyDetailsTab.Controls.Add(Me.Label2)
        Me.CompanyDetailsTab.Controls.Add(Me.txtCIN)
        Me.CompanyDetailsTab.Controls.Add(Me.Label1)
        Me.CompanyDetailsTab.Location = New System.Drawing.Point(4, 24)
        Me.CompanyDetailsTab.Name = "CompanyDetailsTab"
        Me.CompanyDetailsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.CompanyDetailsTab.Size = New System.Drawing.Size(894, 490)
        Me.CompanyDetailsTab.TabIndex = 0
        Me.CompanyDetailsTab.Text = "Company Details"
        '
        'btnCINDetails
        '
        Me.btnCINDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCINDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCINDetails.ForeColor = System.Drawing.Color.Black
        Me.btnCINDetails.Location = New System.Drawing.Point(327, 32)
        Me.btnCINDetails.Name = "btnCINDetails"
        Me.btnCINDetails.Size = New System.Drawing.Size(94, 24)
        Me.btnCINDetails.TabIndex = 40
        Me.btnCINDetails.Text = "&Get Details"
        Me.btnCINDetails.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.txtPublic)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtGov)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtState)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtMail)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtDOC)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtSubCategory)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.txtAuthorisedCapital)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtCompanyAddress)
        Me.Panel1.Controls.Add(Me.txtCompanyName)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Location = New System.Drawing.Point(24, 122)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(717, 347)
        Me.Panel1.TabIndex = 3
        '
        'txtPublic
        '
        Me.txtPublic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPublic.Location = New System.Drawing.Point(163, 315)
        Me.txtPublic.Name = "txtPublic"
        Me.txtPublic.Size = New System.Drawing.Size(156, 21)
        Me.txtPublic.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 317)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(77, 15)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Public or Not"
        '
        'txtGov
        '
        Me.txtGov.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtGov.Location = New System.Drawing.Point(163, 285)
        Me.txtGov.Name = "txtGov"
        Me.txtGov.Size = New System.Drawing.Size(156, 21)
        Me.txtGov.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 287)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(106, 15)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Govenment or Not"
        '
        'txtState
        '
        Me.txtState.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtState.Location = New System.Drawing.Point(163, 252)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(156, 21)
        Me.txtState.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 254)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(35, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "State"
        '
        'txtMail
        '
        Me.txtMail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMail.Location = New System.Drawing.Point(163, 221)
        Me.txtMail.Name = "txtMail"
        Me.txtMail.Size = New System.Drawing.Size(279, 21)
        Me.txtMail.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(13, 221)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(39, 15)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Email"
        '
        'txtDOC
        '
        Me.txtDOC.Location = New System.Drawing.Point(163, 189)
        Me.txtDOC.Mask = "00/00/0000"
        Me.txtDOC.Name = "txtDOC"
        Me.txtDOC.Size = New System.Drawing.Size(72, 21)
        Me.txtDOC.TabIndex = 12
        Me.txtDOC.ValidatingType = GetType(Date)
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(121, 15)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Date of Incorporation"
        '
        'txtSubCategory
        '
        Me.txtSubCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSubCategory.Location = New System.Drawing.Point(163, 154)
        Me.txtSubCategory.Name = "txtSubCategory"
        Me.txtSubCategory.Size = New System.Drawing.Size(156, 21)
        Me.txtSubCategory.TabIndex = 10
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 156)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(80, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Sub Category"
        '
        'txtAuthorisedCapital
        '
        Me.txtAuthorisedCapital.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAuthorisedCapital.Location = New System.Drawing.Point(163, 122)
        Me.txtAuthorisedCapital.Name = "txtAuthorisedCapital"
        Me.txtAuthorisedCapital.Size = New System.Drawing.Size(156, 21)
        Me.txtAuthorisedCapital.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 122)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Authorised Capital"
        '
        'txtCompanyAddress
        '
        Me.txtCompanyAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyAddress.Location = New System.Drawing.Point(163, 52)
        Me.txtCompanyAddress.Multiline = True
        Me.txtCompanyAddress.Name = "txtCompanyAddress"
        Me.txtCompanyAddress.Size = New System.Drawing.Size(353, 59)
        Me.txtCompanyAddress.TabIndex = 6
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyName.Location = New System.Drawing.Point(163, 13)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(353, 21)
        Me.txtCompanyName.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Company Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Company Address"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 101)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(45, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Details"
        '
        'txtCIN
        '
        Me.txtCIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCIN.Location = New System.Drawing.Point(129, 34)
        Me.txtCIN.Name = "txtCIN"
        Me.txtCIN.Size = New System.Drawing.Size(156, 21)
        Me.txtCIN.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Enter the CIN"
        '
        'DirectorDetailsTab
        '
        Me.DirectorDetailsTab.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.DirectorDetailsTab.Controls.Add(Me.btnGetDirectorDetails)
        Me.DirectorDetailsTab.Controls.Add(Me.Panel3)
        Me.DirectorDetailsTab.Controls.Add(Me.Panel2)
        Me.DirectorDetailsTab.Controls.Add(Me.Label21)
        Me.DirectorDetailsTab.Controls.Add(Me.txtDIN)
        Me.DirectorDetailsTab.Controls.Add(Me.Label22)
        Me.DirectorDetailsTab.Location = New System.Drawing.Point(4, 24)
        Me.DirectorDetailsTab.Name = "DirectorDetailsTab"
        Me.DirectorDetailsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DirectorDetailsTab.Size = New System.Drawing.Size(894, 490)
        Me.DirectorDetailsTab.TabIndex = 1
        Me.DirectorDetailsTab.Text = "Director Details"
        '
        'btnGetDirectorDetails
        '
        Me.btnGetDirectorDetails.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGetDirectorDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetDirectorDetails.ForeColor = System.Drawing.Color.Black
        Me.btnGetDirectorDetails.Location = New System.Drawing.Point(329, 28)
        Me.btnGetDirectorDetails.Name = "btnGetDirectorDetails"
        Me.btnGetDirectorDetails.Size = New System.Drawing.Size(94, 24)
        Me.btnGetDirectorDetails.TabIndex = 45
        Me.btnGetDirectorDetails.Text = "&Get Details"
        Me.btnGetDirectorDetails.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.txtPAN)
        Me.Panel3.Controls.Add(Me.Label15)
        Me.Panel3.Controls.Add(Me.txtDirectorDOA)
        Me.Panel3.Controls.Add(Me.Label14)
        Me.Panel3.Controls.Add(Me.txtDirectorFatherName)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.txtDirectorDOB)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.txtDirectorAddress)
        Me.Panel3.Controls.Add(Me.txtDirectorName)
        Me.Panel3.Controls.Add(Me.Label24)
        Me.Panel3.Controls.Add(Me.Label25)
        Me.Panel3.Location = New System.Drawing.Point(26, 118)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(717, 347)
        Me.Panel3.TabIndex = 44
        '
        'txtDirectorDOA
        '
        Me.txtDirectorDOA.Location = New System.Drawing.Point(163, 135)
        Me.txtDirectorDOA.Mask = "00/00/0000"
        Me.txtDirectorDOA.Name = "txtDirectorDOA"
        Me.txtDirectorDOA.Size = New System.Drawing.Size(72, 21)
        Me.txtDirectorDOA.TabIndex = 24
        Me.txtDirectorDOA.ValidatingType = GetType(Date)
        Me.txtDirectorDOA.Visible = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 135)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 15)
        Me.Label14.TabIndex = 23
        Me.Label14.Text = "Date of Approval"
        Me.Label14.Visible = False
        '
        'txtDirectorFatherName
        '
        Me.txtDirectorFatherName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDirectorFatherName.Location = New System.Drawing.Point(163, 46)
        Me.txtDirectorFatherName.Name = "txtDirectorFatherName"
        Me.txtDirectorFatherName.Size = New System.Drawing.Size(353, 21)
        Me.txtDirectorFatherName.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 44)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(79, 15)
        Me.Label12.TabIndex = 21
        Me.Label12.Text = "Father Name"
        '
        'txtDirectorDOB
        '
        Me.txtDirectorDOB.Location = New System.Drawing.Point(163, 100)
        Me.txtDirectorDOB.Mask = "00/00/0000"
        Me.txtDirectorDOB.Name = "txtDirectorDOB"
        Me.txtDirectorDOB.Size = New System.Drawing.Size(72, 21)
        Me.txtDirectorDOB.TabIndex = 12
        Me.txtDirectorDOB.ValidatingType = GetType(Date)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 15)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Date of Birth"
        '
        'txtDirectorAddress
        '
        Me.txtDirectorAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDirectorAddress.Location = New System.Drawing.Point(163, 216)
        Me.txtDirectorAddress.Multiline = True
        Me.txtDirectorAddress.Name = "txtDirectorAddress"
        Me.txtDirectorAddress.Size = New System.Drawing.Size(353, 59)
        Me.txtDirectorAddress.TabIndex = 6
        Me.txtDirectorAddress.Visible = False
        '
        'txtDirectorName
        '
        Me.txtDirectorName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDirectorName.Location = New System.Drawing.Point(163, 13)
        Me.txtDirectorName.Name = "txtDirectorName"
        Me.txtDirectorName.Size = New System.Drawing.Size(353, 21)
        Me.txtDirectorName.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(13, 14)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(41, 15)
        Me.Label24.TabIndex = 4
        Me.Label24.Text = "Name"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(13, 216)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(51, 15)
        Me.Label25.TabIndex = 3
        Me.Label25.Text = "Address"
        Me.Label25.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label23)
        Me.Panel2.Controls.Add(Me.MaskedTextBox1)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.TextBox5)
        Me.Panel2.Controls.Add(Me.Label17)
        Me.Panel2.Controls.Add(Me.TextBox6)
        Me.Panel2.Controls.Add(Me.Label18)
        Me.Panel2.Controls.Add(Me.TextBox7)
        Me.Panel2.Controls.Add(Me.TextBox8)
        Me.Panel2.Controls.Add(Me.Label19)
        Me.Panel2.Controls.Add(Me.Label20)
        Me.Panel2.Location = New System.Drawing.Point(26, 118)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(717, 347)
        Me.Panel2.TabIndex = 44
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 29)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(41, 15)
        Me.Label23.TabIndex = 21
        Me.Label23.Text = "Name"
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(163, 189)
        Me.MaskedTextBox1.Mask = "00/00/0000"
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.Size = New System.Drawing.Size(72, 21)
        Me.MaskedTextBox1.TabIndex = 12
        Me.MaskedTextBox1.ValidatingType = GetType(Date)
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 189)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(121, 15)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "Date of Incorporation"
        '
        'TextBox5
        '
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox5.Location = New System.Drawing.Point(163, 154)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(156, 21)
        Me.TextBox5.TabIndex = 10
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(13, 156)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 15)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Sub Category"
        '
        'TextBox6
        '
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox6.Location = New System.Drawing.Point(163, 122)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(156, 21)
        Me.TextBox6.TabIndex = 8
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(13, 122)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(106, 15)
        Me.Label18.TabIndex = 7
        Me.Label18.Text = "Authorised Capital"
        '
        'TextBox7
        '
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox7.Location = New System.Drawing.Point(163, 52)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(353, 59)
        Me.TextBox7.TabIndex = 6
        '
        'TextBox8
        '
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBox8.Location = New System.Drawing.Point(163, 13)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(353, 21)
        Me.TextBox8.TabIndex = 5
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 14)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(41, 15)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Name"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(13, 52)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(51, 15)
        Me.Label20.TabIndex = 3
        Me.Label20.Text = "Address"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(23, 97)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 15)
        Me.Label21.TabIndex = 43
        Me.Label21.Text = "Details"
        '
        'txtDIN
        '
        Me.txtDIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDIN.Location = New System.Drawing.Point(131, 30)
        Me.txtDIN.Name = "txtDIN"
        Me.txtDIN.Size = New System.Drawing.Size(156, 21)
        Me.txtDIN.TabIndex = 42
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(23, 31)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(80, 15)
        Me.Label22.TabIndex = 41
        Me.Label22.Text = "Enter the DIN"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.WebBrowser1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 345)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(788, 205)
        Me.GroupBox1.TabIndex = 30
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Visible = False
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(3, 16)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(782, 186)
        Me.WebBrowser1.TabIndex = 0
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(13, 76)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(31, 15)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "PAN"
        Me.Label15.Visible = False
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Location = New System.Drawing.Point(163, 73)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(353, 21)
        Me.txtPAN.TabIndex = 26
        '
        'frmCINDINDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(926, 570)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.DetailsTab)
        Me.Controls.Add(Me.lblIncomeStatement)
        Me.Name = "frmCINDINDetails"
        Me.Text = "Company Master Details and Director Details"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.DetailsTab.ResumeLayout(False)
        Me.CompanyDetailsTab.ResumeLayout(False)
        Me.CompanyDetailsTab.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.DirectorDetailsTab.ResumeLayout(False)
        Me.DirectorDetailsTab.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblIncomeStatement As System.Windows.Forms.Label
    Friend WithEvents DetailsTab As System.Windows.Forms.TabControl
    Friend WithEvents CompanyDetailsTab As System.Windows.Forms.TabPage
    Friend WithEvents DirectorDetailsTab As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtCIN As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCINDetails As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDOC As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtSubCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAuthorisedCapital As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtPublic As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtGov As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtState As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtMail As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnGetDirectorDetails As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDIN As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtDirectorDOB As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtDirectorAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtDirectorName As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDirectorFatherName As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDirectorDOA As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents txtPAN As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
