' Declares the designer-held half of a Windows Forms window: two FarPoint spreadsheet controls,
' each paired with its sheet view, plus buttons, labels, text boxes, group boxes and a two-item
' context menu. Every control field is Friend WithEvents, so handler methods elsewhere in the
' partial class can attach to their events with Handles clauses. Three private fields hold
' form-level state that the shown code neither reads nor writes. The Dispose override releases the
' designer's component container before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNoteLeases
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The grid control and its sheet view are separate fields, so cell-level work goes through the
    ''' SheetView while the FpSpread owns display and events.
    ''' </summary>
    Friend WithEvents sprNotes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotes_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblLeases As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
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
    ''' <summary>
    ''' The context menu carries exactly two items, declared on the next two lines.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents sprOfLeasesExplanatory As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOfLeasesExplanatory_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpOfLeasesExplanatory As System.Windows.Forms.GroupBox
    Friend WithEvents LblFY As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCloseDetailsOfTransaction As System.Windows.Forms.Button
    Friend WithEvents btnSaveDetailsOfTransaction As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents btnDeleteDetailsOfTransaction As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents btnValidateDataDetailsOfTransaction As System.Windows.Forms.Button

    ''' <summary>
    ''' Dim at class level is Private in Visual Basic, the same access as the two fields after it.
    ''' </summary>
    Dim blnDataChange As Boolean
    Private DiscloserFY As String
    Private blnLoadLabel As Boolean

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False (finalizer path), managed components are left alone, and
            ' components stays Nothing if no designer component needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
