' Declares the designer half of a partial Windows Forms class: control references that other code
' wires up, a component container released on disposal, and a few private fields shared across the
' class. The controls are Friend WithEvents, so handlers elsewhere in the class can attach to them
' through Handles clauses.
Imports System.Data.SqlClient
Imports CIS
Imports System.Math
Imports FarPoint.Win.Spread.CellType

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotesSubclassification
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form releases its resources even if disposing the
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, so the managed container
            ' is left alone. It is also Nothing if no component was ever added.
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
    ''' A method that declares Handles on a WithEvents field receives that control's events.
    ''' Assigning a new control to the field moves those handlers onto the new control.
    ''' </summary>
    Friend WithEvents btnPreviewPrintLongTermTradeReceivables As System.Windows.Forms.Button
    Friend WithEvents lblFY5 As System.Windows.Forms.Label
    Friend WithEvents btnCloseLongTermTradeReceivables As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSaveLongTermTradeReceivables As System.Windows.Forms.Button
    Friend WithEvents ViewDiscloserToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents sprLoansAndAdvances As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprLoansAndAdvances_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnPreviewPrintLoansAndAdvances As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SprDisclosurePreproducingPropertiesThird As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprDisclosurePreproducingPropertiesThird_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents btnValidateProducing As System.Windows.Forms.Button
    Friend WithEvents btnValidatePreProducing As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLongTermTradeReceivables As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDetailProducingProerties As System.Windows.Forms.Button
    Friend WithEvents btnDeletePreproducingProperties As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLoansAndAdvances As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents btnValidateDataPrintLongTermTradeReceivables As System.Windows.Forms.Button
    Friend WithEvents btnValidateDataPrintLoansAndAdvances As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' Dim at class level makes these fields Private. The Boolean starts False, the String starts
    ''' as Nothing, and each array stays Nothing until it is allocated, so index into an array only
    ''' after that.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim DiscloserFY As String
    Dim dblProducingClosing As Double()
    Dim dblPreProducingClosingGross As Double()
    Dim dblPreProducingClosingDepletion As Double()
End Class
