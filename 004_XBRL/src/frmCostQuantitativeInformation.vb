''' <summary>
''' Edits a grid-based table of quantitative information about products or activity groups. Column 0
''' of the grid holds taxonomy element names, which are shown as labels, and the columns after it
''' hold the entered values. Load formats those label rows, registers the form through setFormStatus
''' unless it is already open elsewhere, and fills the grid from the database table for the current
''' year. Changing the year combo reloads the grid for the chosen year. Grid, note and column edits
''' set blnDataChange; a successful save clears it, and FormClosing checks it before offering to
''' save. Delete removes the stored rows for the company, current year and report type, and Validate
''' checks that data was entered before filling the shared validation form.
''' </summary>
Public Class frmCostQuantitativeInformation

    ''' <summary>
    ''' Assigned in Load and in sprQuantitativeInformationofProduct_ButtonClicked. Load puts it into the
    ''' group caption.
    ''' </summary>
    Dim DiscloserFY As String
    ''' <summary>
    ''' Set to True by cell edits, combo close-ups, note changes and column removal or clearing, and
    ''' set back to False only after a save that reports success through blnSaved; FormClosing reads
    ''' it to decide whether to offer a save.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The form is made an MDI child of the main form, which Load also uses to size the labels
        ' and the table group.
        MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Column 1 selects the current year (strFY) and column 2 the previous year (strPreviousYear)
    ''' as the disclosure year; any other column leaves DiscloserFY unchanged.
    ''' </summary>
    Private Sub sprQuantitativeInformationofProduct_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)

        Select Case e.Column
            Case 1
                DiscloserFY = strFY
            Case 2
                DiscloserFY = strPreviousYear
        End Select

        Select Case e.Row
            Case 1
                Select Case e.Column
                    Case 1, 2
                        Select Case grpProductOrActivityGroup.Visible
                            Case True
                            Case False
                        End Select
                End Select

        End Select
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Handelerror
        ' The sheet is saved with strFY and the year shown in cboFY, so the user's combo choice
        ' decides which year's data the rows are written under.
        SaveVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, strFY, cboFY.Text, "Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", 1)

        ' Success is read from the shared flag blnSaved rather than a return value, and only then
        ' is the change flag cleared so closing does not prompt again.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
ExitProc:
        Exit Sub
Handelerror:
        ' Any runtime error is logged and the sub exits through ExitProc, so neither message box
        ' appears in that case.
        LogError(Err.Description, "frmCostQuantitativeInformation_ btnSave_Click")
        Resume ExitProc
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHandle
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when it is Closed or Broken; an open
            ' connection is reused as is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' Rows are deleted for strFY, not for the year chosen in cboFY, and for the current
            ' company and report type only.
            StrSql = "Delete From [Cost - QuantitativeInformationofProductOrActivityGroupDetails2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

            Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmd.Parameters.AddWithValue("@FY", strFY)
            cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmd.ExecuteNonQuery()

            ' The grid is emptied only after the delete command has run; if ExecuteNonQuery raises
            ' an error, control jumps to ErrHandle and the grid keeps its contents.
            ClearSpread(sprProductOrActivityGroup_Sheet1, 0)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
ExitProc:
        Exit Sub
