' Shows the impairment-of-assets note as a vertical sheet with a current-year column and a
' previous-year column, and saves and loads its values through DRALETIX under the key
' "NotesImpairmentAssets". On load, each row's raw element name is kept in the Tag of its column-0
' cell before the visible text is replaced by a display label. Later handlers read the name back
' from that Tag to look up rules and definitions and to label the footnote box. Buttons on rows 3,
' 6 and 9 open overlay groups holding horizontal sheets for the chosen year. Edits and footnote
' changes set blnDataChange, which the closing handler checks before offering a save, and a
' form-status record disables saving when the form is reported as already open.
Partial Public Class frmNoteImpairmentofAssets
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Row and column of the cell the footnote box was opened for, set only by the insert-footnote
    ''' menu handler and read by btnOk and btnClear, so those buttons act on that cell even if the
    ''' active cell moves meanwhile; both stay 0 until the menu is first used.
    ''' </summary>
    Private intFootNoteRow As Integer
    Private intFootNoteCol As Integer

    Public Sub New()
        InitializeComponent()
        ' The form opens as a child window of frmMainForm, and Load sizes its labels and overlay
        ' groups from that window's width.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Any runtime error is logged and the user is told the data was not saved.
        On Error GoTo Error_Renamed
        ' A failed save is reported through DRALETIX.blnSaved rather than raised here, so both
        ' outcomes need the check below.
        DRALETIX.SaveVerticleSpreadDetails(sprImpairment_sheet1, "NotesImpairmentAssets")
        ' blnSaved is the outcome flag set by SaveVerticleSpreadDetails.
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
Exit_Sub:
        Exit Sub
Error_Renamed:
        LogError(Err.Description, "frmNoteImpairmentofAssets _ btnSave_Click")
        MsgBox("Data Not Saved")
        ' Resume clears the error state and leaves through the single exit label.
        Resume Exit_Sub

    End Sub
    ''' <summary>
    ''' Fills the value cells from stored data. Load calls this only after the labels are replaced,
    ''' because the raw names needed later are already held in Tag. Errors are logged without a
    ''' message box.
    ''' </summary>
    Private Sub LoadImpairmentofAssests()
        On Error GoTo Error_Renamed
        DRALETIX.LoadVerticleSpreadDetails(sprImpairment_sheet1, "NotesImpairmentAssets")
        ' Whether lblFillFrom is shown follows DRALETIX.blnLoadFromSave as the load call leaves
        ' it.
        If DRALETIX.blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False

        End If
Exit_Sub:
        Exit Sub
