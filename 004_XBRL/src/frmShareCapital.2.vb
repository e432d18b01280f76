' Drives a share capital disclosure form shown as an MDI child of the main window, built around
' one main grid whose rows are elements, with column 1 for the current financial year and column 2
' for the previous one. Loading relabels each row from its element name, which is kept in the
' cell's Tag, and then fills values through LoadShareCapital. Entering a cell shows that element's
' rule, definition and any note text. Button cells in rows 2 and 5 open overlay panels for classes
' of share capital and for holdings above five percent, each tied to the year of the clicked
' column. Saving goes to whichever panel is visible, and footnotes are edited per cell through a
' separate panel that sets the shared change flag.
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmShareCapital
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting MdiParent ties this form to the main window, whose size later sets the panel sizes
    ''' in the button handler.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        '  Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub

    ''' <summary>
    ''' Opens one of two overlay panels from a button cell in the main grid: row 2 opens the classes
    ''' of share capital panel, row 5 opens the shareholding panel, and other rows do nothing. The
    ''' year comes from the clicked column. A panel is set up and reloaded only when it is not
    ''' already visible, so a second click while it is open leaves its contents untouched.
    ''' </summary>
    Private Sub sprShareCapital_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprShareCapital.ButtonClicked
        Dim intRowPos As Integer
        Dim intColPos As Integer
        Dim intColLoop As Integer
        Dim intVisibleCount As Integer
        Dim sprView As New FarPoint.Win.Spread.FpSpread
        With sprShareCapital
            intRowPos = e.Row
            intColPos = e.Column
        End With
        With sprShareCapital_Sheet1
            Select Case intRowPos
                Case 2
                    With sprShareDetails
                        ' Column 1 maps to strFY and column 2 to strPreviousYear; any other column
                        ' leaves DiscloserFY holding whatever year the last click set.
                        Select Case intColPos
                            Case 1
                                DiscloserFY = strFY
                            Case 2
                                DiscloserFY = strPreviousYear

                        End Select
                        If grpShareDetails.Visible = False Then
                            ' A few lines down this location is replaced by (3, 35), which is
                            ' where the panel ends up.
                            Me.grpShareDetails.Location = New System.Drawing.Point(5, 55)
                            grpShareDetails.Visible = True
                            grpShareDetails.BringToFront()
                            ' Sizes follow the main window: a main width of 1000 gives a panel 980
                            ' wide and a grid 910 wide.
                            grpShareDetails.Width = frmMainForm.Width - 20
                            grpShareDetails.Height = frmMainForm.Height - 130
                            grpShareDetails.Location = New System.Drawing.Point(3, 35)
                            sprShareDetails.Width = grpShareDetails.Width - 70
                            grpShareDetails.Text = "Disclosure of Classes of Share Capital For FY : " + DiscloserFY
                            ClearSpread(sprShareDetails_Sheet1, 0)
                            ' lblFY must be set before LoadClassOfShareCapital runs, because the
                            ' query filters YearDetail on this label's text; swapping these two
                            ' lines would load the year shown before.
                            Me.lblFY.Text = DiscloserFY
                            LoadClassOfShareCapital()
                            intVisibleCount = 0
                            ' Columns 1 to 10 hold the equity share classes, and counting their
                            ' visible headers gives the number put in cboEquity1, so six visible
                            ' headers yield 6. Because this runs after the load, the count
                            ' replaces any value the load wrote into that box.
                            For intColLoop = 1 To 10 Step 1
                                If Me.sprShareDetails_Sheet1.ColumnHeader.Columns(intColLoop).Visible = True Then
                                    intVisibleCount += 1
                                End If
                                ' Whatever colour or note rows 51 and 27 carried is reset to white
                                ' with no note in each counted column.
                                Me.sprShareDetails_Sheet1.Cells(51, intColLoop).BackColor = Color.White
                                Me.sprShareDetails_Sheet1.Cells(51, intColLoop).Note = ""

                                Me.sprShareDetails_Sheet1.Cells(27, intColLoop).BackColor = Color.White
                                Me.sprShareDetails_Sheet1.Cells(27, intColLoop).Note = ""


                            Next
                            Me.cboEquity1.Text = intVisibleCount.ToString()
                            intVisibleCount = 0
                            ' Columns 11 to 20 hold the preference share classes and are counted
                            ' the same way into cboPreference1.
                            For intColLoop = 11 To 20 Step 1
                                If Me.sprShareDetails_Sheet1.ColumnHeader.Columns(intColLoop).Visible = True Then
                                    intVisibleCount += 1
                                End If
                                Me.sprShareDetails_Sheet1.Cells(51, intColLoop).BackColor = Color.White
                                Me.sprShareDetails_Sheet1.Cells(51, intColLoop).Note = ""

                                Me.sprShareDetails_Sheet1.Cells(27, intColLoop).BackColor = Color.White

                                Me.sprShareDetails_Sheet1.Cells(27, intColLoop).Note = ""

                            Next
                            Me.cboPreference1.Text = intVisibleCount.ToString()

                        End If
                    End With
                Case 5
                    With sprShareholding
                        ' The column-to-year mapping is the same as for row 2, read straight from
                        ' the event arguments.
                        Select Case e.Column
                            Case 1
                                DiscloserFY = strFY
                            Case 2
                                DiscloserFY = strPreviousYear
                        End Select

                        If grpShareholding.Visible = False Then
                            grpShareholding.Visible = True
                            grpShareholding.BringToFront()
                            grpShareholding.Location = New System.Drawing.Point(5, 35)

                            ' The panel is 20 narrower than the main window and the grid 20
                            ' narrower than the panel, so a width of 1000 gives 980 and 960.
                            grpShareholding.Width = frmMainForm.Width - 20
                            grpShareholding.Height = frmMainForm.Height - 130
                            sprShareholding.Width = grpShareholding.Width - 20
                            grpShareholding.Text = "Disclosure of Shareholding More Than Five Percent In Company For FY : " + DiscloserFY
                            ClearSpread1(sprShareholding_Sheet1, 0)
                            Me.lblFYSHolding.Text = DiscloserFY
                            ' The shareholding grid is filled by a shared loader from the named
                            ' source for the chosen year, while the class panel uses its own
                            ' loader below.
                            LoadHorizontalSpreadDetailsWithHeader(sprShareholding_Sheet1, DiscloserFY, "DetailsOfShareHoldingFivePercentFY12", 0)
                        End If

                    End With
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Refreshes the help boxes for the row just entered and ignores a row of -1. The element name
    ''' is read from column 0's Tag, which Load set to the untrimmed original text, so it is trimmed
    ''' here. An empty tag skips the rule and definition lookups and leaves the old text in those
    ''' boxes.
    ''' </summary>
    Private Sub sprShareCapital_EnterCell(sender As Object, e As EnterCellEventArgs) Handles sprShareCapital.EnterCell
        If e.Row = -1 Then Exit Sub
        Dim strElement As String = ""
        strElement = sprShareCapital_Sheet1.Cells(e.Row, 0).Tag.Trim()
        If strElement <> "" Then
            txtRule.Text = LoadRule(strElement, False, "ShareCapital")
            txtDefination.Text = LoadLabelDefination(strElement, False)
        End If

        ' The note box is cleared first and then shows a cell's text only when that cell in column
        ' 1 or 2 is painted PeachPuff; the column is read from the sheet's active cell, not from
        ' the event.
        txtNotetext.Text = ""
        Select Case sprShareCapital_Sheet1.ActiveColumnIndex
            Case 1
                If sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""

                    txtNotetext.Text = sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, 1).Text
                End If

            Case 2
                If sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, 2).Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' A pending change prompts only while Save is enabled, so a form opened with Save disabled
    ''' because it was already marked open never offers to save. deleteFormStatus runs on every
    ''' close, whichever branch Load took.
    ''' </summary>
    Private Sub frmShareCapital_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " + Me.Text + "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Prepares the main grid and claims the form. On Error sends any failure to the log and exits,
    ''' so an error partway through skips every later step, including the form status check at the
    ''' end.
    ''' </summary>
    Private Sub frmShareCapital_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo Err_Handler
        frmMainForm.pnlMain.Visible = True
        Me.lblShareCapital.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprShareCapital_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprShareDetails_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprShareholding_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        LockFormulaFields(sprShareCapital, 1, 2)
        Dim intLoopCounter As Integer
        Dim intCharLoopCount As Integer
        Dim strSpace As String = ""
        Dim strValue As String
        Dim intSavepos As Integer = -1
        ' Column 0 of each non-empty row holds an element name, possibly indented with leading
        ' spaces. The loop counts those spaces, stores the raw text in Tag for later lookups, and
        ' replaces the visible text with the label; a name with two leading spaces asks GetLabel
        ' for a label with a two-space prefix, so the indentation survives.
        For intLoopCounter = 0 To sprShareCapital_Sheet1.NonEmptyRowCount - 1 Step 1
            strSpace = ""
            strValue = sprShareCapital_Sheet1.Cells(intLoopCounter, 0).Text
            ' The loop stops at the first non-space, so only leading spaces count; a name made
            ' only of spaces counts every character.
            For intCharLoopCount = 0 To strValue.Length - 1 Step 1
                If strValue.Substring(intCharLoopCount, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            sprShareCapital_Sheet1.Cells(intLoopCounter, 0).Tag = strValue

            ' The row matching strSearchedElement turns yellow and is remembered; if several rows
            ' match, the last one wins.
            If strSearchedElement = strValue.Trim() Then
                sprShareCapital_Sheet1.Cells(intLoopCounter, 0).BackColor = Color.Yellow
                intSavepos = intLoopCounter
            End If

            sprShareCapital_Sheet1.Cells(intLoopCounter, 0).Text = GetLabel(strValue.Trim(), strSpace, False)

            ' Rows listed in dtMandatory get a suffix and blue text, applied after the label so
            ' the label does not overwrite the suffix.
            If dtMandatory.Select("ElementName ='" & strValue.Trim() & "'").Length > 0 Then
                sprShareCapital_Sheet1.Cells(intLoopCounter, 0).Text = sprShareCapital_Sheet1.Cells(intLoopCounter, 0).Text & " -  (Mandatory)"
                sprShareCapital_Sheet1.Cells(intLoopCounter, 0).ForeColor = Color.Blue
            End If
        Next

        ' Any other report nature leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            Me.lblShareCapital.Text = lblShareCapital.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            Me.lblShareCapital.Text = lblShareCapital.Text & " ( Consolidated )"
        End If
        ' Values are loaded only after the labels and tags are in place.
        LoadShareCapital()
        ' After loading, focus moves to the current-year cell of the searched row.
        If intSavepos <> -1 Then
            sprShareCapital_Sheet1.SetActiveCell(intSavepos, 1)
        End If

        ' When the form is already marked open, Save and Delete are disabled and the status line
        ' names where it is open; otherwise this instance registers itself, and FormClosing
        ' removes the marker.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " + UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
Exit_Err:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmShareCapital _ frmShareCapital_Load")
        Resume Exit_Err
    End Sub

    ''' <summary>
    ''' Saves whatever is on screen: the class panel takes priority over the shareholding panel, and
    ''' the main grid is saved under the [Share Capital] name only when both panels are hidden.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Err_Handler
        If grpShareDetails.Visible Then
            btnSaveClassShareCapital_Click(sender, e)
        ElseIf grpShareholding.Visible Then
            btnSaveShareHolding_Click(sender, e)
        Else
            SaveVerticleSpreadDetails(sprShareCapital_Sheet1, "[Share Capital]")
            ' The change flag is cleared only when blnSaved is True, so a close after a failed
            ' save prompts again.
            If blnSaved = True Then
                blnDataChange = False
                MsgBox("Saved Successfully")
            Else
                MsgBox("Data not Saved")
            End If
        End If
