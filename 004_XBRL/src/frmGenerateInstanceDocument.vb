Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports System.Text
Imports System.IO
Imports System.String
Imports System.Exception
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml.Serialization
Imports System.Xml.XPath
Imports System.Xml.Schema
Imports System.Configuration

Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.ChartSpread
Imports FarPoint.Win.Spread.ChartSpread.Designer
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the window for producing an XBRL instance document. InitializeComponent creates each
    ''' control, sets its position, font and text, and attaches the context menu to the grid. It
    ''' adds the controls to the form while layout is suspended, then resumes layout once at the
    ''' end. The rich text box, grid, message label and deleted-element button all start hidden, so
    ''' something must set Visible before they appear. The DataSet and DataTable fields are created
    ''' with the form, but the adapters are not.
    ''' </summary>
    Public dsElementTaging As New DataSet
    ''' <summary>
    ''' This adapter starts as Nothing; only the DataSet and DataTable are created with the form.
    ''' </summary>
    Public daElementTaging As SqlDataAdapter
    ''' <summary>
    ''' This table is created on its own, and nothing here adds it to dsElementTaging's Tables
    ''' collection.
    ''' </summary>
    Public dtElementTaging As New DataTable

    Public dsContextReference As New DataSet
    ''' <summary>
    ''' Like daElementTaging, this stays Nothing until assigned, so calling Fill or Update before
    ''' then raises NullReferenceException.
    ''' </summary>
    Public daContextReference As SqlDataAdapter
    Public dtContextReference As New DataTable

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, because each one stays
    ''' Nothing until then.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally ensures the base form still releases its window handle even if disposing the
        ' component container throws.
        Try
            ' This guards the case where the component container was never created.
            If disposing AndAlso components IsNot Nothing Then
                ' ContextMenuStrip1 is the only component built with this container, so this call
                ' is what releases it.
                components.Dispose()
            End If
        Finally
            ' Base form disposal also disposes every control in Controls, including the grid,
            ' labels and buttons.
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
        Me.components = New System.ComponentModel.Container
        Dim TipAppearance1 As FarPoint.Win.Spread.TipAppearance = New FarPoint.Win.Spread.TipAppearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGenerateInstanceDocument))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnMCAFileValidationUtility = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.rDisclosure = New System.Windows.Forms.RichTextBox
        Me.sprUserInfo = New FarPoint.Win.Spread.FpSpread
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DeleteLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.sprUserInfo_Sheet1 = New FarPoint.Win.Spread.SheetView
        Me.chkFirstYearOfFiling = New System.Windows.Forms.CheckBox
        Me.chkIncludeBorder = New System.Windows.Forms.CheckBox
        Me.lblMSG = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnGenerateFinancialStatementInstanceDocument = New System.Windows.Forms.Button
        Me.lblStatus2 = New System.Windows.Forms.Label
        Me.btnDeletedElement = New System.Windows.Forms.Button
        Me.chkWriteDisclosureWithoutMSWord = New System.Windows.Forms.CheckBox
        CType(Me.sprUserInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.sprUserInfo_Sheet1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Label1.Text = "Note : Before Preparing the XBRL Instance Document for Balance Sheet and Profit a" & _
            "nd Loss , confirm that all of the Schedule / Notes / Disclosure applicable to yo" & _
            "u have been properly filled up"
        '
        'btnMCAFileValidationUtility
        '
        Me.btnMCAFileValidationUtility.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMCAFileValidationUtility.Location = New System.Drawing.Point(40, 222)
        Me.btnMCAFileValidationUtility.Margin = New System.Windows.Forms.Padding(4)
        Me.btnMCAFileValidationUtility.Name = "btnMCAFileValidationUtility"
        Me.btnMCAFileValidationUtility.Size = New System.Drawing.Size(483, 36)
        Me.btnMCAFileValidationUtility.TabIndex = 3
        Me.btnMCAFileValidationUtility.Text = "MCA XBRL File Validation Utility"
        Me.btnMCAFileValidationUtility.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(33, 260)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(509, 62)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "This utility is provided by MCA, it require good machine configuration. It may ta" & _
            "ke time to open the utility. Recommended to Use Latest XBRL Validation Tool Down" & _
            "loaded from MCA Website"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopCenter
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
        'sprUserInfo
        '
        Me.sprUserInfo.About = "3.0.2004.2005"
        Me.sprUserInfo.AccessibleDescription = "sprUserInfo, Sheet1, Row 0, Column 0, "
        Me.sprUserInfo.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprUserInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.sprUserInfo.ContextMenuStrip = Me.ContextMenuStrip1
        Me.sprUserInfo.HorizontalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.Never
        Me.sprUserInfo.Location = New System.Drawing.Point(23, 475)
        Me.sprUserInfo.Margin = New System.Windows.Forms.Padding(4)
        Me.sprUserInfo.Name = "sprUserInfo"
        Me.sprUserInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.sprUserInfo.Sheets.AddRange(New FarPoint.Win.Spread.SheetView() {Me.sprUserInfo_Sheet1})
        Me.sprUserInfo.Size = New System.Drawing.Size(479, 98)
        Me.sprUserInfo.TabIndex = 7
        TipAppearance1.BackColor = System.Drawing.SystemColors.Info
        TipAppearance1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TipAppearance1.ForeColor = System.Drawing.SystemColors.InfoText
        Me.sprUserInfo.TextTipAppearance = TipAppearance1
        Me.sprUserInfo.TextTipPolicy = FarPoint.Win.Spread.TextTipPolicy.Fixed
        Me.sprUserInfo.VerticalScrollBarPolicy = FarPoint.Win.Spread.ScrollBarPolicy.AsNeeded
        Me.sprUserInfo.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteLogToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(176, 56)
        '
        'DeleteLogToolStripMenuItem
        '
        Me.DeleteLogToolStripMenuItem.Name = "DeleteLogToolStripMenuItem"
        Me.DeleteLogToolStripMenuItem.Size = New System.Drawing.Size(175, 24)
        Me.DeleteLogToolStripMenuItem.Text = "Delete Log"
        '
        'sprUserInfo_Sheet1
        '
        Me.sprUserInfo_Sheet1.Reset()
        Me.sprUserInfo_Sheet1.SheetName = "Sheet1"
        Me.sprUserInfo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.R1C1
        Me.sprUserInfo_Sheet1.ColumnCount = 2
        Me.sprUserInfo_Sheet1.RowCount = 0
        Me.sprUserInfo_Sheet1.ColumnHeader.Cells.Get(0, 0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUserInfo_Sheet1.ColumnHeader.Cells.Get(0, 0).Value = "Open Forms"
        Me.sprUserInfo_Sheet1.ColumnHeader.Cells.Get(0, 1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUserInfo_Sheet1.ColumnHeader.Cells.Get(0, 1).Value = "Computer Name"
        Me.sprUserInfo_Sheet1.ColumnHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprUserInfo_Sheet1.ColumnHeader.DefaultStyle.Parent = "HeaderDefault"
        Me.sprUserInfo_Sheet1.Columns.Get(0).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUserInfo_Sheet1.Columns.Get(0).Label = "Open Forms"
        Me.sprUserInfo_Sheet1.Columns.Get(0).Width = 202.0!
        Me.sprUserInfo_Sheet1.Columns.Get(1).Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.sprUserInfo_Sheet1.Columns.Get(1).Label = "Computer Name"
        Me.sprUserInfo_Sheet1.Columns.Get(1).Width = 142.0!
        Me.sprUserInfo_Sheet1.GrayAreaBackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprUserInfo_Sheet1.RowHeader.Columns.Default.Resizable = True
        Me.sprUserInfo_Sheet1.RowHeader.Columns.Get(0).Width = 0.0!
        Me.sprUserInfo_Sheet1.RowHeader.DefaultStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprUserInfo_Sheet1.RowHeader.DefaultStyle.Parent = "RowHeaderDefault"
        Me.sprUserInfo_Sheet1.SheetCornerStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.sprUserInfo_Sheet1.SheetCornerStyle.Parent = "CornerDefault"
        Me.sprUserInfo_Sheet1.ReferenceStyle = FarPoint.Win.Spread.Model.ReferenceStyle.A1
        Me.sprUserInfo.SetActiveViewport(0, 1, 0)
        '
        'chkFirstYearOfFiling
        '
        Me.chkFirstYearOfFiling.AutoSize = True
        Me.chkFirstYearOfFiling.BackColor = System.Drawing.Color.Transparent
        Me.chkFirstYearOfFiling.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkFirstYearOfFiling.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFirstYearOfFiling.Location = New System.Drawing.Point(9, 321)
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
        Me.chkIncludeBorder.Location = New System.Drawing.Point(10, 366)
        Me.chkIncludeBorder.Margin = New System.Windows.Forms.Padding(4)
        Me.chkIncludeBorder.Name = "chkIncludeBorder"
        Me.chkIncludeBorder.Size = New System.Drawing.Size(369, 21)
        Me.chkIncludeBorder.TabIndex = 9
        Me.chkIncludeBorder.Text = "Include Table Border in Disclosure (Text Block)"
        Me.chkIncludeBorder.UseVisualStyleBackColor = False
        '
        'lblMSG
        '
        Me.lblMSG.BackColor = System.Drawing.Color.Transparent
        Me.lblMSG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMSG.ForeColor = System.Drawing.Color.Red
        Me.lblMSG.Location = New System.Drawing.Point(3, 393)
        Me.lblMSG.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMSG.Name = "lblMSG"
        Me.lblMSG.Size = New System.Drawing.Size(565, 78)
        Me.lblMSG.TabIndex = 10
        Me.lblMSG.Text = resources.GetString("lblMSG.Text")
        Me.lblMSG.Visible = False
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
        'btnGenerateFinancialStatementInstanceDocument
        '
        Me.btnGenerateFinancialStatementInstanceDocument.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGenerateFinancialStatementInstanceDocument.Location = New System.Drawing.Point(40, 183)
        Me.btnGenerateFinancialStatementInstanceDocument.Margin = New System.Windows.Forms.Padding(4)
        Me.btnGenerateFinancialStatementInstanceDocument.Name = "btnGenerateFinancialStatementInstanceDocument"
        Me.btnGenerateFinancialStatementInstanceDocument.Size = New System.Drawing.Size(483, 36)
        Me.btnGenerateFinancialStatementInstanceDocument.TabIndex = 12
        Me.btnGenerateFinancialStatementInstanceDocument.Text = "Generate Instance Document for Financial Statement"
        Me.btnGenerateFinancialStatementInstanceDocument.UseVisualStyleBackColor = True
        '
        'lblStatus2
        '
        Me.lblStatus2.BackColor = System.Drawing.Color.Transparent
        Me.lblStatus2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblStatus2.Location = New System.Drawing.Point(5, 113)
        Me.lblStatus2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus2.Name = "lblStatus2"
        Me.lblStatus2.Size = New System.Drawing.Size(579, 34)
        Me.lblStatus2.TabIndex = 13
        Me.lblStatus2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDeletedElement
        '
        Me.btnDeletedElement.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeletedElement.Location = New System.Drawing.Point(40, 145)
        Me.btnDeletedElement.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDeletedElement.Name = "btnDeletedElement"
        Me.btnDeletedElement.Size = New System.Drawing.Size(483, 36)
        Me.btnDeletedElement.TabIndex = 14
        Me.btnDeletedElement.Text = "List of Deleted Element from Old Taxonomy 2015 "
        Me.btnDeletedElement.UseVisualStyleBackColor = True
        Me.btnDeletedElement.Visible = False
        '
        'chkWriteDisclosureWithoutMSWord
        '
        Me.chkWriteDisclosureWithoutMSWord.AutoSize = True
        Me.chkWriteDisclosureWithoutMSWord.BackColor = System.Drawing.Color.Transparent
        Me.chkWriteDisclosureWithoutMSWord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkWriteDisclosureWithoutMSWord.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWriteDisclosureWithoutMSWord.Location = New System.Drawing.Point(9, 343)
        Me.chkWriteDisclosureWithoutMSWord.Margin = New System.Windows.Forms.Padding(4)
        Me.chkWriteDisclosureWithoutMSWord.Name = "chkWriteDisclosureWithoutMSWord"
        Me.chkWriteDisclosureWithoutMSWord.Size = New System.Drawing.Size(330, 21)
        Me.chkWriteDisclosureWithoutMSWord.TabIndex = 15
        Me.chkWriteDisclosureWithoutMSWord.Text = "Write Disclosure (HTML) without MS Word"
        Me.chkWriteDisclosureWithoutMSWord.UseVisualStyleBackColor = False
        '
        'frmGenerateInstanceDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(218, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(584, 764)
        Me.Controls.Add(Me.chkWriteDisclosureWithoutMSWord)
        Me.Controls.Add(Me.btnDeletedElement)
        Me.Controls.Add(Me.lblStatus2)
        Me.Controls.Add(Me.btnGenerateFinancialStatementInstanceDocument)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblMSG)
        Me.Controls.Add(Me.chkIncludeBorder)
        Me.Controls.Add(Me.chkFirstYearOfFiling)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.sprUserInfo)
        Me.Controls.Add(Me.rDisclosure)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnMCAFileValidationUtility)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmGenerateInstanceDocument"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " Generate XBRL Instance Document"
        CType(Me.sprUserInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.sprUserInfo_Sheet1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and Handles fails to compile without
    ''' it.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnMCAFileValidationUtility As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rDisclosure As System.Windows.Forms.RichTextBox
    ''' <summary>
    ''' The grid starts hidden with two columns and no rows, so rows must be added and Visible set
    ''' before it shows anything.
    ''' </summary>
    Friend WithEvents sprUserInfo As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' This is the grid's only sheet. Its ReferenceStyle is set to R1C1 and later switched to A1,
    ''' so A1 is the style in effect.
    ''' </summary>
    Friend WithEvents sprUserInfo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkFirstYearOfFiling As System.Windows.Forms.CheckBox
    Friend WithEvents chkIncludeBorder As System.Windows.Forms.CheckBox
    Friend WithEvents lblMSG As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents btnGenerateFinancialStatementInstanceDocument As System.Windows.Forms.Button
    Friend WithEvents lblStatus2 As System.Windows.Forms.Label
    Friend WithEvents btnDeletedElement As System.Windows.Forms.Button
    ''' <summary>
    ''' Because the grid uses this as its context menu, Delete Log appears only when right-clicking
    ''' sprUserInfo, which starts hidden.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DeleteLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents chkWriteDisclosureWithoutMSWord As System.Windows.Forms.CheckBox
End Class
