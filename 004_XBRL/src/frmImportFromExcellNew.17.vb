' Imports worksheet data from the Excel Interop worksheet held in Sheet into SQL Server tables,
' keyed by intCompanyID, FY, YearDetail and intNatureOfReport. Each method follows the same path:
' it deletes the existing rows for that key, then runs a select on the same key only to get an
' empty DataTable with the table's schema. It then builds new rows from cell text and lets an
' INSERT generated by SqlCommandBuilder write them through da.Update. Current-year methods stamp
' YearDetail with strFY and prior-year methods with strPreviousYear, while FY is strFY in all of
' them. The first pair turns each sheet column into one table row, and the intangible-asset
' methods turn each sheet row into one table row; all of them share cnDraleTix, StrSql, Sheet,
' dtLabelDefination and Label2, and four of the five wrap the delete and the inserts in one
' transaction.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports System.Text.RegularExpressions

Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math
Imports System.Exception

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each sheet column from intColumnIndex to intLastCol becomes one table row. The sheet rows
    ''' from intRowIndex down to the last row fill that row's fields in order, and the header for
    ''' each row is usually taken from column 1.
    ''' </summary>
    Public Sub ImportCYDetailsOfTableRowFieldName(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0)

        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dr As DataRow
        Dim intRowCounter, intColNo As Integer
        Dim strRowMember, strHeader, strHeaderField, strFieldName As String
        ' "\s" matches any whitespace character, while regularExpressionMatch1 below matches only
        ' the plain space.
        Dim regularExpressionMatch As Regex = New Regex("\s") 'Patch for XBRL Space Elimination Requirement

        Dim regularExpressionMatch1 As Regex = New Regex(" ")
        Dim cmd As SqlCommand
        ' A closed or broken shared connection is replaced by a new one, so later callers also see
        ' the reopened cnDraleTix.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Me.Label2.Text = "Importing Data " & strTableName & ".........."

        ' Once this transaction is pending, SqlClient rejects any command on cnDraleTix that is
        ' not enlisted in it, which is why the delete, the select and the insert commands each get
        ' tran assigned.
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' The delete runs before the select. The select therefore returns no rows and only
        ' supplies the schema, and every row added below is an insert. A transaction wraps these
        ' steps, so if anything fails before the final Update, the delete is rolled back.
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = tran
        ' If(strFY, String.Empty) turns a Nothing year into an empty string, so the parameter
        ' never carries Nothing; in this current-year method both @YearDetail and @FY receive
        ' strFY.
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmd.ExecuteNonQuery()

        If strTableName = "DetailsAuditorOpinionFY12" Then
            ' The explicit column list fixes the column positions for this table: positions 0 to 3
            ' are the key columns, so intColNo starts at 4, the first disclosure column.
            StrSql = "SELECT CompanyID, FY, YearDetail, ReportType, " & _
                "DisclosureInAuditorsReportRelatingToFixedAssets," & _
                "DisclosureRelatingToQuantitativeDetailsOfFixedAssets," & _
                "DisclosureRelatingToPhysicalVerificationAndMaterialDiscrepanciesOfFixedAssets," & _
                "DisclosureRelatingToTitleDeedsOfImmovableProperties," & _
                "DisclosureInAuditorsReportRelatingToInventories," & _
                "DisclosureInAuditorsReportRelatingToLoans," & _
                "DisclosureAboutLoansGrantedToPartiesCoveredUnderSection189OfCompaniesAct," & _
                "DisclosureRelatingToTermsAndConditionsOfLoansGranted," & _
                "DisclosureRegardingReceiptOfLoansGranted," & _
                "DisclosureRegardingTermsOfRecoveryOfLoansGranted," & _
                "DisclosureInAuditorsReportRelatingToComplianceWithSection185And186OfCompaniesAct2013," & _
                "DisclosureInAuditorsReportRelatingToDepositsAccepted," & _
                "DisclosureInAuditorsReportRelatingToMaintenanceOfCostRecords," & _
                "DisclosureInAuditorsReportRelatingToStatutoryDuesTextBlock," & _
                "DisclosureRelatingToRegularityInPaymentOfUndisputedStatutoryDuesTextBlock," & _
                "DisclosureRelatingToDisputedStatutoryDuesTextBlock," & _
                "DisclosureInAuditorsReportRelatingToDefaultInRepaymentOfFinancialDues," & _
                "DisclosureInAuditorsReportRelatingToPublicOfferAndTermLoansUsedForPurposeForWhichThoseWereRaised," & _
                "DisclosureInAuditorsReportRelatingToFraudByTheCompanyOrOnTheCompanyByItsOfficersOrItsEmployeesReportedDuringPeriod," & _
                "DisclosureInAuditorsReportRelatingToManagerialRemuneration," & _
                "DisclosureInAuditorsReportRelatingToNidhiCompany," & _
                "DisclosureInAuditorsReportRelatingToTransactionsWithRelatedParties," & _
                "DisclosureInAuditorsReportRelatingToPreferentialAllotmentOrPrivatePlacementOfSharesOrConvertibleDebentures," & _
                "DisclosureInAuditorsReportRelatingToNonCashTransactionsWithDirectorsOrPersonsConnectedWithHim," & _
                "DisclosureInAuditorsReportRelatingToRegistrationUnderSection45IAOfReserveBankOfIndiaAct1934 " & _
                " From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"

        Else
            StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        End If

        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        da.SelectCommand.Transaction = tran

        ' The DataTable is named after strTableName, and dt is read back under the same name.
        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)
        Dim RowCount As Integer = 0

        ' With intLastRow left at 0, rows are scanned up to the last row of the used range.
        If intLastRow > 0 Then
            RowCount = intLastRow
        Else
            ' For example, a used range that starts at row 3 and spans 50 rows gives 3 + 50 - 1 =
            ' 52 as the last row scanned.
            RowCount = Sheet.UsedRange.Row + Sheet.UsedRange.Rows.Count - 1
        End If

        Dim colCount As Integer = intLastCol

        ' Despite its name, intRowCounter walks sheet columns here, and each pass produces one
        ' DataRow stamped with the four key values.
        For intRowCounter = intColumnIndex To colCount
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport
            If strTableName = "AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic" Then
                strRowMember = Trim(Sheet.Cells(168, intRowCounter).Text.ToString)
                ' The pattern removes every character except ASCII letters, digits and the literal
                ' caret, so for example "Promoter Group - Indian" becomes "PromoterGroupIndian".
                strRowMember = Regex.Replace(strRowMember, "[^A-Z^a-z^0-9]", "")
                dr("ParentMember") = strRowMember

                strRowMember = Trim(Sheet.Cells(169, intRowCounter).Text.ToString)
                strRowMember = Regex.Replace(strRowMember, "[^A-Z^a-z^0-9]", "")
                dr("MemberName") = strRowMember

            End If

            ' intColNo is the position of the first table column that sheet rows fill. It advances
            ' by one for each sheet row that is neither skipped nor an abstract, so sheet rows map
            ' to table columns by order, not by name.
            If strTableName = "DetailsAuditorOpinionFY12" Then
                intColNo = 4
            ElseIf strTableName = "AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic" Then
                intColNo = 7
            Else
                intColNo = 5
            End If
            For intRowCount As Integer = intRowIndex To RowCount
                Dim flgSkip As Boolean = False
                ' For this table the header text is read from the same cell as the value, not from
                ' column 1.
                If strTableName = "DisclosuresDirectorReport-DetailsOfShareholdingPattern" Then
                    strHeader = Trim(Sheet.Cells(intRowCount, intRowCounter).Text.ToString)
                Else
                    strHeader = Trim(Sheet.Cells(intRowCount, 1).Text.ToString)
                End If

                ' Single quotes are doubled so the label can sit inside a DataTable.Select filter
                ' literal. A matching StandardLabel supplies its ElementName as the field name.
                If dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strHeader = dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim.Replace("'", "''") & "'")(0)("ElementName")
                    strHeaderField = strHeader.Trim
                Else
                    strHeaderField = regularExpressionMatch.Replace(strHeader, String.Empty) 'Patch for XBRL Space Elimination Requirement
                    strHeaderField = regularExpressionMatch1.Replace(strHeader, String.Empty)
                    strHeaderField = strHeaderField.Trim
                    ' This step removes every character outside the class, so tabs and line breaks
                    ' that the single-space pass left in place are dropped too. For example, "Net
                    ' worth (Rs.)" ends as "NetworthRs".
                    strHeaderField = Regex.Replace(strHeaderField, "[^A-Z^a-z^0-9]", "")
                End If

                ' These EmployeeBenefits rows are skipped, and skipping them also keeps intColNo
                ' from advancing.
                If Sheet.Name = "EmployeeBenefits" And (intRowCount = 77 Or intRowCount = 78 Or intRowCount = 79 Or intRowCount = 83 Or intRowCount = 121 Or intRowCount = 122) Then
                    flgSkip = True
                End If

                ' Headers ending in "Abstract", in any case, are section headings and use up no
                ' column. A blank header gives an empty field name, which is not an abstract, so a
                ' blank row in the range still fills and uses up a column.
                If UCase(Strings.Right(strHeaderField, 8)) <> "ABSTRACT" And flgSkip = False Then
                    strFieldName = dt.Columns(intColNo).ColumnName
                    If strHeaderField = strFieldName Then
                        ' When the header matches the column name, it names the same column that
                        ' the positional index would have used, so the write target is the same in
                        ' both branches.
                        dr(strHeaderField) = Sheet.Cells(intRowCount, intRowCounter).Text.ToString()
                    Else
                        ' For this table the positional MemberName column receives the cleaned
                        ' header text instead of the raw cell. That text is the ElementName when
                        ' the label lookup matched, and otherwise the cell text stripped to
                        ' letters and digits.
                        If strTableName = "DisclosuresDirectorReport-DetailsOfShareholdingPattern" And strFieldName = "MemberName" Then
                            strHeaderField = regularExpressionMatch.Replace(strHeader, String.Empty)
                            strHeaderField = regularExpressionMatch1.Replace(strHeader, String.Empty)
                            strHeaderField = strHeaderField.Trim
                            strHeaderField = Regex.Replace(strHeaderField, "[^A-Z^a-z^0-9]", "")
                            dr(strFieldName) = strHeaderField
                        Else
                            ' Range.Text is the cell's displayed, formatted text, so values are
                            ' stored exactly as shown, including thousands separators, and as
                            ' "####" when the column is too narrow.
                            dr(strFieldName) = Sheet.Cells(intRowCount, intRowCounter).Text().ToString
                        End If
                    End If
                    intColNo = intColNo + 1
                End If
            Next

            ' For EmployeeBenefits, MemberName is taken last from row 26 of the column, so it
            ' overwrites anything the row loop put in that field.
            If Sheet.Name = "EmployeeBenefits" Then
                strRowMember = Trim(Sheet.Cells(26, intRowCounter).Text.ToString)
                strRowMember = Regex.Replace(strRowMember, "[^A-Z^a-z^0-9]", "")
                dr("MemberName") = strRowMember
            End If

            dt.Rows.Add(dr)
        Next intRowCounter

        Dim cmdBuilder As New SqlCommandBuilder(da)
        ' The INSERT is generated from the select's schema and must be enlisted in tran explicitly
        ' before Update runs.
        da.InsertCommand = cmdBuilder.GetInsertCommand()
        da.InsertCommand.Transaction = tran

        ' Update inserts every Added row, and blnUploadStatus is set only after the commit
        ' succeeds.
        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
        Catch
            ' Rolling back restores the deleted rows. Rethrowing lets the caller see the original
            ' error, and blnUploadStatus stays unchanged.
            tran.Rollback()
            Throw
        End Try
    End Sub


#Region "Prior Year Update"
    ''' <summary>
    ''' This is the prior-year twin of the method above. YearDetail is strPreviousYear while FY
    ''' stays strFY, so both years' rows for one filing share the same FY, and this version has no
    ''' separate column list for DetailsAuditorOpinionFY12.
    ''' </summary>
    Public Sub ImportPYDetailsOfTableRowFieldName(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0)

        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable

        Dim dr As DataRow
        Dim intRowCounter, intColNo As Integer
        Dim strRowMember, strHeader, strHeaderField, strFieldName As String
        Dim regularExpressionMatch As Regex = New Regex("\s") 'Patch for XBRL Space Elimination Requirement

        Dim regularExpressionMatch1 As Regex = New Regex(" ")
        Dim cmd As SqlCommand
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Me.Label2.Text = "Importing Data " & strTableName & ".........."

        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmd = New SqlCommand(StrSql, cnDraleTix)
        cmd.Transaction = tran
        ' @YearDetail selects the prior-year rows, while @FY still carries the current year.
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        da.SelectCommand.Transaction = tran

        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)
        Dim RowCount As Integer = 0

        If intLastRow > 0 Then
            RowCount = intLastRow
        Else
            ' With intLastRow at 0, the scan runs to Sheet.Rows.Count, the total row count of the
            ' worksheet, rather than to the end of the used range as in the current-year method.
            RowCount = Sheet.Rows.Count
        End If

        Dim colCount As Integer = intLastCol

        For intRowCounter = intColumnIndex To colCount
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strPreviousYear
            dr("ReportType") = intNatureOfReport
            If strTableName = "AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic" Then
                strRowMember = Trim(Sheet.Cells(168, intRowCounter).Text.ToString)
                strRowMember = Regex.Replace(strRowMember, "[^A-Z^a-z^0-9]", "")
                dr("ParentMember") = strRowMember

                strRowMember = Trim(Sheet.Cells(169, intRowCounter).Text.ToString)
                strRowMember = Regex.Replace(strRowMember, "[^A-Z^a-z^0-9]", "")
                dr("MemberName") = strRowMember

            End If

            If strTableName = "AddInfoBS-DetailsOfShareholdingPatternOfPromotersAndPublic" Then
                intColNo = 7
            Else
                intColNo = 5
            End If
            For intRowCount As Integer = intRowIndex To RowCount
                Dim flgSkip As Boolean = False
                If strTableName = "DisclosuresDirectorReport-DetailsOfShareholdingPattern" Then
                    strHeader = Trim(Sheet.Cells(intRowCount, intRowCounter).Text.ToString)
                Else
                    strHeader = Trim(Sheet.Cells(intRowCount, 1).Text.ToString)
                End If

                If dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim.Replace("'", "''") & "'").Length > 0 Then
                    strHeader = dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim.Replace("'", "''") & "'")(0)("ElementName")
                    strHeaderField = strHeader.Trim
                Else
                    strHeaderField = regularExpressionMatch.Replace(strHeader, String.Empty) 'Patch for XBRL Space Elimination Requirement
                    strHeaderField = regularExpressionMatch1.Replace(strHeader, String.Empty)
                    strHeaderField = strHeaderField.Trim
                    strHeaderField = Regex.Replace(strHeaderField, "[^A-Z^a-z^0-9]", "")
                End If

                ' Each of these skip rows is the matching current-year skip row plus 111.
                If Sheet.Name = "EmployeeBenefits" And (intRowCount = 188 Or intRowCount = 189 Or intRowCount = 190 Or intRowCount = 194 Or intRowCount = 232 Or intRowCount = 233) Then
                    flgSkip = True
                End If

                If UCase(Strings.Right(strHeaderField, 8)) <> "ABSTRACT" And flgSkip = False Then
                    strFieldName = dt.Columns(intColNo).ColumnName
                    If strHeaderField = strFieldName Then
                        dr(strHeaderField) = Sheet.Cells(intRowCount, intRowCounter).Text.ToString()
                    Else
                        If strTableName = "DisclosuresDirectorReport-DetailsOfShareholdingPattern" And strFieldName = "MemberName" Then
                            strHeaderField = regularExpressionMatch.Replace(strHeader, String.Empty)
                            strHeaderField = regularExpressionMatch1.Replace(strHeader, String.Empty)
                            strHeaderField = strHeaderField.Trim
                            strHeaderField = Regex.Replace(strHeaderField, "[^A-Z^a-z^0-9]", "")
                            dr(strFieldName) = strHeaderField
                        Else
                            dr(strFieldName) = Sheet.Cells(intRowCount, intRowCounter).Text().ToString
                        End If
                    End If
                    intColNo = intColNo + 1
                End If
            Next

            If Sheet.Name = "EmployeeBenefits" Then
                ' For EmployeeBenefits, the prior-year MemberName comes from row 4 of each column
                ' and overwrites any value the row loop wrote.
                strRowMember = Trim(Sheet.Cells(4, intRowCounter).Text.ToString)
                strRowMember = Regex.Replace(strRowMember, "[^A-Z^a-z^0-9]", "")
                dr("MemberName") = strRowMember
            End If

            dt.Rows.Add(dr)
        Next intRowCounter

        Dim cmdBuilder As New SqlCommandBuilder(da)
        da.InsertCommand = cmdBuilder.GetInsertCommand()
        da.InsertCommand.Transaction = tran

        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
        Catch
            tran.Rollback()
            Throw
        End Try

    End Sub
