' Edits, saves, deletes and validates the cash-flow notes sheet for the current company, financial
' year and report type, and shows it as a child of the main form. Load rewrites column 0 from raw
' element names into indented labels, keeping each raw name in the cell Tag, and only then fills
' the values and claims the form-status record. The blnDataChange flag is set by cell edits, key
' resets, footnote changes and note-text write-backs, and FormClosing reads it to decide whether
' to offer a save. Validation compares the closing cash figure held in three separate tables.
Imports System.Data.SqlClient

Public Class FrmNotesCashFlowStatementAndBalances
    ''' <summary>
    ''' Dirty flag: set by EditChange, the Delete/Escape reset, footnote OK and Clear, and the
    ''' note-text write-back; it is cleared only after a successful save.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' Opens as an MDI child of frmMainForm, whose pnlMain is made visible when the form loads.
        MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        On Error GoTo CheckError

        ' The save result comes back through DRALETIX.blnSaved rather than a return value, so the
        ' flag is read immediately after this call.
        DRALETIX.SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesCashFlowStatementAndBalance")

        If DRALETIX.blnSaved = True Then
            ' A failed save leaves the flag set, so closing the form still offers to save.
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
ExitHere:
        Exit Sub
CheckError:
        ' Any runtime error is logged under this tag and the handler exits through ExitHere with
        ' no message to the user.
        Errors.LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances_btnSave_Click")
        Resume ExitHere
    End Sub

    Private Sub FrmNotesCashFlowStatementAndBalances_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only while Save is enabled; a form opened read-only because another
        ' session holds it closes without asking.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The save runs to completion before closing continues; answering No closes the
                ' form and its unsaved changes are lost, as there is no Cancel choice.
                btnSave_Click(sender, e)
            End If
        End If
        ' This runs on every close, whichever branch above was taken.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub

    Private Sub FrmNotesCashFlowStatementAndBalances_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error GoTo CheckError

        frmMainForm.pnlMain.Visible = True

        lblCashFlowStatementAndBalances.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width

        lblstatus.Width = frmMainForm.Width
        ' After the label is widened to the main form's width, it is pinned to the left edge so it
        ' spans the form.
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        '------- set backcolor of the Forms
        Me.BackColor = Color.FromArgb(DRALETIX.intRed, DRALETIX.intGreen, DRALETIX.intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(DRALETIX.intRed, DRALETIX.intGreen, DRALETIX.intBlue)

        Dim intI As Integer, intJ As Integer
        Dim strElementName As String
        Dim strIndentation As String = ""

        ' A value of -1 means no row matched the searched element, and the active cell is then
        ' left alone.
        Dim intSearchedRow As Integer = -1
        ' Column 0 starts with element names whose leading spaces encode their depth in the
        ' hierarchy.
        For intI = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            strElementName = sprNotes_Sheet1.Cells(intI, 0).Text
            ' Counts the leading spaces; for example "   CashAndCashEquivalents" gives three
            ' spaces, which GetLabel receives so the label keeps the same indent.
            For intJ = 0 To strElementName.Length - 1
                If strElementName.Substring(intJ, 1) <> " " Then Exit For
                strIndentation = strIndentation & " "
            Next

            ' The raw name must be stored in Tag before Text is replaced below; the footnote menu
            ' and EnterCell later read Tag and trim it to get the element name.
            sprNotes_Sheet1.Cells(intI, 0).Tag = strElementName

            ' Matching uses the trimmed name; if several rows match, the last one becomes the
            ' active row.
            If DRALETIX.strSearchedElement = strElementName.Trim Then
                sprNotes_Sheet1.Cells(intI, 0).BackColor = Color.Yellow
                intSearchedRow = intI
            End If
            sprNotes_Sheet1.Cells(intI, 0).Text = DRALETIX.GetLabel(strElementName.Trim, strIndentation, False)

            '------------Check Mandatory
            If DRALETIX.dtMandatory.Select("ElementName ='" & (strElementName.Trim) & "'").Length > 0 Then
                ' Rows whose exact element name appears in dtMandatory get a suffix after their
                ' label and are drawn in blue.
                sprNotes_Sheet1.Cells(intI, 0).Text = sprNotes_Sheet1.Cells(intI, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(intI, 0).ForeColor = Color.Blue
            End If
        Next

        ' Any other nature of report leaves the title without a suffix.
        If DRALETIX.intNatureOfReport = enumNatureOfReport.Standalone Then
            lblCashFlowStatementAndBalances.Text = lblCashFlowStatementAndBalances.Text & " ( Standalone )"
        ElseIf DRALETIX.intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblCashFlowStatementAndBalances.Text = lblCashFlowStatementAndBalances.Text & " ( Consolidated )"
        End If

        ' Values are loaded only after the labels are built, so the loader sees the final column
        ' 0.
        LoadCashFlowStatementAndBalance()

        ' The cursor is placed on the value column of the searched row rather than on its label.
        If intSearchedRow <> -1 Then sprNotes_Sheet1.SetActiveCell(intSearchedRow, 1)
ExitHere:
        Exit Sub
CheckError:
        Errors.LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances_Load")
        Resume ExitHere
    End Sub

    Private Sub LoadCashFlowStatementAndBalance()
        On Error GoTo CheckError

        DRALETIX.LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesCashFlowStatementAndBalance")

        ' A true status means the form is already recorded as open elsewhere; this copy then
        ' becomes read-only, with Save and Delete disabled. Otherwise this instance registers
        ' itself as the holder.
        If DRALETIX.GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " + DRALETIX.UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
ExitHere:
        Exit Sub
CheckError:
        Errors.LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances- LoadCashFlowStatementAndBalance")
        Resume ExitHere
    End Sub

    Private Sub btnPreviewPrint_Click(sender As Object, e As EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply only to value cells; column 1 is labelled with the current year and
        ' column 2 with the previous one, and any other column keeps the old year label.
        If sprNotes_Sheet1.ActiveColumnIndex = 0 Then Exit Sub

        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        lblElementName.Text = sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
        If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = DRALETIX.strFY
        ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = DRALETIX.strPreviousYear
        End If
        ' The existing note is preloaded so that OK edits it rather than replacing it blindly.
        txtFootNote.Text = sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' The note is written to whichever cell is active when OK is clicked.
        sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Clearing writes an empty note and, like OK, marks the sheet as changed; Cancel below
        ' changes neither the note nor the flag.
        sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells hold disclosure text, and their Value is treated as RTF below; for
        ' any other cell the handler exits.
        If sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan = False Then Exit Sub

        frmDisclosure.Show()
        frmDisclosure.BringToFront()
        frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & DRALETIX.strFY
        frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Value
    End Sub

    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        On Error GoTo CheckError
        If MsgBox("Do you want to delete All Data saved in the " & lblCashFlowStatementAndBalances.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then

            ' The shared connection is replaced and reopened when it is closed or broken, so the
            ' delete can run.
            If (DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken) Then
                DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
                DRALETIX.cnDraleTix.Open()
            End If

            ' Removes every saved row for this company, year and report type; a null year is sent
            ' as an empty string.
            DRALETIX.StrSql = "Delete From [NotesCashFlowStatementAndBalance] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cm As SqlCommand = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            cm.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
            cm.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
            cm.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
            cm.ExecuteNonQuery()

            ' The sheet is cleared to match the now-empty table, and the fill-from label is
            ' hidden.
            DRALETIX.ClearSpread(sprNotes_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False

        End If
ExitHere:
        Exit Sub
CheckError:
        Errors.LogError(Err.Description, "FrmNotesCashFlowStatementAndBalances - btnDelete_Click")
        Resume ExitHere
    End Sub

    Private Sub sprNotes_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        ' Double-clicking a label cell does nothing; value cells pass their row and column to
        ' XBRLCostAudit.LoadExcelData.
        If e.Column = 0 Then Exit Sub
        XBRLCostAudit.LoadExcelData(sprNotes_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprNotes_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' PeachPuff marks long-text cells, whose contents are mirrored into txtNotetext for
        ' editing; EnterCell refreshes the box the same way.
        If sprNotes_Sheet1.Cells.Get(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprNotes_Sheet1.Cells.Get(e.Row, e.Column).Text
        End If

    End Sub

    Private Sub sprNotes_KeyDown(sender As Object, e As KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRowIndex As Integer, intcolumnIndex As Integer
        intRowIndex = sprNotes_Sheet1.ActiveRowIndex
        intcolumnIndex = sprNotes_Sheet1.ActiveColumnIndex

        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            ' Only a selected, unlocked cell is reset, so locked label cells survive Delete or
            ' Escape.
            If sprNotes_Sheet1.IsSelected(intRowIndex, intcolumnIndex) = True And sprNotes_Sheet1.Cells.Get(intRowIndex, intcolumnIndex).Locked = False Then
                sprNotes_Sheet1.Cells.Get(intRowIndex, intcolumnIndex).ResetText()
                blnDataChange = True
            End If
        End If
    End Sub

    Private Sub sprNotes_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        ' Row -1 is guarded because the lookups below index cells by row.
        If e.Row = -1 Then Exit Sub

        Dim strElement As String = ""
        ' An empty Tag leaves the rule and definition boxes showing the previous element's text.
        strElement = sprNotes_Sheet1.Cells.Get(e.Row, 0).Tag.Trim
        If strElement <> "" Then
            txtRule.Text = DRALETIX.LoadRule(strElement, False, "CashFlowStatements")
            txtDefination.Text = DRALETIX.LoadLabelDefination(strElement, False)
        End If

        txtNotetext.Text = ""
        If sprNotes_Sheet1.Cells.Get(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprNotes_Sheet1.Cells.Get(e.Row, e.Column).Text
        End If

    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click

        ' Only Cancel aborts; OK continues with the write-back.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If

        ' The text goes back only into the active cell, and only if that cell is PeachPuff.
        If sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotes_Sheet1.Cells.Get(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click
        If DRALETIX.blnValidateData = True Then
            ' When validation mode is on, the grid row whose index sits in column 4 of the
            ' validation form's active row is tinted lavender.
            DRALETIX.ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        ' Each variable starts at 0, so a table with no matching row takes part in the comparison
        ' as 0.
        Dim intValueCY, intValuePy As Double
        Dim intValue1CY, intValue1Py As Double
        Dim intValue2CY, intValue2Py As Double

        Dim rd As SqlDataReader

        ' The three queries each fetch one closing cash figure for the same company, year and
        ' report type from a different table.
        DRALETIX.StrSql = "select * from CashFlowIndirectMethod where CompanyID = @CompanyID and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndCashEquivalentsCashFlowStatement-Closing'"
        Dim sqlcmdCY As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        sqlcmdCY.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        sqlcmdCY.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        sqlcmdCY.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)

        rd = sqlcmdCY.ExecuteReader()
        If (rd.Read()) Then
            ' Val reads the leading number and returns 0 for non-numeric text; for example
            ' "1500.50" gives 1500.5.
            intValueCY = Val(rd("CYAmount").ToString())
            intValuePy = Val(rd("PYAmount").ToString())
        End If
        rd.Close()

        DRALETIX.StrSql = "select * from NotesCashFlowStatementAndBalance where CompanyID = @CompanyID and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndCashEquivalents'"
        Dim sqlcmd1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        sqlcmd1.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        sqlcmd1.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        sqlcmd1.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        rd = sqlcmd1.ExecuteReader()
        If (rd.Read()) Then
            intValue1CY = Val(rd("CYAmount").ToString())
            intValue1Py = Val(rd("PYAmount").ToString())
        End If
        rd.Close()

        DRALETIX.StrSql = "select * from NotesSubclassificationFY12 where CompanyID = @CompanyID and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndBankBalances'"
        Dim sqlcmd2 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        sqlcmd2.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        sqlcmd2.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        sqlcmd2.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        rd = sqlcmd2.ExecuteReader()

        If (rd.Read()) Then
            intValue2CY = Val(rd("CYAmount").ToString())
            intValue2Py = Val(rd("PYAmount").ToString())
        End If
        rd.Close()

        ' Only current-year amounts are compared, and previous-year amounts are only displayed;
        ' for example 1000, 1000 and 900 opens the error form, while three equal values show the
        ' success message.
        If (intValueCY <> intValue1CY Or intValue1CY <> intValue2CY Or intValueCY <> intValue2CY) Then

            ' Rows 0 to 2 of the error grid list the subclassification, indirect-method and notes
            ' figures, with section, element, current-year and previous-year amounts in columns 0
            ' to 3.
            frmError.sprvalidation_Sheet1.Cells(0, 0).Text = "[200600] Notes - Subclassification and notes on liabilities and assets"
            frmError.sprvalidation_Sheet1.Cells(0, 1).Text = "Cash And Bank Balances"
            frmError.sprvalidation_Sheet1.Cells(0, 2).Text = intValue2CY
            frmError.sprvalidation_Sheet1.Cells(0, 3).Text = intValue2Py

            frmError.sprvalidation_Sheet1.Cells(1, 0).Text = "[100400] Statement of Cash Flow, Indirect Method"
            frmError.sprvalidation_Sheet1.Cells(1, 1).Text = "Equivalents Cash Flow Statement-Closing"
            frmError.sprvalidation_Sheet1.Cells(1, 2).Text = intValueCY
            frmError.sprvalidation_Sheet1.Cells(1, 3).Text = intValuePy

            frmError.sprvalidation_Sheet1.Cells(2, 0).Text = "[202700] Notes - Cash Flow Statements"
            frmError.sprvalidation_Sheet1.Cells(2, 1).Text = "Cash And Cash Equivalents"
            frmError.sprvalidation_Sheet1.Cells(2, 2).Text = intValue1CY
            frmError.sprvalidation_Sheet1.Cells(2, 3).Text = intValue1Py

            frmError.Show()
        Else
            MsgBox("Sheet Validated successfully")
        End If
    End Sub

    Private Sub sprNotes_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick

    End Sub
End Class
