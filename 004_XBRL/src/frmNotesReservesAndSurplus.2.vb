' Manages a reserves-and-surplus note screen built on two FarPoint Spread grids: a vertical grid
' of elements with current- and previous-year columns, and a statement of changes in reserves.
' Load rewrites each element cell into a display label while keeping the raw element text in the
' cell's Tag, which the footnote panel reads later. It then fills the grid and claims the form
' through the shared form-status record, or goes read-only if the form is already open elsewhere.
' Edits, footnotes and cell replacements set the shared blnDataChange flag, which the closing
' handler checks before offering to save and releasing the form status. Validation compares the
' changes grid with the previous year's stored closing reserves and the income statement's profit,
' and lists flagged cells on frmValidation.
Imports System.Data.SqlClient
Partial Public Class frmNotesReservesAndSurplus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and column of the cell whose footnote the panel is editing. They are captured when the
    ''' panel opens and used by OK and Clear, and both stay 0 until a footnote is first opened.
    ''' </summary>
    Private intFootNoteRow As Integer, intFootNoteCol As Integer

    ''' <summary>
    ''' The save prompt appears only when there are unsaved edits and the form is not read-only.
    ''' Saving goes through btnSave_Click, which stores only the reserves grid, so the changes grid
    ''' is saved only by btnsubmit.
    ''' </summary>
    Private Sub frmReservesAndSurplus_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If

        'While Closing the Form delete the Status from the Table
        Call deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Any error jumps to L1, is logged and ends the handler, so the steps after the failing one
    ''' are skipped; in particular setFormStatus is then never reached and the form is not claimed.
    ''' </summary>
    Private Sub frmReservesAndSurplus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True

        lblReserveAndSurplus.Width = frmMainForm.Width

        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        ' The shared intRed/intGreen/intBlue colour is applied to the form and to the gray areas
        ' of both grids.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprReservesAndSurplus_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprStatemetofChangesInReserves_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        ' LockFormulaFields is given the reserves grid and columns 1 and 2; cells left Locked are
        ' not cleared by the KeyDown handler below.
        LockFormulaFields(sprReservesAndSurplus, 1, 2)

        Dim strText As String
        Dim i As Integer
        Dim k As Integer
        Dim strSpace As String = ""
        Dim intSearchedRow As Integer = -1
        ' Each label cell in column 0 holds an element name indented with leading spaces. The loop
        ' counts those spaces into strSpace and replaces the visible text with GetLabel's label,
        ' passing the same indent. Example: "  SomeElement" gives strSpace of two spaces and calls
        ' GetLabel("SomeElement", "  ", False). An empty cell skips the inner loop, and an
        ' all-space cell puts its whole text into strSpace.
        For i = 0 To sprReservesAndSurplus_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strText = sprReservesAndSurplus_Sheet1.Cells(i, 0).Text
            For k = 0 To strText.Length - 1
                If strText.Substring(k, 1) <> " " Then
                    Exit For
                Else
                    strSpace = strSpace & " "
                End If
            Next


            ' The Tag keeps the untrimmed original text because the visible text is replaced
            ' below; the footnote panel trims this Tag to show the element name.
            sprReservesAndSurplus_Sheet1.Cells(i, 0).Tag = strText
            ' A row whose element equals strSearchedElement is highlighted yellow and remembered
            ' so the grid can jump to it after loading; with duplicates the last match wins.
            If strSearchedElement = strText.Trim Then
                sprReservesAndSurplus_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intSearchedRow = i
            End If
            sprReservesAndSurplus_Sheet1.Cells(i, 0).Text = GetLabel(strText.Trim, strSpace, False)
            ' Elements listed in dtMandatory get a " -  (Mandatory)" suffix and blue text; the
            ' suffix is added to the display text only, never to the Tag.
            If dtMandatory.Select("ElementName ='" & strText.Trim & "'").Length > 0 Then
                sprReservesAndSurplus_Sheet1.Cells(i, 0).Text = sprReservesAndSurplus_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprReservesAndSurplus_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next
        ' Only Standalone and Consolidated add a suffix to the heading; any other
        ' intNatureOfReport value leaves it unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblReserveAndSurplus.Text = lblReserveAndSurplus.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblReserveAndSurplus.Text = lblReserveAndSurplus.Text & " ( Consolidated )"
        End If

        ' Data is loaded only after the label rows have been rewritten, and then the searched
        ' row's column 1 cell is made active.
        LoadReservsAndSurplus()
        If intSearchedRow <> -1 Then
            sprReservesAndSurplus_Sheet1.SetActiveCell(intSearchedRow, 1)
        End If

        ' If GetFormStatus reports the form open elsewhere, saving and deleting are disabled and a
        ' red notice names UserCompName. Otherwise setFormStatus records this session, and
        ' deleteFormStatus removes the record on close.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            'If the Form is not opened then change the user status as Working
            Call setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmReservesAndSurplus _ frmReservesAndSurplus_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' SaveVerticleSpreadDetails is given the reserves grid and the ReservsAndSurplus table name;
    ''' its outcome is read back through the shared blnSaved flag rather than a return value.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        SaveVerticleSpreadDetails(sprReservesAndSurplus_Sheet1, "ReservsAndSurplus")
        ' The flag is cleared only when blnSaved reports success, so closing asks again otherwise.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmReservesAndSurplus_btnSave_Click")
        Resume L0
    End Sub


    ''' <summary>
    ''' Clears the reserves grid and refills it from the ReservsAndSurplus data. lblFillFrom is
    ''' shown or hidden to match blnLoadFromSave as it stands after the load call. On error the
    ''' label is left as it was.
    ''' </summary>
    Private Sub LoadReservsAndSurplus()
        On Error GoTo L1

        ClearSpread(sprReservesAndSurplus_Sheet1, 0)

        LoadVerticleSpreadDetails(sprReservesAndSurplus_Sheet1, "ReservsAndSurplus")

        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If


L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmReservesAndSurplus_LoadReservsAndSurplus")
        Resume L0
    End Sub

    ''' <summary>
    ''' Prints the reserves grid with the form caption and the current FY as its title.
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprReservesAndSurplus, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Column 0 holds labels, so footnotes attach only to value cells. Column 1 is labelled with
    ''' strFY and column 2 with strPreviousYear; for any later column the year label keeps its
    ''' previous text. The cell's existing note preloads the text box so it can be edited.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprReservesAndSurplus_Sheet1.ActiveColumnIndex = 0 Then
            Exit Sub
        Else
            intFootNoteRow = sprReservesAndSurplus_Sheet1.ActiveRowIndex
            intFootNoteCol = sprReservesAndSurplus_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = Convert.ToString(sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, 0).Tag).Trim()

            If sprReservesAndSurplus_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprReservesAndSurplus_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, sprReservesAndSurplus_Sheet1.ActiveColumnIndex).Note
        End If

    End Sub

    ''' <summary>
    ''' Setting blnDataChange makes the closing prompt offer to save the grid along with the new
    ''' note.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to the cell that was active when the panel was opened.
        sprReservesAndSurplus_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Clears the note of the captured cell rather than the currently active one, and marks the
    ''' form as changed.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprReservesAndSurplus_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Hides the panel without touching the note or blnDataChange.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' After confirmation the connection is reopened if it is closed or broken. Rows for the
    ''' current company, FY and report type are then removed from both tables, and both grids are
    ''' cleared. A Nothing strFY is sent as an empty string. The two deletes run as separate
    ''' commands, so if the second fails the first stays applied, and the handler skips clearing the
    ''' grids and the success message.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblReserveAndSurplus.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [ReservsAndSurplus] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim Cmd As New SqlCommand(StrSql, cnDraleTix)
            Cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            Cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            Cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            Cmd.ExecuteNonQuery()

            StrSql = "Delete From [Notes ResurveAndSurplus - ChangesInReserveFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Cmd = New SqlCommand(StrSql, cnDraleTix)
            Cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            Cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            Cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            Cmd.ExecuteNonQuery()

            ClearSpread(sprReservesAndSurplus_Sheet1, 0)
            ClearSpread(sprStatemetofChangesInReserves_Sheet1, 0)

            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False

        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmFixedAsset - btnDelete_Click")
        Resume L0

    End Sub

    ''' <summary>
    ''' Delete or Escape empties the active cell only when it is selected and not Locked. ResetText
    ''' here does not set blnDataChange.
    ''' </summary>
    Private Sub sprReservesAndSurplus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprReservesAndSurplus.KeyDown
        Dim ActRow As Integer
        Dim ActCol As Integer
        ActRow = sprReservesAndSurplus_Sheet1.ActiveRowIndex
        ActCol = sprReservesAndSurplus_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprReservesAndSurplus_Sheet1.IsSelected(ActRow, ActCol) = True And sprReservesAndSurplus_Sheet1.Cells(ActRow, ActCol).Locked = False Then
                sprReservesAndSurplus_Sheet1.Cells(ActRow, ActCol).ResetText()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Any answer but Cancel proceeds. Only PeachPuff cells accept txtNotetext, so on other cells
    ''' the button changes nothing even after confirmation.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, sprReservesAndSurplus_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, sprReservesAndSurplus_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hides the changes-in-reserves panel; its grid content is kept.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        grpDetailsOfChangesinReserves.Visible = False
    End Sub

    ''' <summary>
    ''' Prints the changes-in-reserves grid with the same title format as the reserves print.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PrintSpreadSheet(sprStatemetofChangesInReserves, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Saves the changes grid for DiscloserFY into the ChangesInReserveFY12 table and reports
    ''' through blnSaved. blnDataChange is not touched here.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click

        SaveHoriZontalSpreadDetailsWithHeader(sprStatemetofChangesInReserves_Sheet1, DiscloserFY, "[Notes ResurveAndSurplus - ChangesInReserveFY12]", -1)
        If blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If

    End Sub

    ''' <summary>
    ''' Only LightCyan cells are treated as disclosures. Their Value is RTF and is loaded into
    ''' frmDisclosure's rich text box; on other cells nothing happens.
    ''' </summary>
    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        If sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, sprReservesAndSurplus_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, sprReservesAndSurplus_Sheet1.ActiveColumnIndex).Value
        End If


    End Sub

    ''' <summary>
    ''' Double-clicking a red column 1 cell accepts the validation result. For rows 0, 6 and 13 the
    ''' flag is only dropped: the colour goes back to light blue and the note is cleared, while the
    ''' value stays unchanged. Any other red row takes the amount from its note as the new text.
    ''' </summary>
    Private Sub sprStatemetofChangesInReserves_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprStatemetofChangesInReserves.CellDoubleClick
        If sprStatemetofChangesInReserves_Sheet1.Cells(e.Row, 1).BackColor = Color.Red And e.Column = 1 Then
            Dim txt As String
            If e.Row = 13 Or e.Row = 0 Or e.Row = 6 Then

                sprStatemetofChangesInReserves_Sheet1.Cells(e.Row, 1).BackColor = Color.FromArgb(192, 225, 255)
                sprStatemetofChangesInReserves_Sheet1.Cells(e.Row, 1).Note = ""
            Else

                txt = sprStatemetofChangesInReserves_Sheet1.Cells(e.Row, 1).Note


                ' The pattern keeps only digits, minus signs, points and '^' from the note. The note has
                ' no other digits or points, so only the amount appended after its colon survives. A note
                ' ending ":-1500" becomes "-1500", then "-1500.00".
                txt = System.Text.RegularExpressions.Regex.Replace(txt, "[^0-9^.-]", "")

                ' Only a string without a point gets ".00" added; a value such as "1500.5" is kept
                ' as is. The white background and empty note take the cell out of the red set that
                ' validation collects.
                If Not txt.Contains(".") Then txt = txt & ".00"
                sprStatemetofChangesInReserves_Sheet1.Cells(e.Row, 1).Text = txt
                sprStatemetofChangesInReserves_Sheet1.Cells(e.Row, 1).BackColor = System.Drawing.Color.White
                sprStatemetofChangesInReserves_Sheet1.Cells(e.Row, 1).Note = ""
            End If
        End If

        ' LoadExcelData runs for every double-click outside column 0, whether or not a flag was
        ' handled above.
        If e.Column <> 0 Then
            LoadExcelData(sprStatemetofChangesInReserves_Sheet1, e.Row, e.Column)
        End If
    End Sub



    ''' <summary>
    ''' Runs only when DiscloserFY equals strFY. Rows stored under the current FY with YearDetail
    ''' set to strPreviousYear supply each member's closing reserves, which are compared with the
    ''' amounts in column 1 of the changes grid.
    ''' </summary>
    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim Ds As New DataSet
        Dim Dt As New DataTable
        Dim j As Integer
        Dim CYText As String
        Dim i As Integer
        Dim PYamount As Double
        Dim CYTag As String
        Dim r As Integer
        Dim rst As SqlDataReader
        Dim dbProfitAndlossCurrentYear As Double


        ' When blnValidateData is set, the row index in column 4 of the validation list's active
        ' row picks the ActiveSheet row whose label cell is recoloured light purple. This happens
        ' before the old list is closed.
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()


        If DiscloserFY = strFY Then
            StrSql = "Select [Reserves-Closing],MemberName  From [Notes ResurveAndSurplus - ChangesInReserveFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
            Dim daChangesInReserve As SqlDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
            daChangesInReserve.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
            daChangesInReserve.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
            daChangesInReserve.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
            daChangesInReserve.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            daChangesInReserve.Fill(Ds, "ChangesInReserveFY12")
            Dt = Ds.Tables("ChangesInReserveFY12")


            If Dt.Rows.Count > 0 Then
                ' The schedule is compared over at most 27 rows, indexes 0 to 26. Dt.Rows(i) is
                ' read at each index, so no more rows than the query returned are compared.
                For i = 0 To Math.Min(26, Dt.Rows.Count - 1)

                    ' Labels are reduced to letters and digits before they are compared with
                    ' MemberName; the "^" inside the class is literal, so it survives too. For
                    ' example, "Capital Reserve" matches "CapitalReserve". The row at the same
                    ' index is tried first; if it differs, rows 0 to 26 are searched for the
                    ' member.
                    CYText = Trim(sprStatemetofChangesInReserves_Sheet1.Cells(i, 0).Text)
                    CYText = System.Text.RegularExpressions.Regex.Replace(CYText, "[^A-Z^a-z^0-9]", "")
                    CYTag = Dt.Rows(i)("MemberName")
                    If CYTag = CYText Then
                        PYamount = Val(IIf(IsDBNull(Dt.Rows(i)("Reserves-Closing")), 0, Dt.Rows(i)("Reserves-Closing")))

                        ' Both sides are rounded to two decimals, so 1500.004 against 1500 passes,
                        ' while 1500.01 is flagged red with a yellow note indicator. The note ends
                        ' with the rounded expected amount, which the double-click handler
                        ' extracts.
                        If Math.Round(Val(sprStatemetofChangesInReserves_Sheet1.Cells(i, 1).Value), 2) <> Math.Round(PYamount, 2) Then

                            sprStatemetofChangesInReserves_Sheet1.Cells(i, 1).BackColor = Color.Red
                            PYamount = Math.Round(PYamount, 2)
                            sprStatemetofChangesInReserves_Sheet1.Cells(i, 1).Note = "Previous Year 'Reserves at end of period *' column values are not matching with the Current Year 'Reserves at beginning of period *' Column Values, Please Double Click to Replace content with Correct Value :" & PYamount
                            sprStatemetofChangesInReserves_Sheet1.Cells(i, 1).NoteIndicatorColor = System.Drawing.Color.Yellow
                        End If
                    Else
                        ' A member whose label appears at several rows is checked at each of them.
                        PYamount = Val(IIf(IsDBNull(Dt.Rows(i)("Reserves-Closing")), 0, Dt.Rows(i)("Reserves-Closing")))
                        For j = 0 To 26
                            CYText = Trim(sprStatemetofChangesInReserves_Sheet1.Cells(j, 0).Text)
                            CYText = System.Text.RegularExpressions.Regex.Replace(CYText, "[^A-Z^a-z^0-9]", "")
                            If CYText = CYTag Then
                                If Math.Round(Val(sprStatemetofChangesInReserves_Sheet1.Cells(j, 1).Value), 2) <> Math.Round(PYamount, 2) Then

                                    sprStatemetofChangesInReserves_Sheet1.Cells(j, 1).BackColor = Color.Red
                                    PYamount = Math.Round(PYamount, 2)
                                    sprStatemetofChangesInReserves_Sheet1.Cells(j, 1).Note = "Previous Year 'Reserves at end of period *' column values are not matching with the Current Year 'Reserves at beginning of period *' Column Values, Please Double Click to Replace content with Correct Value :" & PYamount
                                    sprStatemetofChangesInReserves_Sheet1.Cells(j, 1).NoteIndicatorColor = System.Drawing.Color.Yellow
                                End If
                            End If
                        Next
                    End If
                Next i


            End If

            ' ValidateBSDetailTable runs on the changes grid before red cells are collected, so
            ' any cells it colours red are listed too.
            ValidateBSDetailTable(sprStatemetofChangesInReserves_Sheet1, DiscloserFY)

            ' New entries start after the rows already filled in the validation list. Each red
            ' column 1 cell adds its label, note, column 1 header and row index, and the
            ' recolouring step reads that row index back from column 4. The list grows by one row
            ' whenever r reaches RowCount.
            r = frmValidation.sprvalidation_Sheet1.NonEmptyRowCount

            For i = 0 To sprStatemetofChangesInReserves_Sheet1.NonEmptyRowCount - 1
                If sprStatemetofChangesInReserves_Sheet1.Cells(i, 1).BackColor = Color.Red Then
                    If r = frmValidation.sprvalidation_Sheet1.RowCount Then
                        frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                    End If
                    frmValidation.sprvalidation_Sheet1.Cells(r, 0).Text = sprStatemetofChangesInReserves_Sheet1.Cells(i, 0).Text
                    frmValidation.sprvalidation_Sheet1.Cells(r, 1).Text = sprStatemetofChangesInReserves_Sheet1.Cells(i, 1).Note
                    frmValidation.sprvalidation_Sheet1.Cells(r, 2).Text = sprStatemetofChangesInReserves_Sheet1.Columns.Get(1).Label
                    frmValidation.sprvalidation_Sheet1.Cells(r, 4).Text = i.ToString
                    r = r + 1
                End If
            Next

            ' Profit for the period comes from the IncomeStatementMain row named
            ' ProfitLossForPeriod for this company and FY; with no such row the value stays 0. It
            ' is compared with cell (0, 2) of the changes grid, and a mismatch adds one list entry
            ' pointing at row 0.
            StrSql = "select * from IncomeStatementMain where CompanyID = @CompanyID and FY = @FY and ElementName = 'ProfitLossForPeriod'"
            Dim com As SqlCommand = New SqlCommand(StrSql, cnDraleTix)
            com.Parameters.AddWithValue("@CompanyID", intCompanyID)
            com.Parameters.AddWithValue("@FY", If(strFY, ""))
            rst = com.ExecuteReader
            If rst.Read Then
                dbProfitAndlossCurrentYear = Val(rst("CYAmount").ToString)
            End If
            rst.Close()

            If sprStatemetofChangesInReserves_Sheet1.Cells(0, 2).Value <> dbProfitAndlossCurrentYear Then
                If r = frmValidation.sprvalidation_Sheet1.RowCount Then
                    frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
                End If
                frmValidation.sprvalidation_Sheet1.Cells(r, 0).Text = "Profit Loss For Period"
                frmValidation.sprvalidation_Sheet1.Cells(r, 1).Text = "profit & Loss should be same as ProfitLossForPeriod in schedule 100200 Statment of Profit and Loss "
                frmValidation.sprvalidation_Sheet1.Cells(r, 2).Text = "2"
                frmValidation.sprvalidation_Sheet1.Cells(r, 4).Text = "0"
            End If

            frmValidation.Show()
            frmValidation.BringToFront()
        End If


    End Sub

    ''' <summary>
    ''' Hands removal of the changes grid data for DiscloserFY to DeleteTableDetails, passing the
    ''' table name without brackets.
    ''' </summary>
    Private Sub btnDeleteChangesInReserves_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteChangesInReserves.Click
        DeleteTableDetails(sprStatemetofChangesInReserves_Sheet1, DiscloserFY, "Notes ResurveAndSurplus - ChangesInReserveFY12", 1)
    End Sub

    ''' <summary>
    ''' Recolours and closes the old list the same way as btnValidate, then ValidateSheet checks the
    ''' reserves grid and the list is shown again.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        frmValidation.Close()

        ValidateSheet(sprReservesAndSurplus_Sheet1)

        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub sprReservesAndSurplus_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReservesAndSurplus.CellClick

    End Sub
End Class
