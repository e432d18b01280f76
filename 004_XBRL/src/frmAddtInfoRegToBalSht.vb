' Declares the controls of a share-holding form (a spread grid, group box, labels and close,
' delete, preview and save buttons) plus two form-level fields, and frees the designer component
' container on disposal.
Imports System.Windows.Forms
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmAddtInfoRegToBalSht
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sprShareHolding As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprShareHolding_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents grpShareHolding As System.Windows.Forms.GroupBox
    Friend WithEvents lblFYShareHolder As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCloseShareHolding As System.Windows.Forms.Button
    Friend WithEvents btnDeleteShareHolding As System.Windows.Forms.Button
    Friend WithEvents btnPreviewShareHolding As System.Windows.Forms.Button
    Friend WithEvents btnSaveShareHolding As System.Windows.Forms.Button

    Dim blnDataChange As Boolean
    Dim DiscloserFY As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Managed components are released only on an explicit dispose; the step is skipped
            ' when called from finalization or when no container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Kept in Finally so the base form is still disposed even if disposing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
