' Reads a block of prior-year figures from the current Excel worksheet (Sheet) into the named
' database table, replacing whatever that table held for the same company, year detail, financial
' year and report type. Inside one transaction on the shared connection cnDraleTix it deletes the
' matching rows, then fills the now-empty set to get the table's schema, then builds one DataRow
' per labelled sheet row, then inserts every row through a command builder and commits. Row labels
' and column headers are turned into element names through dtLabelDefination, and sheet columns go
' into table columns by position. The worksheet's name switches on extra handling, and any error
' rolls the whole import back and is logged.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

#Region "Import Data"
    '============================================================================================
    Public Sub ImportPYDetailsOfTable(ByVal strTableName As String, ByVal intRowIndex As Short, ByVal intColumnIndex As Short, ByVal intRowHeader As Integer, ByVal intLastCol As Integer, Optional ByVal intLastRow As Integer = 0, Optional ByVal intHeaderCol As Integer = 1)
        '-----------------------------------------------------------------------------------------------------
        'Date Created 31/10/2010
        'Purpose Import PY Data in the given Table
        '-------------------------------------------------------------------------------------------------------------
        On Error GoTo L1
        Dim Cmd1 As SqlCommand
        Dim Cmdbuilder As SqlCommandBuilder
        Dim Da As SqlDataAdapter

        Dim Ds As New DataSet
        Dim Dataro As DataRow
        Dim Dt As New DataTable

        Dim introw As Integer
        Dim intCol As Integer
        Dim rowHeading As Integer

        Dim strFlow As String
        Dim strField As String
        Dim strFieldName As String

        Dim blnContinue As Boolean
        Dim trn As SqlTransaction = Nothing

        ' Reuses the shared connection when it is usable and reopens it only when closed or
        ' broken, because the transaction below needs an open connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The delete, the select and the inserts all run on this one transaction, so the old rows
        ' are gone only if the new rows are stored as well.
        trn = cnDraleTix.BeginTransaction()

        Label2.Text = "Importing Data " & strTableName & ".........."

        ' Brackets are escaped by doubling so that a table name containing "]" still forms one
        ' quoted identifier. The filter values are passed as parameters, and a Nothing year or FY
        ' becomes "".
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType"

        Cmd1 = New SqlCommand(StrSql, cnDraleTix, trn)
        Cmd1.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Cmd1.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        Cmd1.Parameters.AddWithValue("@FY", If(strFY, ""))
        Cmd1.Parameters.AddWithValue("@ReportType", intNatureOfReport)

        Cmd1.ExecuteNonQuery()

        ' The select runs after the delete inside the same transaction, so it matches no rows. It
        ' still gives Fill the table's columns, which are needed to build new rows and the insert
        ' command.
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail"


        Da = New SqlDataAdapter(StrSql, cnDraleTix)
        Da.SelectCommand.Transaction = trn
        Da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        Da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strPreviousYear, ""))
        Da.Fill(Ds, strTableName)
        Dt = Ds.Tables(strTableName)


        '-------------------------------------------------------------------------------------------------------------
        Dim lRow As Integer = 0
        ' With no last row given, the loop may run to the sheet's full row count, but it stops at
        ' the first blank label, so a trailing gap ends the import.
        If intLastRow > 0 Then
            lRow = intLastRow
        Else
            lRow = Sheet.Rows.Count
        End If

        Dim lCol As Integer = intLastCol


        Dim strFieldLookupValue As String
        Dim cntElement As Integer


        For introw = intRowIndex To lRow
            blnContinue = False
            ' Column intHeaderCol holds each row's label. Single quotes are doubled because the
            ' label is placed inside a quoted DataTable.Select filter, and the share capital
            ' branch undoes this later.
            strFlow = Trim(Sheet.Cells.Item(introw, intHeaderCol).Text.ToString)
            strFlow = Replace(strFlow, "'", "''")

            If strFlow = "" Then
                Label2.Text = ""
                Exit For
            End If

            ' A label found in dtLabelDefination as a StandardLabel maps to that entry's
            ' ElementName. Otherwise the element name is built from the label text itself.
            If dtLabelDefination.Select("StandardLabel ='" & strFlow.Trim & "'").Length > 0 Then
                strField = dtLabelDefination.Select("StandardLabel ='" & strFlow.Trim & "'")(0).Item("ElementName")
            Else


                Dim objreg As New System.Text.RegularExpressions.Regex("\s")
                Dim objreg1 As New System.Text.RegularExpressions.Regex(" ")

                strField = objreg.Replace(strFlow, String.Empty)
                strField = objreg1.Replace(strFlow, String.Empty)

                strField = strField.Trim
                strField = System.Text.RegularExpressions.Regex.Replace(strField, "[^A-Z^a-z^0-9]", "")


            End If

            'Work
            If UCase(Microsoft.VisualBasic.Right(strField, 8)) <> "ABSTRACT" And UCase(Microsoft.VisualBasic.Right(strField, 9)) <> "TEXTBLOCK" Then
                If blnContinue = False Then
                    Dataro = Dt.NewRow
                    Dataro("CompanyID") = intCompanyID
                    Dataro("FY") = If(strFY, "")
                    Dataro("YearDetail") = If(strPreviousYear, "")
                    Dataro("ReportType") = intNatureOfReport

                    rowHeading = intRowHeader
                    ' Sheet values are placed positionally, starting at table column index 5. Each
                    ' sheet column that is not skipped takes the next table column, so the third
                    ' such column fills column 7.
                    cntElement = 5
                    For intCol = intColumnIndex To lCol
                        Dim blnMatchPoint As Boolean = False

                        ' The header cell is reduced to letters, digits and caret before the
                        ' lookup, so the lookup and the fallback both work on the cleaned text.
                        strFieldLookupValue = Trim(Sheet.Cells.Item(rowHeading, intCol).Text.ToString)
                        strFieldLookupValue = System.Text.RegularExpressions.Regex.Replace(strFieldLookupValue, "[^A-Z^a-z^0-9]", "")
                        If dtLabelDefination.Select("StandardLabel ='" & strFieldLookupValue.Trim & "'").Length > 0 Then
                            strFieldLookupValue = dtLabelDefination.Select("StandardLabel ='" & strFieldLookupValue.Trim & "'")(0).Item("ElementName")
                        Else


                            Dim objreg As New System.Text.RegularExpressions.Regex("\s")
                            Dim objreg1 As New System.Text.RegularExpressions.Regex(" ")

                            strFieldLookupValue = objreg.Replace(strFieldLookupValue, String.Empty)
                            strFieldLookupValue = objreg1.Replace(strFieldLookupValue, String.Empty)

                            strFieldLookupValue = strFieldLookupValue.Trim


                        End If

                        ' And binds tighter than Or, so this means Subsidiary Information at
                        ' column 33 or at column 34. A skipped column takes no value and does not
                        ' advance cntElement.
                        If Sheet.Name = "Subsidiary Information" And intCol = 33 Or Sheet.Name = "Subsidiary Information" And intCol = 34 Then
                            blnMatchPoint = True
                        End If

                        If Sheet.Name = "DetailsOfNoncurrentInvestmentPY" And intCol = 9 Then 'Quoted Col
                            blnMatchPoint = True
                        End If

                        If blnMatchPoint = False Then

                            ' If the sheet has more unskipped columns than the table has columns
                            ' from index 5 onward, this index fails. The error then goes to L1 and
                            ' the whole import is rolled back.
                            strFieldName = Dt.Columns(cntElement).ColumnName
                            ' Both branches write the same positional column, because a matching
                            ' header equals strFieldName. The header only decides which name is
                            ' used to address the column.
                            If strFieldLookupValue = strFieldName Then
                                ' The cell's displayed Text is stored. For the sheets tested
                                ' below, an empty Text falls back to the cell's raw Value when
                                ' that Value is not Nothing.
                                Dataro(strFieldLookupValue) = Sheet.Cells.Item(introw, intCol).Text.ToString
                                If Sheet.Name = "Loans And Advances" And Dataro(strFieldLookupValue) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldLookupValue) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If
                                If Sheet.Name = "DetailsOfBorrowings" And Dataro(strFieldLookupValue) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldLookupValue) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If

                                If Sheet.Name = "DisclOfSholdMTFivePInComp" And Dataro(strFieldLookupValue) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldLookupValue) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If

                                If Sheet.Name = "DisclOfClassesOfShareCapital" And Dataro(strFieldLookupValue) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldLookupValue) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If
                            Else
                                Dataro(strFieldName) = Sheet.Cells.Item(introw, intCol).Text.ToString
                                If Sheet.Name = "Loans And Advances" And Dataro(strFieldName) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldName) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If
                                If Sheet.Name = "DetailsOfBorrowings" And Dataro(strFieldName) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldName) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If

                                If Sheet.Name = "DisclOfSholdMTFivePInComp" And Dataro(strFieldName) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldName) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If

                                If Sheet.Name = "DisclOfClassesOfShareCapital" And Dataro(strFieldName) = "" Then
                                    If Not IsNothing(Sheet.Cells.Item(introw, intCol).Value) Then
                                        Dataro(strFieldName) = Sheet.Cells.Item(introw, intCol).Value.ToString
                                    End If
                                End If

                            End If

                            ' On these two sheets the MemberName column takes the row's element
                            ' name rather than the cell value written above.
                            If Sheet.Name = "DisclOfSholdMTFivePInComp" And strFieldName = "MemberName" Then
                                Dataro("MemberName") = strField
                            End If

                            If Sheet.Name = "DisclOfPreproducingProperties" And strFieldName = "MemberName" Then
                                Dataro("MemberName") = strField
                            End If
                            ' The counter advances only for columns that were written, which keeps
                            ' the next sheet column aligned with the next table column.
                            cntElement = cntElement + 1
                        End If
                    Next
                End If
                ' On the share capital sheet, a label ending in "*" keeps the marker. Opening or
                ' closing rows store the label as typed; others
                ' get " *" appended, e.g. "Equityshares *".
                If Sheet.Name = "DisclOfClassesOfShareCapital" Then
                    If UCase(Microsoft.VisualBasic.Right(strFlow, 1)) = "*" Then
                        If UCase(Microsoft.VisualBasic.Right(strField, 7)) = "OPENING" Or UCase(Microsoft.VisualBasic.Right(strField, 7)) = "CLOSING" Then
                            ' Undoes the quote doubling from the filter step, so the label is
                            ' stored exactly as typed.
                            strField = Replace(strFlow, "''", "'")
                        Else
                            strField = strField & " *"
                        End If
                    End If
                    ' ElementName is written for every row on this sheet, whether or not the label
                    ' had the marker.
                    Dataro("ElementName") = strField
                End If

                If Sheet.Name = "Loans And Advances" Then
                    ' On this sheet the row label becomes the time-period member. The two cells to
                    ' the right of the label column give the member name and the security
                    ' classification, each stripped to letters, digits and caret.
                    Dataro("ClassificationBasedOnTimePeriodMember") = strField
                    Dim strMemberName As String = Trim(Sheet.Cells.Item(introw, intHeaderCol + 1).Text.ToString)
                    strMemberName = System.Text.RegularExpressions.Regex.Replace(strMemberName, "[^A-Z^a-z^0-9]", "")
                    Dataro("MemberName") = strMemberName
                    Dim strClassificationOfAssetsBasedOnSecurityMember As String = Trim(Sheet.Cells.Item(introw, intHeaderCol + 2).Text.ToString)
                    strClassificationOfAssetsBasedOnSecurityMember = System.Text.RegularExpressions.Regex.Replace(strClassificationOfAssetsBasedOnSecurityMember, "[^A-Z^a-z^0-9]", "")
                    Dataro("ClassificationOfAssetsBasedOnSecurityMember") = strClassificationOfAssetsBasedOnSecurityMember
                End If

                ' The sheets from here on each copy the row's element name into one fixed column,
                ' ElementName or MemberName, so each stored row can be identified by its label.
                If Sheet.Name = "DisclosureOfBreakupOfProvisions" Then
                    Dataro("ElementName") = strField
                End If

                If Sheet.Name = "DisclosureOfDetailOfProdProp" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "DisclOfPreproducingProperties" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "ClassOfLTermTradeRecbls" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "Classification Of Inventories" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "DtlTablesOnAddInfoProfilAndLoss" Then
                    Dataro("MemberName") = strField
                End If
                If Sheet.Name = "DisclImpmtLoss&RevOfImpmtLoss" Then
                    Dataro("MemberName") = strField
                End If


                If Sheet.Name = "DetailOfContingentLiabilities" Then
                    Dataro("MemberName") = strField
                End If
                If Sheet.Name = "DetOfManufAndTradedGoods" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "DisclosureOfDefinedBenefitPlans" Then
                    Dataro("MemberName") = strField
                End If


                If Sheet.Name = "DisclOfRevAsstBasedOnLocation" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "DetailsOfLeasesTables" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "DisclOfPrimaryReportableSeg" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "DisclOfSecondaryReportableSeg" Then
                    Dataro("MemberName") = strField
                End If

                If Sheet.Name = "StatementOfChangesInReserves" Then
                    Dataro("MemberName") = strField
                End If
                ' A row is added only when its label passed the ABSTRACT/TEXTBLOCK test, so
                ' heading rows leave no record.
                Dt.Rows.Add(Dataro)
            End If
        Next

        Cmdbuilder = New SqlCommandBuilder
        ' The builder derives the insert command from the adapter's SELECT. The command must be
        ' given the transaction, because the connection has a pending local transaction and
        ' commands without it are refused.
        Cmdbuilder = New SqlCommandBuilder(Da)
        Da.InsertCommand = Cmdbuilder.GetInsertCommand()
        Da.InsertCommand.Transaction = trn
        ' Every row was created with NewRow and added, so Update issues only inserts, one per row.
        Da.Update(Dt)
        trn.Commit()
        ' The upload flag is set only after a successful commit, and an error skips it.
        blnUploadStatus = True

L0:
        Exit Sub
' Any error lands here after the delete may already have run. The transaction is rolled back, so
' this year's rows for the table are kept as they were.
L1:
        ' The transaction is rolled back only while it is still open. After a commit or rollback
        ' its Connection is Nothing.
        If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
        ' The numbers shown are the loop bounds, not the cell being read when the error occurred.
        MessageBox.Show("row " & lRow & " col " & lCol)
        LogError(Err.Description, "frmImportFromExcell _ ImportPYDetailsOfShareCapital")
        ' Resuming at L0 clears the error and leaves the routine, so the caller sees no exception.
        ' blnUploadStatus is not set by this routine on this path.
        Resume L0
    End Sub
    '======================================================================================================


#End Region
End Class
