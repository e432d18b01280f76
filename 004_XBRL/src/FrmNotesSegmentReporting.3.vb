' Gives the notes spread for segment reporting, where buttons in rows 8, 10, 12 and 14 open a
' detail panel for the year chosen by the clicked column. On Load and on the first opening of the
' primary and secondary panels, column 0 of each sheet is rewritten from raw element names into
' display labels, with the name kept in the cell Tag and mandatory elements marked. The detail
' sheets are cleared and refilled on every click, while the labels are set only once. Save,
' closing and Load share blnDataChange and the form-status calls, which let only one open copy of
' the form save or delete.
Partial Public Class FrmNotesSegmentReporting
    Inherits System.Windows.Forms.Form

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub

    Private Sub sprNotes_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.ButtonClicked
        ' Both wide panels are hidden first, so at most one of them is visible after a click; the
        ' customer-location and asset panels are not hidden here.
        Me.PanelSecSegment.Visible = False
        PanelPrimarySegment.Visible = False
        ' Column 1 selects strFY and column 2 selects strPreviousYear; any other column keeps the
        ' DiscloserFY left by the previous click.
        Select Case e.Column
            Case 1
                DiscloserFY = strFY
            Case 2
                DiscloserFY = strPreviousYear
        End Select

        ' A click in any row other than 8, 10, 12 or 14 opens nothing and leaves both wide panels
        ' hidden.
        If e.Row = 8 Then
            PanelPrimarySegment.Location = New Point(5, 70)
            PanelPrimarySegment.Visible = True
            PanelPrimarySegment.BringToFront()
            ' The panel follows the main form's width, and the spread is kept 40 pixels narrower
            ' so it fits inside the panel.
            PanelPrimarySegment.Width = frmMainForm.Width - 20
            SprDetailsOfPrimarySeg.Width = PanelPrimarySegment.Width - 40
            lblFinYear.Text = DiscloserFY

            ' Runs once per form instance because it overwrites column 0 with display text; a
            ' second pass would read that text back as if it were the element name.
            If blnloadLabel1 = False Then
                Dim strSpaces As String = ""
                Dim intR As Integer
                Dim intC As Integer
                Dim strLabel As String
                For intR = 0 To SprDetailsOfPrimarySeg_Sheet1.NonEmptyRowCount - 1
                    strSpaces = ""
                    strLabel = SprDetailsOfPrimarySeg_Sheet1.Cells(intR, 0).Text
                    ' Counts leading spaces to keep the row's indentation; for "   Revenue" the
                    ' loop adds three spaces and stops at R. An all-space label yields one space
                    ' per character.
                    For intC = 0 To strLabel.Length - 1
                        If Not strLabel.Substring(intC, 1) = " " Then
                            Exit For
                        End If
                        strSpaces = strSpaces & " "
                    Next

                    SprDetailsOfPrimarySeg_Sheet1.Cells(intR, 0).Tag = strLabel.Trim     'to store element name as tag

                    ' Highlights the row whose element matches the one searched for, compared
                    ' after trimming.
                    If strSearchedElement = strLabel.Trim Then
                        SprDetailsOfPrimarySeg_Sheet1.Cells(intR, 0).BackColor = Color.Yellow
                    End If

                    SprDetailsOfPrimarySeg_Sheet1.Cells(intR, 0).Text = GetLabel(strLabel.Trim, strSpaces, False)

                    'mandatory element
                    If dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then
                        ' A row is marked when its trimmed name matches an ElementName in
                        ' dtMandatory, and the suffix is added after the GetLabel text.
                        SprDetailsOfPrimarySeg_Sheet1.Cells(intR, 0).Text = SprDetailsOfPrimarySeg_Sheet1.Cells(intR, 0).Text & " -  (Mandatory)"
                    End If
                Next

                blnloadLabel1 = True
            End If

            ' The sheet is cleared and refilled on every click, so switching between column 1 and
            ' column 2 reloads the same sheet for the other year while the labels stay as they
            ' were first set.
            ClearSpread(SprDetailsOfPrimarySeg_Sheet1, 0)

            LoadHorizontalSpreadDetailsWithHeader(SprDetailsOfPrimarySeg_Sheet1, DiscloserFY, "[Notes - Segments - DetailsOfPrimaryReportableSegmentsFY12]", -1)

        ElseIf e.Row = 10 Then
            PanelSecSegment.Location = New Point(5, 70)
            PanelSecSegment.Visible = True
            PanelSecSegment.BringToFront()
            PanelSecSegment.Width = frmMainForm.Width - 20
            SprDetailsOfSecondarySeg.Width = PanelSecSegment.Width - 40
            lblFY.Text = DiscloserFY

            ' This is the same one-time label pass as for the primary sheet, but it is guarded by
            ' its own flag.
            If blnloadLabel2 = False Then
                Dim strSpaces As String = ""
                Dim intR As Integer
                Dim intC As Integer
                Dim strLabel As String
                For intR = 0 To SprDetailsOfSecondarySeg_Sheet1.NonEmptyRowCount - 1
                    strSpaces = ""
                    strLabel = SprDetailsOfSecondarySeg_Sheet1.Cells(intR, 0).Text
                    For intC = 0 To strLabel.Length - 1
                        If Not strLabel.Substring(intC, 1) = " " Then
                            Exit For
                        End If
                        strSpaces = strSpaces & " "
                    Next

                    SprDetailsOfSecondarySeg_Sheet1.Cells(intR, 0).Tag = strLabel.Trim     'to store element name as tag

                    If strSearchedElement = strLabel.Trim Then
                        SprDetailsOfSecondarySeg_Sheet1.Cells(intR, 0).BackColor = Color.Yellow
                    End If

                    SprDetailsOfSecondarySeg_Sheet1.Cells(intR, 0).Text = GetLabel(strLabel.Trim, strSpaces, False)

                    'mandatory element
                    If dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then
                        SprDetailsOfSecondarySeg_Sheet1.Cells(intR, 0).Text = SprDetailsOfSecondarySeg_Sheet1.Cells(intR, 0).Text & " -  (Mandatory)"
                    End If
                Next
                blnloadLabel2 = True
            End If

            ClearSpread(SprDetailsOfSecondarySeg_Sheet1, 0)

            LoadHorizontalSpreadDetailsWithHeader(SprDetailsOfSecondarySeg_Sheet1, DiscloserFY, "[Notes - Segments - DetailsOfSecondaryReportableSegmentsFY12]", -1)

        ElseIf e.Row = 12 Then

            ' This panel has a fixed position and size, unlike the primary and secondary panels
            ' that follow the main form's width.
            PanelCustBaseOnCustLocation.Visible = True
            PanelCustBaseOnCustLocation.Left = 30
            PanelCustBaseOnCustLocation.Top = 176
            PanelCustBaseOnCustLocation.Width = 771
            PanelCustBaseOnCustLocation.Height = 240
            PanelCustBaseOnCustLocation.BringToFront()
            lblFYCustLoc.Text = DiscloserFY

            ClearSpread(SprDetailsOfCustomerBasedLoc_Sheet1, 0)

            LoadHorizontalSpreadDetailsWithHeader(SprDetailsOfCustomerBasedLoc_Sheet1, DiscloserFY, "[Notes - Segments - DetailsOFRevenueFromCustomersBasedOnCustomerLocationFY12]", -1)

        ElseIf e.Row = 14 Then
            PanelLocOfAssets.Visible = True
            PanelLocOfAssets.Left = 95
            PanelLocOfAssets.Top = 179
            PanelLocOfAssets.Width = 747
            PanelLocOfAssets.Height = 285
            PanelLocOfAssets.BringToFront()
            lblFYDetailsOfAsset.Text = DiscloserFY

            ClearSpread(SprDetailsOfCustBasedLocOfAssesst_Sheet1, 0)
            LoadHorizontalSpreadDetailsWithHeader(SprDetailsOfCustBasedLocOfAssesst_Sheet1, DiscloserFY, "[Notes - Segments - DetailsOfOnAssetsBasedOnLocationOfAssetsFY12]", -1)
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any error is logged and shown to the user before the sub exits.
        On Error GoTo L1

        ' Success is read from blnSaved after the call, not from a return value.
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesSegmentReporting")
        ' The change flag is cleared only when the save succeeded.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "FrmNotesSegmentReporting _ btnSave_Click")
        MsgBox("Data Not Saved: " & Err.Description)
        Resume L0

    End Sub

    Private Sub FrmNotesSegmentReporting_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are unsaved changes and saving is allowed; when Load
        ' has disabled btnSave because the form is open elsewhere, the form closes without asking.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
                ' If blnDataChange is still True, the save did not succeed, so closing is
                ' cancelled and deleteFormStatus is skipped, leaving the status entry in place
                ' while the form stays open.
                If blnDataChange Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Reached whenever closing goes ahead, including when the user answers No.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub FrmNotesSegmentReporting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        lblSegmentReport.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        ' Moves the status label to the left edge and keeps its vertical position.
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        ' The form and every sheet's gray area take the same colour from intRed, intGreen and
        ' intBlue.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDetailsOfCustBasedLocOfAssesst_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDetailsOfCustomerBasedLoc_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDetailsOfPrimarySeg_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDetailsOfSecondarySeg_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        Dim intR As Integer
        Dim intC As Integer
        Dim strSpaces As String = ""
        Dim strLabel As String
        Dim rowindex As Integer = -1
        ' This is the same label pass as on the detail sheets, except that the Tag keeps the
        ' untrimmed text with its leading spaces and mandatory rows are also coloured blue.
        For intR = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strSpaces = ""
            strLabel = sprNotes_Sheet1.Cells(intR, 0).Text
            For intC = 0 To strLabel.Length - 1
                If Not strLabel.Substring(intC, 1) = " " Then
                    Exit For
                End If
                strSpaces = strSpaces & " "
            Next

            sprNotes_Sheet1.Cells(intR, 0).Tag = strLabel 'assign element name as tag

            If strSearchedElement = strLabel.Trim Then
                sprNotes_Sheet1.Cells(intR, 0).BackColor = Color.Yellow
                ' If several rows match, the last one becomes the active cell.
                rowindex = intR
            End If
            sprNotes_Sheet1.Cells(intR, 0).Text = GetLabel(strLabel.Trim, strSpaces, False)

            'mandatory element
            If dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(intR, 0).Text = sprNotes_Sheet1.Cells(intR, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(intR, 0).ForeColor = Color.Blue
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblSegmentReport.Text = lblSegmentReport.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblSegmentReport.Text = lblSegmentReport.Text & " ( Consolidated )"
        End If
        LoadSegmentReporting()

        If rowindex <> -1 Then
            ' Runs after LoadSegmentReporting, so the searched row is selected with column 1
            ' active.
            sprNotes_Sheet1.SetActiveCell(rowindex, 1)
        End If

        ' When GetFormStatus reports the form as already open, this copy cannot save or delete;
        ' otherwise setFormStatus registers it, and FormClosing later undoes that through
        ' deleteFormStatus.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False

            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
L0:
        Exit Sub
' Load errors are only logged; unlike btnSave_Click, no message box is shown.
L1:
        LogError(Err.Description, " FrmNotesSegmentReporting _ FrmNotesSegmentReporting_Load")
        Resume L0
    End Sub

End Class
