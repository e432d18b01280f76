' Code-behind for a notes form on non-current investments. It loads, edits, saves, prints and
' deletes one main vertical sheet and two detail sheets (one for investment details, one for
' investments in partnership firms), each kept in its own database table. Every query is scoped by
' company, financial year and report type. Clicking a button on row 4 of the main sheet sets the
' shared DiscloserFY, then opens and reloads the details panel, and later detail saves depend on
' that value. The load handler tags each row with its raw element name before the stored values
' are loaded; the cell-enter handler reads those tags to show rules and definitions. Shared flags
' blnDataChange, blnSaved and blnLoadFromSave pass status between these handlers and the save and
' load routines.
Imports FarPoint.Win.Spread.CellType
Partial Public Class frmNotesNonCurrentInvestment
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo Err_Handler
        ' The result is read afterwards from the shared blnSaved flag, not from a return value. An
        ' error raised inside the call jumps to Err_Handler, so neither message box is shown.
        DRALETIX.SaveVerticleSpreadDetails(sprNonCurrentInvestment_Sheet1, "NotesNonCurrentInvestmentFY12")
        ' Cleared only when blnSaved reports success, so a failed save is offered again on close.
        If blnSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
Exit_Function:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesNonCurrentInvestment_btnSave_Click")
        Resume Exit_Function
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo Err_Handler

        ' Any answer other than Yes leaves the database and all three sheets untouched.
        If MsgBox("Do you want to delete All Data saved in the " + lblHeading.Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        ' If the shared connection is closed or broken, it is replaced with a new one opened from
        ' strRegConnectionString; other states reuse the existing connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The three deletes run one after another with no transaction. If the second or third
        ' fails, the rows already removed stay deleted, the sheets are not cleared, and the
        ' success message is skipped.
        StrSql = "Delete From  NotesNonCurrentInvestmentFY12 Where CompanyID =" + intCompanyID.ToString + " And FY =@FY And ReportType = " + intNatureOfReport.ToString
        Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        ' A Nothing strFY is sent as an empty string, so the delete matches rows whose FY is empty
        ' rather than failing on a null parameter.
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()
        StrSql = "Delete From NotesDetailsNonCurrentInvestmentFY12 Where CompanyID =" + intCompanyID.ToString + " And FY =@FY And ReportType = " + intNatureOfReport.ToString
        cmdDelete = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()

        StrSql = "Delete From NotesDetailsNonCurrentInvestmentInPartnershipFY12 Where CompanyID =" + intCompanyID.ToString + " And FY =@FY And ReportType = " + intNatureOfReport.ToString
        cmdDelete = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.ExecuteNonQuery()


        ' The sheets are cleared only after all three deletes succeed, so the screen still shows
        ' the data whenever a delete throws.
        DRALETIX.ClearSpread(sprNonCurrentInvestment_Sheet1, 0)
        ClearSpread1(sprDetailsOfNonCurrentInvestment_Sheet1, 0)
        ClearSpread1(SprDetailsNonCurrentInvestmentinPartnership_Sheet1, 0)

        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)

        ' Once the saved data is gone, the indicator that values came from a saved copy is hidden.
        lblFillFrom.Visible = False
Exit_Function:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmFixedAsset - btnDelete_Click")
        Resume Exit_Function
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' Prints the main sheet, titled with the form caption followed by the current financial
        ' year.
        DRALETIX.PrintSpreadSheet(sprNonCurrentInvestment, Me.Text + "For F.Y." + strFY, "GalreRen XBRL")
    End Sub


