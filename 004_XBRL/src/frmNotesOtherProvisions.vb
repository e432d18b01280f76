' Declares the fields and disposal logic of a Windows Forms window that lays out three FarPoint
' Spread grids, each paired with its own sheet view, alongside group boxes of save, close, delete
' and validate buttons, text boxes for note, rule, definition and footnote entry, and two context
' menus. The DesignerGenerated attribute marks this part as maintained by the Windows Forms
' Designer, so hand edits to the control fields can be lost when the designer regenerates it.
' Private fields at the end hold form-level state: a change flag, a string, two load flags and an
' array of doubles.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotesOtherProvisions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components container is released only on an explicit Dispose call. It is skipped
            ' on the finalizer path (disposing False) or when it was never created and is still
            ' Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the base form still releases its window handle and child
            ' controls even if disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers bind through Handles clauses. Assigning a new control to one of
    ''' these fields detaches those handlers from the old control and attaches them to the new one.
    ''' </summary>
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents lblProvision As System.Windows.Forms.Label
    Friend WithEvents sprOtherProvisions_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprOtherProvisions As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherProvisionsDiscloser As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprOtherProvisionsDiscloser_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprContingentLiabilities As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprContingentLiabilities_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpDiscloser As System.Windows.Forms.GroupBox
    Friend WithEvents btnCloseDiscloser As System.Windows.Forms.Button
    Friend WithEvents btnSaveDiscloser As System.Windows.Forms.Button
    Friend WithEvents grpContingentDiscloser As System.Windows.Forms.GroupBox
    Friend WithEvents btnCloseDiscloser1 As System.Windows.Forms.Button
    Friend WithEvents btnSaveDisclose1 As System.Windows.Forms.Button
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewDisclosureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SheetView1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SheetView2 As FarPoint.Win.Spread.SheetView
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
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents PrintSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtDefination As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtRule As TextBox
    Friend WithEvents btnValidate As Button
    Friend WithEvents btnDeleteDiscloser As Button
    Friend WithEvents btnDeleteDisclose1 As Button
    Friend WithEvents btnValidateData As Button
    Friend WithEvents btnValidateDataDisclose1 As Button

#Region "Variable"
    ''' <summary>
    ''' A class-level Dim is Private. This flag starts False, and DiscloserFY starts as Nothing
    ''' until it is assigned.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim DiscloserFY As String
    Dim blnLoadLabel1 As Boolean
    Dim blnloadlabel2 As Boolean
    ''' <summary>
    ''' The array is declared without bounds, so it is Nothing until a ReDim or an assignment.
    ''' Reading an element before then throws a NullReferenceException.
    ''' </summary>
    Dim dblClosing() As Double
#End Region

End Class
