<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGenerateInstanceDocumentCost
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.rDisclosure = New System.Windows.Forms.RichTextBox
        Me.chkFirstYearOfFiling = New System.Windows.Forms.CheckBox
        Me.chkIncludeBorder = New System.Windows.Forms.CheckBox
        Me.chkWriteDisclosureWithoutMSWord = New System.Windows.Forms.CheckBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnGenerateCostAudit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(3, 2)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(601, 55)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Note : Before Preparing the XBRL Instance Document for Cost Audit Report, confirm" & _
            " that all of the Schedules applicable to you have been properly filled up"
        '
        'rDisclosure
        '
        Me.rDisclosure.Location = New System.Drawing.Point(260, 2)
        Me.rDisclosure.Margin = New System.Windows.Forms.Padding(4)
        Me.rDisclosure.Name = "rDisclosure"
        Me.rDisclosure.Size = New System.Drawing.Size(188, 43)
        Me.rDisclosure.TabIndex = 5
        Me.rDisclosure.Text = ""
        Me.rDisclosure.Visible = False
        '
        'chkFirstYearOfFiling
        '
        Me.chkFirstYearOfFiling.AutoSize = True
        Me.chkFirstYearOfFiling.BackColor = System.Drawing.Color.Transparent
        Me.chkFirstYearOfFiling.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkFirstYearOfFiling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFirstYearOfFiling.Location = New System.Drawing.Point(9, 190)
        Me.chkFirstYearOfFiling.Margin = New System.Windows.Forms.Padding(4)
        Me.chkFirstYearOfFiling.Name = "chkFirstYearOfFiling"
        Me.chkFirstYearOfFiling.Size = New System.Drawing.Size(509, 21)
        Me.chkFirstYearOfFiling.TabIndex = 8
        Me.chkFirstYearOfFiling.Text = "First Financial Year of the company.  (P.Y. Amount Not Applicable)"
        Me.chkFirstYearOfFiling.UseVisualStyleBackColor = False
        '
        'chkIncludeBorder
        '
        Me.chkIncludeBorder.AutoSize = True
        Me.chkIncludeBorder.BackColor = System.Drawing.Color.Transparent
        Me.chkIncludeBorder.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkIncludeBorder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIncludeBorder.Location = New System.Drawing.Point(10, 235)
        Me.chkIncludeBorder.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIncludeBorder.Name = "chkIncludeBorder"
        Me.chkIncludeBorder.Size = New System.Drawing.Size(369, 21)
        Me.chkIncludeBorder.TabIndex = 9
        Me.chkIncludeBorder.Text = "Include Table Border in Disclosure (Text Block)"
        Me.chkIncludeBorder.UseVisualStyleBackColor = False
        '
        'chkWriteDisclosureWithoutMSWord
        '
        Me.chkWriteDisclosureWithoutMSWord.AutoSize = True
        Me.chkWriteDisclosureWithoutMSWord.BackColor = System.Drawing.Color.Transparent
        Me.chkWriteDisclosureWithoutMSWord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkWriteDisclosureWithoutMSWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWriteDisclosureWithoutMSWord.Location = New System.Drawing.Point(9, 212)
        Me.chkWriteDisclosureWithoutMSWord.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWriteDisclosureWithoutMSWord.Name = "chkWriteDisclosureWithoutMSWord"
        Me.chkWriteDisclosureWithoutMSWord.Size = New System.Drawing.Size(330, 21)
        Me.chkWriteDisclosureWithoutMSWord.TabIndex = 15
        Me.chkWriteDisclosureWithoutMSWord.Text = "Write Disclosure (HTML) without MS Word"
        Me.chkWriteDisclosureWithoutMSWord.UseVisualStyleBackColor = False
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStatus.Location = New System.Drawing.Point(3, 58)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(579, 47)
        Me.lblStatus.TabIndex = 11
        Me.lblStatus.Text = "lblStatus"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnGenerateCostAudit
        '
        Me.btnGenerateCostAudit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateCostAudit.Location = New System.Drawing.Point(40, 130)
        Me.btnGenerateCostAudit.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerateCostAudit.Name = "btnGenerateCostAudit"
        Me.btnGenerateCostAudit.Size = New System.Drawing.Size(483, 36)
        Me.btnGenerateCostAudit.TabIndex = 12
        Me.btnGenerateCostAudit.Text = "Generate Instance Document for Cost Audit Report"
        Me.btnGenerateCostAudit.UseVisualStyleBackColor = True
        '
        'frmGenerateInstanceDocumentCost
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(584, 280)
        Me.Controls.Add(Me.chkWriteDisclosureWithoutMSWord)
        Me.Controls.Add(Me.btnGenerateCostAudit)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.chkIncludeBorder)
        Me.Controls.Add(Me.chkFirstYearOfFiling)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rDisclosure)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmGenerateInstanceDocumentCost"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Generate XBRL Instance Document - Cost Audit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rDisclosure As System.Windows.Forms.RichTextBox
    Friend WithEvents chkIncludeBorder As System.Windows.Forms.CheckBox
    Friend WithEvents chkWriteDisclosureWithoutMSWord As System.Windows.Forms.CheckBox
    Friend WithEvents btnGenerateCostAudit As System.Windows.Forms.Button
End Class
