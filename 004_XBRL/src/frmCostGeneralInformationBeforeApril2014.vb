' A Windows MDI child form for viewing and editing the general details of cost auditors for one
' company, financial year and report type. Each row is a taxonomy element and each column from 1
' onward is one auditor. On load, the element names in column 0 become labels, and
' LoadHorizontalSpreadDetails2 fills the auditor columns from the saved table rows, adding columns
' as needed. Edits set blnDataChange, which FormClosing uses to offer a save. Save, delete,
' validation, footnote and disclosure actions all work on the same sheet and on the shared strFY,
' intCompanyID and intNatureOfReport values. Load either registers the form's status with
' setFormStatus or, if the form is already open, disables editing; FormClosing calls
' deleteFormStatus for it.
Imports System.Data.SqlClient

Public Class frmCostGeneralInformationBeforeApril2014
    ''' <summary>
    ''' Set when a cell is entered or edited, when a column is cleared and when a column is removed;
    ''' cleared only after a successful save. FormClosing asks to save only while this is True and
    ''' btnSave is enabled.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim DiscloserFY As String
    ''' <summary>
    ''' The form is made an MDI child of frmMainForm as soon as it is constructed.
    ''' </summary>
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.MdiParent = frmMainForm
    End Sub
    ''' <summary>
    ''' Blanks the text of every cell in the non-empty region, which includes the column 0 labels.
    ''' Tags, colours and notes are left as they are.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim j As Integer
        Dim k As Integer
        For j = 0 To Spread.NonEmptyRowCount - 1
            For k = 0 To Spread.NonEmptyColumnCount - 1
                Spread.Cells(j, k).Text = ""
            Next
        Next
    End Sub
    Private Sub frmCostGeneralInformationBeforeApril2014_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A read-only copy has btnSave disabled by Load, so it never gets the save prompt.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            ' Closing goes on whatever the user answers or the save returns, because e.Cancel is
            ' never set. The status entry is deleted in every case.
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                Call btnSave_Click(sender, e)
            End If
        End If
        Call DRALETIX.deleteFormStatus(Me.Name)
    End Sub
    Private Sub frmCostGeneralInformationBeforeApril2014_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, which logs it and leaves through L0, so the remaining setup steps
        ' (data load and status check) are skipped.
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprCostAuditor_Sheet1.GrayAreaBackColor = Me.BackColor

        lblAuditorsReport.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        Dim r, J1 As Integer
        Dim strElementName As String
        Dim s As String = ""
        ' Column 0 holds element names with leading spaces that mark indentation; s collects those
        ' spaces up to the first other character. For example, "  ElementX" gives s = two spaces
        ' and the trimmed name "ElementX".
        For r = 0 To sprCostAuditor_Sheet1.NonEmptyRowCount - 1
            s = ""
            strElementName = sprCostAuditor_Sheet1.Cells(r, 0).Text
            For J1 = 0 To strElementName.Length - 1
                If strElementName.Substring(J1, 1) = " " Then
                    s = s & " "
                Else
                    Exit For
                End If
            Next
            ' The raw name, spaces included, is kept in the Tag before Text is replaced by a
            ' label. EnterCell and the footnote menu read this Tag to get the element name back.
            sprCostAuditor_Sheet1.Cells(r, 0).Tag = strElementName
            If DRALETIX.strSearchedElement = strElementName.Trim Then
                sprCostAuditor_Sheet1.Cells(r, 0).BackColor = Color.Yellow
            End If
            ' Elements whose taxonomy DataType equals xbrli:monetaryItemType, compared
            ' case-insensitively, get a maroon caption.
            If dtTaxonomyCost.Select("ElementName='" & strElementName.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strElementName.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprCostAuditor_Sheet1.Cells(r, 0).ForeColor = Color.Maroon
                End If
            End If
            ' GetLabel receives the trimmed name and the indent string s. A match in
            ' dtMandatoryCost then appends " -  (Mandatory)" to whatever label it returns.
            sprCostAuditor_Sheet1.Cells(r, 0).Text = GetLabel(strElementName.Trim, s, True)
            If dtMandatoryCost.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprCostAuditor_Sheet1.Cells(r, 0).Text = sprCostAuditor_Sheet1.Cells(r, 0).Text & " -  (Mandatory)"
            End If
        Next

        ' Any other report nature leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblAuditorsReport.Text = lblAuditorsReport.Text & " ( Consolidated )"
        End If

        ' Data is loaded before the status check, so a locked copy still shows the saved values.
        LoadCostAuditReportFormII()

        ' True means the form is recorded as open already (the message names UserCompName). Save,
        ' delete and the grid are then disabled; otherwise this instance is registered.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprCostAuditor.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprCostAuditor.Enabled = True
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostGeneralInformationBeforeApril2014")
        Resume L0
    End Sub
    ''' <summary>
    ''' Clears the sheet, then reloads it. lblFillFrom is shown only if the load reached its end,
    ''' because LoadHorizontalSpreadDetails2 resets blnLoadFromSave to False first and sets it True
    ''' only after filling at least one row.
    ''' </summary>
    Private Sub LoadCostAuditReportFormII()
        On Error GoTo L1
        ClearSpread(sprCostAuditor.ActiveSheet, 0)
        LoadHorizontalSpreadDetails2(sprCostAuditor_Sheet1, strFY, "[Cost - CostAuditReportBeforeApril2014]", 0)
        If blnLoadFromSave = True Then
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
    ''' Turns saved table rows into sheet columns: data row 0 fills column 1, row 1 fills column 2,
    ''' and so on. In each column, the Tag of every sheet row names the database column whose value
    ''' goes into that cell.
    ''' </summary>
    Public Sub LoadHorizontalSpreadDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo L1
        Dim MyData As New DataSet
        Dim tablesave As New DataTable
        Dim drSave As DataRow
        Dim sprvcnt As Short

        ' Reset first, so an empty result or an error leaves the flag False.
        blnLoadFromSave = False

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Rows are limited to the current company, year and report type. They are ordered by ID,
        ' which fixes which auditor lands in which column. A Nothing strFY is sent as an empty
        ' string.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Dim oDataAdapt As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        oDataAdapt.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        oDataAdapt.Fill(MyData, TableNameToSave)
        tablesave = MyData.Tables(TableNameToSave)
        Dim strDetails As String
        Dim c1 As Integer = 1  ' The Columns Start from 1
        Dim r As Integer
        introw = 0
        ' With no saved rows, the sheet stays as cleared and blnLoadFromSave stays False.
        If tablesave.Rows.Count <= 0 Then Exit Sub
        While introw <= tablesave.Rows.Count - 1
            drSave = tablesave.Rows(introw)
            ' A new column is added once the data row index reaches the last column. With
            ' ColumnCount = 2, row 0 fills column 1. Row 1 then makes ColumnCount 3, copies column
            ' 1 into column 2 along with its width and label, blanks the text and relabels the
            ' header "Cost Auditor 2".
            If introw >= (Spread.ColumnCount - 1) Then
                Spread.ColumnCount += 1
                Spread.CopyRange(0, Spread.ColumnCount - 2, 0, Spread.ColumnCount - 1, Spread.RowCount, 1, False)
                Spread.Columns(Spread.ColumnCount - 1).Width = Spread.Columns(Spread.ColumnCount - 2).Width 'for copy width of column
                Spread.Columns(Spread.ColumnCount - 1).Label = Spread.Columns(Spread.ColumnCount - 2).Label
                For sprvcnt = 0 To Spread.RowCount - 1
                    Spread.Cells(sprvcnt, Spread.ColumnCount - 1).Text = ""
                Next
                ' The header is set on sprCostAuditor_Sheet1 directly, the sheet this form passes
                ' in as Spread.
                sprCostAuditor_Sheet1.ColumnHeader.Columns(sprCostAuditor_Sheet1.ColumnCount - 1).Label = "Cost Auditor " & sprCostAuditor_Sheet1.ColumnCount - 1
            End If
            For r = 0 To Spread.RowCount - 1
                ' Cells coloured (224,224,224) or (192,192,255) and rows with a blank Tag are
                ' skipped. DBNull becomes "". A Tag that names no column in the table raises an
                ' error, which ends the whole load through L1.
                If Not Spread.Cells(r, c1).BackColor = Color.FromArgb(224, 224, 224) Then
                    If Not Spread.Cells(r, c1).BackColor = Color.FromArgb(192, 192, 255) Then
                        strDetails = Spread.Rows(r).Tag.Trim
                        If Not strDetails = "" Then
                            Spread.Cells(r, c1).Text = IIf(IsDBNull(drSave.Item(strDetails)), "", drSave.Item(strDetails))
                        End If
                    End If
                End If
            Next
            introw = introw + 1
            c1 = c1 + 1
        End While
        blnLoadFromSave = True 'Made True because it is Loaded From Save.
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostGeneralInformationBeforeApril2014_LoadHorizontalSpreadDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Moving forward past the last column appends a blank auditor column. It takes the previous
    ''' column's width and its trimmed per-cell Tags. The last header is relabelled and
    ''' intSpreadColumnCount is recomputed on every advance. For example, 3 columns become 4,
    ''' labelled "Cost Auditor 3".
    ''' </summary>
    Private Sub sprCostAuditor_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprCostAuditor.Advance
        Dim intRows As Integer
        If e.AdvanceNext = True Then
            sprCostAuditor_Sheet1.ColumnCount = sprCostAuditor_Sheet1.ColumnCount + 1
            sprCostAuditor_Sheet1.Columns(sprCostAuditor_Sheet1.ColumnCount - 1).Width = sprCostAuditor_Sheet1.Columns(sprCostAuditor_Sheet1.ColumnCount - 2).Width
            For intRows = 0 To sprCostAuditor_Sheet1.RowCount - 1
                sprCostAuditor_Sheet1.Cells(intRows, sprCostAuditor_Sheet1.ColumnCount - 1).Tag = Trim(sprCostAuditor_Sheet1.Cells(intRows, sprCostAuditor_Sheet1.ColumnCount - 2).Tag)
                sprCostAuditor_Sheet1.Cells(intRows, sprCostAuditor_Sheet1.ColumnCount - 1).Text = ""
            Next
        End If
        sprCostAuditor_Sheet1.ColumnHeader.Columns(sprCostAuditor_Sheet1.ColumnCount - 1).Label = "Cost Auditor " & sprCostAuditor_Sheet1.ColumnCount - 1
        intSpreadColumnCount = CheckTotalNoOfColumnWithData(sprCostAuditor_Sheet1)
    End Sub

    Private Sub btnPreviewPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title combines the form caption and the current financial year.
        PrintSpreadSheet(sprCostAuditor, Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub sprCostAuditor_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCostAuditor.CellDoubleClick
        ' Column 0 holds labels, so only data columns import through LoadExcelData.
        If Not e.Column = 0 Then
            Call LoadExcelData(sprCostAuditor_Sheet1, e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' PeachPuff cells hold note text. It is copied into txtNotetext so btnRefresh can write an
    ''' edited version back.
    ''' </summary>
    Private Sub sprCostAuditor_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCostAuditor.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        If sprCostAuditor_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprCostAuditor_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprCostAuditor_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprCostAuditor.EnterCell
        ' Merely entering a cell marks the form as changed, so closing can prompt even when
        ' nothing was typed.
        blnDataChange = True
        ' Row -1 means no row is targeted.
        If e.Row <> -1 Then
            Dim strLabel As String = ""
            strLabel = sprCostAuditor_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strLabel <> "" Then
                ' Rule and definition are looked up from the trimmed element name in the column 0
                ' Tag, under this form's fixed section name.
                txtRule.Text = LoadRule(strLabel, True, "[100300a]General details of cost auditor for period prior to 01-APR-2014")
                txtDefination.Text = LoadLabelDefination(strLabel, True)
            End If
            txtNotetext.Text = ""
            If sprCostAuditor_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
                txtNotetext.Text = sprCostAuditor_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    Private Sub btnRefresh_Click(sender As Object, e As EventArgs) Handles btnRefresh.Click
        ' Any answer other than Cancel proceeds, and the text is written only into a PeachPuff
        ' active cell.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel Then
            If sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            End If
        End If
    End Sub

    ''' <summary>
    ''' Blanks one column k over the non-empty rows. The default 0 is the label column, so callers
    ''' pass the active column.
    ''' </summary>
    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim j As Integer
        For j = 0 To Spread.NonEmptyRowCount - 1
            Spread.Cells(j, k).Text = ""
        Next
    End Sub

    Private Sub btnValidate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidate.Click
        ' The validation grid's active row stores a sheet row index in column 4. That row's column
        ' 0 on ActiveSheet is tinted (192,192,255).
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
            sprCostAuditor_Sheet1.GrayAreaBackColor = Me.BackColor
        End If
        frmValidation.Close()
        ValidationRow = 0
        ' The validation grid is reset by widening column 1 with column 2's width and hiding
        ' column 2. The Else branch below reverses this for full validation.
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
        frmValidation.Label2.Visible = False
        frmValidation.Label1.Visible = False
        ' A NonEmptyColumnCount of 1 means only the label column has content. Only one message row
        ' for DetailsOfCostAuditorTable is shown in that case.
        If sprCostAuditor_Sheet1.NonEmptyColumnCount = 1 Then
            ' ValidationRow is 0 here, so the grid grows by one row only if it has no rows.
            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                frmValidation.sprvalidation_Sheet1.RowCount += 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("DetailsOfCostAuditorTable", "", True)
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = LoadRule("DetailsOfCostAuditorTable", True, "")

            ' The row height is fitted to the rule text.
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
            ValidationRow = ValidationRow + 1
            frmValidation.Show()
            frmValidation.BringToFront()
        Else
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
            frmValidation.Label2.Visible = False
            frmValidation.Label1.Visible = True
            ' Auditor data exists, so the full check runs with a visible "Member Name" column.
            ValidateCostAuditReport(sprCostAuditor_Sheet1)
            frmValidation.Show()
            frmValidation.BringToFront()
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' blnDataChange is cleared only when the save succeeded, so closing after a failed save
        ' prompts again.
        SaveVerticleSpreadSubTableDetail(sprCostAuditor_Sheet1, strFY, strFY, "Cost - CostAuditReportBeforeApril2014", 1)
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

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        ' Removes every saved row for the current company, year and report type, then blanks the
        ' sheet and hides lblFillFrom. On an error, the message and the clearing are skipped.
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If

            StrSql = "Delete From [Cost - CostAuditReportBeforeApril2014] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString 'Delete old Data
            Dim cmdlocal1 As New SqlCommand(StrSql, cnDraleTix)
            cmdlocal1.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdlocal1.ExecuteNonQuery()

            ClearSpread(sprCostAuditor_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostGeneralInformationBeforeApril2014 - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnViewChange_Click(sender As System.Object, e As System.EventArgs) Handles btnViewChange.Click
        ' Toggles between two fixed sizes. The button text records which view will be applied
        ' next.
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

    Private Sub ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        '' Delete Column of spread.
        If sprCostAuditor_Sheet1.ActiveColumnIndex >= 2 Then
            If Me.ActiveControl.Equals(sprCostAuditor) = True Then
                sprCostAuditor_Sheet1.ActiveColumn.Remove()
                blnDataChange = True
            End If
        End If
    End Sub
    Private Sub ClearToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        '' clear the data of column of spread.
        If sprCostAuditor_Sheet1.ActiveColumnIndex >= 1 Then
            Call ClearSpreadColumn(sprCostAuditor_Sheet1, sprCostAuditor_Sheet1.ActiveColumnIndex)
            blnDataChange = True
        End If
    End Sub
    Private Sub InsertFootNoteForElementToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem1.Click
        ' The panel shows the element name from the column 0 Tag and the cell's current Note for
        ' editing.
        If Not sprCostAuditor_Sheet1.ActiveColumnIndex = 0 Then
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

    Private Sub ViewDisclosureToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem1.Click
        ' LightCyan cells hold RTF disclosure text in Value, which is loaded into frmDisclosure.
        If sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
            frmDisclosure.rtxtDisclosure.Rtf = sprCostAuditor_Sheet1.Cells(sprCostAuditor_Sheet1.ActiveRowIndex, sprCostAuditor_Sheet1.ActiveColumnIndex).Value
        End If
    End Sub

    Private Sub sprCostAuditor_CellClick(sender As System.Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCostAuditor.CellClick

    End Sub

End Class
