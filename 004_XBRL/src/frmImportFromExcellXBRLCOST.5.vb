' Copies cost-report detail tables from the worksheet held in Sheet into SQL Server: raw material
' consumed for the current and previous year, amalgamation notes, and current-year related-party
' transactions. Each method follows the same path: ensure the shared connection in DRALETIX is
' open, begin a transaction, delete the rows already stored under the active company, FY, report
' type and (where the table has one) YearDetail, then select under the same keys to get an empty
' DataTable with the table's schema. Sheet rows from 4 down are turned into new DataRows, with the
' first column's label mapped to an element name through dtLabelDefination, until the first blank
' label. An SqlCommandBuilder generates the INSERT, the adapter writes the rows, the transaction
' commits and blnUploadStatus is set to True; any error is logged and RollbackTransaction is
' called instead.
Option Strict Off
Option Explicit On

Imports Microsoft.Office.Interop.Excel

Imports System.Data.SqlClient
Imports System.Math
Imports GalreRenCompDll.XBRL_NS
Imports Newtonsoft.Json


Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

#Region "Import Functions"

    ''' <summary>
    ''' Replaces the current-year raw material rows for the active company, FY and report type with
    ''' the sheet's rows; FY and YearDetail both take strFY, which is what keeps these rows apart
    ''' from the set written by ImportPYDetailsOfRawMaterial.
    ''' </summary>
    Private Sub ImportCYDetailsOfRawMaterial()
        On Error GoTo err_Renamed
        ' Declared before anything that can fail so the error handler always has a variable to
        ' pass to RollbackTransaction; it is still Nothing if the error comes before
        ' BeginTransaction.
        Dim trn As SqlTransaction = Nothing
        Dim da As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim cb As SqlCommandBuilder
        Dim oRow As DataRow
        Dim strElementName, strTemp As String
        Dim i As Integer

        ' The shared connection is reused while open; only a Closed or Broken one is replaced by a
        ' new connection built from strRegConnectionString.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' Current Year Details  - 15600
        trn = DRALETIX.cnDraleTix.BeginTransaction()
        ' The delete runs inside the transaction, so a re-import replaces the earlier rows instead
        ' of adding to them, and a rollback brings the old rows back; CompanyID and ReportType are
        ' concatenated as numbers while FY and YearDetail go in as parameters.
        DRALETIX.StrSql = "Delete From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim SQLCmd1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trn)
        SQLCmd1.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        SQLCmd1.Parameters.AddWithValue("@YearDetail", DRALETIX.strFY)
        SQLCmd1.ExecuteNonQuery()

        ' Run after the delete with the same filter, this select returns no rows; it only gives dt
        ' the table's columns and gives the SqlCommandBuilder the single-table query it derives
        ' the INSERT from.
        DRALETIX.StrSql = "Select * From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' SqlClient refuses to run a command on a connection with a pending local transaction
        ' unless the command's Transaction is that transaction, so the select must carry trn.
        da.SelectCommand.Transaction = trn
        da.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", DRALETIX.strFY)
        da.Fill(ds, "DetailsOfRawMaterialConsumed")
        dt = ds.Tables("DetailsOfRawMaterialConsumed")

        ' Rows 1 to 3 are skipped as headings; Sheet.Rows.Count is the whole sheet's row count, so
        ' in practice the loop ends at the Exit For below.
        For i = 4 To Sheet.Rows.Count
            strTemp = Trim((CType(Sheet.Cells.Item(i, 1), Microsoft.Office.Interop.Excel.Range).Text).ToString)
            ' Single quotes are doubled for the DataTable filter syntax, so a label O'Neil becomes
            ' StandardLabel ='O''Neil'; on a match the first matching row's ElementName is stored,
            ' otherwise the trimmed label text itself.
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strTemp.Trim
            End If
            ' The first row with a blank first column ends the import; any filled rows below it
            ' are not read.
            If strElementName = "" Then
                Exit For
            End If

            oRow = dt.NewRow
            oRow.Item("CompanyID") = DRALETIX.intCompanyID
            oRow.Item("FY") = DRALETIX.strFY
            oRow.Item("YearDetail") = DRALETIX.strFY
            oRow.Item("ReportType") = DRALETIX.intNatureOfReport
            oRow.Item("ClassOfRawMaterialsConsumed") = strElementName
            ' Value is read rather than Text so number formatting does not change the stored
            ' figure; Val turns an empty or non-numeric cell into 0, while the unit in column 4 is
            ' kept as displayed text.
            oRow.Item("ValueOfRawMaterialsConsumed") = Val((CType(Sheet.Cells.Item(i, 2), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("QuantityOfRawMaterialsConsumed") = Val((CType(Sheet.Cells.Item(i, 3), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("UnitOfMeasurementOfRawMaterialsConsumed") = (CType(Sheet.Cells.Item(i, 4), Microsoft.Office.Interop.Excel.Range).Text).ToString
            dt.Rows.Add(oRow)
        Next

        ' The builder bound to da generates the INSERT from the select's columns; that command is
        ' assigned to the adapter and joined to trn so Update can run on the connection.
        cb = New SqlCommandBuilder
        cb = New SqlCommandBuilder(da)
        da.InsertCommand = cb.GetInsertCommand()
        da.InsertCommand.Transaction = trn
        ' Update inserts every row added above; the delete and these inserts become permanent
        ' together only at the commit.
        da.Update(dt)
        trn.Commit()

        ' Set only on the success path; nothing here sets it back to False.
        blnUploadStatus = True

        GoTo ex_Renamed
' Any runtime error lands here: the description is logged, RollbackTransaction undoes the delete
' and any inserts, and Resume leaves the method.
err_Renamed:
        Call Errors.LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        RollbackTransaction(trn)
        Resume ex_Renamed
ex_Renamed:
    End Sub

    ''' <summary>
    ''' Same as the current-year import, except YearDetail is strPreviousYear while FY stays strFY,
    ''' so both years' rows sit under the same filing FY and are told apart only by YearDetail.
    ''' </summary>
    Private Sub ImportPYDetailsOfRawMaterial()
        On Error GoTo err_Renamed
        Dim da As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim cb As SqlCommandBuilder
        Dim oRow As DataRow
        Dim strElementName, strTemp As String
        Dim i As Integer

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' Previous Year Details  - 15600
        DRALETIX.StrSql = "Delete From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        ' The transaction starts before the delete command is built, so the delete and the later
        ' inserts share it.
        Dim trn As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim SQLCmd1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trn)
        SQLCmd1.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        ' Only the previous-year slice is deleted; rows whose YearDetail equals strFY are left
        ' untouched by this method.
        SQLCmd1.Parameters.AddWithValue("@YearDetail", DRALETIX.strPreviousYear)
        SQLCmd1.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [DetailsOfRawMaterialConsumed] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = trn
        da.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", DRALETIX.strPreviousYear)
        da.Fill(ds, "DetailsOfRawMaterialConsumed")
        dt = ds.Tables("DetailsOfRawMaterialConsumed")

        ' Same sheet layout as the current-year import: label, value, quantity and unit in columns
        ' 1 to 4.
        For i = 4 To Sheet.Rows.Count
            strTemp = Trim((CType(Sheet.Cells.Item(i, 1), Microsoft.Office.Interop.Excel.Range).Text).ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strTemp.Trim
            End If
            If strElementName = "" Then
                Exit For
            End If

            oRow = dt.NewRow
            oRow.Item("CompanyID") = DRALETIX.intCompanyID
            oRow.Item("FY") = DRALETIX.strFY
            oRow.Item("YearDetail") = DRALETIX.strPreviousYear
            oRow.Item("ReportType") = DRALETIX.intNatureOfReport
            oRow.Item("ClassOfRawMaterialsConsumed") = strElementName
            oRow.Item("ValueOfRawMaterialsConsumed") = Val((CType(Sheet.Cells.Item(i, 2), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("QuantityOfRawMaterialsConsumed") = Val((CType(Sheet.Cells.Item(i, 3), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("UnitOfMeasurementOfRawMaterialsConsumed") = (CType(Sheet.Cells.Item(i, 4), Microsoft.Office.Interop.Excel.Range).Text).ToString
            dt.Rows.Add(oRow)
        Next

        cb = New SqlCommandBuilder
        cb = New SqlCommandBuilder(da)
        ' Attaches trn to the builder's generated INSERT; da.InsertCommand itself is not set, so
        ' Update relies on the builder to supply that command.
        cb.GetInsertCommand().Transaction = trn
        da.Update(dt)
        trn.Commit()

        blnUploadStatus = True

        GoTo ex_Renamed
' Logs, rolls back through RollbackTransaction and exits; blnUploadStatus keeps whatever value it
' had before the call.
err_Renamed:
        Call Errors.LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSaveShareDetails")
        RollbackTransaction(trn)
        Resume ex_Renamed
ex_Renamed:
    End Sub

    ''' <summary>
    ''' Imports amalgamation notes; the table has no YearDetail key, so the delete removes every row
    ''' for the company, FY and report type before the sheet's rows are inserted.
    ''' </summary>
    Private Sub ImportDetailsOfNotesAmalgamation()
        On Error GoTo err_Renamed
        Dim da As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim cb As SqlCommandBuilder
        Dim oRow As DataRow
        Dim strElementName, strTemp As String
        Dim i As Integer

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' Current Year Details
        DRALETIX.StrSql = "Delete From [Notes DetailsOfAmalgamation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString
        Dim trn As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim SQLCmd1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trn)
        ' @FY is the only parameter; CompanyID and ReportType are already part of the SQL text.
        SQLCmd1.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        SQLCmd1.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [Notes DetailsOfAmalgamation] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString
        da = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = trn
        da.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        da.Fill(ds, "Notes DetailsOfAmalgamation")
        dt = ds.Tables("Notes DetailsOfAmalgamation")

        ' Expects 14 columns per row: the amalgamating company's name in column 1, then
        ' descriptive fields, with share count and percentage in columns 12 and 13.
        For i = 4 To Sheet.Rows.Count
            strTemp = Trim((CType(Sheet.Cells.Item(i, 1), Microsoft.Office.Interop.Excel.Range).Text).ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strTemp.Trim
            End If
            If strElementName = "" Then
                Exit For
            End If

            oRow = dt.NewRow
            oRow.Item("CompanyID") = DRALETIX.intCompanyID
            oRow.Item("FY") = DRALETIX.strFY
            oRow.Item("ReportType") = DRALETIX.intNatureOfReport
            ' The name goes through the same label lookup as the other imports, so a name that
            ' matches a StandardLabel is stored as that label's ElementName.
            oRow.Item("NameOfAmalgamatingCompany") = strElementName
            oRow.Item("CountryOfIncorporationOrResidenceOfAmalgamatingCompany") = (CType(Sheet.Cells.Item(i, 2), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("CINOfAmalgamatingCompany") = (CType(Sheet.Cells.Item(i, 3), Microsoft.Office.Interop.Excel.Range).Text).ToString
            ' Read with Text, so the date is stored exactly as the cell displays it under its
            ' current format.
            oRow.Item("EffectiveDateOfAmalgamation") = (CType(Sheet.Cells.Item(i, 4), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("GeneralNatureOfBusinessOfAmalgamatingCompany") = (CType(Sheet.Cells.Item(i, 5), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("MethodOfAccountingFollowedForAmalgamation") = (CType(Sheet.Cells.Item(i, 6), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("ParticularsOfSchemeSanctionedUnderStatute") = (CType(Sheet.Cells.Item(i, 7), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("DescriptionOfAccountingTreatmentGivenToReserves") = (CType(Sheet.Cells.Item(i, 8), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("DeviationInAccountingTreatmentOfReservesFollowedAsPrescribedInStatute") = (CType(Sheet.Cells.Item(i, 9), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("ReasonForFollowingDifferentTreatmentForReservesFromPrescribedInStatementOfAmalgamatingCompany") = (CType(Sheet.Cells.Item(i, 10), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("DescriptionOfSharesIssuedUnderPoolingOfInterestMethod") = (CType(Sheet.Cells.Item(i, 11), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("NumberOfSharesIssuedInSchemeOfAmalgamation") = Val((CType(Sheet.Cells.Item(i, 12), Microsoft.Office.Interop.Excel.Range).Value))
            ' Val on Value takes Excel's underlying number, so a cell formatted as 25% is stored
            ' as 0.25.
            oRow.Item("PercentageOfEachCompanyEquitySharesExchangedToEffectAmalgamation") = Val((CType(Sheet.Cells.Item(i, 13), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("DescriptionOfConsiderationPaidUnderPurchaseMethod") = (CType(Sheet.Cells.Item(i, 14), Microsoft.Office.Interop.Excel.Range).Text).ToString
            dt.Rows.Add(oRow)
        Next

        cb = New SqlCommandBuilder
        cb = New SqlCommandBuilder(da)
        cb.GetInsertCommand().Transaction = trn
        da.Update(dt)
        trn.Commit()

        ' Set only after the commit has succeeded.
        blnUploadStatus = True

        blnUploadStatus = True

        GoTo ex_Renamed
err_Renamed:
        ' Error path: the message is logged, the transaction rolled back, and the method ends at
        ' ex_Renamed.
        Call Errors.LogError(Err.Description, "frmNoteAmalgamation _ btnSave_Click")
        RollbackTransaction(trn)
        Resume ex_Renamed
ex_Renamed:

    End Sub

    ''' <summary>
    ''' Imports current-year related-party transactions; rows are keyed on strFY for both FY and
    ''' YearDetail, like the current-year raw material import.
    ''' </summary>
    Private Sub ImportCYDetailsOfNotesRelatedPartyTransaction()
        On Error GoTo err_Renamed
        Dim da As SqlDataAdapter
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim cb As SqlCommandBuilder
        Dim oRow As DataRow
        Dim strElementName, strTemp As String
        Dim i As Integer

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' Current Year Details  - 15600
        DRALETIX.StrSql = "Delete From [NotesDetailsOfRelatedParty] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Dim trn As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        Dim SQLCmd1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trn)
        SQLCmd1.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        SQLCmd1.Parameters.AddWithValue("@YearDetail", DRALETIX.strFY)
        SQLCmd1.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [NotesDetailsOfRelatedParty] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = trn
        da.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", DRALETIX.strFY)
        ' The DataSet table name is only a local key for ds; the builder takes the database table
        ' from the select text.
        da.Fill(ds, "DetailsOfRelatedParty")
        dt = ds.Tables("DetailsOfRelatedParty")

        ' Expects 14 columns: the related party's name in column 1, identifiers and descriptions
        ' as text, and amounts, balances, provisions and expense as numbers.
        For i = 4 To Sheet.Rows.Count
            strTemp = Trim((CType(Sheet.Cells.Item(i, 1), Microsoft.Office.Interop.Excel.Range).Text).ToString)
            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'").Length > 0 Then
                strElementName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strTemp.Trim.Replace("'", "''") & "'")(0).Item("ElementName")
            Else
                strElementName = strTemp.Trim
            End If
            If strElementName = "" Then
                Exit For
            End If

            oRow = dt.NewRow
            oRow.Item("CompanyID") = DRALETIX.intCompanyID
            oRow.Item("FY") = DRALETIX.strFY
            oRow.Item("YearDetail") = DRALETIX.strFY
            oRow.Item("ReportType") = DRALETIX.intNatureOfReport
            oRow.Item("NameOfRelatedParty") = strElementName
            oRow.Item("CountryOfIncorporationOrResidenceOfRelatedParty") = (CType(Sheet.Cells.Item(i, 2), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("PermanentAccountNumberOfRelatedParty") = (CType(Sheet.Cells.Item(i, 3), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("CINOfRelatedParty") = (CType(Sheet.Cells.Item(i, 4), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence") = (CType(Sheet.Cells.Item(i, 5), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence") = (CType(Sheet.Cells.Item(i, 6), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("DescriptionOfNatureOfRelatedPartyRelationship") = (CType(Sheet.Cells.Item(i, 7), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("DescriptionOfRelatedPartyTransaction") = (CType(Sheet.Cells.Item(i, 8), Microsoft.Office.Interop.Excel.Range).Text).ToString
            ' Columns 9, 10, 13 and 14 are numeric and go through Val, so a blank cell is stored
            ' as 0 rather than as an empty value.
            oRow.Item("AmountOfRelatedPartyTransaction") = Val((CType(Sheet.Cells.Item(i, 9), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("OutstandingBalancesForRelatedPartyTransaction") = Val((CType(Sheet.Cells.Item(i, 10), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("ExplanationOfTermsAndConditionsOfOutstandingBalancesForRelatedPartyTransaction") = (CType(Sheet.Cells.Item(i, 11), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("ExplanationOfDetailsOfGuaranteesGivenOrReceivedOfOutstandingBalancesForRelatedPartyTransaction") = (CType(Sheet.Cells.Item(i, 12), Microsoft.Office.Interop.Excel.Range).Text).ToString
            oRow.Item("ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransaction") = Val((CType(Sheet.Cells.Item(i, 13), Microsoft.Office.Interop.Excel.Range).Value))
            oRow.Item("ExpenseRecognisedDuringPeriodForBadAndDoubtfulDebtsForRelatedPartyTransaction") = Val((CType(Sheet.Cells.Item(i, 14), Microsoft.Office.Interop.Excel.Range).Value))
            dt.Rows.Add(oRow)
        Next

        cb = New SqlCommandBuilder
        cb = New SqlCommandBuilder(da)
        ' As in the other imports, the generated INSERT is the command bound to trn before Update
        ' runs.
        cb.GetInsertCommand().Transaction = trn
        da.Update(dt)
        trn.Commit()

        blnUploadStatus = True

        GoTo ex_Renamed
err_Renamed:
        ' On any error the log entry is written, RollbackTransaction is called with trn, and
        ' Resume exits without setting blnUploadStatus.
        Call Errors.LogError(Err.Description, "frm401000 _ btnsubmit")
        RollbackTransaction(trn)
        Resume ex_Renamed
ex_Renamed:

    End Sub


#End Region


End Class
