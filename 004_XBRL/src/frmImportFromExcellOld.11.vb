' Imports worksheet rows into SQL Server note tables, one table per method, keyed by the company,
' financial year and report type held in DRALETIX. Each method reopens the shared
' DRALETIX.cnDraleTix connection if needed, deletes the stored rows for that key, and selects the
' now-empty match to get the table's columns. It then builds one DataRow per sheet row from row 4
' down until column 1 is blank and inserts them through a SqlCommandBuilder. Four of the methods
' map column 1 through dtLabelDefination, and only the segment import wraps its delete and inserts
' in a transaction. Success sets blnUploadStatus to True; errors go to LogError and are swallowed.
Imports System.Data
Imports System.Data.SqlClient
Imports Range = Microsoft.Office.Interop.Excel.Range

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

#Region "Financials -> Profit,Loss and Other Comprehensive Income"

    ''' <summary>
    ''' Replaces the previous-year secondary-segment rows (YearDetail = strPreviousYear under the
    ''' current FY) with the sheet's rows. Column 1 is a segment label or name, and columns 2 to 4
    ''' are revenue, assets and additions to non-current assets, read as numbers.
    ''' </summary>
    Private Sub ImportPYDetailsOfNotesSecondarySeg()
        ' Any runtime error, including a SqlException from the commands, jumps to Err_Handler, so
        ' the caller never receives an exception.
        On Error GoTo Err_Handler

        Dim dtNotesSegmentReportingDetailsOfSecondarySegment As New DataTable, DrNoteDetails As DataRow
        Dim daNotesSegmentReportingDetailsOfSecondarySegment As SqlClient.SqlDataAdapter, dsNotes As New DataSet()
        Dim trnImport As SqlClient.SqlTransaction = Nothing

        ' Or evaluates both state tests. A closed or broken shared connection is replaced by a new
        ' one built from strRegConnectionString and opened, and it is stored back in DRALETIX for
        ' later callers; an open connection is reused as it is.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString) : DRALETIX.cnDraleTix.Open()
        ' The delete runs inside a transaction that commits only after Update. If a later step
        ' raises an error, the handler logs and rolls it back, so the earlier rows are kept.
        trnImport = DRALETIX.cnDraleTix.BeginTransaction()
        ' CompanyID and ReportType are joined into the SQL text, while FY and YearDetail are sent
        ' as parameters.
        DRALETIX.StrSql = "Delete From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString() & " And YearDetail = @YearDetail"
        Dim cmdSegmentDetail As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' SqlClient refuses to run a command on a connection that has a pending local transaction
        ' unless the command carries that transaction, so the delete, the select and the insert
        ' are each given trnImport.
        cmdSegmentDetail.Transaction = trnImport
        ' If(..., "") turns a Nothing year string into an empty string, so both parameters always
        ' have a value to send.
        cmdSegmentDetail.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, "")) : cmdSegmentDetail.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        cmdSegmentDetail.ExecuteNonQuery()

        ' The select uses the same filter as the delete, so inside the transaction it returns no
        ' rows. Fill still gives the DataTable the table's columns, which NewRow needs, and gives
        ' SqlCommandBuilder the SELECT from which it derives the INSERT.
        DRALETIX.StrSql = "Select * From [NotesSegmentReportingDetailsOfSecondarySegment] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString() & " And YearDetail = @YearDetail"
        daNotesSegmentReportingDetailsOfSecondarySegment = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        daNotesSegmentReportingDetailsOfSecondarySegment.SelectCommand.Transaction = trnImport
        daNotesSegmentReportingDetailsOfSecondarySegment.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, "")) : daNotesSegmentReportingDetailsOfSecondarySegment.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        daNotesSegmentReportingDetailsOfSecondarySegment.Fill(dsNotes, "NotesSegmentReportingDetailsOfSecondarySegment")
        ' The table is fetched from the DataSet by the name passed to Fill; the empty DataTable
        ' created in the declarations is replaced.
        dtNotesSegmentReportingDetailsOfSecondarySegment = dsNotes.Tables("NotesSegmentReportingDetailsOfSecondarySegment")

        With Sheet
            Dim intLoopCounter, intLoopCount As Integer, strPointNumber As String, strElementName As String
            ' Data starts at sheet row 4. The upper bound is the row count the sheet reports, so
            ' in practice the loop ends at the first row whose column 1 resolves to blank.
            intLoopCount = .Rows.Count : intLoopCounter = 4
            While intLoopCounter <= intLoopCount
                strPointNumber = Trim(CType(Sheet.Cells(intLoopCounter, 1), Range).Text.ToString())
                ' Column 1 is matched against StandardLabel in dtLabelDefination, with single
                ' quotes doubled so the filter expression stays valid; for example, Men's Wear
                ' becomes 'Men''s Wear'. A match stores the first matching row's ElementName;
                ' otherwise the trimmed cell text is stored as it is.
                If dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    strElementName = strPointNumber.Trim()
                End If
                ' The stop test runs on the resolved name, so a blank cell ends the loop only when
                ' no label definition has a blank StandardLabel.
                If strElementName = "" Then Exit While
                DrNoteDetails = dtNotesSegmentReportingDetailsOfSecondarySegment.NewRow()
                ' Each row gets the same key values the delete filtered on, so a rerun deletes
                ' exactly these rows before inserting them again.
                DrNoteDetails("CompanyID") = DRALETIX.intCompanyID : DrNoteDetails("FY") = DRALETIX.strFY : DrNoteDetails("YearDetail") = DRALETIX.strPreviousYear : DrNoteDetails("ReportType") = DRALETIX.intNatureOfReport
                DrNoteDetails("NameOfSecondaryReportableSegment") = strElementName
                ' Val reads the cell's Value. Numeric cells pass through unchanged, text is parsed
                ' only up to the first character Val cannot read (1,234 typed as text gives 1),
                ' and a blank cell gives 0.
                DrNoteDetails("RevenuesFromSegment") = Val(CType(Sheet.Cells(intLoopCounter, 2), Range).Value)
                DrNoteDetails("AssetsAttributableToSegment") = Val(CType(Sheet.Cells(intLoopCounter, 3), Range).Value)
                DrNoteDetails("AdditionsToNoncurrentAssetsAttributableToSegment") = Val(CType(Sheet.Cells(intLoopCounter, 4), Range).Value)
                dtNotesSegmentReportingDetailsOfSecondarySegment.Rows.Add(DrNoteDetails)
                intLoopCounter = intLoopCounter + 1
            End While
        End With

        Dim cb As New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(daNotesSegmentReportingDetailsOfSecondarySegment)
        ' The INSERT is fetched here so the transaction can be set on it before Update runs; every
        ' row added in the loop is in the Added state and goes through this command.
        daNotesSegmentReportingDetailsOfSecondarySegment.InsertCommand = cb.GetInsertCommand()
        daNotesSegmentReportingDetailsOfSecondarySegment.InsertCommand.Transaction = trnImport
        daNotesSegmentReportingDetailsOfSecondarySegment.Update(dtNotesSegmentReportingDetailsOfSecondarySegment)
        trnImport.Commit()
        ' blnUploadStatus is set only on this path, after Commit; the error path leaves it
        ' unchanged.
        blnUploadStatus = True

Exit_Handler:
        Exit Sub
Err_Handler:
        ' Err.Description is logged under a fixed name string, and Resume Exit_Handler then clears
        ' the error and leaves the Sub normally.
        Call LogError(Err.Description, "PanelSegment2_BtnSecondarySave_Click")
        ' trnImport is still Nothing if the error came before BeginTransaction, and its Connection
        ' becomes Nothing once it has been committed or rolled back. The test therefore runs
        ' Rollback only on a live transaction.
        If Not trnImport Is Nothing AndAlso Not trnImport.Connection Is Nothing Then trnImport.Rollback()
        Resume Exit_Handler
    End Sub

#End Region

#Region "Statutory Adutor and Independent Auditor's report"

    ''' <summary>
    ''' Notes - Auditors
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ImportDetailsOfAuditors()
        ' Replaces the auditor rows for the current FY and report type with the sheet's rows, one
        ' per audit firm named in column 1, with columns 2 to 8 stored as displayed text. No
        ' transaction is used here, so the delete takes effect at once and the removed rows stay
        ' removed if a later step fails.
        On Error GoTo Err_Handler
        Dim dtDetailsRegardingAuditors As New DataTable, DrNoteDetails As DataRow, daDetailsRegardingAuditors As SqlClient.SqlDataAdapter, dsNotes As New DataSet()

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString) : DRALETIX.cnDraleTix.Open()
        ' The delete does not filter on YearDetail, so it clears every row of this company, FY and
        ' report type whatever year tag the row has.
        DRALETIX.StrSql = "Delete From [DetailsRegardingAuditors] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString()
        Dim cmdDirector As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdDirector.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdDirector.ExecuteNonQuery()

        ' Selecting with the delete's filter returns no rows but gives the DataTable its columns
        ' and the command builder its SELECT.
        DRALETIX.StrSql = "Select * From [DetailsRegardingAuditors] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString()
        daDetailsRegardingAuditors = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        daDetailsRegardingAuditors.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        daDetailsRegardingAuditors.Fill(dsNotes, "DetailsRegardingAuditors")
        dtDetailsRegardingAuditors = dsNotes.Tables("DetailsRegardingAuditors")

        With Sheet
            Dim intLoopCounter, intLoopCount As Integer, strPointNumber As String
            intLoopCount = .Rows.Count : intLoopCounter = 4
            While intLoopCounter <= intLoopCount
                ' Column 1 is trimmed and used directly, with no label lookup, and a blank value
                ' ends the import.
                strPointNumber = Trim(CType(Sheet.Cells(intLoopCounter, 1), Range).Text.ToString())
                If strPointNumber = "" Then Exit While
                DrNoteDetails = dtDetailsRegardingAuditors.NewRow()
                ' YearDetail is always set to the current FY here, because the delete and select
                ' ignore YearDetail.
                DrNoteDetails("CompanyID") = DRALETIX.intCompanyID : DrNoteDetails("FY") = DRALETIX.strFY : DrNoteDetails("YearDetail") = DRALETIX.strFY : DrNoteDetails("ReportType") = DRALETIX.intNatureOfReport
                DrNoteDetails("NameOfAuditFirm") = strPointNumber
                ' Text returns the cell as Excel displays it, so the cell's number and date
                ' formats decide the stored string; for example, a date shown in day-month-year
                ' form is stored in that form.
                DrNoteDetails("NameOfAuditorSigningReport") = CType(Sheet.Cells(intLoopCounter, 2), Range).Text.ToString()
                DrNoteDetails("MembershipNumberOfAuditor") = CType(Sheet.Cells(intLoopCounter, 3), Range).Text.ToString()
                DrNoteDetails("AddressOfAuditors") = CType(Sheet.Cells(intLoopCounter, 4), Range).Text.ToString()
                DrNoteDetails("PermanentAccountNumberOfAuditorOrAuditorsFirm") = CType(Sheet.Cells(intLoopCounter, 5), Range).Text.ToString()
                DrNoteDetails("SRNOfForm23B") = CType(Sheet.Cells(intLoopCounter, 6), Range).Text.ToString()
                DrNoteDetails("DateOfSigningAuditReportByAuditors") = CType(Sheet.Cells(intLoopCounter, 7), Range).Text.ToString()
                DrNoteDetails("DateOfSigningOfBalanceSheetByAuditors") = CType(Sheet.Cells(intLoopCounter, 8), Range).Text.ToString()
                dtDetailsRegardingAuditors.Rows.Add(DrNoteDetails)
                intLoopCounter = intLoopCounter + 1
            End While
        End With

        Dim cb As New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(daDetailsRegardingAuditors)
        ' Once the builder is attached to the adapter, Update inserts each added row through the
        ' INSERT that the builder derives, over the shared connection and outside any transaction.
        daDetailsRegardingAuditors.Update(dtDetailsRegardingAuditors)
        blnUploadStatus = True

Exit_Handler:
        Exit Sub
Err_Handler:
        ' The error is logged under a fixed name string, and the method returns normally, with
        ' blnUploadStatus unchanged.
        Call LogError(Err.Description, "PanelAuditor_BtnDetailSave_Click")
        Resume Exit_Handler
    End Sub

#End Region

#Region "Disclosures - Director's report"

    ''' <summary>
    ''' Notes - Details of Director's Report
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ImportDetailsOfDirectorReport()
        ' Same flow as the auditor import, applied to directors signing the board report. The
        ' first name in column 1 ends the loop when blank, columns 2 to 6 are stored as displayed
        ' text, and the delete clears all rows for the FY and report type without a transaction.
        On Error GoTo Err_Handler
        Dim dtDetailsOfDirectorsSigningBoardReport As New DataTable, DrNoteDetails As DataRow, daDetailsOfDirectorsSigningBoardReport As SqlClient.SqlDataAdapter, dsNotes As New DataSet()

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString) : DRALETIX.cnDraleTix.Open()
        ' The table name is bracketed because it contains a hyphen.
        DRALETIX.StrSql = "Delete From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString()
        Dim cmdDirector As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdDirector.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdDirector.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString()
        daDetailsOfDirectorsSigningBoardReport = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' Only @FY is bound, as this filter has no YearDetail term.
        daDetailsOfDirectorsSigningBoardReport.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        daDetailsOfDirectorsSigningBoardReport.Fill(dsNotes, "DetailsOfDirectorsSigningBoardReport")
        dtDetailsOfDirectorsSigningBoardReport = dsNotes.Tables("DetailsOfDirectorsSigningBoardReport")

        With Sheet
            Dim intLoopCounter, intLoopCount As Integer, strPointNumber As String
            intLoopCount = .Rows.Count : intLoopCounter = 4
            While intLoopCounter <= intLoopCount
                strPointNumber = Trim(CType(Sheet.Cells(intLoopCounter, 1), Range).Text.ToString())
                If strPointNumber = "" Then Exit While
                DrNoteDetails = dtDetailsOfDirectorsSigningBoardReport.NewRow()
                ' Every row is tagged YearDetail = strFY, so current-year and previous-year data
                ' are not kept apart in this table.
                DrNoteDetails("CompanyID") = DRALETIX.intCompanyID : DrNoteDetails("FY") = DRALETIX.strFY : DrNoteDetails("YearDetail") = DRALETIX.strFY : DrNoteDetails("ReportType") = DRALETIX.intNatureOfReport
                DrNoteDetails("FirstNameOfDirector") = strPointNumber
                DrNoteDetails("MiddleNameOfDirector") = CType(Sheet.Cells(intLoopCounter, 2), Range).Text.ToString()
                DrNoteDetails("LastNameOfDirector") = CType(Sheet.Cells(intLoopCounter, 3), Range).Text.ToString()
                DrNoteDetails("DesignationOfDirector") = CType(Sheet.Cells(intLoopCounter, 4), Range).Text.ToString()
                DrNoteDetails("DirectorIdentificationNumberOfDirector") = CType(Sheet.Cells(intLoopCounter, 5), Range).Text.ToString()
                ' The signing date is stored as the cell's displayed text, not its underlying
                ' value.
                DrNoteDetails("DateOfSigningBoardReport") = CType(Sheet.Cells(intLoopCounter, 6), Range).Text.ToString()
                dtDetailsOfDirectorsSigningBoardReport.Rows.Add(DrNoteDetails)
                intLoopCounter = intLoopCounter + 1
            End While
        End With

        Dim cb As New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(daDetailsOfDirectorsSigningBoardReport)
        ' Update inserts only the rows added in the loop; the table held none before, because the
        ' select ran after the delete.
        daDetailsOfDirectorsSigningBoardReport.Update(dtDetailsOfDirectorsSigningBoardReport)
        blnUploadStatus = True

Exit_Handler:
        Exit Sub
Err_Handler:
        ' The error is logged under a fixed name string, and the method returns normally.
        Call LogError(Err.Description, "PanelDirectorReport_BtnDetailSave_Click")
        Resume Exit_Handler
    End Sub

#End Region

#Region "Disclosures - Details of general Information"

    ''' <summary>
    ''' Replaces the current-year principal product or service rows (YearDetail = FY) for the
    ''' company and report type. Column 1, mapped through the label table, fills ITCNumberOfProduct,
    ''' and columns 2 to 5 are stored as displayed text.
    ''' </summary>
    Private Sub ImportCYDetailsOfGeneralInformation()
        On Error GoTo Err_Handler
        Dim dtDetailsOfGeneralInformation As New DataTable, DrNoteDetails As DataRow, daDetailsOfGeneralInformation As SqlClient.SqlDataAdapter, dsNotes As New DataSet()

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString) : DRALETIX.cnDraleTix.Open()
        ' @FY appears twice, and the single parameter serves both places, so only rows tagged with
        ' the current year are removed; previous-year rows under the same FY stay.
        DRALETIX.StrSql = "Delete From [DetailsOfGeneralInformation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString() & " And YearDetail = @FY"
        Dim cmdDirector As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdDirector.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdDirector.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfGeneralInformation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString() & " And YearDetail = @FY"
        daDetailsOfGeneralInformation = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' Only @FY is added, because the select also uses it for YearDetail.
        daDetailsOfGeneralInformation.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        daDetailsOfGeneralInformation.Fill(dsNotes, "DetailsOfGeneralInformation")
        dtDetailsOfGeneralInformation = dsNotes.Tables("DetailsOfGeneralInformation")

        With Sheet
            Dim intLoopCounter, intLoopCount As Integer, strPointNumber As String, strElementName As String
            intLoopCount = .Rows.Count : intLoopCounter = 4
            While intLoopCounter <= intLoopCount
                strPointNumber = Trim(CType(Sheet.Cells(intLoopCounter, 1), Range).Text.ToString())
                ' Same label mapping as the segment import: a StandardLabel match stores its
                ' ElementName, and otherwise the trimmed cell text is stored.
                If dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    strElementName = strPointNumber.Trim()
                End If
                ' A blank resolved name ends the loop, so rows after the first gap are not read.
                If strElementName = "" Then Exit While
                DrNoteDetails = dtDetailsOfGeneralInformation.NewRow()
                ' YearDetail = strFY matches the delete's filter, so a rerun replaces exactly
                ' these rows.
                DrNoteDetails("CompanyID") = DRALETIX.intCompanyID : DrNoteDetails("FY") = DRALETIX.strFY : DrNoteDetails("YearDetail") = DRALETIX.strFY : DrNoteDetails("ReportType") = DRALETIX.intNatureOfReport
                DrNoteDetails("ITCNumberOfProduct") = strElementName
                DrNoteDetails("DescriptionOfProductOrServices") = CType(Sheet.Cells(intLoopCounter, 2), Range).Text.ToString()
                DrNoteDetails("UnitOfMeasurementOfPrincipalProductOrServices") = CType(Sheet.Cells(intLoopCounter, 3), Range).Text.ToString()
                ' Turnover and quantity are taken as displayed text rather than through Val, so
                ' the cell's formatting is stored as shown.
                DrNoteDetails("TurnoverOfPrincipalProductOrServices") = CType(Sheet.Cells(intLoopCounter, 4), Range).Text.ToString()
                DrNoteDetails("QuantityOfPrincipalProductOrServices") = CType(Sheet.Cells(intLoopCounter, 5), Range).Text.ToString()
                dtDetailsOfGeneralInformation.Rows.Add(DrNoteDetails)
                intLoopCounter = intLoopCounter + 1
            End While
        End With

        Dim cb As New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(daDetailsOfGeneralInformation)
        ' The builder attached above supplies the INSERT for each row added in the loop.
        daDetailsOfGeneralInformation.Update(dtDetailsOfGeneralInformation)
        blnUploadStatus = True

