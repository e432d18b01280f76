' Imports worksheet data for the current company into SQL Server tables, as an MDI child of the
' main form. Each import routine walks the shared Sheet from row 4, takes a label from column 1
' and maps it to an element name through dtLabelDefination's StandardLabel to ElementName rows. It
' then writes values through a SqlDataAdapter whose update commands come from a SqlCommandBuilder.
' The routines share cnDraleTix, reopening it when it is closed or broken, and read globals such
' as intCompanyID, strFY and Sheet, which must be set before they run. ImportDocumentInfo sets
' intNatureOfReport, which ImportDetailsOfPrincipalProduct stores as ReportType, so document info
' must be imported first for that value to match.
Imports System.Data.SqlClient
Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    Private Sub frmImportFromExcell_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hides the parent form's main panel while this form is in use, and takes the form colour
        ' from the shared intRed, intGreen and intBlue values.
        frmMainForm.pnlMain.Visible = False
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        txtPath.Text = ""

    End Sub
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim intCtr As Int16
        Dim intRow As Int16
        ' NonEmptyRowCount is a count, so the loop runs over zero-based rows; for example, 5
        ' non-empty rows gives rows 0 to 4.
        intRow = sprSchedule_Sheet1.NonEmptyRowCount - 1
        For intCtr = 0 To intRow
            ' Locked check cells keep their value, so only selectable rows follow the Select All
            ' box.
            If sprSchedule_Sheet1.Cells(intCtr, 0).Locked = False Then
                sprSchedule_Sheet1.Cells(intCtr, 0).Value = chkSelectAll.Checked
            End If
        Next
        ' Set on every toggle, even when no cell was unlocked or changed.
        blnApplicableSchedule = True
    End Sub
    Private Sub lnkBrowse_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBrowse.LinkClicked
        Dim objFileOpen As New OpenFileDialog()
        ' Any result other than Cancel is accepted; when the dialog is cancelled, txtPath keeps
        ' its old text.
        If objFileOpen.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            txtPath.Text = objFileOpen.FileName
        End If
    End Sub

    ''' <summary>
    ''' Updates fields of the first existing row for intCompanyID, so that company must already have
    ''' a row in the table; dt.Rows(0) fails when the select returns none.
    ''' </summary>
    Private Sub ImportCompanyInfo(ByVal strTableName As String, ByVal intIndex As Int16)
        Dim DadEntity As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        ' Or evaluates both sides, which is harmless here because State is only read.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' Any "]" in the table name is doubled so the bracketed identifier stays valid; for
        ' example, a]b becomes [a]]b].
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString
        DadEntity = New SqlDataAdapter(StrSql, cnDraleTix)
        ' The DataTable is named after strTableName so the lookup on the next line finds it.
        DadEntity.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)

        Dim rowIndex As Integer
        Dim strColumnValue As String
        Dim strColumnName As String
        Dim strDataXL As String
        ' Reading starts at row 4 and stops at the first blank label in column 1.
        For rowIndex = 4 To Sheet.Rows.Count
            strDataXL = Trim(Sheet.Cells(rowIndex, 1).Text.ToString)
            ' Single quotes are doubled so the label can sit inside the quoted Select filter; for
            ' example, Director's becomes Director''s.
            strDataXL = Replace(strDataXL, "'", "''")
            If strDataXL <> "" Then
                ' When no definition row matches, the raw label is used as the element name, so a
                ' sheet may give element names directly.
                If dtLabelDefination.Select("StandardLabel ='" & strDataXL.Trim & "'").Length > 0 Then
                    strColumnName = dtLabelDefination.Select("StandardLabel ='" & strDataXL.Trim & "'")(0)("ElementName")
                Else
                    strColumnName = strDataXL.Trim
                End If
                ' The label is non-empty here, so this is empty only when a matching definition
                ' row has an empty ElementName.
                If strColumnName = "" Then
                    Exit For
                Else
                    dt.Rows(0)("CompanyID") = intCompanyID
                    strColumnValue = Trim(Sheet.Cells(rowIndex, 2).value)
                    Select Case strColumnName
                        Case "NameOfCompany"
                            ' A blank company name ends the import before Update, so none of the
                            ' other fields read so far are saved and blnUploadStatus is not set.
                            If strColumnValue = "" Then
                                MsgBox("Name of the Company in Excel Sheet : General Information is blank. General Information will not  be imported", MsgBoxStyle.Information)
                                Exit Sub
                            End If
                            dt.Rows(0)("CompanyName") = strColumnValue
                        Case "CorporateIdentityNumber"
                            dt.Rows(0)("CorporateID") = strColumnValue
                        Case "PermanentAccountNumberOfEntity"
                            dt.Rows(0)("PAN") = strColumnValue
                        Case "AddressOfRegisteredOfficeOfCompany"
                            dt.Rows(0)("CompanyAddrress") = strColumnValue
                        Case "TypeOfIndustry"
                            dt.Rows(0)("TypeOfIndustry") = strColumnValue
                    End Select
                End If
            Else
                Label2.Text = ""
                Exit For
            End If
        Next
        Dim cmdBld As New SqlCommandBuilder
        ' The builder derives its UPDATE command from the Select * query, which needs the table to
        ' return key columns.
        cmdBld = New SqlCommandBuilder(DadEntity)
        ' Update sends only rows whose values changed since the Fill.
        DadEntity.Update(dt)
        blnUploadStatus = True

    End Sub
    ''' <summary>
    ''' Replaces all product rows for the company and strFY: it deletes them and then inserts one
    ''' row per sheet row, inside one transaction.
    ''' </summary>
    Private Sub ImportDetailsOfPrincipalProduct(ByVal strTableName As String, ByVal intIndex As Int16)
        Dim DadEntity As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' The delete and the re-insert share this transaction, so a failure anywhere inside the
        ' Try undoes the delete as well.
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = tran
        ' If(strFY, "") passes an empty string when strFY is Nothing, so the parameter always has
        ' a value.
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        DadEntity = New SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient requires every command on a connection with a pending local transaction to
        ' carry that transaction, so the select is enlisted too.
        DadEntity.SelectCommand.Transaction = tran
        DadEntity.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The rows were just deleted in this transaction, so the Fill returns only the schema, and
        ' every row added below becomes an insert.
        DadEntity.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)
        Dim dr As DataRow
        Dim rowIndex As Integer
        Dim strColumnValue As String = ""
        ' Each sheet row from row 4 is one product, until the first blank ITC number in column 1.
        For rowIndex = 4 To Sheet.Rows.Count
            strColumnValue = Trim(Sheet.Cells(rowIndex, 1).value)
            If strColumnValue = "" Then
                Exit For
            End If
            If strColumnValue <> "" Then
                dr = dt.NewRow
                dr("CompanyID") = intCompanyID
                ' FY and YearDetail both receive strFY.
                dr("FY") = strFY
                dr("YearDetail") = strFY
                strColumnValue = Trim(Sheet.Cells(rowIndex, 1).value)
                If strColumnValue <> "" Then
                    dr("ITCNumberOfProduct") = Trim(Sheet.Cells(rowIndex, 1).value)
                    dr("DescriptionOfProductOrServices") = Trim(Sheet.Cells(rowIndex, 2).value)
                    dr("UnitOfMeasurementOfPrincipalProductOrServices") = Trim(Sheet.Cells(rowIndex, 3).value)
                    ' Thousands separators are removed first, then Val reads only the leading
                    ' number, e.g. "1,200" gives 1200, "12abc" gives 12 and "abc" gives 0.
                    dr("TurnoverOfPrincipalProductOrServices") = Val(Replace(Trim(Sheet.Cells(rowIndex, 4).value), ",", ""))
                    dr("QuantityOfPrincipalProductOrServices") = Val(Replace(Trim(Sheet.Cells(rowIndex, 5).value), ",", ""))
                    ' intNatureOfReport is the value last set by ImportDocumentInfo, or whatever
                    ' it held before.
                    dr("ReportType") = intNatureOfReport
                End If
                dt.Rows.Add(dr)
            Else
                Label2.Text = ""
                Exit For
            End If
        Next
        Dim cmdBld As New SqlCommandBuilder
        cmdBld = New SqlCommandBuilder(DadEntity)
        DadEntity.Update(dt)
        ' Commit runs only after Update returns, so a failed insert leaves the old rows in place.
        tran.Commit()
        Catch
            ' After the rollback, Throw rethrows the original exception, so blnUploadStatus is
            ' left unchanged.
            tran.Rollback()
            Throw
        End Try
        blnUploadStatus = True
    End Sub

    ''' <summary>
    ''' Builds a single row for the company and strFY from label/value pairs, with column 2 holding
    ''' the current-year value and column 3 the previous-year value, replacing any earlier row
    ''' inside one transaction.
    ''' </summary>
    Private Sub ImportDocumentInfo(ByVal strTableName As String, ByVal intIndex As Int16)
        Dim DadEntity As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        Dim cmd As SqlCommand
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        DadEntity = New SqlDataAdapter(StrSql, cnDraleTix)
        DadEntity.SelectCommand.Transaction = tran
        DadEntity.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        DadEntity.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)
        Dim dr As DataRow
        ' This one row collects every matched label during the loop and is added only after it
        ' ends.
        dr = dt.NewRow
        dr("CompanyID") = intCompanyID
        dr("FY") = strFY

        Dim rowIndex As Integer
        Dim strColumnValue As String = ""
        Dim strColumnName As String
        Dim strDataXL As String
        For rowIndex = 4 To Sheet.Rows.Count
            strColumnName = Trim(Sheet.Cells(rowIndex, 1).Text.ToString)
            strColumnName = Replace(strColumnName, "'", "''")
            If strColumnName <> "" Then
                If dtLabelDefination.Select("StandardLabel ='" & strColumnName.Trim & "'").Length > 0 Then
                    strDataXL = dtLabelDefination.Select("StandardLabel ='" & strColumnName.Trim & "'")(0)("ElementName")
                Else
                    strDataXL = strColumnName.Trim
                End If

                Select Case strDataXL
                    Case ""
                        Exit For
                    Case Else
                        strColumnValue = Trim(Sheet.Cells(rowIndex, 2).value)
                        Select Case strDataXL
                            Case "DateOfBoardMeetingWhenFinalAccountsWereApproved"
                                dr("DateOfBoardMeeting") = strColumnValue
                                dr("DateOfBoardMeetingPY") = Trim(Sheet.Cells(rowIndex, 3).value)
                            Case "PeriodCoveredByFinancialStatements"
                                dr("PeriodCovered") = strColumnValue
                                dr("PeriodCoveredPY") = Trim(Sheet.Cells(rowIndex, 3).value)
                            Case "DateOfStartOfReportingPeriod"
                                dr("PeriodFrom") = strColumnValue
                                dr("PeriodFromPY") = Trim(Sheet.Cells(rowIndex, 3).value)
                            Case "DateOfEndOfReportingPeriod"
                                dr("PeriodTo") = strColumnValue
                                dr("PeriodToPY") = Trim(Sheet.Cells(rowIndex, 3).value)
                            Case "NatureOfReportStandaloneConsolidated"
                                dr("NatureOfReport") = strColumnValue
                                ' Only the exact text Consolidated selects the consolidated type;
                                ' any other value, including blank, gives Standalone.
                                If strColumnValue = "Consolidated" Then
                                    intNatureOfReport = enumNatureOfReport.Consolidated
                                Else
                                    intNatureOfReport = enumNatureOfReport.Standalone
                                End If
                                dr("ReportType") = intNatureOfReport
                            Case "DescriptionOfPresentationCurrency"
                                ' The stored currency is always INR, whatever the sheet holds.
                                dr("PresentationCurrency") = "INR"
                            Case "LevelOfRoundingUsedInFinancialStatements"
                                dr("LevelOfRounding") = strColumnValue
                                ' Also kept in the global strCompanyLevelsOfRounding for use
                                ' outside this method.
                                strCompanyLevelsOfRounding = strColumnValue
                            Case "TypeOfBalanceSheet"
                                dr("TypeOfBalanceSheet") = strColumnValue
                            Case "TypeOfIncomeStatement"
                                dr("TypeOfPLStatement") = strColumnValue
                            Case "TypeOfCashFlowStatement"
                                dr("TypeOfCashFlow") = strColumnValue
                            Case "SRNOfForm66"
                                dr("SRNNo") = strColumnValue
                            Case "DateFromWhichRegisterOfMembersRemainedClosed"
                                dr("RegMemberClosedFrom") = strColumnValue
                            Case "DateTillWhichRegisterOfMembersRemainedClosed"
                                dr("RegMemberColsedTo") = strColumnValue
                        End Select
                End Select
            Else
                Label2.Text = ""
                Exit For
            End If
        Next
        ' The row is added even when the loop stops at row 4, which then inserts only CompanyID
        ' and FY.
        dt.Rows.Add(dr)
        Dim cmdBld As New SqlCommandBuilder
        cmdBld = New SqlCommandBuilder(DadEntity)
        DadEntity.Update(dt)
        tran.Commit()
        Catch
            tran.Rollback()
            Throw
        End Try
        ' Reached only when the transaction committed.
        blnUploadStatus = True
    End Sub

End Class
