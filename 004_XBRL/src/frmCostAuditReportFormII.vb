''' <summary>
''' Presents a FarPoint Spread grid. Column 0 lists taxonomy elements, and each further column holds
''' one cost auditor's details, loaded from and saved to the cost audit report table for the current
''' company, financial year and report type. Load first relabels column 0 and keeps each raw element
''' name in the cell Tag. It then fills one grid column per saved database row, and finally either
''' registers the form as open or locks it when GetFormStatus reports it open elsewhere. Edit,
''' cell-entry, column and footnote handlers set blnDataChange, only a successful save clears it,
''' and closing prompts to save while it is set and then releases the open-form registration.
''' </summary>
Public Class frmCostAuditReportFormII
    ''' <summary>
    ''' Dirty flag read by FormClosing; set by edits, cell entry, column removal or clearing and
    ''' footnote changes, and cleared only in btnSave_Click when blnSaved is True.
    ''' </summary>
    Dim blnDataChange As Boolean
    Private DiscloserFY As String
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Parents the form to the main window so it opens inside frmMainForm's client area.
        Me.MdiParent = frmMainForm
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    ''' <summary>
    ''' Blanks the text of every cell in the used block, rows 0 to NonEmptyRowCount-1 by columns 0
    ''' to NonEmptyColumnCount-1; tags, notes and colors are left, and an empty sheet makes both
    ''' loops do nothing.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)

        Dim intRow As Integer
        Dim intCol As Integer
        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intCol = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(intRow, intCol).Text = ""
            Next
        Next
    End Sub

    Private Sub frmCostAuditReportFormII_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts only while unsaved edits exist and Save is enabled; Load disables Save when the
        ' form is already open elsewhere, so a locked copy never offers to save.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Reuses the save handler directly; its own error trap logs any failure, so
                ' closing continues either way.
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs whatever the user answered, releasing the open-form registration made with
        ' setFormStatus.
        deleteFormStatus(Name)
    End Sub
    Private Sub frmCostAuditReportFormII_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any error below is logged under this method name, and the rest of Load is skipped
        ' through L1 and Resume L0.
        On Error GoTo L1


        frmMainForm.pnlMain.Visible = True
        BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprCostAuditor_Sheet1.GrayAreaBackColor = Me.BackColor
        lblAuditorsReport.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)

        Dim intRow As Integer
        Dim intColumn As Integer
        Dim strText As String
        Dim strSpace As String
        strSpace = ""

        ' For each labeled row, counts the leading spaces of the raw element name to keep its
        ' indentation: for "  Revenue" strSpace becomes two spaces and GetLabel receives "Revenue"
        ' with that indent.
        For intRow = 0 To sprCostAuditor_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strText = sprCostAuditor_Sheet1.Cells(intRow, 0).Text
            For intColumn = 0 To strText.Length - 1
                If strText.Substring(intColumn, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            ' Keeps the raw, untrimmed element name in the cell Tag before the text becomes a
            ' label; EnterCell and the footnote menu read it back trimmed.
            sprCostAuditor_Sheet1.Cells(intRow, 0).Tag = strText
            ' Highlights the element the user searched for, matched on the trimmed name.
            If strSearchedElement = strText.Trim Then
                sprCostAuditor_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
            End If
            ' Elements whose taxonomy DataType is xbrli:monetaryItemType, compared
            ' case-insensitively, get maroon text; names not found in dtTaxonomyCost keep their
            ' color.
            If dtTaxonomyCost.Select("ElementName='" & strText.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strText.Trim & "'")(0)("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprCostAuditor_Sheet1.Cells(intRow, 0).ForeColor = Color.Maroon
                End If
            End If
            sprCostAuditor_Sheet1.Cells(intRow, 0).Text = GetLabel(strText.Trim, strSpace, True)
            ' Adds the mandatory marker after the label when the element appears in
            ' dtMandatoryCost.
            If dtMandatoryCost.Select("ElementName ='" & strText.Trim & "'").Length > 0 Then
                sprCostAuditor_Sheet1.Cells(intRow, 0).Text = sprCostAuditor_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
            End If
        Next
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " ( Consolidated )"
        End If
        ' Data is loaded only after column 0 has been relabeled and tagged.
        Call LoadCostAuditReportFormII()

        ' When the form is already registered as open, the grid and Save/Delete are disabled and a
        ' red notice names the other computer; otherwise this instance registers itself.
        If GetFormStatus(Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprCostAuditor.Enabled = False
        Else
            setFormStatus(Name, Me)
            lblstatus.Visible = False
            sprCostAuditor.Enabled = True
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAuditReportFormII_Load")
        Resume L0

    End Sub
    Private Sub LoadCostAuditReportFormII()
        On Error GoTo L1


        With sprCostAuditor
            ' Empties the grid before filling it with saved rows; the table name carries brackets
            ' because it is spliced into the SQL text.
            ClearSpread(.ActiveSheet, 0)
            Call LoadHorizontalSpreadDetails2(sprCostAuditor_Sheet1, strFY, "[Cost - CostAuditReport2015]", 0)
        End With

        ' blnLoadFromSave is True only when LoadHorizontalSpreadDetails2 placed at least one saved
        ' row without error, so the notice shows only for data filled from a save.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "LoadCostAuditReportFormII")
        Resume L0

    End Sub
    ''' <summary>
    ''' Fills the grid horizontally: each database row becomes one auditor column starting at column
    ''' 1, and each grid row takes the field named by that row's Tag. The incoming introw value is
    ''' overwritten with 0 below.
    ''' </summary>
    Sub LoadHorizontalSpreadDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo L1

        Dim dsTable As New System.Data.DataSet
        Dim dtTable As New System.Data.DataTable
        Dim myDataAdapter As System.Data.SqlClient.SqlDataAdapter
        Dim rowMaster As System.Data.DataRow
        Dim intRowMaster As Integer
        Dim strElementName As String

        'Fill the Reset of the Spread Sheet    
        blnLoadFromSave = False
        ' Reuses the shared connection, reopening it from strRegConnectionString only when it is
        ' closed or broken.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' FY and YearDetail are both matched to the same @FY value, a Nothing strFY is sent as an
        ' empty string, and Order by ID keeps columns in saved order.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID = @CompanyID And FY = @FY And YearDetail = @FY And ReportType = @ReportType Order by ID"
        myDataAdapter = New System.Data.SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        myDataAdapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        myDataAdapter.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        myDataAdapter.Fill(dsTable, TableNameToSave)
        dtTable = dsTable.Tables(TableNameToSave)

        Dim intColumnStartIndex As Integer = 1
        introw = 0

        ' With no saved rows the grid stays cleared and blnLoadFromSave stays False.
        If dtTable.Rows.Count <= 0 Then
            Exit Sub
        End If

        While introw <= dtTable.Rows.Count - 1
            rowMaster = dtTable.Rows(introw)
            ' Grows the grid when the next row would land past the last column: with ColumnCount
            ' 2, row 0 fills column 1 directly, while row 1 (1 >= 1) adds column 2, copies column
            ' 1's formatting, width and label, blanks its text and titles it Cost Auditor 2.
            If introw >= Spread.ColumnCount - 1 Then
                Spread.ColumnCount = Spread.ColumnCount + 1
                Spread.CopyRange(0, Spread.ColumnCount - 2, 0, Spread.ColumnCount - 1, Spread.RowCount, 1, False)
                Spread.Columns(Spread.ColumnCount - 1).Width = Spread.Columns(Spread.ColumnCount - 2).Width
                Spread.Columns(Spread.ColumnCount - 1).Label = Spread.Columns(Spread.ColumnCount - 2).Label
                Dim intClearRow As Int16
                For intClearRow = 0 To Spread.RowCount - 1
                    Spread.Cells(intClearRow, Spread.ColumnCount - 1).Text = ""
                Next
                sprCostAuditor_Sheet1.ColumnHeader.Columns(sprCostAuditor_Sheet1.ColumnCount - 1).Label = "Cost Auditor " & sprCostAuditor_Sheet1.ColumnCount - 1
            End If

            For intRowMaster = 0 To Spread.RowCount - 1
                ' Cells whose back color is (224,224,224) or (192,192,255) in the current column
                ' are skipped and keep their text.
                If Spread.Cells(intRowMaster, intColumnStartIndex).BackColor <> Color.FromArgb(224, 224, 224) AndAlso _
                Spread.Cells(intRowMaster, intColumnStartIndex).BackColor <> Color.FromArgb(192, 192, 255) Then
                    ' The row Tag names the result field to read; a blank Tag leaves the cell
                    ' untouched.
                    strElementName = Spread.Rows(intRowMaster).Tag.Trim
                    If strElementName <> "" Then
                        ' DBNull becomes empty text; a Tag naming a field absent from the result
                        ' raises an error, which is logged and ends the load with blnLoadFromSave
                        ' still False.
                        Spread.Cells(intRowMaster, intColumnStartIndex).Text = IIf(IsDBNull(rowMaster(strElementName)) = True, "", rowMaster(strElementName))
                    End If
                End If
            Next
            introw = introw + 1
            intColumnStartIndex = intColumnStartIndex + 1
        End While
        ' Reached only after every row was placed.
        blnLoadFromSave = True

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAuditReportFormII_LoadHorizontalSpreadDetails")
        Resume L0

    End Sub
    Private Sub btnSaveDetailsCostAuditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnCloseDetailsCostAuditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelDetailsCostAuditor.Visible = False
    End Sub

    Private Sub sprCostAuditor_ActiveSheetChanging(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ActiveSheetChangingEventArgs) Handles sprCostAuditor.ActiveSheetChanging

    End Sub

    ''' <summary>
    ''' Moving forward past the grid edge appends a new auditor column that copies the previous
    ''' column's width and trimmed cell Tags, with empty text.
    ''' </summary>
    Private Sub sprCostAuditor_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCostAuditor.Advance
        Dim intRow As Integer
        If e.AdvanceNext Then
            sprCostAuditor_Sheet1.ColumnCount = sprCostAuditor_Sheet1.ColumnCount + 1
            sprCostAuditor_Sheet1.Columns(sprCostAuditor_Sheet1.ColumnCount - 1).Width = sprCostAuditor_Sheet1.Columns(sprCostAuditor_Sheet1.ColumnCount - 2).Width
            For intRow = 0 To sprCostAuditor_Sheet1.RowCount - 1
                sprCostAuditor_Sheet1.Cells(intRow, sprCostAuditor_Sheet1.ColumnCount - 1).Tag = Trim(sprCostAuditor_Sheet1.Cells(intRow, sprCostAuditor_Sheet1.ColumnCount - 2).Tag)
                sprCostAuditor_Sheet1.Cells(intRow, sprCostAuditor_Sheet1.ColumnCount - 1).Text = ""
            Next
        End If
        ' Relabels the last header in either case; & binds looser than -, so with 4 columns the
        ' label is Cost Auditor 3.
        sprCostAuditor_Sheet1.ColumnHeader.Columns(sprCostAuditor_Sheet1.ColumnCount - 1).Label = "Cost Auditor " & sprCostAuditor_Sheet1.ColumnCount - 1
        ' Refreshes the shared column count from the columns that hold data.
        intSpreadColumnCount = CheckTotalNoOfColumnWithData(sprCostAuditor_Sheet1)

    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' Prints the whole grid, passing the form title with the financial year appended.
        PrintSpreadSheet(sprCostAuditor, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub sprCostAuditor_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCostAuditor.CellDoubleClick
        ' Column 0 holds labels, so double-clicking it does nothing; other cells go to
        ' LoadExcelData with their row and column.
        If e.Column <> 0 Then
            LoadExcelData(sprCostAuditor_Sheet1, e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Any keystroke in an editor marks the form dirty; a PeachPuff cell's text is mirrored into
    ''' txtNotetext, where btnRefresh can write it back.
    ''' </summary>
    Private Sub sprCostAuditor_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCostAuditor.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        If sprCostAuditor_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprCostAuditor_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    ''' <summary>
    ''' Entering a cell also sets blnDataChange, so the close prompt can appear after navigation
    ''' alone. Rule and definition come from the trimmed element name in column 0's Tag, and a row
    ''' of -1 is skipped.
    ''' </summary>
    Private Sub sprCostAuditor_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprCostAuditor.EnterCell
        Dim strText As String
        blnDataChange = True
        If e.Row <> -1 Then
            strText = sprCostAuditor_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strText <> "" Then
                txtRule.Text = LoadRule(strText, True, "[100300] General details of cost auditor")
                txtDefination.Text = LoadLabelDefination(strText, True)
            End If
            txtNotetext.Text = ""
            If sprCostAuditor_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = sprCostAuditor_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Only an OK answer continues, and only a PeachPuff active cell receives the text from
        ' txtNotetext.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Columns 0 and 1 are never removed, so the label column and the first auditor column
        ' always remain; the grid must also have focus.
        If sprCostAuditor_Sheet1.ActiveColumnIndex >= 2 Then
            If Me.ActiveControl.Equals(sprCostAuditor) Then
                sprCostAuditor_Sheet1.ActiveColumn.Remove()
                blnDataChange = True
            End If
        End If
    End Sub

    Private Sub ClearToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        ' Clears any data column but never the label column 0.
        If sprCostAuditor_Sheet1.ActiveColumnIndex >= 1 Then
            ClearSpreadColumn(sprCostAuditor_Sheet1, sprCostAuditor_Sheet1.ActiveColumnIndex)
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Blanks column k for rows 0 to NonEmptyRowCount-1; omitting k clears column 0.
    ''' </summary>
    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim intRow As Integer
        For intRow = 0 To Spread.NonEmptyRowCount - 1
            Spread.Cells(intRow, k).Text = ""
        Next
    End Sub

    Private Sub btnValidate_Click(sender As System.Object, e As System.EventArgs) Handles btnValidate.Click

        ' When validation is active, the row named by column 4 of the validation grid's active row
        ' is marked in column 0 with (192,192,255), a color LoadHorizontalSpreadDetails2 skips
        ' when filling.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
            sprCostAuditor_Sheet1.GrayAreaBackColor = BackColor
        End If
        ' Closes frmValidation and restarts at row 0 before rebuilding its layout.
        frmValidation.Close()
        ValidationRow = 0
        ' Folds column 2's width into column 1 and hides column 2: widths 300 and 100 become 400;
        ' the Else branch subtracts it back to 300.
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width _
        + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
        frmValidation.Label2.Visible = False
        frmValidation.Label1.Visible = False
        ' A single non-empty column means only the labels hold data, so one message row for
        ' DetailsOfCostAuditorTable is shown instead of a full validation.
        If sprCostAuditor_Sheet1.NonEmptyColumnCount = 1 Then
            ' Adds a row only when the validation grid has none, since ValidationRow is 0 here.
            If (ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1) Then
                frmValidation.sprvalidation_Sheet1.RowCount += 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DetailsOfCostAuditorTable", "", True)
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("DetailsOfCostAuditorTable", True, "")
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
            ValidationRow = ValidationRow + 1
            frmValidation.Show()
            frmValidation.BringToFront()
        Else
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width _
                                                           - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
            frmValidation.Label2.Visible = False
            frmValidation.Label1.Visible = True
            ' Full validation writes its results into frmValidation, with column 2 shown as Member
            ' Name.
            ValidateCostAuditReport(sprCostAuditor_Sheet1)
            frmValidation.Show()
            frmValidation.BringToFront()
        End If
    End Sub


    ''' <summary>
    ''' Cell value changes also mark the form dirty.
    ''' </summary>
    Private Sub sprCostAuditor_Change(sender As System.Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprCostAuditor.Change
        blnDataChange = True
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Errors are logged without a message and blnDataChange stays set, so closing will prompt
        ' again.
        On Error GoTo L1

        ' The helper sets blnSaved. The change flag is cleared only when the save succeeds.
        SaveVerticleSpreadSubTableDetail(sprCostAuditor_Sheet1, strFY, strFY, "Cost - CostAuditReport2015", 1)
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAuditReportFormII_btnSaveAuditorOpinion_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' After confirmation, removes every saved row for the company, FY and report type; unlike the
    ''' load query, YearDetail is not part of the filter.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1

        Dim cmdToExecute As System.Data.SqlClient.SqlCommand
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [Cost - CostAuditReport2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            cmdToExecute = New System.Data.SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmdToExecute.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdToExecute.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdToExecute.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            ' The grid is cleared only after the delete runs; a failed delete jumps to L1 and
            ' leaves the grid as it was.
            cmdToExecute.ExecuteNonQuery()
            ClearSpread(sprCostAuditor_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAuditReportFormII - btnDelete_Click")
        Resume L0

    End Sub

    Private Sub btnViewChange_Click(sender As System.Object, e As System.EventArgs) Handles btnViewChange.Click
        ' The button caption doubles as the view state: Large View enlarges panel and grid, Small
        ' View restores them.
        If btnViewChange.Text = "Large View" Then
            PanelDetailsCostAuditor.Width = 1050
            PanelDetailsCostAuditor.Height = 550
            sprCostAuditor.Width = 1020
            sprCostAuditor.Height = 510
            btnViewChange.Text = "Small View"
            PanelDetailsCostAuditor.BringToFront()
            sprCostAuditor.BringToFront()
        Else
            PanelDetailsCostAuditor.Width = 800
            PanelDetailsCostAuditor.Height = 510
            sprCostAuditor.Width = 770
            sprCostAuditor.Height = 460
            btnViewChange.Text = "Large View"
            PanelDetailsCostAuditor.Refresh()
            PanelDetailsCostAuditor.BringToFront()
            sprCostAuditor.Refresh()
            sprCostAuditor.BringToFront()
        End If
    End Sub

    Private Sub ViewDisclosureToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem1.Click
        ' Only LightCyan cells carry disclosure content, and their Value is assigned to the rich
        ' text box as RTF.
        If sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem1.Click
        ' Footnotes apply to data cells only; the element name comes from column 0's Tag, and any
        ' existing cell Note is loaded for editing.
        If sprCostAuditor_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Every auditor column belongs to the same year, so each maps to strFY.
            If sprCostAuditor_Sheet1.ActiveColumnIndex >= 1 Then
                lblFootNoteFY.Text = strFY
            End If
            txtFootNote.Text = sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
        ' Stores the footnote as the Note of whichever cell is active when OK is pressed, then
        ' marks the form dirty.
        sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(sender As System.Object, e As System.EventArgs) Handles btnClear.Click
        ' Removes the active cell's footnote and marks the form dirty so the removal gets saved.
        sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

End Class
