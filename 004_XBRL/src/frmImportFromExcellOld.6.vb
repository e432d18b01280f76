' These routines import rows from the worksheet Sheet into SQL Server tables. Each one replaces
' the stored records for the current company (intCompanyID), financial year (strFY) and report
' type (intNatureOfReport). Every routine opens the shared connection cnDraleTix if it is closed
' or broken and starts one transaction. Inside it, the routine deletes the matching rows, fills a
' DataTable with the same filter, adds one row per sheet line from row 4, and inserts them through
' a SqlCommandBuilder before committing. A commit sets blnUploadStatus to True, while any error
' rolls back and logs through Errors.LogError.
Imports System.ComponentModel
Imports System.Data.SqlClient

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Imports current-year raw material consumption. FY and YearDetail both take strFY, so the
    ''' delete and the reload touch only current-year rows and leave rows stored with another
    ''' YearDetail alone.
    ''' </summary>
    Private Sub ImportCYDetailsOfRawMaterial()
        On Error GoTo ErrHandler
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim i As Integer
        Dim strElementName As String
        Dim strLabel As String
        ' A new connection is built only when the state is Closed or Broken; any other state
        ' reuses the existing object. BeginTransaction below needs an open connection, so this
        ' check must come first.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        'Start Deatils of Raw Material Consumed
        DRALETIX.StrSql = "Delete From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        ' The delete and the later inserts share this transaction, so a failure anywhere restores
        ' the old rows instead of leaving the table emptied. Every command on this connection must
        ' be given trans, because ADO.NET rejects commands on a connection that has a pending
        ' local transaction unless they are enlisted.
        Dim trans As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim DelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        ' If(…, "") turns a Nothing strFY into an empty string, so the parameter always has a
        ' value. That value must match the FY written into new rows, or later deletes will miss
        ' them.
        DelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        DelScmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        DelScmd.ExecuteNonQuery()
        ' This runs after the delete, inside the same transaction and with an identical filter, so
        ' it normally returns no rows. The Fill mainly supplies the column schema that dt.NewRow
        ' uses and the select text that the command builder needs.
        DRALETIX.StrSql = "Select * From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim SelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        SelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SelScmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        adp = New SqlDataAdapter(SelScmd)
        adp.Fill(ds, "DetailsOfRawMaterialConsumed")
        dt = ds.Tables("DetailsOfRawMaterialConsumed")
        ' Data starts at row 4, and the bound is the sheet's full row count. The loop therefore
        ' relies on the first empty label to stop rather than on the used range.
        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(Sheet.Cells(i, 1).Text.ToString)
            ' Single quotes are doubled for the DataTable.Select filter syntax, so a label such as
            ' O'Brien becomes 'O''Brien'. When a standard label matches, the first match's
            ' ElementName is stored; otherwise the label text itself is stored.
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel = '" & strLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strLabel.Trim()
            End If
            ' The first row whose resolved name is empty ends the import. Any rows below a gap are
            ' ignored, and rows already added in this run are still inserted.
            If strElementName = "" Then Exit For
            Dim dtrowT As DataRow
            dtrowT = dt.NewRow
            dtrowT("CompanyID") = DRALETIX.intCompanyID
            dtrowT("FY") = DRALETIX.strFY
            dtrowT("YearDetail") = DRALETIX.strFY
            dtrowT("ReportType") = DRALETIX.intNatureOfReport
            dtrowT("ClassOfRawMaterialsConsumed") = strElementName
            ' Val reads a leading number from the cell value and gives 0 for empty or non-numeric
            ' input. For example, "12.5 kg" gives 12.5 and "n/a" gives 0.
            dtrowT("ValueOfRawMaterialsConsumed") = Val(Sheet.Cells(i, 2).Value)
            dtrowT("QuantityOfRawMaterialsConsumed") = Val(Sheet.Cells(i, 3).Value)
            ' The unit is stored as the cell's displayed text, with no check against a list of
            ' units.
            dtrowT("UnitOfMeasurementOfRawMaterialsConsumed") = Sheet.Cells(i, 4).Text.ToString
            dt.Rows.Add(dtrowT)
        Next
        ' The builder generates the INSERT from the adapter's select command, which is tied to
        ' cnDraleTix and trans. Because every row in dt is newly added, Update issues only
        ' inserts.
        Dim cb As New SqlCommandBuilder(adp)
        adp.Update(dt)
        ' Committing makes the delete and the inserts visible together. blnUploadStatus is set
        ' only after a successful commit.
        trans.Commit()
        blnUploadStatus = True
ExitHandler:
        Exit Sub
ErrHandler:
        ' trans is Nothing if the failure happened before BeginTransaction returned.
        ' trans.Connection is Nothing once the transaction has completed, so rollback is attempted
        ' only on a live transaction. Resume ExitHandler clears the error and leaves the routine
        ' quietly, so callers learn of failure only through the log and blnUploadStatus.
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        Errors.LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Imports previous-year raw material figures. FY stays strFY but YearDetail is
    ''' strPreviousYear, so comparative figures are filed under the current FY. For example, with
    ''' strFY = "A" and strPreviousYear = "B", only rows with FY "A" and YearDetail "B" are
    ''' replaced, and the current-year rows with YearDetail "A" survive.
    ''' </summary>
    Private Sub ImportPYDetailsOfRawMaterial()
        On Error GoTo ErrHandler
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim i As Integer
        Dim strElementName As String
        Dim strLabel As String
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        DRALETIX.StrSql = "Delete From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim trans As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim DelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        DelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        ' @FY and @YearDetail differ here, unlike the current-year import. Both must match the FY
        ' and YearDetail values written into each new row further down.
        DelScmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        DelScmd.ExecuteNonQuery()
        DRALETIX.StrSql = "Select * From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim SelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        SelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SelScmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, ""))
        adp = New SqlDataAdapter(SelScmd)
        adp.Fill(ds, "DetailsOfRawMaterialConsumed")
        dt = ds.Tables("DetailsOfRawMaterialConsumed")
        'Start Deatils of Raw Material Consumed
        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel = '" & strLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strLabel.Trim()
            End If
            If strElementName = "" Then Exit For
            Dim dtrowT As DataRow
            dtrowT = dt.NewRow
            dtrowT("CompanyID") = DRALETIX.intCompanyID
            dtrowT("FY") = DRALETIX.strFY
            ' YearDetail must equal the @YearDetail used in the delete and select, or a re-import
            ' will not remove these rows.
            dtrowT("YearDetail") = DRALETIX.strPreviousYear
            dtrowT("ReportType") = DRALETIX.intNatureOfReport
            dtrowT("ClassOfRawMaterialsConsumed") = strElementName
            dtrowT("ValueOfRawMaterialsConsumed") = Val(Sheet.Cells(i, 2).Value)
            dtrowT("QuantityOfRawMaterialsConsumed") = Val(Sheet.Cells(i, 3).Value)
            dtrowT("UnitOfMeasurementOfRawMaterialsConsumed") = Sheet.Cells(i, 4).Text.ToString
            dt.Rows.Add(dtrowT)
        Next
        Dim cb As New SqlCommandBuilder(adp)
        adp.Update(dt)
        trans.Commit()
        blnUploadStatus = True
ExitHandler:
        Exit Sub
ErrHandler:
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        Errors.LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Imports amalgamation details. This table is filtered only by company, FY and report type,
    ''' with no YearDetail, so each run replaces every amalgamation row for the filing. Column 1
    ''' gives the amalgamating company's name, mapped through the label table like the other
    ''' imports.
    ''' </summary>
    Private Sub ImportDetailsOfNotesAmalgamation()
        On Error GoTo ErrHandler
        Dim adp As SqlDataAdapter
        Dim ds1 As New DataSet
        Dim dt1 As New DataTable
        Dim i As Integer
        Dim strElementName As String
        Dim strLabel As String
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' Only @FY is a parameter here; CompanyID and ReportType are joined into the text as
        ' numbers in the same way as the other routines.
        DRALETIX.StrSql = "Delete From [Notes DetailsOfAmalgamation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString
        Dim trans As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim DelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        DelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        DelScmd.ExecuteNonQuery()
        DRALETIX.StrSql = "Select * From [Notes DetailsOfAmalgamation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString
        Dim SelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        SelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        adp = New SqlDataAdapter(SelScmd)
        adp.Fill(ds1, "Notes DetailsOfAmalgamation")
        dt1 = ds1.Tables("Notes DetailsOfAmalgamation")
        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel = '" & strLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strLabel.Trim()
            End If
            If strElementName = "" Then Exit For
            Dim dtrowT As DataRow
            dtrowT = dt1.NewRow
            dtrowT("CompanyID") = DRALETIX.intCompanyID
            dtrowT("FY") = DRALETIX.strFY
            dtrowT("ReportType") = DRALETIX.intNatureOfReport
            dtrowT("NameOfAmalgamatingCompany") = strElementName
            ' Columns 2 to 11 and column 14 are copied as displayed text. The effective date in
            ' column 4 is therefore stored as text in whatever format the sheet shows.
            dtrowT("CountryOfIncorporationOrResidenceOfAmalgamatingCompany") = Sheet.Cells(i, 2).Text.ToString
            dtrowT("CINOfAmalgamatingCompany") = Sheet.Cells(i, 3).Text.ToString
            dtrowT("EffectiveDateOfAmalgamation") = Sheet.Cells(i, 4).Text.ToString
            dtrowT("GeneralNatureOfBusinessOfAmalgamatingCompany") = Sheet.Cells(i, 5).Text.ToString
            dtrowT("MethodOfAccountingFollowedForAmalgamation") = Sheet.Cells(i, 6).Text.ToString
            dtrowT("ParticularsOfSchemeSanctionedUnderStatute") = Sheet.Cells(i, 7).Text.ToString
            dtrowT("DescriptionOfAccountingTreatmentGivenToReserves") = Sheet.Cells(i, 8).Text.ToString
            dtrowT("DeviationInAccountingTreatmentOfReservesFollowedAsPrescribedInStatute") = Sheet.Cells(i, 9).Text.ToString
            dtrowT("ReasonForFollowingDifferentTreatmentForReservesFromPrescribedInStatementOfAmalgamatingCompany") = Sheet.Cells(i, 10).Text.ToString
            dtrowT("DescriptionOfSharesIssuedUnderPoolingOfInterestMethod") = Sheet.Cells(i, 11).Text.ToString
            ' Columns 12 and 13 are the only numeric fields, read through Val. For example, a cell
            ' showing "45%" yields 45 when its value is text, but a percentage-formatted cell
            ' holding 0.45 yields 0.45.
            dtrowT("NumberOfSharesIssuedInSchemeOfAmalgamation") = Val(Sheet.Cells(i, 12).Value)
            dtrowT("PercentageOfEachCompanyEquitySharesExchangedToEffectAmalgamation") = Val(Sheet.Cells(i, 13).Value)
            dtrowT("DescriptionOfConsiderationPaidUnderPurchaseMethod") = Sheet.Cells(i, 14).Text.ToString
            dt1.Rows.Add(dtrowT)
        Next
        Dim cb As New SqlCommandBuilder(adp)
        adp.Update(dt1)
        trans.Commit()
        blnUploadStatus = True
        blnUploadStatus = True
ExitHandler:
        Exit Sub
ErrHandler:
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        Errors.LogError(Err.Description, "frmNoteAmalgamation _ btnSave_Click")
        Resume ExitHandler
    End Sub
    ''' <summary>
    ''' Imports current-year related party transactions. Both FY and YearDetail are strFY, so only
    ''' current-year rows are replaced. The DataSet table name "DetailsOfRelatedParty" is only a
    ''' local name for the filled table, while the SQL text targets NotesDetailsOfRelatedParty.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesRelatedPartyTransaction()
        On Error GoTo ErrHandler
        Dim adp As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim i As Integer
        Dim strElementName As String
        Dim strLabel As String
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        'Start Deatils of related Part Transactions
        DRALETIX.StrSql = "Delete From [NotesDetailsOfRelatedParty] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim trans As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim DelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        DelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        DelScmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        DelScmd.ExecuteNonQuery()
        DRALETIX.StrSql = "Select * From [NotesDetailsOfRelatedParty] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim SelScmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trans)
        SelScmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        SelScmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, ""))
        adp = New SqlDataAdapter(SelScmd)
        ' The local table name must match the one used on the next line, or dt would be Nothing
        ' and NewRow would raise an error that the handler rolls back.
        adp.Fill(ds, "DetailsOfRelatedParty")
        dt = ds.Tables("DetailsOfRelatedParty")
        For i = 4 To Sheet.Rows.Count
            strLabel = Trim(Sheet.Cells(i, 1).Text.ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim().Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel = '" & strLabel.Trim().Replace("'", "''") & "'")(0)("ElementName")
            Else
                strElementName = strLabel.Trim()
            End If
            If strElementName = "" Then Exit For
            Dim dtrowT As DataRow
            dtrowT = dt.NewRow
            dtrowT("CompanyID") = DRALETIX.intCompanyID
            dtrowT("FY") = DRALETIX.strFY
            dtrowT("YearDetail") = DRALETIX.strFY
            dtrowT("ReportType") = DRALETIX.intNatureOfReport
            dtrowT("NameOfRelatedParty") = strElementName
            ' Columns 2 to 8, 11 and 12 are copied as displayed text. Identifiers such as the PAN
            ' and CIN therefore keep any formatting shown in the sheet.
            dtrowT("CountryOfIncorporationOrResidenceOfRelatedParty") = Sheet.Cells(i, 2).Text.ToString
            dtrowT("PermanentAccountNumberOfRelatedParty") = Sheet.Cells(i, 3).Text.ToString
            dtrowT("CINOfRelatedParty") = Sheet.Cells(i, 4).Text.ToString
            dtrowT("IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence") = Sheet.Cells(i, 5).Text.ToString
            dtrowT("NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence") = Sheet.Cells(i, 6).Text.ToString
            dtrowT("DescriptionOfNatureOfRelatedPartyRelationship") = Sheet.Cells(i, 7).Text.ToString
            dtrowT("DescriptionOfRelatedPartyTransaction") = Sheet.Cells(i, 8).Text.ToString
            ' Columns 9, 10, 13 and 14 are amounts read through Val. A blank or textual cell, such
            ' as "nil", is stored as 0 rather than rejected.
            dtrowT("AmountOfRelatedPartyTransaction") = Val(Sheet.Cells(i, 9).Value)
            dtrowT("OutstandingBalancesForRelatedPartyTransaction") = Val(Sheet.Cells(i, 10).Value)
            dtrowT("ExplanationOfTermsAndConditionsOfOutstandingBalancesForRelatedPartyTransaction") = Sheet.Cells(i, 11).Text.ToString
            dtrowT("ExplanationOfDetailsOfGuaranteesGivenOrReceivedOfOutstandingBalancesForRelatedPartyTransaction") = Sheet.Cells(i, 12).Text.ToString
            dtrowT("ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransaction") = Val(Sheet.Cells(i, 13).Value)
            dtrowT("ExpenseRecognisedDuringPeriodForBadAndDoubtfulDebtsForRelatedPartyTransaction") = Val(Sheet.Cells(i, 14).Value)
            dt.Rows.Add(dtrowT)
        Next
        Dim cb As New SqlCommandBuilder(adp)
        adp.Update(dt)
        trans.Commit()
        blnUploadStatus = True
ExitHandler:
        Exit Sub
ErrHandler:
        ' An error at any step, including a failed insert for one row, rolls back the earlier
        ' delete as well. The previously stored related party rows are therefore kept intact.
        If trans IsNot Nothing AndAlso trans.Connection IsNot Nothing Then trans.Rollback()
        Errors.LogError(Err.Description, "frm401000 _ btnsubmit")
        Resume ExitHandler
    End Sub
End Class
