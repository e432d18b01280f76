' Declares the designer half of a partial Windows Forms form: its child controls, a few private
' state fields and the Dispose override. The controls include two FarPoint Spread grids, each
' paired with a SheetView, plus text boxes and labels in group boxes, action buttons and two
' context menus with their items. Every control field is declared WithEvents, so handlers in the
' class can bind to them with Handles clauses. Dispose releases the components container before
' the base form tears itself down.
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotesDiscontinuingOperations
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A Spread grid and its sheet are declared as separate fields so handlers can use either the
    ''' grid's events or the sheet's events and cells directly.
    ''' </summary>
    Friend WithEvents sprNotes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotes_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblNotes As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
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
    Friend WithEvents sprDODiscloser As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprDODiscloser_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpDiscloser As System.Windows.Forms.GroupBox
    Friend WithEvents btnCloseDiscloser As System.Windows.Forms.Button
    Friend WithEvents btnSaveDiscloser As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrintSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDeleteDiscloser As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents btnValidateDataDiscloser As System.Windows.Forms.Button

    ''' <summary>
    ''' A new form instance starts with this Boolean at False.
    ''' </summary>
    Private blnDataChange As Boolean
    ''' <summary>
    ''' Both footnote coordinates start at 0, which is also a valid zero-based Spread index, so 0
    ''' alone does not mean no cell has been chosen.
    ''' </summary>
    Private intFootNoteRow As Integer
    Private intFootNoteColumn As Integer
    ''' <summary>
    ''' Starts as Nothing rather than an empty string until something assigns it.
    ''' </summary>
    Private DiscloserFY As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from finalization, where managed objects must
            ' not be touched, so the container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Running this in Finally means the base form still releases its handle even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
