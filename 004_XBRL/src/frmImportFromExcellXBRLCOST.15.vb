' Copies table-shaped blocks of the worksheet held in Sheet into SQL Server tables for the
' company, year and report type held on DRALETIX. Each method opens the shared connection if it
' needs to, deletes the existing rows for that key inside a transaction, and then selects from the
' same table under that transaction. The select returns an empty DataTable whose column order
' drives the import. Cell text goes into table columns by position from ordinal 5 onward, and row
' labels become element names through dtLabelDefination or by stripping spaces and punctuation.
' ImportCYDetailsOfTable writes one record per sheet row, while the two RowFieldName methods write
' one record per sheet column, for the current and previous year. Sheet and dtLabelDefination must
' be set before any call, and blnUploadStatus reports the outcome.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports one record per worksheet row, starting at intRowIndex and reading values across from
    ''' intColumnIndex to intLastCol. Labels are read from column intHeaderCol and column headers
    ''' from row intRowHeader. The import stops at the first blank label or at intLastRow, whichever
    ''' comes first.
    ''' </summary>
    Public Sub ImportCYDetailsOfTable(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        On Error GoTo L1
        Dim da As SqlDataAdapter
        Dim i As Integer
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim strFieldName As String
        Dim j As Integer
        Dim strLabel, strWCLabel As String

        ' Replaces the shared connection object when it is Closed or Broken, so every later caller
        ' of DRALETIX.cnDraleTix uses the reopened one.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' Doubling "]" keeps the table name inside its brackets. The delete runs in a transaction
        ' that is committed only after the new rows are saved. If a later step fails, it is rolled
        ' back and the old rows stay.
        DRALETIX.StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Dim tran As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' If(…, String.Empty) binds an empty string when strFY is Nothing. Here both YearDetail
        ' and FY use the current year.
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' While the connection has a local transaction open, every command on it must be enlisted
        ' in that transaction or ADO.NET refuses to run it.
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, String.Empty))

        ' The rows for this key were deleted just above, inside the same transaction, so the fill
        ' yields an empty table that serves only as the column schema.
        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)


        ' dtC ends up referring to the same DataTable as dt, and it is read only for column names
        ' by ordinal.
        Dim dtC As New DataTable
        dtC = ds.Tables(strTableName)

        Dim intRowIndexNew As Integer = 0

        ' When intLastRow is 0, the loop's upper bound is the sheet's full row count, so in
        ' practice the first blank label ends the import.
        If intLastRow > 0 Then
            intRowIndexNew = intLastRow
        Else
            intRowIndexNew = Sheet.Rows.Count
        End If

        Dim intLastColNew As Integer = intLastCol

        ' Unlike the RowFieldName methods, a blank label here always ends the loop, even when
        ' intLastRow is given.
        For i = intRowIndex To intRowIndexNew
            Dim blnReadOnly = False
            strWCLabel = Trim(Sheet.Cells.Item(i, intHeaderCol).Text.ToString)
            strWCLabel = Replace(strWCLabel, "'", "''") 'In case of Don't 

            If strWCLabel = "" Then
                Label2.Text = ""
                Exit For
            Else
                ' A doubled quote from the line above is read by the DataTable filter as one
                ' literal quote. The first matching definition supplies the ElementName.
                If dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'").Length > 0 Then
                    strLabel = dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'")(0)("ElementName")
                Else
                    Dim rgx As New Regex("\s")
                    Dim rgx1 As New Regex(" ")
                    ' The value kept is the one from the final Regex.Replace, which removes
                    ' everything except ASCII letters, digits and the caret. For example, "Secured
                    ' loans (net)" becomes "Securedloansnet".
                    strLabel = rgx.Replace(strWCLabel, String.Empty)
                    strLabel = rgx1.Replace(strWCLabel, String.Empty)
                    strLabel = strLabel.Trim()
                    strLabel = System.Text.RegularExpressions.Regex.Replace(strLabel, "[^A-Z^a-z^0-9]", "")
                End If

                ' On these sheets the row is skipped when its data range reports Locked, which
                ' keeps formula or protected rows out of the table.
                If Sheet.Name = "DetailsOfBorrowings" Then
                    Dim intR As Short = i
                    blnReadOnly = Sheet.Cells.Range("B" & CStr(intR), "K" & CStr(intR)).Locked
                End If
                If Sheet.Name = "StatementOfChangesInReserves" Then
                    Dim intR As Short = i
                    blnReadOnly = Sheet.Cells.Range("B" & CStr(intR), "D" & CStr(intR)).Locked
                End If
                ' Row 24 of this sheet is always skipped.
                If Sheet.Name = "DisclOfSecondaryReportableSeg" And (i = 24) Then
                    Dim intR As Short = i
                    blnReadOnly = True
                End If
                If Sheet.Name = "Classification Of Inventories" Then
                    Dim intR As Short = i
                    blnReadOnly = Sheet.Cells.Range("B" & CStr(intR), "G" & CStr(intR)).Locked
                End If
                ' Rows whose label ends in "abstract" in any case, or that were marked read-only,
                ' produce no record. For example, "BorrowingsAbstract" is skipped.
                If UCase(Microsoft.VisualBasic.Right(strLabel, 8)) <> "ABSTRACT" AndAlso Not blnReadOnly Then
                    dr = dt.NewRow()
                    dr("CompanyID") = DRALETIX.intCompanyID
                    dr("FY") = DRALETIX.strFY
                    dr("YearDetail") = DRALETIX.strFY
                    dr("ReportType") = DRALETIX.intNatureOfReport
                    ' Cell values fill table columns by ordinal starting at 5, so columns 0 to 4
                    ' never receive cell text. The counter resets for each sheet row.
                    Dim m1 As Integer = 5

                    For j = intColumnIndex To intLastColNew
                        Dim blnAXISCol = False
                        strWCLabel = Trim(Sheet.Cells.Item(intRowHeader, j).Text.ToString)
                        ' The header keeps letters only. For example, "Rate 10%" becomes "Rate".
                        strWCLabel = System.Text.RegularExpressions.Regex.Replace(strWCLabel, "[^A-Z^a-z]", "")


                        If dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'").Length > 0 Then
                            strWCLabel = dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'")(0)("ElementName")
                        Else
                            Dim rgx As New Regex("\s")
                            Dim rgx1 As New Regex(" ")
                            strWCLabel = rgx.Replace(strWCLabel, String.Empty)
                            strWCLabel = rgx1.Replace(strWCLabel, String.Empty)
                            strWCLabel = strWCLabel.Trim()
                        End If


                        ' Axis columns are skipped without advancing m1, so the next data cell
                        ' takes the table column the axis column would otherwise have used.
                        If (Sheet.Name = "Subsidiary Information" And j = 33) Or (Sheet.Name = "Subsidiary Information" And j = 34) Then
                            blnAXISCol = True
                        End If

                        If (Sheet.Name = "DetailsOfNoncurrentInvestmentCY" And j = 9) Then
                            blnAXISCol = True
                        End If
                        If Not blnAXISCol Then
                            ' This throws when the sheet has more non-axis columns than the table
                            ' has columns after ordinal 5, which sends control to L1 and rolls
                            ' everything back.
                            strFieldName = dtC.Columns(m1).ColumnName
                            ' The first branch is taken only when the names already match, so both
                            ' branches write the column at ordinal m1. The header text never
                            ' changes where a value lands.
                            If strWCLabel = strFieldName Then
                                dr(strWCLabel) = Sheet.Cells.Item(i, j).Text.ToString
                            Else
                                dr(strFieldName) = Sheet.Cells.Item(i, j).Text.ToString
                            End If
                            m1 = m1 + 1
                        End If
                    Next

                    ' On these sheets the row label is also stored in an ElementName or MemberName
                    ' column, which must exist in the target table.
                    If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                        dr("ElementName") = strLabel
                    End If

                    If Sheet.Name = "DisclOfClassesOfShareCapital" Then
                        dr("ElementName") = strLabel
                    End If
                    If Sheet.Name = "DetailsOfBorrowings" Then
                        dr("MemberName") = strLabel
                    End If
                    If Sheet.Name = "DisclosureOfDetailOfProdProp" Then
                        dr("MemberName") = strLabel
                    End If
                    If Sheet.Name = "DisclOfPreproducingProperties" Then
                        dr("MemberName") = strLabel
                    End If


                    If Sheet.Name = "Loans And Advances" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "ClassOfLTermTradeRecbls" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "Classification Of Inventories" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DisclOfSholdMTFivePInComp" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DetailOfContingentLiabilities" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DetOfManufAndTradedGoods" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DetailsOfLeasesTables" Then
                        dr("MemberName") = strLabel
                    End If

                    If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                        dr("MemberName") = strLabel
                    End If

                    ' Each added row has RowState Added, which is what makes da.Update below issue
                    ' an INSERT for it.
                    dt.Rows.Add(dr)
                End If
            End If
        Next
        ' The builder derives the INSERT from the single-table select above. Assigning it to the
        ' adapter's own command lets it be enlisted in the transaction on the next line.
        Dim cbC As New SqlCommandBuilder(da)
        da.InsertCommand = cbC.GetInsertCommand()
        da.InsertCommand.Transaction = tran
        da.Update(dt)
        ' The commit makes the delete and the inserts take effect together.
        tran.Commit()
        ' Set True on success and False in the handler below.
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        ' The message shows the loop bounds, not the cell where the failure happened.
        MessageBox.Show("row " & CStr(intRowIndexNew) & " col " & CStr(intLastColNew))
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        ' If the error arose before BeginTransaction, tran is still Nothing when it is passed
        ' here.
        RollbackTransaction(tran)
        blnUploadStatus = False
        ' Resume L0 clears the error and leaves through Exit Sub, so the caller sees only
        ' blnUploadStatus.
        Resume L0
    End Sub
    ''' <summary>
    ''' Imports one record per worksheet column for the current year. Each column from
    ''' intColumnIndex to intLastCol becomes a record, and its fields are read down the rows, with
    ''' labels always taken from column 1.
    ''' </summary>
    Public Sub ImportCYDetailsOfTableRowFieldName(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0)
        On Error GoTo L1
        Dim da As SqlDataAdapter
        Dim i As Integer
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim strFieldName As String
        Dim j As Integer
        Dim strLabel, strWCLabel As String

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' Only rows whose YearDetail is the current year are removed, so previous-year rows in the
        ' same table survive.
        DRALETIX.StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Dim tran As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strFY, String.Empty))

        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)


        Dim dtC As New DataTable
        dtC = ds.Tables(strTableName)

        Dim intRowIndexNew As Integer = 0

        If intLastRow > 0 Then
            intRowIndexNew = intLastRow
        Else
            ' With intLastRow at 0 the row loop below stops at the first blank label.
            intRowIndexNew = Sheet.Rows.Count
        End If

        Dim intLastColNew As Integer = intLastCol

        ' A new record is started for each sheet column. The three sheet checks below can end the
        ' column loop before the record is added.
        For j = intColumnIndex To intLastColNew
            dr = dt.NewRow()
            dr("CompanyID") = DRALETIX.intCompanyID
            dr("FY") = DRALETIX.strFY
            dr("YearDetail") = DRALETIX.strFY
            dr("ReportType") = DRALETIX.intNatureOfReport
            Dim m1 As Integer = 5
            ' The first column whose row-3 header differs ends the import, so only the contiguous
            ' run of product columns is saved. This check is case-insensitive, while the next two
            ' need exact text, including their different spacing around "/".
            If Sheet.Name = "QtyInfoOfProductOrActivityGroup" Then
                If UCase(Trim(Sheet.Cells.Item(3, j).Text.ToString)) <> "DETAILS OF PRODUCT" Then
                    Exit For
                End If
            End If
            If Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" Then
                If Trim(Sheet.Cells.Item(3, j).Text.ToString) <> "Product / Activity Details" Then
                    Exit For
                End If
            End If
            If Sheet.Name = "OpRatioAnalOfPrdctOrActivityGrp" Then
                If Trim(Sheet.Cells.Item(3, j).Text.ToString) <> "Product/Activity Details" Then
                    Exit For
                End If
            End If
            ' Up to an explicit intLastRow, blank label rows are not skipped. Their label reduces
            ' to "", which is neither Axis nor Abstract, so they still take a table column. The
            ' table's column order must therefore count blank rows too.
            For i = intRowIndex To intRowIndexNew
                Dim blnReadOnly = False
                strWCLabel = Trim(Sheet.Cells.Item(i, 1).Text.ToString)
                ' A blank label ends the row loop only when no explicit last row was given.
                If intLastRow = 0 AndAlso strWCLabel = "" Then Exit For
                strWCLabel = Replace(strWCLabel, "'", "''") 'In case of Don't 

                ' Labels found in the definitions use the trimmed ElementName as is. All other
                ' labels are stripped to ASCII letters, digits and carets.
                If dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'").Length > 0 Then
                    strWCLabel = dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'")(0)("ElementName")
                    strLabel = strWCLabel.Trim()
                Else
                    Dim rgx As New Regex("\s")
                    Dim rgx1 As New Regex(" ")
                    strLabel = rgx.Replace(strWCLabel, String.Empty)
                    strLabel = rgx1.Replace(strWCLabel, String.Empty)
                    strLabel = strLabel.Trim()
                    strLabel = System.Text.RegularExpressions.Regex.Replace(strLabel, "[^A-Z^a-z^0-9]", "")
                End If

                ' Labels ending in "axis" in any case are skipped without taking a table column.
                If UCase(Microsoft.VisualBasic.Right(strLabel, 4)) = "AXIS" Then
                    blnReadOnly = True
                End If
                ' On this sheet, row 49 is skipped when B:D is Locked.
                If Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" And (i = 49) Then
                    Dim intR As Short = i
                    blnReadOnly = Sheet.Cells.Range("B" & CStr(intR), "D" & CStr(intR)).Locked
                End If
                If UCase(Microsoft.VisualBasic.Right(strLabel, 8)) <> "ABSTRACT" AndAlso Not blnReadOnly Then
                    ' Each row that is neither Abstract nor read-only advances the column ordinal
                    ' by one. The sheet rows therefore map one-to-one, in order, onto table
                    ' columns from ordinal 5.
                    strFieldName = dtC.Columns(m1).ColumnName
                    If strLabel = strFieldName Then
                        dr(strLabel) = Sheet.Cells.Item(i, j).Text.ToString
                    Else
                        dr(strFieldName) = Sheet.Cells.Item(i, j).Text.ToString
                    End If
                    m1 = m1 + 1
                End If
            Next

            ' The record is added even if no field was filled, so each column that passes the
            ' header checks yields one record.
            dt.Rows.Add(dr)
        Next
        ' The insert is built from the select and enlisted in the open transaction before the rows
        ' are saved.
        Dim cbC As New SqlCommandBuilder(da)
        da.InsertCommand = cbC.GetInsertCommand()
        da.InsertCommand.Transaction = tran

        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        RollbackTransaction(tran)
        blnUploadStatus = False
        Resume L0
    End Sub
    ''' <summary>
    ''' Imports one record per worksheet column for the previous year. It matches the current-year
    ''' column import except that YearDetail is strPreviousYear while FY stays the current year.
    ''' </summary>
    Public Sub ImportPYDetailsOfTableRowFieldName(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0)
        On Error GoTo L1
        Dim da As SqlDataAdapter
        Dim i As Integer
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim strFieldName As String
        Dim j As Integer
        Dim strLabel, strWCLabel As String

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."

        DRALETIX.StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Dim tran As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        cmd.Transaction = tran
        cmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' Deleting by strPreviousYear clears only the previous-year rows under the current FY, so
        ' a current-year import into the same table is left intact.
        cmd.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, String.Empty))
        cmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        cmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cmd.ExecuteNonQuery()

        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"
        da = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        da.SelectCommand.Transaction = tran
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(DRALETIX.strPreviousYear, String.Empty))

        da.Fill(ds, strTableName)
        dt = ds.Tables(strTableName)


        Dim dtC As New DataTable
        dtC = ds.Tables(strTableName)

        Dim intRowIndexNew As Integer = 0

        If intLastRow > 0 Then
            intRowIndexNew = intLastRow
        Else
            intRowIndexNew = Sheet.Rows.Count
        End If

        Dim intLastColNew As Integer = intLastCol

        For j = intColumnIndex To intLastColNew
            dr = dt.NewRow()
            dr("CompanyID") = DRALETIX.intCompanyID
            dr("FY") = DRALETIX.strFY
            ' FY and YearDetail differ here, and together they mark the record as previous-year
            ' data filed under the current year.
            dr("YearDetail") = DRALETIX.strPreviousYear
            dr("ReportType") = DRALETIX.intNatureOfReport
            Dim m1 As Integer = 5

            ' The same contiguous-header rule applies as in the current-year import, and it ends
            ' the column loop at the first column whose row-3 header differs.
            If Sheet.Name = "QtyInfoOfProductOrActivityGroup" Then
                If UCase(Trim(Sheet.Cells.Item(3, j).Text.ToString)) <> "DETAILS OF PRODUCT" Then
                    Exit For
                End If
            End If
            If Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" Then
                If Trim(Sheet.Cells.Item(3, j).Text.ToString) <> "Product / Activity Details" Then
                    Exit For
                End If
            End If
            If Sheet.Name = "OpRatioAnalOfPrdctOrActivityGrp" Then
                If Trim(Sheet.Cells.Item(3, j).Text.ToString) <> "Product/Activity Details" Then
                    Exit For
                End If
            End If

            For i = intRowIndex To intRowIndexNew
                Dim blnReadOnly = False
                strWCLabel = Trim(Sheet.Cells.Item(i, 1).Text.ToString)
                If intLastRow = 0 AndAlso strWCLabel = "" Then Exit For
                strWCLabel = Replace(strWCLabel, "'", "''") 'In case of Don't 
                If dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'").Length > 0 Then
                    strWCLabel = dtLabelDefination.Select("StandardLabel ='" & strWCLabel.Trim & "'")(0)("ElementName")
                    strLabel = strWCLabel.Trim()
                Else
                    Dim rgx As New Regex("\s")
                    Dim rgx1 As New Regex(" ")
                    strLabel = rgx.Replace(strWCLabel, String.Empty)
                    strLabel = rgx1.Replace(strWCLabel, String.Empty)
                    strLabel = strLabel.Trim()
                    strLabel = System.Text.RegularExpressions.Regex.Replace(strLabel, "[^A-Z^a-z^0-9]", "")
                End If

                If UCase(Microsoft.VisualBasic.Right(strLabel, 4)) = "AXIS" Then
                    blnReadOnly = True
                End If
                ' In the previous-year layout the locked check moves to row 127 of this sheet.
                If Sheet.Name = "AbgdCostStntOfPrdctOrActvtyGrp" And (i = 127) Then
                    Dim intR As Short = i
                    blnReadOnly = Sheet.Cells.Range("B" & CStr(intR), "D" & CStr(intR)).Locked
                End If
                If UCase(Microsoft.VisualBasic.Right(strLabel, 8)) <> "ABSTRACT" AndAlso Not blnReadOnly Then
                    ' Table columns are taken by ordinal from 5 in sheet-row order. Changing the
                    ' sheet's rows or the table's column order shifts every value after the
                    ' change.
                    strFieldName = dtC.Columns(m1).ColumnName
                    If strLabel = strFieldName Then
                        dr(strLabel) = Sheet.Cells.Item(i, j).Text.ToString
                    Else
                        dr(strFieldName) = Sheet.Cells.Item(i, j).Text.ToString
                    End If
                    m1 = m1 + 1
                End If
            Next

            dt.Rows.Add(dr)
        Next
        Dim cbC As New SqlCommandBuilder(da)
        da.InsertCommand = cbC.GetInsertCommand()
        da.InsertCommand.Transaction = tran

        ' All records saved here are inserts, because the table started empty after the delete.
        da.Update(dt)
        tran.Commit()
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        ' The rollback undoes the delete, so a failed previous-year import leaves the earlier rows
        ' in place.
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        RollbackTransaction(tran)
        blnUploadStatus = False
        Resume L0
    End Sub
End Class
