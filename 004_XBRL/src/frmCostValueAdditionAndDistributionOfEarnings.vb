''' <summary>
''' Edits the cost-audit value addition and distribution of earnings sheet in a spreadsheet grid.
''' Column 0 holds element names, column 1 the current year and column 2 the previous year. On load,
''' each row's raw element name is kept in the cell Tag and its text is replaced by an indented
''' label, before saved values are loaded from the table of the same name. Grid edits and footnote
''' changes set blnDataChange, which a successful save clears and closing checks to offer a save. A
''' form-status record marks the form as open, so a second instance opens read-only, and closing
''' removes the record.
''' </summary>
Public Class frmCostValueAdditionAndDistributionOfEarnings
    ''' <summary>
    ''' Unsaved-changes flag: set by grid Change and EditChange and by footnote OK or Clear, cleared
    ''' only when a save succeeds, and read when the form closes.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprValueAddition, Me.Text & " For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any error is logged and the handler exits through L0 without showing either message.
        On Error GoTo L1

        SaveVerticleSpreadDetails(sprValueAddition_Sheet1, "[Cost - ValueAdditionandDistributionofEarnings]")
        ' Success is judged by the shared blnSaved flag read after the save call, so the
        ' data-change flag stays set when saving fails.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmValueAdditionAndDistributionOfEarnings_btnSave_Click")
        Resume L0
    End Sub

    Private Sub frmValueAdditionAndDistributionOfEarnings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' The prompt appears only with unsaved changes and an enabled Save button; a read-only
        ' instance has Save disabled, so it never prompts.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs whatever the answer, after any save the user asked for.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmValueAdditionAndDistributionOfEarnings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprValueAddition_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        LockFormulaFields(sprValueAddition, 1, 2)
        Dim strElement As String
        Dim i, k As Integer
        ' Stays -1 unless a row matches the searched element; it then selects that row after
        ' loading.
        Dim rowIndex = -1

        Dim strSpace As String
        For i = 0 To sprValueAddition_Sheet1.NonEmptyRowCount - 1 'adding space according to hierarchy
            strSpace = ""
            strElement = sprValueAddition_Sheet1.Cells(i, 0).Text
            ' Counts leading spaces to keep the hierarchy indent: "  Revenue" gives a strSpace of
            ' two spaces, which GetLabel receives.
            For k = 0 To strElement.Length - 1
                If strElement.Substring(k, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            ' The untrimmed element name is kept in Tag because Text is overwritten with the label
            ' below; EnterCell and the footnote menu read it back with Trim.
            sprValueAddition_Sheet1.Cells(i, 0).Tag = strElement
            ' If several rows match, the last one wins rowIndex, although each is highlighted.
            If strSearchedElement = strElement.Trim Then
                sprValueAddition_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                rowIndex = i
            End If
            Dim drMonetoryElement() As DataRow = dtTaxonomyCost.Select("ElementName='" & strElement.Trim & "'")
            If drMonetoryElement.Length > 0 Then
                ' The data type comparison ignores case, so any casing of xbrli:monetaryItemType
                ' colours the label maroon.
                If drMonetoryElement(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprValueAddition_Sheet1.Cells(i, 0).ForeColor = Color.Maroon
                End If

            End If
            ' Replaced only after both lookups, which must use the trimmed raw name rather than
            ' the label.
            sprValueAddition_Sheet1.Cells(i, 0).Text = GetLabel(strElement.Trim, strSpace, True)
            Dim drMandatoryElement() As DataRow = dtMandatoryCost.Select("ElementName ='" & strElement.Trim & "'")
            If drMandatoryElement.Length > 0 Then
                ' The mandatory suffix goes after the label, so it comes after the indent and the
                ' label text.
                sprValueAddition_Sheet1.Cells(i, 0).Text = sprValueAddition_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
            End If
        Next

        ' Report types other than Standalone or Consolidated leave the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text & " ( Consolidated )"
        End If
        ' Saved values are loaded after the labels and tags are set.
        LoadVerticleSpreadDetails(sprValueAddition_Sheet1, "[Cost - ValueAdditionandDistributionofEarnings]")
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If


        If Not rowIndex = -1 Then
            ' Puts the cursor in the current-year column of the searched row.
            sprValueAddition_Sheet1.SetActiveCell(rowIndex, 1)
        End If

        ' True means the form is already open in another session, so saving, deleting and editing
        ' are all disabled here.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprValueAddition.Enabled = False
        Else
            ' Only an editable instance registers itself; FormClosing removes the record.
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprValueAddition.Enabled = True
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmValueAdditionAndDistributionOfEarnings_Load")
        Resume L0
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1

        ' Any answer other than Yes leaves the data untouched.
        If Not MsgBox("Do you want to delete All Data saved in the " & lblHeading.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            Exit Sub
        End If

        ' A closed or broken shared connection is replaced and reopened before the delete.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Deletes only rows for the current company, financial year and report type; a Nothing
        ' strFY is sent as an empty string.
        StrSql = "Delete From [Cost - ValueAdditionandDistributionofEarnings] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmSTP As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmSTP.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmSTP.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmSTP.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmSTP.ExecuteNonQuery()
        ClearSpread(sprValueAddition_Sheet1, 0)
        MsgBox("Data Deleted Successfully", vbInformation)
        ' Nothing saved remains, so the fill-from notice is hidden; blnDataChange is not changed
        ' here.
        lblFillFrom.Visible = False
L0:     Exit Sub
L1:     LogError(Err.Description, "frmValueAdditionAndDistributionOfEarnings_btnDelete_Click")
        Resume L0
    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote is stored as the Note of the active cell, and the change is flagged so
        ' closing offers a save.
        sprValueAddition_Sheet1.Cells(sprValueAddition_Sheet1.ActiveRowIndex, sprValueAddition_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing empties the note of the active cell and counts as a change.
        sprValueAddition_Sheet1.Cells(sprValueAddition_Sheet1.ActiveRowIndex, sprValueAddition_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub


    Private Sub sprValueAddition_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValueAddition.CellDoubleClick
        ' Double-clicking the label column does nothing; only the value columns load external
        ' data.
        If Not e.Column = 0 Then LoadExcelData(sprValueAddition_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprValueAddition_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprValueAddition.EnterCell
        ' Row -1 means no real cell was entered.
        If Not e.Row = -1 Then
            Dim strElement As String = ""
            strElement = sprValueAddition_Sheet1.Cells(e.Row, 0).Tag.Trim
            If Not strElement = "" Then
                ' The rule and definition are looked up by the trimmed raw element name from Tag,
                ' not by the displayed label.
                txtRule.Text = LoadRule(strElement, True, "[100370] Value addition and distribution of earnings")
                txtDefination.Text = LoadLabelDefination(strElement, True)
            End If
        End If
    End Sub

    Private Sub sprValueAddition_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprValueAddition.KeyDown
        Dim intRow As Integer = sprValueAddition_Sheet1.ActiveRowIndex
        Dim intColumn As Integer = sprValueAddition_Sheet1.ActiveColumnIndex
        ' Delete or Escape clears the active cell only when it is selected and unlocked, so locked
        ' cells keep their contents.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprValueAddition_Sheet1.IsSelected(intRow, intColumn) And Not sprValueAddition_Sheet1.Cells(intRow, intColumn).Locked = True Then
                sprValueAddition_Sheet1.Cells(intRow, intColumn).ResetText()
            End If
        End If
    End Sub

    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        ' Only rich-text cells open in the disclosure viewer; its title uses the current year for
        ' column 1 and the previous year for column 2, and stays as it was for other columns.
        If TypeOf sprValueAddition_Sheet1.Cells(sprValueAddition_Sheet1.ActiveRowIndex, sprValueAddition_Sheet1.ActiveColumnIndex).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            If sprValueAddition_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            ElseIf sprValueAddition_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
            End If
            frmDisclosure.rtxtDisclosure.Rtf = sprValueAddition_Sheet1.Cells(sprValueAddition_Sheet1.ActiveRowIndex, sprValueAddition_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub InsertFootToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootToolStripMenuItem.Click
        ' Column -1 means there is no active cell to annotate.
        If Not sprValueAddition_Sheet1.ActiveColumnIndex = -1 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            ' The footnote panel shows the raw element name from Tag and the year that matches the
            ' active column.
            lblElementName.Text = sprValueAddition_Sheet1.Cells(sprValueAddition_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprValueAddition_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprValueAddition_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprValueAddition_Sheet1.Cells(sprValueAddition_Sheet1.ActiveRowIndex, sprValueAddition_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' After an earlier validation, the row index in column 4 of the selected validation result
        ' is used to tint that row's label cell on ActiveSheet.
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
        ' Column 1 of the validation grid is widened by the width of column 2 before the results
        ' are rebuilt.
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        ValidateCostAuditReport(sprValueAddition_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub sprValueAddition_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprValueAddition.Change
        ' Committed cell changes mark the sheet as modified.
        blnDataChange = True
    End Sub

    Private Sub sprValueAddition_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprValueAddition.EditChange
        ' Typing in an editor marks the sheet as modified before the edit is committed.
        blnDataChange = True
    End Sub

    Private Sub sprValueAddition_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprValueAddition.CellClick
    End Sub

End Class
