' Designer-side half of the impairment-of-assets note form: it declares the event-wired buttons,
' label and context menu, a few form-level flags and a string, and releases the designer component
' container when the form is disposed.
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNoteImpairmentofAssets
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses in any part of this partial class attach to these controls'
    ''' events.
    ''' </summary>
    Friend WithEvents Label6 As Label
    Friend WithEvents Button5 As Button
    Friend WithEvents btnDeleteReversalOfImpaimentLoss As Button
    Friend WithEvents btnDeletePrimarySegment As Button
    Friend WithEvents btnDeleteRecognisedOrReversed As Button
    Friend WithEvents btnValidateData As Button
    Friend WithEvents btnValidateDataReversalOfImpaimentLoss As Button
    Friend WithEvents btnValidateDataPrimarySegment As Button
    Friend WithEvents btnValidateDataRecognisedOrReversed As Button
    Friend WithEvents ContextMenuStrip2 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem

#Region "....................Variable Declaration..............................."

    ''' <summary>
    ''' Class-level Dim fields are private, so the flags start as False and the string as Nothing
    ''' until assigned.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim DiscloserFY As String
    Dim blnLoadLabel1 As Boolean
    Dim blnLoadLabel2 As Boolean
    Dim blnLoadLabel3 As Boolean

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base Form still disposes even if disposing the components
        ' container throws.
        Try
            ' The container is disposed only on an explicit Dispose, not during finalization, and
            ' is skipped when Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
