' Shows one abridged cost statement of services as a grid, with one element per row and one member
' per column, and handles its editing, footnotes, year switching and validation. On load, each
' first-column cell keeps its raw element name in its Tag, and its text is replaced by a label,
' indented and marked for type and mandatory status. Saved data for the year is then loaded. If
' the first data cell is still empty, service details are copied in from another table by
' LoadDataFromOtherForm. Edits set the shared blnDataChange flag, and the Advance handler adds
' member columns up to 32. When GetFormStatus reports the form as already open, save and delete
' are disabled; otherwise the form registers itself with setFormStatus.
Option Strict Off
Option Explicit On

Partial Public Class frmCostAbridgedCostStatementService
    Inherits System.Windows.Forms.Form

    Private Sub frmCostAbridgedCostStatementService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to EventErr, which logs it and exits, so every load step after the
        ' failing one is skipped.
        On Error GoTo EventErr
        frmMainForm.pnlMain.Visible = True

        ' The three labels stretch to the main form's width, and lblstatus is also pinned to the
        ' left edge so its message spans the whole form.
        lblSubsidies.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)

        ' The colour comes from the shared intRed, intGreen and intBlue values, and the grid's
        ' gray area takes the same colour so the empty region blends with the form.
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprTypeOfIndirectTaxesOfCompany_Sheet1.GrayAreaBackColor = Me.BackColor

        Dim strSpaces As String = ""
        Dim strItem As String
        Dim i As Integer, j As Integer

        ' The current year strFY sits at index 0 and the previous year at index 1. Selecting an
        ' index later raises cboFY_SelectedIndexChanged, which reloads the grid for that year.
        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)

        Dim intSearchedRowIndex As Integer
        intSearchedRowIndex = -1

        ' For each row, the leading spaces of the element name are counted to give its indent,
        ' which is passed to GetLabel. For example, "  Revenue" gives strSpaces of two spaces and
        ' the element "Revenue". If a name is all spaces, the inner loop runs to the end and
        ' strSpaces equals the whole string.
        For i = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount - 1
            strSpaces = ""
            strItem = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text
            For j = 0 To strItem.Length - 1
                If strItem.Substring(j, 1) <> " " Then
                    Exit For
                End If
                strSpaces += " "
            Next

            ' The raw name, leading spaces included, is saved in Tag before Text is overwritten by
            ' the label, because EnterCell later reads Tag.Trim to look up rules and definitions.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Tag = strItem
            ' If several rows match, the last one wins. intSearchedRowIndex stays -1 when nothing matches, so
            ' no cell is made active.
            If strSearchedElement = strItem.Trim Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intSearchedRowIndex = i
            End If

            ' Elements whose first taxonomy row has data type monetaryItemType are shown in
            ' maroon. Both sides are lowercased, so the comparison ignores case.
            If dtTaxonomyCost.Select("ElementName='" & strItem.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strItem.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).ForeColor = Color.Maroon
                End If
            End If
            ' The cell text becomes GetLabel's result for the trimmed element and its indent.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text = GetLabel(strItem.Trim, strSpaces, True)

            ' The mandatory suffix is appended after the label for any element listed in
            ' dtMandatoryCost.
            If dtMandatoryCost.Select("ElementName ='" & strItem.Trim & "'").Length > 0 Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
            End If
        Next

        ' The report nature is appended to the heading text; any other value of intNatureOfReport
        ' leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Consolidated )"
        End If

        ' Column 1 is the first member column, so the matched row opens ready for data entry.
        If intSearchedRowIndex <> -1 Then
            sprTypeOfIndirectTaxesOfCompany_Sheet1.SetActiveCell(intSearchedRowIndex, 1)
        End If

        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
        ' The group is sized 180 pixels shorter than the main form, and the grid 80 pixels shorter
        ' than the group.
        grpTypeOfIndirectTaxes.Height = frmMainForm.Height - 180
        sprTypeOfIndirectTaxesOfCompany.Height = grpTypeOfIndirectTaxes.Height - 80

        ' Index 0 selects strFY. Because the list was just cleared, this changes the index from -1
        ' and raises cboFY_SelectedIndexChanged, so the grid is cleared and loaded for that year
        ' before the steps below clear and load it again.
        cboFY.SelectedIndex = 0
        grpTypeOfIndirectTaxes.Visible = True
        grpTypeOfIndirectTaxes.BringToFront()
        grpTypeOfIndirectTaxes.Text = "Product Or Activity Group For FY : " & DiscloserFY

        ' The grid is cleared and saved rows for strFY are loaded from column 1. If cell (1,1) is
        ' still blank, nothing is treated as saved, and the service fields are pulled from the
        ' quantitative information table instead.
        ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        LoadVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, "Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015", 1)
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(1, 1).Text = "" Then
            LoadDataFromOtherForm(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, "Cost - QuantitativeInformationofServiceDetails2015", 1)
        End If


        ' LoadDataFromOtherForm sets blnLoadFromSave to True only after it has copied rows, and
        ' the label shows when that happened.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

