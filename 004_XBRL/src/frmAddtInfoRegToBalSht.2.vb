' A data-entry form for additional balance-sheet disclosures. The main grid holds one element per
' row, with the current year's value in column 1 and the previous year's in column 2. Three
' sub-grids (MSMED, shareholding and acquisition of investments) open from buttons in that grid.
' Load turns each row's raw element text into a label and stores the raw text in the cell's Tag,
' which the cell, footnote and rule handlers later read back. Unsaved edits are tracked in the
' shared blnDataChange flag, and save results come back in the shared blnSaved flag. The form
' claims a shared form status on load and releases it on close.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Drawing.Printing
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Partial Public Class frmAddtInfoRegToBalSht
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first so the controls exist, and MDIParent is then set so the
    ''' form opens inside the main window.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Me.MDIParent = frmMainForm
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Rows 28, 46 and 120 hold the buttons that open the sub-grids. Column 1 picks the current
    ''' year (strFY) and column 2 the previous year (strPreviousYear). DiscloserFY is set before the
    ''' visibility check, so it changes even when the group is already open; an open MSMED or
    ''' acquisition grid is then loaded again when its year label differs. Each sub-grid's Save and
    ''' Delete use the year label of its own group.
    ''' </summary>
    Private Sub sprAdditionalInfoRelBaSheet1_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAdditionalInfoRelBaSheet1.ButtonClicked
        Select Case e.Row
            Case 28
                Dim spread As FpSpread = sprMSMED
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                ' The grid is reloaded only when the group is hidden or shows another year.
                ' Clicking the same year's button while the group is open keeps any unsaved edits
                ' in sprMSMED.
                If grpMSMED.Visible = False OrElse lblFY2.Text <> DiscloserFY Then
                    grpMSMED.Visible = True
                    grpMSMED.Left = 5
                    grpMSMED.Top = 70
                    grpMSMED.Height = 582
                    grpMSMED.Width = (frmMainForm.Width) - 20
                    sprMSMED.Width = grpMSMED.Width - 40
                    grpMSMED.BringToFront()
                    grpMSMED.Text = "Details of disclosures required under MSMED Act 2006  For FY : " & DiscloserFY
                    lblFY2.Text = DiscloserFY
                    ' Clearing first means no text from the year shown before stays behind in
                    ' cells that the load does not fill.
                    ClearSpread1(sprMSMED_Sheet1)
                    LoadHorizontalSpreadDetailsWithHeader(sprMSMED_Sheet1, DiscloserFY, "NotesDetailsMSMEDFY12", -1)
                End If
            Case 46
                Dim spread As FpSpread = sprShareHolding
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                ' Unlike the other two groups, this one only checks visibility. While it is open,
                ' choosing the other year leaves lblFYShareHolder, the title and the loaded data
                ' as they were.
                If grpShareHolding.Visible = False Then
                    grpShareHolding.Visible = True
                    grpShareHolding.Width = (frmMainForm.Width) - 20

                    grpShareHolding.BringToFront()
                    grpShareHolding.Left = 5
                    grpShareHolding.Top = 54
                    grpShareHolding.Height = 599
                    grpShareHolding.Text = "Details of shareholding pattern of promoters and public For FY : " & DiscloserFY
                    lblFYShareHolder.Text = DiscloserFY
                    LoadShareHoldingDetails()

                End If
            Case 120
                Dim spread As FpSpread = sprAcquisition
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select

                ' This mirrors the MSMED check, with lblFY recording which year the acquisition
                ' grid currently holds.
                If grpAcquisition.Visible = False OrElse lblFY.Text <> DiscloserFY Then
                    grpAcquisition.Visible = True
                    grpAcquisition.Width = (frmMainForm.Width) - 20
                    sprAcquisition.Width = grpAcquisition.Width - 40
                    grpAcquisition.BringToFront()
                    grpAcquisition.Left = 5
                    grpAcquisition.Top = 177
                    grpAcquisition.Height = 347
                    grpAcquisition.Text = "Acquisition and disposal of investments For FY : " & DiscloserFY
                    lblFY.Text = DiscloserFY
                    ClearSpread1(sprAcquisition_Sheet1)
                    LoadHorizontalSpreadDetailsWithHeader(sprAcquisition_Sheet1, DiscloserFY, "NotesAcquisitionDisposalInvestmentsFY12", -1)

                End If
        End Select
    End Sub
    ''' <summary>
    ''' Only cell Text is blanked, from row k through the last non-empty row, across every column.
    ''' Rows, notes, tags and colours are kept. The For bound is evaluated once, so blanking cells
    ''' does not shorten the range mid-loop. For example, with 5 non-empty rows and k = 2, rows 2 to
    ''' 4 are cleared. If k is at or past the non-empty count, nothing is cleared.
    ''' </summary>
    Public Sub ClearSpread1(ByRef Spread As SheetView, Optional ByVal k As Integer = 0)
        Dim i As Integer
        Dim j As Integer
        For i = k To Spread.NonEmptyRowCount - 1
            For j = 0 To Spread.ColumnCount - 1
                Spread.Cells(i, j).Text = ""
            Next
        Next

    End Sub
    ''' <summary>
    ''' The grid is written to the table, and the outcome is read from the shared blnSaved flag. Any
    ''' runtime error is logged and swallowed with no message, so a caller such as FormClosing
    ''' carries on regardless.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHandler
        SaveVerticleSpreadDetails(sprAdditionalInfoRelBaSheet1_Sheet1, "[AdditionalDetailsBalanceSheet]")
        ' The changed flag is reset only when the save succeeded.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
