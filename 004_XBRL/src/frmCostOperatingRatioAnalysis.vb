''' <summary>
''' Data-entry form for one statement table. Column 0 holds element names turned into labels, and
''' each later column is one product or service member.
''' </summary>
Public Class frmCostOperatingRatioAnalysis
    Dim DiscloserFY As String
    ''' <summary>
    ''' Set by edits, footnote changes and column delete or clear. Cleared only by Save. Read in
    ''' FormClosing to offer a save.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Any error is logged and the handler exits. No message is shown.
        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' A connection that is closed or broken is replaced and reopened before the command
            ' runs.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' Rows are scoped by company, strFY and report type. This always deletes strFY rows,
            ' whatever year cboFY shows.
            StrSql = "Delete From [Cost - ProfitabilityOfProductOrService2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmd.Parameters.AddWithValue("@FY", strFY)
            cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmd.ExecuteNonQuery()

            ClearSpread(sprProductOrActivityGroup_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostOperatingRatioAnalysis - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprProductOrActivityGroup, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        SaveVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, strFY, cboFY.Text, "Cost - ProfitabilityOfProductOrService2015", 1)
        If blnSaved = True Then blnDataChange = False

        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostOperatingRatioAnalysis_ btnSave_Click")
        Resume L0
    End Sub

    Private Sub frmCostOperatingRatioAnalysis_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Call btnSave_Click(sender, e)
            End If
        End If
        ' Runs whether or not the user saved, so the open-form mark is always released on close.
        Call deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostOperatingRatioAnalysis_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        Dim intCount As Integer
        Dim intBytecount As Integer
        Dim strName As String
        Dim strPrevious As String
        Dim intDotPosition As Integer
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        ' Each colour component must lie in 0 to 255, or CType raises and the handler ends Load
        ' early.
        Me.BackColor = Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        sprProductOrActivityGroup_Sheet1.GrayAreaBackColor = Me.BackColor
        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)
        strPrevious = ""

        intDotPosition = -1
        For intCount = 0 To sprProductOrActivityGroup_Sheet1.NonEmptyRowCount - 1
            ' Counts the leading spaces of the name so GetLabel can indent the label to the same
            ' depth.
            strPrevious = ""
            strName = sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, 0).Text
            For intBytecount = 0 To strName.Length - 1
                If strName.Substring(intBytecount, 1) <> " " Then
                    Exit For
                Else
                    strPrevious = strPrevious & " "
                End If
            Next
            ' The raw element name, with its leading spaces, goes into Tag before Text is replaced
            ' by a label. EnterCell reads this Tag to look up rules and definitions, so this order
            ' must stay.
            sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, 0).Tag = strName

            If strSearchedElement = strName.Trim Then
                sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, 0).BackColor = Color.Yellow
                ' Remembers the last row matching strSearchedElement, so the active cell lands in
                ' column 1 of that row after the loop.
                intDotPosition = intCount
            End If

            If dtTaxonomyCost.Select("ElementName='" & strName.Trim & "'").Length > 0 Then
                ' The data type is compared case-insensitively. Maroon text marks monetary
                ' elements, matching the maroon legend box beside Label4.
                If dtTaxonomyCost.Select("ElementName='" & strName.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, 0).ForeColor = Color.Maroon
                End If
            End If
            sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, 0).Text = GetLabel(strName.Trim, strPrevious, True)

            If dtMandatoryCost.Select("ElementName ='" & strName.Trim & "'").Length > 0 Then
                ' Appended after GetLabel, so the mandatory marker survives the label replacement.
                sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, 0).Text = sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, 0).Text & " -  (Mandatory)"
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If
        If intDotPosition <> -1 Then
            sprProductOrActivityGroup_Sheet1.SetActiveCell(intDotPosition, 1)
        End If

        ' If the form is already marked open elsewhere, it runs read-only. Save, Delete and the
        ' grid are disabled. Only the instance that called setFormStatus holds the mark.
        If GetFormStatus(Me.Name) = True Then

            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprProductOrActivityGroup.Enabled = False
        Else
            Call setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprProductOrActivityGroup.Enabled = True
        End If
        ' Setting the index raises SelectedIndexChanged, which clears the grid and loads strFY.
        cboFY.SelectedIndex = 0
        DiscloserFY = cboFY.Text
        grpProductOrActivityGroup.Text = "Product Or Activity Group For FY : " & DiscloserFY
        ' Sizes follow the main form, with 180 and 80 pixels kept for the surrounding controls.
        grpProductOrActivityGroup.Height = frmMainForm.Height - 180
        sprProductOrActivityGroup.Height = grpProductOrActivityGroup.Height - 80
        ClearSpread(sprProductOrActivityGroup_Sheet1, 0)
        LoadVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, strFY, "Cost - ProfitabilityOfProductOrService2015", 1)
        ' Read only after LoadVerticleSpreadSubTableDetail has run, so the label reflects this
        ' load.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False

        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostOperatingRatioAnalysis_Load")
        Resume L0
    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprProductOrActivityGroup_Sheet1.Cells.Item(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprProductOrActivityGroup_Sheet1.Cells.Item(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click

        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' Text is written only into cells whose back colour is PeachPuff. Other cells are left
        ' unchanged even after the user confirms.
        If sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprProductOrActivityGroup_Sheet1.Cells.Item(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub


    Private Sub sprProductOrActivityGroup_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprProductOrActivityGroup.Advance
        Dim intCount As Short
        If e.AdvanceNext = True Then
            ' Tabbing past the last cell adds a column. CopyRange clones column 1, with its cell
            ' types and relative Margin formula, into the new column. Width and label come from
            ' the previous column, and text is then blanked so no values are duplicated.
            sprProductOrActivityGroup_Sheet1.ColumnCount = sprProductOrActivityGroup_Sheet1.ColumnCount + 1
            sprProductOrActivityGroup_Sheet1.CopyRange(0, 1, 0, sprProductOrActivityGroup_Sheet1.ColumnCount - 1, sprProductOrActivityGroup_Sheet1.RowCount, 1, False)
            sprProductOrActivityGroup_Sheet1.Columns.Item(sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Width = sprProductOrActivityGroup_Sheet1.Columns.Item(sprProductOrActivityGroup_Sheet1.ColumnCount - 2).Width
            sprProductOrActivityGroup_Sheet1.Columns.Item(sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Label = sprProductOrActivityGroup_Sheet1.Columns.Item(sprProductOrActivityGroup_Sheet1.ColumnCount - 2).Label
            For intCount = 0 To sprProductOrActivityGroup_Sheet1.RowCount - 1
                sprProductOrActivityGroup_Sheet1.Cells.Item(intCount, sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Text = ""
            Next
        End If
        ' Recomputed on every advance, not only when a column is added.
        intSpreadColumnCount = CheckTotalNoOfColumnWithData(sprProductOrActivityGroup_Sheet1)
    End Sub
    Private Sub sprProductOrActivityGroup_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductOrActivityGroup.CellDoubleClick
        ' Column 0 holds labels, so spreadsheet import is offered only on data columns.
        If e.Column = 0 Then
            Exit Sub
        End If
        LoadExcelData(sprProductOrActivityGroup_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprProductOrActivityGroup_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductOrActivityGroup.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' Checks the row-level cell type. In the designer layout only rows 2 to 5 set
        ' TextCellType.
        If TypeOf (sprProductOrActivityGroup_Sheet1.Rows.Item(e.Row).CellType) Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprProductOrActivityGroup_Sheet1.Cells.Item(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprProductOrActivityGroup_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProductOrActivityGroup.EnterCell
        Dim strElementName As String = ""
        ' A row of -1 means no data row, and there is no Tag to read.
        If e.Row = -1 Then
            Exit Sub
        End If
        strElementName = sprProductOrActivityGroup_Sheet1.Cells.Item(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, True, "[100350] Product and service profitability statement of manufactured product or service")
            txtDefination.Text = LoadLabelDefination(strElementName, True)
        End If
        txtNotetext.Text = ""
        If TypeOf (sprProductOrActivityGroup_Sheet1.Rows.Item(e.Row).CellType) Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprProductOrActivityGroup_Sheet1.Cells.Item(e.Row, e.Column).Text

        End If
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        ClearSpread(sprProductOrActivityGroup_Sheet1, 0)
        LoadVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, cboFY.Text, "Cost - ProfitabilityOfProductOrService2015", 1)
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim intRow As Integer
        Dim intCount As Integer
        Dim intBlankCount As Integer = 0
        For intCount = 1 To sprProductOrActivityGroup_Sheet1.NonEmptyColumnCount - 1
            intBlankCount = 0
            For intRow = 0 To sprProductOrActivityGroup_Sheet1.NonEmptyRowCount - 1
                ' "0.000" matches a zero shown with the three decimal places the number cells use,
                ' so it counts as empty.
                If sprProductOrActivityGroup_Sheet1.Cells.Item(intRow, intCount).Text = "" Or sprProductOrActivityGroup_Sheet1.Cells.Item(intRow, intCount).Text = "0.000" Then
                    intBlankCount = intBlankCount + 1
                End If
            Next
            If intBlankCount <> sprProductOrActivityGroup_Sheet1.NonEmptyRowCount Then Exit For
        Next
        If intBlankCount = sprProductOrActivityGroup_Sheet1.NonEmptyRowCount Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If
        If blnValidateData = True Then
            ' Restores the default label colour of column 0 on the row flagged by the last
            ' validation. Column 4 of the validation sheet holds that row index.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' The validation form is closed and reused, with ValidationRow restarting at 0 for each
        ' run.
        frmValidation.Close()
        ValidationRow = 0
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
        frmValidation.Label2.Visible = False
        frmValidation.Label1.Visible = False

        ' A count of 1 means only the label column has data, so the table-is-mandatory message is
        ' written instead of running full validation.
        If sprProductOrActivityGroup_Sheet1.NonEmptyColumnCount = 1 Then
            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                frmValidation.sprvalidation_Sheet1.RowCount += 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells.Item(ValidationRow, 0).Text = GetLabel("ProductOrActivityGroupTable", "", True)

            frmValidation.sprvalidation_Sheet1.Cells.Item(ValidationRow, 1).Text = "Table is mandatory in case Yes is selected in 'WhetherProductOrActivityGroupCoveredUnderCostAudit' in any member in '[100320] Product or activity group'."
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight
            ValidationRow = ValidationRow + 1
            frmValidation.Show()
            frmValidation.BringToFront()
            Exit Sub
        Else
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            ' Undoes the widening above now that column 2 is shown again for member names.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
            frmValidation.Label2.Visible = False
            frmValidation.Label1.Visible = True
            ValidateCostAuditReport(sprProductOrActivityGroup_Sheet1)
        End If

        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Columns 0 and 1 are never removed. Column 0 holds labels, and Advance copies new columns
        ' from column 1.
        If sprProductOrActivityGroup_Sheet1.ActiveColumnIndex < 2 Then
            Exit Sub
        End If
        sprProductOrActivityGroup_Sheet1.ActiveColumn.Remove()
        blnDataChange = True

    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        ' Only the label column is protected here. Column 1 may be cleared.
        If sprProductOrActivityGroup_Sheet1.ActiveColumnIndex < 1 Then
            Exit Sub
        End If
        ClearSpreadColumn(sprProductOrActivityGroup_Sheet1, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex)
        blnDataChange = True
    End Sub

    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim j As Integer

        ' Clears only up to NonEmptyRowCount. Rows past the last filled row are left as they are.
        For j = 0 To Spread.NonEmptyRowCount - 1
            Spread.Cells(j, k).Text = ""
        Next
    End Sub

    Private Sub sprProductOrActivityGroup_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprProductOrActivityGroup.Change
        blnDataChange = True
    End Sub

    Private Sub sprProductOrActivityGroup_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductOrActivityGroup.ComboCloseUp
        On Error GoTo L1
        blnDataChange = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostOperatingRatioAnalysis_sprProductOrActivityGroup_ComboCloseUp")
        Resume L0
    End Sub

    Private Sub btnViewChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewChange.Click
        ' The button caption is the only record of the current view size.
        If btnViewChange.Text = "Large View" Then
            Me.grpProductOrActivityGroup.Width = 1050
            Me.grpProductOrActivityGroup.Height = 550
            Me.sprProductOrActivityGroup.Width = 1020
            Me.sprProductOrActivityGroup.Height = 510
            btnViewChange.Text = "Small View"
            grpProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.BringToFront()
        Else
            Me.grpProductOrActivityGroup.Width = 800
            Me.grpProductOrActivityGroup.Height = 510
            Me.sprProductOrActivityGroup.Width = 770
            Me.sprProductOrActivityGroup.Height = 460
            btnViewChange.Text = "Large View"
            grpProductOrActivityGroup.Refresh()
            grpProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.Refresh()
            sprProductOrActivityGroup.BringToFront()
        End If
    End Sub

    Private Sub sprProductOrActivityGroup_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductOrActivityGroup.CellClick

    End Sub

    Private Sub lnProductGroup_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", vbMaximizedFocus)

    End Sub
End Class
