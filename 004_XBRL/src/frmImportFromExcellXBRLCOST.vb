' Imports spreadsheet data into SQL Server tables for the company held in intCompanyID. Each
' import routine reopens the shared connection cnDraleTix if needed, loads that company's rows
' through a SqlDataAdapter, reads the shared worksheet Sheet from row 4 downward, and saves
' through a SqlCommandBuilder bound to the adapter. Column 1 labels are mapped to element names
' through dtLabelDefination when a StandardLabel matches. ImportDocumentInfo sets the shared
' intNatureOfReport, which ImportDetailsOfPrincipalProduct stamps on each product row, so running
' the document import first makes products carry the report type read from the sheet.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO.File
Imports Microsoft.Office.Interop


Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes this form a child window of frmMainForm.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainForm

    End Sub

    Private Sub frmImportFromExcell_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hides the main form's pnlMain while this form is shown and paints the background from
        ' the shared intRed, intGreen and intBlue values.
        frmMainForm.pnlMain.Visible = False
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        txtPath.Text = ""
    End Sub


    ''' <summary>
    ''' Sets column 0 of each non-empty row in sprSchedule_Sheet1 to the select-all state; with zero
    ''' rows the loop body does not run, but blnApplicableSchedule is still set.
    ''' </summary>
    Private Sub chkSelectAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectAll.CheckedChanged
        Dim i As Int16
        For i = 0 To sprSchedule_Sheet1.NonEmptyRowCount - 1
            sprSchedule_Sheet1.Cells(i, 0).Value = chkSelectAll.Checked
        Next i
        blnApplicableSchedule = True
    End Sub
    ''' <summary>
    ''' Cancelling the dialog leaves txtPath as it was; any error is logged through LogError and the
    ''' handler resumes at ExitP.
    ''' </summary>
    Private Sub lnkBrowse_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkBrowse.LinkClicked
        On Error GoTo ErrP
        Dim theDialog As OpenFileDialog = New OpenFileDialog()
        If theDialog.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        txtPath.Text = theDialog.FileName
ExitP:
        Exit Sub
