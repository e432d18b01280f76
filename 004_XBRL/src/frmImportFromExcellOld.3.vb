' Replaces the rows for the current company, financial year and report type in a SQL Server table
' with values read from one Excel worksheet. ImportSchedule first deletes the old rows and then
' reads the now-empty set, both inside one transaction. It walks the sheet's label column from row
' 4, maps each label to an element name and builds one DataRow per element with current- and
' prior-year amounts and cell-comment footnotes. It inserts those rows through a command builder
' and then commits. It relies on shared state in DRALETIX (connection, company, year, report type,
' label and taxonomy tables) and on the form's Sheet, and sets blnUploadStatus only after a
' successful commit.
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strTableName names both the SQL table and the DataSet table; intIndex is not read anywhere
    ''' in the body.
    ''' </summary>
    Private Sub ImportSchedule(ByVal strTableName As String, ByVal intIndex As Int16)
        ' Any error jumps to L1, is logged, and the method returns without setting
        ' blnUploadStatus. A delete that has already run is rolled back.
        On Error GoTo L1
        Dim daSchedule As SqlDataAdapter
        Dim dsSchedules As New DataSet
        Dim dtSchedules As New DataTable
        Dim drSchedules As DataRow
        Dim tran As SqlTransaction = Nothing
        ' The shared connection is replaced with a new instance only when closed or broken; any
        ' other state is used as is.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' The delete, the select and the insert all share this transaction, so a failure at any
        ' step leaves the previous rows in place.
        tran = DRALETIX.cnDraleTix.BeginTransaction()
        ' The table name is bracket-quoted with any ] doubled so it cannot end the identifier
        ' early, while the filter values go as parameters; a null FY is sent as an empty string.
        DRALETIX.StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim DelCmd As New SqlClient.SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tran)
        DelCmd.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        DelCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        DelCmd.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        DelCmd.ExecuteNonQuery()
        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        daSchedule = New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' SqlClient rejects a command on a connection with a pending transaction unless it is
        ' enlisted. Because the delete already ran, Fill returns no rows and mainly gives
        ' dtSchedules the schema the command builder needs.
        daSchedule.SelectCommand.Transaction = tran
        daSchedule.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        daSchedule.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        daSchedule.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        daSchedule.Fill(dsSchedules, strTableName)
        dtSchedules = dsSchedules.Tables(strTableName)
        Dim row As Integer
        Dim intcount As Integer
        Dim strColumn1 As String, strColumn1Temp As String, strColumn As String = ""
        intcount = Sheet.Rows.Count
        ' Data starts at row 4. Sheet.Rows.Count is the worksheet's full row count, so in practice
        ' the loop stops at the first blank label in column 1.
        row = 4
        While row <= intcount
            strColumn = ""
            ' Text is the cell's displayed text. Single quotes are doubled because the label is
            ' later embedded in DataTable.Select filter strings.
            strColumn1Temp = Trim(Sheet.Cells(row, 1).Text.ToString)
            strColumn1Temp = Replace(strColumn1Temp, "'", "''")
            If strColumn1Temp <> "" Then
                ' " -  (Mandatory)" is exactly 15 characters, so "Revenue -  (Mandatory)" becomes
                ' "Revenue".
                If strColumn1Temp.EndsWith(" -  (Mandatory)") Then
                    strColumn1Temp = strColumn1Temp.Substring(0, strColumn1Temp.Length - 15)
                    strColumn1Temp = strColumn1Temp.Trim
                End If
                ' A label found among the standard labels is replaced by its ElementName; any
                ' other label is used as typed.
                If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strColumn1Temp.Trim & "'").Length > 0 Then
                    strColumn1 = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strColumn1Temp.Trim & "'")(0)("ElementName")
                Else
                    strColumn1 = strColumn1Temp.Trim
                End If
                ' For the four period suffixes (8, 8, 16 and 25 characters long), strColumn gets
                ' the base name for the taxonomy lookup while strColumn1, the stored ElementName,
                ' keeps the suffix. For example, "CashAndCashEquivalents-Opening" is looked up as
                ' "CashAndCashEquivalents" but stored in full.
                If strColumn1.EndsWith("-Opening") Then
                    strColumn = strColumn1.Substring(0, strColumn1.Length - 8)
                ElseIf strColumn1.EndsWith("-Closing") Then
                    strColumn = strColumn1.Substring(0, strColumn1.Length - 8)
                ElseIf strColumn1.EndsWith("-Brought Forward") Then
                    strColumn = strColumn1.Substring(0, strColumn1.Length - 16)
                ElseIf strColumn1.EndsWith("-Carried to Balance Sheet") Then
                    strColumn = strColumn1.Substring(0, strColumn1.Length - 25)
                Else
                    strColumn = strColumn1

                    ' Any other name is reduced to letters (the class also keeps ^), so "Other
                    ' Income (Net)" becomes "OtherIncomeNet", and both variables take the cleaned
                    ' name.
                    strColumn = Regex.Replace(strColumn, "[^A-Z^a-z]", "")
                    strColumn1 = strColumn
                End If
                ' A name that is empty after cleaning, such as a label made only of digits, ends
                ' the whole first pass, not just this row.
                If strColumn1 = "" Then
                    Exit While
                Else
                    ' Heading elements ending in Abstract or TextBlock, in any letter case,
                    ' produce no row.
                    If UCase(Microsoft.VisualBasic.Right(strColumn1, 8)) <> "ABSTRACT" And UCase(Microsoft.VisualBasic.Right(strColumn1, 9)) <> "TEXTBLOCK" Then
                        drSchedules = dtSchedules.NewRow
                        drSchedules("CompanyID") = DRALETIX.intCompanyID
                        drSchedules("FY") = DRALETIX.strFY
                        drSchedules("ElementName") = strColumn1
                        Trim(CStr(Sheet.Cells(row, 2).Value))
                        ' Elements not found in the taxonomy leave CYAmount and PYAmount unset, so
                        ' they insert as DBNull unless a sheet-specific rule below fills them.
                        If DRALETIX.dtTaxonomy.Select("ElementName ='" & strColumn.Trim & "'").Length > 0 Then
                            If DRALETIX.dtTaxonomy.Select("ElementName ='" & strColumn.Trim & "'")(0)("DataType") = "decimal" Or DRALETIX.dtTaxonomy.Select("ElementName ='" & strColumn.Trim & "'")(0)("DataType") = "monetary" Then
                                ' For decimal and monetary types, commas are removed and Val
                                ' converts the result, so "1,234.50" becomes 1234.5. Val stops at
                                ' the first non-numeric character, and a blank cell leaves the
                                ' column unset rather than 0.
                                If Replace(Trim(CStr(Sheet.Cells(row, 2).Value)), ",", "") <> "" Then
                                    drSchedules("CYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(row, 2).Value)), ",", ""))
                                End If
                                If Replace(Trim(CStr(Sheet.Cells(row, 3).Value)), ",", "") <> "" Then
                                    drSchedules("PYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(row, 3).Value)), ",", ""))
                                End If
                            Else
                                ' For other data types, the raw cell value is stored unconverted
                                ' and is skipped when empty.
                                If IIf(Sheet.Cells(row, 2).Value = Nothing, "", Sheet.Cells(row, 2).Value).ToString <> "" Then
                                    drSchedules("CYAmount") = IIf(Sheet.Cells(row, 2).Value = Nothing, "", Sheet.Cells(row, 2).Value)
                                End If
                                If IIf(Sheet.Cells(row, 3).Value = Nothing, "", Sheet.Cells(row, 3).Value).ToString <> "" Then
                                    drSchedules("PYAmount") = IIf(Sheet.Cells(row, 3).Value = Nothing, "", Sheet.Cells(row, 3).Value)
                                End If
                            End If
                        End If
                        ' These sheet-specific rules run after the taxonomy branch and overwrite
                        ' any converted amount with the raw cell value.
                        If Sheet.Name = "Earnings Per Share" And strColumn1 = "ProfitLossForPeriodTotal" Then
                            If IIf(Sheet.Cells(row, 2).Value = Nothing, "", Sheet.Cells(row, 2).Value).ToString <> "" Then
                                drSchedules("CYAmount") = IIf(Sheet.Cells(row, 2).Value = Nothing, "", Sheet.Cells(row, 2).Value)
                            End If
                            If IIf(Sheet.Cells(row, 3).Value = Nothing, "", Sheet.Cells(row, 3).Value).ToString <> "" Then
                                drSchedules("PYAmount") = IIf(Sheet.Cells(row, 3).Value = Nothing, "", Sheet.Cells(row, 3).Value)
                            End If
                        End If
                        ' On this sheet, rows 5 and 6 are chosen by position, whatever element
                        ' name they carry.
                        If Sheet.Name = "EffectsOfChangesInForgExchRates" And (row = 5 Or row = 6) Then
                            If IIf(Sheet.Cells(row, 2).Value = Nothing, "", Sheet.Cells(row, 2).Value).ToString <> "" Then
                                drSchedules("CYAmount") = IIf(Sheet.Cells(row, 2).Value = Nothing, "", Sheet.Cells(row, 2).Value)
                            End If
                            If IIf(Sheet.Cells(row, 3).Value = Nothing, "", Sheet.Cells(row, 3).Value).ToString <> "" Then
                                drSchedules("PYAmount") = IIf(Sheet.Cells(row, 3).Value = Nothing, "", Sheet.Cells(row, 3).Value)
                            End If
                        End If
                        drSchedules("ReportType") = DRALETIX.intNatureOfReport
                        ' Cell comments become footnotes, and a cell without a comment gives "".
                        drSchedules("FootNotesCY") = CStr(If(Sheet.Cells(row, 2).Comment Is Nothing, "", Sheet.Cells(row, 2).Comment.Text()))
                        drSchedules("FootNotesPY") = CStr(If(Sheet.Cells(row, 3).Comment Is Nothing, "", Sheet.Cells(row, 3).Comment.Text()))
                        dtSchedules.Rows.Add(drSchedules)
                    End If
                End If
            Else
                ' A blank label in column 1 clears the status text and ends the first pass.
                Label2.Text = ""
                Exit While
            End If
            row = row + 1
        End While
        ' The horizontal balance sheet has a second block with labels in column 4 and amounts in
        ' columns 5 and 6. It is also read from row 4 and added to the same table.
        If strTableName = "BalanceSheetHorizontal" Then
            intcount = Sheet.Rows.Count
            row = 4
            While row <= intcount
                ' Unlike the first pass, this pass does no Mandatory stripping, no period-suffix
                ' or letter cleaning, and no TextBlock filtering.
                strColumn1Temp = Trim(Sheet.Cells(row, 4).Text.ToString)
                strColumn1Temp = Replace(strColumn1Temp, "'", "''")
                If strColumn1Temp = "" Then
                    Exit While
                Else
                    If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strColumn1Temp.Trim & "'").Length > 0 Then
                        strColumn1 = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & strColumn1Temp.Trim & "'")(0)("ElementName")
                    Else
                        strColumn1 = strColumn1Temp.Trim
                    End If
                    If strColumn1 = "" Then
                        Exit While
                    Else
                        If UCase(Microsoft.VisualBasic.Right(strColumn1, 8)) <> "ABSTRACT" Then
                            drSchedules = dtSchedules.NewRow
                            drSchedules("CompanyID") = DRALETIX.intCompanyID
                            drSchedules("FY") = DRALETIX.strFY
                            drSchedules("ElementName") = strColumn1
                            Trim(CStr(Sheet.Cells(row, 5).Value))
                            If DRALETIX.dtTaxonomy.Select("ElementName ='" & strColumn1.Trim & "'").Length > 0 Then
                                If DRALETIX.dtTaxonomy.Select("ElementName ='" & strColumn1.Trim & "'")(0)("DataType") = "decimal" Or DRALETIX.dtTaxonomy.Select("ElementName ='" & strColumn1.Trim & "'")(0)("DataType") = "monetary" Then
                                    ' Here numeric amounts are always assigned, so a blank cell
                                    ' becomes 0 through Val("") rather than DBNull.
                                    drSchedules("CYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(row, 5).Value)), ",", ""))
                                    drSchedules("PYAmount") = Val(Replace(Trim(CStr(Sheet.Cells(row, 6).Value)), ",", ""))
                                Else
                                    drSchedules("CYAmount") = Sheet.Cells(row, 5).Value
                                    drSchedules("PYAmount") = Sheet.Cells(row, 6).Value
                                End If
                            Else
                                ' Elements missing from the taxonomy store the raw cell values.
                                drSchedules("CYAmount") = Sheet.Cells(row, 5).Value
                                drSchedules("PYAmount") = Sheet.Cells(row, 6).Value
                            End If
                            drSchedules("ReportType") = DRALETIX.intNatureOfReport
                            drSchedules("FootNotesCY") = CStr(If(Sheet.Cells(row, 5).Comment Is Nothing, "", Sheet.Cells(row, 5).Comment.Text()))
                            drSchedules("FootNotesPY") = CStr(If(Sheet.Cells(row, 6).Comment Is Nothing, "", Sheet.Cells(row, 6).Comment.Text()))
                            dtSchedules.Rows.Add(drSchedules)
                        End If
                    End If
                End If
                row = row + 1
            End While
        End If
        ' The builder derives an INSERT command from the select text. That generated command has
        ' to be given the transaction explicitly, and Update then inserts each Added row.
        Dim cmd As New SqlCommandBuilder(daSchedule)
        cmd.GetInsertCommand().Transaction = tran
        daSchedule.Update(dtSchedules)
        tran.Commit()
        ' Clearing tran after the commit keeps the cleanup at L0 from rolling back a transaction
        ' that is already committed.
        tran = Nothing

        blnUploadStatus = True
L0:
        ' L0 is reached both on success and, through Resume L0, after an error, and only a
        ' still-pending transaction is rolled back. tran is cleared before Rollback, so if
        ' Rollback itself raises, the second pass through L1 and L0 finds Nothing and exits.
        If tran IsNot Nothing Then
            Dim tranPending As SqlTransaction = tran
            tran = Nothing
            tranPending.Rollback()
        End If
        Exit Sub
L1:
        ' The second argument is a fixed location label passed to the error log.
        Errors.LogError(Err.Description, "frmImportFromExcel _ btnSave_Click")
        Resume L0
    End Sub
End Class
