' Code-behind for a form that shows an abridged cost statement in a grid. Column 0 holds one
' element per row, and each further column holds one member's values. Load turns the element names
' in column 0 into labels, keeping the raw name in each cell's Tag. It marks the searched,
' monetary and mandatory rows and checks whether the form is open elsewhere. It then loads saved
' rows for strFY and, when none appear, copies selected fields from the quantitative-information
' table. Grid events fill the rule, definition and note boxes, menu items add, remove or clear
' member columns and set blnDataChange, and validation fills the shared frmValidation form.
Imports System.Data.SqlClient
Partial Public Class frmCostAbridgedCostStatement
    Inherits System.Windows.Forms.Form


    Private Sub frmCostAbridgedCostStatement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Any error jumps to L1, which logs it and resumes at Exit_block, so every step after the
        ' failing one is skipped.
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblSubsidies.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        ' The gray area of the sheet takes the same colour so empty grid space blends with the
        ' form.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprTypeOfIndirectTaxesOfCompany_Sheet1.GrayAreaBackColor = Me.BackColor

        Dim introw As Integer
        Dim intcol As Integer
        Dim strtextvalue As String
        Dim strvalue As String
        Dim intSearchedRowIndex As Integer
        intSearchedRowIndex = -1
        strtextvalue = ""
        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)
        For introw = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount - 1
            strtextvalue = ""
            strvalue = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(introw, 0).Text

            ' Counts the leading spaces that indent the element name. For example, "   Cost" gives
            ' strtextvalue of three spaces, which GetLabel receives so the label keeps the indent.
            ' A value of only spaces yields one space per character.
            For intcol = 0 To strvalue.Length - 1

                If strvalue.Substring(intcol, 1) <> " " Then
                    Exit For
                End If
                strtextvalue = strtextvalue & " "
            Next
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(introw, 0).Tag = strvalue
            'Code added for magnifying search element row
            If (strSearchedElement = strvalue.Trim) Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(introw, 0).BackColor = Color.Yellow
                ' Matching is exact on the trimmed name, and if several rows match, the last one
                ' is kept.
                intSearchedRowIndex = introw
            End If
            'Code added for data type Monetery
            If dtTaxonomyCost.Select("ElementName='" & strvalue.Trim & "'").Length > 0 Then
                ' Only the first matching taxonomy row is checked, and its DataType is compared
                ' case-insensitively, since both sides are lowercased; monetary rows get maroon
                ' text.
                If dtTaxonomyCost.Select("ElementName='" & strvalue.Trim & "'")(0)("DataType").ToString().ToLower() = "xbrli:monetaryItemType".ToLower Then
                    sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(introw, 0).ForeColor = Color.Maroon
                End If
            End If
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(introw, 0).Text = GetLabel(strvalue.Trim, strtextvalue, True)
            ' The mandatory suffix goes after the label, so it ends the displayed text, e.g. "
            ' Sales -  (Mandatory)".
            If dtMandatoryCost.Select("ElementName ='" & strvalue.Trim & "'").Length > 0 Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(introw, 0).Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(introw, 0).Text & " -  (Mandatory)"
            End If
        Next
        ' Any other report nature leaves the caption unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblSubsidies.Text = lblSubsidies.Text & " ( Consolidated )"
        End If

        If intSearchedRowIndex <> -1 Then
            ' Column 1 is the first value column, so the cursor lands beside the highlighted
            ' label.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.SetActiveCell(intSearchedRowIndex, 1)
        End If


        '====================Check for Existing form opened by another user =============================================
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
        ' Sizes follow the main form: a main form 900 high gives a group 720 high and a grid 640
        ' high.
        grpTypeOfIndirectTaxes.Height = frmMainForm.Height - 180

        sprTypeOfIndirectTaxesOfCompany.Height = grpTypeOfIndirectTaxes.Height - 80

        cboFY.SelectedIndex = 0
        grpTypeOfIndirectTaxes.Visible = True
        Me.grpTypeOfIndirectTaxes.BringToFront()
        grpTypeOfIndirectTaxes.Text = "Product Or Activity Group For FY : " & DiscloserFY

        Call ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        LoadVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, "Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015", 1)
        ' An empty cell at row 1, column 1 is taken to mean no saved data for this year, and only
        ' then is the quantitative-information table copied.
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(1, 1).Text = "" Then
            LoadDataFromOtherForm(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, "Cost - QuantitativeInformationofProductOrActivityGroupDetails2015", 1)
        End If
        ' LoadDataFromOtherForm sets blnLoadFromSave; when it isn't called, the earlier value of
        ' the flag decides whether the label shows.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

