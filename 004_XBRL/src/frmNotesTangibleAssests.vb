' Declares a Windows Forms form's spreadsheet grids, text boxes, labels, buttons, group boxes and
' context menu, and disposes its component container. It also holds four form-level fields: a
' Boolean, a String and two Double arrays. Nothing on these fields is set here.
Imports System.Data.SqlClient
Imports WDFormat = Microsoft.Office.Interop.Word.WdSaveFormat
Imports WdImport = Microsoft.Office.Interop.Word
Imports WdOWC = Microsoft.Office.Interop
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports XBRL.Support

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Form disposal run even if disposing the component
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose call (disposing True) and only
            ' when one was created, so a form with no components skips this step.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to these controls, and assigning a new control to the
    ''' field moves those handlers to it.
    ''' </summary>
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblTangibleAssets As System.Windows.Forms.Label
    ''' <summary>
    ''' Each FpSpread is paired with a SheetView field that gives direct access to that control's
    ''' sheet.
    ''' </summary>
    Friend WithEvents sprNotes As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotes_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpDetailsOfTangibleAssets As System.Windows.Forms.GroupBox
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents lblFY As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents sprTangibleAssets As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTangibleAssets_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprTangibleAdditionalInfo As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprTangibleAdditionalInfo_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDisclosureOfTangibleAssets As System.Windows.Forms.Button

    ''' <summary>
    ''' As a Boolean field, this starts as False when the form is constructed.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' As a String field, this starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Dim DiscloserFY As String
    ''' <summary>
    ''' These arrays are declared without bounds, so they stay Nothing until ReDim or assignment,
    ''' and indexing them before that raises a NullReferenceException.
    ''' </summary>
    Dim dblGrossClosing() As Double
    Dim dblDeprClosing() As Double

End Class
