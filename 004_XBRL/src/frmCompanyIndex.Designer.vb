<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompanyIndex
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompanyIndex))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grpCompanyIndex = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnFind = New System.Windows.Forms.Button()
        Me.lstCompanyList = New System.Windows.Forms.ListView()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.toolStripSheduleApplicability = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripCreateInstanceDocument = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripDeleteCompany = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripAbout = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripAutobackup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripOnlineUpdate = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripHelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolimportCompanyfromBackup = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripExcelTemplate = New System.Windows.Forms.ToolStripButton()
        Me.txtSearchText = New System.Windows.Forms.TextBox()
        Me.cboFinancialYear = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cboSearchBy = New System.Windows.Forms.ComboBox()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.grpCompanyInfo = New System.Windows.Forms.GroupBox()
        Me.txtCategorySubCategory = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.mskRegistrationDate = New System.Windows.Forms.MaskedTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.lblDataImporting = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.txtEFileID = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.cboCompanyType = New System.Windows.Forms.ComboBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.mskDateOfIncorporation = New System.Windows.Forms.MaskedTextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtTypeOfIndustry = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPIN = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnAddSave = New System.Windows.Forms.Button()
        Me.cboState = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtCity = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtAddress = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPAN = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtCorporateID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtCompanyName = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnAutoFill = New System.Windows.Forms.Button()
        Me.rdoSignatoryDtls = New System.Windows.Forms.RadioButton()
        Me.rdoPrincipalDtls = New System.Windows.Forms.RadioButton()
        Me.rdoDirectorDtls = New System.Windows.Forms.RadioButton()
        Me.rdoFinStatment = New System.Windows.Forms.RadioButton()
        Me.grpFinancialStatment = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cboPublishedSustainabilityReport = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtNoOfEmployee = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btnMaintainBooksDetails = New System.Windows.Forms.Button()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.grpSignatories = New System.Windows.Forms.GroupBox()
        Me.chkDirector = New System.Windows.Forms.CheckBox()
        Me.chkCS = New System.Windows.Forms.CheckBox()
        Me.chkCFO = New System.Windows.Forms.CheckBox()
        Me.chkManager = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.mskDateOfSigningBalanceSheet = New System.Windows.Forms.MaskedTextBox()
        Me.grpDirectorDetails = New System.Windows.Forms.GroupBox()
        Me.sprDirectorDetails = New FarPoint.Win.Spread.FpSpread()
        Me.sprDirectorDetails_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.grpPrincipalProduct = New System.Windows.Forms.GroupBox()
        Me.sprPrincipalProduct = New FarPoint.Win.Spread.FpSpread()
        Me.sprPrincipalProduct_Sheet1 = New FarPoint.Win.Spread.SheetView()
        Me.cboMaintainBookOnline = New System.Windows.Forms.ComboBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtAddressOfRegistrar = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txtNameOfRegistrar = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDisclosureWebLink = New System.Windows.Forms.TextBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txtPeriodCoveredPY = New System.Windows.Forms.TextBox()
        Me.mskDateOfBoardMeeting = New System.Windows.Forms.MaskedTextBox()
        Me.mskEndDatePY = New System.Windows.Forms.MaskedTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.mskStartDatePY = New System.Windows.Forms.MaskedTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.cboNatureOfReport = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.mskRegMemClosedTo = New System.Windows.Forms.MaskedTextBox()
        Me.mskRegMemClosedFrom = New System.Windows.Forms.MaskedTextBox()
        Me.cboCashFlowStatement = New System.Windows.Forms.ComboBox()
        Me.cboLevelOfRounding = New System.Windows.Forms.ComboBox()
        Me.txtCurrency = New System.Windows.Forms.TextBox()
        Me.mskEndDate = New System.Windows.Forms.MaskedTextBox()
        Me.mskStartDate = New System.Windows.Forms.MaskedTextBox()
        Me.txtPeriodCovered = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.pnlMain.SuspendLayout()
        Me.grpSignatories.SuspendLayout()
        Me.grpDirectorDetails.SuspendLayout()
        CType(Me.sprDirectorDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprDirectorDetails_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPrincipalProduct.SuspendLayout()
        CType(Me.sprPrincipalProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.sprPrincipalProduct_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.grpCompanyIndex.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.grpCompanyInfo.SuspendLayout()
        Me.grpFinancialStatment.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.grpCompanyIndex)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(343, 569)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.grpCompanyInfo)
        Me.Panel2.Location = New System.Drawing.Point(373, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(814, 253)
        Me.Panel2.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.grpFinancialStatment)
        Me.Panel3.Controls.Add(Me.grpSignatories)
        Me.Panel3.Controls.Add(Me.grpDirectorDetails)
        Me.Panel3.Controls.Add(Me.grpPrincipalProduct)
        Me.Panel3.Controls.Add(Me.rdoSignatoryDtls)
        Me.Panel3.Controls.Add(Me.rdoPrincipalDtls)
        Me.Panel3.Controls.Add(Me.rdoDirectorDtls)
        Me.Panel3.Controls.Add(Me.rdoFinStatment)
        Me.Panel3.Location = New System.Drawing.Point(370, 281)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(817, 320)
        Me.Panel3.TabIndex = 2
        '
        'grpCompanyIndex
        '
        Me.grpCompanyIndex.BackColor = System.Drawing.Color.Transparent
        Me.grpCompanyIndex.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.grpCompanyIndex.Controls.Add(Me.Label2)
        Me.grpCompanyIndex.Controls.Add(Me.btnFind)
        Me.grpCompanyIndex.Controls.Add(Me.lstCompanyList)
        Me.grpCompanyIndex.Controls.Add(Me.GroupBox1)
        Me.grpCompanyIndex.Controls.Add(Me.txtSearchText)
        Me.grpCompanyIndex.Controls.Add(Me.cboFinancialYear)
        Me.grpCompanyIndex.Controls.Add(Me.Label1)
        Me.grpCompanyIndex.Controls.Add(Me.cboSearchBy)
        Me.grpCompanyIndex.Controls.Add(Me.btnExit)
        Me.grpCompanyIndex.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpCompanyIndex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCompanyIndex.ForeColor = System.Drawing.Color.Maroon
        Me.grpCompanyIndex.Location = New System.Drawing.Point(3, 12)
        Me.grpCompanyIndex.Name = "grpCompanyIndex"
        Me.grpCompanyIndex.Size = New System.Drawing.Size(320, 472)
        Me.grpCompanyIndex.TabIndex = 6
        Me.grpCompanyIndex.TabStop = False
        Me.grpCompanyIndex.Text = "Company Index"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(4, 376)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Search"
        '
        'btnFind
        '
        Me.btnFind.Image = CType(resources.GetObject("btnFind.Image"), System.Drawing.Image)
        Me.btnFind.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFind.Location = New System.Drawing.Point(251, 373)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(58, 22)
        Me.btnFind.TabIndex = 4
        Me.btnFind.Text = "&Find"
        Me.btnFind.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'lstCompanyList
        '
        Me.lstCompanyList.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lstCompanyList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstCompanyList.HideSelection = False
        Me.lstCompanyList.Location = New System.Drawing.Point(7, 22)
        Me.lstCompanyList.MultiSelect = False
        Me.lstCompanyList.Name = "lstCompanyList"
        Me.lstCompanyList.Size = New System.Drawing.Size(305, 345)
        Me.lstCompanyList.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.lstCompanyList.TabIndex = 25
        Me.lstCompanyList.UseCompatibleStateImageBehavior = False
        Me.lstCompanyList.View = System.Windows.Forms.View.List
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ToolStrip1)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 423)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(305, 46)
        Me.GroupBox1.TabIndex = 24
        Me.GroupBox1.TabStop = False
        '
        'ToolStrip1
        '
        Me.ToolStrip1.AutoSize = False
        Me.ToolStrip1.BackColor = System.Drawing.Color.Transparent
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSheduleApplicability, Me.ToolStripCreateInstanceDocument, Me.ToolStripDeleteCompany, Me.ToolStripAbout, Me.ToolStripAutobackup, Me.ToolStripOnlineUpdate, Me.ToolStripHelp, Me.ToolimportCompanyfromBackup, Me.ToolStripExcelTemplate})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 3)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(305, 47)
        Me.ToolStrip1.TabIndex = 23
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'toolStripSheduleApplicability
        '
        Me.toolStripSheduleApplicability.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.toolStripSheduleApplicability.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.toolStripSheduleApplicability.Image = CType(resources.GetObject("toolStripSheduleApplicability.Image"), System.Drawing.Image)
        Me.toolStripSheduleApplicability.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.toolStripSheduleApplicability.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.toolStripSheduleApplicability.Name = "toolStripSheduleApplicability"
        Me.toolStripSheduleApplicability.Size = New System.Drawing.Size(34, 44)
        Me.toolStripSheduleApplicability.Text = "ToolStripButton1"
        Me.toolStripSheduleApplicability.ToolTipText = "Customize Applicability of Schedules for the Instance Document"
        '
        'ToolStripCreateInstanceDocument
        '
        Me.ToolStripCreateInstanceDocument.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripCreateInstanceDocument.Image = CType(resources.GetObject("ToolStripCreateInstanceDocument.Image"), System.Drawing.Image)
        Me.ToolStripCreateInstanceDocument.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripCreateInstanceDocument.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripCreateInstanceDocument.Name = "ToolStripCreateInstanceDocument"
        Me.ToolStripCreateInstanceDocument.Size = New System.Drawing.Size(34, 44)
        Me.ToolStripCreateInstanceDocument.Text = "ToolStripButton8"
        Me.ToolStripCreateInstanceDocument.ToolTipText = "Create XBRL Instance Document"
        '
        'ToolStripDeleteCompany
        '
        Me.ToolStripDeleteCompany.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripDeleteCompany.Image = CType(resources.GetObject("ToolStripDeleteCompany.Image"), System.Drawing.Image)
        Me.ToolStripDeleteCompany.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripDeleteCompany.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDeleteCompany.Name = "ToolStripDeleteCompany"
        Me.ToolStripDeleteCompany.Size = New System.Drawing.Size(34, 44)
        Me.ToolStripDeleteCompany.Text = "ToolStripButton2"
        Me.ToolStripDeleteCompany.ToolTipText = "Delete Selected Company"
        '
        'ToolStripAbout
        '
        Me.ToolStripAbout.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripAbout.Image = CType(resources.GetObject("ToolStripAbout.Image"), System.Drawing.Image)
        Me.ToolStripAbout.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripAbout.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAbout.Name = "ToolStripAbout"
        Me.ToolStripAbout.Size = New System.Drawing.Size(34, 44)
        Me.ToolStripAbout.Text = "ToolStripButton4"
        Me.ToolStripAbout.ToolTipText = "About GalreRen XBRL"
        '
        'ToolStripAutobackup
        '
        Me.ToolStripAutobackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripAutobackup.Image = CType(resources.GetObject("ToolStripAutobackup.Image"), System.Drawing.Image)
        Me.ToolStripAutobackup.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripAutobackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripAutobackup.Name = "ToolStripAutobackup"
        Me.ToolStripAutobackup.Size = New System.Drawing.Size(34, 44)
        Me.ToolStripAutobackup.Text = "ToolStripButton5"
        Me.ToolStripAutobackup.ToolTipText = "GalreRen XBRL Backup"
        '
        'ToolStripOnlineUpdate
        '
        Me.ToolStripOnlineUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripOnlineUpdate.Image = CType(resources.GetObject("ToolStripOnlineUpdate.Image"), System.Drawing.Image)
        Me.ToolStripOnlineUpdate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripOnlineUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripOnlineUpdate.Name = "ToolStripOnlineUpdate"
        Me.ToolStripOnlineUpdate.Size = New System.Drawing.Size(34, 44)
        Me.ToolStripOnlineUpdate.Text = "ToolStripButton6"
        Me.ToolStripOnlineUpdate.ToolTipText = "Online Update GalreRen XBRL"
        '
        'ToolStripHelp
        '
        Me.ToolStripHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripHelp.Image = CType(resources.GetObject("ToolStripHelp.Image"), System.Drawing.Image)
        Me.ToolStripHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripHelp.Name = "ToolStripHelp"
        Me.ToolStripHelp.Size = New System.Drawing.Size(34, 44)
        Me.ToolStripHelp.Text = "ToolStripButton7"
        Me.ToolStripHelp.ToolTipText = "Help"
        '
        'ToolimportCompanyfromBackup
        '
        Me.ToolimportCompanyfromBackup.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolimportCompanyfromBackup.Image = CType(resources.GetObject("ToolimportCompanyfromBackup.Image"), System.Drawing.Image)
        Me.ToolimportCompanyfromBackup.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolimportCompanyfromBackup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolimportCompanyfromBackup.Name = "ToolimportCompanyfromBackup"
        Me.ToolimportCompanyfromBackup.Size = New System.Drawing.Size(34, 44)
        Me.ToolimportCompanyfromBackup.Text = "Import Asseessee from backup"
        Me.ToolimportCompanyfromBackup.ToolTipText = "Import Company from backup"
        '
        'ToolStripExcelTemplate
        '
        Me.ToolStripExcelTemplate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripExcelTemplate.Image = CType(resources.GetObject("ToolStripExcelTemplate.Image"), System.Drawing.Image)
        Me.ToolStripExcelTemplate.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.ToolStripExcelTemplate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripExcelTemplate.Name = "ToolStripExcelTemplate"
        Me.ToolStripExcelTemplate.Size = New System.Drawing.Size(31, 30)
        Me.ToolStripExcelTemplate.Text = "ToolStripButton3"
        Me.ToolStripExcelTemplate.ToolTipText = "Import From Excel Template"
        Me.ToolStripExcelTemplate.Visible = False
        '
        'txtSearchText
        '
        Me.txtSearchText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchText.Location = New System.Drawing.Point(129, 374)
        Me.txtSearchText.Name = "txtSearchText"
        Me.txtSearchText.Size = New System.Drawing.Size(119, 20)
        Me.txtSearchText.TabIndex = 3
        '
        'cboFinancialYear
        '
        Me.cboFinancialYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinancialYear.FormattingEnabled = True
        Me.cboFinancialYear.Items.AddRange(New Object() {"2015-2016", "2016-2017", "2017-2018", "2018-2019"})
        Me.cboFinancialYear.Location = New System.Drawing.Point(97, 402)
        Me.cboFinancialYear.Name = "cboFinancialYear"
        Me.cboFinancialYear.Size = New System.Drawing.Size(119, 21)
        Me.cboFinancialYear.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(4, 407)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Financial Year"
        '
        'cboSearchBy
        '
        Me.cboSearchBy.FormattingEnabled = True
        Me.cboSearchBy.Items.AddRange(New Object() {"Name", "Corporate ID", "PAN"})
        Me.cboSearchBy.Location = New System.Drawing.Point(56, 373)
        Me.cboSearchBy.Name = "cboSearchBy"
        Me.cboSearchBy.Size = New System.Drawing.Size(68, 21)
        Me.cboSearchBy.TabIndex = 1
        '
        'btnExit
        '
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.ForeColor = System.Drawing.Color.Navy
        Me.btnExit.Location = New System.Drawing.Point(220, 402)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(80, 21)
        Me.btnExit.TabIndex = 18
        Me.btnExit.Text = "E&xit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'grpCompanyInfo
        '
        Me.grpCompanyInfo.BackColor = System.Drawing.Color.Transparent
        Me.grpCompanyInfo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.grpCompanyInfo.Controls.Add(Me.txtCategorySubCategory)
        Me.grpCompanyInfo.Controls.Add(Me.Label43)
        Me.grpCompanyInfo.Controls.Add(Me.mskRegistrationDate)
        Me.grpCompanyInfo.Controls.Add(Me.Label24)
        Me.grpCompanyInfo.Controls.Add(Me.LinkLabel1)
        Me.grpCompanyInfo.Controls.Add(Me.lblDataImporting)
        Me.grpCompanyInfo.Controls.Add(Me.txtPassword)
        Me.grpCompanyInfo.Controls.Add(Me.Label39)
        Me.grpCompanyInfo.Controls.Add(Me.txtEFileID)
        Me.grpCompanyInfo.Controls.Add(Me.Label38)
        Me.grpCompanyInfo.Controls.Add(Me.txtEmail)
        Me.grpCompanyInfo.Controls.Add(Me.Label37)
        Me.grpCompanyInfo.Controls.Add(Me.cboCompanyType)
        Me.grpCompanyInfo.Controls.Add(Me.Label36)
        Me.grpCompanyInfo.Controls.Add(Me.mskDateOfIncorporation)
        Me.grpCompanyInfo.Controls.Add(Me.Label35)
        Me.grpCompanyInfo.Controls.Add(Me.txtTypeOfIndustry)
        Me.grpCompanyInfo.Controls.Add(Me.btnCancel)
        Me.grpCompanyInfo.Controls.Add(Me.Label11)
        Me.grpCompanyInfo.Controls.Add(Me.txtPIN)
        Me.grpCompanyInfo.Controls.Add(Me.Label10)
        Me.grpCompanyInfo.Controls.Add(Me.btnAddSave)
        Me.grpCompanyInfo.Controls.Add(Me.cboState)
        Me.grpCompanyInfo.Controls.Add(Me.Label9)
        Me.grpCompanyInfo.Controls.Add(Me.txtCity)
        Me.grpCompanyInfo.Controls.Add(Me.Label8)
        Me.grpCompanyInfo.Controls.Add(Me.txtAddress)
        Me.grpCompanyInfo.Controls.Add(Me.Label7)
        Me.grpCompanyInfo.Controls.Add(Me.txtPAN)
        Me.grpCompanyInfo.Controls.Add(Me.Label6)
        Me.grpCompanyInfo.Controls.Add(Me.txtCorporateID)
        Me.grpCompanyInfo.Controls.Add(Me.Label5)
        Me.grpCompanyInfo.Controls.Add(Me.txtCompanyName)
        Me.grpCompanyInfo.Controls.Add(Me.Label4)
        Me.grpCompanyInfo.Controls.Add(Me.btnAutoFill)
        Me.grpCompanyInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpCompanyInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCompanyInfo.ForeColor = System.Drawing.Color.Maroon
        Me.grpCompanyInfo.Location = New System.Drawing.Point(3, 12)
        Me.grpCompanyInfo.Name = "grpCompanyInfo"
        Me.grpCompanyInfo.Size = New System.Drawing.Size(806, 221)
        Me.grpCompanyInfo.TabIndex = 1
        Me.grpCompanyInfo.TabStop = False
        Me.grpCompanyInfo.Text = "Company Information"
        '
        'txtCategorySubCategory
        '
        Me.txtCategorySubCategory.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCategorySubCategory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCategorySubCategory.Location = New System.Drawing.Point(558, 127)
        Me.txtCategorySubCategory.Name = "txtCategorySubCategory"
        Me.txtCategorySubCategory.Size = New System.Drawing.Size(184, 21)
        Me.txtCategorySubCategory.TabIndex = 22
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.Black
        Me.Label43.Location = New System.Drawing.Point(387, 126)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(154, 18)
        Me.Label43.TabIndex = 21
        Me.Label43.Text = "Category/ Sub-Category"
        '
        'mskRegistrationDate
        '
        Me.mskRegistrationDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskRegistrationDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskRegistrationDate.Location = New System.Drawing.Point(558, 151)
        Me.mskRegistrationDate.Mask = "##/##/####"
        Me.mskRegistrationDate.Name = "mskRegistrationDate"
        Me.mskRegistrationDate.Size = New System.Drawing.Size(184, 21)
        Me.mskRegistrationDate.TabIndex = 26
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(387, 149)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(124, 18)
        Me.Label24.TabIndex = 25
        Me.Label24.Text = "Registration date"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(15, 198)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(198, 13)
        Me.LinkLabel1.TabIndex = 30
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Find Information as per CIN / DIN"
        '
        'lblDataImporting
        '
        Me.lblDataImporting.AutoSize = True
        Me.lblDataImporting.Location = New System.Drawing.Point(475, 201)
        Me.lblDataImporting.Name = "lblDataImporting"
        Me.lblDataImporting.Size = New System.Drawing.Size(218, 13)
        Me.lblDataImporting.TabIndex = 29
        Me.lblDataImporting.Text = "Please Wait Data Importing.............."
        '
        'txtPassword
        '
        Me.txtPassword.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPassword.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(558, 175)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(184, 21)
        Me.txtPassword.TabIndex = 30
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Black
        Me.Label39.Location = New System.Drawing.Point(387, 174)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(68, 16)
        Me.Label39.TabIndex = 29
        Me.Label39.Text = "Password"
        '
        'txtEFileID
        '
        Me.txtEFileID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEFileID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEFileID.Location = New System.Drawing.Point(131, 170)
        Me.txtEFileID.Name = "txtEFileID"
        Me.txtEFileID.Size = New System.Drawing.Size(203, 21)
        Me.txtEFileID.TabIndex = 28
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.ForeColor = System.Drawing.Color.Black
        Me.Label38.Location = New System.Drawing.Point(15, 174)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(68, 16)
        Me.Label38.TabIndex = 27
        Me.Label38.Text = "e-Filing ID"
        '
        'txtEmail
        '
        Me.txtEmail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(131, 124)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(203, 21)
        Me.txtEmail.TabIndex = 20
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.Black
        Me.Label37.Location = New System.Drawing.Point(15, 126)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(42, 16)
        Me.Label37.TabIndex = 19
        Me.Label37.Text = "Email"
        '
        'cboCompanyType
        '
        Me.cboCompanyType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompanyType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCompanyType.FormattingEnabled = True
        Me.cboCompanyType.Items.AddRange(New Object() {"Listed", "Unlisted"})
        Me.cboCompanyType.Location = New System.Drawing.Point(654, 101)
        Me.cboCompanyType.Name = "cboCompanyType"
        Me.cboCompanyType.Size = New System.Drawing.Size(88, 23)
        Me.cboCompanyType.TabIndex = 18
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.ForeColor = System.Drawing.Color.Black
        Me.Label36.Location = New System.Drawing.Point(553, 103)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(101, 16)
        Me.Label36.TabIndex = 17
        Me.Label36.Text = "Company Type"
        '
        'mskDateOfIncorporation
        '
        Me.mskDateOfIncorporation.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDateOfIncorporation.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mskDateOfIncorporation.Location = New System.Drawing.Point(131, 147)
        Me.mskDateOfIncorporation.Mask = "##/##/####"
        Me.mskDateOfIncorporation.Name = "mskDateOfIncorporation"
        Me.mskDateOfIncorporation.Size = New System.Drawing.Size(203, 21)
        Me.mskDateOfIncorporation.TabIndex = 24
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.Black
        Me.Label35.Location = New System.Drawing.Point(15, 149)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(31, 16)
        Me.Label35.TabIndex = 23
        Me.Label35.Text = "DOI"
        '
        'txtTypeOfIndustry
        '
        Me.txtTypeOfIndustry.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTypeOfIndustry.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTypeOfIndustry.Location = New System.Drawing.Point(585, 13)
        Me.txtTypeOfIndustry.Name = "txtTypeOfIndustry"
        Me.txtTypeOfIndustry.ReadOnly = True
        Me.txtTypeOfIndustry.Size = New System.Drawing.Size(160, 21)
        Me.txtTypeOfIndustry.TabIndex = 5
        Me.txtTypeOfIndustry.TabStop = False
        Me.txtTypeOfIndustry.Text = "Commercial and Industrial"
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.ForeColor = System.Drawing.Color.Navy
        Me.btnCancel.Location = New System.Drawing.Point(334, 195)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 23)
        Me.btnCancel.TabIndex = 32
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Location = New System.Drawing.Point(481, 15)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Type Of Industry"
        '
        'txtPIN
        '
        Me.txtPIN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPIN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPIN.Location = New System.Drawing.Point(250, 101)
        Me.txtPIN.Name = "txtPIN"
        Me.txtPIN.Size = New System.Drawing.Size(84, 21)
        Me.txtPIN.TabIndex = 14
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(216, 103)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 16)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Pin"
        '
        'btnAddSave
        '
        Me.btnAddSave.Enabled = False
        Me.btnAddSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAddSave.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddSave.ForeColor = System.Drawing.Color.DarkBlue
        Me.btnAddSave.Location = New System.Drawing.Point(217, 195)
        Me.btnAddSave.Name = "btnAddSave"
        Me.btnAddSave.Size = New System.Drawing.Size(112, 23)
        Me.btnAddSave.TabIndex = 31
        Me.btnAddSave.Text = "Add / &Save"
        Me.btnAddSave.UseVisualStyleBackColor = True
        '
        'cboState
        '
        Me.cboState.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboState.DropDownWidth = 250
        Me.cboState.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboState.FormattingEnabled = True
        Me.cboState.Items.AddRange(New Object() {"ANDAMAN AND NICOBAR ISLANDS", "ANDHRA PRADESH", "ARUNACHAL PRADESH", "ASSAM", "BIHAR", "CHANDIGARH", "DADRA AND NAGAR HAVELI", "DAMAN AND DIU", "DELHI", "GOA", "GUJARAT", "HARYANA", "HIMACHAL PRADESH", "JAMMU AND KASHMIR", "KARNATAKA", "KERALA", "LAKHSWADEEP", "MADHYA PRADESH", "MAHARASHTRA", "MANIPUR", "MEGHALAYA", "MIZORAM", "NAGALAND", "ORISSA", "PONDICHERRY", "PUNJAB", "RAJASTHAN", "SIKKIM", "TAMILNADU", "TRIPURA", "UTTAR PRADESH", "WEST BENGAL", "CHHATISHGARH", "UTTARANCHAL", "JHARKHAND"})
        Me.cboState.Location = New System.Drawing.Point(429, 101)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(104, 23)
        Me.cboState.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(387, 103)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 16)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCity.Location = New System.Drawing.Point(131, 101)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(81, 21)
        Me.txtCity.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(15, 104)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(30, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "City"
        '
        'txtAddress
        '
        Me.txtAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddress.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddress.Location = New System.Drawing.Point(131, 61)
        Me.txtAddress.Multiline = True
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(553, 38)
        Me.txtAddress.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(15, 63)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(91, 16)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Reg. Address"
        '
        'txtPAN
        '
        Me.txtPAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPAN.Location = New System.Drawing.Point(567, 37)
        Me.txtPAN.Name = "txtPAN"
        Me.txtPAN.Size = New System.Drawing.Size(99, 21)
        Me.txtPAN.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(523, 39)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(36, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "PAN"
        '
        'txtCorporateID
        '
        Me.txtCorporateID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCorporateID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCorporateID.Location = New System.Drawing.Point(131, 15)
        Me.txtCorporateID.MaxLength = 21
        Me.txtCorporateID.Name = "txtCorporateID"
        Me.txtCorporateID.Size = New System.Drawing.Size(333, 21)
        Me.txtCorporateID.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(15, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Corporate ID No."
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.Location = New System.Drawing.Point(131, 38)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(333, 21)
        Me.txtCompanyName.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(15, 42)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(106, 16)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Company Name"
        '
        'btnAutoFill
        '
        Me.btnAutoFill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoFill.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutoFill.Location = New System.Drawing.Point(675, 36)
        Me.btnAutoFill.Name = "btnAutoFill"
        Me.btnAutoFill.Size = New System.Drawing.Size(70, 22)
        Me.btnAutoFill.TabIndex = 8
        Me.btnAutoFill.Text = "P&refill"
        Me.btnAutoFill.UseVisualStyleBackColor = True
        '
        'rdoSignatoryDtls
        '
        Me.rdoSignatoryDtls.AutoSize = True
        Me.rdoSignatoryDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoSignatoryDtls.Location = New System.Drawing.Point(554, 3)
        Me.rdoSignatoryDtls.Name = "rdoSignatoryDtls"
        Me.rdoSignatoryDtls.Size = New System.Drawing.Size(219, 17)
        Me.rdoSignatoryDtls.TabIndex = 18
        Me.rdoSignatoryDtls.TabStop = True
        Me.rdoSignatoryDtls.Text = "Signatories of Financial Statement"
        Me.rdoSignatoryDtls.UseVisualStyleBackColor = True
        '
        'rdoPrincipalDtls
        '
        Me.rdoPrincipalDtls.AutoSize = True
        Me.rdoPrincipalDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoPrincipalDtls.Location = New System.Drawing.Point(333, 3)
        Me.rdoPrincipalDtls.Name = "rdoPrincipalDtls"
        Me.rdoPrincipalDtls.Size = New System.Drawing.Size(190, 17)
        Me.rdoPrincipalDtls.TabIndex = 17
        Me.rdoPrincipalDtls.TabStop = True
        Me.rdoPrincipalDtls.Text = " Principal Product && Services"
        Me.rdoPrincipalDtls.UseVisualStyleBackColor = True
        '
        'rdoDirectorDtls
        '
        Me.rdoDirectorDtls.AutoSize = True
        Me.rdoDirectorDtls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoDirectorDtls.Location = New System.Drawing.Point(189, 3)
        Me.rdoDirectorDtls.Name = "rdoDirectorDtls"
        Me.rdoDirectorDtls.Size = New System.Drawing.Size(113, 17)
        Me.rdoDirectorDtls.TabIndex = 19
        Me.rdoDirectorDtls.TabStop = True
        Me.rdoDirectorDtls.Text = "Director Details"
        Me.rdoDirectorDtls.UseVisualStyleBackColor = True
        '
        'rdoFinStatment
        '
        Me.rdoFinStatment.AutoSize = True
        Me.rdoFinStatment.Checked = True
        Me.rdoFinStatment.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rdoFinStatment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdoFinStatment.Location = New System.Drawing.Point(21, 3)
        Me.rdoFinStatment.Name = "rdoFinStatment"
        Me.rdoFinStatment.Size = New System.Drawing.Size(143, 18)
        Me.rdoFinStatment.TabIndex = 16
        Me.rdoFinStatment.TabStop = True
        Me.rdoFinStatment.Text = "Financial Statement"
        Me.rdoFinStatment.UseVisualStyleBackColor = True
        '
        'grpFinancialStatment
        '
        Me.grpFinancialStatment.BackColor = System.Drawing.Color.Transparent
        Me.grpFinancialStatment.Controls.Add(Me.Label12)
        Me.grpFinancialStatment.Controls.Add(Me.cboPublishedSustainabilityReport)
        Me.grpFinancialStatment.Controls.Add(Me.Label30)
        Me.grpFinancialStatment.Controls.Add(Me.txtNoOfEmployee)
        Me.grpFinancialStatment.Controls.Add(Me.Label49)
        Me.grpFinancialStatment.Controls.Add(Me.btnMaintainBooksDetails)
        Me.grpFinancialStatment.Controls.Add(Me.cboMaintainBookOnline)
        Me.grpFinancialStatment.Controls.Add(Me.Label19)
        Me.grpFinancialStatment.Controls.Add(Me.Label50)
        Me.grpFinancialStatment.Controls.Add(Me.txtAddressOfRegistrar)
        Me.grpFinancialStatment.Controls.Add(Me.Label45)
        Me.grpFinancialStatment.Controls.Add(Me.txtNameOfRegistrar)
        Me.grpFinancialStatment.Controls.Add(Me.Label21)
        Me.grpFinancialStatment.Controls.Add(Me.txtDisclosureWebLink)
        Me.grpFinancialStatment.Controls.Add(Me.Label44)
        Me.grpFinancialStatment.Controls.Add(Me.txtPeriodCoveredPY)
        Me.grpFinancialStatment.Controls.Add(Me.mskDateOfBoardMeeting)
        Me.grpFinancialStatment.Controls.Add(Me.mskEndDatePY)
        Me.grpFinancialStatment.Controls.Add(Me.Label32)
        Me.grpFinancialStatment.Controls.Add(Me.mskStartDatePY)
        Me.grpFinancialStatment.Controls.Add(Me.Label31)
        Me.grpFinancialStatment.Controls.Add(Me.cboNatureOfReport)
        Me.grpFinancialStatment.Controls.Add(Me.Label16)
        Me.grpFinancialStatment.Controls.Add(Me.Label25)
        Me.grpFinancialStatment.Controls.Add(Me.mskRegMemClosedTo)
        Me.grpFinancialStatment.Controls.Add(Me.mskRegMemClosedFrom)
        Me.grpFinancialStatment.Controls.Add(Me.cboCashFlowStatement)
        Me.grpFinancialStatment.Controls.Add(Me.cboLevelOfRounding)
        Me.grpFinancialStatment.Controls.Add(Me.txtCurrency)
        Me.grpFinancialStatment.Controls.Add(Me.mskEndDate)
        Me.grpFinancialStatment.Controls.Add(Me.mskStartDate)
        Me.grpFinancialStatment.Controls.Add(Me.txtPeriodCovered)
        Me.grpFinancialStatment.Controls.Add(Me.Label22)
        Me.grpFinancialStatment.Controls.Add(Me.Label20)
        Me.grpFinancialStatment.Controls.Add(Me.Label18)
        Me.grpFinancialStatment.Controls.Add(Me.Label17)
        Me.grpFinancialStatment.Controls.Add(Me.Label15)
        Me.grpFinancialStatment.Controls.Add(Me.Label14)
        Me.grpFinancialStatment.Controls.Add(Me.Label13)
        Me.grpFinancialStatment.Controls.Add(Me.Label34)
        Me.grpFinancialStatment.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpFinancialStatment.Location = New System.Drawing.Point(2, 27)
        Me.grpFinancialStatment.Name = "grpFinancialStatment"
        Me.grpFinancialStatment.Size = New System.Drawing.Size(812, 290)
        Me.grpFinancialStatment.TabIndex = 20
        Me.grpFinancialStatment.TabStop = False
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(6, 33)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(390, 20)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "Date of board meeting when final accounts were approved(C.Y.)"
        '
        'cboPublishedSustainabilityReport
        '
        Me.cboPublishedSustainabilityReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPublishedSustainabilityReport.FormattingEnabled = True
        Me.cboPublishedSustainabilityReport.Items.AddRange(New Object() {"Yes", "No", ""})
        Me.cboPublishedSustainabilityReport.Location = New System.Drawing.Point(416, 266)
        Me.cboPublishedSustainabilityReport.Name = "cboPublishedSustainabilityReport"
        Me.cboPublishedSustainabilityReport.Size = New System.Drawing.Size(74, 21)
        Me.cboPublishedSustainabilityReport.TabIndex = 43
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(6, 267)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(503, 17)
        Me.Label30.TabIndex = 42
        Me.Label30.Text = "Whether Company has Published Sustainability Report for the F.Y."
        '
        'txtNoOfEmployee
        '
        Me.txtNoOfEmployee.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNoOfEmployee.Location = New System.Drawing.Point(364, 222)
        Me.txtNoOfEmployee.Name = "txtNoOfEmployee"
        Me.txtNoOfEmployee.Size = New System.Drawing.Size(84, 20)
        Me.txtNoOfEmployee.TabIndex = 36
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(6, 223)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(356, 16)
        Me.Label49.TabIndex = 35
        Me.Label49.Text = "Number of Employees in the Company at the end of the F.Y"
        '
        'btnMaintainBooksDetails
        '
        Me.btnMaintainBooksDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.btnMaintainBooksDetails.Location = New System.Drawing.Point(692, 247)
        Me.btnMaintainBooksDetails.Name = "btnMaintainBooksDetails"
        Me.btnMaintainBooksDetails.Size = New System.Drawing.Size(57, 26)
        Me.btnMaintainBooksDetails.TabIndex = 41
        Me.btnMaintainBooksDetails.Text = "Details"
        Me.btnMaintainBooksDetails.UseVisualStyleBackColor = True
        '
        'cboMaintainBookOnline
        '
        Me.cboMaintainBookOnline.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMaintainBookOnline.FormattingEnabled = True
        Me.cboMaintainBookOnline.Items.AddRange(New Object() {"Yes", "No"})
        Me.cboMaintainBookOnline.Location = New System.Drawing.Point(616, 249)
        Me.cboMaintainBookOnline.Name = "cboMaintainBookOnline"
        Me.cboMaintainBookOnline.Size = New System.Drawing.Size(74, 21)
        Me.cboMaintainBookOnline.TabIndex = 40
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 247)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(613, 31)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Whether Company is Maintaining Books of Account && other relevant books && papers" & _
    " in electronic form "
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Red
        Me.Label50.Location = New System.Drawing.Point(373, 102)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(65, 28)
        Me.Label50.TabIndex = 48
        Me.Label50.Text = "must be >= 01/04/2014"
        '
        'txtAddressOfRegistrar
        '
        Me.txtAddressOfRegistrar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddressOfRegistrar.Location = New System.Drawing.Point(364, 197)
        Me.txtAddressOfRegistrar.MaxLength = 0
        Me.txtAddressOfRegistrar.Name = "txtAddressOfRegistrar"
        Me.txtAddressOfRegistrar.Size = New System.Drawing.Size(387, 20)
        Me.txtAddressOfRegistrar.TabIndex = 34
        Me.txtAddressOfRegistrar.WordWrap = False
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(6, 197)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(345, 35)
        Me.Label45.TabIndex = 33
        Me.Label45.Text = "Address && contact details of registrar && transfer agent"
        '
        'txtNameOfRegistrar
        '
        Me.txtNameOfRegistrar.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNameOfRegistrar.Location = New System.Drawing.Point(364, 174)
        Me.txtNameOfRegistrar.MaxLength = 0
        Me.txtNameOfRegistrar.Name = "txtNameOfRegistrar"
        Me.txtNameOfRegistrar.Size = New System.Drawing.Size(387, 20)
        Me.txtNameOfRegistrar.TabIndex = 32
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(6, 174)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(219, 16)
        Me.Label21.TabIndex = 31
        Me.Label21.Text = "Name of Registrar && Transfer agent"
        '
        'txtDisclosureWebLink
        '
        Me.txtDisclosureWebLink.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDisclosureWebLink.Location = New System.Drawing.Point(416, 79)
        Me.txtDisclosureWebLink.MaxLength = 0
        Me.txtDisclosureWebLink.Name = "txtDisclosureWebLink"
        Me.txtDisclosureWebLink.Size = New System.Drawing.Size(335, 20)
        Me.txtDisclosureWebLink.TabIndex = 18
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(6, 79)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(385, 16)
        Me.Label44.TabIndex = 17
        Me.Label44.Text = "Disclosure web link of company at which annual report is placed"
        '
        'txtPeriodCoveredPY
        '
        Me.txtPeriodCoveredPY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPeriodCoveredPY.Location = New System.Drawing.Point(642, 56)
        Me.txtPeriodCoveredPY.Name = "txtPeriodCoveredPY"
        Me.txtPeriodCoveredPY.Size = New System.Drawing.Size(109, 20)
        Me.txtPeriodCoveredPY.TabIndex = 16
        '
        'mskDateOfBoardMeeting
        '
        Me.mskDateOfBoardMeeting.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskDateOfBoardMeeting.Location = New System.Drawing.Point(416, 33)
        Me.mskDateOfBoardMeeting.Mask = "##/##/####"
        Me.mskDateOfBoardMeeting.Name = "mskDateOfBoardMeeting"
        Me.mskDateOfBoardMeeting.Size = New System.Drawing.Size(74, 20)
        Me.mskDateOfBoardMeeting.TabIndex = 8
        '
        'mskEndDatePY
        '
        Me.mskEndDatePY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskEndDatePY.Location = New System.Drawing.Point(642, 126)
        Me.mskEndDatePY.Mask = "##/##/####"
        Me.mskEndDatePY.Name = "mskEndDatePY"
        Me.mskEndDatePY.Size = New System.Drawing.Size(109, 20)
        Me.mskEndDatePY.TabIndex = 26
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label32.ForeColor = System.Drawing.Color.Black
        Me.Label32.Location = New System.Drawing.Point(520, 126)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(105, 23)
        Me.Label32.TabIndex = 25
        Me.Label32.Text = "End Date (P.Y.)"
        '
        'mskStartDatePY
        '
        Me.mskStartDatePY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskStartDatePY.Location = New System.Drawing.Point(284, 126)
        Me.mskStartDatePY.Mask = "##/##/####"
        Me.mskStartDatePY.Name = "mskStartDatePY"
        Me.mskStartDatePY.Size = New System.Drawing.Size(84, 20)
        Me.mskStartDatePY.TabIndex = 24
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(6, 126)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(214, 20)
        Me.Label31.TabIndex = 23
        Me.Label31.Text = "Start Date of Reporting Period P.Y."
        '
        'cboNatureOfReport
        '
        Me.cboNatureOfReport.BackColor = System.Drawing.Color.White
        Me.cboNatureOfReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboNatureOfReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cboNatureOfReport.FormattingEnabled = True
        Me.cboNatureOfReport.Items.AddRange(New Object() {"Standalone", "Consolidated"})
        Me.cboNatureOfReport.Location = New System.Drawing.Point(115, 9)
        Me.cboNatureOfReport.Name = "cboNatureOfReport"
        Me.cboNatureOfReport.Size = New System.Drawing.Size(163, 21)
        Me.cboNatureOfReport.TabIndex = 1
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 9)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 16)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Nature of report"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Black
        Me.Label25.Location = New System.Drawing.Point(361, 56)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(21, 15)
        Me.Label25.TabIndex = 13
        Me.Label25.Text = "To"
        '
        'mskRegMemClosedTo
        '
        Me.mskRegMemClosedTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskRegMemClosedTo.Location = New System.Drawing.Point(416, 56)
        Me.mskRegMemClosedTo.Mask = "##/##/####"
        Me.mskRegMemClosedTo.Name = "mskRegMemClosedTo"
        Me.mskRegMemClosedTo.Size = New System.Drawing.Size(74, 20)
        Me.mskRegMemClosedTo.TabIndex = 14
        '
        'mskRegMemClosedFrom
        '
        Me.mskRegMemClosedFrom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskRegMemClosedFrom.Location = New System.Drawing.Point(284, 56)
        Me.mskRegMemClosedFrom.Mask = "##/##/####"
        Me.mskRegMemClosedFrom.Name = "mskRegMemClosedFrom"
        Me.mskRegMemClosedFrom.Size = New System.Drawing.Size(77, 20)
        Me.mskRegMemClosedFrom.TabIndex = 12
        '
        'cboCashFlowStatement
        '
        Me.cboCashFlowStatement.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCashFlowStatement.FormattingEnabled = True
        Me.cboCashFlowStatement.Items.AddRange(New Object() {"Direct Method", "Indirect Method"})
        Me.cboCashFlowStatement.Location = New System.Drawing.Point(641, 223)
        Me.cboCashFlowStatement.Name = "cboCashFlowStatement"
        Me.cboCashFlowStatement.Size = New System.Drawing.Size(110, 21)
        Me.cboCashFlowStatement.TabIndex = 38
        '
        'cboLevelOfRounding
        '
        Me.cboLevelOfRounding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLevelOfRounding.FormattingEnabled = True
        Me.cboLevelOfRounding.Items.AddRange(New Object() {"Actual", "Thousands", "Lakhs", "Millions", "Crores", "Billions"})
        Me.cboLevelOfRounding.Location = New System.Drawing.Point(642, 149)
        Me.cboLevelOfRounding.Name = "cboLevelOfRounding"
        Me.cboLevelOfRounding.Size = New System.Drawing.Size(109, 21)
        Me.cboLevelOfRounding.TabIndex = 30
        '
        'txtCurrency
        '
        Me.txtCurrency.BackColor = System.Drawing.Color.White
        Me.txtCurrency.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtCurrency.Location = New System.Drawing.Point(284, 149)
        Me.txtCurrency.Name = "txtCurrency"
        Me.txtCurrency.Size = New System.Drawing.Size(84, 20)
        Me.txtCurrency.TabIndex = 28
        Me.txtCurrency.Text = "INR"
        '
        'mskEndDate
        '
        Me.mskEndDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskEndDate.Location = New System.Drawing.Point(642, 102)
        Me.mskEndDate.Mask = "##/##/####"
        Me.mskEndDate.Name = "mskEndDate"
        Me.mskEndDate.Size = New System.Drawing.Size(109, 20)
        Me.mskEndDate.TabIndex = 22
        '
        'mskStartDate
        '
        Me.mskStartDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.mskStartDate.Location = New System.Drawing.Point(284, 102)
        Me.mskStartDate.Mask = "##/##/####"
        Me.mskStartDate.Name = "mskStartDate"
        Me.mskStartDate.Size = New System.Drawing.Size(84, 20)
        Me.mskStartDate.TabIndex = 20
        '
        'txtPeriodCovered
        '
        Me.txtPeriodCovered.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPeriodCovered.Location = New System.Drawing.Point(642, 33)
        Me.txtPeriodCovered.Name = "txtPeriodCovered"
        Me.txtPeriodCovered.Size = New System.Drawing.Size(109, 20)
        Me.txtPeriodCovered.TabIndex = 10
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 56)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(253, 18)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Register of members remained closed From"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label20.ForeColor = System.Drawing.Color.Black
        Me.Label20.Location = New System.Drawing.Point(462, 222)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(173, 16)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "Type of cash flow statement"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(520, 149)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(116, 16)
        Me.Label18.TabIndex = 29
        Me.Label18.Text = "Level of Rounding"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 149)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(139, 16)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "Presentation Currency"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label15.ForeColor = System.Drawing.Color.Black
        Me.Label15.Location = New System.Drawing.Point(520, 102)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(105, 23)
        Me.Label15.TabIndex = 21
        Me.Label15.Text = "End Date (C.Y.)"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(6, 102)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(214, 20)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Start Date of Reporting Period C.Y."
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(520, 33)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 23)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Period Covered"
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!)
        Me.Label34.ForeColor = System.Drawing.Color.Black
        Me.Label34.Location = New System.Drawing.Point(520, 56)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(106, 20)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "Period Covered"
        '
        'grpSignatories
        '
        Me.grpSignatories.BackColor = System.Drawing.Color.Transparent
        Me.grpSignatories.Controls.Add(Me.chkDirector)
        Me.grpSignatories.Controls.Add(Me.chkCS)
        Me.grpSignatories.Controls.Add(Me.chkCFO)
        Me.grpSignatories.Controls.Add(Me.chkManager)
        Me.grpSignatories.Controls.Add(Me.Label3)
        Me.grpSignatories.Controls.Add(Me.mskDateOfSigningBalanceSheet)
        Me.grpSignatories.Location = New System.Drawing.Point(2, 27)
        Me.grpSignatories.Name = "grpSignatories"
        Me.grpSignatories.Size = New System.Drawing.Size(812, 290)
        Me.grpSignatories.TabIndex = 21
        Me.grpSignatories.TabStop = False
        Me.grpSignatories.Text = "Signatories of Financial Statement"
        Me.grpSignatories.Visible = False
        '
        'chkDirector
        '
        Me.chkDirector.AutoSize = True
        Me.chkDirector.Checked = True
        Me.chkDirector.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDirector.Location = New System.Drawing.Point(20, 30)
        Me.chkDirector.Name = "chkDirector"
        Me.chkDirector.Size = New System.Drawing.Size(70, 17)
        Me.chkDirector.TabIndex = 0
        Me.chkDirector.Text = "Director"
        Me.chkDirector.UseVisualStyleBackColor = True
        '
        'chkCS
        '
        Me.chkCS.AutoSize = True
        Me.chkCS.Location = New System.Drawing.Point(20, 55)
        Me.chkCS.Name = "chkCS"
        Me.chkCS.Size = New System.Drawing.Size(130, 17)
        Me.chkCS.TabIndex = 1
        Me.chkCS.Text = "Company Secretary"
        Me.chkCS.UseVisualStyleBackColor = True
        '
        'chkCFO
        '
        Me.chkCFO.AutoSize = True
        Me.chkCFO.Location = New System.Drawing.Point(20, 80)
        Me.chkCFO.Name = "chkCFO"
        Me.chkCFO.Size = New System.Drawing.Size(50, 17)
        Me.chkCFO.TabIndex = 2
        Me.chkCFO.Text = "CFO"
        Me.chkCFO.UseVisualStyleBackColor = True
        '
        'chkManager
        '
        Me.chkManager.AutoSize = True
        Me.chkManager.Location = New System.Drawing.Point(20, 105)
        Me.chkManager.Name = "chkManager"
        Me.chkManager.Size = New System.Drawing.Size(70, 17)
        Me.chkManager.TabIndex = 3
        Me.chkManager.Text = "Manager"
        Me.chkManager.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 140)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(180, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Date of Signing of Balance Sheet"
        '
        'mskDateOfSigningBalanceSheet
        '
        Me.mskDateOfSigningBalanceSheet.Location = New System.Drawing.Point(220, 137)
        Me.mskDateOfSigningBalanceSheet.Mask = "##/##/####"
        Me.mskDateOfSigningBalanceSheet.Name = "mskDateOfSigningBalanceSheet"
        Me.mskDateOfSigningBalanceSheet.Size = New System.Drawing.Size(80, 20)
        Me.mskDateOfSigningBalanceSheet.TabIndex = 5
        '
        'grpDirectorDetails
        '
        Me.grpDirectorDetails.BackColor = System.Drawing.Color.Transparent
        Me.grpDirectorDetails.Controls.Add(Me.sprDirectorDetails)
        Me.grpDirectorDetails.Location = New System.Drawing.Point(2, 27)
        Me.grpDirectorDetails.Name = "grpDirectorDetails"
        Me.grpDirectorDetails.Size = New System.Drawing.Size(812, 290)
        Me.grpDirectorDetails.TabIndex = 22
        Me.grpDirectorDetails.TabStop = False
        Me.grpDirectorDetails.Text = "Director Details"
        Me.grpDirectorDetails.Visible = False
        '
        'sprDirectorDetails
        '
        Me.sprDirectorDetails.Location = New System.Drawing.Point(6, 19)
        Me.sprDirectorDetails.Name = "sprDirectorDetails"
        Me.sprDirectorDetails.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprDirectorDetails_Sheet1})
        Me.sprDirectorDetails.Size = New System.Drawing.Size(800, 265)
        Me.sprDirectorDetails.TabIndex = 0
        '
        'sprDirectorDetails_Sheet1
        '
        Me.sprDirectorDetails_Sheet1.Reset()
        Me.sprDirectorDetails_Sheet1.SheetName = "Sheet1"
        Me.sprDirectorDetails_Sheet1.ColumnCount = 8
        Me.sprDirectorDetails_Sheet1.RowCount = 10
        Me.sprDirectorDetails_Sheet1.Columns.Get(0).Label = "DIN"
        Me.sprDirectorDetails_Sheet1.Columns.Get(0).Width = 80.0!
        Me.sprDirectorDetails_Sheet1.Columns.Get(1).Label = "First Name"
        Me.sprDirectorDetails_Sheet1.Columns.Get(1).Width = 100.0!
        Me.sprDirectorDetails_Sheet1.Columns.Get(2).Label = "Middle Name"
        Me.sprDirectorDetails_Sheet1.Columns.Get(2).Width = 100.0!
        Me.sprDirectorDetails_Sheet1.Columns.Get(3).Label = "Last Name"
        Me.sprDirectorDetails_Sheet1.Columns.Get(3).Width = 100.0!
        Me.sprDirectorDetails_Sheet1.Columns.Get(4).Label = "Full Name"
        Me.sprDirectorDetails_Sheet1.Columns.Get(4).Width = 150.0!
        Me.sprDirectorDetails_Sheet1.Columns.Get(5).Label = "Designation"
        Me.sprDirectorDetails_Sheet1.Columns.Get(5).Width = 100.0!
        Me.sprDirectorDetails_Sheet1.Columns.Get(6).Label = "Date of Birth"
        Me.sprDirectorDetails_Sheet1.Columns.Get(6).Width = 80.0!
        Me.sprDirectorDetails_Sheet1.Columns.Get(7).Label = "Qualification"
        Me.sprDirectorDetails_Sheet1.Columns.Get(7).Width = 100.0!
        '
        'grpPrincipalProduct
        '
        Me.grpPrincipalProduct.BackColor = System.Drawing.Color.Transparent
        Me.grpPrincipalProduct.Controls.Add(Me.sprPrincipalProduct)
        Me.grpPrincipalProduct.Location = New System.Drawing.Point(2, 27)
        Me.grpPrincipalProduct.Name = "grpPrincipalProduct"
        Me.grpPrincipalProduct.Size = New System.Drawing.Size(812, 290)
        Me.grpPrincipalProduct.TabIndex = 23
        Me.grpPrincipalProduct.TabStop = False
        Me.grpPrincipalProduct.Text = "Principal Product && Services"
        Me.grpPrincipalProduct.Visible = False
        '
        'sprPrincipalProduct
        '
        Me.sprPrincipalProduct.Location = New System.Drawing.Point(6, 19)
        Me.sprPrincipalProduct.Name = "sprPrincipalProduct"
        Me.sprPrincipalProduct.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprPrincipalProduct_Sheet1})
        Me.sprPrincipalProduct.Size = New System.Drawing.Size(800, 265)
        Me.sprPrincipalProduct.TabIndex = 0
        '
        'sprPrincipalProduct_Sheet1
        '
        Me.sprPrincipalProduct_Sheet1.Reset()
        Me.sprPrincipalProduct_Sheet1.SheetName = "Sheet1"
        Me.sprPrincipalProduct_Sheet1.ColumnCount = 5
        Me.sprPrincipalProduct_Sheet1.RowCount = 10
        Me.sprPrincipalProduct_Sheet1.Columns.Get(0).Label = "ITC Code"
        Me.sprPrincipalProduct_Sheet1.Columns.Get(0).Width = 100.0!
        Me.sprPrincipalProduct_Sheet1.Columns.Get(1).Label = "Description of Product or Services"
        Me.sprPrincipalProduct_Sheet1.Columns.Get(1).Width = 300.0!
        Me.sprPrincipalProduct_Sheet1.Columns.Get(2).Label = "Unit of Measurement"
        Me.sprPrincipalProduct_Sheet1.Columns.Get(2).Width = 130.0!
        Me.sprPrincipalProduct_Sheet1.Columns.Get(3).Label = "Turnover"
        Me.sprPrincipalProduct_Sheet1.Columns.Get(3).Width = 130.0!
        Me.sprPrincipalProduct_Sheet1.Columns.Get(4).Label = "Quantity"
        Me.sprPrincipalProduct_Sheet1.Columns.Get(4).Width = 100.0!
        '
        'lblUserID
        '
        Me.lblUserID.AutoSize = True
        Me.lblUserID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserID.ForeColor = System.Drawing.Color.Maroon
        Me.lblUserID.Location = New System.Drawing.Point(15, 600)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(50, 13)
        Me.lblUserID.TabIndex = 3
        Me.lblUserID.Text = "User ID:"
        '
        'Button1
        '
        Me.Button1.BackgroundImage = CType(resources.GetObject("Button1.BackgroundImage"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(1190, 600)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(23, 21)
        Me.Button1.TabIndex = 4
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.lblUserID)
        Me.pnlMain.Controls.Add(Me.Button1)
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1218, 625)
        Me.pnlMain.TabIndex = 0
        '
        'frmCompanyIndex
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1218, 625)
        Me.pnlMain.Controls.Add(Me.Panel3)
        Me.pnlMain.Controls.Add(Me.Panel2)
        Me.pnlMain.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlMain)
        Me.Name = "frmCompanyIndex"
        Me.Text = "Company Index"
        Me.grpSignatories.ResumeLayout(False)
        Me.grpSignatories.PerformLayout()
        CType(Me.sprDirectorDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprDirectorDetails_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDirectorDetails.ResumeLayout(False)
        CType(Me.sprPrincipalProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.sprPrincipalProduct_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPrincipalProduct.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.grpCompanyIndex.ResumeLayout(False)
        Me.grpCompanyIndex.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.grpCompanyInfo.ResumeLayout(False)
        Me.grpCompanyInfo.PerformLayout()
        Me.grpFinancialStatment.ResumeLayout(False)
        Me.grpFinancialStatment.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents grpCompanyIndex As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents lstCompanyList As System.Windows.Forms.ListView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents toolStripSheduleApplicability As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripCreateInstanceDocument As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripDeleteCompany As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripAbout As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripAutobackup As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripOnlineUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolimportCompanyfromBackup As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripExcelTemplate As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtSearchText As System.Windows.Forms.TextBox
    Friend WithEvents cboFinancialYear As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSearchBy As System.Windows.Forms.ComboBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents grpCompanyInfo As System.Windows.Forms.GroupBox
    Friend WithEvents txtCategorySubCategory As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents mskRegistrationDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents lblDataImporting As System.Windows.Forms.Label
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtEFileID As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cboCompanyType As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents mskDateOfIncorporation As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTypeOfIndustry As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPIN As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnAddSave As System.Windows.Forms.Button
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPAN As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtCorporateID As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnAutoFill As System.Windows.Forms.Button
    Friend WithEvents rdoSignatoryDtls As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPrincipalDtls As System.Windows.Forms.RadioButton
    Friend WithEvents rdoDirectorDtls As System.Windows.Forms.RadioButton
    Friend WithEvents rdoFinStatment As System.Windows.Forms.RadioButton
    Friend WithEvents grpFinancialStatment As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cboPublishedSustainabilityReport As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtNoOfEmployee As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents btnMaintainBooksDetails As System.Windows.Forms.Button
    Friend WithEvents cboMaintainBookOnline As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents txtAddressOfRegistrar As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents txtNameOfRegistrar As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDisclosureWebLink As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents txtPeriodCoveredPY As System.Windows.Forms.TextBox
    Friend WithEvents mskDateOfBoardMeeting As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskEndDatePY As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents mskStartDatePY As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboNatureOfReport As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents mskRegMemClosedTo As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskRegMemClosedFrom As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboCashFlowStatement As System.Windows.Forms.ComboBox
    Friend WithEvents cboLevelOfRounding As System.Windows.Forms.ComboBox
    Friend WithEvents txtCurrency As System.Windows.Forms.TextBox
    Friend WithEvents mskEndDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mskStartDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtPeriodCovered As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents grpSignatories As System.Windows.Forms.GroupBox
    Friend WithEvents chkDirector As System.Windows.Forms.CheckBox
    Friend WithEvents chkCS As System.Windows.Forms.CheckBox
    Friend WithEvents chkCFO As System.Windows.Forms.CheckBox
    Friend WithEvents chkManager As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents mskDateOfSigningBalanceSheet As System.Windows.Forms.MaskedTextBox
    Friend WithEvents grpDirectorDetails As System.Windows.Forms.GroupBox
    Friend WithEvents sprDirectorDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDirectorDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpPrincipalProduct As System.Windows.Forms.GroupBox
    Friend WithEvents sprPrincipalProduct As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprPrincipalProduct_Sheet1 As FarPoint.Win.Spread.SheetView

End Class