Exit_block:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatement_Load")
        Resume Exit_block
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote is stored as the active cell's Note; blnDataChange records an unsaved
        ' change.
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing writes an empty Note and still counts as a change.
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim answer As MsgBoxResult
        ' Any answer except Cancel goes ahead, but only a cell with a PeachPuff background takes
        ' txtNotetext; others stay as they are.
        answer = MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel)
        If Not (answer = MsgBoxResult.Cancel) Then
            If (sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Item(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff) Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Item(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            End If
        End If
    End Sub


    ''' <summary>
    ''' Raised when the cursor moves past an edge of the grid; only AdvanceNext appends a member
    ''' column.
    ''' </summary>
    Private Sub sprTypeOfIndirectTaxesOfCompany_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.Advance
        Dim introw As Int16
        If e.AdvanceNext = True Then
            sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount = sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount + 1
            ' The new last column copies label, width and font from the column before it.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Label = sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 2).Label
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Width = sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 2).Width
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Font = sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns(sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 2).Font
            ' Column 1 is copied into the new column for every row, with cell settings included
            ' because the last argument is False; the loop after it then blanks the copied text.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.CopyRange(0, 1, 0, sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1, sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount, 1, False)
            For introw = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount - 1
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Item(introw, sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1).Text = ""
            Next
        End If
        ' Recounted on every advance, whichever direction.
        intSpreadColumnCount = CheckTotalNoOfColumnWithData(sprTypeOfIndirectTaxesOfCompany_Sheet1)
    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        ' Unlike Load, switching the year reloads only the saved subtable, with no fallback copy.
        Call ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        LoadVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, cboFY.Text, "Cost - AbridgedCostStatementOfProductOrActivityGroupDetails2015", 1)
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.CellDoubleClick
        ' Column 0 holds labels, so only value cells are passed to LoadExcelData.
        If e.Column <> 0 Then
            LoadExcelData(sprTypeOfIndirectTaxesOfCompany_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.EditChange
        txtNotetext.Text = ""
        ' The row's CellType decides this, not the cell's; in rows of any other type txtNotetext
        ' stays empty.
        If TypeOf sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.EnterCell
        ' A row of -1 means no cell is being entered.
        If e.Row = -1 Then Exit Sub
        Dim strElementname As String = ""

        ' Tag holds the indented raw name set in Load, and Trim removes the indent before the
        ' lookups.
        strElementname = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, 0).Tag.Trim

        If strElementname <> "" Then
            txtRule.Text = LoadRule(strElementname, True, "[100340] Abridged cost statement of manufactured product")
            txtDefination.Text = LoadLabelDefination(strElementname, True)
        End If

        txtNotetext.Text = ""
        If TypeOf sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_ComboCloseUp(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.ComboCloseUp
        On Error GoTo L1
        blnDataChange = True
Exit_block:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostAbridgedCostStatement_sprTypeOfIndirectTaxesOfCompany_ComboCloseUp")
        Resume Exit_block
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Columns 0 and 1 can't be removed, which keeps the label column and one value column, and
        ' removal happens only while the grid has focus.
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex >= 2 Then
            If Me.ActiveControl.Equals(sprTypeOfIndirectTaxesOfCompany) = True Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumn.Remove()
                blnDataChange = True
            End If
        End If
    End Sub

    Private Sub ClearToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearToolStripMenuItem.Click
        ' Column 1 may be cleared but not removed; column 0 is never cleared from here.
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex >= 1 Then
            Call ClearSpreadColumn(sprTypeOfIndirectTaxesOfCompany_Sheet1, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex)
            blnDataChange = True
        End If
    End Sub
    ''' <summary>
    ''' Blanks Text in column k for rows 0 to NonEmptyRowCount - 1 only; k defaults to 0.
    ''' </summary>
    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional k As Integer = 0)

        Dim j As Integer
        For j = 0 To Spread.NonEmptyRowCount - 1
            Spread.Cells.Item(j, k).Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Reads the rows of TableNameToSave for the company, year and report type in ID order. Each
    ''' row goes into its own column, from intCol on, adding columns as needed, and seven named
    ''' fields are copied into the matching rows.
    ''' </summary>
    Private Sub LoadDataFromOtherForm(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal intCol As Integer)
        On Error GoTo L1

        Dim dsSource As DataSet = New DataSet
        Dim dtSource As DataTable = New DataTable
        Dim drSource As DataRow

        ' Reset first so the flag ends True only after every row is copied; an error sends control
        ' to L1 and leaves it False.
        blnLoadFromSave = False

        ' The shared connection is rebuilt from strRegConnectionString when it is closed or
        ' broken.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Select * From [" & TableNameToSave & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"

        Dim daSource As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' If(x, "") sends an empty string instead of Nothing. YearDetail is matched against the FY
        ' argument, while the FY column is always matched against strFY.
        daSource.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        daSource.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daSource.Fill(dsSource, TableNameToSave)
        dtSource = dsSource.Tables(TableNameToSave)
        Dim introwCopy As Integer = 0
        Dim ElementNameCopy As String
        Dim introwvalidation2 As Int16
        Dim introw2 As Integer
        If dtSource.Rows.Count > 0 Then
            ' Each database row fills one grid column, starting at column intCol. For example, 3
            ' rows with intCol = 1 fill columns 1, 2 and 3. intCol is ByVal, so the caller's value
            ' is unchanged.
            While introwCopy <= dtSource.Rows.Count - 1
                drSource = dtSource.Rows(introwCopy)
                ' Extends the grid the same way the Advance handler does, without copying the
                ' font.
                If intCol > Spread.ColumnCount - 1 Then
                    Spread.ColumnCount = Spread.ColumnCount + 1
                    Spread.CopyRange(0, 1, 0, Spread.ColumnCount - 1, Spread.RowCount, 1, False)
                    Spread.Columns(Spread.ColumnCount - 1).Width = Spread.Columns(Spread.ColumnCount - 2).Width
                    Spread.Columns(Spread.ColumnCount - 1).Label = Spread.Columns(Spread.ColumnCount - 2).Label
                    For introwvalidation2 = 0 To Spread.RowCount - 1
                        Spread.Cells.Item(introwvalidation2, Spread.ColumnCount - 1).Text = ""
                    Next
                End If

                ' Row 0 is skipped; the copy starts at row 1.
                For introw2 = 1 To Spread.RowCount - 1
                    If Spread.Cells(introw2, intCol).BackColor <> Color.FromArgb(224, 224, 224) AndAlso _
                              Spread.Cells(introw2, intCol).BackColor <> Color.FromArgb(192, 192, 255) Then
                        ' The element name comes from the row header's Tag, not from the column 0
                        ' Tag set by Load.
                        ElementNameCopy = Spread.RowHeader.Rows(introw2).Tag.Trim
                        ' Rich-text cells take Value and other cells take Text, for the same seven
                        ' element names, and DBNull becomes "". The source table must have a
                        ' column with that name, or the error handler ends the copy.
                        If TypeOf Spread.Cells(introw2, intCol).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                            If ElementNameCopy = "NameOfManufacturedProduct" Or ElementNameCopy = "CETACodeOfManufacturedProduct" Or ElementNameCopy = "SubheadingOfCETACode" Or ElementNameCopy = "UnitOfMeasurementForManufacturedProduct" Or ElementNameCopy = "ActualProductionQuantity" Or ElementNameCopy = "ChangeInStockOfFinishedGoods" Or ElementNameCopy = "FinishedGoodsPurchased" Then
                                Spread.Cells(introw2, intCol).Value = IIf(IsDBNull(drSource(ElementNameCopy)), "", drSource(ElementNameCopy))
                            End If
                        Else
                            If ElementNameCopy = "NameOfManufacturedProduct" Or ElementNameCopy = "CETACodeOfManufacturedProduct" Or ElementNameCopy = "SubheadingOfCETACode" Or ElementNameCopy = "UnitOfMeasurementForManufacturedProduct" Or ElementNameCopy = "ActualProductionQuantity" Or ElementNameCopy = "ChangeInStockOfFinishedGoods" Or ElementNameCopy = "FinishedGoodsPurchased" Then
                                Spread.Cells(introw2, intCol).Text = IIf(IsDBNull(drSource(ElementNameCopy)), "", drSource(ElementNameCopy))
                            End If
                        End If
                    End If
                Next
                introwCopy = introwCopy + 1
                ' The next source row fills the next column.
                intCol = intCol + 1
            End While
            blnLoadFromSave = True
        End If

Exit_block:
        Exit Sub
L1:
        ' Shows intCol and introw2 as they were when the error occurred, then logs the error.
        MessageBox.Show("Row- " & intCol & " Col - " & introw2)

        LogError(Err.Description, "LoadDataFromOtherForm")
        Resume Exit_block
    End Sub

    Private Sub btnViewChange_Click(sender As Object, e As EventArgs) Handles btnViewChange.Click
        ' The button caption is the only record of the current size; each click swaps between the
        ' two fixed layouts.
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
        Dim introw, intcolumn As Integer
        Dim introwvalidation As Integer = 0
        ' Blank and "0.000" cells are counted for each value column. After each column the
        ' count is compared with the row count, and a column holding data ends the scan.
        For intcolumn = 1 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyColumnCount - 1
            ' Reset for each column so the count after the loop belongs to the last column
            ' scanned.
            introwvalidation = 0
            For introw = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount - 1
                If sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Item(introw, intcolumn).Text = "" Or sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells.Item(introw, intcolumn).Text = "0.000" Then
                    introwvalidation = introwvalidation + 1
                End If
            Next
            ' The scan stops at the first column with data. With 10 non-empty rows, an all-blank
            ' column 1 counts 10 and continues, and a column 2 with one value counts 9 and stops,
            ' so 9 ≠ 10 lets validation proceed.
            If introwvalidation <> sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount Then
                Exit For
            End If
        Next
        If introwvalidation = sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If

        If blnValidateData = True Then
            ' When blnValidateData is True, column 4 of the active validation row holds a row
            ' index, and column 0 of that row in ActiveSheet is recoloured.
            ActiveSheet.Cells.Item(CInt(frmValidation.sprvalidation_Sheet1.Cells.Item(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ' Messages are written from the top of the validation grid.
        ValidationRow = 0
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
        frmValidation.Label2.Visible = False

        frmValidation.Label1.Visible = False


        ' One non-empty column means only the label column holds data, so a single table-level
        ' message is written.
        If sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyColumnCount = 1 Then
            ' The validation grid grows by one row when ValidationRow is past its end.
            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                frmValidation.sprvalidation_Sheet1.RowCount += 1
            End If
            frmValidation.sprvalidation_Sheet1.Cells.Item(ValidationRow, 0).Text = GetLabel("ProductOrActivityGroupTable", "", True)
            frmValidation.sprvalidation_Sheet1.Cells.Item(ValidationRow, 1).Text = "This Table is mandatory in case Yes is selected in 'WhetherProductOrActivityGroupCoveredUnderCostAudit' in any member in '[100320] Product or activity group'."
            ' The row height is fitted to the wrapped message text.
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
            ValidationRow += 1
            frmValidation.Show()
            frmValidation.BringToFront()
        Else
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
            frmValidation.Label2.Visible = False
            frmValidation.Label1.Visible = True

            ' The grid is passed to ValidateCostAuditReport before the validation form is shown.
            ValidateCostAuditReport(sprTypeOfIndirectTaxesOfCompany_Sheet1)
            frmValidation.Show()
            frmValidation.BringToFront()
        End If
    End Sub


    Private Sub sprTypeOfIndirectTaxesOfCompany_CellClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.CellClick

    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' Errors are ignored, so a failed launch shows no message.
        On Error Resume Next
        ' Starts a browser executable at a fixed path with a fixed document address, maximized and
        ' focused, and returns without waiting for it.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus, False, -1)
    End Sub
End Class