Error_Renamed:
        LogError(Err.Description, "frmImpairmentofAssests _ LoadImpairmentofAssests")
        Resume Exit_Sub

    End Sub

    Private Sub frmNoteImpairmentofAssets_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The save prompt appears only after an edit or footnote change. deleteFormStatus runs
        ' whenever the form actually closes, whether or not the user saves.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Call btnSave_Click(sender, e)
                If DRALETIX.blnSaved = False Then
                    ' A failed save cancels the close, keeping the unsaved edits on screen, and
                    ' skips deleteFormStatus below.
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Reached on every close that is not cancelled above, including when the user answers No.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' The steps run in order: colours, then column-0 labels, then the stored values, then placing
    ''' the active cell on a searched row, and finally the form-status check.
    ''' </summary>
    Private Sub frmImpairmentofAssets_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo Error_Renamed

        frmMainForm.pnlMain.Visible = True
        lblImpairment.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width



        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        ' The same shared RGB colour is applied to the form and to the gray areas of all four
        ' sheets.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprImpairment_sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDetailsOfPrimarySeg_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprImpairmentLossRecognisedOrReversed_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        Dim intRow As Integer
        Dim i As Integer
        Dim strElementName As String
        Dim ws As String = ""
        ' -1 means no row matched strSearchedElement, so no active cell is set after loading.
        Dim intSearchedElementRow As Integer = -1


        ' For each non-empty row, the leading spaces of the raw name form the indent ws. For
        ' example, "   ProfitLoss" gives ws of three spaces, and GetLabel receives "ProfitLoss"
        ' with that indent.
        For intRow = 0 To sprImpairment_sheet1.NonEmptyRowCount - 1
            ws = ""
            strElementName = sprImpairment_sheet1.Cells.Get(intRow, 0).Text
            ' Counting stops at the first non-space character, so an empty name gives ws = "" and
            ' a name made only of spaces gives ws equal to the whole string.
            For i = 0 To strElementName.Length - 1
                If strElementName.Substring(i, 1) = " " Then
                    ws = ws & " "
                Else
                    Exit For
                End If
            Next
            ' The untrimmed raw name is kept here. EnterCell and the footnote menu trim it before
            ' use.
            sprImpairment_sheet1.Cells.Get(intRow, 0).Tag = strElementName

            ' A matching row is highlighted yellow. If several rows match, the last one is the row
            ' made active after loading.
            If strSearchedElement = strElementName.Trim Then
                sprImpairment_sheet1.Cells.Get(intRow, 0).BackColor = Color.Yellow
                intSearchedElementRow = intRow
            End If
            sprImpairment_sheet1.Cells.Get(intRow, 0).Text = DRALETIX.GetLabel(strElementName.Trim, ws, False)

            ' Any row of dtMandatory whose ElementName equals the trimmed name marks the label
            ' with " -  (Mandatory)" in blue.
            If DRALETIX.dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprImpairment_sheet1.Cells.Get(intRow, 0).Text = sprImpairment_sheet1.Cells.Get(intRow, 0).Text & " -  (Mandatory)"
                sprImpairment_sheet1.Cells.Get(intRow, 0).ForeColor = Color.Blue
            End If
        Next
        ' Any other report nature leaves the caption unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblImpairment.Text = lblImpairment.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblImpairment.Text = lblImpairment.Text & " ( Consolidated )"
        End If
        Call LoadImpairmentofAssests()
        If intSearchedElementRow <> -1 Then
            ' Column 1 is activated so the user lands on the current-year value of the searched
            ' element.
            sprImpairment_sheet1.SetActiveCell(intSearchedElementRow, 1)
        End If

        ' When the form is reported as open elsewhere, Save and Delete are disabled and a red
        ' notice names UserCompName. Otherwise this form records its own status.
        If DRALETIX.GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            Call setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
Exit_Sub:
        Exit Sub
