' Shows a borrowings note as a grid of element rows with two value columns, plus two detail grids.
' On load, the form sizes and colours its controls. It relabels each element row while keeping the
' raw name in the cell Tag, and marks mandatory and searched elements. It then calls LoadBorrowing
' and checks GetFormStatus, which either claims the form or disables saving and deleting. Menu
' handlers act on the main grid's active cell for footnotes and disclosures, double-clicks pass
' the cell to LoadExcelData, and the summary delete removes rows for the current company, year and
' report type.
Partial Public Class frmNotesBorrowing
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row labels are rewritten before LoadBorrowing runs, and the searched row is activated only
    ''' after loading.
    ''' </summary>
    Private Sub frmNotesBorrowing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo err_Handler

        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprBorrowing_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprDetailsOfBorrowings_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprDetailsofBondsOrDebentures_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        LockFormulaFields(sprBorrowing, 1, 2)
        Dim j As Integer, i As Integer
        Dim strElementName As String
        Dim strBlank As String = ""
        Dim intSearchedRow As Integer = -1
        ' Leading spaces are counted into strBlank. For example, "   Secured" gives three spaces,
        ' which GetLabel receives so the label keeps its indent. The loop stops at the first
        ' non-space character, so a name of only spaces gives a strBlank as long as the name.
        For i = 0 To sprBorrowing_Sheet1.NonEmptyRowCount - 1
            strBlank = ""
            strElementName = sprBorrowing_Sheet1.Cells(i, 0).Text
            For j = 0 To strElementName.Length - 1
                If strElementName.Substring(j, 1) <> " " Then Exit For
                strBlank &= " "
            Next
            ' The Tag keeps the untouched name, leading spaces included, because the visible text
            ' is replaced below; the footnote handler reads this Tag and trims it.
            sprBorrowing_Sheet1.Cells(i, 0).Tag = strElementName
            If strSearchedElement = strElementName.Trim Then
                sprBorrowing_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intSearchedRow = i
            End If
            sprBorrowing_Sheet1.Cells(i, 0).Text = GetLabel(strElementName.Trim, strBlank, False)
            ' Matching uses the trimmed name; a match appends the mandatory suffix and turns the
            ' text blue.
            If dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprBorrowing_Sheet1.Cells(i, 0).Text &= " -  (Mandatory)"
                sprBorrowing_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text &= " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text &= " ( Consolidated )"
        End If

        LoadBorrowing()
        ' intSearchedRow stays -1 when no trimmed name equalled strSearchedElement; otherwise the
        ' cursor lands in value column 1 of that row.
        If intSearchedRow <> -1 Then
            sprBorrowing_Sheet1.SetActiveCell(intSearchedRow, 1)
        End If

        ' When GetFormStatus returns True, Save and both Delete buttons are disabled and a red
        ' notice is shown; otherwise setFormStatus records this form and the notice is hidden.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            btnDeleteSummary.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
exit_Handler:
        Exit Sub
' Any error is logged and control resumes at exit_Handler, so the steps after the failing one are
' skipped and Load does not throw.
err_Handler:
        LogError(Err.Description, "frmNotesBorrowing _ frmNotesBorrowing_Load")
        Resume exit_Handler
    End Sub

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Setting MdiParent here makes every instance open inside frmMainForm.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub sprBorrowing_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBorrowing.CellClick

    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' The active cell is stored in intFootNoteRow and intFootNoteColumn, and its existing Note
        ' is loaded into the text box. Column 1 shows strFY and column 2 strPreviousYear; any
        ' other column leaves lblFootNoteFY unchanged.
        If sprBorrowing_Sheet1.ActiveColumnIndex <> -1 Then
            intFootNoteRow = sprBorrowing_Sheet1.ActiveRowIndex
            intFootNoteColumn = sprBorrowing_Sheet1.ActiveColumnIndex
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprBorrowing_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprBorrowing_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, sprBorrowing_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        ' Only cells coloured LightCyan count as disclosures; their Value is loaded as RTF, and
        ' any column other than 1 is titled with strPreviousYear.
        If sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, sprBorrowing_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & If(sprBorrowing_Sheet1.ActiveColumnIndex = 1, strFY, strPreviousYear)
            frmDisclosure.rtxtDisclosure.Rtf = sprBorrowing_Sheet1.Cells(sprBorrowing_Sheet1.ActiveRowIndex, sprBorrowing_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Only the detail grid that has focus loses its active row; when the main grid has focus,
        ' nothing is removed.
        If Me.ActiveControl.Equals(sprDetailsofBondsOrDebentures) Then
            sprDetailsofBondsOrDebentures_Sheet1.ActiveRow.Remove()
        ElseIf Me.ActiveControl.Equals(sprDetailsOfBorrowings) Then
            sprDetailsOfBorrowings_Sheet1.ActiveRow.Remove()
        End If
    End Sub

    Private Sub sprDetailsOfBorrowings_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetailsOfBorrowings.Advance
        ' Moving forward past the last cell adds one row, so entry can continue without a separate
        ' add step.
        If e.AdvanceNext Then
            sprDetailsOfBorrowings_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprBorrowing_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBorrowing.CellDoubleClick
        ' Column 0 holds labels, so only value columns are passed on.
        If e.Column <> 0 Then
            LoadExcelData(sprBorrowing_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprDetailsofBondsOrDebentures_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsofBondsOrDebentures.CellDoubleClick
        LoadExcelData(sprDetailsofBondsOrDebentures_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprDetailsOfBorrowings_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsOfBorrowings.CellDoubleClick
        LoadExcelData(sprDetailsOfBorrowings_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub btnDeleteSummary_Click(sender As Object, e As EventArgs) Handles btnDeleteSummary.Click
        Dim cmdDelete As New SqlClient.SqlCommand
        ' CompanyID and ReportType are concatenated as numbers, while FY and YearDetail go in as
        ' parameters, with YearDetail taken from lblFY.Text. The shared connection is not opened
        ' here, so it must already be open.
        StrSql = "Delete From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12Summary] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail=@YearDetail And ReportType = " & intNatureOfReport.ToString
        cmdDelete = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", strFY)
        cmdDelete.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmdDelete.ExecuteNonQuery()
    End Sub
End Class
