' Event handlers for a form that edits impairment-of-assets note data in one main grid and three
' detail grids, the detail grids sitting in group boxes that their close buttons hide. The
' form-wide delete removes the saved rows of all four grids for the current CompanyID, FY and
' ReportType in one transaction, then empties the grids. The per-grid buttons save, delete,
' preview or import cell data through shared helpers, each given the sheet, DiscloserFY and a
' table name. The save handlers report the outcome from the shared blnSaved flag as it stands
' after the helper returns. Only the main grid's validate button reruns ValidateOtherSheet before
' showing frmValidation.
Imports System.Data
Imports System.Data.SqlClient


Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmNoteImpairmentofAssets
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Removes the saved data behind all four grids; the four DELETE statements share one
    ''' transaction, which is committed only after the last of them succeeds.
    ''' </summary>
    Private Sub btnDelete_Click(sender As System.Object, e As System.EventArgs) Handles btnDelete.Click

        ' Any failure from here on jumps to L1, which logs it, rolls back the deletes that already
        ' ran and tells the user. The grids are then not cleared.
        Dim trans As SqlTransaction = Nothing
        On Error GoTo L1

        ' Answering No leaves before any connection or transaction is touched, so L1 never runs
        ' for a refusal.
        If (MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes) Then Exit Sub

        ' An already open connection is reused as it is; a Closed or Broken one is replaced by a
        ' new connection, so BeginTransaction below always runs on an open connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Until this line trans is Nothing, and that is what L1 hands to RollbackTransaction if
        ' the connection fails to open.
        trans = cnDraleTix.BeginTransaction()
        ' All four statements filter on the same three parameters, so a change to the row key has
        ' to be made in each of them.
        StrSql = "Delete From [NotesImpairmentAssets] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd As SqlCommand = New SqlCommand(StrSql, cnDraleTix, trans)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        StrSql = "Delete From [DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdSpread As SqlCommand = New SqlCommand(StrSql, cnDraleTix, trans)
        cmdSpread.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdSpread.Parameters.AddWithValue("@FY", strFY)
        cmdSpread.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdSpread.ExecuteNonQuery()

        StrSql = "Delete From [DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdSpread1 As SqlCommand = New SqlCommand(StrSql, cnDraleTix, trans)
        cmdSpread1.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdSpread1.Parameters.AddWithValue("@FY", strFY)
        cmdSpread1.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdSpread1.ExecuteNonQuery()

        StrSql = "Delete From [DetailsOfImpairmentLossRecognisedOrReversedFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdSpread2 As SqlCommand = New SqlCommand(StrSql, cnDraleTix, trans)
        cmdSpread2.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdSpread2.Parameters.AddWithValue("@FY", strFY)
        cmdSpread2.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdSpread2.ExecuteNonQuery()
        ' The commit comes only after the fourth delete, and the grids are cleared only after the
        ' commit, so on failure the screen still shows what the database keeps.
        trans.Commit()

        ' The first three grids are cleared through ClearSpread with 0; the recognised-or-reversed
        ' grid goes through ClearSpread1 instead.
        ClearSpread(sprImpairment_sheet1, 0)
        ClearSpread(sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1, 0)
        ClearSpread(SprDetailsOfPrimarySeg_Sheet1, 0)
        ClearSpread1(sprImpairmentLossRecognisedOrReversed_Sheet1)

        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information + MsgBoxStyle.OkOnly)

        lblFillFrom.Visible = False

L0:
        Exit Sub

