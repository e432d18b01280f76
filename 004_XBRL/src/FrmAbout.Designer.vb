<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents labDescription As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents butOk As System.Windows.Forms.Button
    Friend WithEvents butBrowseProgramPath As System.Windows.Forms.Button
    Friend WithEvents butBrowseDBPath As System.Windows.Forms.Button
    Friend WithEvents labDBPath As System.Windows.Forms.Label
    Friend WithEvents lblDataBaseVersion As System.Windows.Forms.Label
    Friend WithEvents labAppPath As System.Windows.Forms.Label
    Friend WithEvents lblProgramVersion As System.Windows.Forms.Label
    Friend WithEvents lblWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLicComputerName As System.Windows.Forms.Label
    Friend WithEvents lblLocation As System.Windows.Forms.Label
    Friend WithEvents lblSiteKey As System.Windows.Forms.Label
    Friend WithEvents lblUserID As System.Windows.Forms.Label
    Friend WithEvents lblSiteKeyName As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtTPCRN As System.Windows.Forms.TextBox
    Friend WithEvents btnActivationWindow As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblLicenseFY As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.labTitle = New System.Windows.Forms.Label()
        Me.labDescription = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblLicenseFY = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.butBrowseProgramPath = New System.Windows.Forms.Button()
        Me.butBrowseDBPath = New System.Windows.Forms.Button()
        Me.lblLicComputerName = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lblSiteKey = New System.Windows.Forms.Label()
        Me.lblSiteKeyName = New System.Windows.Forms.Label()
        Me.lblUserID = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.labDBPath = New System.Windows.Forms.Label()
        Me.lblDataBaseVersion = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.labAppPath = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblProgramVersion = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTPCRN = New System.Windows.Forms.TextBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.butOk = New System.Windows.Forms.Button()
        Me.lblWebsite = New System.Windows.Forms.LinkLabel()
        Me.btnActivationWindow = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labTitle
        '
        Me.labTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labTitle.ForeColor = System.Drawing.Color.Navy
        Me.labTitle.Location = New System.Drawing.Point(98, -2)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(515, 23)
        Me.labTitle.TabIndex = 1
        Me.labTitle.Text = "GalreRen XBRL FY 2025-2026"
        '
        'labDescription
        '
        Me.labDescription.BackColor = System.Drawing.Color.Transparent
        Me.labDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.labDescription.Location = New System.Drawing.Point(202, 24)
        Me.labDescription.Name = "labDescription"
        Me.labDescription.Size = New System.Drawing.Size(651, 112)
        Me.labDescription.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(202, 353)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(422, 46)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Disclaimer: The developer or distruibutor of this software assumes no responsibility or liability for any errors or inaccuracies and losses or damages caused due to that."
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.lblLicenseFY)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.butBrowseProgramPath)
        Me.GroupBox1.Controls.Add(Me.butBrowseDBPath)
        Me.GroupBox1.Controls.Add(Me.lblLicComputerName)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.lblLocation)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lblSiteKey)
        Me.GroupBox1.Controls.Add(Me.lblSiteKeyName)
        Me.GroupBox1.Controls.Add(Me.lblUserID)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.labDBPath)
        Me.GroupBox1.Controls.Add(Me.lblDataBaseVersion)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.labAppPath)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblProgramVersion)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTPCRN)
        Me.GroupBox1.Location = New System.Drawing.Point(202, 140)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(633, 210)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        '
        'lblLicenseFY
        '
        Me.lblLicenseFY.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicenseFY.Location = New System.Drawing.Point(120, 104)
        Me.lblLicenseFY.Name = "lblLicenseFY"
        Me.lblLicenseFY.Size = New System.Drawing.Size(312, 19)
        Me.lblLicenseFY.TabIndex = 21
        Me.lblLicenseFY.Text = "2025-2026"
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label2.Location = New System.Drawing.Point(8, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 19)
        Me.Label2.TabIndex = 20
        Me.Label2.Text = "License For F.Y."
        '
        'butBrowseProgramPath
        '
        Me.butBrowseProgramPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBrowseProgramPath.Image = CType(resources.GetObject("butBrowseProgramPath.Image"), System.Drawing.Image)
        Me.butBrowseProgramPath.Location = New System.Drawing.Point(436, 32)
        Me.butBrowseProgramPath.Name = "butBrowseProgramPath"
        Me.butBrowseProgramPath.Size = New System.Drawing.Size(88, 22)
        Me.butBrowseProgramPath.TabIndex = 19
        Me.butBrowseProgramPath.Text = "&Browse"
        '
        'butBrowseDBPath
        '
        Me.butBrowseDBPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.butBrowseDBPath.Image = CType(resources.GetObject("butBrowseDBPath.Image"), System.Drawing.Image)
        Me.butBrowseDBPath.Location = New System.Drawing.Point(433, 77)
        Me.butBrowseDBPath.Name = "butBrowseDBPath"
        Me.butBrowseDBPath.Size = New System.Drawing.Size(89, 22)
        Me.butBrowseDBPath.TabIndex = 18
        Me.butBrowseDBPath.Text = "Brows&e"
        Me.butBrowseDBPath.Visible = False
        '
        'lblLicComputerName
        '
        Me.lblLicComputerName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLicComputerName.Location = New System.Drawing.Point(259, 185)
        Me.lblLicComputerName.Name = "lblLicComputerName"
        Me.lblLicComputerName.Size = New System.Drawing.Size(255, 19)
        Me.lblLicComputerName.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label17.Location = New System.Drawing.Point(8, 185)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(164, 19)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "License Computer:"
        '
        'lblLocation
        '
        Me.lblLocation.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLocation.Location = New System.Drawing.Point(259, 166)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(255, 20)
        Me.lblLocation.TabIndex = 15
        Me.lblLocation.Text = "Location"
        '
        'Label15
        '
        Me.Label15.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label15.Location = New System.Drawing.Point(8, 166)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(164, 20)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "Location"
        '
        'lblSiteKey
        '
        Me.lblSiteKey.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSiteKey.Location = New System.Drawing.Point(259, 148)
        Me.lblSiteKey.Name = "lblSiteKey"
        Me.lblSiteKey.Size = New System.Drawing.Size(366, 19)
        Me.lblSiteKey.TabIndex = 13
        Me.lblSiteKey.Text = "Site Key"
        '
        'lblSiteKeyName
        '
        Me.lblSiteKeyName.ForeColor = System.Drawing.Color.MediumBlue
        Me.lblSiteKeyName.Location = New System.Drawing.Point(8, 148)
        Me.lblSiteKeyName.Name = "lblSiteKeyName"
        Me.lblSiteKeyName.Size = New System.Drawing.Size(272, 19)
        Me.lblSiteKeyName.TabIndex = 12
        Me.lblSiteKeyName.Text = "Site Key:"
        '
        'lblUserID
        '
        Me.lblUserID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUserID.Location = New System.Drawing.Point(259, 129)
        Me.lblUserID.Name = "lblUserID"
        Me.lblUserID.Size = New System.Drawing.Size(370, 20)
        Me.lblUserID.TabIndex = 10
        '
        'Label11
        '
        Me.Label11.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label11.Location = New System.Drawing.Point(8, 129)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(261, 20)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Registered User ID:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Location = New System.Drawing.Point(1, 120)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(633, 10)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'labDBPath
        '
        Me.labDBPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDBPath.Location = New System.Drawing.Point(120, 81)
        Me.labDBPath.Name = "labDBPath"
        Me.labDBPath.Size = New System.Drawing.Size(312, 19)
        Me.labDBPath.TabIndex = 7
        Me.labDBPath.Text = "C:\GalreRen\Data"
        Me.labDBPath.Visible = False
        '
        'lblDataBaseVersion
        '
        Me.lblDataBaseVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDataBaseVersion.Location = New System.Drawing.Point(120, 58)
        Me.lblDataBaseVersion.Name = "lblDataBaseVersion"
        Me.lblDataBaseVersion.Size = New System.Drawing.Size(313, 19)
        Me.lblDataBaseVersion.TabIndex = 6
        Me.lblDataBaseVersion.Text = "Database Version"
        Me.lblDataBaseVersion.Visible = False
        '
        'Label8
        '
        Me.Label8.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label8.Location = New System.Drawing.Point(8, 81)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(119, 19)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Database Folder:"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label7.Location = New System.Drawing.Point(8, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(119, 19)
        Me.Label7.TabIndex = 4
        Me.Label7.Text = "Database Version:"
        Me.Label7.Visible = False
        '
        'labAppPath
        '
        Me.labAppPath.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAppPath.Location = New System.Drawing.Point(120, 35)
        Me.labAppPath.Name = "labAppPath"
        Me.labAppPath.Size = New System.Drawing.Size(304, 18)
        Me.labAppPath.TabIndex = 3
        Me.labAppPath.Text = "C:\GalreRen\GalreRen XBRL"
        '
        'Label5
        '
        Me.Label5.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label5.Location = New System.Drawing.Point(8, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(119, 19)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Program Folder:"
        '
        'lblProgramVersion
        '
        Me.lblProgramVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgramVersion.Location = New System.Drawing.Point(120, 12)
        Me.lblProgramVersion.Name = "lblProgramVersion"
        Me.lblProgramVersion.Size = New System.Drawing.Size(355, 18)
        Me.lblProgramVersion.TabIndex = 1
        Me.lblProgramVersion.Text = "Program Version"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.MediumBlue
        Me.Label3.Location = New System.Drawing.Point(8, 12)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 19)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Program Version:"
        '
        'txtTPCRN
        '
        Me.txtTPCRN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTPCRN.Location = New System.Drawing.Point(263, 127)
        Me.txtTPCRN.Name = "txtTPCRN"
        Me.txtTPCRN.Size = New System.Drawing.Size(129, 24)
        Me.txtTPCRN.TabIndex = 22
        Me.txtTPCRN.Visible = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 24)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(200, 393)
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'butOk
        '
        Me.butOk.Location = New System.Drawing.Point(635, 352)
        Me.butOk.Name = "butOk"
        Me.butOk.Size = New System.Drawing.Size(93, 23)
        Me.butOk.TabIndex = 15
        Me.butOk.Text = "&Ok"
        '
        'lblWebsite
        '
        Me.lblWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.Location = New System.Drawing.Point(403, 115)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(148, 19)
        Me.lblWebsite.TabIndex = 16
        Me.lblWebsite.TabStop = True
        Me.lblWebsite.Text = "www.northwind-soft.example"
        '
        'btnActivationWindow
        '
        Me.btnActivationWindow.BackColor = System.Drawing.SystemColors.Control
        Me.btnActivationWindow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnActivationWindow.Location = New System.Drawing.Point(202, 386)
        Me.btnActivationWindow.Name = "btnActivationWindow"
        Me.btnActivationWindow.Size = New System.Drawing.Size(320, 31)
        Me.btnActivationWindow.TabIndex = 20
        Me.btnActivationWindow.Text = "Open Activation / Surrender Window"
        Me.btnActivationWindow.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(528, 386)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(167, 31)
        Me.Button1.TabIndex = 21
        Me.Button1.Text = "Delete License"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'frmAbout
        '
        Me.AcceptButton = Me.butOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 15)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.BackGround12
        Me.ClientSize = New System.Drawing.Size(847, 424)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnActivationWindow)
        Me.Controls.Add(Me.lblWebsite)
        Me.Controls.Add(Me.butOk)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.labDescription)
        Me.Controls.Add(Me.labTitle)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About GalreRen XBRL F.Y. 2025-2026"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
