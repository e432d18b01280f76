' When a cell is entered, shows the rule and label definition for the element id stored in that
' row's column 0 tag, plus the cell's text when it is highlighted; the validate button re-runs
' sheet validation and reopens the validation form.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Windows.Forms
Partial Public Class frmNotesDisclosurespertainingtorealestate
    Inherits System.Windows.Forms.Form

    Private Sub sprNotesDisclosurespertainingtorealestate_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotesDisclosurespertainingtorealestate.EnterCell
        ' A row index of -1 is not a sheet row, so the handler leaves before indexing Cells.
        If e.Row = -1 Then Exit Sub
        Dim strElementId As String = ""
        strElementId = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(e.Row, 0).Tag.Trim

        If strElementId <> "" Then
            txtRule.Text = LoadRule(strElementId, False, "DisclosuresPertainingToRealEstateEnterprises")

            txtDefination.Text = LoadLabelDefination(strElementId, False)
        End If

        ' The note box is cleared first so it never keeps a previous cell's note.
        txtNotetext.Text = ""
        If sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = ""
            txtNotetext.Text = sprNotesDisclosurespertainingtorealestate_Sheet1.Cells(e.Row, e.Column).Text
        End If

    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click

        If blnValidateData = True Then
            ' Column 4 of the validation grid's active row holds the row number whose first cell
            ' is recolored here.
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        ' The validation form is closed before ValidateOtherSheet runs, then shown again
        ' afterward.
        frmValidation.Close()
        ValidateOtherSheet(sprNotesDisclosurespertainingtorealestate_Sheet1)

        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

End Class