ErrHandle:
        LogError(Err.Description, "frmCostQuantitativeInformation - btnDelete_Click")
        Resume ExitProc
    End Sub

    Private Sub frmCostQuantitativeInformation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are unsaved changes and saving is allowed; Load
        ' disables btnSave when the form is open on another machine, so no prompt is shown in that
        ' case.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' The closing event's arguments are passed straight through, because btnSave_Click
                ' ignores its sender and e.
                btnSave_Click(sender, e)
            End If
        End If
        ' Clears the open-form entry that Load registers through setFormStatus, so the form can be
        ' edited again elsewhere.
        deleteFormStatus((Me.Name))
    End Sub

    Private Sub frmCostQuantitativeInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandle
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        ' The same RGB background is reused for the grid's gray area so the empty part of the
        ' sheet matches the form.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprProductOrActivityGroup_Sheet1.GrayAreaBackColor = Me.BackColor
        Dim intCount, intCount2 As Integer
        Dim strText, strTemp As String

        strTemp = ""
        ' The combo always holds exactly two years: the current year at index 0 and the previous
        ' year at index 1.
        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)
        Dim intSearchedRowIndex As Integer = -1
        ' Each non-empty row's column 0 starts as a raw element name, possibly indented with
        ' leading spaces, and is turned into a display label here.
        For intCount = 0 To sprProductOrActivityGroup_Sheet1.NonEmptyRowCount - 1
            strTemp = ""
            strText = sprProductOrActivityGroup_Sheet1.Cells.Get(intCount, 0).Text
            ' This loop counts the leading spaces into strTemp so that the indentation carries
            ' over to the label. For example, "  ElementX" gives strTemp of two spaces, while the
            ' trimmed "ElementX" is used for every lookup.
            For intCount2 = 0 To strText.Length - 1
                If strText.Substring(intCount2, 1) = " " Then
                    strTemp = strTemp & " "
                Else
                    Exit For
                End If

            Next
            ' The untrimmed element name is kept in Tag before the cell text is replaced, because
            ' EnterCell later reads Tag to look up the rule and definition.
            sprProductOrActivityGroup_Sheet1.Cells.Get(intCount, 0).Tag = strText
            ' A row whose element equals the globally searched element is highlighted yellow, and
            ' its index is kept so that the cursor can be placed on it after the loop.
            If strSearchedElement = strText.Trim Then
                sprProductOrActivityGroup_Sheet1.Cells.Get(intCount, 0).BackColor = Color.Yellow
                intSearchedRowIndex = intCount
            End If
            ' Elements whose taxonomy DataType is xbrli:monetaryItemType, compared without regard
            ' to case, get a maroon label.
            If dtTaxonomyCost.Select("ElementName='" & strText.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strText.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprProductOrActivityGroup_Sheet1.Cells.Get(intCount, 0).ForeColor = Color.Maroon
                End If
            End If
            sprProductOrActivityGroup_Sheet1.Cells.Get(intCount, 0).Text = GetLabel(strText.Trim, strTemp, True)
            ' Elements listed in dtMandatoryCost get " -  (Mandatory)" appended after the label
            ' has been set.
            If dtMandatoryCost.Select("ElementName ='" & strText.Trim & "'").Length > 0 Then
                sprProductOrActivityGroup_Sheet1.Cells.Get(intCount, 0).Text = sprProductOrActivityGroup_Sheet1.Cells.Get(intCount, 0).Text & " -  (Mandatory)"
            End If
        Next
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If
        ' If a searched element was found, the active cell is placed in column 1 of that row, the
        ' first data column.
        If intSearchedRowIndex <> -1 Then
            sprProductOrActivityGroup_Sheet1.SetActiveCell(intSearchedRowIndex, 1)
        End If
        ' When the form is already open on another machine, the form becomes read-only by
        ' disabling Save, Delete and the grid, and the other machine's name is shown in red.
        If GetFormStatus((Me.Name)) = True Then 'When Form is Open from Other Machine
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprProductOrActivityGroup.Enabled = False
        Else
            setFormStatus((Me.Name), Me)
            lblstatus.Visible = False
            sprProductOrActivityGroup.Enabled = True
        End If
        ' After Items.Clear the index is -1, so setting it to 0 raises cboFY_SelectedIndexChanged.
        ' That handler clears the grid and loads strFY, and the two calls below then clear and
        ' load the same year again.
        cboFY.SelectedIndex = 0
        grpProductOrActivityGroup.Visible = True
        grpProductOrActivityGroup.BringToFront()
        DiscloserFY = strFY
        grpProductOrActivityGroup.Text = "Quantitative Information Of Product Or Activity Group  For FY : " & DiscloserFY
        ' The group is sized to the main form's height minus 180 and the grid to the group's
        ' height minus 80, so the grid stays inside the group.
        grpProductOrActivityGroup.Height = frmMainForm.Height - 180
        sprProductOrActivityGroup.Height = grpProductOrActivityGroup.Height - 80
        ClearSpread(sprProductOrActivityGroup_Sheet1, 0)
        LoadVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, strFY, "Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", 1)

        ' lblFillFrom is shown whenever the shared flag blnLoadFromSave is True after the load
        ' call.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
ExitProc:
        Exit Sub
