Imports Microsoft.Office.Interop

Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Imports System.Runtime.InteropServices

Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

#Region "Cost Audit Records"
    ''' <summary>
    ''' Replaces the current-year rows of strTableName. intRowIndex is the first data row,
    ''' intHeaderCol the label column, intRowHeader the header row, and intColumnIndex to intLastCol
    ''' the value columns. An intLastRow of 0 means the used range decides.
    ''' </summary>
    Function ImportCYDetailsOfTableXBRLCOST(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, _
                                       ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, _
                                       Optional ByVal intHeaderCol As Integer = 1) As Boolean

        ' The delete runs in one transaction with the later Update. A failure after it has run
        ' rolls the delete back, and blnUploadStatus is set False.
        On Error GoTo ErrorHandler
        Dim adapter As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim trn As SqlTransaction = Nothing

        ' A Broken connection cannot be reopened, so a new one is built from the connection
        ' string.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        Label2.Text = "Importing Data " & strTableName & ".........."

        ' The table name is bracketed with ']' doubled so it stays one identifier. All other
        ' values are passed as parameters.
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID" &
                    " And YearDetail = @YearDetail And FY = @FY" _
                    & " And ReportType = @ReportType"
        trn = cnDraleTix.BeginTransaction()
        Dim cmd As New SqlCommand(StrSql, cnDraleTix, trn)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' For the current year, YearDetail and FY both carry strFY.
        cmd.Parameters.AddWithValue("@YearDetail", strFY)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        ' The delete has just run, so this select only brings back the schema. It gives dt its
        ' columns and gives SqlCommandBuilder the statement from which it derives the insert.
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID" &
                        " And FY = @FY And ReportType = @ReportType" &
                        " And YearDetail = @YearDetail"
        adapter = New SqlDataAdapter(StrSql, cnDraleTix)
        adapter.SelectCommand.Transaction = trn
        adapter.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        adapter.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adapter.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        adapter.SelectCommand.Parameters.AddWithValue("@YearDetail", strFY)
        adapter.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)

        Dim dr As DataRow
        Dim i, j As Integer
        Dim strElementName, strCell, strCellName, strColumnName As String

        Dim lastRow As Integer = 0
        If intLastRow > 0 Then
            lastRow = intLastRow
        Else
            lastRow = Sheet.UsedRange.Rows.Count
        End If

        Dim lastCol As Integer = intLastCol


        ' A blank label cell ends the table with Exit For, even when lastRow lies further down.
        For i = intRowIndex To lastRow
            Dim blnChk As Boolean = False
            strCell = Trim(CType(Sheet.Cells(i, intHeaderCol), Excel.Range).Text.ToString())
            ' Single quotes are doubled so the label can sit inside the quoted literal of a
            ' DataTable.Select filter.
            strCell = Replace(strCell, "'", "''")
            If Not strCell = "" Then
                If dtLabelDefinationCost.Select("StandardLabel ='" & strCell.Trim() & "'").Length > 0 Then
                    strElementName = dtLabelDefinationCost.Select("StandardLabel ='" & strCell.Trim() & "'")(0)("ElementName")
                Else
                    Dim wrx1 As Regex = New Regex("\s")
                    Dim wrx2 As Regex = New Regex(" ")
                    strElementName = wrx1.Replace(strCell, String.Empty)
                    strElementName = wrx2.Replace(strCell, String.Empty)

                    strElementName = strElementName.Trim()
                    ' Only letters, digits and '^' survive, so "Cost of materials (net)" becomes
                    ' "Costofmaterialsnet".
                    strElementName = Regex.Replace(strElementName, "[^A-Z^a-z^0-9]", "")
                End If

                ' Rows whose element name ends in Axis or Abstract, in any case, are treated as
                ' headings and not stored.
                If UCase(Microsoft.VisualBasic.Right(strElementName, 4)) = "AXIS" Then blnChk = True
                If UCase(Microsoft.VisualBasic.Right(strElementName, 8)) = "ABSTRACT" Then blnChk = True
                If blnChk = False Then
                    dr = dt.NewRow()
                    dr("CompanyID") = intCompanyID
                    dr("FY") = strFY
                    dr("YearDetail") = strFY
                    dr("ReportType") = intNatureOfReport

                    Dim Row As Integer = intRowHeader
                    ' The first five table columns are never filled by this loop, because values
                    ' start at column index 5 and follow table column order. With intColumnIndex =
                    ' 2 and lastCol = 4, sheet columns 2, 3 and 4 go to table columns 5, 6 and 7.
                    Dim colIndex As Integer = 5

                    For j = intColumnIndex To lastCol
                        Dim chkYesNo As Boolean = False

                        strCellName = Trim(CType(Sheet.Cells(Row, j), Excel.Range).Text.ToString())

                        ' Header text keeps letters only, so "Amount (Rs.)" becomes "AmountRs".
                        strCellName = Regex.Replace(strCellName, "[^A-Z^a-z]", "")

                        If dtLabelDefinationCost.Select("StandardLabel ='" & strCellName.Trim() & "'").Length > 0 Then
                            strCellName = dtLabelDefinationCost.Select("StandardLabel ='" & strCellName.Trim() & "'")(0)("ElementName")
                        Else
                            Dim wrx1 As Regex = New Regex("\s")
                            Dim wrx2 As Regex = New Regex(" ")
                            strCellName = wrx1.Replace(strCellName, String.Empty)
                            strCellName = wrx2.Replace(strCellName, String.Empty)

                            strCellName = strCellName.Trim()
                        End If
                        ' On these three sheets the domain header column holds no value. It is
                        ' skipped without advancing colIndex, and its member text goes to
                        ' MemberName from column 3 instead.
                        If Sheet.Name = "AbgdCostStntDtlsOfMatConsumed" And strCellName = "DetailsOfMaterialConsumedOfProductGroupDomain" Then chkYesNo = True
                        If Sheet.Name = "AbgdCostStntDetailsOfUtilities" And strCellName = "DetailsOfUtilitiesOfProductGroupDomain" Then chkYesNo = True
                        If Sheet.Name = "AbgdCostStntDtlsOfIndSpefcOpExp" And strCellName = "DetailsOfIndustrySpecificElementsOfOperatingExpensesDomain" Then chkYesNo = True


                        If chkYesNo = False Then

                            ' If there are more value columns on the sheet than table columns
                            ' after index 5, this throws and the ErrorHandler takes over.
                            strColumnName = dt.Columns(colIndex).ColumnName
                            ' Both branches write the column at colIndex, so the header text never
                            ' selects a different column. Only position decides where a value
                            ' lands.
                            If strCellName = strColumnName Then
                                ' Range.Text is the text as displayed, so the cell's number format
                                ' (separators, rounding) is what gets stored.
                                dr(strCellName) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString()
                            Else
                                dr(strColumnName) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString()
                            End If

                            colIndex = colIndex + 1
                        End If

                    Next

                    ' Sheet names must match exactly. The Abgd sheets take the member from column
                    ' 3, the 1003xx sheets from column 1.
                    If Sheet.Name = "AbgdCostStntDtlsOfMatConsumed" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "AbgdCostStntDetailsOfUtilities" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "AbgdCostStntDtlsOfIndSpefcOpExp" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "100340a ACS-Details of material" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "100340b ACS-Detail of utilities" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "100340c ACS-Details of Ind. Exp" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString()

                    End If

                    If Sheet.Name = "100342a ACS-Detail of mat. cons" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "100342b ACS-Detail of utilities" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "100342c ACS-Detail of ind. exp." Then
                        dr("MemberName") = CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString()

                    End If

                    dt.Rows.Add(dr)
                End If
            Else
                Label2.Text = ""
                Exit For
            End If
        Next

        ' The builder must be attached to the adapter before Update so that the added rows get an
        ' insert command. dt held no filled rows, so only inserts are sent.
        Dim cmdBuilder As New SqlCommandBuilder()
        cmdBuilder = New SqlCommandBuilder(adapter)
        cmdBuilder.GetInsertCommand().Transaction = trn
        adapter.Update(dt)
        trn.Commit()
        ' This is set only when Update completes. Any error skips it.
        blnUploadStatus = True
ExitHandler:
        Return blnUploadStatus
ErrorHandler:
        If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
        MessageBox.Show("row " & lastRow & " col " & lastCol)
        LogError(Err.Description, "frmImportFromExcell _ " & "ImportPYDetailsOfShareCapital")
        blnUploadStatus = False
        Resume ExitHandler
    End Function
    ''' <summary>
    ''' This works like the current-year import, except that YearDetail is strPreviousYear while FY
    ''' stays strFY. Previous-year figures are therefore kept under the current filing year.
    ''' </summary>
    Sub ImportPYDetailsOfTableXBRLCOST(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, _
                                       ByVal intRowHeader As Integer, ByVal intLastCol As Integer, _
                                       Optional ByVal intLastRow As Integer = 0, _
                                       Optional ByVal intHeaderCol As Integer = 1)

        On Error GoTo ErrorHandler
        Dim adapter As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim trn As SqlTransaction = Nothing

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        Label2.Text = "Importing Data " & strTableName & ".........."

        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID" &
                    " And YearDetail = @YearDetail And FY = @FY" _
                    & " And ReportType = @ReportType"
        trn = cnDraleTix.BeginTransaction()
        Dim cmd As New SqlCommand(StrSql, cnDraleTix, trn)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        cmd.Parameters.AddWithValue("@FY", strFY)
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()

        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID" &
                        " And FY = @FY And ReportType = @ReportType" &
                        " And YearDetail = @YearDetail"
        adapter = New SqlDataAdapter(StrSql, cnDraleTix)
        adapter.SelectCommand.Transaction = trn
        adapter.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        adapter.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        adapter.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        adapter.SelectCommand.Parameters.AddWithValue("@YearDetail", strPreviousYear)
        adapter.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)

        Dim dr As DataRow
        Dim i, j As Integer
        Dim strElementName, strCell, strCellName, strColumnName As String

        Dim lastRow As Integer = 0
        If intLastRow > 0 Then
            lastRow = intLastRow
        Else
            ' With no intLastRow, the bound is the sheet's full row count. The blank-label check
            ' is what actually ends the loop.
            lastRow = Sheet.Rows.Count
        End If
        Dim lastCol As Integer = intLastCol


        For i = intRowIndex To lastRow
            Dim blnChk As Boolean = False
            strCell = Trim(CType(Sheet.Cells(i, intHeaderCol), Excel.Range).Text.ToString())
            strCell = Replace(strCell, "'", "''")
            If Not strCell = "" Then

                If dtLabelDefination.Select("StandardLabel ='" & strCell.Trim() & "'").Length > 0 Then
                    strElementName = dtLabelDefination.Select("StandardLabel ='" & strCell.Trim() & "'")(0)("ElementName")
                Else
                    Dim wrx1 As Regex = New Regex("\s")
                    Dim wrx2 As Regex = New Regex(" ")
                    strElementName = wrx1.Replace(strCell, String.Empty)
                    strElementName = wrx2.Replace(strCell, String.Empty)

                    strElementName = strElementName.Trim()
                    strElementName = Regex.Replace(strElementName, "[^A-Z^a-z^0-9]", "")
                End If


                ' Only Abstract rows are skipped here, so Axis rows are stored for the previous
                ' year.
                If UCase(Microsoft.VisualBasic.Right(strElementName, 8)) = "ABSTRACT" Then blnChk = True
                If blnChk = False Then
                    dr = dt.NewRow()
                    dr("CompanyID") = intCompanyID
                    dr("FY") = strFY
                    dr("YearDetail") = strPreviousYear
                    dr("ReportType") = intNatureOfReport

                    Dim Row As Integer = intRowHeader
                    Dim colIndex As Integer = 5

                    For j = intColumnIndex To lastCol
                        Dim chkYesNo As Boolean = False
                        strCellName = Trim(CType(Sheet.Cells(Row, j), Excel.Range).Text.ToString())
                        strCellName = Regex.Replace(strCellName, "[^A-Z^a-z]", "")
                        If dtLabelDefination.Select("StandardLabel ='" & strCellName.Trim() & "'").Length > 0 Then
                            strCellName = dtLabelDefination.Select("StandardLabel ='" & strCellName.Trim() & "'")(0)("ElementName")
                        Else
                            Dim wrx1 As Regex = New Regex("\s")
                            Dim wrx2 As Regex = New Regex(" ")
                            strCellName = wrx1.Replace(strCellName, String.Empty)
                            strCellName = wrx2.Replace(strCellName, String.Empty)

                            strCellName = strCellName.Trim()

                        End If
                        If Sheet.Name = "AbgdCostStntDtlsOfMatConsumed" And strCellName = "DetailsOfMaterialConsumedOfProductGroupDomain" Then chkYesNo = True
                        If Sheet.Name = "AbgdCostStntDetailsOfUtilities" And strCellName = "DetailsOfUtilitiesOfProductGroupDomain" Then chkYesNo = True
                        If Sheet.Name = "AbgdCostStntDtlsOfIndSpefcOpExp" And strCellName = "DetailsOfIndustrySpecificElementsOfOperatingExpensesDomain" Then chkYesNo = True


                        If chkYesNo = False Then
                            strColumnName = dt.Columns(colIndex).ColumnName
                            If strCellName = strColumnName Then
                                dr(strCellName) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString()
                            Else
                                dr(strColumnName) = CType(Sheet.Cells(i, j), Excel.Range).Text.ToString()
                            End If
                            colIndex = colIndex + 1
                        End If


                    Next
                    ' Only the three Abgd sheets set MemberName in the previous-year import.
                    If Sheet.Name = "AbgdCostStntDtlsOfMatConsumed" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "AbgdCostStntDetailsOfUtilities" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString()

                    End If
                    If Sheet.Name = "AbgdCostStntDtlsOfIndSpefcOpExp" Then
                        dr("MemberName") = CType(Sheet.Cells(i, 3), Excel.Range).Text.ToString()

                    End If

                    dt.Rows.Add(dr)
                End If
            Else
                Label2.Text = ""
                Exit For
            End If
        Next

        Dim cmdBuilder As New SqlCommandBuilder()
        cmdBuilder = New SqlCommandBuilder(adapter)
        cmdBuilder.GetInsertCommand().Transaction = trn
        adapter.Update(dt)
        trn.Commit()
        blnUploadStatus = True
ExitHandler:
        Exit Sub
ErrorHandler:
        RollbackTransaction(trn)
        LogError(Err.Description, "frmImportFromExcell _ " & "ImportPYDetailsOfShareCapital")
        Resume ExitHandler
    End Sub

#End Region

End Class