Error_Renamed:
        LogError(Err.Description, "frmImpairmentofAssets_Load")

        Resume Exit_Sub
    End Sub


    Private Sub sprImpairment_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImpairment.ButtonClicked

        ' Column 1 picks the current year and column 2 the previous year. Any other column leaves
        ' DiscloserFY at its last value.
        Select Case e.Column
            Case 1
                DiscloserFY = strFY
            Case 2
                DiscloserFY = strPreviousYear
        End Select

        ' Rows 3, 6 and 9 each open their own overlay group at (3, 67), 20 pixels narrower than
        ' the main window. Other rows only update DiscloserFY.
        If e.Row = 3 Then 'Details of impairment
            grpDetailsOfImpairmentLosessandRevofLoss.Location = New Point(3, 67)
            grpDetailsOfImpairmentLosessandRevofLoss.Visible = True
            grpDetailsOfImpairmentLosessandRevofLoss.BringToFront()
            grpDetailsOfImpairmentLosessandRevofLoss.Width = frmMainForm.Width - 20
            sprImpairmentLossAndReversalOfImpairmentLoss.Width = grpDetailsOfImpairmentLosessandRevofLoss.Width - 20
            lblFY.Text = DiscloserFY

            ' The label pass runs only while blnLoadLabel1 is False and then sets it. A second
            ' pass would feed display labels back into GetLabel as element names.
            If blnLoadLabel1 = False Then
                Dim intRow As Integer
                Dim i As Integer
                Dim strElementName As String
                Dim ws As String = ""


                For intRow = 0 To sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.NonEmptyRowCount - 1
                    ws = ""
                    strElementName = sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.Cells.Get(intRow, 0).Text
                    'For Indentation ie empty space 
                    ' of label
                    For i = 0 To strElementName.Length - 1
                        If strElementName.Substring(i, 1) = " " Then
                            ws = ws & " "
                        Else
                            Exit For
                        End If
                    Next
                    sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.Cells.Get(intRow, 0).Tag = strElementName
                    If strSearchedElement = strElementName.Trim Then
                        sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.Cells.Get(intRow, 0).BackColor = Color.Yellow
                    End If
                    sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.Cells.Get(intRow, 0).Text = DRALETIX.GetLabel(strElementName.Trim, ws, False)
                    If DRALETIX.dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                        sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.Cells.Get(intRow, 0).Text = sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1.Cells.Get(intRow, 0).Text & " -  (Mandatory)"

                    End If
                Next
                blnLoadLabel1 = True
            End If
            ' The sheet is cleared and then refilled for DiscloserFY under the FY12 detail key, so
            ' reopening with the other column switches the year shown.
            ClearSpread(sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1, 0)
            LoadHorizontalSpreadDetails(sprImpairmentLossAndReversalOfImpairmentLoss_Sheet1, DiscloserFY, "DetailsOfImpairmentLossAndReversalOfImpairmentLossFY12")
        ElseIf e.Row = 6 Then 'Impairment of assets in primary segment
            grpDetailsOfImpairmentOfAssetsInPrimarySegment.Location = New Point(3, 67)
            grpDetailsOfImpairmentOfAssetsInPrimarySegment.Visible = True
            grpDetailsOfImpairmentOfAssetsInPrimarySegment.BringToFront()
            grpDetailsOfImpairmentOfAssetsInPrimarySegment.Width = frmMainForm.Width - 20
            lblFinYear.Text = DiscloserFY
            If blnLoadLabel2 = False Then
                Dim intRow As Integer
                Dim i As Integer
                Dim strElementName As String
                Dim ws As String = ""

                For intRow = 0 To SprDetailsOfPrimarySeg_Sheet1.NonEmptyRowCount - 1
                    ws = ""
                    strElementName = SprDetailsOfPrimarySeg_Sheet1.Cells.Get(intRow, 0).Text
                    'For Indentation ie empty space 
                    ' of label
                    For i = 0 To strElementName.Length - 1
                        If strElementName.Substring(i, 1) = " " Then
                            ws = ws & " "
                        Else
                            Exit For
                        End If
                    Next
                    SprDetailsOfPrimarySeg_Sheet1.Cells.Get(intRow, 0).Tag = strElementName
                    If strSearchedElement = strElementName.Trim Then
                        SprDetailsOfPrimarySeg_Sheet1.Cells.Get(intRow, 0).BackColor = Color.Yellow
                    End If
                    SprDetailsOfPrimarySeg_Sheet1.Cells.Get(intRow, 0).Text = DRALETIX.GetLabel(strElementName.Trim, ws, False)
                    If DRALETIX.dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                        SprDetailsOfPrimarySeg_Sheet1.Cells.Get(intRow, 0).Text = SprDetailsOfPrimarySeg_Sheet1.Cells.Get(intRow, 0).Text & " -  (Mandatory)"

                    End If
                Next
                blnLoadLabel2 = True
            End If
            ClearSpread(SprDetailsOfPrimarySeg_Sheet1, 0)
            LoadHorizontalSpreadDetails(SprDetailsOfPrimarySeg_Sheet1, DiscloserFY, "DetailsOfImpairmentOfAssetsInPrimarySegmentDisclosureFormatFY12")
        ElseIf e.Row = 9 Then
            ' 3)Reversal of impairment loss recognised or reversed in the statement of profit and loss in respect of each class of assets:
            grpLosssRecogOrRevesed.Location = New Point(3, 67)
            grpLosssRecogOrRevesed.Visible = True
            grpLosssRecogOrRevesed.BringToFront()
            grpLosssRecogOrRevesed.Width = frmMainForm.Width - 20
            sprImpairmentLossRecognisedOrReversed.Width = grpLosssRecogOrRevesed.Width - 20
            lblFincYear.Text = DiscloserFY
            ' This sheet has no label pass. ClearSpread1 blanks column 0 as well before the
            ' header-aware load refills it.
            ClearSpread1(sprImpairmentLossRecognisedOrReversed_Sheet1)
            LoadHorizontalSpreadDetailsWithHeader(sprImpairmentLossRecognisedOrReversed_Sheet1, DiscloserFY, "DetailsOfImpairmentLossRecognisedOrReversedFY12", 2)

        End If
    End Sub
    ''' <summary>
    ''' Sets the text of every column to "" in rows 0 to NonEmptyRowCount - 1. The bound is read
    ''' once when the For loop starts, so clearing cells does not shorten the loop.
    ''' </summary>
    Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intRow As Integer
        Dim intcol As Integer
        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intcol = 0 To Spread.ColumnCount - 1
                Spread.Cells.Get(intRow, intcol).Text = ""
            Next
        Next
    End Sub

    Private Sub sprImpairment_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprImpairment.CellDoubleClick
        ' A double-click on a value column hands the sheet and cell position to
        ' XBRLCostAudit.LoadExcelData. The label column is ignored.
        If e.Column <> 0 Then
            Call XBRLCostAudit.LoadExcelData(sprImpairment_sheet1, e.Row, e.Column)
        End If
    End Sub


    ''' <summary>
    ''' Every edit marks the form as changed and blanks txtNotetext. Text returns only when the
    ''' edited cell in column 1 or 2 is coloured PeachPuff.
    ''' </summary>
    Private Sub sprImpairment_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprImpairment.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                'bckcolor = peachpuff , load text to txtNotetext
                If (sprImpairment_sheet1.Cells.Get(e.Row, 1).BackColor = System.Drawing.Color.PeachPuff) Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprImpairment_sheet1.Cells.Get(e.Row, 1).Text()
                End If
            Case 2
                'bckcolor = peachpuff , load text to txtNotetext
                If (sprImpairment_sheet1.Cells.Get(e.Row, 2).BackColor = System.Drawing.Color.PeachPuff) Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprImpairment_sheet1.Cells.Get(e.Row, 2).Text()
                End If
        End Select
    End Sub

    Private Sub sprImpairment_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprImpairment.EnterCell
        Dim strElementName As String
        ' Row -1 is skipped. For any other row, the rule and definition panes are filled from the
        ' raw element name kept in Tag.
        If e.Row <> -1 Then
            strElementName = ""
            strElementName = sprImpairment_sheet1.Cells(e.Row, 0).Tag.Trim
            If strElementName <> "" Then
                txtRule.Text = DRALETIX.LoadRule(strElementName, False, "Impairment")
                txtDefination.Text = DRALETIX.LoadLabelDefination(strElementName, False)
            End If
            'Load note text
            txtNotetext.Text = ""

            ' The note pane follows the active column, 1 or 2, and shows the cell's text only when
            ' it is coloured PeachPuff.
            Select Case sprImpairment_sheet1.ActiveColumnIndex
                Case 1
                    If (sprImpairment_sheet1.Cells.Get(sprImpairment_sheet1.ActiveRowIndex, 1).BackColor = System.Drawing.Color.PeachPuff) Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprImpairment_sheet1.Cells.Get(sprImpairment_sheet1.ActiveRowIndex, 1).Text()
                    End If
                Case 2
                    If (sprImpairment_sheet1.Cells.Get(sprImpairment_sheet1.ActiveRowIndex, 2).BackColor = System.Drawing.Color.PeachPuff) Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprImpairment_sheet1.Cells.Get(sprImpairment_sheet1.ActiveRowIndex, 2).Text()
                    End If
            End Select

        End If
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title joins the form caption with the current financial year only.
        PrintSpreadSheet(sprImpairment, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply only to value columns. The chosen cell is remembered in the two fields,
        ' the year label follows its column, and the box is preloaded with any existing note.
        If sprImpairment_sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            intFootNoteRow = sprImpairment_sheet1.ActiveRowIndex
            intFootNoteCol = sprImpairment_sheet1.ActiveColumnIndex
            lblElementName.Text = sprImpairment_sheet1.Cells(sprImpairment_sheet1.ActiveRowIndex, 0).Tag.trim
            If sprImpairment_sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprImpairment_sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprImpairment_sheet1.Cells(sprImpairment_sheet1.ActiveRowIndex, sprImpairment_sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell the footnote box was opened for.
        sprImpairment_sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True ' Declare at top of the form
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clear empties the remembered cell's note. Like OK, it marks the form as changed, while
        ' Cancel only hides the box.
        sprImpairment_sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub


    Private Sub ViewDiscloToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewDiscloToolStripMenuItem.Click
        ' Only row 0 opens frmDisclosure. The cell's value is assigned as RTF, and the title
        ' carries the year of the active column.
        If sprImpairment_sheet1.ActiveRowIndex = 0 Then
            If sprImpairment_sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                frmDisclosure.rtxtDisclosure.Rtf = sprImpairment_sheet1.Cells.Get(sprImpairment_sheet1.ActiveRowIndex, 1).Value
            ElseIf sprImpairment_sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprImpairment_sheet1.Cells.Get(sprImpairment_sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub
End Class
