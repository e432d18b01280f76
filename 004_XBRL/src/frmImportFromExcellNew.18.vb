' Four routines copy a block of rows from the open Excel worksheet held in Sheet into the SQL
' Server table named by strTableName. Each one first deletes the table's rows for the current
' company, FY, report type and year detail. It then fills a DataTable from the same key, so the
' table arrives empty but carries the schema, and adds one DataRow per sheet row. A
' SqlCommandBuilder then supplies the INSERTs that da.Update runs. They share form-level state:
' the cnDraleTix connection, strSql, intCompanyID, intNatureOfReport, strFY, strPreviousYear,
' Sheet, Label2 and dtLabelDefination. The PY routines tag rows with strPreviousYear as YearDetail
' and the CY routines with strFY.
Imports System.Data.SqlClient
Imports Microsoft.Win32
Imports System.Text.RegularExpressions

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports intangible-asset rows for the previous year, sheet rows intRowIndex through
    ''' intLastRow, inside one transaction so the delete and the inserts succeed or fail together.
    ''' Values are placed by position, not by heading. With the default intLastRow of 0 and a
    ''' positive intRowIndex, the loop never runs, and only the delete is committed.
    ''' </summary>
    Private Sub ImportPYInTangibleAssetDetails(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Label2.Text = "Importing Data " + strTableName + ".........."
        ' Once a transaction is open on cnDraleTix, SqlClient rejects any command on that
        ' connection whose Transaction is not set to it, which is why every command below is
        ' assigned tran.
        Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' The table name is bracketed because names like "Notes - Tangible assets - ..." contain
        ' spaces and dashes; a Nothing year string is sent as an empty string.
        strSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmd = New SqlClient.SqlCommand(strSql, cnDraleTix)
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmd.ExecuteNonQuery()
        ' Running after the delete inside the same transaction, this select returns no rows, so dt
        ' holds only the new rows, all in Added state, and Update inserts each of them.
        strSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(strSql, cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        da.Fill(ds, "InTangible")
        dt = ds.Tables("InTangible")
        Dim drnew As DataRow
        Dim iRow, iCol, cntRow As Integer
        ' cntRow cycles 1,2,1,2… across the sheet rows. For example, from row 5, B5 gives
        ' SubMember, row 6 reuses B5 when B6 is blank, and row 7 starts a new pair.
        cntRow = 1
        Dim CompanyTotalIntangibleAssetsMember As String
        For iRow = intRowIndex To intLastRow
            drnew = dt.NewRow()
            drnew("CompanyID") = intCompanyID
            drnew("FY") = strFY
            drnew("YearDetail") = strPreviousYear
            drnew("ReportType") = intNatureOfReport
            ' Column 1 is carried forward: a blank cell keeps the last non-blank label, so one
            ' heading covers the rows under it.
            If CType(Sheet.Cells(iRow, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString() <> "" Then
                CompanyTotalIntangibleAssetsMember = CType(Sheet.Cells(iRow, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            drnew("CompanyTotalIntangibleAssetsMember") = CompanyTotalIntangibleAssetsMember
            If cntRow = 1 Then
                drnew("SubMember") = CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ElseIf cntRow = 2 And CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString() = "" Then
                drnew("SubMember") = CType(Sheet.Cells(iRow - 1, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            cntRow += 1
            drnew("MemberName") = CType(Sheet.Cells(iRow, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ' Values are written by ordinal from column index 8 on, so sheet column intColumnIndex
            ' lands in the ninth table column and each later column lands one further. For
            ' example, sheet columns 4–7 fill ordinals 8–11. More sheet columns than the table has
            ' raises an exception, and the catch below rolls everything back.
            Dim iCount As Integer = 8
            For iCol = intColumnIndex To intLastCol
                ' Range.Text returns the cell's displayed, formatted text, so values are stored as
                ' they appear on the sheet rather than as raw numbers.
                drnew(iCount) = CType(Sheet.Cells(iRow, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                iCount += 1
            Next iCol
            If cntRow > 2 Then
                cntRow = 1
            End If
            dt.Rows.Add(drnew)
        Next iRow

        ' The builder derives the INSERT from the adapter's select; the generated insert command
        ' is given tran explicitly before Update runs it.
        Dim Sqlcmd As New SqlClient.SqlCommandBuilder
        Sqlcmd = New SqlClient.SqlCommandBuilder(da)
        da.InsertCommand = Sqlcmd.GetInsertCommand()
        da.InsertCommand.Transaction = tran
        da.Update(dt)
        tran.Commit()
        Catch
            tran.Rollback()
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Imports current-year tangible-asset additional information, with strFY used as both FY and
    ''' YearDetail. Unlike the routines with tran, the delete here executes on its own before the
    ''' rows are read. An exception later in the loop or in Update therefore leaves that key's
    ''' earlier rows removed.
    ''' </summary>
    Private Sub ImportCYTangibleAssetAdditionalInfo(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Label2.Text = "Importing Data " + strTableName + ".........."
        strSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmd = New SqlClient.SqlCommand(strSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmd.ExecuteNonQuery()
        strSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(strSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        da.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")
        Dim drnew As DataRow
        Dim iRow, iCol, cntRow As Integer
        cntRow = 1
        Dim ClassesOfTangibleAssetsAxis As String
        For iRow = intRowIndex To intLastRow
            drnew = dt.NewRow()
            drnew("CompanyID") = intCompanyID
            drnew("FY") = strFY
            drnew("YearDetail") = strFY
            drnew("ReportType") = intNatureOfReport
            If CType(Sheet.Cells(iRow, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString() <> "" Then
                ClassesOfTangibleAssetsAxis = CType(Sheet.Cells(iRow, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            drnew("ClassesOfTangibleAssetsAxis") = ClassesOfTangibleAssetsAxis
            ' MemberName uses a three-row cycle. For rows 10, 11 and 12, B10 is read; row 11 uses
            ' B10 when B11 is blank, and row 12 uses B10 (iRow - 2) when B12 is blank. A non-blank
            ' cell on the second or third row leaves MemberName at its default.
            If cntRow = 1 Then
                drnew("MemberName") = CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ElseIf cntRow = 2 And CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString() = "" Then
                drnew("MemberName") = CType(Sheet.Cells(iRow - 1, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ElseIf cntRow = 3 And CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString() = "" Then
                drnew("MemberName") = CType(Sheet.Cells(iRow - 2, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            cntRow += 1
            ' Column 3 holds the sub-class on every row; it is not carried forward or cycled.
            drnew("SubClassesOfTangibleAssetsAxis") = CType(Sheet.Cells(iRow, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ' As in the intangible import, values map positionally from ordinal 8, so the table's
            ' column order decides where each sheet column goes.
            Dim iCount As Integer = 8
            For iCol = intColumnIndex To intLastCol
                drnew(iCount) = CType(Sheet.Cells(iRow, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                iCount += 1
            Next iCol
            If cntRow > 3 Then
                cntRow = 1
            End If
            dt.Rows.Add(drnew)
        Next iRow

        Dim Sqlcmd As New SqlClient.SqlCommandBuilder
        Sqlcmd = New SqlClient.SqlCommandBuilder(da)
        ' The builder attached to da supplies the insert command that Update uses for every added
        ' row.
        da.Update(dt)
    End Sub
    ''' <summary>
    ''' Same as the current-year version, except that the delete, the select and every new row use
    ''' strPreviousYear as YearDetail while FY stays strFY.
    ''' </summary>
    Private Sub ImportPYTangibleAssetAdditionalInfo(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Label2.Text = "Importing Data " + strTableName + ".........."
        strSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmd = New SqlClient.SqlCommand(strSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmd.ExecuteNonQuery()
        strSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        da = New SqlClient.SqlDataAdapter(strSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        da.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")
        Dim drnew As DataRow
        Dim iRow, iCol, cntRow As Integer
        cntRow = 1
        Dim ClassesOfTangibleAssetsAxis As String
        For iRow = intRowIndex To intLastRow
            drnew = dt.NewRow()
            drnew("CompanyID") = intCompanyID
            drnew("FY") = strFY
            drnew("YearDetail") = strPreviousYear
            drnew("ReportType") = intNatureOfReport
            If CType(Sheet.Cells(iRow, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString() <> "" Then
                ClassesOfTangibleAssetsAxis = CType(Sheet.Cells(iRow, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            drnew("ClassesOfTangibleAssetsAxis") = ClassesOfTangibleAssetsAxis
            If cntRow = 1 Then
                drnew("MemberName") = CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ElseIf cntRow = 2 And CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString() = "" Then
                drnew("MemberName") = CType(Sheet.Cells(iRow - 1, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ElseIf cntRow = 3 And CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString() = "" Then
                drnew("MemberName") = CType(Sheet.Cells(iRow - 2, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            cntRow += 1
            drnew("SubClassesOfTangibleAssetsAxis") = CType(Sheet.Cells(iRow, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            Dim iCount As Integer = 8
            For iCol = intColumnIndex To intLastCol
                drnew(iCount) = CType(Sheet.Cells(iRow, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                iCount += 1
            Next iCol
            If cntRow > 3 Then
                cntRow = 1
            End If
            dt.Rows.Add(drnew)
        Next iRow

        Dim Sqlcmd As New SqlClient.SqlCommandBuilder
        Sqlcmd = New SqlClient.SqlCommandBuilder(da)
        da.Update(dt)
    End Sub
    ''' <summary>
    ''' Imports current-year rows for either the TangibleAssets or the IntangibleAssets sheet, in
    ''' one transaction. Values are matched to table columns by their heading text, with position
    ''' used as a fallback. intRepeatSUbMember sets how many sheet rows share one member name before
    ''' it is read again.
    ''' </summary>
    Private Sub ImportCYTangibleORInTangibleAsset(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, ByVal intRepeatSUbMember As Integer, Optional ByVal intLastRow As Integer = 0)
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim cmd As New SqlClient.SqlCommand
        Dim strColName As String
        Dim strColHead As String
        Dim iCount As Integer
        Dim ClassesOfTangibleAssetsAxis, MemberName As String
        Dim drnew As DataRow
        Dim cntRow, iRow, iCol As Integer
        ' rgx removes every whitespace character, so a label like "Land and Buildings" becomes
        ' "LandandBuildings", which matches the space-free stored names.
        Dim rgx As New Regex("\s")
        Dim rgx1 As New Regex(" ")
        Label2.Text = "Importing Data " + strTableName + ".........."
        Dim tran As SqlClient.SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        strSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        cmd = New SqlClient.SqlCommand(strSql, cnDraleTix)
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        cmd.ExecuteNonQuery()
        ' For the additional-information table, the select names its columns explicitly. That
        ' fixes the column order the positional fallback below depends on; other tables use their
        ' own column order via Select *.
        If strTableName = "Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets" Then
            strSql = "Select CompanyID, FY, YearDetail, ReportType, ClassesOfTangibleAssetsAxis, MemberName, SubClassesOfTangibleAssetsAxis, " & _
                    "DepreciationMethodTangibleAssets, UsefulLivesOrDepreciationRatesTangibleAssets, " & _
                    " DescriptionOfJustificationForUsingHigherRatesOfDepreciationThanPrescribedRate, ExplanationOfBasisForRevaluationOnSystematicBasis, ExplanationOfRevaluationMethodsTangibleAssets, " & _
                    " NatureOfIndicesUsedInRevaluation, YearOfAppraisalMade, DescriptionOfWhetherIndependentValuerWasUsedForValuationOfTangibleAssets, " & _
                    " AdditionalDepreciationOnRevaluedAmountOfTangibleAssetsDisclosedSeparatelyIfMaterial, TangibleAssetsCarryingAmountOfAssetsRetiredFromActiveUse, " & _
                    " AmountOfReductionOrIncreaseToTangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock, DateOfSuchReductionOrIncreaseToTangibleAssetsExplanatoryTextBlock, " & _
                    " DescriptionOfExistenceOfRestrictionsOnTitleTangibleAssets, TangibleAssetsPurchasedOnHirePurchase, TangibleAssetsJointlyOwnedByEnterpriseAndAccountedForOnProRataBasis, " & _
                    " ExpenditureIncurredOnAccountOfTangibleAssetsInCourseOfConstructionOrAcquisition From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"

        Else
            strSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"

        End If
        da = New SqlClient.SqlDataAdapter(strSql, cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        da.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")

        cntRow = 1
        For iRow = intRowIndex To intLastRow
            drnew = dt.NewRow()
            drnew("CompanyID") = intCompanyID
            drnew("FY") = strFY
            drnew("YearDetail") = strFY
            drnew("ReportType") = intNatureOfReport
            If CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString() <> "" Then
                ClassesOfTangibleAssetsAxis = CType(Sheet.Cells(iRow, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            ' The If guards against Nothing before any non-blank column-2 cell has been seen,
            ' since Regex.Replace throws on a null input.
            ClassesOfTangibleAssetsAxis = rgx.Replace(If(ClassesOfTangibleAssetsAxis, String.Empty), String.Empty)
            ClassesOfTangibleAssetsAxis = rgx1.Replace(ClassesOfTangibleAssetsAxis, String.Empty)
            ClassesOfTangibleAssetsAxis = ClassesOfTangibleAssetsAxis.Trim
            ' The sheet name picks the layout. TangibleAssets fills ClassesOfTangibleAssetsAxis,
            ' MemberName and SubClassesOfTangibleAssetsAxis from columns 2–4. IntangibleAssets
            ' fills CompanyTotalIntangibleAssetsMember, SubMember and MemberName from the same
            ' columns. Any other sheet name sets none of these fields.
            If Sheet.Name = "TangibleAssets" Then
                drnew("ClassesOfTangibleAssetsAxis") = ClassesOfTangibleAssetsAxis
                ' The member is read from column 3 only on the first row of each cycle and reused
                ' on rows 2 and 3. With intRepeatSUbMember above 3, rows 4 and later in the cycle
                ' leave MemberName unset.
                If cntRow = 1 Then
                    MemberName = CType(Sheet.Cells(iRow, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                    MemberName = rgx.Replace(MemberName, String.Empty)
                    MemberName = rgx1.Replace(MemberName, String.Empty)
                    MemberName = MemberName.Trim
                    drnew("MemberName") = MemberName
                ElseIf cntRow = 2 Then
                    drnew("MemberName") = MemberName
                ElseIf cntRow = 3 Then
                    drnew("MemberName") = MemberName
                End If
                cntRow += 1
                drnew("SubClassesOfTangibleAssetsAxis") = CType(Sheet.Cells(iRow, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            ElseIf Sheet.Name = "IntangibleAssets" Then
                drnew("CompanyTotalIntangibleAssetsMember") = ClassesOfTangibleAssetsAxis
                ' The intangible layout handles only positions 1 and 2 of the cycle, so here
                ' intRepeatSUbMember is expected to be 2.
                If cntRow = 1 Then
                    MemberName = CType(Sheet.Cells(iRow, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                    MemberName = rgx.Replace(MemberName, String.Empty)
                    MemberName = rgx1.Replace(MemberName, String.Empty)
                    MemberName = MemberName.Trim
                    drnew("SubMember") = MemberName
                ElseIf cntRow = 2 Then
                    drnew("SubMember") = MemberName
                End If
                cntRow += 1
                drnew("MemberName") = CType(Sheet.Cells(iRow, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString()
            End If
            ' The starting ordinal is the fallback position for the first value column; the
            ' heading match below can override it.
            If strTableName = "Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets" Then
                iCount = 8
            Else

                iCount = 9
            End If
            For iCol = intColumnIndex To intLastCol

                If Sheet.Name = "TangibleAssets" Then

                    ' VB's And binds tighter than Or, so each test reads as a union of column
                    ' ranges. Columns 6–9, 16–21 and 28–29 take their heading from the row below
                    ' intRowHeader, and 10–15 and 22–27 from two rows below. Columns 5 and 30–31
                    ' use intRowHeader itself. A column outside every band keeps strColHead from
                    ' the previous column.
                    If iCol >= 6 And iCol <= 9 Or iCol >= 16 And iCol <= 21 Or iCol >= 28 And iCol <= 29 Then
                        strColHead = Trim(CType(Sheet.Cells(intRowHeader + 1, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                        ' The pattern keeps only letters, digits, '^' and '-', so spaces, quotes
                        ' and punctuation are removed before the label lookup.
                        strColHead = Regex.Replace(strColHead, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If iCol >= 10 And iCol <= 15 Or iCol >= 22 And iCol <= 27 Then
                        strColHead = Trim(CType(Sheet.Cells(intRowHeader + 2, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                        strColHead = Regex.Replace(strColHead, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If iCol >= 30 And iCol <= 31 Or iCol = 5 Then
                        strColHead = Trim(CType(Sheet.Cells(intRowHeader, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                        strColHead = Regex.Replace(strColHead, "[^A-Z^a-z^0-9^-]", "")
                    End If
                Else
                    strColHead = Trim(CType(Sheet.Cells(intRowHeader, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                    strColHead = Regex.Replace(strColHead, "[^A-Z^a-z^0-9^-]", "")
                End If

                ' A heading found as a StandardLabel in dtLabelDefination is replaced by its
                ' ElementName. The regex has already removed apostrophes, so the heading cannot
                ' break the quoted filter.
                If dtLabelDefination.Select("StandardLabel ='" + strColHead.Trim + "'").Length > 0 Then
                    strColHead = CType(dtLabelDefination.Select("StandardLabel ='" + strColHead.Trim + "'")(0).Item("ElementName"), String)
                Else
                    ' Unmatched headings become column names by prefix: columns 6–17 get "Gross"
                    ' and 18–29 get "Depr". For example, "Additions" in column 7 becomes
                    ' "GrossAdditions" and in column 20 "DeprAdditions".
                    strColHead = rgx.Replace(strColHead, String.Empty)
                    strColHead = rgx1.Replace(strColHead, String.Empty)
                    strColHead = strColHead.Trim
                    If iCol >= 6 And iCol < 18 Then
                        strColHead = "Gross" + strColHead
                    End If
                    If iCol >= 18 And iCol <= 29 Then
                        strColHead = "Depr" + strColHead
                    End If
                End If
                ' There are three cases. If the heading names the column at the iCount pointer,
                ' the value goes there. If no column has that name (the DataColumnCollection
                ' indexer returns Nothing), the value goes to the pointer's column by position. If
                ' the name exists elsewhere, the value goes to that column, and the decrement
                ' cancels the increment so the pointer stays put for the next sheet column.
                strColName = dt.Columns(iCount).ColumnName
                If strColHead = strColName Then

                    drnew(strColHead) = CType(Sheet.Cells(iRow, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString()

                ElseIf IsNothing(dt.Columns(strColHead)) Then
                    drnew(strColName) = CType(Sheet.Cells(iRow, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString()

                Else
                    drnew(strColHead) = CType(Sheet.Cells(iRow, iCol), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                    iCount = iCount - 1
                End If
                iCount = iCount + 1
            Next iCol
            ' Restarting the cycle after intRepeatSUbMember rows makes the next row read a fresh
            ' member name from column 3.
            If cntRow > intRepeatSUbMember Then
                cntRow = 1
            End If
            dt.Rows.Add(drnew)
        Next iRow

        ' The builder attached to da generates the INSERT for each added row when Update runs.
        Dim Sqlcmd As New SqlClient.SqlCommandBuilder
        Sqlcmd = New SqlClient.SqlCommandBuilder(da)
        da.Update(dt)
        ' The delete and every insert become permanent together here; on any exception the catch
        ' below undoes both and rethrows.
        tran.Commit()
        Catch
            tran.Rollback()
            Throw
        End Try
    End Sub
End Class
