' Implements a form for entering the secretarial audit report disclosures: a vertical grid of
' element rows and values, plus a growable grid of signatories. On load, each element row is
' relabelled from the raw element name, which is kept in the row's first-cell Tag, and saved data
' is then loaded into both grids. Save, delete, footnote, disclosure-view and note-editing
' handlers all work on the active cell or on those Tags. The blnDataChange flag links the edit
' handlers to the save prompt raised when the form closes.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Public Class FrmDisclosuresSecretarialAuditReport
    ''' <summary>
    ''' Set by the editing handlers and cleared after a successful save; FormClosing reads it to
    ''' decide whether to offer saving.
    ''' </summary>
    Dim blnDataChange As Boolean

    ''' <summary>
    ''' Lets the signatories grid grow: when the user advances forward past a cell, a row is
    ''' appended so entry can continue.
    ''' </summary>
    Private Sub sprCSDetails_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCSDetails.Advance

        If e.AdvanceNext = True Then
            sprCSDetails_Sheet1.RowCount += 1
        End If

    End Sub


    ''' <summary>
    ''' Saves the element grid and the signatories grid in turn, then reports success or failure
    ''' according to blnSaved.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any runtime error jumps to L1, which logs it and resumes at L0, so neither message box
        ' is shown.
        On Error GoTo L1
        DRALETIX.SaveVerticleSpreadDetails(sprSecretarialAuditReport_Sheet1, "SecretarialAuditReport")
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprCSDetails_Sheet1, DRALETIX.strFY, "[SecretarialAuditReport-SignatoriesOfSecretarialAuditReport]", -1)

        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "FrmDisclosuresSecretarialAuditReport_btnSave_Click")
        Resume L0
    End Sub

    Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'This form is an MDI child.
        Me.MdiParent = frmMainForm

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' The prompt only appears when something was edited and saving is allowed; a form opened
    ''' read-only has btnSave disabled and is never prompted. The form status entry is removed in
    ''' every case.
    ''' </summary>
    Private Sub FrmDisclosuresSecretarialAuditReport_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", vbQuestion + vbYesNo) = vbYes Then
                ' Reuses the Save button's handler so closing saves exactly as the button does.
                btnSave_Click(sender, e)
            End If
        End If
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Builds the element labels before loading stored values, then claims or reports the form's
    ''' in-use status.
    ''' </summary>
    Private Sub FrmDisclosuresSecretarialAuditReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprSecretarialAuditReport_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        DBChanges.UpdateTableSignatoriesOfSecretarialAuditReport()
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        '-------------------------------------------
        Dim i, intLoopIndex As Integer
        Dim strString As String
        Dim strSpace As String
        strSpace = ""
        ' For each filled row, counts the leading spaces of the raw element name so indentation
        ' survives relabelling; e.g. "  ElementX" stops at index 2, giving strSpace of two spaces.
        For i = 0 To sprSecretarialAuditReport_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strString = sprSecretarialAuditReport_Sheet1.Cells(i, 0).Text
            For intLoopIndex = 0 To strString.Length - 1
                If Not strString.Substring(intLoopIndex, 1) = " " Then
                    Exit For
                Else
                    strSpace = strSpace & " "
                End If
            Next

            ' The untrimmed raw name is kept in the Tag; footnote and rule lookups later read it
            ' back with Trim.
            sprSecretarialAuditReport_Sheet1.Cells(i, 0).Tag = strString

            ' Highlights the row whose element matches the name stored in strSearchedElement.
            If strSearchedElement = strString.Trim Then
                sprSecretarialAuditReport_Sheet1.Cells(i, 0).BackColor = Color.Yellow
            End If

            sprSecretarialAuditReport_Sheet1.Cells(i, 0).Text = DRALETIX.GetLabel(strString.Trim, strSpace, False)

            ' An element listed in dtMandatory gets a "(Mandatory)" suffix and blue text; the
            ' match uses the trimmed name.
            If dtMandatory.Select("ElementName ='" & strString.Trim & "'").Length > 0 Then
                sprSecretarialAuditReport_Sheet1.Cells(i, 0).Text = sprSecretarialAuditReport_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprSecretarialAuditReport_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If

        Next
        If DRALETIX.intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " ( Standalone )"
        ElseIf DRALETIX.intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " ( Consolidated )"
        End If
        '-------------------------------------------
        DRALETIX.LoadVerticleSpreadDetails(sprSecretarialAuditReport_Sheet1, "SecretarialAuditReport")
        DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprCSDetails_Sheet1, DRALETIX.strFY, "[SecretarialAuditReport-SignatoriesOfSecretarialAuditReport]", -1)

        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        ' If the status lookup reports the form as already open elsewhere, Save and Delete are
        ' disabled and the other computer's name is shown; otherwise this form records its own
        ' status.
        If DRALETIX.GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & DRALETIX.UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "FrmDisclosuresSecretarialAuditReport_Load")
        Resume L0

    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", vbQuestion + vbYesNo) = MsgBoxResult.Yes Then
            ' A connection that is closed or broken is replaced with a new one from
            ' strRegConnectionString before the deletes run.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' Both deletes are scoped to the current company, financial year and report type; a
            ' Nothing FY is sent as an empty string.
            StrSql = "Delete From [SecretarialAuditReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmdInsertAddress As New SqlCommand(StrSql, cnDraleTix)
            cmdInsertAddress.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdInsertAddress.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdInsertAddress.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
            cmdInsertAddress.ExecuteNonQuery()

            StrSql = "Delete From [SecretarialAuditReport-SignatoriesOfSecretarialAuditReport] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            cmdInsertAddress = New SqlCommand(StrSql, cnDraleTix)
            cmdInsertAddress.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdInsertAddress.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdInsertAddress.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
            cmdInsertAddress.ExecuteNonQuery()

            ' Only the signatories grid is cleared on screen after the delete.
            DRALETIX.ClearSpread(sprCSDetails_Sheet1, 0)

            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)

            lblFillFrom.Visible = False

        End If


