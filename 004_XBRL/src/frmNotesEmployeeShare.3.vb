' Handles the menus and buttons of the employee share notes form and sends each action to the
' right spreadsheet grid. The print and delete-row menu items act on whichever grid has focus. A
' double-click passes the clicked cell to LoadExcelData. Each delete button calls
' DeleteTableDetails with its own table name and a trailing flag. Each validate button runs
' ValidateSheet or ValidateOtherSheet and then brings the validation form to the front.
Imports FarPoint.Win.Spread

Partial Public Class frmNotesEmployeeShare
    Inherits System.Windows.Forms.Form

    Private Sub PrintSheetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSheetToolStripMenuItem.Click
        ' Only the three listed grids can be printed, so nothing happens when focus is on any
        ' other control.
        If ActiveControl.Equals(sprTermsConditions) Then
            PrintSpreadSheet(sprTermsConditions, Me.Text & "For F.Y. " & strFY, "GalreRen XBRL")
        ElseIf ActiveControl.Equals(sprAverageWeight) Then
            PrintSpreadSheet(sprAverageWeight, Me.Text & "For F.Y. " & strFY, "GalreRen XBRL")
        ElseIf ActiveControl.Equals(sprContractual) Then
            PrintSpreadSheet(sprContractual, Me.Text & "For F.Y. " & strFY, "GalreRen XBRL")
        End If
    End Sub

    ''' <summary>
    ''' Only the terms and contractual grids are handled, so this does nothing when the average grid
    ''' has focus. It removes just the one active row.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteRowToolStripMenuItem.Click
        If ActiveControl.Equals(sprTermsConditions) Then
            Me.sprTermsConditions_Sheet1.RemoveRows(Me.sprTermsConditions_Sheet1.ActiveRowIndex, 1)
        ElseIf ActiveControl.Equals(sprContractual) Then
            Me.sprContractual_Sheet1.RemoveRows(Me.sprContractual_Sheet1.ActiveRowIndex, 1)
        End If
    End Sub

    Private Sub sprAverageWeight_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprAverageWeight.CellDoubleClick
        ' Double-clicks in column 0 are ignored here and in the terms grid, but the contractual
        ' grid passes every column, column 0 included.
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprAverageWeight_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprContractual_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprContractual.CellDoubleClick
        LoadExcelData(Me.sprContractual_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprTermsConditions_CellDoubleClick(sender As Object, e As CellClickEventArgs) Handles sprTermsConditions.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprTermsConditions_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteTerms_Click(sender As Object, e As EventArgs) Handles btnDeleteTerms.Click
        DeleteTableDetails(sprTermsConditions_Sheet1, DiscloserFY, "DisclosureOfTermsAndConditionsFY12", 0)
    End Sub

    Private Sub btnDeleteContractual_Click(sender As Object, e As EventArgs) Handles btnDeleteContractual.Click
        DeleteTableDetails(sprContractual_Sheet1, DiscloserFY, "DisclosureOfNumberAndWeightedAverageRemainingContractualLifeFY12", 0)
    End Sub

    Private Sub btnDeleteAverage_Click(sender As Object, e As EventArgs) Handles btnDeleteAverage.Click
        ' This table passes 1 as the last argument, while the terms and contractual tables pass 0.
        DeleteTableDetails(sprAverageWeight_Sheet1, DiscloserFY, "DisclosureOfNumberAndWeightedAverageExerciseFY12", 1)
    End Sub

    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ' The validation grid's active row holds a row number in column 4, and column 0 of
            ' that row in ActiveSheet is tinted before validation runs again.
            ActiveSheet.Cells(CInt(My.Forms.frmValidation.sprvalidation_Sheet1.Cells(My.Forms.frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed before ValidateOtherSheet runs and then shown again
        ' afterwards.
        My.Forms.frmValidation.Close()
        ValidateOtherSheet(sprNotes_Sheet1)
        My.Forms.frmValidation.Show()
        My.Forms.frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataAverage_Click(sender As Object, e As EventArgs) Handles btnValidateDataAverage.Click
        ' Unlike btnValidateData, these validate handlers show the validation form without closing
        ' it first.
        ValidateSheet(sprAverageWeight_Sheet1)
        My.Forms.frmValidation.Show()
        My.Forms.frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataTerms_Click(sender As Object, e As EventArgs) Handles btnValidateDataTerms.Click
        ValidateSheet(sprTermsConditions_Sheet1)
        My.Forms.frmValidation.Show()
        My.Forms.frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataContractual_Click(sender As Object, e As EventArgs) Handles btnValidateDataContractual.Click
        ValidateSheet(sprContractual_Sheet1)
        My.Forms.frmValidation.Show()
        My.Forms.frmValidation.BringToFront()
    End Sub
End Class