#Region "Details of non-current investments"

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        ' DiscloserFY was set by the row 4 button click that opened this panel, so the details are
        ' saved under the year of the column clicked.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprDetailsOfNonCurrentInvestment_Sheet1, DiscloserFY, "NotesDetailsNonCurrentInvestmentFY12", -1)
        If blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    Private Sub btnPreviewNonCurrentInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewNonCurrentInvestment.Click
        DRALETIX.PrintSpreadSheet(sprDetailsOfNonCurrentInvestment, "Details of non-current investments For F.Y." + strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Hides the panel without saving; edits stay in the sheet until the next open clears and
        ' reloads it.
        GRPDetailsOfNonCurrentInvestment.Visible = False
    End Sub

#End Region

#Region "Details of non-current investment made in partnership firms"

    Private Sub btnCloseNoncurrentFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseNoncurrentFirm.Click
        GRPDetailsNonCurrentInvestmentinPartnership.Visible = False
    End Sub

    Private Sub btnPreviewNoncurrentFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewNoncurrentFirm.Click
        DRALETIX.PrintSpreadSheet(SprDetailsNonCurrentInvestmentinPartnership, _
                       "Details of non-current investment made in partnership firms For F.Y." + strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSaveNonCurrentFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNonCurrentFirm.Click
        ' Rows are saved under DiscloserFY as YearDetail and under lblRowId.Text as RelatedID, so
        ' both must hold the intended values before this runs.
        SaveDetailsNonCurrentInvestmentinPartnership(SprDetailsNonCurrentInvestmentinPartnership_Sheet1, DiscloserFY, "NotesDetailsNonCurrentInvestmentInPartnershipFY12")
        If blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Replaces the stored partnership rows for one company, FY, report type, YearDetail and
    ''' RelatedID with the non-empty rows of Spread. Each column's header Tag names the database
    ''' column it is written to.
    ''' </summary>
    Sub SaveDetailsNonCurrentInvestmentinPartnership(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String)
        On Error GoTo Err_Handler
        Dim i As Integer, j As Integer
        Dim daSave As SqlClient.SqlDataAdapter
        Dim dsSave As New DataSet, dtSave As New DataTable, drSave As DataRow
        Dim cmdBuilder As SqlClient.SqlCommandBuilder
        Dim tranSave As SqlClient.SqlTransaction = Nothing

        ' Reset first so that an early exit through the error handler reports failure to the
        ' caller.
        blnSaved = False

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        tranSave = cnDraleTix.BeginTransaction()
        ' Saving replaces the rows for this company, FY, report type, YearDetail and RelatedID
        ' rather than adding to them. The delete and the later Update run in one transaction, so an
        ' error between them leaves the saved set as it was.
        StrSql = "Delete From " + TableNameToSave + " Where CompanyID =" + intCompanyID.ToString + " And YearDetail =@YearDetail And FY =@FY And ReportType = " + intNatureOfReport.ToString + " And RelatedID =@RelatedID"
        Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix, tranSave)
        cmdDelete.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdDelete.Parameters.AddWithValue("@RelatedID", lblRowId.Text)
        cmdDelete.ExecuteNonQuery()

        ' After the delete, this select is expected to return no rows; it mainly gives dtSave the
        ' table's columns and lets the command builder produce an insert command. It must run
        ' inside the transaction to see the delete.
        StrSql = "Select * From " + TableNameToSave + " Where CompanyID =" + intCompanyID.ToString + " And YearDetail =@YearDetail And FY =@FY And ReportType = " + intNatureOfReport.ToString + " And RelatedID =@RelatedID"
        daSave = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daSave.SelectCommand.Transaction = tranSave
        daSave.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        daSave.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daSave.SelectCommand.Parameters.AddWithValue("@RelatedID", lblRowId.Text)
        daSave.Fill(dsSave, TableNameToSave)
        dtSave = dsSave.Tables(TableNameToSave)

        ' With, for example, NonEmptyRowCount 3, three new rows are added. Because dtSave started
        ' empty, Update issues exactly three inserts.
        For i = 0 To Spread.NonEmptyRowCount - 1
            drSave = dtSave.NewRow
            drSave("CompanyID") = intCompanyID
            drSave("FY") = strFY
            drSave("YearDetail") = FY
            drSave("ReportType") = intNatureOfReport
            drSave("RelatedID") = lblRowId.Text
            For j = 0 To Spread.ColumnCount - 1
                ' Cells shaded with either of the two fixed grey or lilac colours are not copied
                ' as values. Cells of the second colour instead write MemberName from the trimmed
                ' Tag of column 0 in that row.
                If Spread.Cells(i, j).BackColor <> Color.FromArgb(224, 224, 224) Then
                    If Spread.Cells(i, j).BackColor <> Color.FromArgb(192, 192, 255) Then
                        ' Rich text columns keep their Value, which carries formatting; every
                        ' other column stores its displayed Text.
                        If TypeOf Spread.Columns.Get(j).CellType Is RichTextCellType Then
                            drSave(Spread.ColumnHeader.Columns(j).Tag) = Spread.Cells(i, j).Value
                        Else
                            drSave(Spread.ColumnHeader.Columns(j).Tag) = Spread.Cells(i, j).Text
                        End If
                    Else
                        drSave("MemberName") = Trim(Spread.Cells(i, 0).Tag)
                    End If
                End If
            Next
            dtSave.Rows.Add(drSave)
        Next
        cmdBuilder = New SqlClient.SqlCommandBuilder
        cmdBuilder = New SqlClient.SqlCommandBuilder(daSave)
        daSave.InsertCommand = cmdBuilder.GetInsertCommand()
        ' Commands from the builder are not enlisted automatically, so the insert is attached to
        ' the open transaction before Update runs.
        daSave.InsertCommand.Transaction = tranSave
        daSave.Update(dtSave)
        ' blnSaved becomes True only after the commit succeeds.
        tranSave.Commit()
        blnSaved = True
Exit_Function:
        Exit Sub
Err_Handler:
        ' A transaction that has been committed or rolled back has no Connection, so rollback is
        ' tried only while the transaction is still active.
        If tranSave IsNot Nothing AndAlso tranSave.Connection IsNot Nothing Then tranSave.Rollback()
        LogError(Err.Description, "SaveDetailsNonCurrentInvestmentinPartnership")
        Resume Exit_Function
    End Sub

    ''' <summary>
    ''' Fills Spread from the rows saved for this company, FY, report type, YearDetail and
    ''' RelatedID, ordered by ID. Columns are matched through the header Tag, and cells shaded with
    ''' either fixed colour are skipped.
    ''' </summary>
    Sub LoadDetailsNonCurrentInvestmentinPartnership(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String)
        On Error GoTo Err_Handler
        Dim daLoad As SqlClient.SqlDataAdapter
        Dim dsLoad As New DataSet, dtLoad As New DataTable
        Dim i As Integer = 0, j As Integer, strTag As String, drLoad As DataRow

        ' If no rows are found, the early exit leaves this flag False; it becomes True only after
        ' every row has been written.
        blnLoadFromSave = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        StrSql = "Select * From " + TableNameToSave + " Where CompanyID =" + intCompanyID.ToString + " And YearDetail =@YearDetail And FY =@FY And ReportType = " + intNatureOfReport.ToString + " And RelatedID =@RelatedID Order by ID"
        daLoad = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daLoad.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        daLoad.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daLoad.SelectCommand.Parameters.AddWithValue("@RelatedID", lblRowId.Text)
        daLoad.Fill(dsLoad, TableNameToSave)
        dtLoad = dsLoad.Tables(TableNameToSave)
        If dtLoad.Rows.Count <= 0 Then Exit Sub
        For i = 0 To dtLoad.Rows.Count - 1
            drLoad = dtLoad.Rows(i)
            ' The sheet grows by one row when a database row has no matching sheet row. For
            ' example, three stored rows in a two-row sheet raise RowCount to 3 on the third pass.
            If i > Spread.RowCount - 1 Then Spread.RowCount = Spread.RowCount + 1
            For j = 0 To Spread.ColumnCount - 1
                If Spread.Cells(i, j).BackColor <> Color.FromArgb(224, 224, 224) Then
                    If Spread.Cells(i, j).BackColor <> Color.FromArgb(192, 192, 255) Then
                        strTag = Spread.ColumnHeader.Columns(j).Tag.Trim
                        ' Database nulls are shown as empty strings. Rich text cells get both
                        ' Value and Text set; other cells get only Text.
                        If TypeOf Spread.Columns.Get(j).CellType Is RichTextCellType Then Spread.Cells(i, j).Value = IIf(IsDBNull(drLoad(strTag)), "", drLoad(strTag))
                        Spread.Cells(i, j).Text = IIf(IsDBNull(drLoad(strTag)), "", drLoad(strTag))
                    End If
                End If
            Next
        Next
        blnLoadFromSave = True
Exit_Function:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "LoadDetailsNonCurrentInvestmentinPartnership")
        Resume Exit_Function
    End Sub

#End Region


    Private Sub sprNonCurrentInvestment_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNonCurrentInvestment.ButtonClicked
        ' Only row 4 reacts. Column 1 chooses the current year and column 2 the previous year; any
        ' other column on that row keeps the DiscloserFY from before.
        Select Case e.Row
            Case 4
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                ' When the panel is already open, a click still changes DiscloserFY, but the
                ' title, lblFY and sheet keep the previously loaded year until the panel is closed
                ' and opened again.
                If Not GRPDetailsOfNonCurrentInvestment.Visible Then
                    GRPDetailsOfNonCurrentInvestment.Visible = True
                    GRPDetailsOfNonCurrentInvestment.Location = New Point(3, 25)
                    GRPDetailsOfNonCurrentInvestment.Size = New Point(1500, 487)
                    sprDetailsOfNonCurrentInvestment.Width = GRPDetailsOfNonCurrentInvestment.Width - 10
                    GRPDetailsOfNonCurrentInvestment.BringToFront()
                    GRPDetailsOfNonCurrentInvestment.Text = "Details of non-current investments For FY : " + DiscloserFY
                    lblFY.Text = DiscloserFY

                    ' The sheet is cleared before loading so rows from an earlier year do not
                    ' remain beneath a shorter stored set.
                    ClearSpread1(sprDetailsOfNonCurrentInvestment_Sheet1, 0)
                    DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprDetailsOfNonCurrentInvestment_Sheet1, DiscloserFY, "NotesDetailsNonCurrentInvestmentFY12", -1)

                End If
        End Select
    End Sub
    ''' <summary>
    ''' Blanks the Text of every column in rows from k up to the last non-empty row. With k 0 and
    ''' NonEmptyRowCount 5, rows 0 to 4 are cleared, and the row count itself is not reduced.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim r As Integer, c As Integer
        For r = k To Spread.NonEmptyRowCount - 1
            For c = 0 To Spread.ColumnCount - 1
                Spread.Cells(r, c).Text = ""
            Next
        Next
    End Sub
    Private Sub sprNonCurrentInvestment_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNonCurrentInvestment.CellDoubleClick
        ' Column 0 holds element labels, so a double-click there does nothing. Any other column
        ' passes the clicked cell position on for Excel data loading.
        If e.Column <> 0 Then
            XBRLCostAudit.LoadExcelData(sprNonCurrentInvestment_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprReservesAndSurplus_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNonCurrentInvestment.EditChange
        ' Any edit marks the form dirty, so closing the form offers to save.
        blnDataChange = True
        txtNotetext.Text = ""

        ' While editing, the note box mirrors the text of PeachPuff-coloured cells in columns 1
        ' and 2; for other cells it stays empty.
        Select Case e.Column
            Case 1
                If sprNonCurrentInvestment_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNonCurrentInvestment_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprNonCurrentInvestment_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNonCurrentInvestment_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select

    End Sub

    Private Sub sprReservesAndSurplus_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNonCurrentInvestment.EnterCell
        ' Row -1 is the column header, which has no element and no note text.
        If e.Row = -1 Then Exit Sub
        Dim ElementName As String = ""

        ' Tag is set only for rows that were non-empty at load. A row below them has no Tag and
        ' gives an empty name.
        ElementName = Trim(sprNonCurrentInvestment_Sheet1.Cells(e.Row, 0).Tag)

        If ElementName <> "" Then

            ' The rule and definition boxes are refreshed only for rows with an element name; on
            ' untagged rows they keep the values from the last tagged row.
            txtRule.Text = LoadRule(ElementName, False, "NoncurrentInvestments")
            txtDefination.Text = DRALETIX.LoadLabelDefination(ElementName, False)

        End If
        txtNotetext.Text = ""
        ' The column and row come from the sheet's active cell rather than from the event
        ' arguments.
        Select Case sprNonCurrentInvestment_Sheet1.ActiveColumnIndex
            Case 1
                If sprNonCurrentInvestment_Sheet1.Cells(sprNonCurrentInvestment_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNonCurrentInvestment_Sheet1.Cells(sprNonCurrentInvestment_Sheet1.ActiveRowIndex, 1).Text
                End If
            Case 2
                If sprNonCurrentInvestment_Sheet1.Cells(sprNonCurrentInvestment_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNonCurrentInvestment_Sheet1.Cells(sprNonCurrentInvestment_Sheet1.ActiveRowIndex, 2).Text
                End If
        End Select
    End Sub

    Private Sub frmNotesNonCurrentInvestment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when there are unsaved edits and saving is allowed. btnSave is
        ' disabled when the form is already open elsewhere.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " + Me.Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' The close is never cancelled, so a save that fails only shows its message before
                ' the form closes.
                btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, including when the prompt was declined or skipped.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmNotesNonCurrentInvestment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width

        ' Each colour component is converted to Byte first, so a value outside 0 to 255 raises an
        ' overflow that jumps to ErrHandler and skips the rest of the load.
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(intRed, Byte), Integer), CType(CType(intGreen, Byte), Integer), CType(CType(intBlue, Byte), Integer))

        sprNonCurrentInvestment_Sheet1.GrayAreaBackColor = Color.FromArgb(CType(CType(intRed, Byte), Integer), CType(CType(intGreen, Byte), Integer), CType(CType(intBlue, Byte), Integer))
        sprDetailsOfNonCurrentInvestment_Sheet1.GrayAreaBackColor = Color.FromArgb(CType(CType(intRed, Byte), Integer), CType(CType(intGreen, Byte), Integer), CType(CType(intBlue, Byte), Integer))
        SprDetailsNonCurrentInvestmentinPartnership_Sheet1.GrayAreaBackColor = Color.FromArgb(CType(CType(intRed, Byte), Integer), CType(CType(intGreen, Byte), Integer), CType(CType(intBlue, Byte), Integer))
        ' Called before the row labels are set up and the stored values are loaded.
        LockFormulaFields(sprNonCurrentInvestment, 1, 2)

        ' k remembers the row of the searched element, or -1 when none matches; if several rows
        ' match, the last one wins.
        Dim i As Integer, j As Integer, strString As String, strBlank As String = "", k As Integer = -1
        For i = 0 To sprNonCurrentInvestment_Sheet1.NonEmptyRowCount - 1
            strBlank = ""
            strString = sprNonCurrentInvestment_Sheet1.Cells(i, 0).Text
            ' Counts the leading spaces of the element name, for example "   Shares" gives three
            ' spaces, so the label returned by GetLabel keeps the same indentation.
            For j = 0 To strString.Length - 1
                If strString.Substring(j, 1) = " " Then
                    strBlank = strBlank + " "
                Else
                    Exit For
                End If
            Next
            ' The raw element name, including its leading spaces, is stored in Tag before Text is
            ' replaced by the label. Later handlers trim this Tag to get the element name back.
            sprNonCurrentInvestment_Sheet1.Cells(i, 0).Tag = strString
            If strSearchedElement = strString.Trim Then
                sprNonCurrentInvestment_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                k = i
            End If
            sprNonCurrentInvestment_Sheet1.Cells(i, 0).Text = GetLabel(strString.Trim, strBlank, False)

            ' Rows whose trimmed element name appears in dtMandatory get a " -  (Mandatory)"
            ' suffix and blue text.
            If dtMandatory.Select("ElementName ='" + strString.Trim + "'").Length > 0 Then
                sprNonCurrentInvestment_Sheet1.Cells(i, 0).Text = sprNonCurrentInvestment_Sheet1.Cells(i, 0).Text + " -  (Mandatory)"
                sprNonCurrentInvestment_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text + " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text + " ( Consolidated )"
        End If
        ' Stored values are loaded only after the Tags are set, so any element lookups during
        ' loading see the raw names.
        Call LoadNotesNonCurrentInvestment()

        ' The cursor is placed on the value column of the highlighted search row.
        If k <> -1 Then sprNonCurrentInvestment_Sheet1.SetActiveCell(k, 1)

        ' If another session already holds this form, saving and deleting are disabled and the
        ' other computer's name is shown. Otherwise this instance registers itself as the holder.
        If GetFormStatus(Me.Name) = True Then

            btnSave.Enabled = False
            btnDelete.Enabled = False

            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " + UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False

        End If
Exit_Function:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmNotesNonCurrentInvestment _ frmNotesNonCurrentInvestment_Load")
        Resume Exit_Function
    End Sub

    Private Sub LoadNotesNonCurrentInvestment()
        On Error GoTo Err_Handler
        ' Clears data only, from column 1 across the used rows, so the labels and Tags in column 0
        ' stay for the next load.
        sprNonCurrentInvestment_Sheet1.ClearRange(0, 1, sprNonCurrentInvestment_Sheet1.NonEmptyRowCount, sprNonCurrentInvestment_Sheet1.ColumnCount - 1, True)

        DRALETIX.LoadVerticleSpreadDetails(sprNonCurrentInvestment_Sheet1, "NotesNonCurrentInvestmentFY12")
        ' The indicator follows the shared blnLoadFromSave flag as it stands after the load.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
Exit_Function:
        Exit Sub
Err_Handler:
        LogError(Err.Description, "frmNotesNonCurrentInvestment_LoadNotesNonCurrentInvestment")
        Resume Exit_Function
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Stores the footnote text as the note of the active cell and marks the form dirty.
        sprNonCurrentInvestment_Sheet1.Cells(sprNonCurrentInvestment_Sheet1.ActiveRowIndex, sprNonCurrentInvestment_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Cancelling removes any existing note on the active cell rather than leaving it
        ' unchanged, so it also counts as a change.
        sprNonCurrentInvestment_Sheet1.Cells(sprNonCurrentInvestment_Sheet1.ActiveRowIndex, sprNonCurrentInvestment_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Closes the footnote box without touching the cell note or the dirty flag.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        grpFootNote.Visible = False
    End Sub

    Private Sub sprReservesAndSurplus_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNonCurrentInvestment.KeyDown
        Dim intActiveRow As Integer, intActiveCol As Integer

        intActiveRow = sprNonCurrentInvestment_Sheet1.ActiveRowIndex
        intActiveCol = sprNonCurrentInvestment_Sheet1.ActiveColumnIndex
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            ' Delete or Escape clears the active cell only when it is selected and not locked,
            ' which protects formula cells locked at load.
            If sprNonCurrentInvestment_Sheet1.IsSelected(intActiveRow, intActiveCol) And Not (sprNonCurrentInvestment_Sheet1.Cells(intActiveRow, intActiveCol).Locked) Then
                sprNonCurrentInvestment_Sheet1.Cells(intActiveRow, intActiveCol).ResetText()
            End If
        End If
    End Sub
    Private Sub sprDetailsOfNonCurrentInvestment_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetailsOfNonCurrentInvestment.Advance
        ' Moving past the last cell appends a blank row, so the details sheet grows as the user
        ' keeps advancing.
        If e.AdvanceNext Then
            sprDetailsOfNonCurrentInvestment_Sheet1.RowCount = sprDetailsOfNonCurrentInvestment_Sheet1.RowCount + 1
        End If
    End Sub

End Class
