' Declares the controls of a Windows Forms window: two FarPoint Spread grids, each paired with its
' sheet view, text boxes in group boxes, labels, delete, validate, save, close and preview
' buttons, and a panel. Every control is WithEvents, so Handles clauses can bind to its events.
' The class also keeps form-level flags and a string, and disposes the designer's component
' container before the base form.
Imports FarPoint.Win.Spread
Imports Newtonsoft.Json.Linq

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each FpSpread grid is declared with a separate SheetView, which holds the cells the grid
    ''' shows.
    ''' </summary>
    Friend WithEvents SprDetailsOfCustomerBasedLoc As FarPoint.Win.Spread.FpSpread
    Friend WithEvents SprDetailsOfCustomerBasedLoc_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtDefination As TextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtRule As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents btnDeleteDetailsofPrimarySegment As Button
    Friend WithEvents btnDeleteDetailsOfSecondaryStatement As Button
    Friend WithEvents btnDeleteAddGeoRevenueCustLoc As Button
    Friend WithEvents btnValidateData As Button
    Friend WithEvents SprDetailsOfCustBasedLocOfAssesst_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents SprDetailsOfCustBasedLocOfAssesst As FarPoint.Win.Spread.FpSpread
    Friend WithEvents btnSaveAddGeoDetailsOnAssetLoc As Button
    Friend WithEvents btnCloseAddGeoDetailsOnAssetLoc As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents lblFYDetailsOfAsset As Label
    Friend WithEvents btnPreviewAddGeoDetailsOnAssetLoc As Button
    Friend WithEvents btnDeleteAddGeoDetailsOnAssetLoc As Button
    Friend WithEvents PanelLocOfAssets As Panel
    Friend WithEvents btnValidateDataDetailsOfPrimarySegment As Button
    Friend WithEvents btnValidateDataDetailsOfSecondaryStatement As Button

    ''' <summary>
    ''' Dim at class level makes these Private; the Boolean starts False and the String starts
    ''' Nothing.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim DiscloserFY As String

    ''' <summary>
    ''' Four independent flags, each False until assigned.
    ''' </summary>
    Dim blnloadLabel1 As Boolean
    Dim blnloadLabel2 As Boolean
    Dim blnloadLabel3 As Boolean
    Dim blnloadLabel4 As Boolean

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' Managed components are released only on an explicit Dispose, not from the finalizer,
            ' and only if the container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