EventExit:
        Exit Sub
EventErr:
        LogError(Err.Description, "frmCostAbridgedCostStatementService_Load")
        Resume EventExit
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote text is stored as the Note of the active cell, and the change is flagged so
        ' it will be saved.
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = Me.txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Emptying the Note removes the active cell's footnote, and the change is flagged.
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim MSGResult As Microsoft.VisualBasic.MsgBoxResult
        ' The confirmation is asked for every cell, but the text is assigned only if the active
        ' cell is PeachPuff; any other cell is left unchanged after OK.
        MSGResult = MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel)
        If MSGResult = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If

    End Sub

    ''' <summary>
    ''' Advance fires when the user moves past the last cell. Moving forward with fewer than 32
    ''' columns appends one column, copying the label, width and font of the previous last column.
    ''' </summary>
    Private Sub sprTypeOfIndirectTaxesOfCompany_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.Advance
        Dim intRowindex As Short
        If e.AdvanceNext = True Then
            If sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount = 32 Then
                Exit Sub
            End If
            sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount = sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount + 1
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Label = sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 2).Label
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Width = sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 2).Width
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Font = sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 2).Font

            ' CopyRange copies column 1, including formatting and cell types, into the new column
            ' across every row, and the loop below then blanks its text. The new member column
            ' therefore has the first member column's cell types but no values.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.CopyRange(0, 1, 0, sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1, sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount, 1, False)
            For intRowindex = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount - 1
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(intRowindex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Text = ""
            Next
        End If
        ' intSpreadColumnCount is recounted on every Advance, in either direction, whether or not
        ' a column was added.
        intSpreadColumnCount = CheckTotalNoOfColumnWithData(sprTypeOfIndirectTaxesOfCompany_Sheet1)
    End Sub

    ''' <summary>
    ''' Switching the year only reloads saved data; unlike Load, it does not fall back to
    ''' LoadDataFromOtherForm when the grid stays empty.
    ''' </summary>
    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        LoadVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, cboFY.Text, "Cost - AbridgedCostStatementOfProductOrServiceGroupDetails2015", 1)
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.CellDoubleClick
        ' Column 0 holds the element labels, so double clicks there are ignored; any other cell is
        ' filled by LoadExcelData.
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprTypeOfIndirectTaxesOfCompany_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.EditChange
        txtNotetext.Text = ""
        ' The row-level cell type decides: only rows of text cells mirror the edited text into
        ' txtNotetext; for other rows the box stays cleared.
        If TypeOf sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.EnterCell
        ' Row -1 is the header, which has no element Tag.
        If e.Row = -1 Then Exit Sub
        Dim strElement As String
        strElement = ""
        ' The Tag holds the raw element name set during Load. Rules and definitions are looked up
        ' for that element under a fixed section name.
        strElement = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElement <> "" Then
            txtRule.Text = LoadRule(strElement, True, "[100342] Abridged cost statement of service")
            txtDefination.Text = LoadLabelDefination(strElement, True)
        End If

        txtNotetext.Text = ""
        If TypeOf sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows.Get(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, e.Column).Text
        End If

    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.ComboCloseUp
        On Error GoTo EventErr
        ' Closing any combo list flags a change, whether or not the selected value differs.
        blnDataChange = True
EventExit:
        Exit Sub
