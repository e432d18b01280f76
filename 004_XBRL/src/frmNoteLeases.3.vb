' Handles the leases note grids. It shows a cell's rich-text disclosure, deletes every saved
' leases row for the company, year and report type in one transaction, and mirrors editable grid
' text into a side text box and back. It also opens a detail panel that loads four lease detail
' tables into separate column groups of the explanatory sheet. The procedures share the connection
' cnDraleTix, the SQL text StrSql, the year values strFY, strPreviousYear and DiscloserFY, and the
' flags blnDataChange and blnLoadLabel. sprNotes_ButtonClicked must set DiscloserFY before
' LoadDetailsOfFinanceLeaseByLessee runs, because that value filters the YearDetail column.
Imports System.Data.SqlClient
Imports System.Exception
Imports System.Data
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model

Partial Public Class frmNoteLeases
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reused for each delete statement in btnDelete_Click. Each statement replaces it with a new
    ''' command bound to the same transaction.
    ''' </summary>
    Dim cmdCompany As SqlCommand

    ''' <summary>
    ''' Acts only on LightCyan cells. In those cells the value is an RTF string. Column 1 holds the
    ''' current year (strFY) and column 2 the previous year (strPreviousYear), so the form title
    ''' names the year that matches the column. Cells in other columns do nothing, even when they
    ''' are LightCyan.
    ''' </summary>
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        If Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, Me.sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            If Me.sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                ' The cell value is assigned straight to the Rtf property, so it must already be
                ' valid RTF text.
                frmDisclosure.rtxtDisclosure.Rtf = CType(Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, 1).Value, String)
            ElseIf Me.sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = CType(Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, 2).Value, String)
            End If
        End If
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Any failure logs the error, rolls back the deletes that already ran and tells the user.
        Dim trans As SqlTransaction = Nothing
        On Error GoTo L1
        ' Nothing is deleted unless the user answers Yes, and a No leaves the grids untouched.
        If MsgBox("Do you want to delete All Data saved in the " & lblLeases.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' cnDraleTix is shared, so its state is checked before each statement and a new
            ' connection is opened when it is closed or broken.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            ' All five deletes run on this one transaction. It is committed only after the last
            ' one succeeds, so a failure at any step reaches L1 with every earlier delete still
            ' uncommitted.
            trans = cnDraleTix.BeginTransaction()
            ' CompanyID and ReportType are written into the SQL text, while FY goes in as a
            ' parameter. A null strFY is sent as an empty string, which matches only rows whose FY
            ' is empty.
            StrSql = "Delete From [NotesLeases] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            cmdCompany = New SqlCommand(StrSql, cnDraleTix, trans)
            cmdCompany.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdCompany.ExecuteNonQuery()
            '============================
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            cmdCompany = New SqlCommand(StrSql, cnDraleTix, trans)
            cmdCompany.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdCompany.ExecuteNonQuery()
            '============================
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            cmdCompany = New SqlCommand(StrSql, cnDraleTix, trans)
            cmdCompany.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdCompany.ExecuteNonQuery()
            '============================
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [Notes - Leases - DetailsOfFinanceLeaseByLessorFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            cmdCompany = New SqlCommand(StrSql, cnDraleTix, trans)
            cmdCompany.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdCompany.ExecuteNonQuery()
            '============================
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From [Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString
            cmdCompany = New SqlCommand(StrSql, cnDraleTix, trans)
            cmdCompany.Parameters.AddWithValue("@FY", If(strFY, ""))
            cmdCompany.ExecuteNonQuery()
            ' The commit comes before the grids are cleared, so the screen is emptied only once
            ' the database change is final.
            trans.Commit()
            '============================
            ClearSpread(Me.sprNotes_Sheet1)
            ClearSpread(Me.sprOfLeasesExplanatory_Sheet1)

            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            ' The label is hidden because no saved detail rows remain to be loaded.
            Me.lblFillFrom.Visible = False
        End If
' Normal exit point, and also the point that Resume L0 returns to after an error.
L0:     Exit Sub
L1:     LogError(Err.Description, "frmNoteLeases - btnDelete_Click")
        RollbackTransaction(trans)
        MsgBox("Data could not be deleted. No data was removed.", MsgBoxStyle.Exclamation)
        ' Resume clears the pending error before jumping to L0. The handler therefore ends without
        ' running the error block a second time.
        Resume L0
    End Sub

    ''' <summary>
    ''' Empties every column except column 0, which holds the row labels, and only in rows up to
    ''' NonEmptyRowCount. For example, a sheet with 9 columns and 5 filled rows has columns 1 to 8
    ''' of rows 0 to 4 blanked. The label column and its Tag are left as they are.
    ''' </summary>
    Private Sub ClearSpread(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim r, c As Integer
        For r = 0 To Spread.NonEmptyRowCount - 1
            For c = 1 To Spread.ColumnCount - 1
                Spread.Cells(r, c).Text = ""
            Next
        Next

    End Sub


    ''' <summary>
    ''' Column 0 is the label column, so only double-clicks on value columns are passed to
    ''' LoadExcelData along with the clicked cell.
    ''' </summary>
    Private Sub sprNotes_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellDoubleClick
        If e.Column <> 0 Then
            LoadExcelData(Me.sprNotes_Sheet1, e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Any edit in the grid marks the form as changed. PeachPuff cells in columns 1 and 2 also have
    ''' their text copied into txtNotetext as the user types, so the side box always matches the
    ''' cell. Other cells leave the box empty.
    ''' </summary>
    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        blnDataChange = True
        Me.txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If Me.sprNotes_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    Me.txtNotetext.Text = ""
                    Me.txtNotetext.Text = Me.sprNotes_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If Me.sprNotes_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    Me.txtNotetext.Text = ""
                    Me.txtNotetext.Text = Me.sprNotes_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Row -1 is skipped, and for any other row column 0's Tag supplies the element name. That Tag
    ''' holds the trimmed raw name, not the displayed label, so it can be passed to LoadRule and
    ''' LoadLabelDefination. A blank Tag leaves the rule and definition boxes unchanged.
    ''' </summary>
    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        Dim strElementName As String = ""
        If e.Row <> -1 Then
            strElementName = Me.sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strElementName <> "" Then
                Me.txtRule.Text = LoadRule(strElementName, False, "Leases")
                Me.txtDefination.Text = LoadLabelDefination(strElementName, False)
            End If

            ' The note box is emptied first, so it keeps text only when the active cell is a
            ' PeachPuff cell in column 1 or 2.
            Me.txtNotetext.Text = ""
            Select Case Me.sprNotes_Sheet1.ActiveColumnIndex
                Case 1
                    If Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                        Me.txtNotetext.Text = ""
                        Me.txtNotetext.Text = Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, 1).Text
                    End If
                Case 2
                    If Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                        Me.txtNotetext.Text = ""
                        Me.txtNotetext.Text = Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, 2).Text
                    End If
            End Select
        End If
    End Sub

    Private Sub sprNotes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim intRow As Integer
        Dim intCol As Integer

        intRow = Me.sprNotes_Sheet1.ActiveRowIndex
        intCol = Me.sprNotes_Sheet1.ActiveColumnIndex

        ' Delete and Escape clear the active cell only if it is selected and not locked. Locked
        ' cells such as labels and computed values keep their text.
        If (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape) AndAlso (Me.sprNotes_Sheet1.IsSelected(intRow, intCol) And Not Me.sprNotes_Sheet1.Cells(intRow, intCol).Locked) Then
            Me.sprNotes_Sheet1.Cells(intRow, intCol).ResetText()
        End If
    End Sub

    ''' <summary>
    ''' Copies the edited text in txtNotetext back into the active cell, after the user confirms.
    ''' Only PeachPuff cells accept it, and only then is the change flag set; the write always goes
    ''' to whichever cell is active at click time.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, Me.sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            Me.sprNotes_Sheet1.Cells(Me.sprNotes_Sheet1.ActiveRowIndex, Me.sprNotes_Sheet1.ActiveColumnIndex).Text = Me.txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' The clicked column picks the year shown in the detail panel: column 1 gives strFY and column
    ''' 2 gives strPreviousYear. Any other column keeps the DiscloserFY value from the last click,
    ''' which is then used to filter the loaded rows.
    ''' </summary>
    Private Sub sprNotes_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.ButtonClicked
        Dim intRow As Integer = 4
        Dim intCol As Integer = e.Column
        Select Case intCol
            Case 1
                DiscloserFY = strFY
            Case 2
                DiscloserFY = strPreviousYear
        End Select


        ' The panel is set up only when it is hidden. If it is already open, a click skips the
        ' setup and goes straight to clearing and reloading the values for the newly chosen year.
        If Me.grpOfLeasesExplanatory.Visible = False Then
            Me.grpOfLeasesExplanatory.BringToFront()
            Me.grpOfLeasesExplanatory.Show()

            Me.LblFY.Text = DiscloserFY
            ' The label change runs only once per form. It overwrites column 0's text with display
            ' labels, so a second pass would read labels instead of element names. The raw names
            ' are kept in each cell's Tag before the text is replaced.
            If blnLoadLabel = False Then
                Dim strIndentation As String = ""
                Dim strTemp As String = ""
                Dim intJ As Integer
                ' Counts the leading spaces of each element name to keep the indent. For example,
                ' "   ElementX" gives strIndentation of three spaces, which GetLabel receives along with
                ' the trimmed name.
                For intRow = 0 To Me.sprOfLeasesExplanatory_Sheet1.NonEmptyRowCount - 1
                    strIndentation = ""
                    strTemp = Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 0).Text
                    For intJ = 0 To strTemp.Length - 1
                        If strTemp.Substring(intJ, 1) <> " " Then
                            Exit For
                        End If
                        strIndentation = strIndentation & " "
                    Next
                    Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 0).Tag = strTemp.Trim
                    ' The element matching strSearchedElement is painted yellow so it stands out
                    ' in the panel.
                    If strSearchedElement = strTemp.Trim Then
                        Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                    End If
                    Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 0).Text = GetLabel(strTemp.Trim, strIndentation, False)
                    ' The element name is quoted inside the DataTable filter expression. Any
                    ' element listed in dtMandatory gets a " -  (Mandatory)" suffix after its
                    ' label.
                    If dtMandatory.Select("ElementName ='" & strTemp.Trim & "'").Length > 0 Then
                        Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 0).Text = Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                    End If
                Next intRow
                blnLoadLabel = True
            End If

            ' The clicked row decides which column group is visible. Row 4 shows columns 1 to 3
            ' (finance lease by lessee), row 13 shows column 4 (operating lease by lessee), row 27
            ' shows columns 5 to 7 (finance lease by lessor), and row 35 shows column 8 (operating
            ' lease receivable). Any other row keeps the previous visibility. In these loops
            ' intRow is used as a column index.
            If e.Row = 4 Then
                Me.grpOfLeasesExplanatory.Text = "Disclosure Of Minimum Finance Lease Payments And Present Value By Lessee"
                For intRow = 1 To 8
                    If intRow = 1 Or intRow = 2 Or intRow = 3 Then
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = True
                    Else
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = False
                    End If
                Next intRow
            ElseIf e.Row = 13 Then
                Me.grpOfLeasesExplanatory.Text = "Disclosure Of Minimum Operating Lease Payments By Lessee"
                For intRow = 1 To 8
                    If intRow = 4 Then
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = True
                    Else
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = False
                    End If
                Next intRow
            ElseIf e.Row = 27 Then
                Me.grpOfLeasesExplanatory.Text = "Disclosure Of Gross Investment In Lease And Present Value Of Minimum Lease Payments Receivable In Finance Lease By Lessor"
                For intRow = 1 To 8
                    If intRow = 5 Or intRow = 6 Or intRow = 7 Then
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = True
                    Else
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = False
                    End If

                Next intRow
            ElseIf e.Row = 35 Then
                Me.grpOfLeasesExplanatory.Text = "Disclosure Of Future Minimum Lease Payments Receivable Under Non Cancellable Operating Leases By Lessor"
                For intRow = 1 To 8
                    If intRow = 8 Then
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = True
                    Else
                        Me.sprOfLeasesExplanatory_Sheet1.ColumnHeader.Columns(intRow).Visible = False
                    End If
                Next intRow
            End If
        End If

        ' Every column group is cleared and reloaded on each click, whatever group is visible.
        ' Hidden columns still get their data.
        ClearSpread(Me.sprOfLeasesExplanatory_Sheet1)
        Call LoadDetailsOfFinanceLeaseByLessee()

    End Sub

    ''' <summary>
    ''' Runs four queries in a row, one per detail table. Each is filtered by company, FY,
    ''' YearDetail = DiscloserFY and report type, and ordered by ID. The first three rows of each
    ''' result fill sheet rows 1 to 3 in that table's columns, so the row with the second-lowest ID
    ''' goes to sheet row 2. DBNull values become empty text. lblFillFrom is shown if any query
    ''' returns rows.
    ''' </summary>
    Private Sub LoadDetailsOfFinanceLeaseByLessee()
        On Error GoTo L1
        Dim dsLease As New DataSet
        Dim dtLease As New DataTable
        Dim intRow As Integer = 0
        Dim daLease As SqlDataAdapter

        ' All four queries fill the same table name in dsLease. Clearing before each fill ensures
        ' the rows read belong only to the latest query.
        dsLease.Clear()
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        dsLease.Clear()
        daLease = New SqlDataAdapter(StrSql, cnDraleTix)
        daLease.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daLease.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DiscloserFY, ""))
        daLease.Fill(dsLease, "DetailsOfFinanceLeaseByLesseeFY12")
        dtLease = dsLease.Tables("DetailsOfFinanceLeaseByLesseeFY12")
        ' At least three rows are expected once any row exists. A result with one or two rows
        ' raises an error at the missing index, which jumps to L1, so the tables after it are not
        ' loaded.
        If dtLease.Rows.Count > 0 Then
            Me.lblFillFrom.Visible = True
            For intRow = 1 To 3
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 1).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("MinimumFinanceLeasePaymentsPayable")), "", dtLease.Rows(intRow - 1)("MinimumFinanceLeasePaymentsPayable"))
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 2).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("MinimumFinanceLeasePaymentsPayableAtPresentValue")), "", dtLease.Rows(intRow - 1)("MinimumFinanceLeasePaymentsPayableAtPresentValue"))
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 3).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("FutureFinanceChargeOnFinanceLease")), "", dtLease.Rows(intRow - 1)("FutureFinanceChargeOnFinanceLease"))
            Next intRow

        End If

        dsLease.Clear()
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        dsLease.Clear()
        daLease = New SqlDataAdapter(StrSql, cnDraleTix)
        daLease.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daLease.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DiscloserFY, ""))
        daLease.Fill(dsLease, "DetailsOfFinanceLeaseByLesseeFY12")
        dtLease = dsLease.Tables("DetailsOfFinanceLeaseByLesseeFY12")
        If dtLease.Rows.Count > 0 Then
            Me.lblFillFrom.Visible = True
            For intRow = 1 To 3
                ' Operating leases by lessee have a single value column, written to column 4.
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 4).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("MinimumOperatingLeasePaymentsPayable")), "", dtLease.Rows(intRow - 1)("MinimumOperatingLeasePaymentsPayable"))
            Next intRow
        End If

        dsLease.Clear()
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [Notes - Leases - DetailsOfFinanceLeaseByLessorFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        dsLease.Clear()
        daLease = New SqlDataAdapter(StrSql, cnDraleTix)
        daLease.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daLease.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DiscloserFY, ""))
        daLease.Fill(dsLease, "DetailsOfFinanceLeaseByLesseeFY12")
        dtLease = dsLease.Tables("DetailsOfFinanceLeaseByLesseeFY12")
        If dtLease.Rows.Count > 0 Then
            Me.lblFillFrom.Visible = True
            For intRow = 1 To 3
                ' Finance leases by lessor fill columns 5 to 7: gross investment, unearned income
                ' and present value.
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 5).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("GrossInvestmentInFinanceLease")), "", dtLease.Rows(intRow - 1)("GrossInvestmentInFinanceLease"))
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 6).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("UnearnedFinanceIncomeOnFinanceLease")), "", dtLease.Rows(intRow - 1)("UnearnedFinanceIncomeOnFinanceLease"))
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 7).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("MinimumFinanceLeasePaymentsReceivableAtPresentValue")), "", dtLease.Rows(intRow - 1)("MinimumFinanceLeasePaymentsReceivableAtPresentValue"))
            Next intRow
        End If

        dsLease.Clear()
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And YearDetail = @YearDetail And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        dsLease.Clear()
        daLease = New SqlDataAdapter(StrSql, cnDraleTix)
        daLease.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daLease.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DiscloserFY, ""))
        daLease.Fill(dsLease, "DetailsOfFinanceLeaseByLesseeFY12")
        dtLease = dsLease.Tables("DetailsOfFinanceLeaseByLesseeFY12")
        If dtLease.Rows.Count > 0 Then
            Me.lblFillFrom.Visible = True
            For intRow = 1 To 3
                ' The receivable amount from the last table goes to column 8, the only column
                ' shown for row 35.
                Me.sprOfLeasesExplanatory_Sheet1.Cells(intRow, 8).Text = IIf(IsDBNull(dtLease.Rows(intRow - 1)("MinimumOperatingLeasePaymentsReceivable")), "", dtLease.Rows(intRow - 1)("MinimumOperatingLeasePaymentsReceivable"))
            Next intRow
        End If

L0:     Exit Sub
' Any error is logged and the procedure ends. Sections loaded before the error keep their values,
' and later sections stay blank from the earlier ClearSpread.
L1:     LogError(Err.Description, "FrmNotesLeases _ LoadDetailsOfFinanceLeaseByLessee")
        Resume L0
    End Sub

    ''' <summary>
    ''' Hiding the panel means the next button click runs the full setup again: the title, the
    ''' visible columns and the year label. The label change itself does not repeat.
    ''' </summary>
    Private Sub btnCloseDetailsOfTransaction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCloseDetailsOfTransaction.Click
        Me.grpOfLeasesExplanatory.Visible = False

    End Sub
End Class
