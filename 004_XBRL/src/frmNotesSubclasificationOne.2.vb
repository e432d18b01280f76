' Runs validation on two spreadsheet sheets from their buttons and then displays frmValidation,
' and lets a menu item delete the active row of whichever of two bank grids has focus. Both
' validation handlers pass their sheet and frmDiscloserFY to ValidateBSDetailTable before showing
' the form.
Imports GalreRen


Partial Public Class frmNotesSubclasificationOne
    Inherits System.Windows.Forms.Form

#Region "Methods"
    Private Sub btnValidateDataPrintForeignBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataPrintForeignBank.Click
        ' Validation runs before the form is shown, and BringToFront raises frmValidation even
        ' when it is already open behind this form.
        ValidateBSDetailTable(SprForeignBanksBalance_Sheet1, frmDiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataClassificationInventories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataClassificationInventories.Click
        ' Same sequence as the foreign bank button, applied to the inventories sheet.
        ValidateBSDetailTable(SprClassificationInventories_Sheet1, frmDiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Only these two grids are handled, so with focus on any other control the menu item
        ' removes nothing.
        If Me.ActiveControl.Equals(sprBankBalance) Then
            sprBankBalance_Sheet1.ActiveRow.Remove()
        ElseIf Me.ActiveControl.Equals(SprForeignBanksBalance) Then
            SprForeignBanksBalance_Sheet1.ActiveRow.Remove()
        End If
    End Sub

    Private Sub sprDisclosureBreakupofProvisionsFirst_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sprDisclosureBreakupofProvisionsFirst.KeyPress
    End Sub
    Private Sub sprDisclosureBreakupofProvisionsFirst_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprDisclosureBreakupofProvisionsFirst.KeyDown

    End Sub
    Private Sub grpDisclosureBreakupofProvisionsFirst_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles grpDisclosureBreakupofProvisionsFirst.Enter

    End Sub
#End Region
End Class
