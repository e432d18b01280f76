Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop

Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports prior-year asset movement rows from Sheet into strTableName. intRowIndex through
    ''' intLastRow are inclusive, and intRepeatSUbMember is how many consecutive rows share one
    ''' member name.
    ''' </summary>
    Private Sub ImportPYTangibleORInTangibleAsset(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, ByVal intRepeatSUbMember As Integer, Optional ByVal intLastRow As Integer = 0)
        Dim strcolumnValue As String
        Dim strMemeberName As String
        Dim strColumnName As String
        On Error GoTo Err_Click
        Dim daTangibleAssets As New SqlDataAdapter
        Dim dsTangibleAssets As New DataSet
        Dim dtTangibleAssets As New DataTable

        Dim row As DataRow
        Dim comm As New SqlCommand
        Dim trn As SqlTransaction = Nothing

        Dim intStartCol As Integer
        Dim strSubTangibleAssetMemember As String
        Dim intMemberListValue As Integer = 1

        Dim intSetIdx As Integer

        Dim oRegex As New System.Text.RegularExpressions.Regex("\s")
        Dim oRegex1 As New System.Text.RegularExpressions.Regex(" ")

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' Deleting first means the Select below returns no rows and serves only as the schema.
        ' Every imported row is therefore an insert that replaces this company, year and report
        ' type.
        StrSql = "Delete From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And YearDetail = @YearDetail And FY = @FY And ReportType = " & intNatureOfReport.ToString
        trn = cnDraleTix.BeginTransaction()
        comm = New SqlCommand(StrSql, cnDraleTix, trn)
        comm.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        comm.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        comm.ExecuteNonQuery()
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail"
        daTangibleAssets = New SqlDataAdapter(StrSql, cnDraleTix)
        daTangibleAssets.SelectCommand.Transaction = trn
        daTangibleAssets.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daTangibleAssets.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, String.Empty))
        daTangibleAssets.Fill(dsTangibleAssets, "Tangible")
        dtTangibleAssets = dsTangibleAssets.Tables("Tangible")

        ' With the default intLastRow of 0 and a start row above 0, no rows are added, but the
        ' delete above has already run.
        For intSetIdx = intRowIndex To intLastRow

            row = dtTangibleAssets.NewRow()

            row.Item("CompanyID") = intCompanyID
            row.Item("FY") = strFY
            row.Item("YearDetail") = strPreviousYear

            row.Item("ReportType") = intNatureOfReport

            ' A blank column 1 keeps the previous row's class, so merged or blank cells inherit
            ' it. The first row must be filled, or the value is still Nothing when it is stripped
            ' below and the error handler runs.
            If CType(Sheet.Cells(intSetIdx, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString <> "" Then
                strSubTangibleAssetMemember = CType(Sheet.Cells(intSetIdx, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString
            End If

            ' Removing all whitespace turns "Plant and Machinery" into "PlantandMachinery", the
            ' form stored in the axis column.
            strSubTangibleAssetMemember = oRegex.Replace(strSubTangibleAssetMemember, String.Empty)
            strSubTangibleAssetMemember = oRegex1.Replace(strSubTangibleAssetMemember, String.Empty)
            strSubTangibleAssetMemember = strSubTangibleAssetMemember.Trim

            If Sheet.Name = "DisclosureOfTangibleAssets" Or Sheet.Name = "DisclOfAdinalInfoTangibleAsset" Then
                row.Item("ClassesOfTangibleAssetsAxis") = strSubTangibleAssetMemember


                ' The counter cycles from 1 to intRepeatSUbMember. The member name is read on the
                ' first row of each group and carried to later rows only while column 2 is blank.
                If intMemberListValue = 1 Then
                    strMemeberName = CType(Sheet.Cells(intSetIdx, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
                    strMemeberName = oRegex.Replace(strMemeberName, String.Empty)
                    strMemeberName = oRegex1.Replace(strMemeberName, String.Empty)
                    strMemeberName = strMemeberName.Trim
                    row.Item("MemberName") = strMemeberName
                ElseIf intMemberListValue = 2 And CType(Sheet.Cells(intSetIdx, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString = "" Then
                    row.Item("MemberName") = strMemeberName
                ElseIf intMemberListValue = 3 And CType(Sheet.Cells(intSetIdx, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString = "" Then
                    row.Item("MemberName") = strMemeberName
                End If
                intMemberListValue = intMemberListValue + 1
                row.Item("SubClassesOfTangibleAssetsAxis") = CType(Sheet.Cells(intSetIdx, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            ElseIf Sheet.Name = "DisclosureOfIntangibleAssets" Or Sheet.Name = "DisclOfAdinalInfoIntangibleAsts" Then
                row.Item("CompanyTotalIntangibleAssetsMember") = strSubTangibleAssetMemember

                If intMemberListValue = 1 Then
                    strMemeberName = CType(Sheet.Cells(intSetIdx, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString
                    strMemeberName = oRegex.Replace(strMemeberName, String.Empty)
                    strMemeberName = oRegex1.Replace(strMemeberName, String.Empty)
                    strMemeberName = strMemeberName.Trim
                    row.Item("SubMember") = strMemeberName
                ElseIf intMemberListValue = 2 And CType(Sheet.Cells(intSetIdx, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString = "" Then
                    row.Item("SubMember") = strMemeberName
                End If
                intMemberListValue = intMemberListValue + 1
                row.Item("MemberName") = CType(Sheet.Cells(intSetIdx, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString

            End If

            intStartCol = 8
            For intListIdx = intColumnIndex To intLastCol

                ' Header cells sit on different rows by band. Columns 9-14 and 21-26 read
                ' intRowHeader+2, columns 29-30 read intRowHeader, and the others read
                ' intRowHeader+1. Column 4 also drops hyphens, while the other bands keep them.
                If intListIdx = 4 Then

                    strcolumnValue = Trim(CType(Sheet.Cells(intRowHeader + 1, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString)
                    strcolumnValue = System.Text.RegularExpressions.Regex.Replace(strcolumnValue, "[^A-Z^a-z^0-9]", "")
                End If

                If intListIdx >= 5 And intListIdx <= 8 Then

                    strcolumnValue = Trim(CType(Sheet.Cells(intRowHeader + 1, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString)

                    strcolumnValue = System.Text.RegularExpressions.Regex.Replace(strcolumnValue, "[^A-Z^a-z^0-9^-]", "")

                End If

                If intListIdx >= 9 And intListIdx <= 14 Then

                    strcolumnValue = Trim(CType(Sheet.Cells(intRowHeader + 2, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString)

                    strcolumnValue = System.Text.RegularExpressions.Regex.Replace(strcolumnValue, "[^A-Z^a-z^0-9^-]", "")

                End If

                If intListIdx >= 15 And intListIdx <= 20 Then

                    strcolumnValue = Trim(CType(Sheet.Cells(intRowHeader + 1, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString)

                    strcolumnValue = System.Text.RegularExpressions.Regex.Replace(strcolumnValue, "[^A-Z^a-z^0-9^-]", "")

                End If
                If intListIdx >= 21 And intListIdx <= 26 Then

                    strcolumnValue = Trim(CType(Sheet.Cells(intRowHeader + 2, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString)

                    strcolumnValue = System.Text.RegularExpressions.Regex.Replace(strcolumnValue, "[^A-Z^a-z^0-9^-]", "")

                End If
                If intListIdx >= 27 And intListIdx <= 28 Then

                    strcolumnValue = Trim(CType(Sheet.Cells(intRowHeader + 1, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString)

                    strcolumnValue = System.Text.RegularExpressions.Regex.Replace(strcolumnValue, "[^A-Z^a-z^0-9^-]", "")

                End If

                If intListIdx >= 29 And intListIdx <= 30 Then

                    strcolumnValue = Trim(CType(Sheet.Cells(intRowHeader, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString)

                    strcolumnValue = System.Text.RegularExpressions.Regex.Replace(strcolumnValue, "[^A-Z^a-z^0-9^-]", "")

                End If

                ' A header found as a standard label maps to its element name. Otherwise a prefix
                ' is added by position: for example, "Additions" in column 6 becomes
                ' "GrossAdditions", and in column 18 it becomes "DeprAdditions".
                If dtLabelDefination.Select("StandardLabel ='" & strcolumnValue.Trim & "'").Length > 0 Then
                    strcolumnValue = dtLabelDefination.Select("StandardLabel ='" & strcolumnValue.Trim & "'")(0)("ElementName")
                Else

                    strcolumnValue = oRegex.Replace(strcolumnValue, String.Empty)
                    strcolumnValue = oRegex1.Replace(strcolumnValue, String.Empty)

                    strcolumnValue = strcolumnValue.Trim
                    If intListIdx >= 5 And intListIdx < 17 Then
                        strcolumnValue = "Gross" & strcolumnValue
                    End If

                    If intListIdx >= 17 And intListIdx <= 28 Then
                        strcolumnValue = "Depr" & strcolumnValue

                    End If

                End If
                ' intStartCol walks the table columns from index 8. If the header names the column
                ' at that position or names no column, the value goes to the positional column and
                ' the position advances. If it names a different existing column, the value goes
                ' there and the position stays put.
                strColumnName = dtTangibleAssets.Columns(intStartCol).ColumnName
                If strcolumnValue = strColumnName Then
                    row.Item(strcolumnValue) = CType(Sheet.Cells(intSetIdx, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString
                ElseIf IsNothing(dtTangibleAssets.Columns(strcolumnValue)) Then
                    row.Item(strColumnName) = CType(Sheet.Cells(intSetIdx, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString
                Else
                    row.Item(strcolumnValue) = CType(Sheet.Cells(intSetIdx, intListIdx), Microsoft.Office.Interop.Excel.Range).Text.ToString
                    intStartCol = intStartCol - 1
                End If
                intStartCol = intStartCol + 1
            Next

            ' The counter resets after the last row of a group, so the next row reads a fresh
            ' member name.
            If intMemberListValue > intRepeatSUbMember Then
                intMemberListValue = 1
            End If

            dtTangibleAssets.Rows.Add(row)
        Next
        ' The builder derives the insert command from the Select; all rows are new, so Update only
        ' inserts.
        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(daTangibleAssets)
        cb.GetInsertCommand().Transaction = trn
        daTangibleAssets.Update(dtTangibleAssets)
        trn.Commit()

Err_Exit:
        Exit Sub
' Any error is logged and the method returns failed; the delete is rolled back, so stored rows
' are kept.
Err_Click:
        If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
        Call LogError(Err.Description, "frmNotesTangibleAssets-ImportTangibleAssetDetails")
        blnUploadStatus = False
        Resume Err_Exit

    End Sub

    ''' <summary>
    ''' Replaces company secretary rows for the company and year, starting at intRowIndex and
    ''' reading no further than intLastRow.
    ''' </summary>
    Private Sub ImportCompanySecretaryDetails(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intLastRow As Integer)
        Dim intSetIdx As Integer
        On Error GoTo Err_Click
        Dim daCSForm As SqlDataAdapter
        Dim dsCSForm As New DataSet
        Dim dtCSForm As New DataTable

        Dim row As DataRow

        ' Reopens the shared connection if it is closed or broken before the delete runs.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' Deletes by company and year only, so rows of every report type are removed.
        StrSql = "Delete From [" & strTableName.Replace("]", "]]") & "] Where CompanyID = " & intCompanyID.ToString & " And FY = @FY"
        Dim command As New SqlCommand(StrSql, cnDraleTix)
        command.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        command.ExecuteNonQuery()

        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID = " & intCompanyID.ToString & " And FY = @FY"

        daCSForm = New SqlDataAdapter(StrSql, cnDraleTix)
        daCSForm.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, String.Empty))
        daCSForm.Fill(dsCSForm, "Signatory Company Secretary")
        dtCSForm = dsCSForm.Tables("Signatory Company Secretary")

        For intSetIdx = intRowIndex To intLastRow

            row = dtCSForm.NewRow()
            row.Item("FY") = strFY
            row.Item("CompanyID") = intCompanyID
            row.Item("ReportType") = intNatureOfReport

            ' The first blank name ends the import. The row just created is never added, and rows
            ' after a gap are skipped.
            If CType(Sheet.Cells(intSetIdx, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString = "" Then Exit For
            row.Item("NameOfCS") = CType(Sheet.Cells(intSetIdx, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString
            row.Item("PAN") = CType(Sheet.Cells(intSetIdx, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString
            ' The date is stored as the cell's displayed text, so it follows the worksheet's
            ' format.
            row.Item("DateOfSigning") = CType(Sheet.Cells(intSetIdx, 5), Microsoft.Office.Interop.Excel.Range).Text.ToString

            dtCSForm.Rows.Add(row)
        Next
        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(daCSForm)
        daCSForm.Update(dtCSForm)


Err_Exit:
        Exit Sub
Err_Click:
        Call LogError(Err.Description, "frmCompanyIndex _ SaveCSDetails")
        Resume Err_Exit

    End Sub


End Class
