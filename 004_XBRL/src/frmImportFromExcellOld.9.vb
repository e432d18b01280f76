' Copies rows from the Excel worksheet held in Sheet into SQL Server note tables for the current
' company, FY and report type. The first routine fills the director details table; the other two
' fill the investment acquisition and disposal table, one for the current year and one for the
' previous year. Each routine follows the same steps inside one transaction on cnDraleTix: delete
' the matching rows, select with the same filter to get a table with the right columns, add one
' DataRow per sheet row from row 4 onward, write the rows back through a SqlCommandBuilder, then
' commit. They share form-level state: Sheet, dtLabelDefination, intCompanyID, strFY,
' strPreviousYear, intNatureOfReport, StrSql and blnUploadStatus, so Sheet and the label table
' must be loaded before any of them is called.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each sheet row becomes one director row with YearDetail left blank, so one set of director
    ''' rows covers the whole FY and report type.
    ''' </summary>
    Private Sub ImportDetailsOfNotesDirector()
        ' Any runtime error from the connection, the SQL commands or the Excel interop calls jumps
        ' to Err_Handler.
        On Error GoTo Err_Handler


        '**************************************************************************
        'Comments : Import To Database 
        '**************************************************************************" */

        Dim objDataAdapter As SqlDataAdapter
        Dim objDataSet As New DataSet
        Dim dt As New DataTable
        Dim row As DataRow
        Dim intLoopIndex As Integer
        Dim StrName As String
        Dim strExcelLabel As String

        '**************************************************************************
        'Comments : OPEN CONNECTION 
        '**************************************************************************" */
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' A new connection is made only when the shared one is Closed or Broken; in any other
            ' state the existing connection and its state are reused. A Broken connection is
            ' replaced with a new object rather than reopened.
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        '***************************************************************************
        'Comments: Delete old data, if any, from the table for the currenct company 
        '          Fy and nature of report 
        '***************************************************************************
        StrSql = "Delete From [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & _
        intNatureOfReport.ToString
        ' No YearDetail filter here, so every director row for this company, FY and report type is
        ' removed. If a later step fails, the delete is rolled back; the error is logged and
        ' blnUploadStatus is left as it was.
        Dim objTrans As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim objCMD As New SqlCommand(StrSql, cnDraleTix, objTrans)
        ' Concatenating with an empty string turns a Nothing strFY into an empty string, so the
        ' parameter always gets a string value.
        objCMD.Parameters.AddWithValue("@FY", strFY & "")
        objCMD.ExecuteNonQuery()

        '***************************************************************************
        'Comments : GET DATA FROM TABLE 
        '***************************************************************************
        StrSql = "Select * From [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & _
        intNatureOfReport.ToString
        objDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        ' A command on a connection with a pending local transaction must have its Transaction set
        ' or it fails to execute. The delete has already run with the same filter, so this fill
        ' sees no rows for the filter in this transaction. The filled table mainly supplies the
        ' column layout for NewRow and for the command builder.
        objDataAdapter.SelectCommand.Transaction = objTrans
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@FY", strFY & "")
        objDataAdapter.Fill(objDataSet, "NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector")
        dt = objDataSet.Tables("NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector")

        '**************************************************************************
        'Comments : CHECK FROM EXCEL IS BLANK 
        '**************************************************************************
        With Sheet
            ' Rows before 4 are never read. The scan depends on Exit For at the first blank label;
            ' if there is no blank row, it runs to the row count of Sheet.
            For intLoopIndex = 4 To .Rows.Count
                strExcelLabel = Trim(Sheet.Cells(intLoopIndex, 1).Text.ToString)
                ' Single quotes are doubled because the DataTable filter expression uses quoted
                ' string literals. For example, the label Chairman's note becomes StandardLabel
                ' ='Chairman''s note'. The same filter is evaluated again on the next line to read
                ' the first match.
                If dtLabelDefination.Select("StandardLabel ='" & strExcelLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    StrName = dtLabelDefination.Select("StandardLabel ='" & strExcelLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    ' A label with no match in dtLabelDefination is stored as its own trimmed
                    ' text.
                    StrName = strExcelLabel.Trim
                End If

                ' The first row whose column A resolves to an empty name ends the import. Any rows
                ' below it are ignored, even if they contain data.
                If StrName = "" Then
                    Exit For
                Else
                    row = dt.NewRow
                    row.Item("CompanyID") = intCompanyID
                    row.Item("FY") = strFY
                    ' An empty YearDetail matches what the delete removes for this table, because
                    ' that delete has no YearDetail filter.
                    row.Item("YearDetail") = ""
                    row.Item("ReportType") = intNatureOfReport
                    row.Item("NameofDirector") = StrName
                    ' Text columns take the cell's displayed text, so a date or code is stored as
                    ' formatted in the sheet.
                    row.Item("DirectorIdentificationNumberOfDirector") = Sheet.Cells(intLoopIndex, 2).Text.ToString
                    row.Item("DateOfBirthOfDirector") = Sheet.Cells(intLoopIndex, 3).Text.ToString
                    row.Item("DesignationOfDirector") = Sheet.Cells(intLoopIndex, 4).Text.ToString
                    row.Item("QualificationofDirector") = Sheet.Cells(intLoopIndex, 5).Text.ToString
                    ' Numbers come from the cell's Value, not its Text, because Val stops at the
                    ' first non-numeric character. For example, a cell showing 1,200 would give 1
                    ' from its text, but 1200 from its value. Non-numeric content gives 0.
                    row.Item("SharesHeldByDirector") = Val(Sheet.Cells(intLoopIndex, 6).Value)
                    row.Item("TotalSalarytoDirector") = Val(Sheet.Cells(intLoopIndex, 7).Value)
                    row.Item("BasicPayDirector") = Val(Sheet.Cells(intLoopIndex, 8).Value)
                    row.Item("AllowancesDirector") = Val(Sheet.Cells(intLoopIndex, 9).Value)
                    row.Item("PerquisitesDirector") = Val(Sheet.Cells(intLoopIndex, 10).Value)
                    row.Item("CommissionDirector") = Val(Sheet.Cells(intLoopIndex, 11).Value)
                    row.Item("SittingFeesDirector") = Val(Sheet.Cells(intLoopIndex, 12).Value)
                    row.Item("StockCompensationDirector") = Val(Sheet.Cells(intLoopIndex, 13).Value)
                    row.Item("PostRetirementBenefitsDirector") = Val(Sheet.Cells(intLoopIndex, 14).Value)
                    row.Item("OtherCompensationDirector") = Val(Sheet.Cells(intLoopIndex, 15).Value)
                    row.Item("DirectorRemuneration") = Val(Sheet.Cells(intLoopIndex, 16).Value)
                    dt.Rows.Add(row)
                End If
            Next
        End With

        Dim objCMDBuilderOld As New SqlCommandBuilder
        ' The builder derives the INSERT from the adapter's select command, including that
        ' command's connection and transaction. This is why the select above was bound to
        ' objTrans.
        objCMDBuilderOld = New SqlCommandBuilder(objDataAdapter)
        ' Every row added in the loop has the Added state, so Update sends one INSERT per sheet
        ' row. No rows are updated or deleted here.
        objDataAdapter.Update(dt)
        objTrans.Commit()
        ' This line is reached only after both the inserts and the commit succeed.
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' The error description is logged under a fixed source name that does not include this
        ' routine's name.
        Errors.LogError(Err.Description, "FrmNotesDirectorRemuerationAndOtherInformatiion_BtnSaveDBWFB")
        RollbackTransaction(objTrans)
        Resume Exit_Handler

    End Sub


    ''' <summary>
    ''' Imports the current-year investment rows: YearDetail is set to strFY for both the delete and
    ''' the insert.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesOtherDisclosures()
        On Error GoTo Err_Handler


        '***************************************************************************
        'Comments: Variable Declaration 
        '***************************************************************************"/
        Dim objDataAdapter As SqlDataAdapter
        Dim objDataSet As New DataSet
        Dim dt As New DataTable
        Dim row As DataRow

        Dim intLoopIndex As Integer
        Dim StrName As String
        Dim strExcelLabel As String

        '***************************************************************************
        'Comments : OPEN CONNECTION 
        '***************************************************************************"/
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        '***************************************************************************
        'Comments: Delete old data, if any, from the table for the currenct company 
        '         Fy and nature of report 
        '***************************************************************************" */
        StrSql = "Delete From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & _
       intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim objTrans As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim objCMD As New SqlCommand(StrSql, cnDraleTix, objTrans)
        objCMD.Parameters.AddWithValue("@FY", strFY & "")
        ' Because the delete filters on YearDetail = strFY, previous-year rows stored under the
        ' same FY survive this import. The current-year and previous-year imports can therefore
        ' run in either order.
        objCMD.Parameters.AddWithValue("@YearDetail", strFY & "")
        objCMD.ExecuteNonQuery()

        '***************************************************************************
        'Comments: GET DATA FROM TABLE
        '***************************************************************************" */
        StrSql = "Select * From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & _
        intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        objDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@FY", strFY & "")
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY & "")
        objDataAdapter.SelectCommand.Transaction = objTrans
        objDataAdapter.Fill(objDataSet, "NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")
        dt = objDataSet.Tables("NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")

        '***************************************************************************
        'Comments: CHECK FROM EXCEL IS BLANK 
        '***************************************************************************" */
        With Sheet
            ' Uses the same row 4 start and the same blank-label stop as the director import.
            For intLoopIndex = 4 To .Rows.Count
                strExcelLabel = Trim(Sheet.Cells(intLoopIndex, 1).Text.ToString)
                If dtLabelDefination.Select("StandardLabel ='" & strExcelLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    StrName = dtLabelDefination.Select("StandardLabel ='" & strExcelLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    StrName = strExcelLabel.Trim
                End If

                ' Here StrName is used only to detect the end of the data; it is not stored
                ' anywhere.
                If StrName = "" Then
                    Exit For
                Else
                    row = dt.NewRow
                    row.Item("CompanyID") = intCompanyID
                    row.Item("FY") = strFY
                    row.Item("YearDetail") = strFY
                    row.Item("ReportType") = intNatureOfReport
                    ' The raw column A text is stored, not the mapped ElementName. A label found
                    ' in dtLabelDefination is therefore saved exactly as typed in the sheet.
                    row.Item("NatureOfInvestmentPurchasedOrSoldDuringPeriod") = Sheet.Cells(intLoopIndex, 1).Text.ToString
                    row.Item("TypeOfInvestment") = Sheet.Cells(intLoopIndex, 2).Text.ToString
                    ' Each quantity or price goes through Val on the cell value, so blank or
                    ' non-numeric cells are saved as 0.
                    row.Item("NumberUnitsPurchased") = Val(Sheet.Cells(intLoopIndex, 3).Value)
                    row.Item("FaceValueUnitsPurchased") = Val(Sheet.Cells(intLoopIndex, 4).Value)
                    row.Item("PurchasePriceUnits") = Val(Sheet.Cells(intLoopIndex, 5).Value)
                    row.Item("NumberUnitsSold") = Val(Sheet.Cells(intLoopIndex, 6).Value)
                    row.Item("SellingPriceUnits") = Val(Sheet.Cells(intLoopIndex, 7).Value)
                    dt.Rows.Add(row)
                End If
            Next
        End With

        Dim objCMDBuilderOld As New SqlCommandBuilder
        objCMDBuilderOld = New SqlCommandBuilder(objDataAdapter)
        objDataAdapter.Update(dt)
        objTrans.Commit()
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "FrmNotesOtherDisclosures _ BtnInvestSave_Click")
        RollbackTransaction(objTrans)
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Same as the current-year import, but the rows are stored and replaced under YearDetail =
    ''' strPreviousYear.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesOtherDisclosures()
        On Error GoTo Err_Handler

        '***************************************************************************
        'Comments: Variable Declaration 
        '***************************************************************************"/
        Dim objDataAdapter As SqlDataAdapter
        Dim objDataSet As New DataSet
        Dim dt As New DataTable
        Dim row As DataRow

        Dim intLoopIndex As Integer
        Dim StrName As String
        Dim strExcelLabel As String

        '***************************************************************************
        'Comments : OPEN CONNECTION 
        '***************************************************************************"/
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        '***************************************************************************
        'Comments: Delete old data, if any, from the table for the currenct company 
        '         Fy and nature of report 
        '***************************************************************************" */
        StrSql = "Delete From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & _
       intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim objTrans As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim objCMD As New SqlCommand(StrSql, cnDraleTix, objTrans)
        objCMD.Parameters.AddWithValue("@FY", strFY & "")
        ' Only rows tagged with the previous year are deleted, so current-year rows under the same
        ' FY stay in place.
        objCMD.Parameters.AddWithValue("@YearDetail", strPreviousYear & "")
        objCMD.ExecuteNonQuery()

        '***************************************************************************
        'Comments: GET DATA FROM TABLE
        '***************************************************************************" */
        StrSql = "Select * From [NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & _
        intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        objDataAdapter = New SqlDataAdapter(StrSql, cnDraleTix)
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@FY", strFY & "")
        objDataAdapter.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear & "")
        objDataAdapter.SelectCommand.Transaction = objTrans
        objDataAdapter.Fill(objDataSet, "NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")
        dt = objDataSet.Tables("NotesOtherDisclosures - AcquisitionAndDisposalOfInvestments")

        '***************************************************************************
        'Comments: CHECK FROM EXCEL IS BLANK 
        '***************************************************************************" */
        With Sheet
            For intLoopIndex = 4 To .Rows.Count
                strExcelLabel = Trim(Sheet.Cells(intLoopIndex, 1).Text.ToString)
                If dtLabelDefination.Select("StandardLabel ='" & strExcelLabel.Trim.Replace("'", "''") & "'").Length > 0 Then
                    StrName = dtLabelDefination.Select("StandardLabel ='" & strExcelLabel.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    StrName = strExcelLabel.Trim
                End If

                If StrName = "" Then
                    Exit For
                Else
                    row = dt.NewRow
                    row.Item("CompanyID") = intCompanyID
                    row.Item("FY") = strFY
                    ' FY stays strFY while YearDetail carries strPreviousYear, so previous-year
                    ' figures are stored under the current filing year and told apart only by
                    ' YearDetail.
                    row.Item("YearDetail") = strPreviousYear
                    row.Item("ReportType") = intNatureOfReport
                    row.Item("NatureOfInvestmentPurchasedOrSoldDuringPeriod") = Sheet.Cells(intLoopIndex, 1).Text.ToString
                    row.Item("TypeOfInvestment") = Sheet.Cells(intLoopIndex, 2).Text.ToString
                    row.Item("NumberUnitsPurchased") = Val(Sheet.Cells(intLoopIndex, 3).Value)
                    row.Item("FaceValueUnitsPurchased") = Val(Sheet.Cells(intLoopIndex, 4).Value)
                    row.Item("PurchasePriceUnits") = Val(Sheet.Cells(intLoopIndex, 5).Value)
                    row.Item("NumberUnitsSold") = Val(Sheet.Cells(intLoopIndex, 6).Value)
                    row.Item("SellingPriceUnits") = Val(Sheet.Cells(intLoopIndex, 7).Value)
                    dt.Rows.Add(row)
                End If
            Next
        End With

        Dim objCMDBuilderOld As New SqlCommandBuilder
        objCMDBuilderOld = New SqlCommandBuilder(objDataAdapter)
        objDataAdapter.Update(dt)
        objTrans.Commit()
        ' The flag is set only after the commit; a failure at any earlier step skips this line.
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "FrmNotesOtherDisclosures _ BtnInvestSave_Click")
        ' The rollback undoes the previous-year delete as well as any inserts made before the
        ' error.
        RollbackTransaction(objTrans)
        Resume Exit_Handler
    End Sub

End Class
