' Drives a child form of the main MDI window for editing corporate social responsibility notes in
' a main grid, with two pop-up grids: one for the classification of CSR spending and one for net
' profits over the last three financial years. On load, each row's raw element name is kept in the
' first-column Tag before the text is replaced by a display label, and later handlers read that
' Tag back to fetch rules, definitions and footnote targets. Saving and loading go through
' DRALETIX routines, while the main delete runs direct SQL keyed by company, financial year and
' report type. blnDataChange records edits so that closing can offer a save, and a form-status
' check decides whether this instance may save or delete at all. Saving or closing the net-profit
' grid recomputes an average that is written into the main grid.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports System.Math
Imports System.Type

Public Class FrmNotesCorporateSocialResposibility
    ''' <summary>
    ''' Set by cell entry, keystroke edits, footnote changes and text reassignment, and cleared only
    ''' after a successful save of the main grid.
    ''' </summary>
    Dim blnDataChange As Boolean 'To Check the Data Change in that Form
    ''' <summary>
    ''' Handles the user moving past the last cell of the classification grid: on a forward move one
    ''' blank row is appended, so the table grows as the user tabs beyond its end.
    ''' </summary>
    Private Sub sprClassificationOfCSRSpending_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprClassificationOfCSRSpending.Advance
        If e.AdvanceNext Then
            sprClassificationOfCSRSpending_Sheet1.RowCount = sprClassificationOfCSRSpending_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprClassificationOfCSRSpending_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprClassificationOfCSRSpending.Change
        ' Column 8 holds the row total of columns 6 and 7 and is refreshed when either changes;
        ' for example 100 in column 6 and 50 in column 7 gives 150. Val turns a blank column 6
        ' into zero.
        If e.Column = 6 Or e.Column = 7 Then
            sprClassificationOfCSRSpending_Sheet1.Cells(e.Row, 8).Value = Val(sprClassificationOfCSRSpending_Sheet1.Cells(e.Row, 6).Value) + sprClassificationOfCSRSpending_Sheet1.Cells(e.Row, 7).Value
        End If
    End Sub

    ''' <summary>
    ''' Saves only the main grid, under the NotesCorporateSocialResponsibility name; the two pop-up
    ''' grids have their own save buttons. Success is read from DRALETIX.blnSaved after the call,
    ''' and only then is the change flag cleared, so a failed save still prompts on close. A runtime
    ''' error is logged and the handler exits without a message box.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo PROC_ERR
        DRALETIX.SaveVerticleSpreadDetails(sprCorporateSpecialResponsibility_Sheet1, "NotesCorporateSocialResponsibility")

        If DRALETIX.blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        Call Errors.LogError(Err.Description, "frmNotesCorporateSocialResponsibility_btnSave_Click")
        Resume PROC_EXIT

    End Sub

    ''' <summary>
    ''' Makes the form a child of the main MDI window while it is being built, before Load runs.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = My.Forms.frmMainForm
    End Sub

    ''' <summary>
    ''' Offers to save only when there are unsaved edits and the save button is enabled; Load
    ''' disables that button when another session holds the form. DRALETIX.deleteFormStatus is
    ''' called on every close, whatever the answer to the prompt.
    ''' </summary>
    Private Sub FrmNotesCorporateSocialResposibility_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If

        DRALETIX.deleteFormStatus(Me.Name)
    End Sub
    Private Sub FrmNotesCorporateSocialResposibility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo PROC_ERR

        ' Applies the shared colour values from intRed, intGreen and intBlue to the form and to
        ' the grid's gray area.
        frmMainForm.pnlMain.Visible = True
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprCorporateSpecialResponsibility_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        Dim intRow As Integer
        Dim intCol As Integer
        Dim strText As String
        Dim strSpace As String

        strSpace = ""
        ' Walks each filled row of the main grid. Leading spaces in the first column mark the
        ' indent level and are counted so the label keeps the same indent; for example two leading
        ' spaces give a two-space prefix for GetLabel. The untrimmed text goes into the Tag before
        ' the label overwrites it, because later handlers trim that Tag to recover the element
        ' name.
        For intRow = 0 To sprCorporateSpecialResponsibility_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strText = sprCorporateSpecialResponsibility_Sheet1.Cells(intRow, 0).Text
            For intCol = 0 To strText.Length - 1
                If strText.Substring(intCol, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            sprCorporateSpecialResponsibility_Sheet1.Cells(intRow, 0).Tag = strText
            ' Highlights the row whose trimmed element matches the global strSearchedElement, so a
            ' search made elsewhere lands on a visible row.
            If strSearchedElement = strText.Trim Then
                sprCorporateSpecialResponsibility_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
            End If
            sprCorporateSpecialResponsibility_Sheet1.Cells(intRow, 0).Text = DRALETIX.GetLabel(strText.Trim, strSpace, False)

            ' Rows whose trimmed element name appears in DRALETIX.dtMandatory get a mandatory
            ' suffix and blue text.
            If DRALETIX.dtMandatory.Select("ElementName ='" & strText.Trim & "'").Length > 0 Then
                sprCorporateSpecialResponsibility_Sheet1.Cells(intRow, 0).Text = sprCorporateSpecialResponsibility_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprCorporateSpecialResponsibility_Sheet1.Cells(intRow, 0).ForeColor = System.Drawing.Color.Blue
            End If
        Next

        ' The heading names the report kind from the global intNatureOfReport; any other value
        ' leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " ( Consolidated )"
        End If

        ' Values are loaded only after the labels are rewritten, so the Tag already holds each
        ' element name.
        DRALETIX.LoadVerticleSpreadDetails(sprCorporateSpecialResponsibility_Sheet1, "NotesCorporateSocialResponsibility")

        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        ' If DRALETIX.GetFormStatus reports the form as open in another session, save and delete
        ' are disabled and a red notice names UserCompName; otherwise this instance registers
        ' itself with setFormStatus.
        If DRALETIX.GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
PROC_EXIT:
        Exit Sub
PROC_ERR:
        Call Errors.LogError(Err.Description, "FrmNotesCorporateSocialResposibility_Load")
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' After confirmation, deletes this company's rows for the current financial year and report
    ''' type from all three tables, reusing the shared connection and reopening it if it is closed
    ''' or broken. A null strFY is sent as an empty string. An error partway through is logged and
    ''' skips the remaining steps, including the success message.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo PROC_ERR

        If MsgBox("Do you want to delete All Data saved in the " & Me.lblHeading.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesCorporateSocialResponsibility] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim Cmd As New SqlCommand(StrSql, cnDraleTix)
        Cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        Cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Cmd.ExecuteNonQuery()

        StrSql = "Delete From [NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd1 As New SqlCommand(StrSql, cnDraleTix)
        cmd1.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd1.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd1.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd1.ExecuteNonQuery()

        DRALETIX.ClearSpread(sprCorporateSpecialResponsibility_Sheet1, 0)

        StrSql = "Delete From [NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd2 As New SqlCommand(StrSql, cnDraleTix)
        cmd2.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd2.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd2.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd2.ExecuteNonQuery()

        DRALETIX.ClearSpread(sprNetProfitLast3FY_Sheet1, 0)

        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False

PROC_EXIT:
        Exit Sub

PROC_ERR:
        Call Errors.LogError(Err.Description, "FrmNotesCorporateSocialResposibility_btnDelete_Click")
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Prints the main grid under a title made of the form caption and the current financial year.
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprCorporateSpecialResponsibility, Me.Text & "For F.Y. " & strFY, "GalreRen XBRL")

    End Sub

    ''' <summary>
    ''' Opens the footnote panel for the active cell in any value column; column 0 holds labels and
    ''' is ignored. Column 1 is tied to strFY and column 2 to strPreviousYear; for other columns the
    ''' year label keeps its old text. The element name comes from the row Tag set in Load, and any
    ''' existing cell note is shown for editing.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        With sprCorporateSpecialResponsibility_Sheet1
            If .ActiveColumnIndex <> 0 Then
                grpFootNote.Visible = True
                grpFootNote.BringToFront()
                lblElementName.Text = .Cells(.ActiveRowIndex, 0).Tag.trim
                If .ActiveColumnIndex = 1 Then
                    lblFootNoteFY.Text = strFY
                ElseIf .ActiveColumnIndex = 2 Then
                    lblFootNoteFY.Text = strPreviousYear
                End If
                txtFootNote.Text = .Cells(.ActiveRowIndex, .ActiveColumnIndex).Note
            End If
        End With
    End Sub

    ''' <summary>
    ''' Only cells coloured LightCyan are treated as disclosure cells, and their value is shown as
    ''' RTF in frmDisclosure.
    ''' </summary>
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        If sprCorporateSpecialResponsibility_Sheet1.Cells(sprCorporateSpecialResponsibility_Sheet1.ActiveRowIndex, sprCorporateSpecialResponsibility_Sheet1.ActiveColumnIndex).BackColor _
                        = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprCorporateSpecialResponsibility_Sheet1.Cells(sprCorporateSpecialResponsibility_Sheet1.ActiveRowIndex, _
                                                                                              sprCorporateSpecialResponsibility_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Writes the footnote into the note of whichever cell is active now, so the active cell must
    ''' not move between opening the panel and pressing OK.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprCorporateSpecialResponsibility_Sheet1.Cells(sprCorporateSpecialResponsibility_Sheet1.ActiveRowIndex, sprCorporateSpecialResponsibility_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Empties the active cell's note and counts that as an edit.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprCorporateSpecialResponsibility_Sheet1.Cells(sprCorporateSpecialResponsibility_Sheet1.ActiveRowIndex, sprCorporateSpecialResponsibility_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Hides the panel without touching the note or the change flag.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' Row 29 of the main grid opens the classification grid and row 3 opens the net-profit grid;
    ''' column 1 selects strFY as the year and any other column selects strPreviousYear. Each pop-up
    ''' grid is cleared before LoadHorizontalSpreadDetailsWithHeader fills it for that year, so rows
    ''' from a year shown earlier do not linger.
    ''' </summary>
    Private Sub sprCorporateSpecialResponsibility_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCorporateSpecialResponsibility.ButtonClicked
        If e.Row = 29 Then
            grpClassification.Visible = True
            grpClassification.BringToFront()
            grpClassification.Left = 4
            grpClassification.Top = 107
            grpClassification.Width = 991
            grpClassification.Height = 340

            If e.Column = 1 Then
                lblFY.Text = strFY
            Else
                lblFY.Text = strPreviousYear
            End If
            sprClassificationOfCSRSpending_Sheet1.ClearRange(0, 0, sprClassificationOfCSRSpending_Sheet1.RowCount, sprClassificationOfCSRSpending_Sheet1.ColumnCount, True)
            DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprClassificationOfCSRSpending_Sheet1, lblFY.Text, "[NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable]", -1)
            ' The classification pop-up hides the main grid and side panels, and its close button
            ' restores them; the net-profit pop-up is brought to the front without hiding them.
            sprCorporateSpecialResponsibility.Visible = False
            GroupBox3.Visible = False
            GroupBox4.Visible = False
            grpText.Visible = False

        End If

        If e.Row = 3 Then
            grpNetProfitLast3FY.Visible = True
            grpNetProfitLast3FY.BringToFront()
            grpNetProfitLast3FY.Left = 5
            grpNetProfitLast3FY.Top = 65
            grpNetProfitLast3FY.Width = 972
            grpNetProfitLast3FY.Height = 236

            If e.Column = 1 Then
                lblFYNetProfit.Text = strFY
            Else
                lblFYNetProfit.Text = strPreviousYear
            End If

            sprNetProfitLast3FY_Sheet1.ClearRange(0, 0, sprNetProfitLast3FY_Sheet1.RowCount, sprNetProfitLast3FY_Sheet1.ColumnCount, True)
            DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprNetProfitLast3FY_Sheet1, lblFYNetProfit.Text, "[NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears]", 0)


        End If
    End Sub

    ''' <summary>
    ''' Any keystroke edit counts as a change. The text of PeachPuff cells is mirrored into
    ''' txtNotetext, where btnRefresh can write it back.
    ''' </summary>
    Private Sub sprCorporateSpecialResponsibility_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCorporateSpecialResponsibility.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        If sprCorporateSpecialResponsibility_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprCorporateSpecialResponsibility_Sheet1.Cells(e.Row, e.Column).Text
        End If

    End Sub

    ''' <summary>
    ''' Entering a cell sets the change flag even when nothing is edited. Header row -1 is skipped.
    ''' The trimmed Tag from Load gives the element name used to fetch its rule and definition, and
    ''' rows with an empty name keep the previous text in those boxes.
    ''' </summary>
    Private Sub sprCorporateSpecialResponsibility_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprCorporateSpecialResponsibility.EnterCell
        Dim strElementName As String
        blnDataChange = True
        If e.Row <> -1 Then
            strElementName = ""
            strElementName = sprCorporateSpecialResponsibility_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strElementName <> "" Then
                txtRule.Text = LoadRule(strElementName, False, "CorporateSocialResponsibility")
                txtDefination.Text = LoadLabelDefination(strElementName, False)
            End If

            txtNotetext.Text = ""
            If sprCorporateSpecialResponsibility_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = sprCorporateSpecialResponsibility_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies txtNotetext back into the active cell only if that cell is PeachPuff, the same test
    ''' used to fill the box, so the text cannot land in any other cell. Any answer other than
    ''' Cancel goes ahead.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprCorporateSpecialResponsibility_Sheet1.Cells(sprCorporateSpecialResponsibility_Sheet1.ActiveRowIndex, _
                                 sprCorporateSpecialResponsibility_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then

                sprCorporateSpecialResponsibility_Sheet1.Cells(sprCorporateSpecialResponsibility_Sheet1.ActiveRowIndex, _
                                                               sprCorporateSpecialResponsibility_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
                blnDataChange = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves only the classification grid for the year shown in lblFY; the main grid and the change
    ''' flag are left untouched.
    ''' </summary>
    Private Sub btnSaveClassification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveClassification.Click
        On Error GoTo PROC_ERR


        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprClassificationOfCSRSpending_Sheet1, lblFY.Text, "[NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable]", -1)
        If DRALETIX.blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

PROC_EXIT:
        Exit Sub

PROC_ERR:
        Call Errors.LogError(Err.Description, "FrmNotesCorporateSocialResposibility - btnSaveClassification_Click")
        Resume PROC_EXIT
    End Sub

    ''' <summary>
    ''' Removes the saved classification rows for the year shown in lblFY.
    ''' </summary>
    Private Sub btnDeleteClassification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteClassification.Click
        DRALETIX.DeleteTableDetails(sprClassificationOfCSRSpending_Sheet1, lblFY.Text, "NotesCorporateSocialResponsibility-ClassificationOfCSRSpendingTable", 0)
    End Sub

    Private Sub btnPreviewClassification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewClassification.Click
        DRALETIX.PrintSpreadSheet(sprClassificationOfCSRSpending, Me.Text & "Classification of CSR spending For F.Y. " & lblFY.Text, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Restores the main grid and the panels that were hidden when the classification grid opened.
    ''' </summary>
    Private Sub btnCloseClassification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseClassification.Click
        grpClassification.Visible = False
        sprCorporateSpecialResponsibility.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    Private Sub sprCorporateSpecialResponsibility_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCorporateSpecialResponsibility.CellClick

    End Sub

    Private Sub sprClassificationOfCSRSpending_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprClassificationOfCSRSpending.CellClick

    End Sub

    ''' <summary>
    ''' Closing the net-profit grid recomputes the average from whatever is on screen, whether or
    ''' not it has been saved.
    ''' </summary>
    Private Sub btnCloseNetProfit3FY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseNetProfit3FY.Click
        grpNetProfitLast3FY.Visible = False
        sprCorporateSpecialResponsibility.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
        ComputeAverageandCSRT()
    End Sub

    ''' <summary>
    ''' The average is recomputed after the save whether or not the save succeeded, but an error
    ''' jumps past that step.
    ''' </summary>
    Private Sub btnSaveNetProfit3FY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNetProfit3FY.Click
        On Error GoTo PROC_ERR

        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprNetProfitLast3FY_Sheet1, lblFYNetProfit.Text, "[NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears]", 1)
        If DRALETIX.blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
        ComputeAverageandCSRT()

PROC_EXIT:
        Exit Sub

PROC_ERR:
        Call Errors.LogError(Err.Description, "FrmNotesCorporateSocialResposibility - btnSaveNetProfit3FY_Click")
        Resume PROC_EXIT
    End Sub
    ''' <summary>
    ''' Counts the non-empty column 4 cells among the filled rows, sums column 4 of rows 0 to 2, and
    ''' writes the total divided by the count into row 13, column 1 of the main grid. For example,
    ''' 300, 600 and a blank give a count of 2, a total of 900 and a result of 450. With no values
    ''' the cell is blanked, so there is no division by zero.
    ''' </summary>
    Sub ComputeAverageandCSRT()
        Dim intNoOfFinlYear As Integer = 0
        Dim i As Integer
        Dim TotalCSRT As Double
        Dim AverageCSRT As Double
        For i = 0 To sprNetProfitLast3FY_Sheet1.NonEmptyRowCount - 1
            If Not sprNetProfitLast3FY_Sheet1.Cells(i, 4).Text = "" Then
                intNoOfFinlYear = intNoOfFinlYear + 1
            End If
        Next
        TotalCSRT = Val(sprNetProfitLast3FY_Sheet1.Cells(0, 4).Text) + Val(sprNetProfitLast3FY_Sheet1.Cells(1, 4).Text) + Val(sprNetProfitLast3FY_Sheet1.Cells(2, 4).Text)
        If intNoOfFinlYear > 0 Then
            AverageCSRT = TotalCSRT / intNoOfFinlYear
            sprCorporateSpecialResponsibility_Sheet1.Cells(13, 1).Text = TotalCSRT / intNoOfFinlYear
        Else
            sprCorporateSpecialResponsibility_Sheet1.Cells(13, 1).Text = ""
        End If

    End Sub
    ''' <summary>
    ''' Removes the saved net-profit rows for the year shown in lblFYNetProfit.
    ''' </summary>
    Private Sub btnDeleteNetProfit3FY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteNetProfit3FY.Click
        DRALETIX.DeleteTableDetails(sprNetProfitLast3FY_Sheet1, lblFYNetProfit.Text, "NotesCorporateSocialResponsibility-NetProfitsForLastThreeFinancialYears", 0)
    End Sub

    Private Sub btnPreviewNetProfit3FY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewNetProfit3FY.Click
        DRALETIX.PrintSpreadSheet(sprNetProfitLast3FY, Me.Text & "Disclosure of net profits for last three financial years For F.Y. " & lblFYNetProfit.Text, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Deletes the active row of whichever pop-up grid has focus; the main grid is untouched
    ''' because its name matches neither branch.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        If Me.ActiveControl.Name = "sprClassificationOfCSRSpending" Then
            sprClassificationOfCSRSpending_Sheet1.RemoveRows(sprClassificationOfCSRSpending_Sheet1.ActiveRowIndex, 1)
        ElseIf Me.ActiveControl.Name = "sprNetProfitLast3FY" Then
            sprNetProfitLast3FY_Sheet1.RemoveRows(sprNetProfitLast3FY_Sheet1.ActiveRowIndex, 1)
        End If
    End Sub

    ''' <summary>
    ''' On any edit, fills column 2 of rows 0 to 2 with year ranges wherever column 1 carries the
    ''' matching FinancialYearMember1 to 3 name. strPreviousYear must be two numbers joined by a
    ''' hyphen, and each later row steps both numbers back by one; for example 10-11 gives 10-11,
    ''' 9-10 and 8-9. CInt throws on a non-numeric part.
    ''' </summary>
    Private Sub sprNetProfitLast3FY_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprNetProfitLast3FY.Change

        Dim PreviousYear() As String = strPreviousYear.Split("-")
        Dim SecondPreviousYearFrom As String = CInt(PreviousYear(0)) - 1
        Dim SecondPreviousYearTo As String = CInt(PreviousYear(1)) - 1
        Dim SecondPreviousYear As String = SecondPreviousYearFrom & "-" & SecondPreviousYearTo

        Dim ThirdPreviousYear() As String = strPreviousYear.Split("-")
        Dim ThirdPreviousYearFrom As String = Val(ThirdPreviousYear(0)) - 2
        Dim ThirdPreviousYearTo As String = Val(ThirdPreviousYear(1)) - 2
        Dim ThirdPreviousYear2 As String = ThirdPreviousYearFrom & "-" & ThirdPreviousYearTo

        If sprNetProfitLast3FY_Sheet1.Cells(0, 1).Text = "FinancialYearMember1" Then
            sprNetProfitLast3FY_Sheet1.Cells(0, 2).Text = strPreviousYear
        End If
        If sprNetProfitLast3FY_Sheet1.Cells(1, 1).Text = "FinancialYearMember2" Then
            sprNetProfitLast3FY_Sheet1.Cells(1, 2).Text = SecondPreviousYear
        End If

        If sprNetProfitLast3FY_Sheet1.Cells(2, 1).Text = "FinancialYearMember3" Then
            sprNetProfitLast3FY_Sheet1.Cells(2, 2).Text = ThirdPreviousYear2
        End If

    End Sub
End Class
