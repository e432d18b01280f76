' Imports company data from an Excel worksheet into SQL Server tables for the current company, and
' handles the form's setup, file picking and schedule selection. Each import routine reopens the
' shared connection if needed and loads the target table's rows. It then reads the worksheet from
' row 4 down, mapping column-1 labels through dtLabelDefination to element names.
' ImportCompanyInfo edits the company's existing first row in place.
' ImportDetailsOfPrincipalProduct and ImportDocumentInfo delete the company's rows for strFY and
' insert fresh ones inside one transaction. ImportDocumentInfo sets intNatureOfReport, which
' ImportDetailsOfPrincipalProduct later stamps into each product row as ReportType.
Imports excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The form opens as an MDI child of frmMainForm.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    Private Sub frmImportFromExcell_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The main panel is hidden while this form is shown, and the background takes its colour
        ' from the intRed, intGreen and intBlue values.
        frmMainForm.pnlMain.Visible = False
        Me.BackColor = System.Drawing.Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        txtPath.Text = ""
    End Sub

    Private Sub chkSelectAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim i As Short
        ' Writes the check box state into column 0 of each non-empty row, so rows past the last
        ' filled one are left alone.
        For i = 0 To sprSchedule_Sheet1.NonEmptyRowCount - 1
            sprSchedule_Sheet1.Cells(i, 0).Value = chkSelectAll.Checked
        Next
        blnApplicableSchedule = True
    End Sub

    Private Sub lnkBrowse_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBrowse.LinkClicked
        ' Any exception is logged and the handler exits; Cancel leaves txtPath unchanged.
        On Error GoTo L1
        Dim dlgOpen = New OpenFileDialog
        Dim result As DialogResult
        result = dlgOpen.ShowDialog()
        If result = Windows.Forms.DialogResult.Cancel Then Exit Sub
        txtPath.Text = dlgOpen.FileName
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "frmImportFromExcel _ lnkBrowse_LinkClicked")
        Resume L0
    End Sub
    ''' <summary>
    ''' Expects the company's row to exist already: Rows(0) is edited, never added. If the query
    ''' returns no row, the first assignment raises an error, which is logged, and nothing is saved.
    ''' </summary>
    Private Sub ImportCompanyInfo(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo L5
        Dim sdaTable As SqlDataAdapter
        Dim dtsTable As New DataSet
        Dim dtbTable As New DataTable
        Dim intRowCnt As Integer
        Dim strselect As String, strValue As String
        Dim strLabel As String
        ' A Closed or Broken shared connection is replaced by a new one built from
        ' strRegConnectionString.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString
        sdaTable = New SqlDataAdapter(StrSql, cnDraleTix)
        sdaTable.Fill(dtsTable, strTableName)
        dtbTable = dtsTable.Tables(strTableName)

        ' Rows 1 to 3 are skipped. The loop normally ends at the first row whose column-1 text is
        ' blank, not at Sheet.Rows.Count.
        For intRowCnt = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(Sheet.Cells(intRowCnt, 1), excel.Range).Text.ToString)
            ' Single quotes are doubled so the label can sit inside the quoted DataTable.Select
            ' filter, e.g. Director's becomes Director''s.
            strLabel = Replace(strLabel, "'", "''")
            If strLabel <> "" Then
                ' A label found as a StandardLabel is replaced by its ElementName; an unmatched
                ' label is used as the element name itself, so the sheet may hold element names
                ' directly.
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim() & "'").Length > 0 Then
                    strselect = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim() & "'")(0)("ElementName")
                Else
                    strselect = strLabel.Trim()
                End If
                ' An empty ElementName stops reading, but control still reaches the Update below.
                If strselect = "" Then
                    Exit For
                End If
                ' CompanyID is rewritten on every matched row, keeping the row tied to
                ' intCompanyID.
                dtbTable.Rows(0)("CompanyID") = intCompanyID
                Select Case strselect
                    Case "NameOfCompany"
                        strValue = Trim(CType(Sheet.Cells(intRowCnt, 2), excel.Range).Value)
                        If strValue = "" Then
                            ' Exit Sub here skips the Update, so none of this sheet's values are
                            ' saved, and blnUploadStatus is not set.
                            MsgBox("Name of the Company in Excel Sheet : General Information is blank. General Information will not  be imported", MsgBoxStyle.Information)
                            Exit Sub
                        Else
                            dtbTable.Rows(0)("CompanyName") = strValue
                        End If
                    Case "CorporateIdentityNumber"
                        strValue = Trim(CType(Sheet.Cells(intRowCnt, 2), excel.Range).Value)
                        dtbTable.Rows(0)("CorporateID") = strValue
                    Case "PermanentAccountNumberOfEntity"
                        strValue = Trim(CType(Sheet.Cells(intRowCnt, 2), excel.Range).Value)
                        dtbTable.Rows(0)("PAN") = strValue
                    Case "AddressOfRegisteredOfficeOfCompany"
                        strValue = Trim(CType(Sheet.Cells(intRowCnt, 2), excel.Range).Value)
                        dtbTable.Rows(0)("CompanyAddrress") = strValue
                    Case "TypeOfIndustry"
                        strValue = Trim(CType(Sheet.Cells(intRowCnt, 2), excel.Range).Value)
                        dtbTable.Rows(0)("TypeOfIndustry") = strValue
                    ' Unrecognised labels are skipped and reading continues with the next row.
                    Case Else
                        Continue For
                End Select
            Else
                Label2.Text = ""
                GoTo L4
            End If
        Next
