' Drives a segment-reporting notes screen built from one main spread, sprNotes, and four detail
' spreads for primary segments, secondary segments, revenue by customer location and assets by
' asset location. Cell data comes in through DRALETIX loaders and through
' XBRLCostAudit.LoadExcelData on double-click. It is edited in place, through the footnote group
' box or through the txtNotetext editor, and goes out through DRALETIX save, delete, print and
' validation helpers. Shared state lives on the form and in DRALETIX: blnDataChange marks unsaved
' edits, DRALETIX.blnSaved reports each save, and DRALETIX.blnValidateData decides whether the row
' picked in frmValidation recolours cells before revalidation. Background colours act as markers:
' PeachPuff cells take long text and LightCyan cells hold RTF disclosures.
Imports FarPoint.Win.Chart
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports FarPoint.CalcEngine
Imports FarPoint.Excel
Imports FarPoint.Win
Imports FarPoint.Win.Spread.ExcelTransition
Imports FarPoint.Win.Spread.InputMap
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Partial Public Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

#Region "Notes-Segments Report"
    ''' <summary>
    ''' Fills sprNotes_Sheet1 through DRALETIX.LoadVerticleSpreadDetails, then sets the lblFillFrom
    ''' indicator. Any runtime error jumps to PROC_ERR, is logged under this method's name, and the
    ''' method exits without rethrowing.
    ''' </summary>
    Private Sub LoadSegmentReporting()
        On Error GoTo PROC_ERR
        ' The screen is identified to the loader by the enum member's name string, not by its
        ' numeric value.
        DRALETIX.LoadVerticleSpreadDetails(sprNotes_Sheet1, DRALETIX.EnumScreens.NotesSegmentReporting.ToString)
        ' lblFillFrom is shown only when DRALETIX.blnLoadFromSave is set.
        If DRALETIX.blnLoadFromSave Then
            lblFillFrom.Visible = True
            Exit Sub
        Else
            lblFillFrom.Visible = False
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        LogError(Err.Description, "FrmNotesSegmentReporting_LoadSegmentReporting")
        Resume PROC_EXIT
    End Sub
#End Region

    ''' <summary>
    ''' Prints or previews the main notes spread, titled with the form caption and the current
    ''' financial year from DRALETIX.strFY.
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprNotes, Me.Text + "For F.Y." + DRALETIX.strFY, "GalreRen XBRL")
    End Sub
    ''' <summary>
    ''' The secondary-segment title takes its year from lblFY rather than DRALETIX.strFY, so it
    ''' follows whatever year that panel label shows.
    ''' </summary>
    Private Sub btnPrintDetailsOfSecondaryStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintDetailsOfSecondaryStatement.Click
        DRALETIX.PrintSpreadSheet(SprDetailsOfSecondarySeg, Me.Text + "Details of Secondary Segment For F.Y." + lblFY.Text, "GalreRen XBRL")
    End Sub
    ''' <summary>
    ''' Opens the footnote editor for the active sprNotes cell, but not for the label column 0.
    ''' Column 1 maps to the current year and column 2 to the previous year; for any other column
    ''' lblFootNoteFY keeps whatever text it had. The cell's existing Note is loaded into
    ''' txtFootNote so it can be edited rather than retyped.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            grpFootNote.Size = New System.Drawing.Size(510, 230)
            ' The element identifier is stored in the Tag of column 0, not in its displayed text.
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = DRALETIX.strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = DRALETIX.strPreviousYear
            End If
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub
    ''' <summary>
    ''' Writes the footnote back into the Note of whichever sprNotes cell is active at click time,
    ''' so the active cell must stay the same between opening the group and pressing OK. Setting
    ''' blnDataChange marks the form as having unsaved edits.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    ''' <summary>
    ''' Clearing stores an empty Note and still counts as a data change. Cancel, by contrast, only
    ''' hides the group and leaves both the Note and blnDataChange untouched.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub
    ''' <summary>
    ''' Shows a LightCyan disclosure cell of sprNotes in frmDisclosure. Column 1 puts the current
    ''' year in the caption and column 2 the previous year. Cells of any other colour, and other
    ''' columns, do nothing.
    ''' </summary>
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " + Me.Text + " For F.Y. " + DRALETIX.strFY
                ' The cell value is assigned to Rtf as it is, so disclosure cells are expected to
                ' hold RTF markup rather than plain text.
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " + Me.Text + " For F.Y. " + DRALETIX.strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub
    ''' <summary>
    ''' After a Yes answer, deletes this company's rows for the year strFY and report type
    ''' intNatureOfReport from the main table and the four segment detail tables, then clears all
    ''' five spreads. An error stops at the failing statement and is logged; the spreads are then
    ''' not cleared and no success message appears.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo PROC_ERR
        If MsgBox("Do you want to delete All Data saved in the " & lblSegmentReport.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is replaced with a new SqlConnection built from
            ' strRegConnectionString only when it is Closed or Broken. An open connection is
            ' reused as it is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Each delete uses a new SqlCommand on the same connection and binds @FY to strFY. For
            ' example, CompanyID 5 and report type 1 give a WHERE clause on CompanyID =5, FY = @FY
            ' and ReportType = 1.
            DRALETIX.StrSql = "Delete From [NotesSegmentReporting] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Dim Cmd As New SqlClient.SqlCommand(DRALETIX.StrSql, cnDraleTix)
            Cmd.Parameters.AddWithValue("@FY", strFY)
            Cmd.ExecuteNonQuery()
            DRALETIX.StrSql = "Delete From [Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Cmd = New SqlClient.SqlCommand(DRALETIX.StrSql, cnDraleTix)
            Cmd.Parameters.AddWithValue("@FY", strFY)
            Cmd.ExecuteNonQuery()
            DRALETIX.StrSql = "Delete From [Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Cmd = New SqlClient.SqlCommand(DRALETIX.StrSql, cnDraleTix)
            Cmd.Parameters.AddWithValue("@FY", strFY)
            Cmd.ExecuteNonQuery()
            DRALETIX.StrSql = "Delete From [Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Cmd = New SqlClient.SqlCommand(DRALETIX.StrSql, cnDraleTix)
            Cmd.Parameters.AddWithValue("@FY", strFY)
            Cmd.ExecuteNonQuery()
            DRALETIX.StrSql = "Delete From [Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            Cmd = New SqlClient.SqlCommand(DRALETIX.StrSql, cnDraleTix)
            Cmd.Parameters.AddWithValue("@FY", strFY)
            Cmd.ExecuteNonQuery()
            ' The clear starts at column 1 and spans ColumnCount - 1 columns, so column 0, with
            ' its labels and Tags, survives. For example, with 3 columns, columns 1 and 2 are
            ' cleared. The True argument keeps the clear to data only, so marker colours such as
            ' PeachPuff and LightCyan stay.
            sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount - 1, True)
            DRALETIX.ClearSpread(SprDetailsOfPrimarySeg_Sheet1, 0)
            DRALETIX.ClearSpread(SprDetailsOfSecondarySeg_Sheet1, 0)
            DRALETIX.ClearSpread(SprDetailsOfCustomerBasedLoc_Sheet1, 0)
            DRALETIX.ClearSpread(SprDetailsOfCustBasedLocOfAssesst_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            ' Hiding lblFillFrom returns the label to the state LoadSegmentReporting sets when
            ' data was not loaded from a save.
            lblFillFrom.Visible = False
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        LogError(Err.Description, "FrmNotesSegmentReporting - btnDelete_Click")
        Resume PROC_EXIT
    End Sub
    ''' <summary>
    ''' Double-clicking any column except 0 passes that cell to XBRLCostAudit.LoadExcelData;
    ''' double-clicks on column 0 are ignored. The other detail spreads follow the same rule.
    ''' </summary>
    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        If e.Column = 0 Then
        Else
            XBRLCostAudit.LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub
    ''' <summary>
    ''' Any keystroke edit marks the form dirty. If the cell being edited is a PeachPuff cell in
    ''' column 1 or 2, its text is mirrored into txtNotetext; for any other cell the box is left
    ''' empty. EnterCell applies the same rule, so the box follows both typing and navigation.
    ''' </summary>
    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case (e.Column)
            Case 1
                If sprNotes_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprNotes_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub
    Private Sub SprDetailsOfPrimarySeg_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsOfPrimarySeg.CellDoubleClick
        If e.Column = 0 Then
        Else
            XBRLCostAudit.LoadExcelData(SprDetailsOfPrimarySeg_Sheet1, e.Row, e.Column)
        End If
    End Sub
    ''' <summary>
    ''' Delete or Escape resets the text of the active cell only when it is both selected and
    ''' unlocked. Locked cells, and an active cell outside the selection, are left unchanged.
    ''' </summary>
    Private Sub SprDetailsOfPrimarySeg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SprDetailsOfPrimarySeg.KeyDown
        Dim intRow As Integer = SprDetailsOfPrimarySeg_Sheet1.ActiveRowIndex
        Dim intcolumn As Integer = SprDetailsOfPrimarySeg_Sheet1.ActiveColumnIndex
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            If SprDetailsOfPrimarySeg_Sheet1.IsSelected(intRow, intcolumn) = True And SprDetailsOfPrimarySeg_Sheet1.Cells(intRow, intcolumn).Locked = False Then
                SprDetailsOfPrimarySeg_Sheet1.Cells(intRow, intcolumn).ResetText()
            End If
        End If
    End Sub
    Private Sub SprDetailsOfSecondarySeg_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsOfSecondarySeg.CellDoubleClick
        If e.Column = 0 Then
        Else
            XBRLCostAudit.LoadExcelData(SprDetailsOfSecondarySeg_Sheet1, e.Row, e.Column)
        End If
    End Sub
    ''' <summary>
    ''' Applies the same Delete/Escape reset rule to the secondary-segment sheet.
    ''' </summary>
    Private Sub SprDetailsOfSecondarySeg_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SprDetailsOfSecondarySeg.KeyDown
        Dim intRow As Integer = SprDetailsOfSecondarySeg_Sheet1.ActiveRowIndex
        Dim intcolumn As Integer = SprDetailsOfSecondarySeg_Sheet1.ActiveColumnIndex
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            If SprDetailsOfSecondarySeg_Sheet1.IsSelected(intRow, intcolumn) = True And SprDetailsOfSecondarySeg_Sheet1.Cells(intRow, intcolumn).Locked = False Then
                SprDetailsOfSecondarySeg_Sheet1.Cells(intRow, intcolumn).ResetText()

            End If
        End If
    End Sub
    ''' <summary>
    ''' Refreshes the side panes each time a cell of sprNotes is entered; a row of -1 is skipped.
    ''' The column 0 Tag supplies the element used to load both the rule text, with "Segments" as
    ''' the extra argument, and the label definition.
    ''' </summary>
    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        If e.Row = -1 Then
            Exit Sub
        End If
        Dim strval As String = ""
        strval = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
        ' With an empty Tag, txtRule and txtDefination are not reloaded and keep showing the
        ' previous element's content.
        If strval <> "" Then
            txtRule.Text = DRALETIX.LoadRule(strval, False, "Segments")
            txtDefination.Text = DRALETIX.LoadLabelDefination(strval, False)
        End If
        txtNotetext.Text = ""
        ' Uses the active cell position; a PeachPuff cell in column 1 or 2 has its text copied
        ' into txtNotetext for longer editing.
        Select Case (sprNotes_Sheet1.ActiveColumnIndex)
            Case 1
                If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Text
                End If
            Case 2
                If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Text
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Applies the Delete/Escape reset rule to sprNotes, so locked label cells stay intact.
    ''' </summary>
    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRow As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim intcolumn As Integer = sprNotes_Sheet1.ActiveColumnIndex
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            If sprNotes_Sheet1.IsSelected(intRow, intcolumn) = True And sprNotes_Sheet1.Cells(intRow, intcolumn).Locked = False Then
                sprNotes_Sheet1.Cells(intRow, intcolumn).ResetText()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Copies txtNotetext back into the active sprNotes cell after an OK/Cancel prompt; any answer
    ''' except Cancel proceeds. Only PeachPuff cells are written, so leftover text in the box cannot
    ''' land in an ordinary value cell.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves the customer-location revenue spread for the year in lblFYCustLoc into its detail
    ''' table. The last argument is -1 here, where the primary and secondary saves pass 0.
    ''' </summary>
    Private Sub btnSaveAddGeoRevenueCustLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAddGeoRevenueCustLoc.Click
        ' The outcome is read from the shared DRALETIX.blnSaved right after the call, so it reflects
        ' only this save.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(SprDetailsOfCustomerBasedLoc_Sheet1, lblFYCustLoc.Text, "[Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    ''' <summary>
    ''' Uses the same save-and-report flow for the asset-location spread, keyed by
    ''' lblFYDetailsOfAsset, and also passes -1.
    ''' </summary>
    Private Sub btnSaveAddGeoDetailsOnAssetLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAddGeoDetailsOnAssetLoc.Click
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(SprDetailsOfCustBasedLocOfAssesst_Sheet1, lblFYDetailsOfAsset.Text, "[Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    ''' <summary>
    ''' Advance fires when navigation runs past the end of the sheet. A forward move adds one row,
    ''' so a RowCount of 3 becomes 4 and entry can continue into the new row. A backward move adds
    ''' nothing.
    ''' </summary>
    Private Sub SprDetailsOfCustBasedLocOfAssesst_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprDetailsOfCustBasedLocOfAssesst.Advance
        If e.AdvanceNext Then
            SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowCount = SprDetailsOfCustBasedLocOfAssesst_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub SprDetailsOfCustBasedLocOfAssesst_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsOfCustBasedLocOfAssesst.CellDoubleClick
        If e.Column = 0 Then
        Else
            XBRLCostAudit.LoadExcelData(SprDetailsOfCustBasedLocOfAssesst_Sheet1, e.Row, e.Column)
        End If
    End Sub
    ''' <summary>
    ''' Grows the customer-location sheet by one row on a forward advance, in the same way as the
    ''' asset-location sheet.
    ''' </summary>
    Private Sub SprDetailsOfCustomerBasedLoc_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprDetailsOfCustomerBasedLoc.Advance
        If e.AdvanceNext Then
            SprDetailsOfCustomerBasedLoc_Sheet1.RowCount = SprDetailsOfCustomerBasedLoc_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub SprDetailsOfCustomerBasedLoc_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsOfCustomerBasedLoc.CellDoubleClick
        If e.Column = 0 Then
        Else
            XBRLCostAudit.LoadExcelData(SprDetailsOfCustomerBasedLoc_Sheet1, e.Row, e.Column)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the saved secondary-segment rows for the year in lblFY through
    ''' DRALETIX.DeleteTableDetails. The table name is passed here without the square brackets that
    ''' the save calls use, and the final argument is 1.
    ''' </summary>
    Private Sub btnDeleteDetailsOfSecondaryStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDetailsOfSecondaryStatement.Click
        DRALETIX.DeleteTableDetails(SprDetailsOfSecondarySeg_Sheet1, lblFY.Text, "Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12", 1)
    End Sub
    ''' <summary>
    ''' Deletes the customer-location revenue rows for the year in lblFYCustLoc, in the same way.
    ''' </summary>
    Private Sub btnDeleteAddGeoRevenueCustLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAddGeoRevenueCustLoc.Click
        DRALETIX.DeleteTableDetails(SprDetailsOfCustomerBasedLoc_Sheet1, lblFYCustLoc.Text, "Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12", 1)
    End Sub
    ''' <summary>
    ''' Deletes the asset-location rows for the year in lblFYDetailsOfAsset, in the same way.
    ''' </summary>
    Private Sub btnDeleteAddGeoDetailsOnAssetLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAddGeoDetailsOnAssetLoc.Click
        DRALETIX.DeleteTableDetails(SprDetailsOfCustBasedLocOfAssesst_Sheet1, lblFYDetailsOfAsset.Text, "Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12", 1)
    End Sub
    ''' <summary>
    ''' When DRALETIX.blnValidateData is set, the row picked in frmValidation gives a row index in
    ''' its column 4, and column 0 of that row on ActiveSheet is tinted RGB(192,192,255). The
    ''' validation window is then closed, sprNotes_Sheet1 is revalidated through
    ''' DRALETIX.ValidateOtherSheet, and the window is shown and brought to the front again.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If DRALETIX.blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        DRALETIX.ValidateOtherSheet(sprNotes_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub
    ''' <summary>
    ''' Prints the primary-segment spread, titled with the year in lblFinYear.
    ''' </summary>
    Private Sub btnPreviewDetailsOfPrimarySegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewDetailsOfPrimarySegment.Click
        DRALETIX.PrintSpreadSheet(SprDetailsOfPrimarySeg, Me.Text + " Details of Primary Segment For F.Y." + lblFinYear.Text, "GalreRen XBRL")
    End Sub
    ''' <summary>
    ''' Saves the primary-segment spread under the year in lblFinYear with 0 as the last argument,
    ''' then reports the outcome from DRALETIX.blnSaved.
    ''' </summary>
    Private Sub btnSaveDetailsofPrimarySegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDetailsofPrimarySegment.Click
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(SprDetailsOfPrimarySeg_Sheet1, lblFinYear.Text, "[Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12]", 0)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    ''' <summary>
    ''' Revalidates the primary-segment details for DiscloserFY. It keeps the same close, validate
    ''' and show order as btnValidateData_Click, after first resetting the cell flagged in the
    ''' validation list.
    ''' </summary>
    Private Sub btnValidateDataDetailsOfPrimarySegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDetailsOfPrimarySegment.Click
        If DRALETIX.blnValidateData = True Then
            ' The flagged cell is reset to White and the column 0 cell of that row gets the
            ' highlight colour. This runs only while DRALETIX.blnValidateData is True.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = System.Drawing.Color.White
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        DRALETIX.ValidateOtherDetailTable(SprDetailsOfPrimarySeg_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    ''' <summary>
    ''' Only shows frmValidation and brings it to the front, with no revalidation or recolouring.
    ''' </summary>
    Private Sub btnValidateDataAddGeoRevenueCustLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    ''' <summary>
    ''' Closing only hides PanelLocOfAssets; its spread keeps its contents.
    ''' </summary>
    Private Sub btnCloseAddGeoDetailsOnAssetLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseAddGeoDetailsOnAssetLoc.Click
        PanelLocOfAssets.Visible = False
    End Sub
    ''' <summary>
    ''' Like the customer-location counterpart, this only brings frmValidation forward.
    ''' </summary>
    Private Sub btnValidateDataAddGeoDetailsOnAssetLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    ''' <summary>
    ''' Deletes the primary-segment rows for the year in lblFinYear, with 1 as the final argument
    ''' like the other detail deletes.
    ''' </summary>
    Private Sub btnDeleteDetailsofPrimarySegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDetailsofPrimarySegment.Click
        DRALETIX.DeleteTableDetails(SprDetailsOfPrimarySeg_Sheet1, lblFinYear.Text, "Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12", 1)
    End Sub
    ''' <summary>
    ''' Hides the primary-segment panel and leaves its data in place.
    ''' </summary>
    Private Sub btnCloseDetailsofPrimarySegment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDetailsofPrimarySegment.Click
        PanelPrimarySegment.Visible = False
    End Sub
    Private Sub btnCloseDetailsOfSecondaryStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDetailsOfSecondaryStatement.Click
        PanelSecSegment.Visible = False
    End Sub
    ''' <summary>
    ''' Secondary-segment counterpart of the primary validation handler. It uses the column 4 row
    ''' and column 5 column from frmValidation, then revalidates SprDetailsOfSecondarySeg_Sheet1 for
    ''' DiscloserFY.
    ''' </summary>
    Private Sub btnValidateDataDetailsOfSecondaryStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDetailsOfSecondaryStatement.Click
        If DRALETIX.blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = System.Drawing.Color.White
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        DRALETIX.ValidateOtherDetailTable(SprDetailsOfSecondarySeg_Sheet1, DiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    Private Sub btnCloseAddGeoRevenueCustLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseAddGeoRevenueCustLoc.Click
        PanelCustBaseOnCustLocation.Visible = False
    End Sub
    ''' <summary>
    ''' Saves the secondary-segment spread under the year in lblFY, with 0 as the last argument like
    ''' the primary save.
    ''' </summary>
    Private Sub btnSaveDetailsOfSecondaryStatement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDetailsOfSecondaryStatement.Click
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(SprDetailsOfSecondarySeg_Sheet1, lblFY.Text, "[Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12]", 0)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    ''' <summary>
    ''' Prints the customer-location revenue spread, titled with the year in lblFYCustLoc.
    ''' </summary>
    Private Sub btnPreviewAddGeoRevenueCustLoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewAddGeoRevenueCustLoc.Click
        DRALETIX.PrintSpreadSheet(SprDetailsOfCustomerBasedLoc, Me.Text + " Additional Geographical Disclosure Of Revenue From Customers Based On Customer Location For F.Y." + lblFYCustLoc.Text, "GalreRen XBRL")
    End Sub
    Private Sub sprNotes_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick
    End Sub
    Private Sub SprDetailsOfCustBasedLocOfAssesst_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsOfCustBasedLocOfAssesst.CellClick
    End Sub
    ''' <summary>
    ''' Keeps column 4 as the sum of columns 2 and 3 in the same row whenever either of them
    ''' changes. Val turns non-numeric text into 0 and a leading number into that number, so 120 and
    ''' 30 give 150, and 120 with "abc" gives 120. Edits made directly to column 4 are not
    ''' recalculated.
    ''' </summary>
    Private Sub SprDetailsOfCustBasedLocOfAssesst_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles SprDetailsOfCustBasedLocOfAssesst.Change
        If e.Column = 2 Or e.Column = 3 Then
            SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells(e.Row, 4).Value = Val(SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells(e.Row, 2).Value) + Val(SprDetailsOfCustBasedLocOfAssesst_Sheet1.Cells(e.Row, 3).Value)
        End If
    End Sub
End Class
