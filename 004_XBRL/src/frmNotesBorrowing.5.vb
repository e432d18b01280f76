' Button handlers for a borrowing-notes form built on FarPoint Spread sheets: a summary grid, a
' details-of-borrowings grid and a bonds-or-debentures grid. Save handlers pass a sheet, the
' disclosure year and a bracketed table name to a shared save routine, then read the shared
' blnSaved flag to choose the message. Delete handlers clear stored rows by unbracketed table
' name. Validate handlers reset the cell highlighted by the previous validation pass, close
' frmValidation, validate again and reopen it. Close handlers only hide their group boxes.
Imports FarPoint.Win.Spread

Partial Public Class frmNotesBorrowing
    Inherits System.Windows.Forms.Form

    Private Sub btnSaveSummary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveSummary.Click
        ' An empty summary grid is never written and is reported as not saved.
        If sprBorrowingSummary_Sheet1.NonEmptyRowCount > 0 Then
            ' The save routine returns nothing; the outcome is read afterwards from blnSaved.
            Call SaveHoriZontalSpreadDetailsWithHeader(sprBorrowingSummary_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary]", -1)
        Else
            blnSaved = False
        End If


        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    ''' <summary>
    ''' This handles the summary close button and only hides the summary group, so nothing is saved
    ''' or cleared.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseSummary.Click
        grpBorrowingSummary.Visible = False
    End Sub

    Private Sub btnDeleteDetailsOfBorrowings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDetailsOfBorrowings.Click
        ' Clearing the details also clears the summary table, in this order and for the same
        ' disclosure year.
        Call DeleteTableDetails(sprDetailsOfBorrowings_Sheet1, DiscloserFY, "NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12", 0)
        Call DeleteTableDetails(sprBorrowingSummary_Sheet1, DiscloserFY, "NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary", 0)
    End Sub

    Private Sub btnDeleteBondsOrDebentures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteBondsOrDebentures.Click
        Call DeleteTableDetails(sprDetailsofBondsOrDebentures_Sheet1, DiscloserFY, "NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12", 0)
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' Column 4 of the selected validation row gives the row of the cell flagged last time. The
        ' column is fixed at 0 here, while the detail handlers read it from column 5.
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' frmValidation is closed before ValidateSheet runs and shown again afterwards, so it
        ' opens only after the new pass has finished.
        frmValidation.Close()
        Call ValidateSheet(sprBorrowing_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnCloseBondsOrDebentures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseBondsOrDebentures.Click
        grpDetailsofBondsOrDebentures.Visible = False
    End Sub

    Private Sub btnPreviewPrintBondsOrDebentures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintBondsOrDebentures.Click
        ' The title joins the caption and year with no space before "For". For example, caption
        ' "Borrowings" and year "2012-13" give "BorrowingsFor F.Y.2012-13".
        Call PrintSpreadSheet(sprDetailsofBondsOrDebentures, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSaveBondsOrDebentures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveBondsOrDebentures.Click
        ' Any runtime error during the save is logged under the save routine's name, and the
        ' handler leaves through L0 without showing either message.
        On Error GoTo L1

        Call SaveHoriZontalSpreadDetailsWithHeader(sprDetailsofBondsOrDebentures_Sheet1, DiscloserFY, "[NotesBorrowingFY12 - NotesDetailsOfBondsOrDebenturesFY12]", -1)

        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "SaveHoriZontalSpreadDetails")
        Resume L0

    End Sub

    Private Sub btnCloseDetailsOfBorrowings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDetailsOfBorrowings.Click
        grpDetailsofBorrowings.Visible = False
    End Sub

    Private Sub btnPreviewDetailsOfBorrowings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewDetailsOfBorrowings.Click
        Call PrintSpreadSheet(sprDetailsOfBorrowings, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnValidateDataBondsOrDebentures_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataBondsOrDebentures.Click

        ' An empty sheet is refused before any highlight is reset or frmValidation is touched.
        If sprDetailsofBondsOrDebentures_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please, Enter data in sheet and then Validate")
            Exit Sub
        End If

        If blnValidateData Then
            ' Columns 4 and 5 of the selected validation row give the row and column of the
            ' previously flagged cell, which is reset to white before the new pass.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = System.Drawing.Color.White
        End If

        frmValidation.Close()
        Call ValidateBSDetailTable(sprDetailsofBondsOrDebentures_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataDetailsOfBorrowings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDetailsOfBorrowings.Click

        If sprDetailsOfBorrowings_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please, Enter data in sheet and then Validate")
            Exit Sub
        End If

        If blnValidateData Then
            ' Same reset as in the bonds handler, done here before the borrowings details sheet is
            ' validated.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = System.Drawing.Color.White
        End If

        frmValidation.Close()
        Call ValidateBSDetailTable(sprDetailsOfBorrowings_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

End Class
