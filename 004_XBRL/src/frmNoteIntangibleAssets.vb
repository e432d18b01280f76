' Declares the controls of a Windows form, its spread grids and its context menu, plus four
' form-level fields for a change flag, a year string and two numeric arrays. Disposal releases the
' designer's component container first and then the base form.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events through Handles clauses, and Friend
    ''' exposes the controls to the rest of the assembly.
    ''' </summary>
    Friend WithEvents lblIntangibleAssets As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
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
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the two menu items declared just below it.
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
    ''' <summary>
    ''' Each FpSpread is declared alongside a SheetView field, and the SheetView is the sheet whose
    ''' cells that spread shows.
    ''' </summary>
    Friend WithEvents sprIntangibleAssets_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprIntangibleAssets As FarPoint.Win.Spread.FpSpread
    Friend WithEvents grpIntangibleAssetDetails As System.Windows.Forms.GroupBox
    Friend WithEvents sprInTangibleAssetsDetails As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInTangibleAssetsDetails_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnPreviewIntangibleAsset As System.Windows.Forms.Button
    Friend WithEvents lblFY As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents sprAdditionalInformationIntangibleAssets As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAdditionalInformationIntangibleAssets_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents sprInformationOnMaterialIndividualIntangibleAssetsTable As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnValidate As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDisclosureOfInTangibleAssets As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents Label3 As Label

    ''' <summary>
    ''' Class-level Dim fields are Private, so this flag starts as False until code sets it.
    ''' </summary>
    Dim blnDataChange As Boolean
    ''' <summary>
    ''' Starts as Nothing, not an empty string, until assigned.
    ''' </summary>
    Dim DiscloserFY As String
    ''' <summary>
    ''' These arrays have no bounds and stay Nothing until ReDim sizes them, so indexing them first
    ''' raises a NullReferenceException.
    ''' </summary>
    Dim dblGrossClosing() As Double
    Dim dblAmortClosing() As Double

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where managed objects
            ' must not be touched. The container is also skipped when it is Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form releases its own handle and child controls here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
