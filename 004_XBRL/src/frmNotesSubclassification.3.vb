' Drives the main notes grid and its detail panels for the current and previous financial year. A
' button in certain rows either opens a detail group box on this form or hands a year and a group
' number to frmNotesSubclasificationOne. Edits mark the form dirty and recompute the row 98 totals
' from rows 96 and 97 plus a stored opening value. Load builds the indented labels that EnterCell
' later reads back through each label cell's Tag, then registers the form's open status, which
' FormClosing clears. Shared flags such as DiscloserFY, blnDataChange and blnSaved carry state
' between the handlers and the save routines.
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

Partial Public Class frmNotesSubclassification
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The clicked row picks the view: column 1 means the current year (strFY) and column 2 the
    ''' previous year. Rows 15, 107, 114, 145 and 147 hand off to frmNotesSubclasificationOne with
    ''' group numbers 1, 6, 7, 8 and 9. Rows 79, 83, 88 and 94 open a group box on this form. A
    ''' click in any other column leaves the year variable as it was. For example, clicking row 79,
    ''' column 2 sets DiscloserFY to strPreviousYear and hides btnValidateProducing.
    ''' </summary>
    Private Sub sprNotesSubclassification_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotesSubclassification.ButtonClicked
        Dim sprDetailProducingProertiesFilter As New FarPoint.Win.Spread.FpSpread
        Select Case e.Row
            Case 15
                Select Case e.Column
                    Case 1
                        frmDiscloserFY = strFY
                    Case 2
                        frmDiscloserFY = strPreviousYear
                End Select
                ' The group number and frmDiscloserFY are both assigned before Show, so they
                ' already hold this click's values when the second form is shown or brought
                ' forward.
                intGroupBoxVisibleNo = 1
                frmNotesSubclasificationOne.Show()
                frmNotesSubclasificationOne.BringToFront()
            Case 79
                ' The filter variable is pointed at this panel's spread so that the With block
                ' below clears that spread's active sheet.
                sprDetailProducingProertiesFilter = sprDetailProducingProerties
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                        ' The validate button is offered only when the panel shows the current
                        ' year; the previous-year branch hides it.
                        btnValidateProducing.Visible = True
                    Case 2
                        DiscloserFY = strPreviousYear
                        btnValidateProducing.Visible = False
                End Select
                ' The panel is set up and loaded only while it is hidden. A second click while it
                ' is open changes DiscloserFY but leaves the title, label and grid as they were,
                ' and only hides the main views again.
                If grpDetailProducingProerties.Visible = False Then
                    grpDetailProducingProerties.Visible = True
                    grpDetailProducingProerties.BringToFront()
                    grpDetailProducingProerties.Location = New System.Drawing.Point(6, 0)
                    grpDetailProducingProerties.Size = New System.Drawing.Size(1011, 228)
                    grpDetailProducingProerties.Text = "Disclosure of details of Producing Properties  For FY : " & DiscloserFY
                    lblFY2.Text = DiscloserFY
                    With sprDetailProducingProertiesFilter
                        Dim tmpSheetOne As FarPoint.Win.Spread.SheetView = .ActiveSheet
                        ' The active sheet is cleared with argument 0 and then assigned back to
                        ' the spread.
                        ClearSpread(tmpSheetOne, 0)
                        .ActiveSheet = tmpSheetOne
                    End With
                    Dim intRow As Integer
                    ' Column 1 is painted white for rows 0 to NonEmptyRowCount - 2. With 5
                    ' non-empty rows, rows 0 to 3 are reset and row 4 keeps its colour.
                    For intRow = 0 To sprDetailProducingProerties_Sheet1.NonEmptyRowCount - 2
                        sprDetailProducingProerties_Sheet1.Cells(intRow, 1).BackColor = Drawing.Color.White
                    Next
                    ' The opening element is populated first. The saved values for DiscloserFY are
                    ' then read from the producing-properties table into the same sheet.
                    PopulateOpeningProducingElement()
                    LoadHorizontalSpreadDetailsWithHeader(sprDetailProducingProerties_Sheet1, DiscloserFY, "[NotesSubclassificationFY12-DetailProducingProertiesFY12]", -1)
                End If
                ' The main grid and the side boxes are hidden in every panel case, even when the
                ' panel was already visible. btnCloseDetailProducingProerties shows them again.
                sprNotesSubclassification.Visible = False
                GroupBox3.Visible = False
                GroupBox4.Visible = False
                grpText.Visible = False
            Case 83
                sprDetailProducingProertiesFilter = SprDisclosurePreproducingPropertiesThird
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                        btnValidatePreProducing.Visible = True
                    Case 2
                        DiscloserFY = strPreviousYear
                        btnValidatePreProducing.Visible = False
                End Select
                If grpDisclosurePreproducingPropertiesThird.Visible = False Then
                    grpDisclosurePreproducingPropertiesThird.Visible = True
                    grpDisclosurePreproducingPropertiesThird.BringToFront()
                    grpDisclosurePreproducingPropertiesThird.Location = New System.Drawing.Point(1, 65)
                    grpDisclosurePreproducingPropertiesThird.Size = New System.Drawing.Size(1011, 285)
                    grpDisclosurePreproducingPropertiesThird.Text = "Disclosure of details of Preproducing Properties For FY : " & DiscloserFY
                    lblFY3.Text = DiscloserFY

                    ' This panel clears, populates and loads before recolouring. The white reset
                    ' therefore runs over every non-empty row of the freshly loaded sheet, in
                    ' columns 1 and 8.
                    ClearSpread(SprDisclosurePreproducingPropertiesThird_Sheet1, 0)
                    PopulateOpeningPreproducingElement()
                    LoadPreproducingProperty()
                    Dim intRow As Integer
                    For intRow = 0 To SprDisclosurePreproducingPropertiesThird_Sheet1.NonEmptyRowCount - 1
                        SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRow, 1).BackColor = Drawing.Color.White
                        SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(intRow, 8).BackColor = Drawing.Color.White
                    Next
                End If
                sprNotesSubclassification.Visible = False
                GroupBox3.Visible = False
                GroupBox4.Visible = False
                grpText.Visible = False
            Case 88
                sprDetailProducingProertiesFilter = sprLoansAndAdvances
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                If grpLoansAndAdvances.Visible = False Then
                    grpLoansAndAdvances.Visible = True
                    grpLoansAndAdvances.BringToFront()
                    grpLoansAndAdvances.Location = New System.Drawing.Point(1, 70)
                    grpLoansAndAdvances.Size = New System.Drawing.Size(1011, 587)
                    ' Width overrides the 1011 set by Size just above, and the spread is kept 20
                    ' pixels narrower. With a main form 1200 wide, the group box is 1160 and the
                    ' spread 1140.
                    grpLoansAndAdvances.Width = frmMainForm.Width - 40
                    sprLoansAndAdvances.Width = grpLoansAndAdvances.Width - 20
                    grpLoansAndAdvances.Text = "Loans and advances For FY : " & DiscloserFY
                    lblFY4.Text = DiscloserFY

                    With sprDetailProducingProertiesFilter
                        Dim tmpSheetOne As FarPoint.Win.Spread.SheetView = .ActiveSheet
                        ' Unlike the other panels, this one clears through ClearSpread1 and loads
                        ' with 1 as the last argument instead of -1.
                        ClearSpread1(tmpSheetOne, 0)
                        .ActiveSheet = tmpSheetOne
                    End With
                    LoadHorizontalSpreadDetailsWithHeader(sprLoansAndAdvances_Sheet1, DiscloserFY, "[NotesSubclassificationFY12-LoansAndAdvancesFY12]", 1)
                End If
                sprNotesSubclassification.Visible = False
                GroupBox3.Visible = False
                GroupBox4.Visible = False
                grpText.Visible = False
            Case 94
                sprDetailProducingProertiesFilter = SprLongTermTradeReceivables
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                If GrpLongTermTradeReceivables.Visible = False Then
                    GrpLongTermTradeReceivables.Visible = True
                    GrpLongTermTradeReceivables.BringToFront()
                    GrpLongTermTradeReceivables.Location = New System.Drawing.Point(0, 122)
                    GrpLongTermTradeReceivables.Size = New System.Drawing.Size(1012, 343)
                    GrpLongTermTradeReceivables.Width = frmMainForm.Width - 40
                    SprLongTermTradeReceivables.Width = GrpLongTermTradeReceivables.Width - 20
                    GrpLongTermTradeReceivables.Text = "Classification of long-term trade receivables For FY : " & DiscloserFY
                    lblFY5.Text = DiscloserFY
                    ' Here the sheet is cleared directly with argument 1, without going through
                    ' the spread's ActiveSheet.
                    ClearSpread(SprLongTermTradeReceivables_Sheet1, 1)
                    LoadHorizontalSpreadDetailsWithHeader(SprLongTermTradeReceivables_Sheet1, DiscloserFY, "[NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12]", -1)
                End If
                sprNotesSubclassification.Visible = False
                GroupBox3.Visible = False
                GroupBox4.Visible = False
                grpText.Visible = False
            Case 107
                Select Case e.Column
                    Case 1
                        frmDiscloserFY = strFY
                    Case 2
                        frmDiscloserFY = strPreviousYear
                End Select
                intGroupBoxVisibleNo = 6
                frmNotesSubclasificationOne.Show()
                frmNotesSubclasificationOne.BringToFront()
            Case 114
                Select Case e.Column
                    Case 1
                        frmDiscloserFY = strFY
                    Case 2
                        frmDiscloserFY = strPreviousYear
                End Select
                intGroupBoxVisibleNo = 7
                frmNotesSubclasificationOne.Show()
                frmNotesSubclasificationOne.BringToFront()
            Case 145
                Select Case e.Column
                    Case 1
                        frmDiscloserFY = strFY
                    Case 2
                        frmDiscloserFY = strPreviousYear
                End Select
                intGroupBoxVisibleNo = 8
                frmNotesSubclasificationOne.Show()
                frmNotesSubclasificationOne.BringToFront()
            Case 147
                Select Case e.Column
                    Case 1
                        frmDiscloserFY = strFY
                    Case 2
                        frmDiscloserFY = strPreviousYear
                End Select
                intGroupBoxVisibleNo = 9
                frmNotesSubclasificationOne.Show()
                frmNotesSubclasificationOne.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Every edit sets blnDataChange, which FormClosing checks before offering to save. PeachPuff
    ''' cells have their text mirrored into txtNotetext. Edits to rows 96 or 97 recompute row 98 in
    ''' the same column.
    ''' </summary>
    Private Sub sprNotesSubclassification_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotesSubclassification.EditChange
        blnDataChange = True
        ' Clearing first means that editing a cell that is not PeachPuff leaves the note text box
        ' empty.
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprNotesSubclassification_Sheet1.Cells(e.Row, 1).BackColor = Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotesSubclassification_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprNotesSubclassification_Sheet1.Cells(e.Row, 2).BackColor = Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotesSubclassification_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
        ' decOpening stays 0 when the query fails or returns nothing, and the row 98 total is
        ' still written with it.
        Dim decOpening As Double = 0.0
        If (e.Row = 96 Or e.Row = 97) And e.Column = 1 Then
            Try
                decOpening = 0.0
                ' The opening value comes from the long-term trade receivables table for the fixed
                ' member name. ReportType is appended as an integer, and @FY and @YearDetail are
                ' bound below. For column 1 both parameters are strFY.
                StrSql = "Select LongTermTradeReceivables From [NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12]" _
                & " Where FY =@FY And YearDetail=@YearDetail And  ReportType=" & intNatureOfReport.ToString _
                & " And MemberName='ClassificationOfAssetsBasedOnSecurityMember'"
                CheckDBConnection()
                sqlCmdDRALETIX = New SqlCommand(StrSql, cnDraleTix)
                sqlCmdDRALETIX.Parameters.AddWithValue("@FY", If(strFY, ""))
                sqlCmdDRALETIX.Parameters.AddWithValue("@YearDetail", If(strFY, ""))
                ' When no row matches, ExecuteScalar returns Nothing, which IsNullOrEmpty treats
                ' as empty, so the opening stays 0.
                Dim strOpening As String = sqlCmdDRALETIX.ExecuteScalar

                If String.IsNullOrEmpty(strOpening) = False Then
                    decOpening = Convert.ToDouble(strOpening)
                End If
            Catch ex As Exception
                Errors.LogError(ex.Message, "frmNotesSubclassification_sprNotesSubclassification_EditChange")
            End Try
            ' Val turns empty or non-numeric cells into 0. If row 96 holds 100, row 97 holds 50
            ' and the opening is 25, row 98 becomes 175.
            sprNotesSubclassification_Sheet1.Cells(98, 1).Value = Val(sprNotesSubclassification_Sheet1.Cells(96, 1).Value) + Val(sprNotesSubclassification_Sheet1.Cells(97, 1).Value) + decOpening
        End If
        If (e.Row = 96 Or e.Row = 97) And e.Column = 2 Then
            Try
                decOpening = 0.0
                StrSql = "Select LongTermTradeReceivables From [NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12]" _
                & " Where FY =@FY And YearDetail=@YearDetail And  ReportType=" & intNatureOfReport.ToString _
                & " And MemberName='ClassificationOfAssetsBasedOnSecurityMember'"
                CheckDBConnection()
                sqlCmdDRALETIX = New SqlCommand(StrSql, cnDraleTix)
                sqlCmdDRALETIX.Parameters.AddWithValue("@FY", If(strFY, ""))
                ' The column 2 total uses the same FY but the previous year as YearDetail, so each
                ' column adds its own year's opening.
                sqlCmdDRALETIX.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
                Dim strOpening As String = sqlCmdDRALETIX.ExecuteScalar

                If String.IsNullOrEmpty(strOpening) = False Then
                    decOpening = Convert.ToDouble(strOpening)
                End If
            Catch ex As Exception
                Errors.LogError(ex.Message, "frmNotesSubclassification_sprNotesSubclassification_EditChange")
            End Try
            ' Column 2 total is computed the same way, using the previous-year opening read just
            ' above.
            sprNotesSubclassification_Sheet1.Cells(98, 2).Value = Val(sprNotesSubclassification_Sheet1.Cells(96, 2).Value) + Val(sprNotesSubclassification_Sheet1.Cells(97, 2).Value) + decOpening
        End If
    End Sub

    ''' <summary>
    ''' Row -1 is the header area and is ignored. Otherwise the element name for the row drives the
    ''' rule and definition panes, and PeachPuff cells fill the note text box.
    ''' </summary>
    Private Sub sprNotesSubclassification_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotesSubclassification.EnterCell
        If e.Row = -1 Then
            Exit Sub
        End If
        Dim strElementName As String = ""
        ' The Tag holds the raw, space-indented label that Load stored for every non-empty row.
        ' Trimming it gives the element name passed to LoadRule and LoadLabelDefination.
        strElementName = sprNotesSubclassification_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, False, "SubclassificationAndNotesOnLiabilitiesAndAssets")
            txtDefination.Text = LoadLabelDefination(strElementName, False)
        End If
        txtNotetext.Text = ""
        ' This branch reads the sheet's active row and column rather than e.Row and e.Column, and
        ' mirrors the same PeachPuff rule as EditChange.
        Select Case sprNotesSubclassification_Sheet1.ActiveColumnIndex
            Case 1
                If sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, 1).BackColor = Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, 1).Text
                End If
            Case 2
                If sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, 2).BackColor = Drawing.Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, 2).Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' The user is asked to save only if something changed and Save is enabled. Save is disabled
    ''' when the form was already open elsewhere. deleteFormStatus runs whatever the answer,
    ''' including after a save.
    ''' </summary>
    Private Sub frmNotesSubclassification_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The FormClosingEventArgs is passed through as the EventArgs of the save handler.
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmNotesSubclassification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ER
        frmMainForm.pnlMain.Visible = True
        Me.lblReserveAndSurplus.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width

        ' One theme colour from intRed, intGreen and intBlue is applied to this form and to the
        ' gray areas of every sheet here and on frmNotesSubclasificationOne.
        Me.BackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprDetailProducingProerties_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        SprDisclosurePreproducingPropertiesThird_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprLoansAndAdvances_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        SprLongTermTradeReceivables_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprNotesSubclassification_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        frmNotesSubclasificationOne.sprBankBalance_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        frmNotesSubclasificationOne.SprClassificationInventories_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        frmNotesSubclasificationOne.sprDisclosureBreakupofProvisionsFirst_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        frmNotesSubclasificationOne.SprForeignBanksBalance_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        frmNotesSubclasificationOne.SprTradeReceivables_Sheet1.GrayAreaBackColor = Drawing.Color.FromArgb(intRed, intGreen, intBlue)

        ' Columns 1 and 2 of the main grid are passed to LockFormulaFields; KeyDown later refuses
        ' to clear locked cells.
        LockFormulaFields(sprNotesSubclassification, 1, 2)

        Dim intRow As Integer
        Dim intCol As Integer
        Dim strLabel As String
        Dim strIndentation As String = ""
        Dim intSearchedElementRow As Integer = -1
        ' For each row, the leading spaces of the label are counted and the raw label is kept in
        ' the Tag. The text is then replaced by GetLabel's output with that indentation. For
        ' example, "  Loans" gives an indentation of two spaces and a Tag of "  Loans".
        For intRow = 0 To sprNotesSubclassification_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            strLabel = sprNotesSubclassification_Sheet1.Cells(intRow, 0).Text
            For intCol = 0 To strLabel.Length - 1
                If strLabel.Substring(intCol, 1) = " " Then
                    strIndentation = strIndentation & " "
                Else
                    Exit For
                End If
            Next
            sprNotesSubclassification_Sheet1.Cells(intRow, 0).Tag = strLabel

            ''Added for Searched Items
            If strSearchedElement = strLabel.Trim Then
                ' A row whose trimmed label equals strSearchedElement is highlighted yellow and
                ' remembered. If several rows match, the last one wins.
                sprNotesSubclassification_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intSearchedElementRow = intRow
            End If

            sprNotesSubclassification_Sheet1.Cells(intRow, 0).Text = GetLabel(strLabel.Trim, strIndentation, False)
            ' Labels whose element is listed in dtMandatory get the " -  (Mandatory)" suffix and
            ' blue text.
            If dtMandatory.Select("ElementName ='" & strLabel.Trim & "'").Length > 0 Then
                sprNotesSubclassification_Sheet1.Cells(intRow, 0).Text = sprNotesSubclassification_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprNotesSubclassification_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next
        ' The header shows the report type; any other value of intNatureOfReport leaves the header
        ' unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblReserveAndSurplus.Text = lblReserveAndSurplus.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblReserveAndSurplus.Text = lblReserveAndSurplus.Text & " ( Consolidated )"
        End If

        ' Values are loaded only after the labels and Tags are in place.
        LoadNotesSubclassification()

        ''Added for Searched Items
        If intSearchedElementRow <> -1 Then
            ' The searched row is made active in column 1, so EnterCell can show its rule and
            ' definition.
            sprNotesSubclassification_Sheet1.SetActiveCell(intSearchedElementRow, 1)
        End If

        ''Added for Form Status
        If GetFormStatus(Me.Name) = True Then
            ' If the form is already open in another session, saving and deleting are disabled and
            ' a red status line is shown. Exit Sub skips setFormStatus, so this session does not
            ' claim the form.
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            Exit Sub
        Else
            ' This session registers itself as the holder; FormClosing releases the entry through
            ' deleteFormStatus.
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If

Done:
        Exit Sub
' Any error in Load is logged and execution resumes at Done, so the rest of the setup is skipped.
ER: Errors.LogError(Err.Description, "frmNotesSubclassification _ frmNotesSubclassification_Load")
        Resume Done
    End Sub

    Private Sub LoadNotesSubclassification()
        On Error GoTo ER
        ' The vertical grid is filled from NotesSubclassificationFY12. blnLoadFromSave is read
        ' afterwards to decide whether the fill-from notice is shown.
        Call LoadVerticleSpreadDetails(sprNotesSubclassification_Sheet1, "NotesSubclassificationFY12")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

Done:
        Exit Sub
ER: Errors.LogError(Err.Description, "frmNotesSubclassification_LoadNotesSubclassification")
        Resume Done
    End Sub

    ''' <summary>
    ''' Delete or Escape clears the active cell's text, but only when that cell is selected and not
    ''' locked, so locked formula cells keep their values.
    ''' </summary>
    Private Sub sprNotesSubclassification_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotesSubclassification.KeyDown
        Dim R As Integer = sprNotesSubclassification_Sheet1.ActiveRowIndex
        Dim C As Integer = sprNotesSubclassification_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprNotesSubclassification_Sheet1.IsSelected(R, C) = True And sprNotesSubclassification_Sheet1.Cells(R, C).Locked = False Then
                sprNotesSubclassification_Sheet1.Cells(R, C).ResetText()
            End If
        End If
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote text is stored as the Note of the active cell. Both OK and Cancel mark the
        ' form as changed.
        sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, sprNotesSubclassification_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel removes any existing note from the active cell rather than just closing the box.
        sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, sprNotesSubclassification_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clear only hides the footnote box, without touching the cell's note or blnDataChange.
        grpFootNote.Visible = False
    End Sub

    Private Sub btnCloseDetailProducingProerties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDetailProducingProerties.Click
        ' This reverses the hiding done when row 79 opened the panel.
        grpDetailProducingProerties.Visible = False
        sprNotesSubclassification.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    Private Sub btnPreviewPrintDetailProducingProerties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintDetailProducingProerties.Click
        ' The print title includes DiscloserFY, the year chosen when the panel was opened.
        PrintSpreadSheet(sprDetailProducingProerties, Me.Text & " Disclosure of details of producing properties For F.Y." & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSaveDetailProducingProerties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDetailProducingProerties.Click
        ' The same table and last argument are used as for loading, so the saved rows match what
        ' LoadHorizontalSpreadDetailsWithHeader reads back. blnSaved is set by that routine and
        ' checked afterwards.
        SaveHoriZontalSpreadDetailsWithHeader(sprDetailProducingProerties_Sheet1, DiscloserFY, "[NotesSubclassificationFY12-DetailProducingProertiesFY12]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' The stored rows are replaced by deleting, then inserting. Existing rows for the company,
    ''' year detail, FY and report type are deleted. An adapter is then filled with the same filter
    ''' to get an empty table, and one row is added per qualifying spread row from introw onward.
    ''' Each cell's Tag names the column it is written to.
    ''' </summary>
    Public Sub SaveHoriZontalSpreadDetails1(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal FYDetail As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo ER
        Dim da As SqlDataAdapter
        Dim ds As New DataSet()
        Dim dt As New DataTable()
        Dim objRow As DataRow
        Dim Row As Integer
        Dim Col As Integer
        ' blnSaved is reset first, so any error before the final line leaves it False for the
        ' caller's message.
        blnSaved = False

        ' A closed or broken shared connection is replaced by a new one opened from
        ' strRegConnectionString.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The delete filter binds @FY to strFY and YearDetail to the FYDetail argument; the
        ' company and report type are appended as integers.
        StrSql = "Delete From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail =@YearDetail And FY =@FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdDelete As New SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()

        ' After the delete this select returns no rows but supplies the table schema. NewRow and
        ' the command builder both depend on that schema.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail =@YearDetail And FY =@FY And ReportType = " & intNatureOfReport.ToString
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYDetail, ""))
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)

        ' Rows before introw are skipped; with introw 1, row 0 is not saved.
        For Row = introw To Spread.NonEmptyRowCount - 1
            ' Rows whose column 1 background is exactly RGB(224, 224, 224) are left out of the
            ' save.
            If Spread.Cells(Row, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                objRow = dt.NewRow
                objRow("CompanyID") = intCompanyID
                objRow("FY") = FY
                objRow("ReportType") = intNatureOfReport
                objRow("YearDetail") = FYDetail
                ' MemberName comes from the trimmed text of column 0 of each spread row.
                objRow("MemberName") = Spread.Cells(Row, 0).Text.Trim

                For Col = 1 To Spread.ColumnCount - 1
                    ' Rich-text cells contribute their Value and all other cell types their Text.
                    ' If a Tag does not name a table column, the error goes to the handler and
                    ' nothing is inserted.
                    If TypeOf Spread.Cells(Row, Col).CellType Is RichTextCellType Then
                        objRow(Spread.Cells(Row, Col).Tag) = Spread.Cells(Row, Col).Value
                    Else
                        objRow(Spread.Cells(Row, Col).Tag) = Spread.Cells(Row, Col).Text
                    End If
                Next

                dt.Rows.Add(objRow)
            End If
        Next

        Dim cb As SqlCommandBuilder = New SqlCommandBuilder
        ' The builder bound to the adapter supplies the INSERT command that Update uses for the
        ' newly added rows.
        cb = New SqlCommandBuilder(da)
        ' The delete has already run as its own command, so a failure here leaves the old rows
        ' removed and blnSaved False.
        da.Update(dt)
        blnSaved = True

Done:
        Exit Sub
ER:
        Errors.LogError(Err.Description, "SaveHoriZontalSpreadDetails")
        Resume Done
    End Sub

    Private Sub btnSavePreproducingProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavePreproducingProperties.Click
        ' SavePreproducingProperties is expected to set blnSaved, which decides which message is
        ' shown.
        SavePreproducingProperties()
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
End Class
