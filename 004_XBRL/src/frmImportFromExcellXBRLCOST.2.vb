' Imports one worksheet of an Excel workbook into a SQL Server table for the current company,
' financial year and report type, replacing the rows already stored there. ImportSchedule opens
' the shared connection if needed. Inside one transaction it deletes the existing rows, reads the
' table's schema, then walks the sheet from row 4, turning each labelled row into a new DataRow.
' Labels are mapped to element names through DRALETIX.dtLabelDefination, and DRALETIX.dtTaxonomy
' decides whether the current- and prior-year cells are parsed as numbers or kept as they are. The
' rows are inserted through a command builder and the transaction is committed; Sheet must already
' refer to the worksheet being read.
Imports Microsoft.Office.Interop
Imports System.Data.SqlClient
Partial Public Class frmImportFromExcellXBRLCOST
    Inherits System.Windows.Forms.Form

    Private Sub ImportSchedule(ByVal strTableName As String, ByVal intIndex As Int16)
        ' Any failure jumps to L1, is logged and swallowed. The delete below is rolled back with
        ' the rest of the import, so rows already removed are restored.
        On Error GoTo L1
        Dim Objadp As SqlDataAdapter
        Dim objDs As New DataSet()
        Dim objdt As New DataTable()
        Dim rw As DataRow
        Dim i As Int32
        Dim ElementName As String
        Dim StandardLabel As String
        Dim strgElementName As String
        Dim trn As SqlTransaction = Nothing
        ' A closed or broken shared connection is replaced with a new one built from the
        ' registered connection string, so every later command in this import runs on an open
        ' connection.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString) : DRALETIX.cnDraleTix.Open()
        ' SqlClient rejects a command on a connection with a pending local transaction unless the
        ' command carries that transaction, which is why the delete, select and insert commands
        ' are each given trn.
        trn = DRALETIX.cnDraleTix.BeginTransaction()
        Label2.Text = "Importing Data " & strTableName & ".........."
        ' Any closing bracket in the table name is doubled so the name stays inside its brackets.
        ' A missing FY is sent as an empty string rather than null.
        DRALETIX.StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString

        Dim cmdDEL As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trn)
        cmdDEL.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmdDEL.ExecuteNonQuery()

        ' This runs after the delete in the same transaction, so it returns no rows for this
        ' company, year and report type. It serves to give objdt its columns and the adapter a
        ' select command for the command builder.
        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID =" & DRALETIX.intCompanyID.ToString & " And FY = @FY And ReportType = " & DRALETIX.intNatureOfReport.ToString

        Objadp = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Objadp.SelectCommand.Transaction = trn
        Objadp.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Objadp.Fill(objDs, strTableName)
        objdt = objDs.Tables(strTableName)

        ' Reading starts at row 4 and normally ends at the first row whose column A label is
        ' blank, not at the sheet's full row count.
        For i = 4 To Sheet.Rows.Count Step 1
            strgElementName = ""
            StandardLabel = Trim(CType(Sheet.Cells(i, 1), Excel.Range).Text.ToString)
            StandardLabel = Replace(StandardLabel, "'", "''")
            If StandardLabel <> "" Then

                ' The marker is 15 characters long (" -  (Mandatory)"), so "Revenue -
                ' (Mandatory)" becomes "Revenue".
                If StandardLabel.EndsWith(" -  (Mandatory)") Then
                    StandardLabel = StandardLabel.Substring(0, StandardLabel.Length - 15)
                    StandardLabel = StandardLabel.Trim
                End If

                ' A label with no entry in the label definitions is used as the element name
                ' itself.
                If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & StandardLabel.Trim & "'").Length > 0 Then
                    ElementName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & StandardLabel.Trim & "'")(0)("ElementName")
                Else
                    ElementName = StandardLabel.Trim
                End If

                ' The period suffix is stripped only for the taxonomy lookup. For example,
                ' "X-Brought Forward" (16-character suffix) is looked up as "X", while the row
                ' keeps the full name.
                If ElementName.EndsWith("-Opening") Then
                    strgElementName = ElementName.Substring(0, ElementName.Length - 8)
                ElseIf ElementName.EndsWith("-Closing") Then
                    strgElementName = ElementName.Substring(0, ElementName.Length - 8)
                ElseIf ElementName.EndsWith("-Brought Forward") Then
                    strgElementName = ElementName.Substring(0, ElementName.Length - 16)
                ElseIf ElementName.EndsWith("-Carried to Balance Sheet") Then
                    strgElementName = ElementName.Substring(0, ElementName.Length - 25)
                Else
                    strgElementName = ElementName
                End If

                If ElementName = "" Then
                    Exit For
                Else
                    ' Names ending in "abstract" in any case are heading rows and get no database
                    ' row, but reading continues with the next row.
                    If UCase(Microsoft.VisualBasic.Right(ElementName, 8)) <> "ABSTRACT" Then
                        rw = objdt.NewRow
                        rw("CompanyID") = DRALETIX.intCompanyID
                        rw("FY") = (DRALETIX.strFY)
                        rw("ElementName") = Replace(ElementName, "''", "'")
                        Trim(CStr(CType(Sheet.Cells(i, 2), Excel.Range).Value))
                        ' If the element is not in the taxonomy, this loop sets no amounts,
                        ' leaving CYAmount and PYAmount null unless one of the sheet-specific
                        ' cases below applies.
                        If DRALETIX.dtTaxonomy.Select("ElementName ='" & strgElementName.Trim & "'").Length > 0 Then
                            If DRALETIX.dtTaxonomy.Select("ElementName ='" & strgElementName.Trim & "'")(0)("DataType") = "decimal" Or DRALETIX.dtTaxonomy.Select("ElementName ='" & strgElementName.Trim & "'")(0)("DataType") = "monetary" Then
                                ' For decimal or monetary elements, commas are removed and Val
                                ' parses the text, so "1,234.50" is stored as 1234.5. A blank cell
                                ' leaves the column null.
                                If Replace(Trim(CStr(CType(Sheet.Cells(i, 2), Excel.Range).Value)), ",", "") <> "" Then
                                    rw("CYAmount") = Val(Replace(Trim(CStr(CType(Sheet.Cells(i, 2), Excel.Range).Value)), ",", ""))
                                End If
                                If Replace(Trim(CStr(CType(Sheet.Cells(i, 3), Excel.Range).Value)), ",", "") <> "" Then
                                    rw("PYAmount") = Val(Replace(Trim(CStr(CType(Sheet.Cells(i, 3), Excel.Range).Value)), ",", ""))
                                End If
                            Else

                                ' Other data types keep the cell's raw value. Only a value whose
                                ' text is non-empty is written.
                                If IIf(CType(Sheet.Cells(i, 2), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 2), Excel.Range).Value).ToString <> "" Then
                                    rw("CYAmount") = IIf(CType(Sheet.Cells(i, 2), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 2), Excel.Range).Value)
                                End If

                                If IIf(CType(Sheet.Cells(i, 3), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 3), Excel.Range).Value).ToString <> "" Then
                                    rw("PYAmount") = IIf(CType(Sheet.Cells(i, 3), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 3), Excel.Range).Value)
                                End If
                            End If
                        End If

                        ' On the Earnings Per Share sheet, the ProfitLossForPeriod-Total row
                        ' always takes the raw cell values, overwriting any parsed amount set
                        ' above.
                        If Sheet.Name = "Earnings Per Share" And ElementName = "ProfitLossForPeriod-Total" Then
                            If IIf(CType(Sheet.Cells(i, 2), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 2), Excel.Range).Value).ToString <> "" Then
                                rw("CYAmount") = IIf(CType(Sheet.Cells(i, 2), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 2), Excel.Range).Value)
                            End If
                            If IIf(CType(Sheet.Cells(i, 3), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 3), Excel.Range).Value).ToString <> "" Then
                                rw("PYAmount") = IIf(CType(Sheet.Cells(i, 3), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 3), Excel.Range).Value)
                            End If
                        End If

                        ' On the EffectsOfChangesInForgExchRates sheet, rows 5 and 6 likewise take
                        ' raw cell values regardless of data type.
                        If Sheet.Name = "EffectsOfChangesInForgExchRates" And (i = 5 Or i = 6) Then
                            If IIf(CType(Sheet.Cells(i, 2), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 2), Excel.Range).Value).ToString <> "" Then
                                rw("CYAmount") = IIf(CType(Sheet.Cells(i, 2), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 2), Excel.Range).Value)
                            End If
                            If IIf(CType(Sheet.Cells(i, 3), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 3), Excel.Range).Value).ToString <> "" Then
                                rw("PYAmount") = IIf(CType(Sheet.Cells(i, 3), Excel.Range).Value = Nothing, "", CType(Sheet.Cells(i, 3), Excel.Range).Value)
                            End If
                        End If

                        rw("ReportType") = DRALETIX.intNatureOfReport
                        ' Excel cell comments on the amount cells become the footnotes; a cell
                        ' without a comment gives an empty string.
                        rw("FootNotesCY") = CStr(If(CType(Sheet.Cells(i, 2), Excel.Range).Comment Is Nothing, "", CType(Sheet.Cells(i, 2), Excel.Range).Comment.Text()))
                        rw("FootNotesPY") = CStr(If(CType(Sheet.Cells(i, 3), Excel.Range).Comment Is Nothing, "", CType(Sheet.Cells(i, 3), Excel.Range).Comment.Text()))
                        objdt.Rows.Add(rw)
                    End If
                End If
            Else
                Label2.Text = ""
                Exit For
            End If
        Next

        ' The horizontal balance sheet has a second block in columns D to F, read the same way
        ' until its first blank label. Here the mandatory marker and period suffixes are not
        ' stripped. A blank numeric cell becomes 0 through Val, and an element missing from the
        ' taxonomy still gets its raw values.
        If strTableName = "BalanceSheetHorizontal" Then
            For i = 4 To Sheet.Rows.Count Step 1
                StandardLabel = Trim(CType(Sheet.Cells(i, 4), Excel.Range).Text.ToString)
                StandardLabel = Replace(StandardLabel, "'", "''")
                If StandardLabel = "" Then Exit For
                If DRALETIX.dtLabelDefination.Select("StandardLabel ='" & StandardLabel.Trim & "'").Length > 0 Then
                    ElementName = DRALETIX.dtLabelDefination.Select("StandardLabel ='" & StandardLabel.Trim & "'")(0)("ElementName")
                Else
                    ElementName = StandardLabel.Trim
                End If

                If ElementName = "" Then
                    Exit For
                Else
                    If UCase(Microsoft.VisualBasic.Right(ElementName, 8)) <> "ABSTRACT" Then
                        rw = objdt.NewRow
                        rw("CompanyID") = DRALETIX.intCompanyID
                        rw("FY") = (DRALETIX.strFY)
                        rw("ElementName") = Replace(ElementName, "''", "'")
                        Trim(CStr(CType(Sheet.Cells(i, 5), Excel.Range).Value))
                        If DRALETIX.dtTaxonomy.Select("ElementName ='" & ElementName.Trim & "'").Length > 0 Then
                            If DRALETIX.dtTaxonomy.Select("ElementName ='" & ElementName.Trim & "'")(0)("DataType") = "decimal" Or DRALETIX.dtTaxonomy.Select("ElementName ='" & ElementName.Trim & "'")(0)("DataType") = "monetary" Then
                                rw("CYAmount") = Val(Replace(Trim(CStr(CType(Sheet.Cells(i, 5), Excel.Range).Value)), ",", ""))
                                rw("PYAmount") = Val(Replace(Trim(CStr(CType(Sheet.Cells(i, 6), Excel.Range).Value)), ",", ""))
                            Else
                                rw("CYAmount") = CType(Sheet.Cells(i, 5), Excel.Range).Value
                                rw("PYAmount") = CType(Sheet.Cells(i, 6), Excel.Range).Value
                            End If
                        Else
                            rw("CYAmount") = CType(Sheet.Cells(i, 5), Excel.Range).Value
                            rw("PYAmount") = CType(Sheet.Cells(i, 6), Excel.Range).Value
                        End If
                        rw("ReportType") = DRALETIX.intNatureOfReport
                        rw("FootNotesCY") = CStr(If(CType(Sheet.Cells(i, 5), Excel.Range).Comment Is Nothing, "", CType(Sheet.Cells(i, 5), Excel.Range).Comment.Text()))
                        rw("FootNotesPY") = CStr(If(CType(Sheet.Cells(i, 6), Excel.Range).Comment Is Nothing, "", CType(Sheet.Cells(i, 6), Excel.Range).Comment.Text()))
                        objdt.Rows.Add(rw)
                    End If
                End If
            Next

        End If
        Dim objCB As New SqlCommandBuilder
        objCB = New SqlCommandBuilder(Objadp)
        ' Every row in objdt was added by this method, so Update issues only the builder's insert
        ' command, which must carry the transaction like the others.
        objCB.GetInsertCommand().Transaction = trn

        'Update the table by calling the update method of the adapter with dataset
        Objadp.Update(objdt)
        trn.Commit()
        ' Set on success and reset to False on failure.
        blnUploadStatus = True
L0:
        Exit Sub
L1:
        ' The log entry uses a fixed source label whatever table was being imported.
        Errors.LogError(Err.Description, "frmImportFromExcel _ btnSave_Click")
        blnUploadStatus = False
        RollbackTransaction(trn)
        ' Resume clears the error state and leaves through L0, so the caller sees only
        ' blnUploadStatus.
        Resume L0
    End Sub

End Class
