' Declares, as the designer part of a partial form class, a group box and several buttons as
' WithEvents fields, a few private state fields and one public flag. It also overrides Dispose to
' release the designer's component container before the base form disposes itself.
Imports System.Windows.Forms
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotesBorrowing
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure MyBase.Dispose still runs if disposing the component
        ' container throws.
        Try
            ' Components are released only on an explicit dispose, and the Nothing check covers
            ' forms whose designer created no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents grpBorrowingSummary As System.Windows.Forms.GroupBox
    Friend WithEvents btnSaveSummary As System.Windows.Forms.Button
    Friend WithEvents btnCloseSummary As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDetailsOfBorrowings As System.Windows.Forms.Button
    Friend WithEvents btnDeleteBondsOrDebentures As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents lets handler methods attach to these buttons through Handles clauses.
    ''' </summary>
    Friend WithEvents btnValidateData As Button
    Friend WithEvents btnValidateDataBondsOrDebentures As Button
    Friend WithEvents btnValidateDataDetailsOfBorrowings As Button

    ''' <summary>
    ''' These fields have no initializers, so they start as False, 0 and Nothing until other code
    ''' sets them.
    ''' </summary>
    Private blnDataChange As Boolean
    Private intFootNoteRow As Integer
    Private intFootNoteColumn As Integer
    Private DiscloserFY As String
    ''' <summary>
    ''' This flag is Public, so code outside the form can read or set it.
    ''' </summary>
    Public blnAutoSave As Boolean
End Class
