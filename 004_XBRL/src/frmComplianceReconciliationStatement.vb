Imports System.Data.SqlClient
Imports System.Xml
Public Class frmComplianceReconciliationStatement

    ''' <summary>
    ''' Set by cell edits and footnote changes. Cleared after a successful save.
    ''' </summary>
    Dim blnDataChange As Boolean 'Variable declaration for change in data

    Public Sub New()
        InitializeComponent()
        'open the form inside the main window
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any error is logged and reported to the user before the handler exits.
        On Error GoTo L1      'if error occurs, the control shifts to L1
        'calling function to save data in database(pass the sheetview, and Subroutine/Function name to identify the sheet in database)
        DRALETIX.SaveVerticleSpreadDetails(sprReconciliationStatement_Sheet1, "[Compliance - ReconciliationStatement]")

        ' The flag is cleared only when blnSaved reports success. After a failed save,
        ' closing will ask again.
        'checking save status (True/False)
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved " & "Successfully", MsgBoxStyle.OkOnly)  'If data saved successfully display a message to the user
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
        'if any error occurs, the action that caused the error is identified and is logged in the error file
L1:
        LogError(Err.Description, "frmComplianceReconciliationStatement_btnSave_Click") 'Log the errror in a file
        MsgBox("Data not Saved: " & Err.Description, MsgBoxStyle.Exclamation)
        Resume L0
    End Sub

    Private Sub frmComplianceReconciliationStatement_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing goes ahead unless the user chose to save and the save did not succeed.
        If blnDataChange = True AndAlso btnSave.Enabled Then 'checks change in data
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = vbYes Then
                btnSave_Click(sender, e) 'Calls function to save the data in the database
                If blnDataChange = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        'free the form name to be reopened
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmReconciliationStatement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1     'if error occurs, the control shifts to L1
        'setting visibility property to True in frmMainForm
        frmMainForm.pnlMain.Visible = True
        'setting width of the form a/c to frmMainForm width
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        'setting background color for the form
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        'setting background color for the spread sheet(grey area)
        sprReconciliationStatement_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        'loading formula fields in the spreadsheet
        LockFormulaFields(sprReconciliationStatement, 1, 2)
        Dim intRow, intCol, intToolTipIndex As Integer
        Dim strElementName As String
        Dim strIdentLabel As String
        strIdentLabel = ""
        ' A value of -1 means no row matched the searched element.
        intToolTipIndex = -1
        'loading element names in the spread sheet
        For intRow = 0 To sprReconciliationStatement_Sheet1.NonEmptyRowCount - 1
            strIdentLabel = ""
            strElementName = sprReconciliationStatement_Sheet1.Cells(intRow, 0).Text
            ' Only leading spaces are counted. They carry the tree indent into the label.
            For intCol = 0 To strElementName.Length - 1
                If strElementName.Substring(intCol, 1) = " " Then
                    strIdentLabel = strIdentLabel + " "
                Else
                    Exit For
                End If
            Next
            ' Tag keeps the raw element name, with its leading spaces, before Text is replaced by
            ' the label. EnterCell and the footnote panel read the name back from Tag, so this
            ' line must stay ahead of the label assignment.
            sprReconciliationStatement_Sheet1.Cells(intRow, 0).Tag = strElementName
            ' If several rows match, the last one wins. That row's value cell becomes active after
            ' loading.
            If DRALETIX.strSearchedElement = strElementName.Trim Then
                sprReconciliationStatement_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intToolTipIndex = intRow
            End If

            'formatting for XBRL elements
            If DRALETIX.dtTaxonomyCost.Select("ElementName='" & strElementName.Trim & "'").Length > 0 Then
                ' The literal is lowercased before comparing, and the comparison is
                ' case-sensitive. So only a DataType stored in lowercase gets the maroon colour.
                If DRALETIX.dtTaxonomyCost.Select("ElementName='" & strElementName.Trim & "'")(0)("DataType").ToString = "xbrli:monetaryItemType".ToLower Then
                    sprReconciliationStatement_Sheet1.Cells(intRow, 0).ForeColor = Color.Maroon
                End If
            End If

            sprReconciliationStatement_Sheet1.Cells(intRow, 0).Text = GetLabel(strElementName.Trim(), strIdentLabel, True)

            'code added for Mandatory element
            If DRALETIX.dtMandatoryCost.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                ' The mandatory marker is added after the label, so it appears only in the
                ' displayed text and never in Tag.
                sprReconciliationStatement_Sheet1.Cells(intRow, 0).Text = sprReconciliationStatement_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
            End If
        Next
        'display consolidated or standalone in the header depending on intNatureOfReport
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " : " & "Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " : " & "Consolidated "
        End If
        'calling function to load data if any to the specific sheet
        LoadVerticleSpreadDetails(sprReconciliationStatement_Sheet1, "[Compliance - ReconciliationStatement]")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        If intToolTipIndex <> -1 Then
            sprReconciliationStatement_Sheet1.SetActiveCell(intToolTipIndex, 1)
        End If
        'Setting for form opened once only at a time
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & DRALETIX.UserCompName
            sprReconciliationStatement.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprReconciliationStatement.Enabled = True
        End If
L0:
        Exit Sub
        'if any error occurs, the action that caused the error is identified and is logged in the error file
L1:
        LogError(Err.Description, "frmReconciliationStatement_Load") 'Log the errror in a file
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprReconciliationStatement, Me.Text & " For F.Y. " & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        Dim cmd As SqlCommand
        Dim result As Integer
        result = MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
        If result = vbYes Then
            ' The shared connection is reopened only when it is Closed or Broken. Any other state
            ' is used as is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' This removes every saved row for the current company, year and report type, not just
            ' the rows shown. An unset strFY is sent as an empty string.
            StrSql = "Delete From [Compliance - ReconciliationStatement] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            cmd = New SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmd.ExecuteNonQuery()
            ClearSpread(sprReconciliationStatement_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCashFlowStatementIndirectMethod - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub sprReconciliationStatement_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReconciliationStatement.CellDoubleClick
        ' Column 0 holds element names. Only the value columns take data.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprReconciliationStatement_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprReconciliationStatement_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprReconciliationStatement.Change
        blnDataChange = True    'checks change in data
    End Sub

    Private Sub sprReconciliationStatement_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReconciliationStatement.EditChange
        blnDataChange = True    'checks change in data
    End Sub

    Private Sub sprReconciliationStatement_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprReconciliationStatement.EnterCell
        ' Row -1 is guarded because the element name is read from Tag in column 0.
        If e.Row <> -1 Then
            Dim strElementName As String
            strElementName = ""
            strElementName = sprReconciliationStatement_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strElementName <> "" Then
                txtRule.Text = LoadRule(strElementName, True, "[200400] Reconciliation statement")
                txtDefination.Text = LoadLabelDefination(strElementName, True)
            End If
        End If
    End Sub

    Private Sub InsertFootNotesForElementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertFootNotesForElementToolStripMenuItem.Click
        ' Footnotes apply only to figures, never to the name column.
        If sprReconciliationStatement_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        'setting visibility property to True
        grpFootNote.Visible = True
        'Bring footnote form to front
        grpFootNote.BringToFront()
        'Setting foot note from for selected element
        lblElementName.Text = sprReconciliationStatement_Sheet1.Cells(sprReconciliationStatement_Sheet1.ActiveRowIndex, 0).Tag.trim
        ' Column 1 is the current year and column 2 is the previous year, which is hidden in the
        ' grid.
        If sprReconciliationStatement_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprReconciliationStatement_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        txtFootNote.Text = sprReconciliationStatement_Sheet1.Cells(sprReconciliationStatement_Sheet1.ActiveRowIndex, sprReconciliationStatement_Sheet1.ActiveColumnIndex).Note
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The note goes to whichever cell is active when Ok is pressed. The panel does not block
        ' the grid, so moving the selection after opening it changes which cell gets the note.
        sprReconciliationStatement_Sheet1.Cells(sprReconciliationStatement_Sheet1.ActiveRowIndex, sprReconciliationStatement_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Setting visibility property to False for Cancel button
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        'Clearing foot note from for selected element
        sprReconciliationStatement_Sheet1.Cells(sprReconciliationStatement_Sheet1.ActiveRowIndex, sprReconciliationStatement_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ' Validation is active, so first restore the default element-column colour
            ' (192,192,255, the same as the designer's column 0) on the row that column 4 of the
            ' validation grid's active row points to. This must run before frmValidation is
            ' closed, because it reads that form's grid.
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed, the checks are rerun on this sheet, and then the form is
        ' shown again.
        frmValidation.Close()
        ValidateComplienceReport(sprReconciliationStatement_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub sprReconciliationStatement_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReconciliationStatement.CellClick

    End Sub
End Class
