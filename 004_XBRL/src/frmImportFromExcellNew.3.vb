' Imports one Excel worksheet into a database table for the current company, financial year and
' report type, replacing whatever rows were already stored under that key. It walks the sheet from
' row 3, turns each column-1 label into an element name through the label-definition table, and
' checks that name's data type in the taxonomy table to decide whether the amounts are parsed as
' numbers or copied as they are. For the BalanceSheetHorizontal table, a second pass reads a label
' block in columns 4 to 6 from row 4. The delete, the schema read and the inserts all run in one
' transaction on the shared connection, which is committed after the adapter update and rolled
' back on any exception. The method reads form-level state that must be set before the call: the
' worksheet, both lookup tables, the company, year and report-type values, and the connection.
Imports System.Text.RegularExpressions
Imports System.Data.SqlClient
Partial Public Class frmImportFromExcellNew
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills one database table from the current worksheet. The label column and data rows are
    ''' fixed by position, so the sheet layout must match what the loops below expect.
    ''' blnUploadStatus is set to True only when the whole import commits.
    ''' </summary>
    Private Sub ImportSchedule(ByVal strTableName As String, ByVal intIndex As Int16)

        Dim Objad As SqlDataAdapter
        Dim objds As New DataSet
        Dim Objdt As New DataTable
        Dim Objdr As DataRow
        Dim strElementname As String
        Dim intCount As Integer
        Dim strLabeldata As String


        ' The shared connection is rebuilt and opened when it is closed or broken, because the
        ' transaction and every command below need an open connection.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        Label2.Text = "Importing Data " & strTableName & ".........."
        ' The table name is bracketed with "]" doubled so it stays a single identifier. The key
        ' values go in as parameters. This delete runs in a transaction that is committed only
        ' after the Update at the end of the method.
        StrSql = "Delete From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        ' Once a local transaction is pending, SqlClient requires every command on this connection
        ' to be enlisted in it. That is why the select command and the generated insert command
        ' below are given objTrans.
        Dim objTrans As SqlTransaction = cnDraleTix.BeginTransaction()
        Try
        Dim objCommand As New SqlClient.SqlCommand(StrSql, cnDraleTix, objTrans)
        objCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        objCommand.Parameters.AddWithValue("@FY", strFY)
        objCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        objCommand.ExecuteNonQuery()

        ' This read runs inside the same transaction after the delete, so it returns no rows for
        ' this key. The Fill mainly gives the table its column schema for NewRow and gives the
        ' command builder a single-table select.
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Objad = New SqlDataAdapter(StrSql, cnDraleTix)
        Objad.SelectCommand.Transaction = objTrans
        Objad.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Objad.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        Objad.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Objad.Fill(objds, strTableName)
        ' Objdt is replaced by the filled table, so the rows added below belong to the adapter's
        ' table and are picked up by Update.
        Objdt = objds.Tables(strTableName)
        Dim strValidation As String
        Dim strName As String

        ' This is only an upper bound. The loop normally stops at the first row whose label cell
        ' is empty.
        Dim countofrows = Sheet.Rows.Count

        ' Rows 1 and 2 are skipped as headers, and data is read from row 3.
        intCount = 3
        While intCount <= countofrows

            strName = ""
            ' The label is taken from the cell's displayed Text, while amounts below are taken
            ' from Value.
            strLabeldata = Trim(CType(Sheet.Cells(intCount, 1), Microsoft.Office.Interop.Excel.Range).Text.ToString())
            ' Single quotes are doubled because the label is placed inside a quoted literal in the
            ' DataTable.Select filter strings below.
            strLabeldata = Replace(strLabeldata, "'", "''")
            If strLabeldata <> "" Then
                ' The marker " -  (Mandatory)" is 15 characters long: space, dash, two spaces and
                ' "(Mandatory)". For example, "Share Capital -  (Mandatory)" becomes "Share
                ' Capital".
                If strLabeldata.EndsWith(" -  (Mandatory)") Then
                    strLabeldata = strLabeldata.Substring(0, strLabeldata.Length - 15)
                    strLabeldata = strLabeldata.Trim()
                End If
                ' When the label matches a StandardLabel, the ElementName of the first match is
                ' used. Otherwise the label text itself is treated as the element name.
                If dtLabelDefination.Select("StandardLabel ='" & strLabeldata.Trim() & "'").Length > 0 Then
                    strElementname = dtLabelDefination.Select("StandardLabel ='" & strLabeldata.Trim() & "'")(0)("ElementName")

                Else
                    strElementname = strLabeldata.Trim()
                End If

                ' For the four period suffixes, only strName loses the suffix. strName is used for
                ' the taxonomy lookup, while strElementname keeps the suffix and is what gets
                ' stored. For example, "Reserves-Opening" (the suffix is 8 characters) is looked
                ' up as "Reserves" but saved as "Reserves-Opening".
                If strElementname.EndsWith("-Opening") Then
                    strName = strElementname.Substring(0, strElementname.Length - 8)
                ElseIf strElementname.EndsWith("-Closing") Then
                    strName = strElementname.Substring(0, strElementname.Length - 8)
                ElseIf strElementname.EndsWith("-Brought Forward") Then
                    ' "-Brought Forward" is 16 characters and "-Carried to Balance Sheet" is 25,
                    ' which gives the lengths removed here and below.
                    strName = strElementname.Substring(0, strElementname.Length - 16)
                ElseIf strElementname.EndsWith("-Carried to Balance Sheet") Then
                    strName = strElementname.Substring(0, strElementname.Length - 25)
                Else
                    strName = strElementname
                    ' On these four sheets the element name is kept exactly as given, including
                    ' spaces and punctuation.
                    If Sheet.Name = "Impairment" Then
                        strElementname = strName
                    ElseIf Sheet.Name = "DisclosuresOnBalanceSheet" Then
                        strElementname = strName
                    ElseIf Sheet.Name = "AdditionalInfoStatementOfPL" Then
                        strElementname = strName
                    ElseIf Sheet.Name = "DirectorsReport" Then
                        strElementname = strName
                    Else
                        ' On every other sheet, the character class removes everything except
                        ' ASCII letters and the caret. For example, "Trade Receivables (Net)"
                        ' becomes "TradeReceivablesNet", and that string is both looked up and
                        ' stored.
                        strName = Regex.Replace(strName, "[^A-Z^a-z]", "")
                        strElementname = strName
                    End If

                End If


                ' An element name can end up empty even when the label was not, for example when
                ' the lookup returns an empty ElementName or when stripping leaves a label such as
                ' "2023" with nothing. Either case ends the import of this sheet.
                If strElementname = "" Then
                    Exit While
                Else
                    ' Abstract rows are headings and are skipped. TextBlock rows carry the note's text
                    ' and are stored like any other value row.
                    If UCase(Strings.Right(strElementname, 8)) <> "ABSTRACT" Then
                        ' A new row is detached until Rows.Add below. Columns that are never
                        ' assigned keep their initial null value.
                        Objdr = Objdt.NewRow()

                        Objdr("CompanyID") = intCompanyID
                        Objdr("FY") = strFY

                        Objdr("ElementName") = strElementname
                        strValidation = Trim(CType(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value, String))
                        ' The taxonomy is searched by strName, the suffix-free name, so opening
                        ' and closing rows share their base element's data type.
                        If dtTaxonomy.Select("ElementName ='" & strName.Trim() & "'").Length > 0 Then
                            ' Numeric types take the current and previous year from columns 2 and
                            ' 3. Every other branch in this loop reads columns 3 and 4.
                            If dtTaxonomy.Select("ElementName ='" & strName.Trim() & "'")(0)("DataType") = "decimal" Or dtTaxonomy.Select("ElementName ='" & strName.Trim() & "'")(0)("DataType") = "monetary" Then

                                ' Thousands separators are removed before Val, for example
                                ' "1,234.50" becomes 1234.5. Val stops at the first character it
                                ' cannot parse. An empty cell leaves the amount unassigned.
                                If Replace(Trim(CType(CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value, String)), ",", "") <> "" Then
                                    Objdr("CYAmount") = Val(Replace(Trim(CType(CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value, String)), ",", ""))
                                End If
                                If Replace(Trim(CType(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value, String)), ",", "") <> "" Then
                                    Objdr("PYAmount") = Val(Replace(Trim(CType(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value, String)), ",", ""))
                                End If
                            ElseIf strTableName = "NotesRelatedParty" Then
                                If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                    Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                                ElseIf CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = "False" Then
                                    Objdr("CYAmount") = CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value.ToString()
                                End If


                                If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                    Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)
                                ElseIf CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = "False" Then
                                    Objdr("PYAmount") = CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value.ToString()
                                End If

                            Else

                                If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                    Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                                End If

                                If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                    Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)

                                End If
                            End If
                        Else
                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                            End If

                            If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)

                            End If
                        End If
                        ' These per-sheet overrides run after the type-based branch, so they take
                        ' precedence for the named element. A non-empty cell in column 3 or 4
                        ' replaces whatever the numeric branch read from columns 2 and 3. An empty
                        ' cell leaves the earlier value in place.
                        If Sheet.Name = "ForeignExchangeRates" And strElementname = "DescriptionOfReasonWhyReportingCurrencyIsDifferentFromCurrencyOfCountryInWhichEntityIsDomiciledExchangeTransactions" Then
                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                            End If
                            If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)
                            End If
                        End If
                        If Sheet.Name = "ForeignExchangeRates" And strElementname = "DescriptionOfReasonForChangeInReportingCurrencyndRemittanceInForeignCurrancy" Then
                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                            End If

                            If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)

                            End If
                        End If
                        If Sheet.Name = "ForeignExchangeRates" And strElementname = "DisclosureOfFactOfExerciseOfOptionMentionedInASParaAndA" Then
                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                            End If

                            If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)

                            End If
                        End If
                        If Sheet.Name = "Impairment" And strElementname = "ExplanationOfMainClassesOfAssetsAffectedByImpairmentLossesOrReversalsOfImpairmentLossesForWhichNoDisclosureIsMadeUnderParaOfAS" Then
                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                            End If

                            If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)

                            End If
                        End If
                        If Sheet.Name = "Impairment" And strElementname = "ExplanationOfMainEventsAndCircumstancesThatLetToRecognitionOfTheseImpairmentLossesOrReversalsOfImpairmentLossesForWhichNoDisclosureIsMadeUnderParaOfAS" Then
                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)
                            End If
                            If IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Value)
                            End If
                        End If
                        ' On the "Earnings Per Share" sheet, this element takes raw values from
                        ' columns 2 and 3 without the Val parsing, and they overwrite what the
                        ' earlier branches set.
                        If Sheet.Name = "Earnings Per Share" And strElementname = "ProfitLossForPeriodTotal" Then
                            If IIf(CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value)

                            End If

                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                            End If
                        End If
                        ' This override is chosen by row position, not by element name: the fifth
                        ' sheet row takes raw values from columns 2 and 3.
                        If Sheet.Name = "EffectsOfChangesInForgExchRates" And intCount = 5 Then
                            If IIf(CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("CYAmount") = IIf(CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Value)

                            End If

                            If IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value).ToString() <> "" Then
                                Objdr("PYAmount") = IIf(CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value = Nothing, "", CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Value)

                            End If
                        End If

                        Objdr("ReportType") = intNatureOfReport

                        ' Cell comments become footnotes: column 2 for the current year and column
                        ' 3 for the previous year. If there is no comment, or it is empty, the
                        ' footnote column is left unassigned.
                        If CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Comment IsNot Nothing Then
                            If CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Comment.Text() <> "" Then
                                Objdr("FootNotesCY") = CType(Sheet.Cells(intCount, 2), Microsoft.Office.Interop.Excel.Range).Comment.Text()
                            End If

                        End If
                        If CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Comment IsNot Nothing Then
                            If CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Comment.Text() <> "" Then
                                Objdr("FootNotesPY") = CType(Sheet.Cells(intCount, 3), Microsoft.Office.Interop.Excel.Range).Comment.Text()
                            End If
                        End If

                        ' The row is only queued in the DataTable here. Nothing reaches the
                        ' database until the Update below.
                        Objdt.Rows.Add(Objdr)
                    End If
                End If
            Else
                ' An empty label marks the end of the data. The status text is cleared here, which
                ' does not happen when the loop stops on an empty element name.
                Label2.Text = ""
                Exit While
            End If

            intCount = intCount + 1


        End While



        'Add Data For Balancesheet
        If strTableName = "BalanceSheetHorizontal" Then

            Dim countofrows1 = Sheet.Rows.Count
            intCount = 4
            While intCount <= countofrows1


                ' Unlike the first block, these labels get no Mandatory-marker trimming, no suffix
                ' handling and no letter filtering. The looked-up or literal name is both searched
                ' in the taxonomy and stored.
                strLabeldata = Trim(CType(Sheet.Cells(intCount, 4), Microsoft.Office.Interop.Excel.Range).Text.ToString())
                strLabeldata = Replace(strLabeldata, "'", "''")
                If strLabeldata = "" Then             ' if Label is EMpty

                    Exit While

                Else            ' if Label is Not EMpty
                    If dtLabelDefination.Select("StandardLabel ='" & strLabeldata.Trim() & "'").Length > 0 Then
                        strElementname = dtLabelDefination.Select("StandardLabel ='" & strLabeldata.Trim() & "'")(0)("ElementName")

                    Else
                        strElementname = strLabeldata.Trim()
                    End If
                    ' The whole second block stops at the first empty label or empty element name.
                    If strElementname = "" Then       'If Element not specified in Standard label Column
                        Exit While
                    Else

                        If UCase(Strings.Right(strElementname, 8)) <> "ABSTRACT" Then

                            Objdr = Objdt.NewRow()

                            Objdr("CompanyID") = intCompanyID
                            Objdr("FY") = strFY

                            Objdr("ElementName") = strElementname
                            strValidation = Trim(CType(CType(Sheet.Cells(intCount, 5), Microsoft.Office.Interop.Excel.Range).Value, String))
                            If dtTaxonomy.Select("ElementName ='" & strElementname.Trim() & "'").Length > 0 Then
                                ' In this block, numeric amounts are assigned without first
                                ' checking for an empty cell, unlike the first loop.
                                If dtTaxonomy.Select("ElementName ='" & strElementname.Trim() & "'")(0)("DataType") = "decimal" Or dtTaxonomy.Select("ElementName ='" & strElementname.Trim() & "'")(0)("DataType") = "monetary" Then
                                    Objdr("CYAmount") = Val(Replace(Trim(CType(CType(Sheet.Cells(intCount, 5), Microsoft.Office.Interop.Excel.Range).Value, String)), ",", ""))
                                    Objdr("PYAmount") = Val(Replace(Trim(CType(CType(Sheet.Cells(intCount, 6), Microsoft.Office.Interop.Excel.Range).Value, String)), ",", ""))
                                Else
                                    Objdr("CYAmount") = CType(Sheet.Cells(intCount, 5), Microsoft.Office.Interop.Excel.Range).Value
                                    Objdr("PYAmount") = CType(Sheet.Cells(intCount, 6), Microsoft.Office.Interop.Excel.Range).Value
                                End If
                            Else
                                Objdr("CYAmount") = CType(Sheet.Cells(intCount, 5), Microsoft.Office.Interop.Excel.Range).Value
                                Objdr("PYAmount") = CType(Sheet.Cells(intCount, 6), Microsoft.Office.Interop.Excel.Range).Value
                            End If

                            Objdr("ReportType") = intNatureOfReport
                            ' Here a missing cell comment is stored as an empty string, whereas
                            ' the first loop leaves the footnote unassigned.
                            Objdr("FootNotesCY") = If(CType(Sheet.Cells(intCount, 5), Microsoft.Office.Interop.Excel.Range).Comment Is Nothing, "", CType(Sheet.Cells(intCount, 5), Microsoft.Office.Interop.Excel.Range).Comment.Text())
                            Objdr("FootNotesPY") = If(CType(Sheet.Cells(intCount, 6), Microsoft.Office.Interop.Excel.Range).Comment Is Nothing, "", CType(Sheet.Cells(intCount, 6), Microsoft.Office.Interop.Excel.Range).Comment.Text())

                            Objdt.Rows.Add(Objdr)

                        End If
                    End If
                End If
                intCount = intCount + 1
            End While
        End If



        ' The builder derives the INSERT statement from the adapter's single-table SELECT. Every
        ' row added above has the Added state, so Update issues one insert for each of them.
        Dim cmdbd2 As New SqlCommandBuilder(Objad)
        Objad.InsertCommand = cmdbd2.GetInsertCommand()
        ' The generated command must join the pending transaction, or executing it on this
        ' connection would fail.
        Objad.InsertCommand.Transaction = objTrans
        Objad.Update(Objdt)
        ' The earlier delete and the inserts become permanent together only at this point. The
        ' status flag is set only after the commit succeeds.
        objTrans.Commit()
        blnUploadStatus = True
        Catch
            ' Any failure from the delete onward rolls back the transaction, so the previously
            ' stored rows for this key are kept. Throw then rethrows the original exception to the
            ' caller.
            objTrans.Rollback()
            Throw
        End Try

    End Sub
End Class
