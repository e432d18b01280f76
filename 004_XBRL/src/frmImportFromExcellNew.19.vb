' Imports data from the open Excel worksheet in Sheet into SQL Server tables on the shared
' connection cnDraleTix, scoped by intCompanyID, strFY and intNatureOfReport. Each import deletes
' the existing rows for its scope, then fills a DataTable shaped by a Select on the same table. It
' adds one DataRow per sheet row and saves them with a SqlCommandBuilder-driven da.Update.
' Tangible and intangible asset sheets match each header cell to a table column through
' dtLabelDefination, with a positional fallback. The company secretary sheet maps three fixed
' columns. Sheet, Label2 and the module-level variables must be set before either import runs.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports System.Globalization.CultureInfo
Imports System.Runtime.InteropServices
Imports System.ComponentModel.Design
Imports System.Text.RegularExpressions
Imports Excel = Microsoft.Office.Interop.Excel

Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

#Region "Other Function"

#Region "Tangible & Intangible Assets"
    ''' <summary>
    ''' Replaces the previous-year (strPreviousYear) rows of an asset note table with rows from
    ''' intRowIndex to intLastRow, reading data from intColumnIndex to intLastCol. All the work runs
    ''' in one transaction, so a failure on any row leaves the old rows in place. BeginTransaction
    ''' needs cnDraleTix to be open already, because this method never opens it.
    ''' </summary>
    Private Sub ImportPYTangibleORInTangibleAsset(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, ByVal intRepeatSUbMember As Integer, Optional ByVal intLastRow As Integer = 0)
        Dim da As New SqlDataAdapter, ds As New DataSet
        Dim dt As New DataTable, row As DataRow
        Dim sqlComm As New SqlCommand
        Dim CellName, CellName1 As String
        Dim RowNo As Integer
        Dim ColumnNo As Integer

        Label2.Text = "Importing Data " & strTableName & ".........."
        Dim tran As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        ' Deleting before the insert lets a re-import replace the earlier data instead of
        ' duplicating it; the delete matches on the previous year in YearDetail, not the current
        ' one.
        StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        sqlComm = New SqlCommand(StrSql, cnDraleTix, tran)
        sqlComm.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        sqlComm.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        sqlComm.ExecuteNonQuery()

        ' The explicit column list fixes the column order, and later code reads columns by
        ' position through CellCount.
        If strTableName = "Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets" Then
            StrSql = "Select CompanyID, FY, YearDetail, ReportType, ClassesOfTangibleAssetsAxis, MemberName, SubClassesOfTangibleAssetsAxis, DepreciationMethodTangibleAssets, UsefulLivesOrDepreciationRatesTangibleAssets, " &
                    " DescriptionOfJustificationForUsingHigherRatesOfDepreciationThanPrescribedRate, ExplanationOfBasisForRevaluationOnSystematicBasis, ExplanationOfRevaluationMethodsTangibleAssets, " &
                    " NatureOfIndicesUsedInRevaluation, YearOfAppraisalMade, DescriptionOfWhetherIndependentValuerWasUsedForValuationOfTangibleAssets, " &
                    " AdditionalDepreciationOnRevaluedAmountOfTangibleAssetsDisclosedSeparatelyIfMaterial, TangibleAssetsCarryingAmountOfAssetsRetiredFromActiveUse, " &
                    " AmountOfReductionOrIncreaseToTangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock, DateOfSuchReductionOrIncreaseToTangibleAssetsExplanatoryTextBlock, " &
                    " DescriptionOfExistenceOfRestrictionsOnTitleTangibleAssets, TangibleAssetsPurchasedOnHirePurchase, TangibleAssetsJointlyOwnedByEnterpriseAndAccountedForOnProRataBasis, " &
                    " ExpenditureIncurredOnAccountOfTangibleAssetsInCourseOfConstructionOrAcquisition From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        Else
            StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        End If
        ' The Select runs inside the same transaction, after the delete with the same filter, so
        ' it returns no rows; it only supplies the schema that new rows are built on and that the
        ' command builder needs.
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        da.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")
        Dim intMemberCount As Integer
        intMemberCount = 1
        ' strNewMemberName keeps its value across rows, so a blank column B, as under merged
        ' cells, repeats the last member name.
        Dim strNewMemberName As String = String.Empty, strNewSubMember As String
        ' rgx removes every whitespace character and rgx1 removes plain spaces, so "Plant and
        ' machinery" becomes "Plantandmachinery".
        Dim rgx As New Regex("\s")
        Dim rgx1 As New Regex(" ")
        For RowNo = intRowIndex To intLastRow
            row = dt.NewRow
            row("CompanyID") = intCompanyID
            row("FY") = strFY
            row("YearDetail") = strPreviousYear
            row("ReportType") = intNatureOfReport
            If CType(Sheet.Cells(RowNo, 2), Excel.Range).Text.ToString() <> "" Then strNewMemberName = CType(Sheet.Cells(RowNo, 2), Excel.Range).Text.ToString()
            strNewMemberName = rgx.Replace(strNewMemberName, String.Empty)
            strNewMemberName = rgx1.Replace(strNewMemberName, String.Empty)
            strNewMemberName = strNewMemberName.Trim()

            If Sheet.Name = "TangibleAssets" Then
                row("ClassesOfTangibleAssetsAxis") = strNewMemberName
                ' Column C is read only when intMemberCount is 1; the following rows of the group
                ' reuse that value. For example, with intRepeatSUbMember = 3 the counter runs 1,
                ' 2, 3 and is then reset at the end of the row.
                If intMemberCount = 1 Then
                    strNewSubMember = CType(Sheet.Cells(RowNo, 3), Excel.Range).Text.ToString()
                    strNewSubMember = rgx.Replace(strNewSubMember, String.Empty)
                    strNewSubMember = rgx1.Replace(strNewSubMember, String.Empty)
                    strNewSubMember = strNewSubMember.Trim()
                    row("MemberName") = strNewSubMember
                ElseIf intMemberCount = 2 Then
                    row("MemberName") = strNewSubMember
                ElseIf intMemberCount = 3 Then
                    row("MemberName") = strNewSubMember
                End If
                intMemberCount = intMemberCount + 1
                ' Column D holds the sub-class for tangible sheets; the intangible branch stores
                ' column D in MemberName instead.
                row("SubClassesOfTangibleAssetsAxis") = (CType(Sheet.Cells(RowNo, 4), Excel.Range).Text.ToString())
            ElseIf Sheet.Name = "IntangibleAssets" Then
                row("CompanyTotalIntangibleAssetsMember") = strNewMemberName
                If intMemberCount = 1 Then
                    strNewSubMember = CType(Sheet.Cells(RowNo, 3), Excel.Range).Text.ToString()
                    strNewSubMember = rgx.Replace(strNewSubMember, String.Empty)
                    strNewSubMember = rgx1.Replace(strNewSubMember, String.Empty)
                    strNewSubMember = strNewSubMember.Trim()
                    row("SubMember") = strNewSubMember
                ElseIf intMemberCount = 2 Then
                    row("SubMember") = strNewSubMember
                End If
                intMemberCount = intMemberCount + 1
                row("MemberName") = (CType(Sheet.Cells(RowNo, 4), Excel.Range).Text.ToString())
            End If

            ' CellCount is the DataTable column position used when a header has no matching
            ' column; the disclosure table starts at 8, the other tables at 9.
            Dim CellCount As Integer
            If strTableName = "Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets" Then
                CellCount = 8
            Else
                CellCount = 9
            End If
            For ColumnNo = intColumnIndex To intLastCol
                ' The two disclosure tables have one header row, so every data column from 5
                ' onward takes its label from intRowHeader.
                If strTableName = "Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets" Or strTableName = "Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets" Then
                    If ColumnNo >= 5 And ColumnNo <= intLastCol Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader, ColumnNo), Excel.Range).Text.ToString))
                        ' The character class keeps letters, digits, '^' and '-', and drops spaces
                        ' and other punctuation.
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                Else
                    ' Other layouts use two-level headers. Columns 5–9, 16–21 and 28–29 read the
                    ' row below intRowHeader, columns 10–15 and 22–27 read two rows below, and
                    ' columns 30–31 read intRowHeader itself. Outside these ranges, CellName keeps
                    ' the previous column's value.
                    If ColumnNo = 5 Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader + 1, ColumnNo), Excel.Range).Text.ToString))
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9]", "")
                    End If
                    If ColumnNo >= 6 And ColumnNo <= 9 Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader + 1, ColumnNo), Excel.Range).Text.ToString))
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If ColumnNo >= 10 And ColumnNo <= 15 Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader + 2, ColumnNo), Excel.Range).Text.ToString))
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9]", "")
                    End If
                    If ColumnNo >= 16 And ColumnNo <= 21 Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader + 1, ColumnNo), Excel.Range).Text.ToString))
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If ColumnNo >= 22 And ColumnNo <= 27 Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader + 2, ColumnNo), Excel.Range).Text.ToString))
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If ColumnNo >= 28 And ColumnNo <= 29 Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader + 1, ColumnNo), Excel.Range).Text.ToString))
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If ColumnNo >= 30 And ColumnNo <= 31 Then
                        CellName = Trim((CType(Sheet.Cells(intRowHeader, ColumnNo), Excel.Range).Text.ToString))
                        CellName = Regex.Replace(CellName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                End If

                ' A header that matches a StandardLabel in dtLabelDefination is replaced by its
                ' ElementName, so sheet wording can differ from the column names.
                If dtLabelDefination.Select("StandardLabel ='" & CellName.Trim & "'").Length > 0 Then
                    CellName = CStr(dtLabelDefination.Select("StandardLabel ='" & CellName.Trim & "'")(0)("ElementName"))
                Else
                    CellName = rgx.Replace(CellName, String.Empty)
                    CellName = rgx1.Replace(CellName, String.Empty)
                    CellName = CellName.Trim()

                    ' An unmatched header gets a prefix by column range. For example, "Additions"
                    ' in column 7 becomes "GrossAdditions", and in column 20 it becomes
                    ' "DeprAdditions".
                    If ColumnNo >= 6 And ColumnNo < 18 Then CellName = "Gross" & CellName
                    If ColumnNo >= 18 And ColumnNo <= 29 Then CellName = "Depr" & CellName
                End If

                ' The value goes into the named column when one exists. Otherwise it goes into the
                ' column at position CellCount.
                CellName1 = dt.Columns(CellCount).ColumnName
                If CellName = CellName1 Then
                    row(CellName) = Trim((CType(Sheet.Cells(RowNo, ColumnNo), Excel.Range).Text.ToString))
                ElseIf IsNothing(dt.Columns(CellName)) Then
                    row(CellName1) = Trim((CType(Sheet.Cells(RowNo, ColumnNo), Excel.Range).Text.ToString))
                Else
                    row(CellName) = Trim((CType(Sheet.Cells(RowNo, ColumnNo), Excel.Range).Text.ToString))
                    ' Writing by name leaves the positional column unused, so this cancels the
                    ' increment below and keeps CellCount on that column for the next sheet
                    ' column.
                    CellCount = CellCount - 1
                End If
                CellCount = CellCount + 1
            Next
            ' Resetting after intRepeatSUbMember rows starts the next group, and the next row
            ' reads a new sub-member from column C.
            If intMemberCount > intRepeatSUbMember Then intMemberCount = 1
            dt.Rows.Add(row)
        Next
        ' The builder creates the Insert command from the Select, and Update then inserts every
        ' added row.
        Dim cb As New SqlCommandBuilder(da)
        da.Update(dt)
        tran.Commit()
        Catch
            tran.Rollback()
            Throw
        End Try
    End Sub
#End Region
#Region "Company Secretary"
    ''' <summary>
    ''' Replaces this company's secretary signatory rows for strFY with sheet rows from intRowIndex
    ''' up to intLastRow. Unlike the asset import, it runs without a transaction and filters only on
    ''' CompanyID and FY.
    ''' </summary>
    Private Sub ImportCompanySecretaryDetails(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intLastRow As Integer)
        Dim da As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable, rowDoc As DataRow
        Dim sqlComm As SqlCommand

        ' This method reopens the shared connection itself if it is closed or broken, so it can
        ' run on its own.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' The delete is committed straight away, so a failure later in this method leaves the
        ' table without rows for this company and year.
        StrSql = "Delete From [" & strTableName & "] Where CompanyID = " & intCompanyID.ToString & " And FY = @FY"
        sqlComm = New SqlCommand(StrSql, cnDraleTix)
        sqlComm.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        sqlComm.ExecuteNonQuery()

        StrSql = "Select * From [" & strTableName & "] Where CompanyID = " & intCompanyID.ToString & " And FY = @FY"
        da = New SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        da.Fill(ds, "Signatory Company Secretary")
        dt = ds.Tables("Signatory Company Secretary")
        For RowNo As Integer = intRowIndex To intLastRow
            rowDoc = dt.NewRow
            rowDoc("FY") = strFY
            rowDoc("CompanyID") = intCompanyID
            rowDoc("ReportType") = intNatureOfReport
            ' The first row with an empty name in column C ends the import. The DataRow already
            ' created for that row is never added, so it is not saved.
            If CType(Sheet.Cells(RowNo, 3), Excel.Range).Text.ToString() = "" Then Exit For
            ' Columns C, D and E are copied as displayed text, so DateOfSigning keeps the cell's
            ' formatted date string.
            rowDoc("NameOfCS") = CType(Sheet.Cells(RowNo, 3), Excel.Range).Text.ToString()
            rowDoc("PAN") = CType(Sheet.Cells(RowNo, 4), Excel.Range).Text.ToString()
            rowDoc("DateOfSigning") = CType(Sheet.Cells(RowNo, 5), Excel.Range).Text.ToString()

            dt.Rows.Add(rowDoc)
        Next

        ' Every added row is inserted through the builder-generated command.
        Dim cb As New SqlCommandBuilder(da)
        da.Update(dt)
    End Sub
#End Region
#End Region

    ''' <summary>
    ''' The body is empty, so calling this handler does nothing.
    ''' </summary>
    Private Sub btnExportToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
