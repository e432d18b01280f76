Option Explicit On

Imports Microsoft.Office.Interop
Imports System.ComponentModel
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNotesReservesAndSurplus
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

    Friend WithEvents lblReserveAndSurplus As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents sprReservesAndSurplus As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprReservesAndSurplus_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents sprChangesInReserves As FarPoint.Win.Spread.FpSpread
    Friend WithEvents ViewDiscloserToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label1 As Label
    Friend WithEvents btnclose As Button
    Friend WithEvents lblFY As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents sprStatemetofChangesInReserves_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprStatemetofChangesInReserves As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnsubmit As Button
    Friend WithEvents grpDetailsOfChangesinReserves As GroupBox
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnDeleteChangesInReserves As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As Button

    Dim blnDataChange As Boolean
    Dim DiscloserFY As String
End Class
