' Saves, clears and validates the lease disclosure notes entered in one spreadsheet grid on the
' form. The group box caption decides which of four database tables the grid maps to. The save
' handler runs inside one transaction. It deletes the stored rows for the current company, year,
' year detail and report type, then inserts three fresh rows built from grid rows 1 to 3. Year
' values go in as SQL parameters through a shared helper, while company ID and report type are
' concatenated into the SQL text. Deleting, spreadsheet import and validation are handed to shared
' routines and a separate validation form.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop.Word.WdWrapType
Partial Public Class frmNoteLeases
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every Delete and Select in the save handler calls this right after building its command, so
    ''' all four branches filter on the same two year values. `If(x, "")` sends an empty string
    ''' instead of Nothing when a year field is unset.
    ''' </summary>
    Private Sub AddYearParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@YearDetail", If(DiscloserFY, ""))
    End Sub

    Private Sub btnSaveDetailsOfTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDetailsOfTransaction.Click
        ' Any error jumps to the log call and skips the success message. In each branch the
        ' Delete and inserts share one transaction, so a failure after the Delete keeps the old rows.
        On Error GoTo ErrorHandler

        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmb As New SqlCommandBuilder
        Dim cmdDRALETIX As SqlCommand
        ' Starts as Nothing so the error handler always has a defined value for
        ' RollbackTransaction, even when the failure comes before BeginTransaction.
        Dim trn As SqlTransaction = Nothing
        Dim drow As DataRow
        Dim i As Integer

        ds.Clear()

        ' Branches match the caption text exactly. If the caption matches none of the four,
        ' nothing is written and control falls through to the success message.
        If grpOfLeasesExplanatory.Text = "Disclosure Of Minimum Finance Lease Payments And Present Value By Lessee" Then
            ' The shared connection is replaced only when it is Closed or Broken. In any other
            ' state the existing connection is reused as it is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
                cnDraleTix.Open()
            End If

            ' Once this transaction is pending, every command on the connection must carry `trn`,
            ' or SqlClient refuses to execute it. That is why each SqlCommand below gets `trn` in
            ' its constructor.
            trn = cnDraleTix.BeginTransaction()
            ' Removing the existing rows first makes repeated saves replace the note instead of
            ' adding duplicate rows for the same company and year.
            StrSql = "Delete From [Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            cmdDRALETIX.ExecuteNonQuery()


            ' Because it runs after the Delete inside the same transaction, this Select returns no
            ' rows. It is there to give the adapter the table schema and the SELECT text that
            ' SqlCommandBuilder needs to generate an INSERT.
            StrSql = "Select * From [Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            da = New SqlDataAdapter(cmdDRALETIX)
            da.Fill(ds, "DetailsOfFinanceLeaseByLesseeFY12")
            dt = ds.Tables("DetailsOfFinanceLeaseByLesseeFY12")
            ' Grid rows 1 to 3 hold the data; row 0 is never saved. For example, with i = 2 the
            ' row takes MemberName from the trimmed Tag of cell (2,0) and its amounts from cells
            ' (2,1) to (2,3).
            For i = 1 To 3
                drow = dt.NewRow
                drow("CompanyID") = intCompanyID
                drow("FY") = strFY
                drow("YearDetail") = DiscloserFY
                drow("ReportType") = intNatureOfReport
                drow("MemberName") = Trim(sprOfLeasesExplanatory_Sheet1.Cells(i, 0).Tag)
                ' This branch reads grid columns 1 to 3. The other branches read column 4, columns
                ' 5 to 7, and column 8, so all four disclosures share one grid side by side.
                drow("MinimumFinanceLeasePaymentsPayable") = sprOfLeasesExplanatory_Sheet1.Cells(i, 1).Value
                drow("MinimumFinanceLeasePaymentsPayableAtPresentValue") = sprOfLeasesExplanatory_Sheet1.Cells(i, 2).Value
                drow("FutureFinanceChargeOnFinanceLease") = sprOfLeasesExplanatory_Sheet1.Cells(i, 3).Value
                dt.Rows.Add(drow)
            Next
            ' The builder derives the INSERT from the adapter's SELECT. The generated command is
            ' not bound to the transaction, so the next two lines attach `trn` before Update runs.
            cmb = New SqlCommandBuilder(da)
            da.InsertCommand = cmb.GetInsertCommand()
            da.InsertCommand.Transaction = trn
            ' Update sends one INSERT for each added row, three in total, all within the
            ' transaction opened above.
            da.Update(dt)
            ' The dirty flag is cleared only after a successful commit, so a failed save leaves
            ' `blnDataChange` unchanged.
            trn.Commit()
            blnDataChange = False
        ElseIf grpOfLeasesExplanatory.Text = "Disclosure Of Minimum Operating Lease Payments By Lessee" Then
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
                cnDraleTix.Open()
            End If

            trn = cnDraleTix.BeginTransaction()
            StrSql = "Delete From [Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            cmdDRALETIX.ExecuteNonQuery()


            StrSql = "Select * From [Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            da = New SqlDataAdapter(cmdDRALETIX)
            ' Same delete, select and insert sequence as the first branch, but against the
            ' operating-lease-by-lessee table.
            da.Fill(ds, "DetailsOfOperatingLeaseByLesseeFY12")
            dt = ds.Tables("DetailsOfOperatingLeaseByLesseeFY12")
            For i = 1 To 3
                drow = dt.NewRow
                drow = dt.NewRow
                drow("CompanyID") = intCompanyID
                drow("FY") = strFY
                drow("YearDetail") = DiscloserFY
                drow("ReportType") = intNatureOfReport
                drow("MemberName") = Trim(sprOfLeasesExplanatory_Sheet1.Cells(i, 0).Tag)
                ' Only one amount is stored per row here, taken from grid column 4.
                drow("MinimumOperatingLeasePaymentsPayable") = sprOfLeasesExplanatory_Sheet1.Cells(i, 4).Value
                dt.Rows.Add(drow)
            Next
            cmb = New SqlCommandBuilder(da)
            da.InsertCommand = cmb.GetInsertCommand()
            da.InsertCommand.Transaction = trn
            da.Update(dt)
            trn.Commit()
            blnDataChange = False
        ElseIf grpOfLeasesExplanatory.Text = "Disclosure Of Gross Investment In Lease And Present Value Of Minimum Lease Payments Receivable In Finance Lease By Lessor" Then
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
                cnDraleTix.Open()
            End If

            trn = cnDraleTix.BeginTransaction()
            StrSql = "Delete From [Notes - Leases - DetailsOfFinanceLeaseByLessorFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            cmdDRALETIX.ExecuteNonQuery()


            StrSql = "Select * From [Notes - Leases - DetailsOfFinanceLeaseByLessorFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            da = New SqlDataAdapter(cmdDRALETIX)
            ' Same sequence against the finance-lease-by-lessor table.
            da.Fill(ds, "DetailsOfFinanceLeaseByLessorFY12")
            dt = ds.Tables("DetailsOfFinanceLeaseByLessorFY12")
            For i = 1 To 3
                drow = dt.NewRow
                drow = dt.NewRow
                drow("CompanyID") = intCompanyID
                drow("FY") = strFY
                drow("YearDetail") = DiscloserFY
                drow("ReportType") = intNatureOfReport
                drow("MemberName") = Trim(sprOfLeasesExplanatory_Sheet1.Cells(i, 0).Tag)
                ' Grid columns 5 to 7 map to gross investment, unearned finance income and present
                ' value receivable.
                drow("GrossInvestmentInFinanceLease") = sprOfLeasesExplanatory_Sheet1.Cells(i, 5).Value
                drow("UnearnedFinanceIncomeOnFinanceLease") = sprOfLeasesExplanatory_Sheet1.Cells(i, 6).Value
                drow("MinimumFinanceLeasePaymentsReceivableAtPresentValue") = sprOfLeasesExplanatory_Sheet1.Cells(i, 7).Value
                dt.Rows.Add(drow)
            Next
            cmb = New SqlCommandBuilder(da)
            da.InsertCommand = cmb.GetInsertCommand()
            da.InsertCommand.Transaction = trn
            da.Update(dt)
            trn.Commit()
            blnDataChange = False
        ElseIf grpOfLeasesExplanatory.Text = "Disclosure Of Future Minimum Lease Payments Receivable Under Non Cancellable Operating Leases By Lessor" Then
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
                cnDraleTix.Open()
            End If

            trn = cnDraleTix.BeginTransaction()
            StrSql = "Delete From [Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            cmdDRALETIX.ExecuteNonQuery()


            StrSql = "Select * From [Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12] " & _
                     "Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And YearDetail =@YearDetail And ReportType = " & intNatureOfReport.ToString
            cmdDRALETIX = New SqlCommand(StrSql, cnDraleTix, trn)
            AddYearParameters(cmdDRALETIX)
            da = New SqlDataAdapter(cmdDRALETIX)
            ' Same sequence against the future-minimum-payments-receivable table.
            da.Fill(ds, "DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12")
            dt = ds.Tables("DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12")
            For i = 1 To 3
                drow = dt.NewRow
                drow = dt.NewRow
                drow("CompanyID") = intCompanyID
                drow("FY") = strFY
                drow("YearDetail") = DiscloserFY
                drow("ReportType") = intNatureOfReport
                drow("MemberName") = Trim(sprOfLeasesExplanatory_Sheet1.Cells(i, 0).Tag)
                ' Grid column 8 is the only amount column saved for this disclosure.
                drow("MinimumOperatingLeasePaymentsReceivable") = sprOfLeasesExplanatory_Sheet1.Cells(i, 8).Value
                dt.Rows.Add(drow)
            Next
            cmb = New SqlCommandBuilder(da)
            da.InsertCommand = cmb.GetInsertCommand()
            da.InsertCommand.Transaction = trn
            da.Update(dt)
            trn.Commit()
            blnDataChange = False
        End If

        MsgBox("Saved Successfully")

ExitHandler:
        Exit Sub
ErrorHandler:
        Call LogError(Err.Description, "frmNoteLeases_ btnSaveDetailsOfTransaction_Click")
        ' Called whether or not a transaction was begun. `trn` is either Nothing or the
        ' transaction from the branch that failed.
        RollbackTransaction(trn)
        ' Resume clears the pending error state and then leaves through ExitHandler.
        Resume ExitHandler
    End Sub
    Private Sub sprOfLeasesExplanatory_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprOfLeasesExplanatory.CellDoubleClick
        ' Column 0 holds the member labels, whose Tag values become MemberName when saving. Only
        ' value columns pass the clicked row and column to LoadExcelData.
        If e.Column <> 0 Then
            LoadExcelData(sprOfLeasesExplanatory_Sheet1, e.Row, e.Column)
        End If
    End Sub
    Private Sub btnDeleteDetailsOfTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDetailsOfTransaction.Click
        ' Each caption is paired with the same table name the save handler writes to.
        ' DeleteTableDetails receives the grid sheet, the year detail and that table name.
        If grpOfLeasesExplanatory.Text = "Disclosure Of Minimum Finance Lease Payments And Present Value By Lessee" Then
            DeleteTableDetails(sprOfLeasesExplanatory_Sheet1, DiscloserFY, "Notes - Leases - DetailsOfFinanceLeaseByLesseeFY12", 1)

        ElseIf grpOfLeasesExplanatory.Text = "Disclosure Of Minimum Operating Lease Payments By Lessee" Then
            DeleteTableDetails(sprOfLeasesExplanatory_Sheet1, DiscloserFY, "Notes - Leases - DetailsOfOperatingLeaseByLesseeFY12", 1)

        ElseIf grpOfLeasesExplanatory.Text = "Disclosure Of Gross Investment In Lease And Present Value Of Minimum Lease Payments Receivable In Finance Lease By Lessor" Then
            DeleteTableDetails(sprOfLeasesExplanatory_Sheet1, DiscloserFY, "Notes - Leases - DetailsOfFinanceLeaseByLessorFY12", 1)

        ElseIf grpOfLeasesExplanatory.Text = "Disclosure Of Future Minimum Lease Payments Receivable Under Non Cancellable Operating Leases By Lessor" Then
            DeleteTableDetails(sprOfLeasesExplanatory_Sheet1, DiscloserFY, "Notes - Leases - DetailsOfFutureMinimumLeasePaymentsReceivableUnderNonCancellableOperatingLeasesByLessFY12", 1)

        End If

    End Sub
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ' When set, this marks the row chosen in the validation form. Column 4 of the validation
        ' grid's active row is read as a row index into ActiveSheet, and column 0 of that row is
        ' tinted with RGB 192, 192, 255.
        If blnValidateData = True Then

            ActiveSheet.Cells(CInt(My.Forms.frmValidation.sprvalidation_Sheet1.Cells(My.Forms.frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        ' Closing disposes the My.Forms default instance, so the Show below creates a fresh
        ' validation form after ValidateOtherSheet has rechecked sprNotes_Sheet1.
        My.Forms.frmValidation.Close()
        ValidateOtherSheet(sprNotes_Sheet1)
        My.Forms.frmValidation.Show()
        My.Forms.frmValidation.BringToFront()

    End Sub
    Private Sub btnValidateDataDetailsOfTransaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateDataDetailsOfTransaction.Click
        ' Unlike btnValidateData, this only brings the validation form forward and does not run
        ' validation again.
        My.Forms.frmValidation.Show()
        My.Forms.frmValidation.BringToFront()

    End Sub
    Private Sub sprNotes_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotes.CellClick

    End Sub
End Class
