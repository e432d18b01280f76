''' <summary>
''' Shows a two-column sheet of cost general information, with element names in column 0 and values
''' in column 1, and saves it to the "[Cost - GeneralInfo]" table. On load it copies company and
''' period details from the company index form into fixed rows, replaces each raw element name with
''' its label, then loads any saved values. A shared form-status record decides whether this
''' instance may edit: if another machine has it open, saving, deleting and the sheet are disabled.
''' blnDataChange is raised by the sheet's change events and cleared by a successful save, and it
''' decides whether closing asks to save.
''' </summary>
Public Class frmCostGeneralInformation

    ''' <summary>
    ''' Raised by the Change and EditChange events and cleared only when blnSaved reports success,
    ''' so a failed save still triggers the prompt on closing.
    ''' </summary>
    Dim blnDataChange As Boolean

    'Close Form
    Private Sub frmCostGeneralInformation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' In the read-only state btnSave is disabled, so no prompt appears there even after edits.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs whatever the answer or save result, so the form's status record is removed on every
        ' close.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostGeneralInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' An error logs its description and resumes at ExitPoint, so every step after the failing
        ' line is skipped, including the form-status check.
        On Error GoTo Errorhandler
        Dim ColNo As Integer
        Dim i As Integer
        Dim strSpace As String
        ' Row of the element matching strSearchedElement; it stays -1 when no row matches, and
        ' then no active cell is set.
        Dim intTagPos As Integer = -1

        'filling data from Indexform
        sprGeneralInfo_Sheet1.Cells(1, 1).Text = frmCompanyIndex.txtCorporateID.Text
        sprGeneralInfo_Sheet1.Cells(2, 1).Text = frmCompanyIndex.txtCompanyName.Text
        sprGeneralInfo_Sheet1.Cells(3, 1).Text = frmCompanyIndex.txtAddress.Text
        sprGeneralInfo_Sheet1.Cells(4, 1).Text = frmCompanyIndex.txtAddress.Text
        sprGeneralInfo_Sheet1.Cells(5, 1).Text = frmCompanyIndex.txtEmail.Text

        sprGeneralInfo_Sheet1.Cells(7, 1).Text = frmCompanyIndex.mskStartDate.Text
        sprGeneralInfo_Sheet1.Cells(8, 1).Text = frmCompanyIndex.mskEndDate.Text
        ' The period length is counted inclusively. DateDiff by month counts month boundaries
        ' crossed, so 01-Apr to 31-Mar of the next year gives 11, plus 1 makes 12. If either date
        ' fails IsDate, row 9 is left unchanged.
        If IsDate(sprGeneralInfo_Sheet1.Cells(7, 1).Text) And IsDate(sprGeneralInfo_Sheet1.Cells(8, 1).Text) Then
            sprGeneralInfo_Sheet1.Cells(9, 1).Text = DateDiff(DateInterval.Month, CDate(sprGeneralInfo_Sheet1.Cells(7, 1).Text), CDate(sprGeneralInfo_Sheet1.Cells(8, 1).Text)) + 1
        End If

        sprGeneralInfo_Sheet1.Cells(11, 1).Text = frmCompanyIndex.mskStartDatePY.Text
        sprGeneralInfo_Sheet1.Cells(12, 1).Text = frmCompanyIndex.mskEndDatePY.Text

        If IsDate(sprGeneralInfo_Sheet1.Cells(11, 1).Text) And IsDate(sprGeneralInfo_Sheet1.Cells(12, 1).Text) Then
            ' Same inclusive month count for the previous-year period, written to row 13.
            sprGeneralInfo_Sheet1.Cells(13, 1).Text = DateDiff(DateInterval.Month, CDate(sprGeneralInfo_Sheet1.Cells(11, 1).Text), CDate(sprGeneralInfo_Sheet1.Cells(12, 1).Text)) + 1
        End If
        sprGeneralInfo_Sheet1.Cells(14, 1).Text = frmCompanyIndex.cboLevelOfRounding.Text
        frmMainForm.pnlMain.Visible = True
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprGeneralInfo_Sheet1.GrayAreaBackColor = Me.BackColor

        Dim strElementName As String
        strSpace = ""
        ' Leading spaces in a raw element name mark its indent. They are counted here and passed
        ' to GetLabel so the label keeps the same indent; for example, "  X" gives strSpace of two
        ' spaces.
        For i = 0 To sprGeneralInfo_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strElementName = sprGeneralInfo_Sheet1.Cells(i, 0).Text
            For ColNo = 0 To strElementName.Length - 1
                If strElementName.Substring(ColNo, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next ColNo
            ' The raw name is kept in Tag before Text is overwritten by the label, because
            ' EnterCell later reads Tag to find the element.
            sprGeneralInfo_Sheet1.Cells(i, 0).Tag = strElementName
            If strSearchedElement = strElementName.Trim Then
                sprGeneralInfo_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intTagPos = i
            End If

            ' Elements whose taxonomy DataType is xbrli:monetaryItemType, compared
            ' case-insensitively, are shown in maroon.
            If dtTaxonomyCost.Select("ElementName='" + strElementName.Trim + "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" + strElementName.Trim + "'")(0)("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprGeneralInfo_Sheet1.Cells(i, 0).ForeColor = Color.Maroon
                End If
            End If
            sprGeneralInfo_Sheet1.Cells(i, 0).Text = GetLabel(strElementName.Trim, strSpace, True)

            ' The mandatory suffix is appended after GetLabel has set the text, so the label keeps
            ' its indent.
            If dtMandatoryCost.Select("ElementName" & " ='" & strElementName.Trim & "'").Length > 0 Then
                sprGeneralInfo_Sheet1.Cells(i, 0).Text = sprGeneralInfo_Sheet1.Cells(i, 0).Text & " - " & " (Mandatory)"
            End If
        Next i

        ' Any other report nature leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " : " & "Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " : " & "Consolidated "
        End If

        ' Saved values are loaded only after labels and tags are in place; lblFillFrom is then
        ' shown according to blnLoadFromSave.
        LoadVerticleSpreadDetails(sprGeneralInfo_Sheet1, "[Cost - GeneralInfo]")
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

        ' Places the cursor in the value column of the searched element's row.
        If Not intTagPos = -1 Then
            sprGeneralInfo_Sheet1.SetActiveCell(intTagPos, 1)
        End If

        'Showing the status of Form
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprGeneralInfo.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprGeneralInfo.Enabled = True
        End If
ExitPoint:
        Exit Sub
Errorhandler:
        LogError(Err.Description, "frmCostGeneralInfo_Load")
        Resume ExitPoint
    End Sub

    ''' <summary>
    ''' Setting MdiParent after InitializeComponent makes the form a child window of the main form.
    ''' </summary>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub

    'Save
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Errorhandler
        ' The outcome is read from blnSaved after the call rather than from a return value.
        SaveVerticleSpreadDetails(Me.sprGeneralInfo_Sheet1, "[Cost - GeneralInfo]")
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
ExitPoint:
        Exit Sub
