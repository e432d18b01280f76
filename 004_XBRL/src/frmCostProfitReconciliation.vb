''' <summary>
''' Shows the cost-audit profit reconciliation as a FarPoint grid with one row per element: column 0
''' holds the label, column 1 the current year (strFY) and column 2 the previous year. On load, the
''' raw element names in column 0 are moved into each cell's Tag and the text is replaced with
''' display labels. The form is then recorded as open, or made read-only if GetFormStatus says it is
''' open elsewhere, and saved values are loaded. Save and delete work on the [Cost -
''' ProfitReconciliation] rows for the current company, year and report type. blnDataChange tracks
''' footnote edits so that closing can offer to save.
''' </summary>
Public Class frmCostProfitReconciliation
    Private DiscloserFY As String
    ''' <summary>
    ''' Set to True only by the footnote OK and Clear buttons, and reset by a successful save.
    ''' FormClosing reads it to decide whether to prompt.
    ''' </summary>
    Private blnDataChange As Boolean

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub
    ''' <summary>
    ''' Runs only after confirmation, and removes every saved row for the current company, FY and
    ''' report type. Any runtime error is logged through L1 and the method then exits without a
    ''' message.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        ' If the shared connection is closed or broken, a new SqlConnection replaces it, so later
        ' users of that variable get the reopened one.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [Cost - ProfitReconciliation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim cmdCost As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdCost.Parameters.AddWithValue("@FY", strFY)
        cmdCost.ExecuteNonQuery()
        ' Clears data only, from column 1 across all rows, and keeps the column 0 labels. For
        ' example, with ColumnCount 3 it clears columns 1 and 2.
        sprProfitReconciliation_Sheet1.ClearRange(0, 1, sprProfitReconciliation_Sheet1.RowCount, sprProfitReconciliation_Sheet1.ColumnCount - 1, True)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        ' This label marks values that were filled from saved data, and after a delete nothing
        ' saved remains.
        lblFillFrom.Visible = False
L0:     Exit Sub
L1:     LogError(Err.Description, Me.Name & " - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprProfitReconciliation, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The save routine reports its result through the shared blnSaved flag rather than a
        ' return value, so the flag is read immediately afterwards.
        SaveVerticleSpreadDetails(sprProfitReconciliation_Sheet1, "[Cost - ProfitReconciliation]")
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, Me.Name & "_ btnSave_Click")
        Resume L0
    End Sub

    Private Sub frmCostProfitReconciliation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts only when there are unsaved edits and Save is enabled, so a read-only instance
        ' closes without asking. Closing is never cancelled, even if the save fails.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If

        ' Runs on every close, whichever branch ran above, and releases the open-form record for
        ' this form name.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostProfitReconciliation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprProfitReconciliation_Sheet1.GrayAreaBackColor = Me.BackColor
        Dim I As Integer, J As Integer, strElementName As String, strLabel As String, intActiveRowIndex As Integer = -1
        ' Column 0 starts with the raw element name, and its leading spaces encode indentation.
        ' For "  Revenue", strLabel becomes two spaces and GetLabel receives "Revenue" plus that
        ' indent.
        For I = 0 To sprProfitReconciliation_Sheet1.NonEmptyRowCount - 1
            strLabel = ""
            strElementName = sprProfitReconciliation_Sheet1.Cells(I, 0).Text
            For J = 0 To strElementName.Length - 1
                If strElementName.Substring(J, 1) = " " Then
                    strLabel = strLabel & " "
                Else
                    Exit For
                End If
            Next
            ' The untrimmed name is kept in Tag before the text is overwritten. EnterCell and the
            ' footnote panel read it back from there.
            sprProfitReconciliation_Sheet1.Cells(I, 0).Tag = strElementName
            ' A row matching the searched element is highlighted. If several rows match, the last
            ' one becomes the active row.
            If strSearchedElement = strElementName.Trim Then
                sprProfitReconciliation_Sheet1.Cells(I, 0).BackColor = Color.Yellow
                intActiveRowIndex = I
            End If
            ' Elements whose taxonomy DataType is xbrli:monetaryItemType (compared in lower case)
            ' get a maroon label. Names not found in dtTaxonomyCost keep the default colour.
            If dtTaxonomyCost.Select("ElementName='" & strElementName.Trim & "'").Length > 0 _
            AndAlso dtTaxonomyCost.Select("ElementName='" & strElementName.Trim & "'")(0)("DataType").ToString.ToLower = "xbrli:monetaryitemtype" Then
                sprProfitReconciliation_Sheet1.Cells(I, 0).ForeColor = Color.Maroon
            End If
            sprProfitReconciliation_Sheet1.Cells(I, 0).Text = GetLabel(strElementName.Trim, strLabel, True)
            If dtMandatoryCost.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprProfitReconciliation_Sheet1.Cells(I, 0).Text = sprProfitReconciliation_Sheet1.Cells(I, 0).Text & " -  (Mandatory)"
            End If
        Next
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If
        ' Places the cursor in the current-year column of the searched row. If no row matched, the
        ' index stays at -1.
        If intActiveRowIndex <> -1 Then
            sprProfitReconciliation_Sheet1.SetActiveCell(intActiveRowIndex, 1)
        End If
        ' A true result means the form is open on another machine, so Save and Delete are disabled
        ' and the status label names UserCompName.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
        ' Values load only after the labels are built. The shared blnLoadFromSave flag it sets
        ' decides whether the fill-from label shows.
        LoadVerticleSpreadDetails(sprProfitReconciliation_Sheet1, "[Cost - ProfitReconciliation]")
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, Me.Name & "_Load")
        Resume L0
    End Sub
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        ' A footnote is stored as the Note of the active cell, and that marks the form as changed.
        sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, sprProfitReconciliation_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, sprProfitReconciliation_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' The text is applied only when the active cell's back colour is PeachPuff. Any other cell
        ' is left unchanged, with no message.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, sprProfitReconciliation_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, sprProfitReconciliation_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes apply only to value columns. Column 1 shows strFY and column 2 shows
        ' strPreviousYear, while any other column keeps the previous FY label text.
        If sprProfitReconciliation_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprProfitReconciliation_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprProfitReconciliation_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, sprProfitReconciliation_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only rich-text cells are shown, with the cell Value loaded into the disclosure box as
        ' RTF.
        If TypeOf sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, sprProfitReconciliation_Sheet1.ActiveColumnIndex).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprProfitReconciliation_Sheet1.Cells(sprProfitReconciliation_Sheet1.ActiveRowIndex, sprProfitReconciliation_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub
    Private Sub sprProfitReconciliation_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProfitReconciliation.CellDoubleClick
        ' Double-clicking a value cell (not column 0) passes its position to LoadExcelData.
        If e.Column <> 0 Then
            LoadExcelData(sprProfitReconciliation_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub sprProfitReconciliation_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProfitReconciliation.EnterCell
        ' The -1 guard skips an enter event that has no row. The trimmed Tag then selects the rule
        ' and definition shown for that element.
        If e.Row <> -1 Then
            Dim strLabelName As String = ""
            strLabelName = sprProfitReconciliation_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strLabelName <> "" Then
                txtRule.Text = LoadRule(strLabelName, True, "[100360] Profit reconciliation")
                txtDefination.Text = LoadLabelDefination(strLabelName, True)
            End If
        End If
    End Sub
    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click
        ' When blnValidateData is set, the row referenced in column 4 of the validation grid's
        ' active row gets a light blue label in ActiveSheet. The validation form is then closed
        ' and reopened so it shows fresh results.
        If blnValidateData Then
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ValidateCostAuditReport(sprProfitReconciliation_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub
    Private Sub sprProfitReconciliation_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProfitReconciliation.CellClick
    End Sub
End Class
