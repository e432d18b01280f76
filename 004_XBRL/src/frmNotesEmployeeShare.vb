' Windows Forms partial class that declares two buttons with event handling, some private form
' state (two Boolean flags, a row and column integer pair, a string), and disposal of its
' component container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmNotesEmployeeShare
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnValidateDataTerms As System.Windows.Forms.Button
    Friend WithEvents btnValidateDataContractual As System.Windows.Forms.Button

    Dim blnDataChange As Boolean
    Dim intFootNoteRow As Integer
    Dim intFootNoteColumn As Integer
    Dim DiscloserFY As String
    Dim blnLoadLabel As Boolean

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base form's Dispose still runs if disposing the component
        ' container throws.
        Try
            ' Components can be Nothing, so it is checked first; when disposing is False, only the
            ' base cleanup runs.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