Exit_Handler:
        Exit Sub
Err_Handler:
        Call LogError(Err.Description, "PanelGeneralInformation_BtnDetailSave_Click")
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Previous-year counterpart of the import above. Rows are stored under the current FY and
    ''' tagged by YearDetail = strPreviousYear, so the previous year's own rows are left alone.
    ''' </summary>
    Private Sub ImportPYDetailsOfGeneralInformation()
        On Error GoTo Err_Handler
        Dim dtDetailsOfGeneralInformation As New DataTable, DrNoteDetails As DataRow, daDetailsOfGeneralInformation As SqlClient.SqlDataAdapter, dsNotes As New DataSet()

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString) : DRALETIX.cnDraleTix.Open()
        ' This clears only the previous-year rows stored under the current FY for this company and
        ' report type; rows ImportCYDetailsOfGeneralInformation stored in either year are kept.
        DRALETIX.StrSql = "Delete From [DetailsOfGeneralInformation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString() & " And YearDetail = @YearDetail"
        Dim cmdDirector As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' Two parameters are used here: FY selects the filing year and YearDetail the previous
        ' year, matching the rows this method writes.
        cmdDirector.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, "")) : cmdDirector.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        cmdDirector.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfGeneralInformation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString() & " And YearDetail = @YearDetail"
        daDetailsOfGeneralInformation = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        daDetailsOfGeneralInformation.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, "")) : daDetailsOfGeneralInformation.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        daDetailsOfGeneralInformation.Fill(dsNotes, "DetailsOfGeneralInformation")
        ' The select returns no rows after the delete but provides the schema and the SELECT for
        ' the builder.
        dtDetailsOfGeneralInformation = dsNotes.Tables("DetailsOfGeneralInformation")

        With Sheet
            Dim intLoopCounter, intLoopCount As Integer, strPointNumber As String, strElementName As String
            intLoopCount = .Rows.Count : intLoopCounter = 4
            While intLoopCounter <= intLoopCount
                strPointNumber = Trim(CType(Sheet.Cells(intLoopCounter, 1), Range).Text.ToString())
                ' The label lookup and the blank-name stop work as in the current-year import.
                If dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    strElementName = strPointNumber.Trim()
                End If
                If strElementName = "" Then Exit While
                DrNoteDetails = dtDetailsOfGeneralInformation.NewRow()
                ' FY stays the current year while YearDetail takes strPreviousYear, matching the
                ' delete's filter, so a rerun replaces exactly these rows.
                DrNoteDetails("CompanyID") = DRALETIX.intCompanyID : DrNoteDetails("FY") = DRALETIX.strFY : DrNoteDetails("YearDetail") = DRALETIX.strPreviousYear : DrNoteDetails("ReportType") = DRALETIX.intNatureOfReport
                DrNoteDetails("ITCNumberOfProduct") = strElementName
                DrNoteDetails("DescriptionOfProductOrServices") = CType(Sheet.Cells(intLoopCounter, 2), Range).Text.ToString()
                DrNoteDetails("UnitOfMeasurementOfPrincipalProductOrServices") = CType(Sheet.Cells(intLoopCounter, 3), Range).Text.ToString()
                DrNoteDetails("TurnoverOfPrincipalProductOrServices") = CType(Sheet.Cells(intLoopCounter, 4), Range).Text.ToString()
                DrNoteDetails("QuantityOfPrincipalProductOrServices") = CType(Sheet.Cells(intLoopCounter, 5), Range).Text.ToString()
                dtDetailsOfGeneralInformation.Rows.Add(DrNoteDetails)
                intLoopCounter = intLoopCounter + 1
            End While
        End With

        Dim cb As New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(daDetailsOfGeneralInformation)
        ' The rows are inserted without a transaction, so the earlier delete stands even if Update
        ' fails partway.
        daDetailsOfGeneralInformation.Update(dtDetailsOfGeneralInformation)
        blnUploadStatus = True