EventErr:
        LogError(Err.Description, "frmCostAbridgedCostStatementService_sprTypeOfIndirectTaxesOfCompany_ComboCloseUp")
        Resume EventExit
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Only columns from index 2 on can be removed, which protects the label column 0 and the
        ' first member column 1, and only while the grid has focus.
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex >= 2 Then
            If Me.ActiveControl.Equals(sprTypeOfIndirectTaxesOfCompany) Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumn.Remove()
                blnDataChange = True
            End If
        End If
    End Sub

    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        ' Clearing is allowed from column 1 on, so the label column is never blanked.
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex >= 1 Then
            ClearSpreadColumn(sprTypeOfIndirectTaxesOfCompany_Sheet1, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex)
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Only rows 0 to NonEmptyRowCount - 1 are blanked. The default k of 0 would target the label
    ''' column, but the caller here always passes the active column.
    ''' </summary>
    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim intRow As Integer
        For intRow = 0 To Spread.NonEmptyRowCount - 1
            Spread.Cells(intRow, k).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Copies rows of another saved table into the grid, one row per member column starting at
    ''' intCol. Only six service fields are copied, matched to grid rows by each row header's Tag.
    ''' </summary>
    Private Sub LoadDataFromOtherForm(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal intCol As Integer)
        On Error GoTo EventErr
        Dim DtIndirectTax As New DataSet
        Dim DTab As New DataTable
        Dim dr As DataRow
        Dim i As Integer
        Dim j As Integer
        Dim strMembers As String
        Dim Sqladap As SqlClient.SqlDataAdapter
        Dim Row As Short

        ' The flag is reset first, so an early exit or an error leaves it False.
        blnLoadFromSave = False
        ' The shared connection is reopened from strRegConnectionString when it is closed or
        ' broken.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Company and report type are written in as integers, while both year values are
        ' parameters. @YearDetail takes the FY argument and @FY takes the current strFY. Ordering
        ' by ID fixes which source row lands in which column.
        StrSql = "Select * From [" & TableNameToSave & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Sqladap = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        Sqladap.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        Sqladap.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        Sqladap.Fill(DtIndirectTax, TableNameToSave)
        DTab = DtIndirectTax.Tables(TableNameToSave)

        ' With no matching rows, the grid and blnLoadFromSave are left untouched.
        If DTab.Rows.Count <= 0 Then Exit Sub
        i = 0

        ' Each source row fills one grid column. intCol is a column index that starts at the given
        ' column and moves right once per row.
        While i <= DTab.Rows.Count - 1
            dr = DTab.Rows(i)

            ' When intCol runs past the last column, a new one is appended. It copies the
            ' formatting, width and label of the previous last column, and its text is blanked.
            If intCol > Spread.ColumnCount - 1 Then
                Spread.ColumnCount = Spread.ColumnCount + 1
                Spread.CopyRange(0, Spread.ColumnCount - 2, 0, Spread.ColumnCount - 1, Spread.RowCount, 1, False)
                Spread.Columns(Spread.ColumnCount - 1).Width = Spread.Columns(Spread.ColumnCount - 2).Width
                Spread.Columns(Spread.ColumnCount - 1).Label = Spread.Columns(Spread.ColumnCount - 2).Label
                For Row = 0 To Spread.RowCount - 1 Step 1
                    Spread.Cells(Row, Spread.ColumnCount - 1).Text = ""
                Next
            End If
            ' Row 0 is skipped, and cells with a gray (224,224,224) or lavender (192,192,255)
            ' background are left unchanged.
            For j = 1 To Spread.RowCount - 1
                If Spread.Cells(j, intCol).BackColor <> Color.FromArgb(224, 224, 224) AndAlso Spread.Cells(j, intCol).BackColor <> Color.FromArgb(192, 192, 255) Then

                    ' The row header's Tag names the source column in the data row; rows whose Tag
                    ' is not one of the six service fields are not filled.
                    strMembers = Spread.RowHeader.Rows(j).Tag.Trim
                    If TypeOf Spread.Cells(j, intCol).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                        If strMembers = "NameOfService" Or
                            strMembers = "ServiceCode" Or
                            strMembers = "SubheadingOfServiceCode" Or
                            strMembers = "UnitOfMeasurementForService" Or
                            strMembers = "ActualServiceProvided" Or
                            strMembers = "ActualServiceRendered" Then
                            ' Rich text cells receive Value and other cells receive Text. DBNull
                            ' becomes an empty string in both cases.
                            Spread.Cells(j, intCol).Value = IIf(IsDBNull(dr.Item(strMembers)), "", dr.Item(strMembers))
                        End If
                    Else
                        If strMembers = "NameOfService" Or
                            strMembers = "ServiceCode" Or
                            strMembers = "SubheadingOfServiceCode" Or
                            strMembers = "UnitOfMeasurementForService" Or
                            strMembers = "ActualServiceProvided" Or
                            strMembers = "ActualServiceRendered" Then
                            Spread.Cells(j, intCol).Text = IIf(IsDBNull(dr.Item(strMembers)), "", dr.Item(strMembers))
                        End If
                    End If
                End If
            Next
            i = i + 1
            intCol = intCol + 1
        End While
        ' Reached only after every source row has been copied without error.
        blnLoadFromSave = True
