' Replaces the stored director-report disclosures for the current company, financial year and
' report type with label and value pairs read from an Excel sheet, inside one SQL transaction.
' Column 1 of each sheet row becomes an element name through dtLabelDefination, column 2 supplies
' the value, and the rows are collected in a DataTable that an adapter inserts before the commit.
' A failure inside the transaction undoes the delete as well as the inserts and is rethrown.
Imports Microsoft.Office.Interop
Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form
    Private Sub ImportDisclosureDirectosReport()
        Dim DaDisclosureDirectorReport As SqlClient.SqlDataAdapter
        Dim DsDisclosureDirectorReport As New DataSet
        Dim DtDisclosureDirectorReport As New DataTable
        '_____Open connection
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' A closed or broken connection is replaced by a new one built from
            ' strRegConnectionString, not reopened.
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        '______Delete if old value exisit Disclosuredirectorreport___________

        Dim trDisclosureDirectorReport As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        ' The delete and the inserts share one transaction, so old rows disappear only if the
        ' whole new set is written.
        Try
        StrSql = "Delete From [DisclosuresDirectorReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & ""
        Dim cmdDisclosuredirectorReport As SqlClient.SqlCommand = New SqlClient.SqlCommand(StrSql, cnDraleTix, trDisclosureDirectorReport)
        cmdDisclosuredirectorReport.Parameters.AddWithValue("@FY", strFY)
        cmdDisclosuredirectorReport.ExecuteNonQuery()
        '______Fill Disclosuredirectorreport table variable_____________
        StrSql = "Select * From [DisclosuresDirectorReport] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & ""
        ' This select runs after the delete in the same transaction, so it returns no rows and
        ' mainly gives the table its schema for NewRow and the command builder.
        DaDisclosureDirectorReport = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DaDisclosureDirectorReport.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        DaDisclosureDirectorReport.SelectCommand.Transaction = trDisclosureDirectorReport
        DaDisclosureDirectorReport.Fill(DsDisclosureDirectorReport, "DisclosuresDirectorReport")
        DtDisclosureDirectorReport = DsDisclosureDirectorReport.Tables("DisclosuresDirectorReport")
        Dim drDisclosureDirectorsReport As DataRow
        Dim i, intRowCount As Integer
        Dim strElementName, strItemText, strDisclosureElementName As String
        ' The count covers every worksheet row, so the loop depends on the first blank label to
        ' stop.
        intRowCount = Sheet.Rows.Count
        For i = 1 To intRowCount
            '_____Validation for DEI component and Abstract_____________
            strItemText = Trim((CType(Sheet.Cells(i, 1), Excel.Range).Text).ToString)
            ' A label that matches a StandardLabel takes that row's element name; otherwise the
            ' cell text itself is used as the element name. Quotes are doubled for the Select
            ' filter syntax.
            If dtLabelDefination.Select("StandardLabel ='" & strItemText.Trim.Replace("'", "''") & "'").Length > 0 Then
                strDisclosureElementName = dtLabelDefination.Select("StandardLabel ='" & strItemText.Trim.Replace("'", "''") & "'")(0)("ElementName")
            Else
                strDisclosureElementName = strItemText.Trim
            End If
            ' The first row with a blank label ends the import, and any rows after it are ignored.
            If strDisclosureElementName = "" Then
                Exit For
            End If
            ' Names ending in "abstract" in any letter case, such as "DirectorsReportAbstract",
            ' are headings and are skipped.
            If UCase(Microsoft.VisualBasic.Right(strDisclosureElementName, 8)) = "ABSTRACT" Then
                Continue For
            End If
            '__________________________________________________________________
            drDisclosureDirectorsReport = DtDisclosureDirectorReport.NewRow()
            drDisclosureDirectorsReport("CompanyID") = intCompanyID
            drDisclosureDirectorsReport("FY") = strFY
            drDisclosureDirectorsReport("ElementName") = strDisclosureElementName
            ' An element missing from dtBusinessRule is stored as for a non-numeric element. For
            ' numeric types "1,250,000" is stored as "1250000".
            Dim drRule() As DataRow = dtBusinessRule.Select("ElementName='" & strDisclosureElementName.Replace("'", "''") & "'")
            If drRule.Length > 0 AndAlso (drRule(0)("DataType") = "decimal" Or drRule(0)("DataType") = "monetary") Then
                drDisclosureDirectorsReport("CYAmount") = Replace(Trim(CType(Sheet.Cells(i, 2), Excel.Range).Value2), ",", "")
            Else
                drDisclosureDirectorsReport("CYAmount") = Trim(CType(Sheet.Cells(i, 2), Excel.Range).Value2)
            End If
            drDisclosureDirectorsReport("ReportType") = intNatureOfReport
            DtDisclosureDirectorReport.Rows.Add(drDisclosureDirectorsReport)
        Next
        '_______________________________________________________________________________
        Dim cbDisclosureDirectorReport As SqlClient.SqlCommandBuilder = New SqlClient.SqlCommandBuilder
        cbDisclosureDirectorReport = New SqlClient.SqlCommandBuilder(DaDisclosureDirectorReport)
        DaDisclosureDirectorReport.InsertCommand = cbDisclosureDirectorReport.GetInsertCommand()
        ' SqlClient rejects a command on a connection with a pending transaction unless that
        ' command has the transaction set, so the built insert command needs it attached.
        DaDisclosureDirectorReport.InsertCommand.Transaction = trDisclosureDirectorReport
        DaDisclosureDirectorReport.Update(DtDisclosureDirectorReport)
        trDisclosureDirectorReport.Commit()
        Catch
        trDisclosureDirectorReport.Rollback()
        Throw
        End Try
        ' Reached only after a commit, since the Catch rethrows.
        blnUploadStatus = True
    End Sub
End Class