L0:
        Exit Sub
L1:
        LogError(Err.Description, "FrmDisclosuresSecretarialAuditReport_btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprSecretarialAuditReport, Me.Text & "For F.Y. " & strFY, "GalreRen XBRL")
    End Sub


    ''' <summary>
    ''' Opens the footnote panel for the active value cell; column 0 holds labels, so nothing
    ''' happens there.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprSecretarialAuditReport_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        grpFootNote.Visible = True
        grpFootNote.BringToFront()
        ' The element name comes from the row's Tag, set during load, not from the displayed
        ' label.
        lblElementName.Text = sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, 0).Tag.trim
        ' Column 1 is tied to the current year and column 2 to the previous year; any other column
        ' leaves the year label unchanged.
        If sprSecretarialAuditReport_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprSecretarialAuditReport_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        txtFootNote.Text = sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, sprSecretarialAuditReport_Sheet1.ActiveColumnIndex).Note
    End Sub

    ''' <summary>
    ''' Only cells coloured LightCyan are treated as disclosures; their Value is shown as RTF in the
    ''' disclosure window.
    ''' </summary>
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        If sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, sprSecretarialAuditReport_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, sprSecretarialAuditReport_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    ''' <summary>
    ''' Stores the edited footnote as the active cell's Note and marks the data as changed.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, sprSecretarialAuditReport_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Clearing sets the Note to an empty string rather than removing it, and still counts as a
    ''' change.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, sprSecretarialAuditReport_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' Entering any cell sets blnDataChange, so the closing prompt can appear even when no value
    ''' was altered.
    ''' </summary>
    Private Sub sprSecretarialAuditReport_EnterCell(sender As Object, e As EnterCellEventArgs) Handles sprSecretarialAuditReport.EnterCell
        blnDataChange = True
        ' Row -1 is skipped, so the cell lookups below only run for real rows.
        If e.Row <> -1 Then
            Dim strElement As String = ""
            strElement = sprSecretarialAuditReport_Sheet1.Cells(e.Row, 0).Tag.Trim

            ' Rule and definition text are loaded only when the row's Tag holds an element name.
            If strElement <> "" Then
                txtRule.Text = DRALETIX.LoadRule(strElement, False, "SecretarialAuditReport")
                txtDefination.Text = DRALETIX.LoadLabelDefination(strElement, False)
            End If

            txtNotetext.Text = ""
            ' PeachPuff cells are editable as note text: their text is copied to txtNotetext,
            ' which is blank for every other cell.
            If sprSecretarialAuditReport_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = sprSecretarialAuditReport_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes txtNotetext back to the active cell after confirmation, but only when that cell is
    ''' still PeachPuff; otherwise nothing changes and blnDataChange is untouched.
    ''' </summary>
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", vbOKCancel) = vbCancel Then Exit Sub
        If sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, sprSecretarialAuditReport_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprSecretarialAuditReport_Sheet1.Cells(sprSecretarialAuditReport_Sheet1.ActiveRowIndex, sprSecretarialAuditReport_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub
End Class
