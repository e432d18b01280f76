' A single form that shows one of five data-entry grids, chosen when it loads by the shared value
' intGroupBoxVisibleNo: breakup of provisions (1), classification of inventories (6), trade
' receivables (7), balances with banks (8) and balances with foreign banks (9). The Load handler
' moves the matching group box to the form's top-left corner, clears its grid and fills it for the
' year in frmDiscloserFY. Four of the grids are loaded and saved through the shared
' horizontal-spread helpers, which take the bracketed table name. The provisions grid uses this
' form's own SaveBreakupOfProvision and LoadBreakupOfProvision, which match grid rows to stored
' rows by the Tag on column 0. Each group's Close button hides the group, closes the form and
' makes the controls on frmNotesSubclassification visible again.
Partial Public Class frmNotesSubclasificationOne
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Success is read from the shared flag blnSaved after the helper returns, so the message
    ''' reflects whatever value the helper left in that flag.
    ''' </summary>
    Private Sub btnSaveClassificationInventories_Click(sender As Object, e As EventArgs) Handles btnSaveClassificationInventories.Click
        SaveHoriZontalSpreadDetailsWithHeader(SprClassificationInventories_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsInventoriesFY12]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub
    Private Sub btnPreviewPrintClassificationInventories_Click(sender As Object, e As EventArgs) Handles btnPreviewPrintClassificationInventories.Click
        ' Prints the whole grid control rather than its sheet, with a title built from the form
        ' caption and the selected year.
        PrintSpreadSheet(SprClassificationInventories, Me.Text & "For F.Y." & frmDiscloserFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Closes the form and then makes the parent form's grid, its two group boxes and its text
    ''' group visible again, so that screen is usable once this one is gone.
    ''' </summary>
    Private Sub btnCloseClassificationInventories_Click(sender As Object, e As EventArgs) Handles btnCloseClassificationInventories.Click
        GrpClassificationInventories.Visible = False
        Me.Close()
        frmNotesSubclassification.sprNotesSubclassification.Visible = True
        frmNotesSubclassification.GroupBox3.Visible = True
        frmNotesSubclassification.GroupBox4.Visible = True
        frmNotesSubclassification.grpText.Visible = True
    End Sub

    Private Sub frmNotesSubclasificationOne_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Each colour part goes through CByte, so any shared value outside 0 to 255 raises an
        ' overflow here.
        Me.BackColor = Color.FromArgb(CByte(DRALETIX.intRed), CByte(DRALETIX.intGreen), CByte(DRALETIX.intBlue))
        ' This is the default position; the bank and foreign-bank branches below replace it with
        ' 100 and 200.
        Me.Left = 25
        Me.Top = 140

        ' The branches are separate If blocks on the same value, so at most one runs. Any value
        ' other than 1, 6, 7, 8 or 9 leaves every group box and the form size as set in the
        ' designer.
        If intGroupBoxVisibleNo = 1 Then
            grpDisclosureBreakupofProvisionsFirst.Visible = True
            grpDisclosureBreakupofProvisionsFirst.Text = "Disclosure of breakup of provisions For FY : " & frmDiscloserFY
            ' The form is sized to the group box plus 20 in each direction, so resizing the group
            ' in the designer also resizes this view.
            Me.Height = grpDisclosureBreakupofProvisionsFirst.Height + 20
            Me.Width = grpDisclosureBreakupofProvisionsFirst.Width + 20

            grpDisclosureBreakupofProvisionsFirst.Top = 0
            grpDisclosureBreakupofProvisionsFirst.Left = 0
            lblFY6.Text = frmDiscloserFY
            ' The same 3 is passed to LoadBreakupOfProvision, whose loop starts at row index 3,
            ' and the Submit button passes 3 to the save routine; keep all three values in step.
            ClearSpread(sprDisclosureBreakupofProvisionsFirst_Sheet1, 3)
            LoadBreakupOfProvision(3)
        End If

        If intGroupBoxVisibleNo = 6 Then
            GrpClassificationInventories.Top = 0
            GrpClassificationInventories.Left = 0
            GrpClassificationInventories.Visible = True
            GrpClassificationInventories.BringToFront()
            Me.Height = GrpClassificationInventories.Height + 20
            Me.Width = GrpClassificationInventories.Width + 20
            GrpClassificationInventories.Text = "Classification of inventories For FY : " & frmDiscloserFY
            lblFY6.Text = frmDiscloserFY
            ' The clear starts at row 1 here and for trade receivables, but at row 0 for the
            ' foreign-bank grid.
            ClearSpread(SprClassificationInventories_Sheet1, 1)
            LoadHorizontalSpreadDetailsWithHeader(SprClassificationInventories_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsInventoriesFY12]", -1)
        End If

        ' This branch moves the group to the top-left corner but does not change the form's size
        ' or the default position.
        If intGroupBoxVisibleNo = 7 Then
            GrpTradeReceivables.Top = 0
            GrpTradeReceivables.Left = 0
            GrpTradeReceivables.Visible = True
            GrpTradeReceivables.BringToFront()
            GrpTradeReceivables.Text = "Subclassification of trade receivables For FY : " & frmDiscloserFY
            lblFY7.Text = frmDiscloserFY
            ClearSpread(SprTradeReceivables_Sheet1, 1)
            LoadHorizontalSpreadDetailsWithHeader(SprTradeReceivables_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsTradeReceivablesFY12]", -1)
        End If


        If intGroupBoxVisibleNo = 8 Then
            GprBankBalance.Visible = True
            GprBankBalance.BringToFront()
            ' Overrides the 25 and 140 position set at the start of Load.
            Me.Left = 100
            Me.Top = 200
            Me.Height = GprBankBalance.Height + 20
            Me.Width = GprBankBalance.Width + 20
            GprBankBalance.Top = 0
            GprBankBalance.Left = 0
            GprBankBalance.Text = "Disclosure of details of balances with banks For FY : " & frmDiscloserFY
            lblFY8.Text = frmDiscloserFY
            ' Unlike the other branches, the bank-balance grid is loaded without a ClearSpread
            ' call first.
            LoadHorizontalSpreadDetailsWithHeader(sprBankBalance_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsBankBalanceFY12]", -1)
        End If
        If intGroupBoxVisibleNo = 9 Then
            Me.Left = 100
            Me.Top = 200
            GrpForeignBankBalance.Visible = True
            GrpForeignBankBalance.BringToFront()
            Me.Height = GrpForeignBankBalance.Height + 20
            Me.Width = GrpForeignBankBalance.Width + 20
            GrpForeignBankBalance.Top = 0
            GrpForeignBankBalance.Left = 0
            GrpForeignBankBalance.Text = "Disclosure of details of balances with foreign banks For FY : " & frmDiscloserFY
            lblFY9.Text = frmDiscloserFY
            ' Clearing starts at row 0 for this grid, unlike the inventories and trade-receivables
            ' grids.
            ClearSpread(SprForeignBanksBalance_Sheet1, 0)
            LoadHorizontalSpreadDetailsWithHeader(SprForeignBanksBalance_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsForeignBankBalanceFY12]", -1)
        End If


    End Sub

    ''' <summary>
    ''' Follows the same save-then-check pattern as the inventories button, using the
    ''' trade-receivables table name from the Load branch.
    ''' </summary>
    Private Sub btnSaveTradeReceivables_Click(sender As Object, e As EventArgs) Handles btnSaveTradeReceivables.Click
        SaveHoriZontalSpreadDetailsWithHeader(SprTradeReceivables_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsTradeReceivablesFY12]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    Private Sub btnPreviewPrintTradeReceivables_Click(sender As Object, e As EventArgs) Handles btnPreviewPrintTradeReceivables.Click
        PrintSpreadSheet(SprTradeReceivables, Me.Text & "For F.Y." & frmDiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnCloseTradeReceivables_Click(sender As Object, e As EventArgs) Handles btnCloseTradeReceivables.Click
        GrpTradeReceivables.Visible = False
        Me.Close()
        frmNotesSubclassification.sprNotesSubclassification.Visible = True
        frmNotesSubclassification.GroupBox3.Visible = True
        frmNotesSubclassification.GroupBox4.Visible = True
        frmNotesSubclassification.grpText.Visible = True
    End Sub

    Private Sub btnSaveBankBalance_Click(sender As Object, e As EventArgs) Handles btnSaveBankBalance.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprBankBalance_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsBankBalanceFY12]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    Private Sub btnPreviewPrintBankBalance_Click(sender As Object, e As EventArgs) Handles btnPreviewPrintBankBalance.Click
        PrintSpreadSheet(sprBankBalance, Me.Text & "For F.Y." & frmDiscloserFY, "GalreRen XBRL")
    End Sub


    Private Sub btnCloseBankBalance_Click(sender As Object, e As EventArgs) Handles btnCloseBankBalance.Click
        GprBankBalance.Visible = False
        Me.Close()
        frmNotesSubclassification.sprNotesSubclassification.Visible = True
        frmNotesSubclassification.GroupBox3.Visible = True
        frmNotesSubclassification.GroupBox4.Visible = True
        frmNotesSubclassification.grpText.Visible = True
    End Sub


    Private Sub btnSaveForeignBank_Click(sender As Object, e As EventArgs) Handles btnSaveForeignBank.Click
        SaveHoriZontalSpreadDetailsWithHeader(SprForeignBanksBalance_Sheet1, frmDiscloserFY, "[NotesSubclassificationFY12-DetailsForeignBankBalanceFY12]", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
    End Sub

    Private Sub btnPreviewPrintForeignBank_Click(sender As Object, e As EventArgs) Handles btnPreviewPrintForeignBank.Click
        PrintSpreadSheet(SprForeignBanksBalance, Me.Text & "For F.Y." & frmDiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnCloseForeignBank_Click(sender As Object, e As EventArgs) Handles btnCloseForeignBank.Click
        GrpForeignBankBalance.Visible = False
        Me.Close()
        frmNotesSubclassification.sprNotesSubclassification.Visible = True
        frmNotesSubclassification.GroupBox3.Visible = True
        frmNotesSubclassification.GroupBox4.Visible = True
        frmNotesSubclassification.grpText.Visible = True
    End Sub

    ''' <summary>
    ''' The provisions grid is saved by this form's own routine, which shows its own success or
    ''' failure message, so blnSaved is not checked here.
    ''' </summary>
    Private Sub btnsubmit_Click(sender As Object, e As EventArgs) Handles btnsubmit.Click
        SaveBreakupOfProvision(3)
    End Sub

    Private Sub btnPrintPreview_Click(sender As Object, e As EventArgs) Handles btnPrintPreview.Click
        PrintSpreadSheet(sprDisclosureBreakupofProvisionsFirst, Me.Text & "For F.Y." & frmDiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        grpDisclosureBreakupofProvisionsFirst.Visible = False
        Me.Close()
        frmNotesSubclassification.sprNotesSubclassification.Visible = True
        frmNotesSubclassification.GroupBox3.Visible = True
        frmNotesSubclassification.GroupBox4.Visible = True
        frmNotesSubclassification.grpText.Visible = True

    End Sub

    ''' <summary>
    ''' Replaces every stored row for this company, FY, report type and year with the current grid
    ''' contents. It deletes them, reads the now-empty set to get the table's columns, adds one new
    ''' row per non-grey grid row from introw onward, then inserts them and commits. For example,
    ''' with 10 grid rows, introw 3 and rows 5 and 8 grey, rows 3, 4, 6, 7 and 9 are written, which
    ''' gives 5 inserted rows.
    ''' </summary>
    Private Sub SaveBreakupOfProvision(introw As Integer)
        ' Any runtime error from here on jumps to L1, which rolls back the transaction, so a
        ' failed insert never leaves the delete in place.
        On Error GoTo L1
        Dim dsProvision As System.Data.DataSet
        Dim daProvision As System.Data.SqlClient.SqlDataAdapter
        Dim drProvision As DataRow
        Dim dtProvision As DataTable
        Dim iRow As Integer
        Dim trans As SqlClient.SqlTransaction = Nothing

        dsProvision = New DataSet
        dtProvision = New DataTable

        ' A new connection is opened only when the shared one is Closed or Broken; in any other
        ' state the existing connection is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        ' Company and report type are written into the SQL text as integers, while FY and
        ' YearDetail go in as parameters.
        StrSql = "Delete From [NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim sqlComm As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        trans = cnDraleTix.BeginTransaction()
        ' SqlClient refuses to run a command on a connection with an open local transaction unless
        ' that transaction is set on the command.
        sqlComm.Transaction = trans
        ' If(..., "") turns Nothing into an empty string, because a parameter whose value is
        ' Nothing is not sent and the command then fails for a missing parameter.
        sqlComm.Parameters.AddWithValue("@FY", If(strFY, ""))
        sqlComm.Parameters.AddWithValue("@YearDetail", If(frmDiscloserFY, ""))
        sqlComm.ExecuteNonQuery()

        ' Inside the same transaction this select returns no rows after the delete, so the filled
        ' table only supplies the column layout for the new rows.
        StrSql = "Select * From [NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daProvision = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daProvision.SelectCommand.Transaction = trans
        daProvision.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daProvision.SelectCommand.Parameters.AddWithValue("@YearDetail", If(frmDiscloserFY, ""))
        daProvision.Fill(dsProvision, "[NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12]")
        dtProvision = dsProvision.Tables("[NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12]")

        ' Rows painted RGB 224,224,224 are skipped here and also on load, so that colour marks
        ' grid rows that are never stored. The loop runs to RowCount, while the load loop stops at
        ' NonEmptyRowCount.
        For iRow = introw To (sprDisclosureBreakupofProvisionsFirst_Sheet1.RowCount - 1)

            If sprDisclosureBreakupofProvisionsFirst_Sheet1.Cells(iRow, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                With sprDisclosureBreakupofProvisionsFirst_Sheet1
                    drProvision = dtProvision.NewRow
                    drProvision.Item("CompanyID") = intCompanyID
                    drProvision.Item("FY") = strFY
                    drProvision.Item("YearDetail") = frmDiscloserFY
                    ' The Tag on column 0 becomes ElementName, which is the key that
                    ' LoadBreakupOfProvision later uses to find the row again.
                    drProvision.Item("ElementName") = CStr(.Cells(iRow, 0).Tag).Trim
                    drProvision.Item("ReportType") = intNatureOfReport
                    ' Cell text is stored as typed, so an empty cell is saved as an empty string
                    ' rather than a null.
                    drProvision.Item("LongTermMember") = .Cells(iRow, 1).Text
                    drProvision.Item("ShortTermMember") = .Cells(iRow, 2).Text


                    dtProvision.Rows.Add(drProvision)
                End With

            End If
        Next iRow

        Dim cmdBuilder As New SqlClient.SqlCommandBuilder
        ' The builder generates the INSERT from the adapter's select. Commands it generates are
        ' not enlisted in the transaction, which is why the transaction is assigned to the insert
        ' command just below.
        cmdBuilder = New SqlClient.SqlCommandBuilder(daProvision)
        daProvision.InsertCommand = cmdBuilder.GetInsertCommand()
        daProvision.InsertCommand.Transaction = trans
        ' Update sends one INSERT for each row in the Added state, which here means every row
        ' created in the loop.
        daProvision.Update(dtProvision)
        trans.Commit()

        MsgBox("Saved Successfully")
' The success path ends here, and the error handler's Resume L0 comes back to this same exit.
L0:
        Exit Sub


' Any failure is logged, the delete is rolled back and the user is told the data was not saved.
L1:     LogError(Err.Description, "frmNotesSubclassification _ SaveBreakupOfProvision")
        ' After Commit or Rollback the transaction's Connection is Nothing, so an error raised
        ' after the commit, or before any transaction was begun, skips the rollback.
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        MsgBox("Data not Saved")
        Resume L0

    End Sub

    ''' <summary>
    ''' Fills the long-term and short-term columns from stored rows, matching each grid row to a
    ''' stored ElementName through the Tag on its column-0 cell. Grid rows with no stored match keep
    ''' whatever ClearSpread left in them.
    ''' </summary>
    Private Sub LoadBreakupOfProvision(introw As Integer)
        ' Errors go to L1, which only logs them. The user sees no message, and grid rows filled
        ' before the failure keep their new values.
        On Error GoTo L1
        Dim dsProvision As DataSet, dtProvision As DataTable
        Dim daProvision As SqlClient.SqlDataAdapter
        Dim strTag As String
        Dim iRow As Integer = 0

        dsProvision = New DataSet
        dtProvision = New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        ' Unlike the save, this read runs without a transaction, and the rows come back ordered by
        ' ID.
        StrSql = "Select * From [NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        daProvision = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daProvision.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daProvision.SelectCommand.Parameters.AddWithValue("@YearDetail", If(frmDiscloserFY, ""))
        daProvision.Fill(dsProvision, "[NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12]")
        dtProvision = dsProvision.Tables("[NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12]")

        ' The loop stops at NonEmptyRowCount, so blank rows at the bottom of the grid are never
        ' looked up.
        For iRow = introw To (sprDisclosureBreakupofProvisionsFirst_Sheet1.NonEmptyRowCount - 1)

            If sprDisclosureBreakupofProvisionsFirst_Sheet1.Cells(iRow, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                strTag = CStr(sprDisclosureBreakupofProvisionsFirst_Sheet1.Cells(iRow, 0).Tag).Trim
                ' When several stored rows share an ElementName, index 0 takes the first one,
                ' which is the lowest ID because of the Order by. A Tag containing a quote would
                ' break this filter expression and raise the error handled at L1.
                If dtProvision.Select("ElementName='" & strTag & "'").Length > 0 Then
                    ' A stored null becomes an empty cell instead of the text of DBNull.
                    sprDisclosureBreakupofProvisionsFirst_Sheet1.Cells(iRow, 1).Text = IIf(IsDBNull(dtProvision.Select("ElementName='" & strTag & "'")(0).Item("LongTermMember")), "", dtProvision.Select("ElementName='" & strTag & "'")(0).Item("LongTermMember"))
                    sprDisclosureBreakupofProvisionsFirst_Sheet1.Cells(iRow, 2).Text = IIf(IsDBNull(dtProvision.Select("ElementName='" & strTag & "'")(0).Item("ShortTermMember")), "", dtProvision.Select("ElementName='" & strTag & "'")(0).Item("ShortTermMember"))
                End If
            End If
        Next iRow
L0:
        Exit Sub

L1:

        LogError(Err.Description, "frmNotesSubclassification _ LoadBreakupOfProvision")
        Resume L0

    End Sub



    ''' <summary>
    ''' AdvanceNext is true when the user moves forward past the last cell, so the grid grows by one
    ''' row for each such move. Only the two bank grids grow this way.
    ''' </summary>
    Private Sub sprBankBalance_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprBankBalance.Advance
        If e.AdvanceNext = True Then
            sprBankBalance_Sheet1.RowCount = sprBankBalance_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub SprForeignBanksBalance_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprForeignBanksBalance.Advance
        If e.AdvanceNext = True Then
            SprForeignBanksBalance_Sheet1.RowCount = SprForeignBanksBalance_Sheet1.RowCount + 1
        End If
    End Sub

    ''' <summary>
    ''' Double-click imports spreadsheet data at the clicked cell. The bank grids accept column 0,
    ''' while the other three skip it because column 0 holds the row labels, and in the provisions
    ''' grid it also carries the ElementName tag.
    ''' </summary>
    Private Sub sprBankBalance_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBankBalance.CellDoubleClick
        LoadExcelData(sprBankBalance_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub SprClassificationInventories_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprClassificationInventories.CellDoubleClick
        If e.Column <> 0 Then LoadExcelData(SprClassificationInventories_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprDisclosureBreakupofProvisionsFirst_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDisclosureBreakupofProvisionsFirst.CellDoubleClick
        If e.Column <> 0 Then LoadExcelData(sprDisclosureBreakupofProvisionsFirst_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub SprForeignBanksBalance_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprForeignBanksBalance.CellDoubleClick
        LoadExcelData(SprForeignBanksBalance_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub SprTradeReceivables_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprTradeReceivables.CellDoubleClick
        If e.Column <> 0 Then LoadExcelData(SprTradeReceivables_Sheet1, e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' Here the table name is passed without square brackets, unlike in the load and save calls.
    ''' The last argument is 1 for provisions, trade receivables and inventories, and 0 for both
    ''' bank grids.
    ''' </summary>
    Private Sub btnDeleteBreakUpofProvision_Click(sender As Object, e As EventArgs) Handles btnDeleteBreakUpofProvision.Click
        DeleteTableDetails(sprDisclosureBreakupofProvisionsFirst_Sheet1, frmDiscloserFY, "NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12", 1)
    End Sub

    Private Sub btnDeleteTradeReceivables_Click(sender As Object, e As EventArgs) Handles btnDeleteTradeReceivables.Click
        DeleteTableDetails(SprTradeReceivables_Sheet1, frmDiscloserFY, "NotesSubclassificationFY12-DetailsTradeReceivablesFY12", 1)
    End Sub

    Private Sub btnDeleteBankBalance_Click(sender As Object, e As EventArgs) Handles btnDeleteBankBalance.Click
        DeleteTableDetails(sprBankBalance_Sheet1, frmDiscloserFY, "NotesSubclassificationFY12-DetailsBankBalanceFY12", 0)
    End Sub

    Private Sub btnDeleteForeignBank_Click(sender As Object, e As EventArgs) Handles btnDeleteForeignBank.Click
        DeleteTableDetails(SprForeignBanksBalance_Sheet1, frmDiscloserFY, "NotesSubclassificationFY12-DetailsForeignBankBalanceFY12", 0)
    End Sub

    Private Sub btnDeleteClassificationInventories_Click(sender As Object, e As EventArgs) Handles btnDeleteClassificationInventories.Click
        DeleteTableDetails(SprClassificationInventories_Sheet1, frmDiscloserFY, "NotesSubclassificationFY12-DetailsInventoriesFY12", 1)
    End Sub

    ''' <summary>
    ''' Validation buttons exist only for the provisions, trade-receivables and bank-balance grids.
    ''' Each one runs ValidateBSDetailTable on its sheet before showing the shared frmValidation
    ''' form in front.
    ''' </summary>
    Private Sub btnValidateDataBreakUpofProvision_Click(sender As Object, e As EventArgs) Handles btnValidateDataBreakUpofProvision.Click
        ValidateBSDetailTable(sprDisclosureBreakupofProvisionsFirst_Sheet1, frmDiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataPrintTradeReceivables_Click(sender As Object, e As EventArgs) Handles btnValidateDataPrintTradeReceivables.Click
        ValidateBSDetailTable(SprTradeReceivables_Sheet1, frmDiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataPrintBankBalance_Click(sender As Object, e As EventArgs) Handles btnValidateDataPrintBankBalance.Click
        ValidateBSDetailTable(sprBankBalance_Sheet1, frmDiscloserFY)
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

End Class