L1:     Call LogError(Err.Description, "frmNoteImpairmentofAssets - btnDelete_Click")
        RollbackTransaction(trans, "frmNoteImpairmentofAssets - RollbackTransaction")
        MsgBox("Data could not be deleted. No data was removed.", MsgBoxStyle.Exclamation)
        ' Resume L0 clears the error and leaves through Exit Sub, so control never returns to the
        ' statement that failed.
        Resume L0

    End Sub

    ''' <summary>
    ''' Delete or Escape blank the active cell only when it is selected and not locked; pressing
    ''' Delete on a locked cell leaves its text as it is.
    ''' </summary>
    Private Sub sprImpairment_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles sprImpairment.KeyDown
        Dim intCellrow As Integer
        Dim intCellCol As Integer

        intCellrow = sprImpairment_sheet1.ActiveRowIndex
        intCellCol = sprImpairment_sheet1.ActiveColumnIndex

        If (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape) Then
            If sprImpairment_sheet1.IsSelected(intCellrow, intCellCol) = True And sprImpairment_sheet1.Cells(intCellrow, intCellCol).Locked = False Then
                sprImpairment_sheet1.Cells(intCellrow, intCellCol).ResetText()
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As System.Object, e As System.EventArgs) Handles btnRefresh.Click


        ' Choosing Cancel leaves the grid unchanged; OK goes on to the colour check below.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub

        ' Only PeachPuff cells take the note text; for any other cell nothing is written and
        ' blnDataChange keeps its value.
        If sprImpairment_sheet1.Cells(sprImpairment_sheet1.ActiveRowIndex, sprImpairment_sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprImpairment_sheet1.Cells(sprImpairment_sheet1.ActiveRowIndex, sprImpairment_sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If

    End Sub

    Private Sub btnclose_Click(sender As System.Object, e As System.EventArgs) Handles btnclose.Click
        grpDetailsOfImpairmentLosessandRevofLoss.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the reversal-of-impairment grid to its table for DiscloserFY; the message depends
    ''' only on blnSaved after the call.
    ''' </summary>
    Private Sub btnsubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnsubmit.Click
        SaveHoriZontalSpreadDetails(sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1, DiscloserFY, "DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12")

        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub BtnPrimarySave_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrimarySave.Click
        SaveHoriZontalSpreadDetails(SprDetailsOfPrimarySeg_Sheet1, DiscloserFY, "DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12")

        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

    End Sub

    ''' <summary>
    ''' Unlike the other two saves, this grid goes through the header-aware helper, with 2 as its
    ''' last argument.
    ''' </summary>
    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) Handles Button5.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprImpairmentLossRecognisedOrReversed_Sheet1, DiscloserFY, "DetailsOfImpairmentLossRecognisedOrReversedFY12", 2)

        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPrewOfReversalOfImpaimentLoss_Click(sender As System.Object, e As System.EventArgs) Handles btnPrewOfReversalOfImpaimentLoss.Click
        ' The title is joined without separators: with Me.Text "Impairment" and strFY "2012-13" it
        ' reads "ImpairmentFor F.Y.2012-13".
        PrintSpreadSheet(sprImpairmentLossAndReversalOfImpairmentLoss, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnPrewOfRecognisedOrReversed_Click(sender As System.Object, e As System.EventArgs) Handles btnPrewOfRecognisedOrReversed.Click
        PrintSpreadSheet(sprImpairmentLossRecognisedOrReversed, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnCloseRecgRecvd_Click(sender As System.Object, e As System.EventArgs) Handles btnCloseRecgRecvd.Click
        grpLosssRecogOrRevesed.Visible = False
    End Sub

    Private Sub SprDetailsOfPrimarySeg_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsOfPrimarySeg.CellDoubleClick
        ' Double-clicking column 0 does nothing on this grid and on the reversal grid; the
        ' recognised-or-reversed grid passes every column, column 0 included.
        If e.Column = 0 Then Exit Sub
        LoadExcelData(SprDetailsOfPrimarySeg_Sheet1, e.Row, e.Column)

    End Sub

    Private Sub sprImpairmentLossAndReversalOfImpairmentLoss_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprImpairmentLossAndReversalOfImpairmentLoss.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprImpairmentLossRecognisedOrReversed_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprImpairmentLossRecognisedOrReversed.CellDoubleClick
        LoadExcelData(sprImpairmentLossRecognisedOrReversed_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteReversalOfImpaimentLoss_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteReversalOfImpaimentLoss.Click
        ' Passes 1 as the last argument, as the primary-segment delete does; the
        ' recognised-or-reversed delete passes 0.
        DeleteTableDetails(sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1, DiscloserFY, "DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12", 1)
    End Sub

    Private Sub btnDeleteRecognisedOrReversed_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteRecognisedOrReversed.Click
        DeleteTableDetails(sprImpairmentLossRecognisedOrReversed_Sheet1, DiscloserFY, "DetailsOfImpairmentLossRecognisedOrReversedFY12", 0)
    End Sub

    Private Sub btnValidateData_Click(sender As System.Object, e As System.EventArgs) Handles btnValidateData.Click
        ' When blnValidateData is set, the row number is read from column 4 of frmValidation's
        ' active row, and column 0 of that row on ActiveSheet turns light blue; if the cell holds
        ' 7, cell (7, 0) gets RGB 192, 192, 255.
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = System.Drawing.Color.FromArgb((CType((192), System.Byte)), (CType((192), System.Byte)), (CType((255), System.Byte)))
        End If

        ' The read above comes before frmValidation is closed; the main grid is then validated
        ' again and the form is shown on top.
        frmValidation.Close()
        ValidateOtherSheet(sprImpairment_sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub btnValidateDataReversalOfImpaimentLoss_Click(sender As System.Object, e As System.EventArgs) Handles btnValidateDataReversalOfImpaimentLoss.Click
        ' This button only brings frmValidation forward; no validation is run first.
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnDeletePrimarySegment_Click(sender As System.Object, e As System.EventArgs) Handles btnDeletePrimarySegment.Click
        DeleteTableDetails(SprDetailsOfPrimarySeg_Sheet1, DiscloserFY, "DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12", 1)
    End Sub

    Private Sub btnPreviewPrimarySegment_Click(sender As System.Object, e As System.EventArgs) Handles btnPreviewPrimarySegment.Click
        PrintSpreadSheet(SprDetailsOfPrimarySeg, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub
    Private Sub btnClosePrimarySegment_Click(sender As System.Object, e As System.EventArgs) Handles btnClosePrimarySegment.Click
        grpDetailsOfImpairmentOfAssetsInPrimarySegment.Visible = False

    End Sub

    Private Sub btnValidateDataPrimarySegment_Click(sender As System.Object, e As System.EventArgs) Handles btnValidateDataPrimarySegment.Click
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataRecognisedOrReversed_Click(sender As System.Object, e As System.EventArgs) Handles btnValidateDataRecognisedOrReversed.Click
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click

        ' The active row is removed only while the recognised-or-reversed grid has focus; from any
        ' other control the menu item does nothing.
        If Me.ActiveControl.Equals(sprImpairmentLossRecognisedOrReversed) Then
            sprImpairmentLossRecognisedOrReversed_Sheet1.ActiveRow.Remove()
        End If


    End Sub

End Class
