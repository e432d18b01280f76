' Loads rows from the worksheet in Sheet into a database table for the current company, financial
' year and report type, replacing the rows stored there before. Each method deletes the matching
' rows inside a transaction and fills a DataTable from the now-empty selection to get the table's
' columns. It then walks the sheet from a start row, builds one DataRow for each usable row,
' inserts all of them through a SqlCommandBuilder and commits. Both methods read shared state in
' DRALETIX (connection, company ID, FY, report type, label definitions) and use the form's Sheet
' and Label2, so Sheet must point at the right worksheet before a call. The PY method differs only
' in three extra key columns it fills for one sheet.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Text.RegularExpressions
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

#Region "Company Information"

#Region "Details Of Tangible Assets"

    ''' <summary>
    ''' Imports one current-year sheet into strTableName. intRowIndex is the first data row,
    ''' intHeaderCol the column holding row labels, intRowHeader the row holding column headers, and
    ''' intColumnIndex to intLastCol the value columns. intLastRow of 0 means the sheet's full row
    ''' count. blnUploadStatus is set True only when the commit succeeds.
    ''' </summary>
    Public Sub ImportCYDetailsOfTableTangible(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        ' Any runtime error jumps to Err_Handler, which rolls the transaction back, so a partial
        ' import never replaces the stored data.
        On Error GoTo Err_Handler
        Dim daResources As SqlDataAdapter
        Dim dsResources As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i, j As Integer
        Dim strTagName, strLabel, strHeader, strColName As String

        ' A closed or broken shared connection is replaced with a new one built from the
        ' registered connection string, so later calls reuse it.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."
        ' The table name cannot be a parameter, so it is bracketed with any "]" doubled to keep it
        ' one identifier. The filter uses FY for both YearDetail and FY.
        DRALETIX.StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And YearDetail = @FY And FY = @FY And ReportType = @ReportType"
        Dim ExecCommand As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ExecCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' If() passes an empty string when strFY is Nothing, because a parameter whose value is
        ' Nothing is not sent to the server and the command would fail.
        ExecCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        ExecCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' This delete runs in trans, which is committed after daResources.Update and rolled
        ' back on error, so the stored rows are kept if anything fails before then.
        Dim trans As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        ExecCommand.Transaction = trans
        ExecCommand.ExecuteNonQuery()

        ' This select runs inside the same transaction, after the delete, so it returns no rows.
        ' Fill therefore yields an empty table that carries the table's column layout, and every
        ' row built below is a new insert.
        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @FY"
        daResources = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' SqlClient rejects a command on a connection with a pending local transaction unless the
        ' command is enlisted in it. The same holds for the insert command below.
        daResources.SelectCommand.Transaction = trans
        daResources.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        daResources.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        daResources.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        daResources.Fill(dsResources, strTableName)
        dt = dsResources.Tables(strTableName)

        Dim intTotalRow As Integer = 0
        ' With intLastRow = 0 the bound is the sheet's whole height, and the loop then depends on
        ' a blank label to stop early.
        If intLastRow > 0 Then
            intTotalRow = intLastRow
        Else
            intTotalRow = Sheet.Rows.Count
        End If
        Dim intLastCol1 As Integer = intLastCol

        Dim intStatRow As Integer = intRowIndex
        ' Example: intRowIndex = 5 and intLastRow = 20 read rows 5 to 20, unless a row with a
        ' blank label comes first.
        For i = intStatRow To intTotalRow
            Dim blnCheckLocked As Boolean = False

            ' .Text returns the cell as displayed, so numbers reach the table as formatted
            ' strings, not raw values.
            strLabel = Trim(CType(Sheet.Cells.Item(i, intHeaderCol), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            ' Single quotes are doubled so a label such as "Owner's equity" stays valid inside the
            ' quoted DataTable.Select filters below.
            strLabel = Replace(strLabel, "'", "''")
            If Not strLabel = "" Then
                ' Label definitions map a displayed label to an element name. When several rows
                ' match, the first one is used.
                If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'").Length > 0 Then
                    strTagName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'")(0).Item("ElementName")
                Else
                    ' Fallback: the label is reduced to ASCII letters, digits and "^". For
                    ' example, "Land & Buildings" becomes "LandBuildings".
                    Dim regexWhiteSpace As New System.Text.RegularExpressions.Regex("\s")
                    Dim regexSpace As New System.Text.RegularExpressions.Regex(" ")
                    strTagName = regexWhiteSpace.Replace(strLabel, String.Empty)
                    strTagName = regexSpace.Replace(strLabel, String.Empty)
                    strTagName = strTagName.Trim
                    strTagName = Regex.Replace(strTagName, "[^A-Z^a-z^0-9]", "")
                End If

                ' On these sheets, a row whose value range (B to K here, B to D and B to G below)
                ' is locked is skipped. CShort limits these checks to rows up to 32767; a larger
                ' row raises an overflow that goes to Err_Handler.
                If Sheet.Name = "DetailsOfBorrowings" Then
                    blnCheckLocked = Sheet.Range(String.Format("B{0}", CShort(i)), String.Format("K{0}", CShort(i))).Locked
                End If

                If Sheet.Name = "StatementOfChangesInReserves" Then
                    blnCheckLocked = Sheet.Range((String.Format("B{0}", CShort(i))), String.Format("D{0}", CShort(i))).Locked
                End If

                ' Row 24 of this sheet is always skipped, whatever it contains.
                If Sheet.Name = "DisclOfSecondaryReportableSeg" And i = 24 Then
                    blnCheckLocked = True
                End If

                If Sheet.Name = "Classification Of Inventories" Then
                    blnCheckLocked = Sheet.Range(String.Format("B{0}", CShort(i)), String.Format("G{0}", CShort(i))).Locked
                End If

                ' Rows whose resolved tag ends in "abstract", in any case, are skipped and produce
                ' no table row.
                If Not UCase(Microsoft.VisualBasic.Right(strTagName, 8)) = "ABSTRACT" Then
                    If blnCheckLocked = False Then
                        ' Every row is keyed by the same company, FY (also used as YearDetail) and
                        ' report type that the delete cleared.
                        dr = dt.NewRow
                        dr("CompanyID") = DRALETIX.intCompanyID
                        dr("FY") = DRALETIX.strFY
                        dr("YearDetail") = DRALETIX.strFY
                        dr("ReportType") = DRALETIX.intNatureOfReport
                        Dim intHeadercolL As Integer = intRowHeader
                        ' Sheet values fill table columns from index 5 onward, in order. Columns 0
                        ' to 4 get only the key fields set above or nothing.
                        Dim intCol As Integer = 5
                        For j = intColumnIndex To intLastCol1
                            Dim blnCheckLocked1 As Boolean = False
                            ' Column headers are read from row intRowHeader at each value column
                            ' j.
                            strHeader = TRIM(CType(Sheet.Cells.Item(intHeadercolL, j ), Microsoft.Office.Interop.Excel.Range).Text.ToString())

                            ' Headers are cut to letters (and "^") before lookup, so digits,
                            ' spaces and punctuation in a header are dropped.
                            strHeader = Regex.Replace(strHeader, "[^A-Z^a-z]", "")

                            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim & "'").Length > 0 Then
                                strHeader = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim & "'")(0).Item("ElementName")
                            Else
                                Dim regex2 As New System.Text.RegularExpressions.Regex("\s")
                                Dim regex3 As New System.Text.RegularExpressions.Regex(" ")
                                strHeader = regex2.Replace(strHeader, String.Empty)
                                strHeader = regex3.Replace(strHeader, String.Empty)
                                strHeader = strHeader.Trim
                            End If

                            ' And binds tighter than Or, so this skips columns 33 and 34 of that
                            ' sheet only.
                            If Sheet.Name = "Subsidiary Information" And j = 33 Or Sheet.Name = "Subsidiary Information" And j = 34 Then
                                blnCheckLocked1 = True
                            End If

                            If Sheet.Name = "DetailsOfNoncurrentInvestmentCY" And j = 9 Then
                                blnCheckLocked1 = True
                            End If

                            ' A skipped column does not advance intCol, so the next sheet column
                            ' fills the table column the skipped one would have used.
                            If blnCheckLocked1 = False Then
                                ' Both branches write to the table column at position intCol,
                                ' because strHeader equals strColName in the first. The mapping is
                                ' by position, not by header name. Example: intColumnIndex = 2 and
                                ' intLastCol = 4 put sheet columns 2, 3 and 4 into table columns
                                ' 5, 6 and 7.
                                strColName = dt.Columns(intCol).ColumnName
                                If strHeader = strColName Then
                                    dr.Item(strHeader) = CType(Sheet.Cells.Item(i, j), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                                Else
                                    dr.Item(strColName) = CType(Sheet.Cells.Item(i, j), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                                End If
                                ' If the sheet has more unskipped value columns than the table has
                                ' columns after index 4, dt.Columns(intCol) fails and the import
                                ' rolls back.
                                intCol = intCol + 1
                            End If

                        Next j
                        ' On these two sheets the row's resolved tag is stored as ElementName. On
                        ' the sheets below it is stored as MemberName, which keeps rows with the
                        ' same values apart.
                        If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                            dr("ElementName") = strTagName
                        End If

                        If Sheet.Name = "DisclOfClassesOfShareCapital" Then
                            dr("ElementName") = strTagName
                        End If

                        If Sheet.Name = "DetailsOfBorrowings" Then
                            dr("MemberName") = strTagName
                        End If

                        If Sheet.Name = "DisclosureOfDetailOfProdProp" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclOfPreproducingProperties" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "Loans And Advances" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "ClassOfLTermTradeRecbls" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "Classification Of Inventories" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclOfSholdMTFivePInComp" Then
                            dr("MemberName") = strTagName
                        End If

                        If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DetailOfContingentLiabilities" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DetOfManufAndTradedGoods" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DetailsOfLeasesTables" Then
                            dr("MemberName") = strTagName
                        End If

                        If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                            dr("MemberName") = strTagName
                        End If

                        ' The row is added in the Added state, so Update below inserts it.
                        dt.Rows.Add(dr)

                    End If
                End If
            Else
                ' The first blank label ends the import; rows after it are ignored. When the loop
                ' instead reaches intTotalRow, Label2 keeps its "Importing" text.
                Label2.Text = ""
                Exit For
            End If
        Next i
        ' The builder derives the INSERT from the adapter's select statement, so the table needs
        ' the key or column details the builder requires. The parameterless builder is replaced at
        ' once.
        Dim AdapterCommand As New SqlCommandBuilder
        AdapterCommand = New SqlCommandBuilder(daResources)
        daResources.InsertCommand = AdapterCommand.GetInsertCommand()
        ' The generated insert must join the open transaction, for the same reason as the select.
        daResources.InsertCommand.Transaction = trans
        ' Update issues one INSERT per added row. The delete and the inserts become visible
        ' together only at the commit.
        daResources.Update(dt)
        trans.Commit()
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' Undoes the delete and any rows inserted so far, leaving the previous data in place.
        RollbackTransaction(trans)
        ' Shows the loop bounds (last row and last column), not the cell that failed.
        ' Err.Description goes to the log.
        MessageBox.Show("row " & intTotalRow & " col " & intLastCol1)
        Errors.LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        ' Resume clears the error state and leaves through Exit_Handler, so callers never see the
        ' exception and must check blnUploadStatus.
        Resume Exit_Handler
    End Sub

    ''' <summary>
    ''' Prior-year counterpart of the method above, with the same parameters and flow. For the sheet
    ''' "DisclOfAdinalInfoTangibleAsset" it also stores three key values read from columns 1 to 3 of
    ''' each row.
    ''' </summary>
    Public Sub ImportPYDetailsOfTableTangible(ByVal strTableName As String, ByVal intRowIndex As Int16, ByVal intColumnIndex As Int16, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        ' Errors go to Err_Handler, which rolls back so the stored rows survive a failed import.
        On Error GoTo Err_Handler
        Dim daResources As SqlDataAdapter
        Dim dsResources As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim i, j As Integer
        Dim strTagName, strLabel, strHeader, strColName As String
        Dim strClassesOfTangibleAssetsAxis, strMember, strSubClassesOfTangibleAssetsAxis As String
        ' Reopens the shared connection when it is closed or broken, as in the CY method.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."
        ' Same delete filter as the CY method, with FY used for both YearDetail and FY.
        DRALETIX.StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And YearDetail = @FY And FY = @FY And ReportType = @ReportType"
        Dim ExecCommand As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ExecCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ExecCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        ExecCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        ' As in the CY method, this delete is rolled back if the import fails later.
        Dim trans As SqlTransaction = DRALETIX.cnDraleTix.BeginTransaction()
        ExecCommand.Transaction = trans
        ExecCommand.ExecuteNonQuery()

        ' Running inside the transaction after the delete, this returns no rows and gives the
        ' table's layout only.
        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @FY"
        daResources = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        daResources.SelectCommand.Transaction = trans
        daResources.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        daResources.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, String.Empty))
        daResources.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        daResources.Fill(dsResources, strTableName)
        dt = dsResources.Tables(strTableName)

        Dim intTotalRow As Integer = 0
        ' intLastRow = 0 falls back to the sheet's full height; a blank label then ends the loop.
        If intLastRow > 0 Then
            intTotalRow = intLastRow
        Else
            intTotalRow = Sheet.Rows.Count
        End If
        Dim intLastCol1 As Integer = intLastCol

        Dim intStatRow As Integer = intRowIndex
        For i = intStatRow To intTotalRow
            Dim blnCheckLocked As Boolean = False

            ' The label is the displayed text of column intHeaderCol, with quotes doubled for the
            ' Select filters.
            strLabel = Trim(CType(Sheet.Cells.Item(i, intHeaderCol), Microsoft.Office.Interop.Excel.Range).Text.ToString)
            strLabel = Replace(strLabel, "'", "''")
            If Not strLabel = "" Then
                If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'").Length > 0 Then
                    strTagName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strLabel.Trim & "'")(0).Item("ElementName")
                Else
                    ' As in the CY method, an unmatched label is reduced to ASCII letters, digits
                    ' and "^".
                    Dim regexWhiteSpace As New System.Text.RegularExpressions.Regex("\s")
                    Dim regexSpace As New System.Text.RegularExpressions.Regex(" ")
                    strTagName = regexWhiteSpace.Replace(strLabel, String.Empty)
                    strTagName = regexSpace.Replace(strLabel, String.Empty)
                    strTagName = strTagName.Trim
                    strTagName = Regex.Replace(strTagName, "[^A-Z^a-z^0-9]", "")
                End If

                ' Locked value ranges on these sheets mark rows that are not imported.
                If Sheet.Name = "DetailsOfBorrowings" Then
                    blnCheckLocked = Sheet.Range(String.Format("B{0}", CShort(i)), String.Format("K{0}", CShort(i))).Locked
                End If

                If Sheet.Name = "StatementOfChangesInReserves" Then
                    blnCheckLocked = Sheet.Range((String.Format("B{0}", CShort(i))), String.Format("D{0}", CShort(i))).Locked
                End If

                If Sheet.Name = "DisclOfSecondaryReportableSeg" And i = 24 Then
                    blnCheckLocked = True
                End If

                If Sheet.Name = "Classification Of Inventories" Then
                    blnCheckLocked = Sheet.Range(String.Format("B{0}", CShort(i)), String.Format("G{0}", CShort(i))).Locked
                End If

                ' For this sheet, columns 1 to 3 give the class axis, member and sub-class axis,
                ' each reduced to ASCII letters, digits and "^". They are read even on rows that
                ' are skipped later.
                If Sheet.Name = "DisclOfAdinalInfoTangibleAsset" Then

                    strClassesOfTangibleAssetsAxis = TRIM(CType(Sheet.Cells.Item(i, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                    strMember = TRIM(CType(Sheet.Cells.Item(i, 2), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                    strSubClassesOfTangibleAssetsAxis = TRIM(CType(Sheet.Cells.Item(i, 3), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                    strClassesOfTangibleAssetsAxis = Regex.Replace(strClassesOfTangibleAssetsAxis, "[^A-Z^a-z^0-9]", "")
                    strMember = Regex.Replace(strMember, "[^A-Z^a-z^0-9]", "")
                    strSubClassesOfTangibleAssetsAxis = Regex.Replace(strSubClassesOfTangibleAssetsAxis, "[^A-Z^a-z^0-9]", "")

                End If
                ' Tags ending in "abstract" (any case) produce no row.
                If Not UCase(Microsoft.VisualBasic.Right(strTagName, 8)) = "ABSTRACT" Then
                    If blnCheckLocked = False Then
                        dr = dt.NewRow
                        dr("CompanyID") = DRALETIX.intCompanyID
                        dr("FY") = DRALETIX.strFY
                        dr("YearDetail") = DRALETIX.strFY
                        dr("ReportType") = DRALETIX.intNatureOfReport
                        ' These three values are set before the value columns are copied, so a
                        ' value column mapped to the same table column would overwrite them.
                        If Sheet.Name = "DisclOfAdinalInfoTangibleAsset" Then
                            dr("ClassesOfTangibleAssetsAxis") = strClassesOfTangibleAssetsAxis
                            dr("MemberName") = strMember
                            dr("SubClassesOfTangibleAssetsAxis") = strSubClassesOfTangibleAssetsAxis

                        End If

                        Dim intHeadercolL As Integer = intRowHeader
                        ' Values go to table columns from index 5 onward, one per unskipped sheet
                        ' column, matched by position.
                        Dim intCol As Integer = 5
                        For j = intColumnIndex To intLastCol1
                            Dim blnCheckLocked1 As Boolean = False
                            strHeader = TRIM(CType(Sheet.Cells.Item(intHeadercolL, j), Microsoft.Office.Interop.Excel.Range).Text.ToString())

                            strHeader = Regex.Replace(strHeader, "[^A-Z^a-z]", "")

                            If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim & "'").Length > 0 Then
                                strHeader = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strHeader.Trim & "'")(0).Item("ElementName")
                            Else
                                Dim regex2 As New System.Text.RegularExpressions.Regex("\s")
                                Dim regex3 As New System.Text.RegularExpressions.Regex(" ")
                                strHeader = regex2.Replace(strHeader, String.Empty)
                                strHeader = regex3.Replace(strHeader, String.Empty)
                                strHeader = strHeader.Trim
                            End If

                            ' Columns 33 and 34 of "Subsidiary Information" and column 9 of
                            ' "DetailsOfNoncurrentInvestmentCY" are skipped without using up a
                            ' table column.
                            If Sheet.Name = "Subsidiary Information" And j = 33 Or Sheet.Name = "Subsidiary Information" And j = 34 Then
                                blnCheckLocked1 = True
                            End If

                            If Sheet.Name = "DetailsOfNoncurrentInvestmentCY" And j = 9 Then
                                blnCheckLocked1 = True
                            End If

                            If blnCheckLocked1 = False Then
                                ' Both branches write to the table column at position intCol; the
                                ' header comparison does not change the target.
                                strColName = dt.Columns(intCol).ColumnName
                                If strHeader = strColName Then
                                    dr.Item(strHeader) = CType(Sheet.Cells.Item(i, j), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                                Else
                                    dr.Item(strColName) = CType(Sheet.Cells.Item(i, j), Microsoft.Office.Interop.Excel.Range).Text.ToString()
                                End If
                                intCol = intCol + 1
                            End If

                        Next j
                        ' The resolved row tag is stored as ElementName or MemberName, depending
                        ' on the sheet.
                        If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                            dr("ElementName") = strTagName
                        End If

                        If Sheet.Name = "DisclOfClassesOfShareCapital" Then
                            dr("ElementName") = strTagName
                        End If

                        If Sheet.Name = "DetailsOfBorrowings" Then
                            dr("MemberName") = strTagName
                        End If

                        If Sheet.Name = "DisclosureOfDetailOfProdProp" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclOfPreproducingProperties" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "Loans And Advances" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "ClassOfLTermTradeRecbls" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "Classification Of Inventories" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclOfSholdMTFivePInComp" Then
                            dr("MemberName") = strTagName
                        End If

                        If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DetailOfContingentLiabilities" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DetOfManufAndTradedGoods" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                            dr("MemberName") = strTagName
                        End If
                        If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                            dr("MemberName") = strTagName
                        End If

                        If Sheet.Name = "DetailsOfLeasesTables" Then
                            dr("MemberName") = strTagName
                        End If

                        If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                            dr("MemberName") = strTagName
                        End If

                        ' Added rows are what Update inserts.
                        dt.Rows.Add(dr)

                    End If
                End If
            Else
                ' A blank label ends the import at this row.
                Label2.Text = ""
                Exit For
            End If
        Next i
        Dim AdapterCommand As New SqlCommandBuilder
        AdapterCommand = New SqlCommandBuilder(daResources)
        ' The insert is built from the select statement and, like it, must run inside the open
        ' transaction.
        daResources.InsertCommand = AdapterCommand.GetInsertCommand()
        daResources.InsertCommand.Transaction = trans
        ' Inserts all added rows. The commit then replaces the old rows with the new ones in one
        ' step.
        daResources.Update(dt)
        trans.Commit()
        blnUploadStatus = True
Exit_Handler:
        Exit Sub
Err_Handler:
        ' Rolls back the delete and any partial inserts. The message shows the loop bounds, not
        ' the failing cell.
        RollbackTransaction(trans)
        MessageBox.Show("row " & intTotalRow & " col " & intLastCol1)
        Errors.LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        ' Resume ends the method silently, so blnUploadStatus is the only sign that the import
        ' succeeded.
        Resume Exit_Handler
    End Sub

#End Region

#End Region

End Class
