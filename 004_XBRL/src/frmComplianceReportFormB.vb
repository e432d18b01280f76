''' <summary>
''' Shows compliance report form B in a spread sheet and lets the user edit, save, delete, validate
''' and print it. On load, each row's first-column text is kept in the cell Tag, with its leading
''' spaces kept as an indent, and the visible text is replaced by a label. The label is marked
''' mandatory when dtMandatoryCost lists it, and a row matching strSearchedElement is highlighted
''' and made active. Change and EditChange set blnDataChange, which FormClosing reads to offer a
''' save and which a successful save clears. Load registers the form as open unless GetFormStatus
''' reports it open elsewhere, in which case editing is locked, and FormClosing removes that record.
''' </summary>
Public Class frmComplianceReportFormB
    ''' <summary>
    ''' Set by any edit in the spread and cleared only after a successful save; FormClosing reads it
    ''' to decide whether to prompt.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim strSheetName As String

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click

        ' Only rich-text columns hold RTF content, so the disclosure window opens only when the
        ' active column uses that cell type; otherwise the click does nothing.
        If TypeOf sprComplianceReport_Sheet1.Columns(sprComplianceReport_Sheet1.ActiveColumnIndex).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then

            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = Me.Text & "For F.Y. " & strFY
            ' Passes the active cell's value straight into the RichTextBox as RTF.
            frmDisclosure.rtxtDisclosure.Rtf = sprComplianceReport_Sheet1.Cells(sprComplianceReport_Sheet1.ActiveRowIndex, sprComplianceReport_Sheet1.ActiveColumnIndex).Value
        End If

    End Sub

    Private Sub frmComplianceReportFormB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are unsaved edits and saving is allowed; Load
        ' disables btnSave when the form is open elsewhere, so no prompt appears then.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs whether or not the user saved, removing the open-form record made in Load.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmComplianceReportFormB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to L1, where it is logged and the rest of Load is skipped.
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprComplianceReport_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        Dim j As Integer
        Dim i As Integer
        Dim TextDetail As String
        Dim strTag As String = ""
        Dim ActiveRow As Integer = -1

        For i = 0 To sprComplianceReport_Sheet1.NonEmptyRowCount - 1
            strTag = ""
            TextDetail = sprComplianceReport_Sheet1.Cells(i, 0).Text
            ' Counts leading spaces, so "  Revenue" gives strTag of two spaces; GetLabel receives
            ' it to keep the row's indentation.
            For j = 0 To TextDetail.Length - 1
                If TextDetail.Substring(j, 1) = " " Then
                    strTag = strTag + " "
                Else
                    Exit For
                End If
            Next j


            ' The untrimmed name goes in the Tag so EnterCell can still look up rules after the
            ' visible text is replaced.
            sprComplianceReport_Sheet1.Cells(i, 0).Tag = TextDetail
            ' If several rows match, each is highlighted but only the last becomes the active row.
            If strSearchedElement = TextDetail.Trim Then
                sprComplianceReport_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                ActiveRow = i
            End If

            sprComplianceReport_Sheet1.Cells(i, 0).Text = GetLabel(TextDetail.Trim, strTag, True)
            ' The row is flagged mandatory when dtMandatoryCost has any row with this trimmed
            ' element name.
            Dim arrMandatoryCost() As DataRow = dtMandatoryCost.Select("ElementName ='" & TextDetail.Trim & "'")
            If arrMandatoryCost.Length > 0 Then
                sprComplianceReport_Sheet1.Cells(i, 0).Text = sprComplianceReport_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
            End If
        Next i

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " : Consolidated "
        End If

        ' Fills the data cells from the saved table after the labels are in place.
        LoadVerticleSpreadDetails(sprComplianceReport_Sheet1, "[Compliance - ComplianceReportFormB]")

        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        If ActiveRow <> -1 Then
            ' Column 1 puts the cursor on the value beside the highlighted label.
            sprComplianceReport_Sheet1.SetActiveCell(ActiveRow, 1)
        End If

        strSheetName = sprComplianceReport_Sheet1.SheetName

        ' If the form is already registered as open, saving, deleting and editing are disabled and
        ' the other holder's name is shown; otherwise this instance registers itself.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprComplianceReport.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprComplianceReport.Enabled = True
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReportFormB_Load")
        Resume L0
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The save routine reports its outcome through the shared blnSaved flag, so the flag is
        ' read right after the call.
        SaveVerticleSpreadDetails(sprComplianceReport_Sheet1, "[Compliance - ComplianceReportFormB]")
        If blnSaved = True Then
            ' A failed save leaves the dirty flag set, so closing the form still prompts.
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmComplianceReportFormB_btnSave_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprComplianceReport, Me.Text & "For F.Y. " & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            ' Reopens the connection when it is closed or broken so the delete can run.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Limits the delete to the current company, financial year and report nature.
            StrSql = "Delete From [Compliance - ComplianceReportFormB] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmdCmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdCmd.Parameters.AddWithValue("@FY", strFY)
            cmdCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmdCmd.ExecuteNonQuery()
            ' Clears the sheet from column 0 once the database rows are gone, and hides the fill
            ' label because no saved data remains.
            ClearSpread(sprComplianceReport_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.OkOnly + MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmStmtOfCashFlowDirectMethod - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub sprComplianceReport_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprComplianceReport.CellDoubleClick
        ' Double-clicking the label column does nothing; any other column loads Excel data into
        ' that cell.
        If e.Column <> 0 Then
            LoadExcelData(sprComplianceReport_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprComplianceReport_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprComplianceReport.Change
        blnDataChange = True
    End Sub

    Private Sub sprComplianceReport_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprComplianceReport.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprComplianceReport_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprComplianceReport.EnterCell
        ' Row -1 is not a real row; for any other row, the Tag set in Load supplies the element
        ' name.
        If e.Row <> -1 Then
            Dim strRuleSearch As String = ""
            strRuleSearch = sprComplianceReport_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strRuleSearch <> "" Then
                txtRule.Text = LoadRule(strRuleSearch, True, "[200500] Compliance report (Form B)")
                txtDefination.Text = LoadLabelDefination(strRuleSearch, True)
            End If
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData = True Then
            ' If a validation list is already up, the row named in column 4 of its active row gets
            ' a light blue back colour before the window is closed and rebuilt.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' Validation fills frmValidation, which is then shown on top.
        ValidateComplienceReport(sprComplianceReport_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprComplianceReport_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprComplianceReport.CellClick

    End Sub
End Class