#End Region

    ''' <summary>
    ''' There is one table row per worksheet row, the opposite of the column-per-row imports. The
    ''' connection is used as it stands and is not reopened, so cnDraleTix must already be open. With
    ''' intLastRow left at 0, no rows are imported when intRowIndex is above 0.
    ''' </summary>
    Private Sub ImportCYInformationOnMaterialIndividualIntangibleAssets(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmdDelete As New SqlCommand

        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' The command is created inside tran, so the delete can be rolled back together with the
        ' inserts.
        cmdDelete = New SqlCommand(StrSql, cnDraleTix, tran)
        cmdDelete.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdDelete.ExecuteNonQuery()

        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        da.SelectCommand.Transaction = tran
        ' The DataTable is named "InTangible" whatever strTableName is; the generated INSERT still
        ' targets the table named in the select.
        da.Fill(ds, "InTangible")
        dt = ds.Tables("InTangible")

        Dim dr As DataRow
        Dim intRowCounter, intColCounter As Integer
        ' The member is declared outside the loop so its value carries from row to row.
        Dim strMaterialIndividualIntangibleAssetsMember As String = String.Empty

        Dim regularExpressionMatch As Regex = New Regex("\s")
        Dim regularExpressionMatch1 As Regex = New Regex(" ")
        For intRowCounter = intRowIndex To intLastRow
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport

            ' A blank column 2 reuses the member from the row above, so merged or grouped cells
            ' repeat down the block. If the first row's column 2 is blank, the member is empty.
            If Sheet.Cells(intRowCounter, 2).Text.ToString <> "" Then
                strMaterialIndividualIntangibleAssetsMember = Sheet.Cells(intRowCounter, 2).Text.ToString
            End If

            ' After both passes, all whitespace is gone, for example "Computer Software" becomes
            ' "ComputerSoftware". Other punctuation is kept, and the carried value is the stripped
            ' one.
            strMaterialIndividualIntangibleAssetsMember = regularExpressionMatch.Replace(strMaterialIndividualIntangibleAssetsMember, String.Empty)
            strMaterialIndividualIntangibleAssetsMember = regularExpressionMatch1.Replace(strMaterialIndividualIntangibleAssetsMember, String.Empty)
            strMaterialIndividualIntangibleAssetsMember = strMaterialIndividualIntangibleAssetsMember.Trim
            dr("MaterialIndividualIntangibleAssetsMember") = strMaterialIndividualIntangibleAssetsMember
            ' MemberName is taken from column 3 as raw text, without any stripping.
            dr("MemberName") = Sheet.Cells(intRowCounter, 3).Text.ToString

            ' Sheet columns intColumnIndex to intLastCol fill table columns from position 7 in
            ' order, so intColumnIndex = 4 and intLastCol = 9 fill positions 7 to 12.
            intColCounter = 7
            For colCounter As Integer = intColumnIndex To intLastCol
                dr(intColCounter) = Sheet.Cells(intRowCounter, colCounter).Text.ToString
                intColCounter = intColCounter + 1
            Next

            dt.Rows.Add(dr)
        Next
        ' Once created, the builder listens to da, so Update generates the INSERT for the Added
        ' rows without an explicit InsertCommand.
        Dim cmdBuilder As New SqlCommandBuilder(da)
        da.Update(dt)
        tran.Commit()
        Catch
            ' On any error the delete and the inserts are undone together, and the exception is
            ' rethrown.
            tran.Rollback()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' This is the prior-year twin of the method above. It deletes, selects and stamps YearDetail
    ''' with strPreviousYear while FY remains strFY, and it likewise uses cnDraleTix without
    ''' reopening it.
    ''' </summary>
    Private Sub ImportPYInformationOnMaterialIndividualIntangibleAssets(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmdDelete As New SqlCommand

        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        cmdDelete = New SqlCommand(StrSql, cnDraleTix, tran)
        cmdDelete.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdDelete.ExecuteNonQuery()

        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        da.SelectCommand.Transaction = tran
        da.Fill(ds, "InTangible")
        dt = ds.Tables("InTangible")

        Dim dr As DataRow
        Dim intRowCounter, intColCounter As Integer
        Dim strMaterialIndividualIntangibleAssetsMember As String = String.Empty

        Dim regularExpressionMatch As Regex = New Regex("\s")
        Dim regularExpressionMatch1 As Regex = New Regex(" ")
        For intRowCounter = intRowIndex To intLastRow
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strPreviousYear
            dr("ReportType") = intNatureOfReport

            ' As in the current-year version, a blank column 2 keeps the member carried from the
            ' row above.
            If Sheet.Cells(intRowCounter, 2).Text.ToString <> "" Then
                strMaterialIndividualIntangibleAssetsMember = Sheet.Cells(intRowCounter, 2).Text.ToString
            End If

            strMaterialIndividualIntangibleAssetsMember = regularExpressionMatch.Replace(strMaterialIndividualIntangibleAssetsMember, String.Empty)
            strMaterialIndividualIntangibleAssetsMember = regularExpressionMatch1.Replace(strMaterialIndividualIntangibleAssetsMember, String.Empty)
            strMaterialIndividualIntangibleAssetsMember = strMaterialIndividualIntangibleAssetsMember.Trim
            dr("MaterialIndividualIntangibleAssetsMember") = strMaterialIndividualIntangibleAssetsMember
            dr("MemberName") = Sheet.Cells(intRowCounter, 3).Text.ToString

            intColCounter = 7
            For colCounter As Integer = intColumnIndex To intLastCol
                dr(intColCounter) = Sheet.Cells(intRowCounter, colCounter).Text.ToString
                intColCounter = intColCounter + 1
            Next

            dt.Rows.Add(dr)
        Next
        Dim cmdBuilder As New SqlCommandBuilder(da)
        da.Update(dt)
        tran.Commit()
        Catch
            tran.Rollback()
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Sheet rows from intRowIndex to intLastRow become table rows, taken in pairs that share a
    ''' SubMember. The rows are written with strFY in both FY and YearDetail.
    ''' </summary>
    Private Sub ImportCYInTangibleAssetDetails(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmdDelete As New SqlCommand

        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        ' The delete runs directly on cnDraleTix without a transaction, so it is committed as soon
        ' as it executes, and the connection must already be open.
        cmdDelete = New SqlCommand(StrSql, cnDraleTix)
        cmdDelete.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        cmdDelete.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmdDelete.ExecuteNonQuery()

        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        da.Fill(ds, "InTangible")
        dt = ds.Tables("InTangible")

        Dim dr As DataRow
        Dim intRowCounter, intColCounter As Integer
        ' counter cycles 1, 2, 1, 2 and so marks the first and second row of each pair.
        Dim counter As Integer = 1
        For intRowCounter = intRowIndex To intLastRow
            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = strFY
            dr("ReportType") = intNatureOfReport

            ' A VB local declared inside a loop without an initializer keeps its value across
            ' iterations, so a blank column 1 reuses the member from an earlier row.
            Dim strCompanyTotalIntangibleAssetsMember As String
            If Sheet.Cells(intRowCounter, 1).Text.ToString <> "" Then
                strCompanyTotalIntangibleAssetsMember = Sheet.Cells(intRowCounter, 1).Text.ToString
            End If
            dr("CompanyTotalIntangibleAssetsMember") = strCompanyTotalIntangibleAssetsMember
            ' For example, with rows 10 and 11, row 10 takes SubMember from B10. Row 11, if B11 is
            ' blank, also gets B10. If B11 is not blank, row 11 gets no SubMember value.
            If counter = 1 Then
                dr("SubMember") = Sheet.Cells(intRowCounter, 2).Text.ToString
            ElseIf counter = 2 And Sheet.Cells(intRowCounter, 2).Text.ToString = "" Then
                dr("SubMember") = Sheet.Cells(intRowCounter - 1, 2).Text.ToString
            End If
            counter = counter + 1
            dr("MemberName") = Sheet.Cells(intRowCounter, 3).Text.ToString

            ' Values start at table column position 8 here and follow the sheet columns in order.
            intColCounter = 8
            For colCounter As Integer = intColumnIndex To intLastCol
                dr(intColCounter) = Sheet.Cells(intRowCounter, colCounter).Text.ToString
                intColCounter = intColCounter + 1
            Next
            ' After the second row of a pair the counter returns to 1, so the next row starts a
            ' new pair.
            If counter > 2 Then
                counter = 1
            End If
            dt.Rows.Add(dr)
        Next
        Dim cmdBuilder As New SqlCommandBuilder(da)
        ' Update inserts the Added rows outside any transaction and does not set blnUploadStatus.
        da.Update(dt)

    End Sub

End Class