Exit_Handler:
        Exit Sub
Err_Handler:
        ' The error is logged under the same name string as the current-year import, so the log
        ' alone does not tell the two apart.
        Call LogError(Err.Description, "PanelGeneralInformation_BtnDetailSave_Click")
        Resume Exit_Handler
    End Sub

#End Region

#Region "Disclosures - Details of Signatories"

    ''' <summary>
    ''' Replaces the director signatory rows for the FY and report type with the sheet's rows. The
    ''' first name in column 1 goes through the label mapping, and columns 2 to 6 hold middle name,
    ''' last name, designation, identification number and the balance sheet signing date, all as
    ''' displayed text.
    ''' </summary>
    Private Sub ImportCYDetailsOfSignatoriesDiscOfDirector()
        On Error GoTo Err_Handler
        Dim dtDetailsOfSignatoriesDirector As New DataTable, DrNoteDetails As DataRow, daDetailsOfSignatoriesDirector As SqlClient.SqlDataAdapter, dsNotes As New DataSet()

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString) : DRALETIX.cnDraleTix.Open()
        ' There is no YearDetail filter, so all rows for the FY and report type are cleared; the
        ' rows written back are tagged YearDetail = strFY.
        DRALETIX.StrSql = "Delete From [DetailsOfSignatoriesDirector] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString()
        Dim cmdDirector As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        cmdDirector.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdDirector.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfSignatoriesDirector] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString()
        daDetailsOfSignatoriesDirector = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        daDetailsOfSignatoriesDirector.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        daDetailsOfSignatoriesDirector.Fill(dsNotes, "DetailsOfSignatoriesDirector")
        dtDetailsOfSignatoriesDirector = dsNotes.Tables("DetailsOfSignatoriesDirector")

        With Sheet
            Dim intLoopCounter, intLoopCount As Integer, strPointNumber As String, strElementName As String
            intLoopCount = .Rows.Count : intLoopCounter = 4
            While intLoopCounter <= intLoopCount
                strPointNumber = Trim(CType(Sheet.Cells(intLoopCounter, 1), Range).Text.ToString())
                ' Column 1 resolves to a label's ElementName when a StandardLabel matches, and
                ' otherwise to the trimmed text.
                If dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & strPointNumber.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
                Else
                    strElementName = strPointNumber.Trim()
                End If
                ' A blank resolved name ends the loop, and later rows are not read even if they
                ' hold data.
                If strElementName = "" Then Exit While
                DrNoteDetails = dtDetailsOfSignatoriesDirector.NewRow()
                DrNoteDetails("CompanyID") = DRALETIX.intCompanyID : DrNoteDetails("FY") = DRALETIX.strFY : DrNoteDetails("YearDetail") = DRALETIX.strFY : DrNoteDetails("ReportType") = DRALETIX.intNatureOfReport
                DrNoteDetails("FirstNameOfDirector") = strElementName
                DrNoteDetails("MiddleNameOfDirector") = CType(Sheet.Cells(intLoopCounter, 2), Range).Text.ToString()
                DrNoteDetails("LastNameOfDirector") = CType(Sheet.Cells(intLoopCounter, 3), Range).Text.ToString()
                DrNoteDetails("DesignationOfDirector") = CType(Sheet.Cells(intLoopCounter, 4), Range).Text.ToString()
                DrNoteDetails("DirectorIdentificationNumberOfDirector") = CType(Sheet.Cells(intLoopCounter, 5), Range).Text.ToString()
                ' Column 6 goes to the balance-sheet signing date here, whereas the board-report
                ' import stores its column 6 in DateOfSigningBoardReport.
                DrNoteDetails("DateOfSigningOfBalanceSheetByDirector") = CType(Sheet.Cells(intLoopCounter, 6), Range).Text.ToString()
                dtDetailsOfSignatoriesDirector.Rows.Add(DrNoteDetails)
                intLoopCounter = intLoopCounter + 1
            End While
        End With

        Dim cb As New SqlClient.SqlCommandBuilder
        cb = New SqlClient.SqlCommandBuilder(daDetailsOfSignatoriesDirector)
        ' Update inserts the added rows through the builder's INSERT, outside any transaction.
        daDetailsOfSignatoriesDirector.Update(dtDetailsOfSignatoriesDirector)
        blnUploadStatus = True

Exit_Handler:
        Exit Sub
Err_Handler:
        ' The error is logged under a fixed name string, and the method returns normally, with
        ' blnUploadStatus unchanged.
        Call LogError(Err.Description, "PanelSignatoriesDisclosures_BtnDetailSave_Click")
        Resume Exit_Handler
    End Sub

#End Region

End Class
