Option Explicit On
Imports System.io
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
Imports System.Math
Imports System.Xml.Serialization

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCostAbridgedCostStatement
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

    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblSubsidies As System.Windows.Forms.Label
    Friend WithEvents grpTypeOfIndirectTaxes As System.Windows.Forms.GroupBox
    Friend WithEvents sprTypeOfIndirectTaxesOfCompany As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTypeOfIndirectTaxesOfCompany_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboFY As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnViewChange As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lnProductGroup As System.Windows.Forms.LinkLabel

    Dim DiscloserFY As String
    Dim blnDataChange As Boolean

End Class