ErrHandle:
        LogError(Err.Description, "frmCostQuantitativeInformation_Load")
        Resume ExitProc
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote is stored as the Note of the active cell. This counts as a change even when
        ' the text is the same.
        sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing sets the active cell's Note to an empty string and marks the form as changed.
        sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Choosing Cancel does nothing. On OK, the text is copied only when the active cell's back
        ' color is PeachPuff, and blnDataChange is not set here.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
        Else
            If sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
                sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            End If
        End If
    End Sub

    Private Sub btnCloseTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grpProductOrActivityGroup.Visible = False
    End Sub

    Private Sub btnPreviewPrintTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Print Spread Sheet
        PrintSpreadSheet(sprProductOrActivityGroup, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSaveTable_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This path passes DiscloserFY, the year chosen through the ButtonClicked handler, where
        ' btnSave_Click passes cboFY.Text.
        SaveVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, strFY, DiscloserFY, "Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", 1)
        MsgBox("Saved Successfully")
    End Sub

    Private Sub sprProductOrActivityGroup_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprProductOrActivityGroup.Advance
        Dim intRow As Short

        ' Advancing past the last cell appends a new column that copies column 1, the first data
        ' column, across all rows, then takes its width and label from the previous last column.
        ' For example, with columns 0 to 2, ColumnCount becomes 4, column 1 is copied into column
        ' 3, and column 2 supplies the width and label.
        If e.AdvanceNext = True Then
            sprProductOrActivityGroup_Sheet1.ColumnCount = sprProductOrActivityGroup_Sheet1.ColumnCount + 1
            sprProductOrActivityGroup_Sheet1.CopyRange(0, 1, 0, sprProductOrActivityGroup_Sheet1.ColumnCount - 1, sprProductOrActivityGroup_Sheet1.RowCount, 1, False)
            'Set Coloumn Headings next to previous column
            sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Width = sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 2).Width
            sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Label = sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 2).Label
            'clear copied value
            For intRow = 0 To sprProductOrActivityGroup_Sheet1.RowCount - 1
                sprProductOrActivityGroup_Sheet1.Cells(intRow, sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Text = ""
            Next
        End If
        ' The count of columns holding data is refreshed on every Advance, whether or not a column
        ' was added.
        intSpreadColumnCount = CheckTotalNoOfColumnWithData(sprProductOrActivityGroup_Sheet1)
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        ClearSpread(sprProductOrActivityGroup_Sheet1, 0)
        ' Reloads the grid for the newly selected year. This also runs during Load, when
        ' SelectedIndex is first set.
        LoadVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, cboFY.Text, "Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", 1)
    End Sub

    Private Sub sprProductOrActivityGroup_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductOrActivityGroup.CellDoubleClick
        ' Column 0 holds the element labels, so only data columns can be filled from Excel data.
        If e.Column <> 0 Then
            LoadExcelData(sprProductOrActivityGroup_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprProductOrActivityGroup_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprProductOrActivityGroup.Change
        blnDataChange = True
    End Sub

    Private Sub sprProductOrActivityGroup_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductOrActivityGroup.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' The note text box mirrors the cell text only for rows whose cell type is a text cell.
        ' Other rows leave it blank.
        If TypeOf sprProductOrActivityGroup_Sheet1.Rows(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprProductOrActivityGroup_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprProductOrActivityGroup_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProductOrActivityGroup.EnterCell
        ' Row -1 is skipped, so no rule, definition or note text is loaded for it.
        If e.Row <> -1 Then
            Dim strElementName As String = ""
            ' Tag holds the raw element name that Load stored, so the lookup uses the name and not
            ' the displayed label.
            strElementName = sprProductOrActivityGroup_Sheet1.Cells.Get(e.Row, 0).Tag.Trim
            If strElementName <> "" Then
                ' The rule is fetched under the fixed table heading "[100330] Quantitative
                ' information of manufactured product".
                txtRule.Text = LoadRule(strElementName, True, "[100330] Quantitative information of manufactured product")
                txtDefination.Text = LoadLabelDefination(strElementName, True)
            End If
            txtNotetext.Text = ""
            If TypeOf sprProductOrActivityGroup_Sheet1.Rows(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
                txtNotetext.Text = sprProductOrActivityGroup_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        'Print Spread Sheet
        PrintSpreadSheet(sprProductOrActivityGroup, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub

    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click

        Dim Row, column As Integer
        Dim chk As Integer = 0

        ' chk counts the empty cells of one column. Once it reaches NonEmptyRowCount the loop
        ' stops and the "no data" message is shown.
        For column = 1 To sprProductOrActivityGroup_Sheet1.NonEmptyColumnCount - 1
            chk = 0
            For Row = 0 To sprProductOrActivityGroup_Sheet1.NonEmptyRowCount - 1
                If sprProductOrActivityGroup_Sheet1.Cells(Row, column).Text = "" Or sprProductOrActivityGroup_Sheet1.Cells(Row, column).Text = "0.000" Then
                    chk = chk + 1
                End If
            Next
            If chk = sprProductOrActivityGroup_Sheet1.NonEmptyRowCount Then Exit For
        Next

        If chk = sprProductOrActivityGroup_Sheet1.NonEmptyRowCount Then
            MsgBox("Please Enter Data and then Validate")
        Else
            ' When the validation form was already in use, the row it last pointed at is
            ' recolored. That row index is read from column 4 of the validation grid's active row.
            If blnValidateData = True Then
                ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
            End If
            frmValidation.Close()
            ValidationRow = 0
            ' Column 2 of the validation grid is hidden, and its width is added to column 1 so the
            ' message column fills the space. The else branch below reverses this.
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
            frmValidation.Label2.Visible = False
            frmValidation.Label1.Visible = False
            ' Only the label column holds data, so no data columns were added. In that case a
            ' single message row says the table is mandatory, and a row is added to the validation
            ' grid if ValidationRow is past its end.
            If sprProductOrActivityGroup_Sheet1.NonEmptyColumnCount = 1 Then
                If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                    frmValidation.sprvalidation_Sheet1.RowCount += 1
                End If
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("ProductOrActivityGroupTable", "", True)
                frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "This Table is mandatory in case Yes is selected in 'WhetherProductOrActivityGroupCoveredUnderCostAudit' in any member in '[100320] Product or activity group'."
                ' Row height is set to the preferred height so the long message text is fully
                ' visible.
                frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight
                ValidationRow = ValidationRow + 1
                frmValidation.Show()
                frmValidation.BringToFront()
            Else
                frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
                frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
                frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
                frmValidation.Label2.Visible = False
                frmValidation.Label1.Visible = True
                ' Data columns exist, so the Member Name column is shown again and the full report
                ' validation runs against this sheet.
                ValidateCostAuditReport(sprProductOrActivityGroup_Sheet1)
                frmValidation.Show()
                frmValidation.BringToFront()
            End If
        End If
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Only columns from index 2 onward can be removed, and only while the grid has focus.
        ' Column 0 (labels) and column 1, the template that Advance copies for new columns, always
        ' stay.
        If sprProductOrActivityGroup_Sheet1.ActiveColumnIndex >= 2 AndAlso ActiveControl.Equals(sprProductOrActivityGroup) Then
            sprProductOrActivityGroup_Sheet1.ActiveColumn.Remove()
            blnDataChange = True
        End If
    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        ' Any data column from index 1 can be cleared, but the label column 0 cannot.
        If sprProductOrActivityGroup_Sheet1.ActiveColumnIndex >= 1 Then
            ClearSpreadColumn(sprProductOrActivityGroup_Sheet1, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex)
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Blanks the text of column k in the first NonEmptyRowCount rows only, leaving the cell
    ''' formatting and notes untouched; k defaults to 0.
    ''' </summary>
    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim j As Integer
        With Spread
            For j = 0 To .NonEmptyRowCount - 1
                .Cells(j, k).Text = ""
            Next j
        End With
    End Sub

    Private Sub sprProductOrActivityGroup_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductOrActivityGroup.ComboCloseUp
        On Error GoTo ErrHandle
        ' Closing a combo editor counts as a change, even when the same item is picked again.
        blnDataChange = True
ExitProc:
        Exit Sub
ErrHandle:
        LogError(Err.Description, "frmCostQuantitativeInformation_sprProductOrActivityGroup_ComboCloseUp")
        Resume ExitProc
    End Sub

    Private Sub btnViewChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewChange.Click
        ' The button caption is the only record of which view is showing. Large View sets the
        ' group to 1050x550 and the grid to 1020x510; Small View sets 800x510 and 770x460.
        If btnViewChange.Text = "Large View" Then
            grpProductOrActivityGroup.Width = 1050
            grpProductOrActivityGroup.Height = 550
            sprProductOrActivityGroup.Width = 1020
            sprProductOrActivityGroup.Height = 510
            btnViewChange.Text = "Small View"
            grpProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.BringToFront()
        Else
            grpProductOrActivityGroup.Width = 800
            grpProductOrActivityGroup.Height = 510
            sprProductOrActivityGroup.Width = 770
            sprProductOrActivityGroup.Height = 460
            btnViewChange.Text = "Large View"
            grpProductOrActivityGroup.Refresh()
            grpProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.Refresh()
        End If
    End Sub

    Private Sub sprProductOrActivityGroup_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductOrActivityGroup.CellClick
    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' Any error from Shell is ignored, so if the browser executable is not at that fixed path,
        ' the click does nothing.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus)
    End Sub
End Class
