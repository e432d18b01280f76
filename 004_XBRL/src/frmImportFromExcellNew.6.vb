' Four routines import rows from the open worksheet `Sheet` into SQL Server note tables: raw
' material consumed for the previous year, amalgamations, and related-party transactions for the
' current and previous year. Each routine follows the same path. It reuses or reopens `cnDraleTix`
' and starts a transaction. It deletes the stored rows for `intCompanyID`, `strFY` and
' `intNatureOfReport` (plus a year detail where the table has one). It then reads the sheet from
' row 4 downward and inserts one row per line through a data adapter before committing. Callers
' must set `Sheet`, `dtLabelDefination` and these form fields first. `blnUploadStatus` becomes
' True only when the commit succeeds, because any failure rolls back and rethrows.
Imports Microsoft.Office.Interop

Partial Public Class frmImportFromExcellNew

    Inherits System.Windows.Forms.Form

#Region "Details of Notes related to Property, Plant & Equipment Schedule III"

#End Region
#Region "Details of rad material consumed CY & PY "
	''' <summary>
	''' Replaces the previous-year raw material rows for the company with the sheet's contents.
	''' Column 1 is the material class, column 2 the value, column 3 the quantity and column 4 the
	''' unit. Rows are tagged with `strFY` as FY and `strPreviousYear` as `YearDetail`, so
	''' current-year rows stored under the same FY are left alone.
	''' </summary>
	Private Sub ImportPYDetailsOfRawMaterial()
		Dim sqlAdptr As SqlClient.SqlDataAdapter
		Dim ds As New DataSet
		Dim dt As New DataTable

		' The shared connection is replaced only when it is Closed or Broken. An already open
		' connection is reused, so the transaction below runs on whatever connection the form
		' currently holds.
		If (cnDraleTix.State = ConnectionState.Closed) Or cnDraleTix.State = ConnectionState.Broken Then
			cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
			cnDraleTix.Open()
		End If

		' Delete and insert share one transaction, so a failure partway through the sheet restores
		' the old rows instead of leaving the company with a partial or empty set.
		Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
		Try
		'Delete old Details of Raw Material of Company for PY
		StrSql = "Delete From [DetailsOfRawMaterialConsumed] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"

		' Null `strFY` or `strPreviousYear` are sent as empty strings, so the filter matches rows
		' stored with an empty FY rather than failing on a null parameter value.
		Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix, tran)
		cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
		cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		cmdDelete.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
		cmdDelete.ExecuteNonQuery()

		' This runs just after the delete with the same filter, so inside the transaction it
		' returns no rows. Its job is to give the DataTable the table's columns and to give the
		' command builder a single-table select to derive the insert from.
		StrSql = "Select * From [DetailsOfRawMaterialConsumed] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
		sqlAdptr = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
		' A command on a connection with a pending transaction has to be enlisted in it. That is
		' why the select gets `tran` explicitly.
		sqlAdptr.SelectCommand.Transaction = tran
		sqlAdptr.Fill(ds, "DetailsOfRawMaterialConsumed")
		dt = ds.Tables("DetailsOfRawMaterialConsumed")
		Dim intTotalrecord, i As Integer, drNewRow As DataRow
		Dim strColumnName, strRawMat As String
		' The row count is only an upper bound. The loop really ends at the first row whose
		' column-1 label comes out empty, so the data must be contiguous from row 4.
		intTotalrecord = Sheet.Rows.Count
		For i = 4 To intTotalrecord
			strRawMat = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)

			' The label is looked up in `dtLabelDefination` by StandardLabel, with single quotes
			' doubled for the filter syntax. For example, a cell "Steel" becomes the filter
			' StandardLabel ='Steel'. A match stores the first match's ElementName; no match
			' stores the trimmed cell text itself.
			If dtLabelDefination.Select("StandardLabel ='" & strRawMat.Trim.Replace("'", "''") & "'").Length > 0 Then
				strColumnName = dtLabelDefination.Select("StandardLabel ='" & strRawMat.Trim.Replace("'", "''") & "'")(0)("ElementName")
			Else
				strColumnName = strRawMat.Trim
			End If

			' A blank label cell stops the import. Any rows below the first gap are ignored, even
			' if they hold data.
			If strColumnName = "" Then Exit For

			drNewRow = dt.NewRow()
			drNewRow("CompanyID") = intCompanyID
			drNewRow("FY") = strFY
			drNewRow("YearDetail") = strPreviousYear
			drNewRow("ReportType") = intNatureOfReport
			drNewRow("ClassOfRawMaterialsConsumed") = strColumnName
			' `Val` turns the cell value into a number. An empty cell gives 0, and text such as
			' "250 kg" gives 250 because parsing stops at the first non-numeric character.
			drNewRow("ValueOfRawMaterialsConsumed") = Val(CType(Sheet.Cells(i, 2), Excel.Range).Value())
			drNewRow("QuantityOfRawMaterialsConsumed") = Val(CType(Sheet.Cells(i, 3), Excel.Range).Value())
			' `Text` is the cell's displayed, formatted string, so the unit is stored exactly as
			' shown in the sheet.
			drNewRow("UnitOfMeasurementOfRawMaterialsConsumed") = CType(Sheet.Cells(i, 4), Excel.Range).Text.ToString
			dt.Rows.Add(drNewRow)
		Next
		Dim cb As New SqlClient.SqlCommandBuilder
		' The builder generates the INSERT from the adapter's select. `Update` then sends every
		' row added in the loop as an insert, within the same transaction as the delete.
		cb = New SqlClient.SqlCommandBuilder(sqlAdptr)
		sqlAdptr.Update(dt)
		tran.Commit()
		Catch
			' Rollback restores the deleted rows, and the rethrow passes the original error to the
			' caller. `blnUploadStatus` is therefore left unchanged on failure.
			tran.Rollback()
			Throw
		End Try
		' Reached only after a successful commit, including when zero rows were imported because
		' row 4 was blank.
		blnUploadStatus = True

	End Sub
