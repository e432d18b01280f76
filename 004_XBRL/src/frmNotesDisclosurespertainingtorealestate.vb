' Designer-generated half of a Windows form that declares its controls: a spreadsheet grid with
' its first sheet, a footnote group with row and column labels and OK/Clear/Cancel buttons,
' definition, rule and note text boxes, a context menu, and Save, Delete, Print, Refresh and
' Validate buttons. Dispose releases the designer's component container and then the base form.
' The form also keeps a change flag and a row and column number.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotesDisclosurespertainingtorealestate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if releasing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone. The container is Nothing if the designer created no components.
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
    ''' WithEvents lets Handles clauses bind to these controls, and Friend makes them reachable from
    ''' other code in the assembly.
    ''' </summary>
    Friend WithEvents lblstatus As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents lblFillFrom As System.Windows.Forms.Label
    Friend WithEvents btnPreviewPrint As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents sprNotesDisclosurespertainingtorealestate As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprNotesDisclosurespertainingtorealestate_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpFootNote As System.Windows.Forms.GroupBox
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefination As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtRule As System.Windows.Forms.TextBox
    Friend WithEvents grpText As System.Windows.Forms.GroupBox
    Friend WithEvents btnRefresh As Button
    Friend WithEvents txtNotetext As System.Windows.Forms.TextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents InsertFootNoteForElementToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ViewDisclosureToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblDisclosurePertainingToRealEstate As System.Windows.Forms.Label
    Friend WithEvents btnValidateData As Button
    ''' <summary>
    ''' Dim at class level makes these fields Private. They start as False and 0 until code sets
    ''' them.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim intFootNoteRow As Integer
    Dim intFootNoteColumn As Integer
End Class