EventExit:
        Exit Sub
EventErr:
        ' Shows the column (intCol) and row (j) reached when the error was raised, before it is
        ' logged.
        MessageBox.Show("Row- " & intCol & " Col - " & j)
        LogError(Err.Description, "LoadDataFromOtherForm")
        Resume EventExit
    End Sub

    ''' <summary>
    ''' The button text records the current size; each click switches between the fixed large and
    ''' small sizes and flips the text.
    ''' </summary>
    Private Sub btnViewChange_Click(sender As Object, e As EventArgs) Handles btnViewChange.Click
        If btnViewChange.Text = "Large View" Then
            grpTypeOfIndirectTaxes.Width = 1050
            grpTypeOfIndirectTaxes.Height = 550
            sprTypeOfIndirectTaxesOfCompany.Width = 1020
            sprTypeOfIndirectTaxesOfCompany.Height = 510

            btnViewChange.Text = "Small View"
            grpTypeOfIndirectTaxes.BringToFront()
            sprTypeOfIndirectTaxesOfCompany.BringToFront()
        Else
            grpTypeOfIndirectTaxes.Width = 800
            grpTypeOfIndirectTaxes.Height = 510
            sprTypeOfIndirectTaxesOfCompany.Width = 770
            sprTypeOfIndirectTaxesOfCompany.Height = 460

            btnViewChange.Text = "Large View"
            grpTypeOfIndirectTaxes.Refresh()
            grpTypeOfIndirectTaxes.BringToFront()
            sprTypeOfIndirectTaxesOfCompany.Refresh()
            sprTypeOfIndirectTaxesOfCompany.BringToFront()
        End If
    End Sub

    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click
        Dim intCol As Integer
        Dim intRow As Integer
        Dim intCount As Integer = 0
        ' Counts cells that are empty or show "0.000". intCount is reset for each column, and
        ' the loop stops at the first column holding data.
        For intCol = 1 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyColumnCount - 1
            intCount = 0
            For intRow = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount - 1
                ' Example: with 10 non-empty rows, column 1 with 10 blank or "0.000" cells gives a
                ' count of 10, so the loop continues. Column 2 with 7 such cells gives 7, the loop
                ' exits, and since 7 is not 10 validation goes on.
                If sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(intRow, intCol).Text = "" Or sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(intRow, intCol).Text = "0.000" Then
                    intCount = intCount + 1
                End If
            Next
            If intCount <> sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount Then Exit For
        Next
        ' If no column broke out of the loop, intCount still equals the row count, and validation
        ' stops with a prompt.
        If intCount = sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If

        If blnValidateData = True Then
            ' When a validation pass is active, the row index stored in column 4 of the validation
            ' grid's active row is marked lavender in ActiveSheet before that form is closed.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()

        ' The list restarts at row 0. Column 2 is hidden and its width is added to column 1, and
        ' the else branch below subtracts it back, so the width stays stable across runs.
        ValidationRow = 0
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
        frmValidation.Label2.Visible = False
        frmValidation.Label1.Visible = False


        ' When only the label column holds data there are no members, so a single row saying the
        ' table is mandatory is shown instead of the full validation.
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyColumnCount = 1 Then
            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                frmValidation.sprvalidation_Sheet1.RowCount += 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("ProductOrActivityGroupTable", "", True)
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "This Table is mandatory in case Yes is selected in 'WhetherProductOrActivityGroupCoveredUnderCostAudit' in any member in '[100320] Product or activity group'."
            frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows(ValidationRow).GetPreferredHeight()
            ValidationRow = ValidationRow + 1
            frmValidation.Show()
            frmValidation.BringToFront()
            Exit Sub
        Else
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
            frmValidation.Label2.Visible = False
            frmValidation.Label1.Visible = True
        End If
        ' The full validation fills the validation grid for this sheet, with column 2 labelled as
        ' the member name.
        XBRLCostAudit.ValidateCostAuditReport(sprTypeOfIndirectTaxesOfCompany_Sheet1)

        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.CellClick

    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' Errors are ignored, so a missing browser executable fails silently; the document opens
        ' in a maximized, focused window.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus)
    End Sub
End Class
