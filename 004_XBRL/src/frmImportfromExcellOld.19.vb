Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Math
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports System.Text.RegularExpressions

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the current-year rows of strTableName for this company and report type with rows
    ''' read from Sheet, from row intRowIndex to row intLastRow. Both FY and YearDetail are set to
    ''' strFY.
    ''' </summary>
    Private Sub ImportCYTangibleAssetAdditionalInfo(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        On Error GoTo Err_Handler
        Dim strMainSheet As String
        Dim daTangible As New SqlDataAdapter
        Dim dsTangible As New DataSet
        Dim dtTangible As New DataTable
        Dim drNew As DataRow
        Dim cmd As New SqlCommand
        Dim intColumnCount As Integer
        Dim intRowCount As Integer
        Dim intCounter As Integer = 1
        Dim tran As SqlTransaction = Nothing

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' The old rows are deleted first, so running the import again replaces them instead of
        ' adding duplicates.
        DRALETIX.StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        tran = cnDraleTix.BeginTransaction()
        cmd = New SqlCommand(StrSql, cnDraleTix, tran)
        cmd.Parameters.AddWithValue("@YearDetail", strFY)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.ExecuteNonQuery()

        ' After the delete this query returns no rows. It gives the table schema for NewRow, and
        ' the command builder needs it to build the insert.
        DRALETIX.StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTangible = New SqlDataAdapter(DRALETIX.StrSql, cnDraleTix)
        daTangible.SelectCommand.Transaction = tran
        daTangible.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daTangible.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        daTangible.Fill(dsTangible, "Tangible")
        dtTangible = dsTangible.Tables("Tangible")

        ' With the default intLastRow of 0 the loop does not run, so the old rows are deleted and
        ' none are added.
        For intRowCount = intRowIndex To intLastRow
            drNew = dtTangible.NewRow()
            drNew.Item("CompanyID") = intCompanyID
            drNew.Item("FY") = strFY
            drNew.Item("YearDetail") = strFY
            drNew.Item("ReportType") = intNatureOfReport

            ' A blank class cell keeps the class from the row above, so a class written once
            ' covers the rows under it.
            If CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString <> "" Then
                strMainSheet = CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString
            End If
            drNew.Item("ClassesOfTangibleAssetsAxis") = strMainSheet
            ' Rows come in groups of three. The first row reads its member from column 2, and a
            ' blank second or third row takes the member from one or two rows above. For example,
            ' with rows 10 to 12, row 12 reads column 2 of row 10. A non-blank member cell on the
            ' second or third row is not written, so MemberName stays empty there.
            If intCounter = 1 Then
                drNew.Item("MemberName") = CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString
            ElseIf intCounter = 2 And CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString = "" Then

                drNew.Item("MemberName") = CType(Sheet.Cells(intRowCount - 1, 2), Excel.Range).Text.ToString

            ElseIf intCounter = 3 And CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString = "" Then
                drNew.Item("MemberName") = CType(Sheet.Cells(intRowCount - 2, 2), Excel.Range).Text.ToString
            End If
            intCounter += 1
            drNew.Item("SubClassesOfTangibleAssetsAxis") = CType(Sheet.Cells(intRowCount, 3), Excel.Range).Text.ToString

            ' Values are placed by position from table column 8 onward, so the table's column
            ' order must follow the sheet's. For example, sheet columns 4 to 10 fill table columns
            ' 8 to 14.
            intColumnCount = 8

            For intCounter2 As Integer = intColumnIndex To intLastCol
                drNew.Item(intColumnCount) = CType(Sheet.Cells(intRowCount, intCounter2), Excel.Range).Text.ToString
                intColumnCount += 1
            Next

            ' The counter goes 1, 2, 3 and then back to 1, which starts the next group of three.
            If intCounter > 3 Then
                intCounter = 1
            End If

            dtTangible.Rows.Add(drNew)
        Next

        ' The command builder creates the INSERT from the select. Every row was added with
        ' Rows.Add, so Update only inserts.
        Dim objCmdBuilder As New SqlCommandBuilder
        objCmdBuilder = New SqlCommandBuilder(daTangible)
        daTangible.InsertCommand = objCmdBuilder.GetInsertCommand()
        daTangible.InsertCommand.Transaction = tran
        daTangible.Update(dtTangible)
        tran.Commit()

Exit_Handler:
        Exit Sub
' Any error is logged, the delete is rolled back and the rest of the sub is skipped.
Err_Handler:
        Errors.LogError(Err.Description, "frmNotesTangibleAssets-ImportTangibleAssetAdditionalInfo")
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        Resume Exit_Handler

    End Sub
    ''' <summary>
    ''' Same as the current-year import, except YearDetail is strPreviousYear while FY stays strFY.
    ''' Previous-year figures are stored under the current filing year.
    ''' </summary>
    Private Sub ImportPYTangibleAssetAdditionalInfo(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        On Error GoTo Err_Handler
        Dim strMainSheet As String
        Dim daTangible As New SqlDataAdapter
        Dim dsTangible As New DataSet
        Dim dtTangible As New DataTable
        Dim drNew As DataRow
        Dim cmd As New SqlCommand
        Dim intColumnCount As Integer
        Dim intRowCount As Integer
        Dim intCounter As Integer = 1
        Dim tran As SqlTransaction = Nothing

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' The delete matches the previous-year YearDetail only, so current-year rows under the
        ' same FY are kept.
        DRALETIX.StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        tran = cnDraleTix.BeginTransaction()
        cmd = New SqlCommand(StrSql, cnDraleTix, tran)
        cmd.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTangible = New SqlDataAdapter(DRALETIX.StrSql, cnDraleTix)
        daTangible.SelectCommand.Transaction = tran
        daTangible.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daTangible.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        daTangible.Fill(dsTangible, "Tangible")
        dtTangible = dsTangible.Tables("Tangible")

        For intRowCount = intRowIndex To intLastRow
            drNew = dtTangible.NewRow()
            drNew.Item("CompanyID") = intCompanyID
            drNew.Item("FY") = strFY
            drNew.Item("YearDetail") = strPreviousYear
            drNew.Item("ReportType") = intNatureOfReport

            If CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString <> "" Then
                strMainSheet = CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString
            End If
            drNew.Item("ClassesOfTangibleAssetsAxis") = strMainSheet
            If intCounter = 1 Then
                drNew.Item("MemberName") = CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString
            ElseIf intCounter = 2 And CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString = "" Then

                drNew.Item("MemberName") = CType(Sheet.Cells(intRowCount - 1, 2), Excel.Range).Text.ToString

            ElseIf intCounter = 3 And CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString = "" Then
                drNew.Item("MemberName") = CType(Sheet.Cells(intRowCount - 2, 2), Excel.Range).Text.ToString
            End If
            intCounter += 1
            drNew.Item("SubClassesOfTangibleAssetsAxis") = CType(Sheet.Cells(intRowCount, 3), Excel.Range).Text.ToString

            intColumnCount = 8

            For intCounter2 As Integer = intColumnIndex To intLastCol
                drNew.Item(intColumnCount) = CType(Sheet.Cells(intRowCount, intCounter2), Excel.Range).Text.ToString
                intColumnCount += 1
            Next

            If intCounter > 3 Then
                intCounter = 1
            End If

            dtTangible.Rows.Add(drNew)
        Next

        Dim objCmdBuilder As New SqlCommandBuilder
        objCmdBuilder = New SqlCommandBuilder(daTangible)
        daTangible.InsertCommand = objCmdBuilder.GetInsertCommand()
        daTangible.InsertCommand.Transaction = tran
        daTangible.Update(dtTangible)
        tran.Commit()

Exit_Handler:
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "frmNotesTangibleAssets-ImportTangibleAssetAdditionalInfo")
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        Resume Exit_Handler

    End Sub

    ''' <summary>
    ''' Imports one tangible or intangible asset sheet for the current year. The sheet name picks
    ''' which columns get the axes. Each value column is matched to a table column by its heading,
    ''' and intRepeatSUbMember sets the size of a member group.
    ''' </summary>
    Private Sub ImportCYTangibleORInTangibleAsset(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, ByVal intRepeatSUbMember As Integer, Optional ByVal intLastRow As Integer = 0)
        On Error GoTo Err_Handler
        Dim strElementName As String
        Dim daTangible As New SqlDataAdapter
        Dim dsTangible As New DataSet
        Dim dtTangible As New DataTable
        Dim drNew As DataRow
        Dim cmd As New SqlCommand
        Dim strExcellColumnName As String
        Dim intColumnCount As Integer
        Dim intRowCount As Integer
        Dim intCounter As Integer = 1
        Dim strMainSheet As String
        Dim strSubSheet2 As String
        Dim regexpRemoveNewLine As New Regex("\s")
        Dim regexpRemoveSpace As New Regex(" ")
        Dim tran As SqlTransaction = Nothing
        Label2.Text = "Importing Data " & strTableName & ".........."

        DRALETIX.StrSql = "Delete From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        tran = cnDraleTix.BeginTransaction()
        cmd = New SqlCommand(StrSql, cnDraleTix, tran)
        cmd.Parameters.AddWithValue("@YearDetail", strFY)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTangible = New SqlDataAdapter(DRALETIX.StrSql, cnDraleTix)
        daTangible.SelectCommand.Transaction = tran
        daTangible.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        daTangible.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        daTangible.Fill(dsTangible, "Tangible")
        dtTangible = dsTangible.Tables("Tangible")
        For intRowCount = intRowIndex To intLastRow

            drNew = dtTangible.NewRow()
            drNew.Item("CompanyID") = intCompanyID
            drNew.Item("FY") = strFY
            drNew.Item("YearDetail") = strFY
            drNew.Item("ReportType") = intNatureOfReport

            If CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString <> "" Then
                strMainSheet = CType(Sheet.Cells(intRowCount, 1), Excel.Range).Text.ToString
            End If

            ' All whitespace is removed, so a heading that wraps in its cell still matches the
            ' stored names.
            strMainSheet = regexpRemoveNewLine.Replace(strMainSheet, String.Empty)
            strMainSheet = regexpRemoveSpace.Replace(strMainSheet, String.Empty)
            strMainSheet = strMainSheet.Trim
            ' Tangible sheets fill the class axis and MemberName. Intangible sheets fill
            ' CompanyTotalIntangibleAssetsMember and SubMember, and take MemberName from column 3.
            If Sheet.Name = "DisclosureOfTangibleAssets" Or Sheet.Name = "DisclOfAdinalInfoTangibleAsset" Then

                drNew.Item("ClassesOfTangibleAssetsAxis") = strMainSheet
                If intCounter = 1 Then
                    ' strSubSheet2 is read only on the first row of a group and reused for the
                    ' rows that follow.
                    strSubSheet2 = CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString
                    strSubSheet2 = regexpRemoveNewLine.Replace(strSubSheet2, String.Empty)
                    strSubSheet2 = regexpRemoveSpace.Replace(strSubSheet2, String.Empty)
                    strSubSheet2 = strSubSheet2.Trim
                    drNew.Item("MemberName") = strSubSheet2
                ElseIf intCounter = 2 And CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString = "" Then
                    drNew.Item("MemberName") = strSubSheet2
                ElseIf intCounter = 3 And CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString = "" Then
                    drNew.Item("MemberName") = strSubSheet2
                End If
                intCounter += 1
                drNew.Item("SubClassesOfTangibleAssetsAxis") = CType(Sheet.Cells(intRowCount, 3), Excel.Range).Text.ToString
            ElseIf Sheet.Name = "DisclosureOfIntangibleAssets" Or Sheet.Name = "DisclOfAdinalInfoIntangibleAsts" Then
                drNew.Item("CompanyTotalIntangibleAssetsMember") = strMainSheet

                ' Only the first two rows of an intangible group get SubMember. Later rows in a
                ' larger group leave it empty.
                If intCounter = 1 Then
                    strSubSheet2 = CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString
                    strSubSheet2 = regexpRemoveNewLine.Replace(strSubSheet2, String.Empty)
                    strSubSheet2 = regexpRemoveSpace.Replace(strSubSheet2, String.Empty)
                    strSubSheet2 = strSubSheet2.Trim
                    drNew.Item("SubMember") = strSubSheet2
                ElseIf intCounter = 2 And CType(Sheet.Cells(intRowCount, 2), Excel.Range).Text.ToString = "" Then
                    drNew.Item("SubMember") = strSubSheet2
                End If
                intCounter += 1
                drNew.Item("MemberName") = CType(Sheet.Cells(intRowCount, 3), Excel.Range).Text.ToString

            End If

            intColumnCount = 8
            For intCounter2 As Integer = intColumnIndex To intLastCol
                If Sheet.Name = "DisclosureOfTangibleAssets" Or Sheet.Name = "DisclosureOfIntangibleAssets" Then
                    ' On these two sheets the headings sit in three header rows. Columns 5–8,
                    ' 15–20 and 27–28 use row intRowHeader+1, columns 9–14 and 21–26 use
                    ' intRowHeader+2, and columns 4, 29 and 30 use intRowHeader. Any other column
                    ' keeps the name from the column before it.
                    If (intCounter2 >= 5 And intCounter2 <= 8) Or (intCounter2 >= 15 And intCounter2 <= 20) Or (intCounter2 >= 27 And intCounter2 <= 28) Then
                        strElementName = Trim(CType(Sheet.Cells(intRowHeader + 1, intCounter2), Excel.Range).Text.ToString)
                        ' Keeps only ASCII letters, digits, hyphens and carets.
                        strElementName = System.Text.RegularExpressions.Regex.Replace(strElementName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If (intCounter2 >= 9 And intCounter2 <= 14) Or (intCounter2 >= 21 And intCounter2 <= 26) Then
                        strElementName = Trim(CType(Sheet.Cells(intRowHeader + 2, intCounter2), Excel.Range).Text.ToString)
                        strElementName = System.Text.RegularExpressions.Regex.Replace(strElementName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                    If (intCounter2 >= 29 And intCounter2 <= 30) Or intCounter2 = 4 Then
                        strElementName = Trim(CType(Sheet.Cells(intRowHeader, intCounter2), Excel.Range).Text.ToString)
                        strElementName = System.Text.RegularExpressions.Regex.Replace(strElementName, "[^A-Z^a-z^0-9^-]", "")
                    End If
                Else
                    strElementName = Trim(CType(Sheet.Cells(intRowHeader, intCounter2), Excel.Range).Text.ToString)
                    strElementName = System.Text.RegularExpressions.Regex.Replace(strElementName, "[^A-Z^a-z^0-9^-]", "")
                End If
                ' The cleanup above strips quotes, so the heading cannot break this filter string.
                ' A heading that matches a standard label is swapped for its element name.
                If dtLabelDefination.Select("StandardLabel ='" & strElementName.Trim & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & strElementName.Trim & "'")(0).Item("ElementName")
                Else
                    strElementName = regexpRemoveNewLine.Replace(strElementName, String.Empty)
                    strElementName = regexpRemoveSpace.Replace(strElementName, String.Empty)
                    strElementName = strElementName.Trim
                    ' An unmatched heading gets a prefix from its column. For example, "Additions"
                    ' becomes "GrossAdditions" in column 10 and "DeprAdditions" in column 20.
                    If intCounter2 >= 5 And intCounter2 < 17 Then
                        strElementName = "Gross" & strElementName
                    End If
                    If intCounter2 >= 17 And intCounter2 <= 28 Then
                        strElementName = "Depr" & strElementName
                    End If
                End If
                ' If the name equals the column at the current position, the value goes there. If
                ' no column has that name, the value goes to the position instead. Otherwise it is
                ' written by name and the position does not move, since the decrement undoes the
                ' increment below.
                strExcellColumnName = dtTangible.Columns(intColumnCount).ColumnName
                If strElementName = strExcellColumnName Then
                    drNew.Item(strElementName) = CType(Sheet.Cells(intRowCount, intCounter2), Excel.Range).Text.ToString
                ElseIf IsNothing(dtTangible.Columns(strElementName)) Then
                    drNew.Item(strExcellColumnName) = CType(Sheet.Cells(intRowCount, intCounter2), Excel.Range).Text.ToString
                Else
                    drNew.Item(strElementName) = CType(Sheet.Cells(intRowCount, intCounter2), Excel.Range).Text.ToString
                    intColumnCount -= 1
                End If
                intColumnCount += 1
            Next

            ' The group size comes from intRepeatSUbMember instead of a fixed three.
            If intCounter > intRepeatSUbMember Then
                intCounter = 1
            End If

            dtTangible.Rows.Add(drNew)
        Next

        Dim objCmdBuilder As New SqlCommandBuilder
        objCmdBuilder = New SqlCommandBuilder(daTangible)
        daTangible.InsertCommand = objCmdBuilder.GetInsertCommand()
        daTangible.InsertCommand.Transaction = tran
        daTangible.Update(dtTangible)
        tran.Commit()

Exit_Handler:
        Exit Sub
Err_Handler:
        Errors.LogError(Err.Description, "frmNotesTangibleAssets-ImportTangibleAssetDetails")
        If tran IsNot Nothing AndAlso tran.Connection IsNot Nothing Then tran.Rollback()
        blnUploadStatus = False
        Resume Exit_Handler

    End Sub

End Class
