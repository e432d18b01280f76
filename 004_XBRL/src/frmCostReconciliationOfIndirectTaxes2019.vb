' Declares the controls of a Windows form as WithEvents fields, among them buttons, labels, text
' boxes, group boxes and a FarPoint spread control with its sheet view. It also holds two private
' form-level fields. Dispose releases the designer's component container and then always calls the
' base form's Dispose.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCostReconciliationOfIndirectTaxes2019
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally lets MyBase.Dispose run even when disposing the component container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization and the managed container
            ' is left alone. The container can also be Nothing when no component was ever added to
            ' it.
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
    ''' WithEvents lets Handles clauses bind event handlers to these fields, and assigning a new
    ''' control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents lblRow As System.Windows.Forms.Label
    Friend WithEvents btnClear As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents txtFootNote As System.Windows.Forms.TextBox
    Friend WithEvents lblFootNoteFY As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents lblElementName As System.Windows.Forms.Label
    Friend WithEvents btnViewChange As System.Windows.Forms.Button
    Friend WithEvents lblColumn As System.Windows.Forms.Label
    Friend WithEvents grpTypeOfIndirectTaxes As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents sprTypeOfIndirectTaxesOfCompany As FarPoint.Win.Spread.FpSpread
    ''' <summary>
    ''' The sheet view holds the cells shown inside the FpSpread control declared above.
    ''' </summary>
    Friend WithEvents sprTypeOfIndirectTaxesOfCompany_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtRule As TextBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtDefination As TextBox
    Friend WithEvents lblFillFrom As Label
    Friend WithEvents btnDelete As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents txtNotetext As TextBox
    Friend WithEvents btnPreviewPrint As Button
    Friend WithEvents lblFormName As Label
    Friend WithEvents grpFootNote As GroupBox
    Friend WithEvents lblstatus As Label
    Friend WithEvents btnRefresh As Button
    Friend WithEvents grpText As GroupBox
    Friend WithEvents btnSave As Button

    ''' <summary>
    ''' Dim at class level makes this field Private, and it stays Nothing until something assigns
    ''' it.
    ''' </summary>
    Dim DiscloserFY As String
    ''' <summary>
    ''' Starts as False when the form is created.
    ''' </summary>
    Dim blnDataChange As Boolean

End Class