L4:
        ' The command builder supplies the UPDATE that sdaTable.Update needs, derived from the
        ' SELECT above.
        Dim cmdTable1 As New SqlCommandBuilder(sdaTable)

        sdaTable.Update(dtbTable)
        blnUploadStatus = True
L0:
        Exit Sub
L5:
        Call LogError(Err.Description, "frmImportFromExcel _ ImportCompanyInfo")

        ' After logging, the routine returns normally; blnUploadStatus is only set on the success
        ' path.
        Resume L0


    End Sub


    ''' <summary>
    ''' Replaces the company's principal-product rows for strFY with one new row per sheet row, from
    ''' row 4 to the first blank column-1 cell.
    ''' </summary>
    Private Sub ImportDetailsOfPrincipalProduct(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo L1

        Dim sdaTable As SqlDataAdapter
        Dim dtsTable As New DataSet
        Dim dtbTable As New DataTable
        Dim dtrTable As DataRow
        Dim strvalue As String
        Dim introwcnt As Integer
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY"

        ' The delete, select and inserts share one transaction, so a failure rolls back the delete
        ' too. Each command on the connection is given trnXbrl, because SqlClient rejects commands
        ' without it while a local transaction is open.
        Dim trnXbrl As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdXbrl As New SqlCommand(StrSql, cnDraleTix, trnXbrl)
        ' A Nothing strFY is sent as an empty string, so the delete and select match rows whose FY
        ' is empty.
        cmdXbrl.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdXbrl.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY"
        sdaTable = New SqlDataAdapter(StrSql, cnDraleTix)
        sdaTable.SelectCommand.Transaction = trnXbrl
        sdaTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        sdaTable.Fill(dtsTable, strTableName)
        dtbTable = dtsTable.Tables(strTableName)
        strvalue = ""
        For introwcnt = 4 To Sheet.Rows.Count
            strvalue = Trim(CType(Sheet.Cells(introwcnt, 1), excel.Range).Value)
            If strvalue = "" Then Exit For
            If strvalue <> "" Then
                dtrTable = dtbTable.NewRow
                dtrTable("CompanyID") = intCompanyID
                ' FY and YearDetail both receive strFY.
                dtrTable("FY") = strFY
                dtrTable("YearDetail") = strFY
                strvalue = Trim(CType(Sheet.Cells(introwcnt, 1), excel.Range).Value)
                If strvalue <> "" Then
                    dtrTable("ITCNumberOfProduct") = Trim(CType(Sheet.Cells(introwcnt, 1), excel.Range).Value)
                    dtrTable("DescriptionOfProductOrServices") = Trim(CType(Sheet.Cells(introwcnt, 2), excel.Range).Value)
                    dtrTable("UnitOfMeasurementOfPrincipalProductOrServices") = Trim(CType(Sheet.Cells(introwcnt, 3), excel.Range).Value)
                    ' Commas are removed before Val, so "12,500" is stored as 12500. Non-numeric
                    ' text gives 0.
                    dtrTable("TurnoverOfPrincipalProductOrServices") = Val(Replace(Trim(CType(Sheet.Cells(introwcnt, 4), excel.Range).Value), ",", ""))
                    dtrTable("QuantityOfPrincipalProductOrServices") = Val(Replace(Trim(CType(Sheet.Cells(introwcnt, 5), excel.Range).Value), ",", ""))
                    ' ReportType takes whatever intNatureOfReport holds when this runs, such as
                    ' the value ImportDocumentInfo set from the sheet.
                    dtrTable("ReportType") = intNatureOfReport
                End If
                dtbTable.Rows.Add(dtrTable)
            Else
                Label2.Text = ""
                GoTo L0
            End If

        Next
L0:
        Dim cmdTable1 As New SqlCommandBuilder(sdaTable)

        ' Only an insert command is needed: after the delete, every row in dtbTable is new.
        sdaTable.InsertCommand = cmdTable1.GetInsertCommand()
        sdaTable.InsertCommand.Transaction = trnXbrl
        sdaTable.Update(dtbTable)
        ' Commit runs only after all inserts succeed; any earlier error jumps to L1 instead.
        trnXbrl.Commit()
        blnUploadStatus = True
L4:
        Exit Sub
L1:
        Call LogError(Err.Description, "frmImportFromExcel _ ImportDetailsOfPrincipalProduct")
        ' trnXbrl is Nothing if the error came before BeginTransaction. Its Connection is Nothing
        ' once it has been committed or rolled back, so the guard skips Rollback in those cases.
        If trnXbrl IsNot Nothing AndAlso trnXbrl.Connection IsNot Nothing Then trnXbrl.Rollback()
        Resume L4
    End Sub
    ''' <summary>
    ''' Builds a single row of document details for the company and strFY from label/value pairs.
    ''' Column 2 gives the current-year value, and column 3 the previous-year value for the
    ''' meeting-date and period labels.
    ''' </summary>
    Private Sub ImportDocumentInfo(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo L27

        Dim sdaTable As SqlDataAdapter
        Dim dtsTable As New DataSet
        Dim dtbTable As New DataTable
        Dim dtrTable As DataRow

        Dim strValue As String
        Dim strLabel As String
        Dim strselect As String
        Dim introwcnt As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY"
        Dim trnXbrl As SqlTransaction = cnDraleTix.BeginTransaction()
        Dim cmdXbrl As New SqlCommand(StrSql, cnDraleTix, trnXbrl)
        cmdXbrl.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdXbrl.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY"
        sdaTable = New SqlDataAdapter(StrSql, cnDraleTix)
        sdaTable.SelectCommand.Transaction = trnXbrl
        sdaTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        sdaTable.Fill(dtsTable, strTableName)
        dtbTable = dtsTable.Tables(strTableName)
        ' One row is created before the loop and added after it, so every matched label writes
        ' into it; a label repeated later overwrites the earlier value.
        dtrTable = dtbTable.NewRow
        dtrTable("CompanyID") = intCompanyID
        dtrTable("FY") = strFY


        For introwcnt = 4 To Sheet.Rows.Count
            strLabel = Trim(CType(Sheet.Cells(introwcnt, 1), excel.Range).Text.ToString)
            strLabel = Replace(strLabel, "'", "''")
            If strLabel <> "" Then
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim() & "'").Length > 0 Then
                    strselect = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim() & "'")(0)("ElementName")
                Else
                    strselect = strLabel.Trim()
                End If
                If strselect = "" Then
                    Exit For
                End If
                ' Column 2 is read for every non-blank label, including ones the Select Case
                ' ignores.
                strValue = Trim(CType(Sheet.Cells(introwcnt, 2), excel.Range).Value)
                Select Case strselect
                    Case "DateOfBoardMeetingWhenFinalAccountsWereApproved"
                        dtrTable("DateOfBoardMeeting") = strValue
                        dtrTable("DateOfBoardMeetingPY") = Trim(CType(Sheet.Cells(introwcnt, 3), excel.Range).Value)
                    Case "PeriodCoveredByFinancialStatements"
                        dtrTable("PeriodCovered") = strValue
                        dtrTable("PeriodCoveredPY") = Trim(CType(Sheet.Cells(introwcnt, 3), excel.Range).Value)
                    Case "DateOfStartOfReportingPeriod"
                        dtrTable("PeriodFrom") = strValue
                        dtrTable("PeriodFromPY") = Trim(CType(Sheet.Cells(introwcnt, 3), excel.Range).Value)
                    Case "DateOfEndOfReportingPeriod"
                        dtrTable("PeriodTo") = strValue
                        dtrTable("PeriodToPY") = Trim(CType(Sheet.Cells(introwcnt, 3), excel.Range).Value)

                    Case "NatureOfReportStandaloneConsolidated"
                        dtrTable("NatureOfReport") = strValue
                        ' Only the exact text Consolidated selects Consolidated. Any other value,
                        ' blank included, gives Standalone, and the choice is kept in the shared
                        ' intNatureOfReport.
                        If strValue = "Consolidated" Then
                            intNatureOfReport = enumNatureOfReport.Consolidated
                        Else
                            intNatureOfReport = enumNatureOfReport.Standalone
                        End If
                        dtrTable("ReportType") = intNatureOfReport

                    Case "DescriptionOfPresentationCurrency"
                        ' The currency is always stored as INR, whatever the sheet holds.
                        dtrTable("PresentationCurrency") = "INR"
                    Case "LevelOfRoundingUsedInFinancialStatements"
                        dtrTable("LevelOfRounding") = strValue
                        ' The rounding level is also kept in strCompanyLevelsOfRounding for use
                        ' beyond this table.
                        strCompanyLevelsOfRounding = strValue
                    Case "TypeOfBalanceSheet"
                        dtrTable("TypeOfBalanceSheet") = strValue
                    Case "TypeOfIncomeStatement"
                        dtrTable("TypeOfPLStatement") = strValue
                    Case "TypeOfCashFlowStatement"
                        dtrTable("TypeOfCashFlow") = strValue
                    Case "SRNOfForm66"
                        ' SRNNo is stored as an empty string, and the sheet's value is ignored.
                        dtrTable("SRNNo") = ""
                    Case "DateFromWhichRegisterOfMembersRemainedClosed"
                        dtrTable("RegMemberClosedFrom") = strValue
                    Case "DateTillWhichRegisterOfMembersRemainedClosed"
                        dtrTable("RegMemberColsedTo") = strValue
                    Case Else
                        Continue For
                End Select
            Else
                Label2.Text = ""
                GoTo L25
            End If
        Next
L25:
        ' The row is added even when no label matched, giving a row with only CompanyID and FY.
        dtbTable.Rows.Add(dtrTable)

        Dim cmdTable1 As New SqlCommandBuilder(sdaTable)

        sdaTable.InsertCommand = cmdTable1.GetInsertCommand()
        sdaTable.InsertCommand.Transaction = trnXbrl
        sdaTable.Update(dtbTable)
        trnXbrl.Commit()
        blnUploadStatus = True
L26:
        Exit Sub
L27:
        Call LogError(Err.Description, "frmImportFromExcel _ ImportDocumentInfo")
        ' The rollback undoes the delete as well, leaving the earlier rows for this company and FY
        ' in place.
        If trnXbrl IsNot Nothing AndAlso trnXbrl.Connection IsNot Nothing Then trnXbrl.Rollback()
        Resume L26
    End Sub
End Class