CleanExit:
        Exit Sub
ErrHandler:
        Errors.LogError(Err.Description, "frmAddinfoRegToBalsht_btnSave_Click")
        Resume CleanExit
    End Sub

    ''' <summary>
    ''' lblFillFrom's visibility follows the shared blnLoadFromSave flag as it stands right after
    ''' the load call.
    ''' </summary>
    Private Sub LoadAdditionalDetailsBalanceSheet()
        On Error GoTo ErrHandler
        LoadVerticleSpreadDetails(sprAdditionalInfoRelBaSheet1_Sheet1, "AdditionalDetailsBalanceSheet")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
CleanExit:
        Exit Sub
ErrHandler:
        Errors.LogError(Err.Description, "frmAddtInfoRegToBalSht _ LoadAdditionalDetailsBalanceSheet")
        Resume CleanExit
    End Sub

    ''' <summary>
    ''' The save prompt appears only when there are unsaved changes and Save is enabled, which means
    ''' this instance registered the form status. Answering Yes runs the normal save. Closing is
    ''' never cancelled, whatever the save outcome.
    ''' </summary>
    Private Sub frmAddtInfoRegToBalSht_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then btnSave_Click(sender, e)
        End If
        ' The form status is released on every close.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmAddtInfoRegToBalSht_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler

        frmMainForm.pnlMain.Visible = True
        lblAddDetailsBalanceSheet.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        ' The form background and the grids' gray areas share one RGB colour taken from the shared
        ' intRed, intGreen and intBlue values.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprAcquisition_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprAdditionalInfoRelBaSheet1_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprMSMED_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)


        Dim i As Int32
        Dim j As Integer
        Dim strTag As String
        Dim strTab As String = ""

        LockFormulaFields(sprAdditionalInfoRelBaSheet1, 1, 2)
        Dim intRowIndex As Integer = -1
        ' Column 0 starts out holding each element name, possibly led by spaces. The leading
        ' spaces are counted into strTab and passed to GetLabel to keep the indentation. For
        ' example, "  Foo" gives a two-space strTab, Tag "  Foo" and lookup key "Foo". The raw
        ' text goes to Tag before the visible text is replaced, because later handlers trim Tag to
        ' get the element name.
        For i = 0 To sprAdditionalInfoRelBaSheet1_Sheet1.NonEmptyRowCount - 1
            strTab = ""
            strTag = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, 0).Text
            For j = 0 To strTag.Length - 1
                If strTag.Substring(j, 1) <> " " Then Exit For
                strTab = strTab & " "
            Next
            sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, 0).Tag = strTag
            ' The row whose element matches the searched element is highlighted. If several rows
            ' match, the last one is used for the active cell.
            If strSearchedElement = strTag.Trim Then
                sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intRowIndex = i
            End If
            sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, 0).Text = GetLabel(strTag.Trim, strTab, False)
            ' A row counts as mandatory when dtMandatory has any row with that ElementName. Such
            ' rows get a suffix and blue text.
            If dtMandatory.Select("ElementName ='" & strTag.Trim & "'").Length > 0 Then
                sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, 0).Text = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If

        Next
        ' Only the Standalone and Consolidated values change the title; any other value leaves it
        ' unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblAddDetailsBalanceSheet.Text = lblAddDetailsBalanceSheet.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblAddDetailsBalanceSheet.Text = lblAddDetailsBalanceSheet.Text & " ( Consolidated )"
        End If
        ' Saved values are loaded only after every row's Tag and label are set. The cursor then
        ' moves to the searched row's current-year cell.
        LoadAdditionalDetailsBalanceSheet()
        If intRowIndex <> -1 Then sprAdditionalInfoRelBaSheet1_Sheet1.SetActiveCell(intRowIndex, 1)

        ' If the form status is already held, this copy becomes read-only: Save and Delete are
        ' disabled and a red notice is shown. Otherwise this instance registers itself.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If

CleanExit:
        Exit Sub

ErrHandler:
        Errors.LogError(Err.Description, "frmAddtInfoRegToBalSht_Load")
        Resume CleanExit
    End Sub

    Private Sub sprAdditionalInfoRelBaSheet1_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprAdditionalInfoRelBaSheet1.EnterCell
        ' Header cells report -1 for the row or column and are ignored.
        If e.Row = -1 Or e.Column = -1 Then Exit Sub
        Dim ElementName As String = ""
        ElementName = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(e.Row, 0).Tag.Trim
        If ElementName <> "" Then
            ' The rule and definition panes are refreshed from the trimmed Tag, so only rows with
            ' an element name change them.
            txtRule.Text = LoadRule(ElementName, False, "AdditionalDisclosuresOnBalanceSheet")
            txtDefination.Text = LoadLabelDefination(ElementName, False)
        End If
        txtNotetext.Text = ""
        ' PeachPuff marks a cell whose long text is edited in txtNotetext. Its text is copied
        ' there when the cell is entered, and the box is emptied for any other cell.
        Select Case sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex
            Case 1
                If sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, 1).Text
                End If
            Case 2
                If sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, 2).Text
                End If
        End Select

    End Sub
    ''' <summary>
    ''' Label cells in column 0 take no footnote. The year label follows the active column, and the
    ''' cell's existing note is shown for editing.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        lblElementName.Text = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, 0).Tag
        If sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        txtFootNote.Text = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex).Note

    End Sub

    ''' <summary>
    ''' The note is written to whichever cell is active when OK is clicked, and the form is marked
    ''' as changed.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub
    ''' <summary>
    ''' Clearing sets the active cell's note to empty, closes the panel and marks the form as
    ''' changed.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, _
                                                  sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprAdditionalInfoRelBaSheet1, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandler
        ' Anything but Yes leaves the data untouched.
        If MsgBox("Do you want to delete All Data saved in the " & lblAddDetailsBalanceSheet.Text & "?", _
          MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        ' The shared connection is recreated and opened only when it is closed or broken;
        ' otherwise the open one is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Each of the four deletes removes rows for the current company, strFY and report type. A
        ' Nothing year is sent as an empty string. The deletes run one after another, so an error
        ' midway is logged, earlier deletes stay done and later ones do not run.
        StrSql = "Delete From [AdditionalDetailsBalanceSheet] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()

        StrSql = "Delete From [NotesAcquisitionDisposalInvestmentsFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdDelete = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()


        StrSql = "Delete From [NotesDetailsMSMEDFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdDelete = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()

        StrSql = "Delete From [AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmdDelete = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()

        Dim i As Integer
        Dim j As Integer
        ' Every row is cleared from column 1 onward, so the labels in column 0 survive.
        For i = 0 To sprAdditionalInfoRelBaSheet1_Sheet1.RowCount - 1
            For j = 1 To sprAdditionalInfoRelBaSheet1_Sheet1.ColumnCount - 1
                sprAdditionalInfoRelBaSheet1_Sheet1.Cells(i, j).Text = ""
            Next
        Next

        ClearSpread1(sprAcquisition_Sheet1)

        ClearSpread1(sprMSMED_Sheet1)

        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False

CleanExit:
        Exit Sub
ErrHandler:
        Errors.LogError(Err.Description, "frmAddtInfoRegToBalSht - btnDelete_Click")
        Resume CleanExit
    End Sub

    ''' <summary>
    ''' Any keystroke in the main grid marks unsaved changes. For PeachPuff cells, the cell text is
    ''' mirrored into txtNotetext as the user types.
    ''' </summary>
    Private Sub sprAdditionalInfoRelBaSheet1_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprAdditionalInfoRelBaSheet1.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprAdditionalInfoRelBaSheet1_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprAdditionalInfoRelBaSheet1_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprAdditionalInfoRelBaSheet1_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub
    Private Sub sprAdditionalInfoRelBaSheet1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprAdditionalInfoRelBaSheet1.KeyDown
        Dim row As Integer = sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex
        Dim col As Integer = sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex
        ' Delete or Escape blanks the active cell only if it is selected and unlocked, so locked
        ' formula cells are kept.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprAdditionalInfoRelBaSheet1_Sheet1.IsSelected(row, col) = True And sprAdditionalInfoRelBaSheet1_Sheet1.Cells(row, col).Locked = False Then
                sprAdditionalInfoRelBaSheet1_Sheet1.Cells(row, col).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After the user confirms, the text box is copied back only into a PeachPuff cell. Any other
    ''' active cell is left unchanged and the form is not marked as changed.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprAdditionalInfoRelBaSheet1_Sheet1.Cells(sprAdditionalInfoRelBaSheet1_Sheet1.ActiveRowIndex, sprAdditionalInfoRelBaSheet1_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Closing only hides the group. Its data stays in the grid, so reopening the same year does
    ''' not reload it.
    ''' </summary>
    Private Sub btnClose_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        grpAcquisition.Visible = False
    End Sub

    Private Sub btnPreviewPrintAcquisition_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintAcquisition.Click
        PrintSpreadSheet(sprAcquisition, "Acquisition and disposal of investments For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSaveAcquisition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAcquisition.Click
        ' Saves under the year the grid was loaded for (lblFY), not necessarily strFY.
        SaveHoriZontalSpreadDetailsWithHeader(sprAcquisition_Sheet1, lblFY.Text, "NotesAcquisitionDisposalInvestmentsFY12", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    Private Sub btnCloseMSMED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseMSMED.Click
        grpMSMED.Visible = False
    End Sub

    Private Sub btnPreviewPrintMSMED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintMSMED.Click
        PrintSpreadSheet(sprMSMED, "Details of disclosures required under MSMED Act 2006  : For F.Y." & lblFY2.Text, "GalreRen XBRL")
    End Sub

    Private Sub btnSaveMSMED_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveMSMED.Click
        ' Saves under the year the grid was loaded for (lblFY2), not necessarily strFY.
        SaveHoriZontalSpreadDetailsWithHeader(sprMSMED_Sheet1, lblFY2.Text, "NotesDetailsMSMEDFY12", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    ''' <summary>
    ''' When the user moves forward past the last cell, one row is added so entry can continue on a
    ''' new row.
    ''' </summary>
    Private Sub sprAcquisition_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprAcquisition.Advance
        If e.AdvanceNext = True Then sprAcquisition_Sheet1.RowCount = sprAcquisition_Sheet1.RowCount + 1
    End Sub


End Class
