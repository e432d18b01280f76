<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSheetPrintSettings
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlOrientation = New System.Windows.Forms.Panel()
        Me.lblPaperSize = New System.Windows.Forms.Label()
        Me.cboPaperSize = New System.Windows.Forms.ComboBox()
        Me.lblPaperWidth = New System.Windows.Forms.Label()
        Me.txtPaperWidth = New System.Windows.Forms.TextBox()
        Me.lblPaperHeight = New System.Windows.Forms.Label()
        Me.txtPaperHeight = New System.Windows.Forms.TextBox()
        Me.lblLeftMargin = New System.Windows.Forms.Label()
        Me.txtLeftMargin = New System.Windows.Forms.TextBox()
        Me.lblTopMargin = New System.Windows.Forms.Label()
        Me.txtTopMargin = New System.Windows.Forms.TextBox()
        Me.optPotrate = New System.Windows.Forms.RadioButton()
        Me.optLandScape = New System.Windows.Forms.RadioButton()
        Me.optAllPages = New System.Windows.Forms.RadioButton()
        Me.optPageRange = New System.Windows.Forms.RadioButton()
        Me.txtPageFrom = New System.Windows.Forms.TextBox()
        Me.lblPageTo = New System.Windows.Forms.Label()
        Me.txtPageTo = New System.Windows.Forms.TextBox()
        Me.chkUseAutoSetting = New System.Windows.Forms.CheckBox()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.pnlOrientation.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblPaperSize
        '
        Me.lblPaperSize.AutoSize = True
        Me.lblPaperSize.Location = New System.Drawing.Point(12, 15)
        Me.lblPaperSize.Name = "lblPaperSize"
        Me.lblPaperSize.Size = New System.Drawing.Size(70, 13)
        Me.lblPaperSize.TabIndex = 0
        Me.lblPaperSize.Text = "Paper Size"
        '
        'cboPaperSize
        '
        Me.cboPaperSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboPaperSize.Location = New System.Drawing.Point(110, 12)
        Me.cboPaperSize.Name = "cboPaperSize"
        Me.cboPaperSize.Size = New System.Drawing.Size(150, 21)
        Me.cboPaperSize.TabIndex = 1
        '
        'lblPaperWidth
        '
        Me.lblPaperWidth.AutoSize = True
        Me.lblPaperWidth.Location = New System.Drawing.Point(12, 42)
        Me.lblPaperWidth.Name = "lblPaperWidth"
        Me.lblPaperWidth.Size = New System.Drawing.Size(90, 13)
        Me.lblPaperWidth.TabIndex = 2
        Me.lblPaperWidth.Text = "Width (1/100 in)"
        '
        'txtPaperWidth
        '
        Me.txtPaperWidth.Location = New System.Drawing.Point(110, 39)
        Me.txtPaperWidth.Name = "txtPaperWidth"
        Me.txtPaperWidth.Size = New System.Drawing.Size(60, 20)
        Me.txtPaperWidth.TabIndex = 3
        '
        'lblPaperHeight
        '
        Me.lblPaperHeight.AutoSize = True
        Me.lblPaperHeight.Location = New System.Drawing.Point(180, 42)
        Me.lblPaperHeight.Name = "lblPaperHeight"
        Me.lblPaperHeight.Size = New System.Drawing.Size(40, 13)
        Me.lblPaperHeight.TabIndex = 4
        Me.lblPaperHeight.Text = "Height"
        '
        'txtPaperHeight
        '
        Me.txtPaperHeight.Location = New System.Drawing.Point(226, 39)
        Me.txtPaperHeight.Name = "txtPaperHeight"
        Me.txtPaperHeight.Size = New System.Drawing.Size(60, 20)
        Me.txtPaperHeight.TabIndex = 5
        '
        'lblLeftMargin
        '
        Me.lblLeftMargin.AutoSize = True
        Me.lblLeftMargin.Location = New System.Drawing.Point(12, 69)
        Me.lblLeftMargin.Name = "lblLeftMargin"
        Me.lblLeftMargin.Size = New System.Drawing.Size(90, 13)
        Me.lblLeftMargin.TabIndex = 6
        Me.lblLeftMargin.Text = "Left Margin (mm)"
        '
        'txtLeftMargin
        '
        Me.txtLeftMargin.Location = New System.Drawing.Point(110, 66)
        Me.txtLeftMargin.Name = "txtLeftMargin"
        Me.txtLeftMargin.Size = New System.Drawing.Size(60, 20)
        Me.txtLeftMargin.TabIndex = 7
        '
        'lblTopMargin
        '
        Me.lblTopMargin.AutoSize = True
        Me.lblTopMargin.Location = New System.Drawing.Point(180, 69)
        Me.lblTopMargin.Name = "lblTopMargin"
        Me.lblTopMargin.Size = New System.Drawing.Size(40, 13)
        Me.lblTopMargin.TabIndex = 8
        Me.lblTopMargin.Text = "Top"
        '
        'txtTopMargin
        '
        Me.txtTopMargin.Location = New System.Drawing.Point(226, 66)
        Me.txtTopMargin.Name = "txtTopMargin"
        Me.txtTopMargin.Size = New System.Drawing.Size(60, 20)
        Me.txtTopMargin.TabIndex = 9
        '
        'optPotrate
        '
        Me.optPotrate.AutoSize = True
        Me.optPotrate.Checked = True
        Me.optPotrate.Location = New System.Drawing.Point(12, 0)
        Me.optPotrate.Name = "optPotrate"
        Me.optPotrate.Size = New System.Drawing.Size(80, 17)
        Me.optPotrate.TabIndex = 10
        Me.optPotrate.Text = "Portrait"
        '
        'optLandScape
        '
        Me.optLandScape.AutoSize = True
        Me.optLandScape.Location = New System.Drawing.Point(110, 0)
        Me.optLandScape.Name = "optLandScape"
        Me.optLandScape.Size = New System.Drawing.Size(90, 17)
        Me.optLandScape.TabIndex = 11
        Me.optLandScape.Text = "Landscape"
        '
        'optAllPages
        '
        Me.optAllPages.AutoSize = True
        Me.optAllPages.Checked = True
        Me.optAllPages.Location = New System.Drawing.Point(12, 123)
        Me.optAllPages.Name = "optAllPages"
        Me.optAllPages.Size = New System.Drawing.Size(80, 17)
        Me.optAllPages.TabIndex = 12
        Me.optAllPages.Text = "All Pages"
        '
        'optPageRange
        '
        Me.optPageRange.AutoSize = True
        Me.optPageRange.Location = New System.Drawing.Point(110, 123)
        Me.optPageRange.Name = "optPageRange"
        Me.optPageRange.Size = New System.Drawing.Size(60, 17)
        Me.optPageRange.TabIndex = 13
        Me.optPageRange.Text = "Pages"
        '
        'txtPageFrom
        '
        Me.txtPageFrom.Location = New System.Drawing.Point(176, 121)
        Me.txtPageFrom.Name = "txtPageFrom"
        Me.txtPageFrom.Size = New System.Drawing.Size(40, 20)
        Me.txtPageFrom.TabIndex = 14
        '
        'lblPageTo
        '
        Me.lblPageTo.AutoSize = True
        Me.lblPageTo.Location = New System.Drawing.Point(220, 124)
        Me.lblPageTo.Name = "lblPageTo"
        Me.lblPageTo.Size = New System.Drawing.Size(20, 13)
        Me.lblPageTo.TabIndex = 15
        Me.lblPageTo.Text = "To"
        '
        'txtPageTo
        '
        Me.txtPageTo.Location = New System.Drawing.Point(246, 121)
        Me.txtPageTo.Name = "txtPageTo"
        Me.txtPageTo.Size = New System.Drawing.Size(40, 20)
        Me.txtPageTo.TabIndex = 16
        '
        'chkUseAutoSetting
        '
        Me.chkUseAutoSetting.AutoSize = True
        Me.chkUseAutoSetting.Location = New System.Drawing.Point(12, 150)
        Me.chkUseAutoSetting.Name = "chkUseAutoSetting"
        Me.chkUseAutoSetting.Size = New System.Drawing.Size(140, 17)
        Me.chkUseAutoSetting.TabIndex = 17
        Me.chkUseAutoSetting.Text = "Use Auto Setting"
        '
        'btnOk
        '
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(130, 178)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 18
        Me.btnOk.Text = "Print"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(211, 178)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlOrientation
        '
        Me.pnlOrientation.Controls.Add(Me.optLandScape)
        Me.pnlOrientation.Controls.Add(Me.optPotrate)
        Me.pnlOrientation.Location = New System.Drawing.Point(0, 96)
        Me.pnlOrientation.Name = "pnlOrientation"
        Me.pnlOrientation.Size = New System.Drawing.Size(300, 20)
        Me.pnlOrientation.TabIndex = 10
        '
        'frmSheetPrintSettings
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(300, 214)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkUseAutoSetting)
        Me.Controls.Add(Me.txtPageTo)
        Me.Controls.Add(Me.lblPageTo)
        Me.Controls.Add(Me.txtPageFrom)
        Me.Controls.Add(Me.optPageRange)
        Me.Controls.Add(Me.optAllPages)
        Me.Controls.Add(Me.txtTopMargin)
        Me.Controls.Add(Me.lblTopMargin)
        Me.Controls.Add(Me.txtLeftMargin)
        Me.Controls.Add(Me.lblLeftMargin)
        Me.Controls.Add(Me.txtPaperHeight)
        Me.Controls.Add(Me.lblPaperHeight)
        Me.Controls.Add(Me.txtPaperWidth)
        Me.Controls.Add(Me.lblPaperWidth)
        Me.Controls.Add(Me.cboPaperSize)
        Me.Controls.Add(Me.lblPaperSize)
        Me.Controls.Add(Me.pnlOrientation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSheetPrintSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Print Settings"
        Me.pnlOrientation.ResumeLayout(False)
        Me.pnlOrientation.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlOrientation As System.Windows.Forms.Panel
    Friend WithEvents lblPaperSize As System.Windows.Forms.Label
    Friend WithEvents cboPaperSize As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaperWidth As System.Windows.Forms.Label
    Friend WithEvents txtPaperWidth As System.Windows.Forms.TextBox
    Friend WithEvents lblPaperHeight As System.Windows.Forms.Label
    Friend WithEvents txtPaperHeight As System.Windows.Forms.TextBox
    Friend WithEvents lblLeftMargin As System.Windows.Forms.Label
    Friend WithEvents txtLeftMargin As System.Windows.Forms.TextBox
    Friend WithEvents lblTopMargin As System.Windows.Forms.Label
    Friend WithEvents txtTopMargin As System.Windows.Forms.TextBox
    Friend WithEvents optPotrate As System.Windows.Forms.RadioButton
    Friend WithEvents optLandScape As System.Windows.Forms.RadioButton
    Friend WithEvents optAllPages As System.Windows.Forms.RadioButton
    Friend WithEvents optPageRange As System.Windows.Forms.RadioButton
    Friend WithEvents txtPageFrom As System.Windows.Forms.TextBox
    Friend WithEvents lblPageTo As System.Windows.Forms.Label
    Friend WithEvents txtPageTo As System.Windows.Forms.TextBox
    Friend WithEvents chkUseAutoSetting As System.Windows.Forms.CheckBox
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