Exit_Err:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmShareCapital_btnSave_Click")
        Resume Exit_Err
    End Sub
    ''' <summary>
    ''' Fills the main grid through the shared vertical loader, then shows lblFillFrom according to
    ''' blnLoadFromSave as it stands after that call.
    ''' </summary>
    Private Sub LoadShareCapital()
        On Error GoTo Err_Handler
        LoadVerticleSpreadDetails(sprShareCapital_Sheet1, "[Share Capital]")

        If blnLoadFromSave Then
            lblFillFrom.Visible = True

        Else
            lblFillFrom.Visible = False
        End If
Exit_Err:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmShareCapital _ LoadShareCapital")
        Resume Exit_Err
    End Sub
    ''' <summary>
    ''' Fills the class panel from saved rows for this company, the current FY, the report nature
    ''' and the year shown in lblFY. Each non-empty grid row whose column 1 is not grey (224, 224,
    ''' 224) is matched by its column 0 text against ElementName. On a match, the first row found
    ''' fills columns 1 to 10 from EquityShares1Member to EquityShares10Member and columns 11 to 20
    ''' from PreferenceShares1Member to PreferenceShares10Member, with DBNull shown as empty. An
    ''' empty result leaves the grid as it was cleared.
    ''' </summary>
    Private Sub LoadClassOfShareCapital()
        On Error GoTo Err_Handler
        Dim dsShareClasses As New DataSet
        Dim dtShareClasses As New DataTable

        Dim drShareClass As DataRow
        Dim _Index As Integer = 0

        Dim intColumIndex As Integer
        Dim strElementName As String
        ' A closed or broken shared connection is replaced with a new one opened from
        ' strRegConnectionString before use.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' FY is bound to strFY even when the previous year is shown, so both years sit under the
        ' current FY and are told apart by YearDetail.
        StrSql = "Select * From [DetailsOfClassesOfShareCapitalFY12] Where CompanyID =" & intCompanyID.ToString() & " And FY = @FY And ReportType = " & intNatureOfReport.ToString() & " And YearDetail = @YearDetail Order by ID"

        Dim daShareClasses As New SqlDataAdapter(StrSql, cnDraleTix)
        ' If() puts an empty string in place of Nothing, so each parameter always carries a value.
        daShareClasses.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daShareClasses.SelectCommand.Parameters.AddWithValue("@YearDetail", If(lblFY.Text, ""))
        daShareClasses.Fill(dsShareClasses, "DetailsOfClassesOfShareCapitalFY12")
        dtShareClasses = dsShareClasses.Tables("DetailsOfClassesOfShareCapitalFY12")
        If dtShareClasses.Rows.Count > 0 Then
            _Index = 0
            For _Index = 0 To Me.sprShareDetails_Sheet1.NonEmptyRowCount - 1 Step 1
                ' Grey rows are skipped and keep whatever the clear left in them.
                If Me.sprShareDetails_Sheet1.Cells(_Index, 1).BackColor = Color.FromArgb(224, 224, 224) Then
                    Continue For
                End If
                strElementName = Me.sprShareDetails_Sheet1.Cells(_Index, 0).Text.Trim()
                If dtShareClasses.Select("ElementName='" & strElementName & "'").Length > 0 Then
                    drShareClass = dtShareClasses.Select("ElementName='" & strElementName & "'")(0)
                    ' Every matched row rewrites these two boxes, so after the loop they hold the
                    ' values of the last matched row.
                    Me.cboEquity1.Text = Trim(IIf(IsDBNull(drShareClass("NoOfEquityShare")) = True, "", drShareClass("NoOfEquityShare")))
                    Me.cboPreference1.Text = Trim(IIf(IsDBNull(drShareClass("NoOfPreferenceShare")) = True, "", drShareClass("NoOfPreferenceShare")))
                    ' Rows 90 and 103 take the stored object through Value, while all other rows
                    ' take it as Text.
                    If _Index = 90 OrElse _Index = 103 Then
                        For intColumIndex = 1 To 10 Step 1
                            sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Value = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member"))

                        Next
                        For intColumIndex = 11 To 20 Step 1
                            ' Column 13, for example, reads PreferenceShares3Member, because the
                            ' member number is the column minus 10.
                            sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Value = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member"))

                        Next
                    Else
                        For intColumIndex = 1 To 10 Step 1
                            sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Text = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member"))

                        Next
                        For intColumIndex = 11 To 20 Step 1
                            sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Text = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member"))

                        Next
                    End If
                ElseIf strElementName = "AggregateNumberOfFullyPaidUpSharesIssuedPursuantToContractsWithoutPaymentBeingReceivedInCashDuringLastFiveYears" OrElse strElementName = "AggregateNumberOfFullyPaidUpSharesIssuedByWayOfBonusSharesDuringLastFiveYears" OrElse strElementName = "AggregateNumberOfSharesBoughtBackDuringLastFiveYears" Then
                    ' The three five-year totals are tried under shorter names only when the full
                    ' name has no match. Removing the suffix turns
                    ' AggregateNumberOfSharesBoughtBackDuringLastFiveYears into
                    ' AggregateNumberOfSharesBoughtBack, which is then looked up and copied
                    ' exactly as above.
                    strElementName = Replace(strElementName, "DuringLastFiveYears", "")
                    If dtShareClasses.Select("ElementName='" & strElementName & "'").Length > 0 Then
                        drShareClass = dtShareClasses.Select("ElementName='" & strElementName & "'")(0)
                        Me.cboEquity1.Text = Trim(IIf(IsDBNull(drShareClass("NoOfEquityShare")) = True, "", drShareClass("NoOfEquityShare")))
                        Me.cboPreference1.Text = Trim(IIf(IsDBNull(drShareClass("NoOfPreferenceShare")) = True, "", drShareClass("NoOfPreferenceShare")))
                        If _Index = 90 OrElse _Index = 103 Then
                            For intColumIndex = 1 To 10 Step 1
                                sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Value = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member"))

                            Next
                            For intColumIndex = 11 To 20 Step 1
                                sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Value = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member"))

                            Next
                        Else
                            For intColumIndex = 1 To 10 Step 1
                                sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Text = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("EquityShares" & intColumIndex.ToString() & "Member"))

                            Next
                            For intColumIndex = 11 To 20 Step 1
                                sprShareDetails_Sheet1.Cells(_Index, intColumIndex).Text = IIf(IsDBNull(dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member")) = True, "", dtShareClasses.Select("ElementName='" & strElementName & "'")(0)("PreferenceShares" & (intColumIndex - 10).ToString() & "Member"))

                            Next
                        End If
                    End If
                End If

            Next
        End If
Exit_Err:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmShareCapital _ LoadClassOfShareCapital")
        Resume Exit_Err
    End Sub
    ''' <summary>
    ''' Each forward advance off the sheet adds one row, so entry can go on past the last row; a
    ''' backward advance adds nothing.
    ''' </summary>
    Private Sub sprShareDetails_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprShareDetails.Advance
        If e.AdvanceNext Then
            sprShareDetails_Sheet1.RowCount = sprShareDetails_Sheet1.RowCount + 1
        End If

    End Sub
    ''' <summary>
    ''' Hides the class panel without saving; its grid keeps the edits until the next open clears
    ''' it.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grpShareDetails.Visible = False
    End Sub


    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' Prints only the main grid, titled with the form caption and the current FY, whichever
        ' panel is open.
        PrintSpreadSheet(sprShareCapital, Me.Text + "For F.Y." + strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Opens the footnote panel for the active cell, except in label column 0. The element comes
    ''' from the row's Tag, the year from column 1 or 2, and the box starts with the cell's existing
    ''' note; for any column past 2 the year label keeps its previous text.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprShareCapital_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.Location = New Point(6, 8)
            grpFootNote.Width = 550
            grpFootNote.Height = 300
            grpFootNote.BringToFront()
            lblElementName.Text = sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprShareCapital_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprShareCapital_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If

            txtFootNote.Text = sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, sprShareCapital_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    ''' <summary>
    ''' Stores the note on whichever cell is active now, so the active cell must not change between
    ''' opening the panel and pressing OK; the change flag makes closing offer a save.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, sprShareCapital_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Removes the active cell's note and marks the form changed, just as OK does with an empty
    ''' box.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprShareCapital_Sheet1.Cells(sprShareCapital_Sheet1.ActiveRowIndex, sprShareCapital_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Hides the panel without touching the note or the change flag.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

End Class
