' Copies figures from the Excel worksheet held in Sheet into SQL Server tables, either for the
' current year (CY methods, YearDetail set to strFY) or for the previous year (PY methods,
' YearDetail set to strPreviousYear while FY stays strFY). Each method first deletes the rows
' stored for the same CompanyID, FY, YearDetail and ReportType. It then selects with the same
' filter to get an empty table that carries the target schema, adds one new DataRow per sheet
' column or sheet row, and lets a SqlCommandBuilder generate the INSERT that DataAdapter.Update
' runs. The methods share the form-level connection cnDraleTix, the worksheet Sheet, the keys
' intCompanyID, strFY, strPreviousYear and intNatureOfReport, and the status label Label2. Errors
' are caught with On Error GoTo and written through LogError, and where a transaction was begun it
' is rolled back.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads current-year figures laid out with labels down column A and one record per sheet
    ''' column. Each column from intColumnIndex to intLastCol becomes one database row, and each
    ''' counted sheet row from intRowIndex onward fills the next table column in turn, starting at
    ''' column position 5. For example, with intColumnIndex 3 and intLastCol 4, columns C and D
    ''' produce two records. blnUploadStatus reports the outcome.
    ''' </summary>
    Public Sub ImportCYDetailsOfTableRowFieldName(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0)
        On Error GoTo L1
        Dim daTaxData As SqlDataAdapter
        Dim DsTaxData As New DataSet
        Dim dtTaxData As New DataTable
        Dim drTaxData As DataRow
        Dim builderTaxData As SqlCommandBuilder
        Dim i, j As Integer

        Dim strCellValue As String
        Dim strFieldName As String
        Dim strActualFieldName As String
        Dim trnTaxData As SqlTransaction = Nothing

        ' Reopens the shared connection only when it is closed or broken; an open connection is
        ' reused, so the transaction below begins on whatever connection the form already holds.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        trnTaxData = cnDraleTix.BeginTransaction()
        ' This delete runs inside a transaction before any cell is read. If a later step fails, the
        ' handler rolls it back and logs, so the old rows are kept.
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim Cmd1 As New SqlCommand(StrSql, cnDraleTix, trnTaxData)
        ' Both parameters take strFY, because current-year records use the same value for
        ' YearDetail and FY; If(…, String.Empty) still gives each parameter a value when strFY is
        ' Nothing.
        Cmd1.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        Cmd1.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        Cmd1.ExecuteNonQuery()
        ' Run after the delete and inside the same transaction, this select returns no rows for
        ' the same key filter. Its use is to load the table's column names and order, which
        ' NewRow, the positional mapping below and the command builder all depend on.
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTaxData = New SqlDataAdapter(StrSql, cnDraleTix)
        ' The select must carry the open transaction, since SqlClient rejects a command on a
        ' connection that has a pending local transaction unless the command is enlisted in it.
        daTaxData.SelectCommand.Transaction = trnTaxData
        daTaxData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daTaxData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        daTaxData.Fill(DsTaxData, strTableName)
        dtTaxData = DsTaxData.Tables(strTableName)

        Dim intLastRowIndex As Integer
        ' Sheet values are written from table column position 5 onward; the positional mapping
        ' never writes positions below 5.
        Dim intTempRowIndex As Integer = 5
        If intLastRow > 0 Then
            intLastRowIndex = intLastRow
        Else
            ' With no last row given, the loop runs toward the worksheet's full row count and
            ' stops once positions pass the table's last column.
            intLastRowIndex = Sheet.Rows.Count()

        End If


        ' The sheet is read transposed: the outer loop walks sheet columns, and each column yields
        ' one new record whose fields come from the rows below it.
        For j = intColumnIndex To intLastCol
            drTaxData = dtTaxData.NewRow
            drTaxData.Item("CompanyID") = intCompanyID
            drTaxData.Item("FY") = strFY
            drTaxData.Item("YearDetail") = strFY
            drTaxData.Item("ReportType") = intNatureOfReport
            ' Reset for each sheet column so that every record maps its first counted data row
            ' onto position 5 again.
            intTempRowIndex = 5
            For i = intRowIndex To intLastRowIndex
                Dim blnEmptyRowData As Boolean = False
                ' Range.Text is the cell's displayed text. It is used here for the label; the
                ' stored values below are read from the cell's value, not its formatted text.
                strCellValue = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)
                ' A label found in dtLabelDefination as a StandardLabel is replaced by its
                ' ElementName, and only the first matching definition is used. Single quotes are
                ' doubled so the label can sit inside the Select filter's quoted literal.
                If dtLabelDefination.Select("StandardLabel ='" & strCellValue.Trim().Replace("'", "''") & "'").Length > 0 Then
                    strCellValue = dtLabelDefination.Select("StandardLabel ='" & strCellValue.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
                    strFieldName = strCellValue.Trim
                Else
                    Dim WhiteSpace As New Regex("\s")
                    Dim BlankSpace As New Regex(" ")

                    ' A label with no definition becomes a field name by removing spaces and then
                    ' every character other than letters, digits and the caret; for example,
                    ' "Share Capital (Net)" becomes "ShareCapitalNet".
                    strFieldName = WhiteSpace.Replace(strCellValue, String.Empty)
                    strFieldName = BlankSpace.Replace(strCellValue, String.Empty)
                    strFieldName = strFieldName.Trim
                    strFieldName = Regex.Replace(strFieldName, "[^A-Z^a-z^0-9]", "")
                End If


                ' On the defined benefit plans sheet, sheet rows 55, 56, 57, 61, 99 and 100 are
                ' passed over. Because they do not advance intTempRowIndex, the next counted row
                ' fills the table column they would have taken.
                If Sheet.Name = "DisclosureOfDefinedBenefitPlans" And (i = 55 Or i = 56 Or i = 57 Or i = 61 Or i = 99 Or i = 100) Then
                    blnEmptyRowData = True
                End If


                ' A label whose field name ends in "Abstract", in any letter case, is a heading
                ' and is skipped without using up a table column. For example, with labels
                ' "Equity", "Reserves Abstract" and "Surplus" in rows 10 to 12, row 10 fills
                ' position 5 and row 12 fills position 6.
                If UCase(Strings.Right(strFieldName, 8)) <> "ABSTRACT" Then
                    If blnEmptyRowData = False Then
                        ' When the row range is open-ended, the loop ends once every table column
                        ' from position 5 onward has been assigned, which keeps the column lookup
                        ' below inside the column collection.
                        If intLastRow <= 0 AndAlso intTempRowIndex >= dtTaxData.Columns.Count Then Exit For
                        ' The mapping is by position, not by name: both branches write the cell's
                        ' value into the column at intTempRowIndex, because when the names agree
                        ' strFieldName names that same column. The label only decides whether a
                        ' row counts.
                        strActualFieldName = dtTaxData.Columns.Item(intTempRowIndex).ColumnName
                        If strFieldName = strActualFieldName Then
                            drTaxData.Item(strFieldName) = Convert.ToString(CType(Sheet.Cells(i, j), Excel.Range).Value)
                        Else
                            drTaxData.Item(strActualFieldName) = Convert.ToString(CType(Sheet.Cells(i, j), Excel.Range).Value)
                        End If

                        intTempRowIndex += 1
                    End If
                End If

            Next

            'Code added for Emloyee Benefit Plan records starts

            If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                Dim strMemeberName As String
                ' On this sheet each record also takes a member name from row 4 of its own sheet
                ' column, keeping only letters, digits and carets.
                strMemeberName = Trim(CType(Sheet.Cells(4, j), Excel.Range).Text.ToString)
                strMemeberName = Regex.Replace(strMemeberName, "[^A-Z^a-z^0-9]", "")
                drTaxData.Item("MemberName") = strMemeberName
            End If
            'Code added for Emloyee Benefit Plan records ends


            dtTaxData.Rows.Add(drTaxData)
        Next
        builderTaxData = New SqlCommandBuilder()
        builderTaxData = New SqlCommandBuilder(daTaxData)
        ' The builder derives the INSERT from the Select statement, and the command is assigned to
        ' the adapter with the transaction so that Update runs in the same transaction as the
        ' delete. Every row in the table was added through NewRow, so Update issues only inserts.
        daTaxData.InsertCommand = builderTaxData.GetInsertCommand()
        daTaxData.InsertCommand.Transaction = trnTaxData
        daTaxData.Update(dtTaxData)
        trnTaxData.Commit()
        ' This is set only after a successful Update. A failed call clears it in the handler, so
        ' an earlier import's success for the same schedule does not hide this failure.
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmImportFromExcell _ ImportCYDetailsOfTableRowFieldName")
        blnUploadStatus = False
        ' A SqlTransaction's Connection becomes Nothing once it has been committed or rolled back.
        ' This test therefore skips the rollback when the error comes after Commit or when no
        ' transaction was begun; Resume L0 then clears the error and leaves the method.
        If trnTaxData IsNot Nothing AndAlso trnTaxData.Connection IsNot Nothing Then trnTaxData.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Previous-year twin of ImportCYDetailsOfTableRowFieldName. It uses the same transposed,
    ''' positional mapping from sheet to table, but records are deleted, selected and written with
    ''' YearDetail set to strPreviousYear while FY stays strFY, so prior-year figures are filed
    ''' under the current filing year.
    ''' </summary>
    Public Sub ImportPYDetailsOfTableRowFieldName(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0)
        On Error GoTo L1
        Dim daTaxData As SqlDataAdapter
        Dim DsTaxData As New DataSet
        Dim dtTaxData As New DataTable
        Dim drTaxData As DataRow
        Dim builderTaxData As SqlCommandBuilder
        Dim i, j As Integer

        Dim strCellValue As String
        Dim strFieldName As String
        Dim strActualFieldName As String
        Dim trnTaxData As SqlTransaction = Nothing

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trnTaxData = cnDraleTix.BeginTransaction()
        Dim Cmd1 As New SqlCommand(StrSql, cnDraleTix, trnTaxData)
        ' YearDetail takes the previous year and FY keeps the current one, matching the values set
        ' on each new record below, so the select finds nothing left after the delete.
        Cmd1.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        Cmd1.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        Cmd1.ExecuteNonQuery()
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTaxData = New SqlDataAdapter(StrSql, cnDraleTix)
        daTaxData.SelectCommand.Transaction = trnTaxData
        daTaxData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daTaxData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        daTaxData.Fill(DsTaxData, strTableName)
        dtTaxData = DsTaxData.Tables(strTableName)

        Dim intLastRowIndex As Integer
        Dim intTempRowIndex As Integer = 5
        If intLastRow > 0 Then
            intLastRowIndex = intLastRow
        Else
            intLastRowIndex = Sheet.Rows.Count()

        End If


        For j = intColumnIndex To intLastCol
            drTaxData = dtTaxData.NewRow
            drTaxData.Item("CompanyID") = intCompanyID
            drTaxData.Item("FY") = strFY
            drTaxData.Item("YearDetail") = strPreviousYear
            drTaxData.Item("ReportType") = intNatureOfReport
            intTempRowIndex = 5
            For i = intRowIndex To intLastRowIndex
                Dim blnEmptyRowData As Boolean = False
                strCellValue = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)
                If dtLabelDefination.Select("StandardLabel ='" & strCellValue.Trim().Replace("'", "''") & "'").Length > 0 Then
                    strCellValue = dtLabelDefination.Select("StandardLabel ='" & strCellValue.Trim().Replace("'", "''") & "'")(0).Item("ElementName")
                    strFieldName = strCellValue.Trim
                Else
                    Dim WhiteSpace As New Regex("\s")
                    Dim BlankSpace As New Regex(" ")

                    strFieldName = WhiteSpace.Replace(strCellValue, String.Empty)
                    strFieldName = BlankSpace.Replace(strCellValue, String.Empty)
                    strFieldName = strFieldName.Trim
                    strFieldName = Regex.Replace(strFieldName, "[^A-Z^a-z^0-9]", "")
                End If


                If Sheet.Name = "DisclosureOfDefinedBenefitPlans" And (i = 55 Or i = 56 Or i = 57 Or i = 61 Or i = 99 Or i = 100) Then
                    blnEmptyRowData = True
                End If


                If UCase(Strings.Right(strFieldName, 8)) <> "ABSTRACT" Then
                    If blnEmptyRowData = False Then
                        strActualFieldName = dtTaxData.Columns.Item(intTempRowIndex).ColumnName
                        If strFieldName = strActualFieldName Then
                            drTaxData.Item(strFieldName) = Convert.ToString(CType(Sheet.Cells(i, j), Excel.Range).Value)
                        Else
                            drTaxData.Item(strActualFieldName) = Convert.ToString(CType(Sheet.Cells(i, j), Excel.Range).Value)
                        End If

                        intTempRowIndex += 1
                    End If
                End If

            Next

            'Code added for Emloyee Benefit Plan records starts

            If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                Dim strMemeberName As String
                strMemeberName = Trim(CType(Sheet.Cells(4, j), Excel.Range).Text.ToString)
                strMemeberName = Regex.Replace(strMemeberName, "[^A-Z^a-z^0-9]", "")
                drTaxData.Item("MemberName") = strMemeberName
            End If
            'Code added for Emloyee Benefit Plan records ends


            dtTaxData.Rows.Add(drTaxData)
        Next
        builderTaxData = New SqlCommandBuilder()
        builderTaxData = New SqlCommandBuilder(daTaxData)
        builderTaxData.GetInsertCommand().Transaction = trnTaxData
        daTaxData.Update(dtTaxData)
        trnTaxData.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        blnUploadStatus = False
        If trnTaxData IsNot Nothing AndAlso trnTaxData.Connection IsNot Nothing Then trnTaxData.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Reads a current-year block in which each sheet row from intRowIndex to intLastRow is one
    ''' record. The member name comes from column A, and the cells from intColumnIndex to intLastCol
    ''' fill consecutive table columns starting at position 6. If intLastRow is left at 0 and
    ''' intRowIndex is positive, the loop never runs, so the year's rows are deleted, none are
    ''' inserted, and the commit still goes through.
    ''' </summary>
    Private Sub ImportCYInformationOnMaterialIndividualIntangibleAssets(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        On Error GoTo L1
        Dim daTaxData As SqlDataAdapter = New SqlDataAdapter
        Dim DsTaxData As New DataSet
        Dim dtTaxData As New DataTable
        Dim drTaxData As DataRow
        Dim builderTaxData As SqlCommandBuilder
        Dim i, j As Integer
        Dim MemberName As String
        Dim trnTaxData As SqlTransaction = Nothing
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        ' Expects cnDraleTix to be open already. No reopen check is made here, so a closed
        ' connection makes BeginTransaction fail, and the handler logs the error with no
        ' transaction to roll back.
        trnTaxData = cnDraleTix.BeginTransaction()
        Dim Cmd1 As New SqlCommand(StrSql, cnDraleTix, trnTaxData)
        Cmd1.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        Cmd1.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        Cmd1.ExecuteNonQuery()
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTaxData = New SqlDataAdapter(StrSql, cnDraleTix)
        daTaxData.SelectCommand.Transaction = trnTaxData
        daTaxData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daTaxData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        ' The result is stored under the DataSet name "InTangible" rather than strTableName; this
        ' changes only the name used inside the DataSet, and the statements still address
        ' strTableName.
        daTaxData.Fill(DsTaxData, "InTangible")
        dtTaxData = DsTaxData.Tables("InTangible")
        Dim myWhiteSpace As New Regex("\s")
        Dim myBlankSpace As New Regex(" ")

        For i = intRowIndex To intLastRow
            drTaxData = dtTaxData.NewRow
            drTaxData.Item("CompanyID") = intCompanyID
            drTaxData.Item("FY") = strFY
            drTaxData.Item("YearDetail") = strFY
            drTaxData.Item("ReportType") = intNatureOfReport
            ' Column A carries forward from the last non-blank cell above, so one entry covers the
            ' rows below it. If the first row's column A is blank, an empty name is stored.
            If CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString <> "" Then
                MemberName = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString
            End If

            ' Spaces and other whitespace are removed from the carried name, so "Brand Names" is
            ' stored as "BrandNames". Other punctuation is kept, unlike the label cleanup in the
            ' transposed imports.
            MemberName = myWhiteSpace.Replace(If(MemberName, String.Empty), String.Empty)
            MemberName = myBlankSpace.Replace(MemberName, String.Empty)
            MemberName = MemberName.Trim
            drTaxData.Item("MaterialIndividualIntangibleAssetsMember") = MemberName

            ' Data cells fill table positions from 6 onward in order; for sheet columns C to E the
            ' values land in positions 6, 7 and 8.
            Dim k As Integer = 6
            For j = intColumnIndex To intLastCol
                ' Each value is the cell's displayed text, so number formatting shown in the
                ' sheet, such as thousands separators, is stored as shown.
                drTaxData.Item(k) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString
                k = k + 1
            Next

            dtTaxData.Rows.Add(drTaxData)
        Next
        builderTaxData = New SqlCommandBuilder()
        builderTaxData = New SqlCommandBuilder(daTaxData)

        builderTaxData.GetInsertCommand().Transaction = trnTaxData
        daTaxData.Update(dtTaxData)
        trnTaxData.Commit()
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNotesInTangibleAssets-ImportInformationOnMeterialIndividualInTangibleAsset")
        If trnTaxData IsNot Nothing AndAlso trnTaxData.Connection IsNot Nothing Then trnTaxData.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Previous-year form of the block import above. Records use YearDetail strPreviousYear with FY
    ''' strFY, each row also stores column B as MemberName, and the data cells therefore start one
    ''' table position later, at 7.
    ''' </summary>
    Private Sub ImportPYInformationOnMaterialIndividualIntangibleAssets(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        On Error GoTo L1
        Dim daTaxData As SqlDataAdapter = New SqlDataAdapter
        Dim DsTaxData As New DataSet
        Dim dtTaxData As New DataTable
        Dim drTaxData As DataRow
        Dim builderTaxData As SqlCommandBuilder
        Dim i, j As Integer
        Dim MemberName As String
        Dim trnTaxData As SqlTransaction = Nothing
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trnTaxData = cnDraleTix.BeginTransaction()
        Dim Cmd1 As New SqlCommand(StrSql, cnDraleTix, trnTaxData)
        Cmd1.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        Cmd1.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        Cmd1.ExecuteNonQuery()
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTaxData = New SqlDataAdapter(StrSql, cnDraleTix)
        daTaxData.SelectCommand.Transaction = trnTaxData
        daTaxData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daTaxData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        daTaxData.Fill(DsTaxData, "InTangible")
        dtTaxData = DsTaxData.Tables("InTangible")
        Dim myWhiteSpace As New Regex("\s")
        Dim myBlankSpace As New Regex(" ")

        For i = intRowIndex To intLastRow
            drTaxData = dtTaxData.NewRow
            drTaxData.Item("CompanyID") = intCompanyID
            drTaxData.Item("FY") = strFY
            drTaxData.Item("YearDetail") = strPreviousYear
            drTaxData.Item("ReportType") = intNatureOfReport
            If CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString <> "" Then
                MemberName = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString
            End If

            MemberName = myWhiteSpace.Replace(If(MemberName, String.Empty), String.Empty)
            MemberName = myBlankSpace.Replace(MemberName, String.Empty)
            MemberName = MemberName.Trim
            drTaxData.Item("MaterialIndividualIntangibleAssetsMember") = MemberName
            ' Column B is taken as displayed and is not carried forward, so a blank cell stores an
            ' empty MemberName.
            drTaxData.Item("MemberName") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString


            ' For sheet columns D to F the values land in positions 7, 8 and 9.
            Dim k As Integer = 7
            For j = intColumnIndex To intLastCol
                drTaxData.Item(k) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString
                k = k + 1
            Next

            dtTaxData.Rows.Add(drTaxData)
        Next
        builderTaxData = New SqlCommandBuilder()
        builderTaxData = New SqlCommandBuilder(daTaxData)

        builderTaxData.GetInsertCommand().Transaction = trnTaxData
        daTaxData.Update(dtTaxData)
        trnTaxData.Commit()
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNotesInTangibleAssets-ImportInformationOnMeterialIndividualInTangibleAsset")
        If trnTaxData IsNot Nothing AndAlso trnTaxData.Connection IsNot Nothing Then trnTaxData.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Current-year import for a block where each sheet row is a record identified at three levels:
    ''' column A, carried down from the last non-blank cell; column B as SubMember; and column C as
    ''' MemberName. The cells from intColumnIndex to intLastCol fill table positions from 8 onward.
    ''' The statements run directly on cnDraleTix with no transaction, so each one takes effect as
    ''' it executes.
    ''' </summary>
    Private Sub ImportCYInTangibleAssetDetails(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        On Error GoTo L1
        Dim daTaxData As SqlDataAdapter = New SqlDataAdapter
        Dim DsTaxData As New DataSet
        Dim dtTaxData As New DataTable
        Dim drTaxData As DataRow
        Dim builderTaxData As SqlCommandBuilder
        Dim CompanyTotalIntangibleAssets As String
        Dim i, j As Integer
        Dim k As Integer = 1
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim Cmd1 As New SqlCommand(StrSql, cnDraleTix)
        Cmd1.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        Cmd1.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        Cmd1.ExecuteNonQuery()
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTaxData = New SqlDataAdapter(StrSql, cnDraleTix)
        daTaxData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daTaxData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strFY, String.Empty))
        daTaxData.Fill(DsTaxData, "InTangible")
        dtTaxData = DsTaxData.Tables("InTangible")
        For i = intRowIndex To intLastRow

            drTaxData = dtTaxData.NewRow
            drTaxData.Item("CompanyID") = intCompanyID
            drTaxData.Item("FY") = strFY
            drTaxData.Item("YearDetail") = strFY
            drTaxData.Item("ReportType") = intNatureOfReport
            If CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString <> "" Then
                CompanyTotalIntangibleAssets = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString
            End If
            drTaxData.Item("CompanyTotalIntangibleAssetsMember") = CompanyTotalIntangibleAssets

            ' k counts rows in pairs, starting from intRowIndex. The first row of a pair takes
            ' SubMember from its own column B; the second takes column B of the row above only
            ' when its own cell is blank, and otherwise its SubMember is left unset. For rows 10
            ' and 11 with B10 "Gross" and B11 blank, both records get "Gross".
            If k = 1 Then
                drTaxData.Item("SubMember") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
            ElseIf k = 2 And CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString = "" Then
                drTaxData.Item("SubMember") = CType(Sheet.Cells(i - 1, 2), Excel.Range).Text.ToString
            End If
            k = k + 1


            ' MemberName is read from column C as displayed, with no carrying forward or cleanup.
            drTaxData.Item("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString

            ' Values fill table positions from 8 upward; sheet columns D to F land in positions 8,
            ' 9 and 10.
            Dim M As Integer = 8
            For j = intColumnIndex To intLastCol
                drTaxData.Item(M) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString
                M = M + 1
            Next
            ' At this point k has just become 2 or 3; reaching 3 means a pair is complete, so k
            ' goes back to 1 for the next row.
            If k > 2 Then
                k = 1
            End If
            dtTaxData.Rows.Add(drTaxData)
        Next
        builderTaxData = New SqlCommandBuilder()
        builderTaxData = New SqlCommandBuilder(daTaxData)

        ' Update builds its INSERT through the builder attached to the adapter. There is no commit
        ' step, because no transaction was opened here.
        daTaxData.Update(dtTaxData)
L0:
        Exit Sub
L1:
        ' A failure before Update leaves this year's rows deleted with none inserted, because the
        ' delete above was executed on its own.
        LogError(Err.Description, "frmNotesTangibleAssets-ImportInTangibleAssetDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Previous-year form of ImportCYInTangibleAssetDetails. It works the same way, except that the
    ''' delete, the select and the new records use YearDetail strPreviousYear while FY stays strFY.
    ''' </summary>
    Private Sub ImportPYInTangibleAssetDetails(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        On Error GoTo L1
        Dim daTaxData As SqlDataAdapter = New SqlDataAdapter
        Dim DsTaxData As New DataSet
        Dim dtTaxData As New DataTable
        Dim drTaxData As DataRow
        Dim builderTaxData As SqlCommandBuilder
        Dim CompanyTotalIntangibleAssets As String
        Dim i, j As Integer
        Dim k As Integer = 1
        Label2.Text = "Importing Data " & strTableName & ".........."
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        Dim Cmd1 As New SqlCommand(StrSql, cnDraleTix)
        Cmd1.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        Cmd1.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        Cmd1.ExecuteNonQuery()
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTaxData = New SqlDataAdapter(StrSql, cnDraleTix)
        daTaxData.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daTaxData.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        daTaxData.Fill(DsTaxData, "InTangible")
        dtTaxData = DsTaxData.Tables("InTangible")
        For i = intRowIndex To intLastRow

            drTaxData = dtTaxData.NewRow
            drTaxData.Item("CompanyID") = intCompanyID
            drTaxData.Item("FY") = strFY
            drTaxData.Item("YearDetail") = strPreviousYear
            drTaxData.Item("ReportType") = intNatureOfReport
            If CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString <> "" Then
                CompanyTotalIntangibleAssets = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString
            End If
            drTaxData.Item("CompanyTotalIntangibleAssetsMember") = CompanyTotalIntangibleAssets

            If k = 1 Then
                drTaxData.Item("SubMember") = CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString
            ElseIf k = 2 And CType(Sheet.Cells(i, 2), Excel.Range).Text.ToString = "" Then
                drTaxData.Item("SubMember") = CType(Sheet.Cells(i - 1, 2), Excel.Range).Text.ToString
            End If
            k = k + 1


            drTaxData.Item("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString

            Dim M As Integer = 8
            For j = intColumnIndex To intLastCol
                drTaxData.Item(M) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString
                M = M + 1
            Next
            If k > 2 Then
                k = 1
            End If
            dtTaxData.Rows.Add(drTaxData)
        Next
        builderTaxData = New SqlCommandBuilder()
        builderTaxData = New SqlCommandBuilder(daTaxData)

        daTaxData.Update(dtTaxData)
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNotesTangibleAssets-ImportInTangibleAssetDetails")
        Resume L0
    End Sub

End Class