#End Region
#Region " Details of Amalgamation"
	''' <summary>
	''' Replaces the company's amalgamation notes for the FY and report type. Column 1 is the
	''' amalgamating company's name, after label mapping. Columns 2 to 14 fill the remaining fields:
	''' most are stored as displayed text, and the share count and percentage are stored as numbers.
	''' </summary>
	Private Sub ImportDetailsOfNotesAmalgamation()
		Dim sqlAdptr As SqlClient.SqlDataAdapter
		Dim ds As New DataSet
		Dim dt As New DataTable


		If (cnDraleTix.State = ConnectionState.Closed) Or cnDraleTix.State = ConnectionState.Broken Then
			cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
			cnDraleTix.Open()
		End If

		Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
		Try
		'Delete old Details of Amalgamation of Company
		StrSql = "Delete From [Notes DetailsOfAmalgamation] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
		Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix, tran)
		cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
		cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		cmdDelete.ExecuteNonQuery()

		'Fill existing DetailsOfAmalgamation
		StrSql = "Select * From [Notes DetailsOfAmalgamation] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

		sqlAdptr = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		sqlAdptr.SelectCommand.Transaction = tran
		sqlAdptr.Fill(ds, "Notes DetailsOfAmalgamation")
		dt = ds.Tables("Notes DetailsOfAmalgamation")

		Dim intTotalrecord, i As Integer, drNewRow As DataRow
		Dim strColumnName, strAmalgamation As String
		intTotalrecord = Sheet.Rows.Count
		For i = 4 To intTotalrecord
			strAmalgamation = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)

			' The company name passes through the same StandardLabel lookup as the other imports.
			' A name that matches a defined label is stored as that label's ElementName rather
			' than as typed.
			If dtLabelDefination.Select("StandardLabel ='" & strAmalgamation.Trim.Replace("'", "''") & "'").Length > 0 Then
				strColumnName = dtLabelDefination.Select("StandardLabel ='" & strAmalgamation.Trim.Replace("'", "''") & "'")(0)("ElementName")
			Else
				strColumnName = strAmalgamation.Trim
			End If

			If strColumnName = "" Then Exit For

			drNewRow = dt.NewRow()
			drNewRow("CompanyID") = intCompanyID
			drNewRow("FY") = strFY
			drNewRow("ReportType") = intNatureOfReport
			drNewRow("NameOfAmalgamatingCompany") = strColumnName
			drNewRow("CountryOfIncorporationOrResidenceOfAmalgamatingCompany") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
			drNewRow("CINOfAmalgamatingCompany") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString
			' The effective date is taken from the displayed text, so it is stored in whatever
			' format the cell shows, not as a date value.
			drNewRow("EffectiveDateOfAmalgamation") = CType(Sheet.Cells(i, 4), Excel.Range).Text.ToString
			drNewRow("GeneralNatureOfBusinessOfAmalgamatingCompany") = CType(Sheet.Cells(i, 5), Excel.Range).Text.ToString
			drNewRow("MethodOfAccountingFollowedForAmalgamation") = CType(Sheet.Cells(i, 6), Excel.Range).Text.ToString
			drNewRow("ParticularsOfSchemeSanctionedUnderStatute") = CType(Sheet.Cells(i, 7), Excel.Range).Text.ToString
			drNewRow("DescriptionOfAccountingTreatmentGivenToReserves") = CType(Sheet.Cells(i, 8), Excel.Range).Text.ToString
			drNewRow("DeviationInAccountingTreatmentOfReservesFollowedAsPrescribedInStatute") = CType(Sheet.Cells(i, 9), Excel.Range).Text.ToString
			drNewRow("ReasonForFollowingDifferentTreatmentForReservesFromPrescribedInStatementOfAmalgamatingCompany") = CType(Sheet.Cells(i, 10), Excel.Range).Text.ToString
			drNewRow("DescriptionOfSharesIssuedUnderPoolingOfInterestMethod") = CType(Sheet.Cells(i, 11), Excel.Range).Text.ToString
			' A blank or non-numeric share count or percentage becomes 0 via `Val`, not null.
			drNewRow("NumberOfSharesIssuedInSchemeOfAmalgamation") = Val(CType(Sheet.Cells(i, 12), Excel.Range).Value())
			drNewRow("PercentageOfEachCompanyEquitySharesExchangedToEffectAmalgamation") = Val(CType(Sheet.Cells(i, 13), Excel.Range).Value())
			drNewRow("DescriptionOfConsiderationPaidUnderPurchaseMethod") = CType(Sheet.Cells(i, 14), Excel.Range).Text.ToString
			dt.Rows.Add(drNewRow)
		Next
		Dim cb As New SqlClient.SqlCommandBuilder
		cb = New SqlClient.SqlCommandBuilder(sqlAdptr)
		sqlAdptr.Update(dt)
		tran.Commit()
		Catch
			tran.Rollback()
			Throw
		End Try
		' Set only after the commit; the repeated assignment below has the same effect.
		blnUploadStatus = True

		blnUploadStatus = True
	End Sub
#End Region

#Region "Details of Notes Related Party Transaction Current Year"


	''' <summary>
	''' Imports current-year related-party transactions. It writes `strFY` into both FY and
	''' `YearDetail`, which is what separates these rows from the previous-year set stored in the
	''' same table.
	''' </summary>
	Private Sub ImportCYDetailsOfNotesRelatedPartyTransaction()
		Dim sqlAdptr As SqlClient.SqlDataAdapter
		Dim ds As New DataSet
		Dim dt As New DataTable

		If (cnDraleTix.State = ConnectionState.Closed) Or cnDraleTix.State = ConnectionState.Broken Then
			cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
			cnDraleTix.Open()
		End If

		Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
		Try
		'Delete Existing data of company for same corporate identity for current year
		StrSql = "Delete From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
		Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix, tran)
		cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
		cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		' `YearDetail` equal to FY marks current-year rows. The delete therefore leaves the
		' previous-year rows, whose `YearDetail` is `strPreviousYear`, untouched.
		cmdDelete.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
		cmdDelete.ExecuteNonQuery()

		StrSql = "Select * From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
		sqlAdptr = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
		sqlAdptr.SelectCommand.Transaction = tran
		' The DataSet table name is local only. The builder derives the database table from the
		' select text, not from this name.
		sqlAdptr.Fill(ds, "DetailsOfRelatedParty")
		dt = ds.Tables("DetailsOfRelatedParty")

		Dim intTotalrecord, i As Integer, drNewRow As DataRow
		Dim strColumnName, strRelParty As String
		intTotalrecord = Sheet.Rows.Count
		For i = 4 To intTotalrecord
			strRelParty = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)

			If dtLabelDefination.Select("StandardLabel ='" & strRelParty.Trim.Replace("'", "''") & "'").Length > 0 Then
				strColumnName = dtLabelDefination.Select("StandardLabel ='" & strRelParty.Trim.Replace("'", "''") & "'")(0)("ElementName")
			Else
				strColumnName = strRelParty.Trim
			End If

			If strColumnName = "" Then Exit For

			drNewRow = dt.NewRow()
			drNewRow("CompanyID") = intCompanyID
			drNewRow("FY") = strFY
			drNewRow("YearDetail") = strFY
			drNewRow("ReportType") = intNatureOfReport
			drNewRow("NameOfRelatedParty") = strColumnName
			drNewRow("CountryOfIncorporationOrResidenceOfRelatedParty") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
			drNewRow("PermanentAccountNumberOfRelatedParty") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString
			drNewRow("CINOfRelatedParty") = CType(Sheet.Cells(i, 4), Excel.Range).Text.ToString
			drNewRow("IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence") = CType(Sheet.Cells(i, 5), Excel.Range).Text.ToString
			drNewRow("NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence") = CType(Sheet.Cells(i, 6), Excel.Range).Text.ToString
			drNewRow("DescriptionOfNatureOfRelatedPartyRelationship") = CType(Sheet.Cells(i, 7), Excel.Range).Text.ToString
			drNewRow("DescriptionOfRelatedPartyTransaction") = CType(Sheet.Cells(i, 8), Excel.Range).Text.ToString
			' Columns 9, 10, 13 and 14 are amounts and go through `Val`, so blank cells store 0.
			' The other columns keep the cell's displayed text.
			drNewRow("AmountOfRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 9), Excel.Range).Value())
			drNewRow("OutstandingBalancesForRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 10), Excel.Range).Value())
			drNewRow("ExplanationOfTermsAndConditionsOfOutstandingBalancesForRelatedPartyTransaction") = CType(Sheet.Cells(i, 11), Excel.Range).Text.ToString
			drNewRow("ExplanationOfDetailsOfGuaranteesGivenOrReceivedOfOutstandingBalancesForRelatedPartyTransaction") = CType(Sheet.Cells(i, 12), Excel.Range).Text.ToString
			drNewRow("ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 13), Excel.Range).Value())
			drNewRow("ExpenseRecognisedDuringPeriodForBadAndDoubtfulDebtsForRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 14), Excel.Range).Value())
			dt.Rows.Add(drNewRow)
		Next
		Dim cb As New SqlClient.SqlCommandBuilder
		cb = New SqlClient.SqlCommandBuilder(sqlAdptr)
		sqlAdptr.Update(dt)
		tran.Commit()
		Catch
			tran.Rollback()
			Throw
		End Try
		blnUploadStatus = True
	End Sub
#End Region

#Region "Details of Notes Related Party Transaction Previous Year"
	''' <summary>
	''' Mirrors the current-year routine column for column, but tags and deletes rows with
	''' `YearDetail` = `strPreviousYear`. The two year sets can be imported independently and in
	''' either order.
	''' </summary>
	Private Sub ImportPYDetailsOfNotesRelatedPartyTransaction()
		Dim sqlAdptr As SqlClient.SqlDataAdapter
		Dim ds As New DataSet
		Dim dt As New DataTable

		If (cnDraleTix.State = ConnectionState.Closed) Or cnDraleTix.State = ConnectionState.Broken Then
			cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
			cnDraleTix.Open()
		End If

		Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
		Try
		'Delete old Details of Related Party
		StrSql = "Delete From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
		Dim cmdDelete As New SqlClient.SqlCommand(StrSql, cnDraleTix, tran)
		cmdDelete.Parameters.AddWithValue("@CompanyID", intCompanyID)
		cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		cmdDelete.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		' If `strPreviousYear` equals `strFY`, this delete would also remove the current-year
		' rows, since both sets are told apart only by `YearDetail`.
		cmdDelete.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
		cmdDelete.ExecuteNonQuery()

		'Fill existing  
		StrSql = "Select * From [NotesDetailsOfRelatedParty] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
		sqlAdptr = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
		sqlAdptr.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
		sqlAdptr.SelectCommand.Transaction = tran
		sqlAdptr.Fill(ds, "DetailsOfRelatedParty")
		dt = ds.Tables("DetailsOfRelatedParty")

		Dim intTotalrecord, i As Integer, drNewRow As DataRow
		Dim strColumnName, strRelParty As String
		intTotalrecord = Sheet.Rows.Count
		For i = 4 To intTotalrecord
			strRelParty = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)

			If dtLabelDefination.Select("StandardLabel ='" & strRelParty.Trim.Replace("'", "''") & "'").Length > 0 Then
				strColumnName = dtLabelDefination.Select("StandardLabel ='" & strRelParty.Trim.Replace("'", "''") & "'")(0)("ElementName")
			Else
				strColumnName = strRelParty.Trim
			End If

			If strColumnName = "" Then Exit For

			drNewRow = dt.NewRow()
			drNewRow("CompanyID") = intCompanyID
			drNewRow("FY") = strFY
			drNewRow("YearDetail") = strPreviousYear
			drNewRow("ReportType") = intNatureOfReport
			drNewRow("NameOfRelatedParty") = strColumnName
			drNewRow("CountryOfIncorporationOrResidenceOfRelatedParty") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
			drNewRow("PermanentAccountNumberOfRelatedParty") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString
			drNewRow("CINOfRelatedParty") = CType(Sheet.Cells(i, 4), Excel.Range).Text.ToString
			drNewRow("IdentificationNumberOfForeignRelatedPartyInCountryOfIncorporationOrResidence") = CType(Sheet.Cells(i, 5), Excel.Range).Text.ToString
			drNewRow("NatureOfIssuingAuthorityInCountryOfIncorporationOrResidence") = CType(Sheet.Cells(i, 6), Excel.Range).Text.ToString
			drNewRow("DescriptionOfNatureOfRelatedPartyRelationship") = CType(Sheet.Cells(i, 7), Excel.Range).Text.ToString
			drNewRow("DescriptionOfRelatedPartyTransaction") = CType(Sheet.Cells(i, 8), Excel.Range).Text.ToString
			drNewRow("AmountOfRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 9), Excel.Range).Value())
			drNewRow("OutstandingBalancesForRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 10), Excel.Range).Value())
			drNewRow("ExplanationOfTermsAndConditionsOfOutstandingBalancesForRelatedPartyTransaction") = CType(Sheet.Cells(i, 11), Excel.Range).Text.ToString
			drNewRow("ExplanationOfDetailsOfGuaranteesGivenOrReceivedOfOutstandingBalancesForRelatedPartyTransaction") = CType(Sheet.Cells(i, 12), Excel.Range).Text.ToString
			drNewRow("ProvisionsForDoubtfulDebtsRelatedToOutstandingBalancesOfRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 13), Excel.Range).Value())
			drNewRow("ExpenseRecognisedDuringPeriodForBadAndDoubtfulDebtsForRelatedPartyTransaction") = Val(CType(Sheet.Cells(i, 14), Excel.Range).Value())
			dt.Rows.Add(drNewRow)
		Next
		Dim cb As New SqlClient.SqlCommandBuilder
		cb = New SqlClient.SqlCommandBuilder(sqlAdptr)
		sqlAdptr.Update(dt)
		tran.Commit()
		Catch
			tran.Rollback()
			Throw
		End Try
		' Set only when the delete and all inserts have committed together.
		blnUploadStatus = True
	End Sub
#End Region


End Class
