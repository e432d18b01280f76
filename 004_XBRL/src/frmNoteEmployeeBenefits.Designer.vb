Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNoteEmployeeBenefits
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

    Friend WithEvents Panel400800 As System.Windows.Forms.Panel
    Friend WithEvents sprNotes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotes_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblEmployeeBenefits As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents grpDetailsOfEmployeeBenefits As System.Windows.Forms.GroupBox
    Friend WithEvents sprEmployeeBenefits As FpSpread
    Friend WithEvents sprEmployeeBenefits_Sheet1 As SheetView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents lblFY As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteDefinedBenefitPlans As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents btnValidateDataDefinedBenefitPlans As System.Windows.Forms.Button

    Private blnDataChange As Boolean
    Private DiscloserFY As String
    Private blnLoadLabel As Boolean
End Class