Errorhandler:
        LogError(Err.Description, "frmCostGeneralInfo _ btnSave_Click")
        Resume ExitPoint
    End Sub

    'Delete
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Errorhandler
        Dim objCommand As SqlClient.SqlCommand

        If MsgBox("Do you want to delete All Data saved in the " & lblFormName.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened when it is Closed or Broken, and reused as is in
            ' any other state.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Removes only the rows for the current company, financial year and report nature; a
            ' Nothing strFY is passed as an empty string. The sheet is cleared after the command
            ' runs, so on a database error the rows stay on screen.
            StrSql = "Delete From [Cost - GeneralInfo] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            objCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            objCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
            objCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
            objCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            objCommand.ExecuteNonQuery()
            ClearSpread(sprGeneralInfo_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
ExitPoint:
        Exit Sub
Errorhandler:
        LogError(Err.Description, "frmCostGeneralInfo - btnDelete_Click")
        Resume ExitPoint
    End Sub

    'Preview
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprGeneralInfo, Me.Text + "For F.Y." + strFY, "GalreRen XBRL")
    End Sub

    Private Sub sprGeneralInfo_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprGeneralInfo.CellDoubleClick
        ' Double-clicks on column 0, which holds labels, are ignored; any other column loads data
        ' into the clicked cell.
        If Not e.Column = 0 Then
            LoadExcelData(sprGeneralInfo_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprGeneralInfo_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprGeneralInfo.EnterCell
        Dim ElementName As String
        ' Row -1 is skipped. Rule and definition text come from the raw element name stored in
        ' Tag, not from the displayed label.
        If Not e.Row = -1 Then
            ElementName = ""
            ElementName = sprGeneralInfo_Sheet1.Cells(e.Row, 0).Tag.Trim
            If Not ElementName = "" Then
                txtRule.Text = LoadRule(ElementName, True, "[100100] General information")
                txtDefination.Text = LoadLabelDefination(ElementName, True)
            End If
        End If
    End Sub

    Private Sub sprGeneralInfo_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprGeneralInfo.Change
        blnDataChange = True
    End Sub

    Private Sub sprGeneralInfo_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprGeneralInfo.EditChange
        blnDataChange = True

    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' After an earlier validation, column 4 of the selected validation row holds a sheet row
        ' index, and that row's label cell is coloured lavender before the validation window is
        ' closed and rebuilt.
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()

        ' Column 1 takes over column 2's width and column 2 is hidden before the new results are
        ' filled and shown.
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False

        ValidateCostAuditReport(sprGeneralInfo_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub sprGeneralInfo_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles sprGeneralInfo.MouseUp
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' A disclosure opens only for a LightCyan active cell, whose value is loaded as RTF into
        ' the disclosure window.
        If Me.sprGeneralInfo_Sheet1.Cells(Me.sprGeneralInfo_Sheet1.ActiveRowIndex, Me.sprGeneralInfo_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprGeneralInfo_Sheet1.Cells(Me.sprGeneralInfo_Sheet1.ActiveRowIndex, Me.sprGeneralInfo_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub sprGeneralInfo_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprGeneralInfo.CellClick
    End Sub
End Class
