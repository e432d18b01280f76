' Makes the form a child of the main MDI window and, when it closes, offers to save unsaved edits
' before calling deleteFormStatus with the form's name.
Imports System.Data.OleDb
Imports System
Imports System.Object
Imports System.String
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmNotesOtherProvisions
    Inherits System.Windows.Forms.Form

#Region "MDIWINDOWS"
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub
#End Region

    Private Sub frmNotesOtherProvisions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Asks only when edits are pending and saving is enabled; answering No closes without
        ' saving.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then btnSave_Click(sender, e)
        End If
        ' Runs on every close, whatever the answer.
        deleteFormStatus(Me.Name)
    End Sub
End Class