ErrP:
        LogError(Err.Description, "frmImportFromExcel _ lnkBrowse_LinkClicked")
        Resume ExitP

    End Sub
    ''' <summary>
    ''' Updates the company's existing row, dt.Rows(0), rather than inserting one. If no row exists
    ''' for intCompanyID, that access raises an error, which is logged and nothing is saved. Reading
    ''' stops at the first blank label or at a label whose mapped field name is empty.
    ''' </summary>
    Private Sub ImportCompanyInfo(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo ErrP

        Dim cmSave As SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim strLabel As String, ExcelRowNo As Integer, strValue As String, strFieldName As String

        ' The shared connection is replaced and opened only when it is closed or broken; otherwise
        ' the open connection is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString
        Dim da As New SqlDataAdapter(StrSql, cnDraleTix)
        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)


        For ExcelRowNo = 4 To Sheet.Rows.Count
            strLabel = Trim(Sheet.Cells(ExcelRowNo, 1).Text.ToString)
            ' Doubles single quotes so the label can sit inside the quoted DataTable.Select
            ' filter, e.g. Director's Name becomes StandardLabel ='Director''s Name'.
            strLabel = Strings.Replace(strLabel, "'", "''")
            If strLabel <> "" Then
                ' When a StandardLabel matches, the ElementName of the first match is used;
                ' otherwise the label text itself is treated as the field name.
                If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'").Length > 0 Then
                    strFieldName = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'")(0)("ElementName")
                Else
                    strFieldName = strLabel.Trim
                End If
                If strFieldName = "" Then
                    Exit For
                End If

                dt.Rows(0)("CompanyID") = intCompanyID

                strValue = Trim(Sheet.Cells(ExcelRowNo, 2).Value())

                ' Only these five field names are written; any other label is read and ignored.
                Select Case strFieldName
                    Case "NameOfCompany"
                        ' A blank company name leaves the sub before da.Update, so none of the
                        ' values set earlier in the loop are saved and blnUploadStatus is not set.
                        If strValue = "" Then
                            MsgBox("Name of the Company in Excel Sheet : General Information is blank. General Information will not  be imported", MsgBoxStyle.Information)
                            Exit Sub
                        Else
                            dt.Rows(0)("CompanyName") = strValue
                        End If

                    Case "CorporateIdentityNumber"
                        dt.Rows(0)("CorporateID") = strValue
                    Case "PermanentAccountNumberOfEntity"
                        dt.Rows(0)("PAN") = strValue
                    Case "AddressOfRegisteredOfficeOfCompany"
                        dt.Rows(0)("CompanyAddrress") = strValue
                    Case "TypeOfIndustry"
                        dt.Rows(0)("TypeOfIndustry") = strValue
                End Select

            Else
                Label2.Text = ""
                Exit For
            End If
        Next
        cmSave = New SqlCommandBuilder
        ' The builder derives the UPDATE from the adapter's SELECT, which needs a primary key on
        ' the table; da.Update then writes only the modified row.
        cmSave = New SqlCommandBuilder(da)
        da.Update(dt)
        blnUploadStatus = True
ExitP:
        Exit Sub
ErrP:
        LogError(Err.Description, "frmImportFromExcel _ ImportCompanyInfo")
        Resume ExitP
    End Sub
    ''' <summary>
    ''' Replaces the company's product rows for strFY: deletes them, then inserts one row per sheet
    ''' row from row 4 until column 1 is blank, all inside one transaction.
    ''' </summary>
    Private Sub ImportDetailsOfPrincipalProduct(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo ErrP

        Dim cmSave As SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim strLabel As String, ExcelRowNo As Integer

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."
        Dim tr As SqlTransaction = Nothing
        ' The delete, the fill and the inserts share this transaction; any error jumps to ErrP,
        ' which rolls it back so the previous rows are kept.
        tr = cnDraleTix.BeginTransaction()
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        Dim cm As New SqlCommand(StrSql, cnDraleTix)
        cm.Transaction = tr
        cm.Parameters.AddWithValue("@FY", strFY)
        cm.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        Dim da As New SqlDataAdapter(StrSql, cnDraleTix)
        ' SqlClient requires each command run on a connection with a pending transaction to be
        ' enlisted in it, otherwise the command fails.
        da.SelectCommand.Transaction = tr
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        ' After the delete this fill returns no rows; the empty table only supplies the schema for
        ' NewRow.
        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)
        strLabel = ""

        For ExcelRowNo = 4 To Sheet.Rows.Count
            strLabel = Trim(Sheet.Cells(ExcelRowNo, 1).Value())
            If strLabel = "" Then
                Exit For
            End If
            If strLabel <> "" Then
                dr = dt.NewRow
                dr("CompanyID") = intCompanyID
                dr("FY") = strFY
                dr("YearDetail") = strFY


                strLabel = Trim(Sheet.Cells(ExcelRowNo, 1).Value())
                If strLabel <> "" Then
                    dr("ITCNumberOfProduct") = Trim(Sheet.Cells(ExcelRowNo, 1).Value())
                    dr("DescriptionOfProductOrServices") = Trim(Sheet.Cells(ExcelRowNo, 2).Value())
                    dr("UnitOfMeasurementOfPrincipalProductOrServices") = Trim(Sheet.Cells(ExcelRowNo, 3).Value())
                    ' Val reads leading numeric text and gives 0 for blank cells; a cell of 1,200
                    ' is stored as 1 because Val stops at the comma.
                    dr("TurnoverOfPrincipalProductOrServices") = Val(Trim(Sheet.Cells(ExcelRowNo, 4).Value()))
                    dr("QuantityOfPrincipalProductOrServices") = Val(Trim(Sheet.Cells(ExcelRowNo, 5).Value()))
                    ' intNatureOfReport holds whatever ImportDocumentInfo last set.
                    dr("ReportType") = intNatureOfReport
                End If
                dt.Rows.Add(dr)
            Else
                Label2.Text = ""
                Exit For
            End If
        Next
        cmSave = New SqlCommandBuilder
        cmSave = New SqlCommandBuilder(da)
        ' Builder-generated commands are not enlisted automatically, so the insert command is
        ' attached to the transaction before Update.
        cmSave.GetInsertCommand().Transaction = tr
        da.Update(dt)
        tr.Commit()
        blnUploadStatus = True
ExitP:
        Exit Sub
ErrP:
        RollbackTransaction(tr)
        LogError(Err.Description, "frmImportFromExcel _ ImportDetailsOfPrincipalProduct")
        Resume ExitP
    End Sub
    ''' <summary>
    ''' Builds a single new row for the company and strFY from label/value pairs: column 2 holds the
    ''' current-year value and, for date and period fields, column 3 the previous-year value. The
    ''' old row for that year is deleted first in the same transaction.
    ''' </summary>
    Private Sub ImportDocumentInfo(ByVal strTableName As String, ByVal intIndex As Int16)
        On Error GoTo ErrP
        Dim cmSave As SqlCommandBuilder
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim strLabel As String, ExcelRowNo As Integer, strValue As String, strFieldName As String


        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        Label2.Text = "Importing Data " & strTableName & ".........."
        Dim tr As SqlTransaction = Nothing
        tr = cnDraleTix.BeginTransaction()
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        Dim cm As New SqlCommand(StrSql, cnDraleTix)
        cm.Transaction = tr
        cm.Parameters.AddWithValue("@FY", strFY)
        cm.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY"
        Dim da As New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = tr
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)

        dr = dt.NewRow
        With dr
            .Item("CompanyID") = intCompanyID
            .Item("FY") = strFY
            ' The loop ends at the first blank label or empty field name; the row is still
            ' inserted afterwards with the fields read so far, and unset columns stay null.
            For ExcelRowNo = 4 To Sheet.Rows.Count
                strLabel = Trim(Sheet.Cells(ExcelRowNo, 1).Text.ToString)
                strLabel = Strings.Replace(strLabel, "'", "''")
                If strLabel <> "" Then
                    If dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'").Length > 0 Then
                        strFieldName = dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'")(0)("ElementName")
                    Else
                        strFieldName = strLabel.Trim
                    End If
                    If strFieldName = "" Then
                        Exit For
                    End If
                    strValue = Trim(Sheet.Cells(ExcelRowNo, 2).Value())
                    Select Case strFieldName
                        Case "DateOfBoardMeetingWhenFinalAccountsWereApproved"
                            .Item("DateOfBoardMeeting") = strValue
                            .Item("DateOfBoardMeetingPY") = Trim(Sheet.Cells(ExcelRowNo, 3).Value())
                        Case "PeriodCoveredByFinancialStatements"
                            .Item("PeriodCovered") = strValue
                            .Item("PeriodCoveredPY") = Trim(Sheet.Cells(ExcelRowNo, 3).Value())
                        Case "DateOfStartOfReportingPeriod"
                            .Item("PeriodFrom") = strValue
                            .Item("PeriodFromPY") = Trim(Sheet.Cells(ExcelRowNo, 3).Value())
                        Case "DateOfEndOfReportingPeriod"
                            .Item("PeriodTo") = strValue
                            .Item("PeriodToPY") = Trim(Sheet.Cells(ExcelRowNo, 3).Value())
                        Case "NatureOfReportStandaloneConsolidated"
                            .Item("NatureOfReport") = strValue
                            ' Only the exact text Consolidated selects Consolidated; any other
                            ' value, including blank, gives Standalone. The shared
                            ' intNatureOfReport is updated for later imports.
                            If strValue = "Consolidated" Then
                                intNatureOfReport = ReportType.Consolidated
                            Else
                                intNatureOfReport = ReportType.Standalone
                            End If
                            .Item("ReportType") = intNatureOfReport
                        Case "DescriptionOfPresentationCurrency"
                            ' The currency column is always stored as INR, whatever the sheet
                            ' contains.
                            .Item("PresentationCurrency") = "INR"
                        Case "LevelOfRoundingUsedInFinancialStatements"
                            .Item("LevelOfRounding") = strValue
                            ' The rounding level is also kept in the shared
                            ' strCompanyLevelsOfRounding.
                            strCompanyLevelsOfRounding = strValue
                        Case "TypeOfBalanceSheet"
                            .Item("TypeOfBalanceSheet") = strValue
                        Case "TypeOfIncomeStatement"
                            .Item("TypeOfPLStatement") = strValue
                        Case "TypeOfCashFlowStatement"
                            .Item("TypeOfCashFlow") = strValue
                        Case "SRNOfForm66"
                            .Item("SRNNo") = strValue
                        Case "DateFromWhichRegisterOfMembersRemainedClosed"
                            .Item("RegMemberClosedFrom") = strValue
                        Case "DateTillWhichRegisterOfMembersRemainedClosed"
                            .Item("RegMemberColsedTo") = strValue
                    End Select
                Else
                    Label2.Text = ""
                    Exit For
                End If
            Next
            dt.Rows.Add(dr)

        End With
        cmSave = New SqlCommandBuilder
        cmSave = New SqlCommandBuilder(da)
        ' Enlists the generated insert in the open transaction, as in
        ' ImportDetailsOfPrincipalProduct.
        cmSave.GetInsertCommand().Transaction = tr
        da.Update(dt)
        tr.Commit()
        blnUploadStatus = True
ExitP:
        Exit Sub
ErrP:
        ' Rolls back the delete and any partial insert before logging, so a failed import leaves
        ' the year's earlier row in place.
        RollbackTransaction(tr)
        LogError(Err.Description, "frmImportFromExcel _ ImportDocumentInfo")
        Resume ExitP
    End Sub

End Class
