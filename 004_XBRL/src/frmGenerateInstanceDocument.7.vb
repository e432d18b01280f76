Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.IO
Imports System.Xml
Imports System.Math

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the facts of one schedule table for the selected company, financial year and report
    ''' type into the open instance document. lnTAG is the running fact counter shared with the
    ''' caller and advanced here. strDecimals is the decimals attribute given to monetary and shares
    ''' facts. Runtime errors go to the handler at L17, which reports them and resumes.
    ''' </summary>
    Private Sub WriteSchedule(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String)
        ' The handler stays armed for the whole method, also after Resume Next, so each failing
        ' statement in each row is reported and then passed over.
        On Error GoTo L17

        ' Local to this call. The adapter fills it with one table, and the rows are read only
        ' through dtSchedule, so nothing from an earlier schedule's query carries over into this
        ' one.
        Dim dsSchedule As New DataSet
        ' The empty table created here is replaced by the one the adapter builds. Every column
        ' used below, ElementName, CYAmount and PYAmount among them, must therefore come from the
        ' query's Select *.
        Dim dtSchedule As New DataTable
        ' Holds the literal true or false chosen for a boolean fact just before it is written.
        ' Every boolean writer in the method shares it, and each one assigns it before reading it.
        Dim strValue As String
        ' Only the non-abstract path assigns it, so an abstract row keeps the value left by the
        ' row before. The mandatory branch after label 99 also reads it, but an abstract row never
        ' gets there because blnMandatory stays false for it.
        Dim blnTagElement As Boolean
        ' True only when the taxonomy type is exactly xbrli:stringItemType. It sends the
        ' current-year fact and the first previous-year pass to their string branches, which test
        ' the raw text instead of Val and write neither decimals nor unitRef.
        Dim blnStringData As Boolean
        ' Namespace prefix from the row's taxonomy entry. It is put in front of every fact element
        ' written for the row, as prefix:name.
        Dim strPrefix As String
        Dim strContextRef As String

        ' Cleared for each schedule. It later shows the element currently being written.
        lblStatus2.Text = ""

        ' cnDraleTix is shared. A closed or broken connection is replaced with a new one built from
        ' strRegConnectionString before the query, and an open one is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' The replacement is assigned to the shared field, so code that uses cnDraleTix after
            ' this call works with this new connection.
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            ' The connection is opened here rather than left to the adapter. SqlDataAdapter.Fill
            ' leaves an already open connection open, so the shared connection is still open after
            ' this schedule has been read.
            cnDraleTix.Open()
        End If

        ' A table name cannot be a parameter, so it is bracket-quoted with any ] doubled. FY goes
        ' in as a parameter, and CompanyID and ReportType are numbers turned into text. Order by
        ' ID fixes the order of facts in the document and decides which row wins when two rows
        ' share an element name and context.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        ' StrSql is not declared in this method, so this schedule's query text remains in it after
        ' the call. The adapter uses the shared connection and is not kept once the method ends.
        Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' AddWithValue takes its SQL type from the .NET String, so FY is sent as Unicode text and
        ' must match the stored FY under the server's comparison rules.
        da.SelectCommand.Parameters.AddWithValue("@FY", strFY)
        ' The DataSet table is named with the literal text "strTableName", not the variable's
        ' value, so the next line must read it back under that same literal.
        da.Fill(dsSchedule, "strTableName")
        ' Fill creates the named table even when the query finds no rows. An empty schedule
        ' therefore gives a table with zero rows, and the loop below does nothing.
        dtSchedule = dsSchedule.Tables("strTableName")

        ' Row index into dtSchedule. Rows are visited in the query's ID order, and each row runs
        ' through its current year and then the previous-year passes before the next row starts.
        Dim lnCounter As Integer
        ' Stored element name of the current row, suffix included. The error handler shows it, so
        ' once the loop has started a failure reports the name of the row being processed.
        Dim strElementName As String = ""
        ' Bare lookup name of the current row. It is used for dtTaxonomy, dtMandatory,
        ' ISConsolidated, the table rules and the -Opening search in dtSchedule, and it is rebuilt
        ' for every row.
        Dim strPrevElement As String = ""
        Dim blnZeroDecimals As Boolean
        ' Set when the taxonomy type, compared in lower case, is nonnum:textblockitemtype. Only
        ' the previous-year passes after label 99 read it.
        Dim blnTextDataType As Boolean
        Dim blnMandatory As Boolean
        ' Only these three flags are reset at the start of each row.
        For lnCounter = 0 To dtSchedule.Rows.Count - 1
            blnTextDataType = False
            blnStringData = False
            blnMandatory = False

            ' The stored name may carry a period suffix. strPrevElement, below, is the bare
            ' taxonomy name used for every lookup. strElementName, suffix and all, is what gets
            ' written and recorded.
            strElementName = dtSchedule.Rows(lnCounter)("ElementName").ToString


            ' Suffix lengths: "-Opening" and "-Closing" are 8 characters, "-Brought Forward" 16
            ' and "-Carried to Balance Sheet" 25. For example "Reserves-Opening" becomes
            ' "Reserves". Only the bare name is used for lookups.
            If strElementName.EndsWith("-Opening") Then
                strPrevElement = strElementName.Substring(0, strElementName.Length - 8)
            ElseIf strElementName.EndsWith("-Closing") Then
                ' A -Closing row keeps the same bare name as its -Opening partner. That lets the
                ' closing check below find the partner in dtSchedule by adding -Opening back.
                strPrevElement = strElementName.Substring(0, strElementName.Length - 8)
            ElseIf strElementName.EndsWith("-Brought Forward") Then
                ' Example: Surplus-Brought Forward has 23 characters, and dropping the last 16
                ' leaves Surplus.
                strPrevElement = strElementName.Substring(0, strElementName.Length - 16)
            ElseIf strElementName.EndsWith("-Carried to Balance Sheet") Then
                ' Example: Profit-Carried to Balance Sheet has 31 characters, and dropping the
                ' last 25 leaves Profit.
                strPrevElement = strElementName.Substring(0, strElementName.Length - 25)
            Else
                ' A name without one of the four suffixes is used as it is. EndsWith here is
                ' case-sensitive, so Reserves-opening in lower case keeps its suffix and is looked
                ' up whole in the taxonomy.
                strPrevElement = strElementName
            End If
            ' These two stored names are looked up in the taxonomy under another element's name.
            ' The fact is still written and recorded under the stored name.
            If strElementName = "DeferredTaxAssetFixedAssets" Then
                ' The test is on the whole stored name. A suffixed form such as
                ' DeferredTaxAssetFixedAssets-Closing is therefore not remapped and is looked up
                ' under its own bare name.
                strPrevElement = "DeferredTaxAssetDepreciation"
            End If
            If strElementName = "InterestAndIncomeTaxRefund" Then
                strPrevElement = "InterestOnIncomeTaxRefund"
            End If
            ' A row whose element is not in dtTaxonomy writes nothing for either year. Each later
            ' Select repeats this lookup and takes the first match.
            If dtTaxonomy.Select("ElementName='" & strPrevElement & "'").Length = 0 Then
                ''Taxonomy element Not exist in schema 
            Else
                ' Both boxes are created for every row found in the taxonomy. Only rows whose type
                ' is a text block load anything into them.
                Dim rMultiData As New RichTextBox
                Dim rMultiDataPY As New RichTextBox
                ' For text blocks both years are loaded into RichTextBoxes. DBNull reads as empty
                ' text, a value starting with {\ is read as RTF, and anything else as plain text.
                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType").ToString.ToLower = "nonnum:textBlockItemType".ToLower Then
                    ' This test ignores case, but the writers below match only
                    ' nonnum:textBlockItemType or its all-lowercase form. A type in any other
                    ' casing sets this flag yet is written by their final Else as plain text.
                    blnTextDataType = True

                    Dim strExistData As String
                    ' IIf evaluates both of its branches before choosing, so the column is read
                    ' even when it is DBNull. Only the chosen value reaches CStr, and DBNull
                    ' becomes empty text.
                    strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                    ' The RTF test is on the raw stored text. A value with a leading space before
                    ' {\ is therefore loaded as plain text and keeps its RTF codes as ordinary
                    ' characters.
                    If strExistData.StartsWith("{\") = True Then
                        rMultiData.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                    Else
                        rMultiData.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                    End If

                    ' The previous-year text is loaded the same way into its own box, so the two
                    ' years never share a control here.
                    strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                    If strExistData.StartsWith("{\") = True Then
                        rMultiDataPY.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                    Else
                        rMultiDataPY.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                    End If

                End If
                ' Only this exact spelling marks string data. String facts take the branches at
                ' 207 and 542, which write neither decimals nor unitRef.
                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:stringItemType" Then
                    blnStringData = True
                End If
                ' Item returns an Object, which the assignment turns into a String. Prefix, type,
                ' period type and abstract flag all come from the first taxonomy row with this
                ' bare name.
                strPrefix = dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("Prefix")
                ' An empty prefix only shows the element name in a message box. Processing goes on
                ' and the element is written with that empty prefix.
                If strPrefix = "" Then
                    MsgBox(strPrevElement)
                End If

                ' ReportType 0 is the standalone report. Elements that ISConsolidated reports as
                ' consolidated are left out of it entirely, for both years.
                If intNatureOfReport = enumNatureOfReport.Standalone And ISConsolidated(strPrevElement) = True Then
                    ' Do not print element for standalone result if that is consolidated 
                Else
                    ' Abstract elements get no fact in the current-year pass or the first
                    ' previous-year pass. Label 99 lies outside this check, so the pass after it
                    ' still runs for them.
                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("Abstract").ToString.ToLower = "true" Then
                    Else
                        ' blnMandatory matters only in the pass after label 99. There, a mandatory
                        ' element that is also flagged for tagging gets a previous-year fact even
                        ' when its type is not monetary, percent or decimal.
                        If dtMandatory.Select("ElementName='" & strPrevElement & "'").Length > 0 Then
                            blnMandatory = True
                        End If


                        ' String elements skip the zero test. Their own branch decides by whether
                        ' the text is empty or "0".
                        If blnStringData = True Then
                            ' A table rule below can still turn this flag on for a string element.
                            ' The current-year string branch ignores the flag, but the mandatory
                            ' branch after label 99 reads it.
                            blnTagElement = False
                        Else
                            ' Val reads DBNull, empty text and non-numeric text as 0. A row whose
                            ' two years both read as 0 is not tagged unless a table rule below
                            ' forces it.
                            If (Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = 0 And Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = 0) Then
                                ' With both years reading zero the flag stays off unless a table
                                ' rule turns it on. The previous-year passes apply their own
                                ' tests, so a zero here does not stop them.
                                blnTagElement = False
                            Else
                                If strElementName.EndsWith("-Closing") Then
                                    If dtSchedule.Select("ElementName='" & strPrevElement & "-Opening'").Length > 0 Then
                                        If Val(IIf(IsDBNull(dtSchedule.Select("ElementName='" & strPrevElement & "-Opening'")(0)("PYAmount")), 0, dtSchedule.Select("ElementName='" & strPrevElement & "-Opening'")(0)("PYAmount"))) > 0 Then
                                            blnTagElement = True
                                        Else
                                            blnTagElement = False
                                        End If
                                    Else
                                        blnTagElement = False
                                    End If

                                Else
                                    blnTagElement = False
                                End If
                                ' Any row with a non-zero year leaves this branch with the flag
                                ' on, and the tagged branch below writes its current-year fact.
                                ' For example, CY 0 with PY 50 still gives a current-year fact of
                                ' zero.
                                blnTagElement = True
                            End If
                        End If
                        ' Table-specific overrides, applied after the zero test. True forces a
                        ' current-year fact even when both years read as zero, so these elements
                        ' are written with a zero value.
                        If strTableName = "AdditionalDetailsBalanceSheet" Then
                            ' Rules are matched on the bare name, so suffixed rows of these
                            ' elements, such as an -Opening row, are forced as well.
                            Select Case strPrevElement
                                Case "UnclaimedShareApplicationRefundMoney"
                                    blnTagElement = True

                                Case "UnclaimedMaturedDebentures"
                                    blnTagElement = True

                                Case "UnclaimedMaturedDeposits"
                                    blnTagElement = True

                                Case "InterestUnclaimedAmount"
                                    blnTagElement = True


                                Case "ShareApplicationMoneyReceivedDuringYear"
                                    blnTagElement = True
                                Case "ShareApplicationMoneyPaidDuringYear"
                                    blnTagElement = True

                                Case "AmountOfShareApplicationMoneyReceivedBackDuringYear"
                                    blnTagElement = True

                                Case "AmountOfShareApplicationMoneyRepaidReturnedBackDuringYear"
                                    blnTagElement = True
                                Case "NumberOfPersonShareApplicationMoneyPaidDuringYear"
                                    ' A forced flag also opens the mandatory branch after label 99
                                    ' for types other than monetary, percent and decimal, when
                                    ' dtMandatory lists the element. Otherwise forcing affects
                                    ' only the current year.
                                    blnTagElement = True

                                Case "NumberOfPersonShareApplicationMoneyReceivedDuringYear"
                                    blnTagElement = True

                                Case "NumberOfPersonShareApplicationMoneyPaidAsAtEndOfYear"
                                    blnTagElement = True

                                Case "NumberOfPersonShareApplicationMoneyReceivedAsAtEndOfYear"
                                    blnTagElement = True
                            End Select

                        ElseIf strTableName = "BalanceSheetFY12" Then
                            Select Case strPrevElement
                                ' Both names are forced in every report type, so each is written
                                ' for the current year even at zero.
                                Case "IntangibleAssets", "TradeReceivables"
                                    blnTagElement = True
                                ' MinorityInterest is forced only in the consolidated report,
                                ' where intNatureOfReport is 1. In other reports it follows the
                                ' zero test.
                                Case "MinorityInterest"
                                    If intNatureOfReport = enumNatureOfReport.Consolidated Then
                                        blnTagElement = True
                                    End If
                            End Select
                        ElseIf strTableName = "IncomeStatementMain" Then
                            Select Case strPrevElement
                                ' Both revenue lines are forced in every report type, so each is
                                ' written for the current year even at zero.
                                Case "RevenueFromSaleOfProducts", "RevenueFromSaleOfServices"
                                    blnTagElement = True
                                Case "ProfitLossOfMinorityInterest"
                                    ' This is consolidated-only, like MinorityInterest in the
                                    ' balance sheet table. In the standalone report it follows the
                                    ' zero test.
                                    If intNatureOfReport = enumNatureOfReport.Consolidated Then
                                        blnTagElement = True
                                    End If
                            End Select
                        ElseIf strTableName = "NotesRelatedParty" Then
                            ' For a non-string element, false does not drop it. The branch at 398
                            ' still writes the current year when the value is neither empty nor
                            ' "0".
                            Select Case strPrevElement
                                Case "SectionUnderWhichCompanyIsSubsidiary"
                                    blnTagElement = False
                            End Select
                        ElseIf strTableName = "NotesSubclassificationFY12" Then
                            Select Case strPrevElement
                                ' Both long names on this Case line are forced the same way, in
                                ' every report type.
                                Case "ApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefundAndInterestAccruedThereon", "CurrentLiabilitiesPortionOfShareApplicationMoneyPendingAllotment"
                                    blnTagElement = True
                            End Select
                        End If

                        If frmCompanyIndex.cboCashFlowStatement.Text <> "Direct Method" Then
                        End If

                        ' String facts for the current year are written only when the text is
                        ' neither empty nor "0". DBNull counts as empty.
                        If blnStringData = True Then
                            ' Check Whether There is any Value or not 
                            If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")).ToString = "" Or IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")).ToString = "0" Then
                                ' The test is on exact text, so a value made only of spaces passes
                                ' it and is written. The write below trims that value after
                                ' ReplaceSpecialCharacter.
                                GoTo L16
                            End If
                            '   Create Context 
                            lnTAG += 1
                            ' Cleared first so that a period type other than duration or instant
                            ' leaves this fact without a contextRef, instead of reusing the id of
                            ' the row before.
                            strContextRef = ""
                            ' Example: with strFY ending in 2015, a duration string fact gets the
                            ' context D2015.
                            If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                ' CreateContextReferenceCYPY gets the same kind letter and
                                ' four-character year that the next line joins into the id. The
                                ' two must be kept in step if either one changes.
                                CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                                strContextRef = "D" & Strings.Right(strFY, 4)
                            ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                ' An opening or brought-forward balance is the previous year's
                                ' closing instant, so the current-year fact uses the end of
                                ' strPreviousYear. In the first year of filing there is no such
                                ' context, and the GoTo abandons the rest of this row, previous
                                ' year included.
                                If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                    If chkFirstYearOfFiling.Checked = True Then
                                        GoTo L16
                                    Else
                                        ' Example: with strFY ending in 2015 and strPreviousYear
                                        ' ending in 2014, a current-year opening fact gets the
                                        ' context I2014, the instant at which the previous year
                                        ' closed.
                                        CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                        strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                    End If
                                ElseIf strElementName.EndsWith("-Closing") Or strElementName.EndsWith("-Carried to Balance Sheet") Then
                                    ' Closing and carried-to-balance-sheet values sit at the end
                                    ' of the current year, so an strFY ending in 2015 gives I2015.
                                    CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                    strContextRef = "I" & Strings.Right(strFY, 4)
                                Else
                                    ' A plain instant row shares I2015 with a -Closing row of the
                                    ' same element. The duplicate key uses the stored name, so
                                    ' Reserves and Reserves-Closing are both written.
                                    CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                    strContextRef = "I" & Strings.Right(strFY, 4)
                                End If
                            End If

                            ' dtElementTaging records every fact written, keyed by the stored
                            ' element name and the context id. It is not cleared in this method,
                            ' so a name and context already written, by an earlier row or an
                            ' earlier schedule, is not written again. The context reference above
                            ' is created whether or not the fact follows.
                            If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                ' The element is written as prefix:name using the stored name,
                                ' suffix included.
                                textWriter.WriteStartElement(strPrefix & ":" & strElementName)
                                ' The label shows the stored name, so the user sees suffixed names
                                ' such as Reserves-Opening exactly as they are written.
                                lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                ' DoEvents lets the status label repaint during a long run. It
                                ' also lets other form events run in the middle of writing.
                                Application.DoEvents()
                                ' The id is TAG followed by the counter, which was increased
                                ' before the context was chosen.
                                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)


                                If strContextRef <> "" Then
                                    textWriter.WriteAttributeString("contextRef", strContextRef)
                                End If

                                ' String values pass through ReplaceSpecialCharacter and are
                                ' trimmed. WriteString still escapes &, < and > itself.
                                textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))).Trim())

                                textWriter.WriteEndElement()

                                ' The record added below is the only memory of what has been
                                ' written, and every duplicate check in the method reads it.
                                Dim drNewApplicable As DataRow
                                drNewApplicable = dtElementTaging.NewRow
                                ' The stored name, suffix included, is recorded, which matches the
                                ' key that the duplicate check builds.
                                drNewApplicable.Item("ElementName") = strElementName
                                ' TAGName repeats the id attribute just written, so a recorded
                                ' fact can be traced back to its element in the document.
                                drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                drNewApplicable.Item("ContextRefence") = strContextRef
                                drNewApplicable.Item("CompanyID") = intCompanyID
                                ' This record has no TableName set, unlike the records added for
                                ' the other kinds of fact.
                                dtElementTaging.Rows.Add(drNewApplicable)
                            End If

                        Else
                            ' For non-string types blnTagElement decides. When it is off, the
                            ' ElseIf at 398 still writes the current year for any value that is
                            ' neither empty nor "0".
                            If blnTagElement = True Then
                                ' Tagging Element  CY 
                                lnTAG += 1
                                ' Trace: Reserves-Opening is monetary and instant, with CY 100,
                                ' strFY ending in 2015 and strPreviousYear ending in 2014, and
                                ' this is not a first-year filing. It is written here with context
                                ' I2014, decimals strDecimals and unitRef INR.
                                strContextRef = ""
                                ' Duration facts take strFY. An opening or brought-forward instant
                                ' takes the end of strPreviousYear, and any other instant takes
                                ' strFY.
                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                    CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                                    strContextRef = "D" & Strings.Right(strFY, 4)
                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                    If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                        If chkFirstYearOfFiling.Checked = True Then
                                            ' The counter has already been advanced for this
                                            ' attempt, so the id of the next fact skips one
                                            ' number.
                                            GoTo L16
                                        Else
                                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                        End If
                                    ElseIf strElementName.EndsWith("-Closing") Or strElementName.EndsWith("-Carried to Balance Sheet") Then
                                        CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                        strContextRef = "I" & Strings.Right(strFY, 4)
                                    Else
                                        CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                        strContextRef = "I" & Strings.Right(strFY, 4)
                                    End If
                                End If


                                ' A fact already recorded under this stored name and context is
                                ' dropped whole, with no element and no record. The counter
                                ' increase and the context call above have still run.
                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                    textWriter.WriteStartElement(strPrefix & ":" & strElementName)
                                    lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                    Application.DoEvents()
                                    ' lnTAG is only ever increased in this method, and always
                                    ' before it is used, so the ids given out here do not repeat
                                    ' within a run.
                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                    ' Decimals by type: monetary and shares take strDecimals,
                                    ' percent takes 4, decimal and pure take 2, and per-share
                                    ' takes INF. Other types, such as date, boolean and text
                                    ' block, get no decimals attribute.
                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                        ' strDecimals is written exactly as the caller passed it,
                                        ' so the caller chooses the precision claimed for every
                                        ' monetary fact.
                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                        ' Percent facts always claim 4 decimals, while the value
                                        ' written below carries six digits after the point.
                                        textWriter.WriteAttributeString("decimals", "4")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Then
                                        ' Here only the camel-case pure spelling gets decimals 2.
                                        ' An all-lowercase xbrli:pureitemtype receives a unit and
                                        ' a value below, but no decimals attribute.
                                        textWriter.WriteAttributeString("decimals", "2")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                        ' In XBRL, INF marks a value as exact, so per-share
                                        ' amounts claim no rounding.
                                        textWriter.WriteAttributeString("decimals", "INF")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                        ' Share counts take the same strDecimals as monetary
                                        ' amounts.
                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                    End If

                                    ' An empty context id writes the fact without a contextRef.
                                    ' This happens only when PeriodType is neither duration nor
                                    ' instant.
                                    If strContextRef <> "" Then
                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                    End If

                                    ' unitRef names a unit id that the instance must declare. The
                                    ' ids are INR for monetary and decimal, INRPerShare for
                                    ' per-share, Pure for percent and pure, and Shares for shares.
                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                        ' The value comes from Val of the stored text, so a
                                        ' non-numeric monetary amount reaches
                                        ' ConvertToActualAmount as 0.
                                        textWriter.WriteAttributeString("unitRef", "INR")
                                        ' Monetary amounts pass through ConvertToActualAmount with
                                        ' the company's rounding level. Every other numeric type
                                        ' is written as Val of the stored text.
                                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                        ' Decimal facts take INR as their unit and Val of the
                                        ' stored text as their value. Val stops at the first
                                        ' character it cannot read, so 12.5abc is written as 12.5.
                                        ' The Double becomes text through VB's conversion, which
                                        ' follows the current culture's decimal separator.
                                        textWriter.WriteAttributeString("unitRef", "INR")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                        ' Per-share values are neither scaled nor rounded here, so
                                        ' a stored 2.35 is written as 2.35.
                                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                        ' Values are taken as percents and written as a fraction
                                        ' with six decimals, a leading zero, a minus sign instead
                                        ' of parentheses and no digit grouping. For example 12.5
                                        ' becomes 0.125000 and -3 becomes -0.030000.
                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))

                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                        ' Pure values are scaled like percentages, so 45 is
                                        ' written as 0.450000.
                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))

                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                        ' Share counts are written as Val of the stored text, with
                                        ' no rounding. If the text were 1,000, Val would stop at
                                        ' the comma and write 1.
                                        textWriter.WriteAttributeString("unitRef", "Shares")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateitemtype" Then
                                        ' An empty date writes an empty element. CDate parses the
                                        ' stored text with the machine's regional settings, and
                                        ' text it cannot parse raises an error that goes to L17.
                                        If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")) <> "" Then
                                            ' Date Should be in format yyyy-MM-dd  ie. 2011-03-31 
                                            textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))).ToString("yyyy-MM-dd"))
                                        End If
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanitemtype" Then
                                        ' TRUE, 1, YES or Y in any case gives true. Anything else,
                                        ' empty included, gives false.
                                        If (UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "TRUE" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "1" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "YES" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "Y" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "True" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "Yes") Then
                                            strValue = "true"
                                        Else
                                            ' Any other text, including False, No and 0, writes
                                            ' false, so a boolean fact always has a value.
                                            strValue = "false"
                                        End If
                                        textWriter.WriteString(strValue)
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textBlockItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textblockitemtype" Then
                                        ' rDisclosure is a form-level RichTextBox reused for every
                                        ' disclosure, so each value loaded replaces the one
                                        ' before.
                                        Dim myWeb As WebBrowser


                                        Dim strExistData As String
                                        ' The value is read into strExistData only to test how it
                                        ' starts. The loads below read the column again.
                                        strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                                        ' A value that begins with {\ is loaded as RTF and
                                        ' anything else as plain text. RichTextBox raises an error
                                        ' for RTF it cannot read, and that error lands in L17.
                                        ' Because plain text is loaded through Text, the Rtf read
                                        ' below is always produced by the control.
                                        If strExistData.StartsWith("{\") = True Then
                                            rDisclosure.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                                        Else
                                            rDisclosure.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                                        End If

                                        ' A blank or whitespace-only disclosure leaves an empty
                                        ' element, because the element was already opened above.
                                        If rDisclosure.Text.Trim <> "" Then
                                            ' "NA" is compared after trimming and regardless of
                                            ' case, and is written trimmed as plain text with no
                                            ' HTML.
                                            If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                                ' NA is written as the trimmed text from the
                                                ' control, so its own case is kept; for example, na
                                                ' stays na.
                                                textWriter.WriteString(rDisclosure.Text.Trim)
                                            Else
                                                Dim strDisclosureContent As String
                                                ' ConvertToHTMLFile is tried first, with the border
                                                ' and without-Word options taken from the form. An
                                                ' empty result sends the value to the RTFtoHTML
                                                ' fallback.
                                                strDisclosureContent = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                If strDisclosureContent = "" Then
                                                    ' A new converter is made for each fallback
                                                    ' disclosure. It is given the RTF that the control
                                                    ' produced, not the stored text.
                                                    Dim RTFtoHTML1 As RTFtoHTML = New RTFtoHTML
                                                    RTFtoHTML1.rtf = rDisclosure.Rtf
                                                    ' The fallback HTML is saved in the Temp folder
                                                    ' under the application's startup path. That folder
                                                    ' must exist, or File.WriteAllText fails and the
                                                    ' error goes to L17. lnDisclosure makes each name
                                                    ' distinct, for example TPDisclosureCY0.htm, then
                                                    ' TPDisclosureCY1.htm.
                                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", RTFtoHTML1.html)

                                                    ' A new hidden browser is made for each fallback
                                                    ' disclosure and disposed once its document text has
                                                    ' been read.
                                                    myWeb = New WebBrowser
                                                    myWeb.Visible = False
                                                    ' The browser is never shown. It loads the file only
                                                    ' so that its document text can be read back.
                                                    myWeb.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")

                                                    ' Navigate loads asynchronously and the control only
                                                    ' advances while messages are pumped. This loop
                                                    ' keeps calling DoEvents until ReadyState reaches
                                                    ' Complete.
                                                    While myWeb.ReadyState <> WebBrowserReadyState.Complete
                                                        Application.DoEvents()
                                                    End While
                                                    ' WriteString escapes <, > and &, so the HTML is
                                                    ' stored as escaped character data inside the fact,
                                                    ' not as child elements.
                                                    textWriter.WriteString(myWeb.DocumentText)
                                                    ' Advanced only when a fallback file was used, so
                                                    ' each fallback disclosure gets its own file.
                                                    lnDisclosure += 1
                                                    ' Stop ends any browser activity before Dispose
                                                    ' frees the control, so no browser outlives its
                                                    ' disclosure.
                                                    myWeb.Stop()
                                                    myWeb.Dispose()
                                                Else
                                                    ' CleanHtml also gets the border option. If it
                                                    ' returns nothing, the disclosure's plain text is
                                                    ' written instead.
                                                    strDisclosureContent = CleanHtml(strDisclosureContent, chkIncludeBorder.Checked)
                                                    textWriter.WriteString(CStr(IIf(String.IsNullOrEmpty(strDisclosureContent), rDisclosure.Text, strDisclosureContent)).ToString())
                                                End If
                                            End If
                                        End If

                                    Else
                                        ' Any other type is written as its stored text through
                                        ' ReplaceSpecialCharacter, without trimming.
                                        textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    End If

                                    textWriter.WriteEndElement()

                                    Dim drNewApplicable As DataRow
                                    drNewApplicable = dtElementTaging.NewRow
                                    drNewApplicable.Item("ElementName") = strElementName
                                    drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                    drNewApplicable.Item("ContextRefence") = strContextRef
                                    drNewApplicable.Item("CompanyID") = intCompanyID
                                    ' Records from this branch onward also carry the schedule's
                                    ' table name.
                                    drNewApplicable.Item("TableName") = strTableName
                                    dtElementTaging.Rows.Add(drNewApplicable)

                                End If
                            ElseIf IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")).ToString <> "" And IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")).ToString <> "0" Then
                                ' Tagging Element  CY 
                                lnTAG += 1
                                ' Here the test is on the text, not on Val. A current-year value
                                ' whose text is 0.00 or abc therefore still passes, and for a
                                ' monetary type it is written as the converted amount of 0.
                                strContextRef = ""
                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                    CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                                    strContextRef = "D" & Strings.Right(strFY, 4)
                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                    If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                        If chkFirstYearOfFiling.Checked = True Then
                                            ' As in the other current-year branches, a first-year
                                            ' opening row ends here after using up a counter
                                            ' value.
                                            GoTo L16
                                        Else
                                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                        End If
                                    ElseIf strElementName.EndsWith("-Closing") Or strElementName.EndsWith("-Carried to Balance Sheet") Then
                                        CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                        strContextRef = "I" & Strings.Right(strFY, 4)
                                    Else
                                        CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                        strContextRef = "I" & Strings.Right(strFY, 4)
                                    End If
                                End If

                                ' Same duplicate check by stored name and context as above.
                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                    textWriter.WriteStartElement(strPrefix & ":" & strElementName)
                                    lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                    Application.DoEvents()
                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)

                                    ' Decimals and units follow the same type mapping as in the
                                    ' tagged branch above.
                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                        textWriter.WriteAttributeString("decimals", "4")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                        ' Both spellings of the pure type get decimals 2 in this
                                        ' branch.
                                        textWriter.WriteAttributeString("decimals", "2")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                        textWriter.WriteAttributeString("decimals", "INF")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                    End If

                                    If strContextRef <> "" Then
                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                    End If

                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "INR")
                                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "INR")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Shares")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateitemtype" Then
                                        If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")) <> "" Then
                                            ' Date Should be in format yyyy-MM-dd  ie. 2011-03-31 
                                            textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))).ToString("yyyy-MM-dd"))
                                        End If
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanitemtype" Then
                                        If (UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "TRUE" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "1" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "YES" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "Y" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "True" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))) = "Yes") Then
                                            strValue = "true"
                                        Else
                                            strValue = "false"
                                        End If
                                        textWriter.WriteString(strValue)
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textBlockItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textblockitemtype" Then
                                        Dim myWeb As WebBrowser
                                        Dim strExistData As String
                                        strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                                        If strExistData.StartsWith("{\") = True Then
                                            rDisclosure.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                                        Else
                                            rDisclosure.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount")))
                                        End If

                                        If rDisclosure.Text.Trim <> "" Then
                                            If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                                textWriter.WriteString(rDisclosure.Text.Trim)
                                            Else
                                                Dim strDisclosureContent As String
                                                strDisclosureContent = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                If strDisclosureContent = "" Then
                                                    Dim RTFtoHTML1 As RTFtoHTML = New RTFtoHTML
                                                    RTFtoHTML1.rtf = rDisclosure.Rtf
                                                    ' This branch uses the TPDisclosureCY name and the
                                                    ' same lnDisclosure counter as the tagged branch.
                                                    ' Because this method only increases the counter,
                                                    ' the two branches do not reuse each other's file
                                                    ' names.
                                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", RTFtoHTML1.html)

                                                    myWeb = New WebBrowser
                                                    myWeb.Visible = False
                                                    myWeb.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")

                                                    While myWeb.ReadyState <> WebBrowserReadyState.Complete
                                                        Application.DoEvents()
                                                    End While
                                                    textWriter.WriteString(myWeb.DocumentText)
                                                    lnDisclosure += 1
                                                    myWeb.Stop()
                                                    myWeb.Dispose()
                                                Else
                                                    strDisclosureContent = CleanHtml(strDisclosureContent, chkIncludeBorder.Checked)
                                                    textWriter.WriteString(CStr(IIf(String.IsNullOrEmpty(strDisclosureContent), rDisclosure.Text, strDisclosureContent)).ToString())
                                                End If
                                            End If
                                        End If

                                    Else
                                        textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("CYAmount")), "", dtSchedule.Rows(lnCounter)("CYAmount"))))
                                    End If

                                    textWriter.WriteEndElement()

                                    Dim drNewApplicable As DataRow
                                    drNewApplicable = dtElementTaging.NewRow
                                    drNewApplicable.Item("ElementName") = strElementName
                                    drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                    drNewApplicable.Item("ContextRefence") = strContextRef
                                    drNewApplicable.Item("CompanyID") = intCompanyID
                                    drNewApplicable.Item("TableName") = strTableName
                                    dtElementTaging.Rows.Add(drNewApplicable)

                                End If

                            End If
                        End If

                        ' In the first year of filing no previous-year fact is written, because
                        ' every row goes straight to L16 from here.
                        If chkFirstYearOfFiling.Checked = True Then
                            GoTo L16
                        End If

                        ' These disclosure and report tables skip the first previous-year pass
                        ' below and jump to label 99. Only the second pass can write their
                        ' previous-year values.
                        If strTableName = "NotesConsolidatedFinancialStatementsFY12" Or strTableName = "DisclosuresAuditorsReport" Or strTableName = "DisclosuresDirectorReport" Or strTableName = "NotesFinancialReportingofInterestsinJointVenturesFY12" Or strTableName = "NotesAmalgamationFY12" Or strTableName = "SecretarialAuditReport" Or strTableName = "CompanyOtherGeneralInfo" Or strTableName = "NotesCorporateSocialResponsibility" Then
                            GoTo 99
                        End If
                        ' First previous-year pass, for string elements. A fact is written when
                        ' the text is neither empty nor "0". DBNull's ToString is empty, so null
                        ' is skipped.
                        If blnStringData = True Then
                            If dtSchedule.Rows(lnCounter)("PYAmount").ToString <> "" And dtSchedule.Rows(lnCounter)("PYAmount").ToString <> "0" Then
                                ' String previous-year facts ignore blnTagElement and the table
                                ' rules. Only the text test above decides.
                                lnTAG += 1
                                strContextRef = ""
                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                    ' The previous-year duration uses strPreviousYear's last four
                                    ' characters, for example D2014 where the current year used
                                    ' D2015.
                                    CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                    ' String instants are dated at the previous year-end whatever
                                    ' their suffix. They do not take the extra year back that
                                    ' numeric opening rows take.
                                    CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                    strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                End If


                                ' The duplicate key here is the stored name with the previous-year
                                ' context, so the current-year fact of the same element does not
                                ' block it.
                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                    textWriter.WriteStartElement(strPrefix & ":" & strElementName)

                                    lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                    Application.DoEvents()

                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)

                                    If strContextRef <> "" Then
                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                    End If
                                    ' Like the current-year string, the value is trimmed after
                                    ' ReplaceSpecialCharacter.
                                    textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))).Trim())

                                    textWriter.WriteEndElement()

                                    Dim drNewApplicable As DataRow
                                    drNewApplicable = dtElementTaging.NewRow
                                    drNewApplicable.Item("ElementName") = strElementName
                                    drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                    drNewApplicable.Item("ContextRefence") = strContextRef
                                    drNewApplicable.Item("CompanyID") = intCompanyID
                                    drNewApplicable.Item("TableName") = strTableName
                                    dtElementTaging.Rows.Add(drNewApplicable)
                                End If

                            End If
                        Else
                            ' Non-string previous-year facts are written here only when the value
                            ' reads as non-zero. The forced tagging from the table rules above
                            ' does not apply in this pass.
                            If Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) <> 0 Then
                                ' Tagging Element PY
                                lnTAG += 1
                                strContextRef = ""
                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                    ' Example: an strPreviousYear ending in 2014 gives D2014 for a
                                    ' previous-year duration fact.
                                    CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                    ' Only -Opening and -Brought Forward rows step back a further
                                    ' year. -Closing and carried-to-balance-sheet rows take the
                                    ' Else and the previous year-end.
                                    If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                        ' A previous-year opening or brought-forward balance is
                                        ' the closing of the year before it. The subtraction
                                        ' relies on VB converting the four-character year text to
                                        ' a number, so a previous year ending in 2015 gives the
                                        ' context I2014.
                                        CreateContextReferenceCYPY("I", CStr(Val(Strings.Right(strPreviousYear, 4) - 1)), textWriter)
                                        strContextRef = "I" & CStr(Val(Strings.Right(strPreviousYear, 4) - 1))
                                    Else
                                        ' Example: Reserves-Closing with strPreviousYear ending in
                                        ' 2014 is dated I2014, the same instant that a
                                        ' current-year Reserves-Opening uses. The names differ, so
                                        ' both are written.
                                        CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                        strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                    End If
                                End If


                                ' Skips the fact when the same stored name and context were
                                ' already written.
                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                    textWriter.WriteStartElement(strPrefix & ":" & strElementName)

                                    lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                    Application.DoEvents()

                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                        textWriter.WriteAttributeString("decimals", "4")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                        textWriter.WriteAttributeString("decimals", "2")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                        textWriter.WriteAttributeString("decimals", "INF")
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                    End If


                                    If strContextRef <> "" Then
                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                    End If

                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "INR")
                                        ' Previous-year amounts go through ConvertToActualAmount
                                        ' with the same rounding level as the current year.
                                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "INR")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                        ' Example: a stored 7.25 becomes 0.0725 and is written as
                                        ' 0.072500.
                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                        ' Example: a stored 100 becomes 1 and is written as
                                        ' 1.000000.
                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                        textWriter.WriteAttributeString("unitRef", "Shares")
                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateitemtype" Then
                                        ' The value is compared to empty text after IIf has turned
                                        ' DBNull into empty text, so only a stored value reaches
                                        ' CDate.
                                        If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                            ' Date Should be in format yyyy-MM-dd  ie. 2011-03-31 
                                            textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))).ToString("yyyy-MM-dd"))
                                        End If
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanitemtype" Then
                                        ' Previous-year booleans accept TRUE, 1, YES or Y in any
                                        ' case. Everything else is written as false.
                                        If (UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "TRUE" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "1" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "YES" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "Y") Then
                                            strValue = "true"
                                        Else
                                            strValue = "false"
                                        End If
                                        textWriter.WriteString(strValue)
                                    Else
                                        ' A string type in another casing, such as
                                        ' xbrli:stringitemtype, does not set blnStringData and is
                                        ' written here without trimming.
                                        textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                    End If

                                    textWriter.WriteEndElement()

                                    Dim drNewApplicable As DataRow
                                    drNewApplicable = dtElementTaging.NewRow
                                    drNewApplicable.Item("ElementName") = strElementName
                                    drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                    drNewApplicable.Item("ContextRefence") = strContextRef
                                    drNewApplicable.Item("CompanyID") = intCompanyID
                                    drNewApplicable.Item("TableName") = strTableName
                                    dtElementTaging.Rows.Add(drNewApplicable)
                                End If
                            End If

                        End If
                    End If
99:
                    ' Second previous-year pass. Every row that passes the consolidation filter
                    ' reaches here, including abstract rows and the tables sent by GoTo 99, so a
                    ' fact may be tried a second time. The dtElementTaging check by element name
                    ' and context keeps a fact already written in the first pass from being
                    ' written again.
                    If blnZeroDecimals = False Then
                        ' The previous-year text must be neither empty nor "0". DBNull reads as
                        ' empty.
                        If (dtSchedule.Rows(lnCounter)("PYAmount").ToString <> "" And dtSchedule.Rows(lnCounter)("PYAmount").ToString <> "0") Then
                            ' The test above is on text, so a previous-year monetary value whose
                            ' text is 0.00 gets this far and is written as a zero fact. The first
                            ' pass, which tests Val, left that value out.
                            If (blnTextDataType = True And IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")).ToString = "") Then
                            Else
                                ' This branch takes monetary, percent and decimal types. Other
                                ' types reach the ElseIf below only when the element is mandatory
                                ' and flagged for tagging.
                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                    If (strElementName = "DateOfRedemptionOnPrivatePlacementOfPreferenceShare" And dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType").ToString.ToLower = "xbrli:dateItemType".ToLower) Then
                                    Else
                                        If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                            ' The counter is increased before the duplicate check,
                                            ' so an attempt dropped as a duplicate still uses up a
                                            ' number.
                                            lnTAG += 1
                                            ' Trace: Reserves-Opening is monetary and instant,
                                            ' with PY 80 and strPreviousYear ending in 2014. The
                                            ' first pass wrote it at I2013. Here the same I2013 is
                                            ' built, the duplicate check finds the record and
                                            ' nothing is written, yet lnTAG has grown by one.
                                            strContextRef = ""
                                            If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                                CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                                strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                                strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                            ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then

                                                If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                                    ' Abstract rows reach label 99 without passing the
                                                    ' first-year exit, so in a first-year filing they
                                                    ' can still get previous-year facts here. Only
                                                    ' opening and brought-forward rows are stopped by
                                                    ' this check.
                                                    If chkFirstYearOfFiling.Checked = True Then
                                                        GoTo L16
                                                    Else
                                                        ' An opening or brought-forward instant is dated at
                                                        ' the end of the year before the previous one. For
                                                        ' example, it is I2014 when strPreviousYear ends in
                                                        ' 2015.
                                                        CreateContextReferenceCYPY("I", CStr(Val(Strings.Right(strPreviousYear, 4) - 1)), textWriter)

                                                        strContextRef = "I" & CStr(Val(Strings.Right(strPreviousYear, 4) - 1))
                                                    End If
                                                ElseIf strElementName.EndsWith("-Closing") Or strElementName.EndsWith("-Carried to Balance Sheet") Then
                                                    ' A closing row's previous-year fact sits at the
                                                    ' previous year-end, the same instant as the current
                                                    ' year's opening context.
                                                    CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                                    strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                                Else
                                                    CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                                                    strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                                End If

                                            End If


                                            ' Same duplicate check, which is what stops this pass
                                            ' from repeating a fact from the first pass.
                                            If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                                textWriter.WriteStartElement(strPrefix & ":" & strElementName)

                                                lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                                Application.DoEvents()

                                                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", strDecimals)
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", "4")
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", "2")
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", "INF")
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", strDecimals)
                                                End If

                                                If strContextRef <> "" Then
                                                    textWriter.WriteAttributeString("contextRef", strContextRef)
                                                End If

                                                ' The type test that admits this branch lets in
                                                ' monetary, percent and decimal types. These take
                                                ' the monetary, decimal and percent writers of this
                                                ' chain.
                                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                                    textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "Shares")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateitemtype" Then
                                                    If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                                        ' Date Should be in format yyyy-MM-dd  ie. 2011-03-31 
                                                        textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))).ToString("yyyy-MM-dd"))
                                                    End If
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textBlockItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textblockitemtype" Then
                                                    Dim myWeb As WebBrowser
                                                    Dim strExistData As String
                                                    strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                    If strExistData.StartsWith("{\") = True Then
                                                        rDisclosure.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                    Else
                                                        rDisclosure.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                    End If

                                                    If rDisclosure.Text.Trim <> "" Then
                                                        If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                                            textWriter.WriteString(rDisclosure.Text.Trim)
                                                        Else
                                                            Dim strDisclosureContent As String
                                                            strDisclosureContent = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                            If strDisclosureContent = "" Then
                                                                Dim RTFtoHTML1 As RTFtoHTML = New RTFtoHTML
                                                                RTFtoHTML1.rtf = rDisclosure.Rtf
                                                                ' Previous-year fallback files use the
                                                                ' TPDisclosurePY prefix but share the lnDisclosure
                                                                ' counter with the current-year ones.
                                                                File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm", RTFtoHTML1.html)

                                                                myWeb = New WebBrowser
                                                                myWeb.Visible = False
                                                                myWeb.Navigate(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm")

                                                                While myWeb.ReadyState <> WebBrowserReadyState.Complete
                                                                    Application.DoEvents()
                                                                End While
                                                                textWriter.WriteString(myWeb.DocumentText)
                                                                lnDisclosure += 1
                                                                myWeb.Stop()
                                                                myWeb.Dispose()
                                                            Else
                                                                strDisclosureContent = CleanHtml(strDisclosureContent, chkIncludeBorder.Checked)
                                                                textWriter.WriteString(CStr(IIf(String.IsNullOrEmpty(strDisclosureContent), rDisclosure.Text, strDisclosureContent)).ToString())
                                                            End If
                                                        End If
                                                    End If

                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanitemtype" Then
                                                    If (UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "TRUE" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "1" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "YES" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "Y") Then
                                                        strValue = "true"
                                                    Else
                                                        strValue = "false"
                                                    End If
                                                    textWriter.WriteString(strValue)
                                                Else
                                                    textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                End If

                                                textWriter.WriteEndElement()

                                                Dim drNewApplicable As DataRow
                                                drNewApplicable = dtElementTaging.NewRow
                                                drNewApplicable.Item("ElementName") = strElementName
                                                drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                                drNewApplicable.Item("ContextRefence") = strContextRef
                                                drNewApplicable.Item("CompanyID") = intCompanyID
                                                drNewApplicable.Item("TableName") = strTableName
                                                dtElementTaging.Rows.Add(drNewApplicable)
                                            End If
                                        End If
                                    End If
                                ElseIf blnMandatory = True And blnTagElement = True Then
                                    ' blnMandatory is set only on the non-abstract path, and that
                                    ' path leaves a first-year filing before label 99. This branch
                                    ' therefore never runs in a first-year filing and needs no
                                    ' first-year check.
                                    strContextRef = ""
                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                        CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                        strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                        strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                        If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                            CreateContextReferenceCYPY("I", CStr(Val(Strings.Right(strPreviousYear, 4) - 1)), textWriter)

                                            strContextRef = "I" & CStr(Val(Strings.Right(strPreviousYear, 4) - 1))
                                        Else
                                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                        End If
                                    End If


                                    ' A date-typed
                                    ' DateOfRedemptionOnPrivatePlacementOfPreferenceShare row gets
                                    ' no previous-year fact from this branch.
                                    If (strElementName = "DateOfRedemptionOnPrivatePlacementOfPreferenceShare" And dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType").ToString.ToLower = "xbrli:dateItemType".ToLower) Then
                                    Else
                                        If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                            lnTAG += 1
                                            strContextRef = ""
                                            If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                                CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                                strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                                strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                            ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then

                                                If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                                    CreateContextReferenceCYPY("I", CStr(Val(Strings.Right(strPreviousYear, 4) - 1)), textWriter)

                                                    strContextRef = "I" & CStr(Val(Strings.Right(strPreviousYear, 4) - 1))
                                                ElseIf strElementName.EndsWith("-Closing") Or strElementName.EndsWith("-Carried to Balance Sheet") Then
                                                    CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                                    strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                                Else
                                                    CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                                                    strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                                End If

                                            End If


                                            ' Skips the fact when this stored name and context are
                                            ' already in dtElementTaging.
                                            If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                                textWriter.WriteStartElement(strPrefix & ":" & strElementName)

                                                lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                                Application.DoEvents()

                                                textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", strDecimals)
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", "4")
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", "2")
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", "INF")
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                    textWriter.WriteAttributeString("decimals", strDecimals)
                                                End If

                                                If strContextRef <> "" Then
                                                    textWriter.WriteAttributeString("contextRef", strContextRef)
                                                End If

                                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                                    textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                                    textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                    textWriter.WriteAttributeString("unitRef", "Shares")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateitemtype" Then
                                                    ' This date writer hands the column value to CDate
                                                    ' directly. A value already held as a date is only
                                                    ' formatted, while text is parsed with the regional
                                                    ' settings.
                                                    If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                                        ' Date Should be in format yyyy-MM-dd  ie. 2011-03-31 
                                                        textWriter.WriteString(CDate(dtSchedule.Rows(lnCounter)("PYAmount")).ToString("yyyy-MM-dd"))
                                                    End If
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanitemtype" Then
                                                    ' A stored No writes false, so a mandatory boolean
                                                    ' is present either way. A stored 0 never gets here,
                                                    ' because the text test above leaves it out.
                                                    If (UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "TRUE" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "1" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "YES" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "Y") Then
                                                        strValue = "true"
                                                    Else
                                                        strValue = "false"
                                                    End If
                                                    textWriter.WriteString(strValue)
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textBlockItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textblockitemtype" Then
                                                    ' Text blocks reach a previous-year writer only
                                                    ' through this mandatory branch, since the branch
                                                    ' above admits only monetary, percent and decimal
                                                    ' types.
                                                    Dim myWeb As WebBrowser

                                                    Dim strExistData As String

                                                    strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                    If strExistData.StartsWith("{\") = True Then
                                                        rDisclosure.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                    Else
                                                        rDisclosure.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                    End If

                                                    If rDisclosure.Text.Trim <> "" Then
                                                        If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                                            textWriter.WriteString(rDisclosure.Text.Trim)
                                                        Else
                                                            Dim strDisclosureContent As String
                                                            strDisclosureContent = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                            If strDisclosureContent = "" Then
                                                                Dim RTFtoHTML1 As RTFtoHTML = New RTFtoHTML
                                                                RTFtoHTML1.rtf = rDisclosure.Rtf
                                                                File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm", RTFtoHTML1.html)

                                                                myWeb = New WebBrowser
                                                                myWeb.Visible = False
                                                                myWeb.Navigate(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm")

                                                                While myWeb.ReadyState <> WebBrowserReadyState.Complete
                                                                    Application.DoEvents()
                                                                End While
                                                                textWriter.WriteString(myWeb.DocumentText)
                                                                lnDisclosure += 1
                                                                myWeb.Stop()
                                                                myWeb.Dispose()
                                                            Else
                                                                strDisclosureContent = CleanHtml(strDisclosureContent, chkIncludeBorder.Checked)
                                                                textWriter.WriteString(CStr(IIf(String.IsNullOrEmpty(strDisclosureContent), rDisclosure.Text, strDisclosureContent)).ToString())
                                                            End If
                                                        End If
                                                    End If

                                                Else
                                                    textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                End If

                                                textWriter.WriteEndElement()

                                                Dim drNewApplicable As DataRow
                                                drNewApplicable = dtElementTaging.NewRow
                                                drNewApplicable.Item("ElementName") = strElementName
                                                drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                                drNewApplicable.Item("ContextRefence") = strContextRef
                                                drNewApplicable.Item("CompanyID") = intCompanyID
                                                drNewApplicable.Item("TableName") = strTableName
                                                dtElementTaging.Rows.Add(drNewApplicable)
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        Else
                            ' tag Previous Year Zero values 
                            If (dtSchedule.Rows(lnCounter)("PYAmount").ToString <> "" And dtSchedule.Rows(lnCounter)("PYAmount").ToString <> "0") Then
                                If (blnTextDataType = True And rMultiDataPY.Text = "") Then
                                Else
                                    ' Compared with the branch above, the numeric writers here
                                    ' date every instant at the end of strPreviousYear, opening
                                    ' and brought-forward rows included.
                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                        If (strElementName = "DateOfRedemptionOnPrivatePlacementOfPreferenceShare" And dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType").ToString.ToLower = "xbrli:dateItemType".ToLower) Then
                                        Else
                                            If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                                lnTAG += 1
                                                strContextRef = ""
                                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                                    CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                                    CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                                    strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                                End If

                                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                                    textWriter.WriteStartElement(strPrefix & ":" & strElementName)

                                                    lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                                    Application.DoEvents()

                                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", "4")
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", "2")
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", "INF")
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                                    End If

                                                    If strContextRef <> "" Then
                                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                                    End If

                                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "INR")
                                                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "INR")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "Shares")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateitemtype" Then
                                                        If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                                            ' Date Should be in format yyyy-MM-dd  ie. 2011-03-31 
                                                            textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))).ToString("yyyy-MM-dd"))
                                                        End If
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textBlockItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textblockitemtype" Then
                                                        Dim myWeb As WebBrowser
                                                        Dim strExistData As String
                                                        strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                        If strExistData.StartsWith("{\") = True Then
                                                            rDisclosure.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                        Else
                                                            rDisclosure.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                        End If

                                                        If rDisclosure.Text.Trim <> "" Then
                                                            If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                                                textWriter.WriteString(rDisclosure.Text.Trim)
                                                            Else
                                                                Dim strDisclosureContent As String
                                                                strDisclosureContent = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                                If strDisclosureContent = "" Then
                                                                    Dim RTFtoHTML1 As RTFtoHTML = New RTFtoHTML
                                                                    RTFtoHTML1.rtf = rDisclosure.Rtf
                                                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm", RTFtoHTML1.html)

                                                                    myWeb = New WebBrowser
                                                                    myWeb.Visible = False
                                                                    myWeb.Navigate(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm")

                                                                    While myWeb.ReadyState <> WebBrowserReadyState.Complete
                                                                        Application.DoEvents()
                                                                    End While
                                                                    textWriter.WriteString(myWeb.DocumentText)
                                                                    lnDisclosure += 1
                                                                    myWeb.Stop()
                                                                    myWeb.Dispose()
                                                                Else
                                                                    strDisclosureContent = CleanHtml(strDisclosureContent, chkIncludeBorder.Checked)
                                                                    textWriter.WriteString(CStr(IIf(String.IsNullOrEmpty(strDisclosureContent), rDisclosure.Text, strDisclosureContent)).ToString())
                                                                End If
                                                            End If
                                                        End If

                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanitemtype" Then
                                                        If (UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "TRUE" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "1" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "YES" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "Y") Then
                                                            strValue = "true"
                                                        Else
                                                            strValue = "false"
                                                        End If
                                                        textWriter.WriteString(strValue)
                                                    Else
                                                        textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    End If

                                                    textWriter.WriteEndElement()

                                                    Dim drNewApplicable As DataRow
                                                    drNewApplicable = dtElementTaging.NewRow
                                                    drNewApplicable.Item("ElementName") = strElementName
                                                    drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                                    drNewApplicable.Item("ContextRefence") = strContextRef
                                                    drNewApplicable.Item("CompanyID") = intCompanyID
                                                    drNewApplicable.Item("TableName") = strTableName
                                                    dtElementTaging.Rows.Add(drNewApplicable)
                                                End If
                                            End If
                                        End If
                                    ElseIf blnMandatory = True And blnTagElement = True Then
                                        strContextRef = ""
                                        If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                            CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                            strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                            strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                        ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then
                                            If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                                CreateContextReferenceCYPY("I", CStr(Val(Strings.Right(strPreviousYear, 4) - 1)), textWriter)

                                                strContextRef = "I" & CStr(Val(Strings.Right(strPreviousYear, 4) - 1))
                                            Else
                                                CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                                strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                            End If
                                        End If

                                        If (strElementName = "DateOfRedemptionOnPrivatePlacementOfPreferenceShare" And dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType").ToString.ToLower = "xbrli:dateItemType".ToLower) Then
                                        Else
                                            If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                                lnTAG += 1
                                                strContextRef = ""
                                                If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "duration" Then
                                                    CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                                ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("PeriodType") = "instant" Then

                                                    ' In this mandatory branch, opening and
                                                    ' brought-forward rows do step back a further year,
                                                    ' as in the mandatory branch above.
                                                    If strElementName.EndsWith("-Opening") Or strElementName.EndsWith("-Brought Forward") Then
                                                        CreateContextReferenceCYPY("I", CStr(Val(Strings.Right(strPreviousYear, 4) - 1)), textWriter)

                                                        strContextRef = "I" & CStr(Val(Strings.Right(strPreviousYear, 4) - 1))
                                                    ElseIf (strElementName.EndsWith("-Closing") Or strElementName.EndsWith("-Carried to Balance Sheet")) Then
                                                        CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)

                                                        strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                                    Else
                                                        CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                                                        strContextRef = "I" & Strings.Right(strPreviousYear, 4)

                                                    End If
                                                End If

                                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                                    textWriter.WriteStartElement(strPrefix & ":" & strElementName)

                                                    lblStatus2.Text = "Writing Taxonomy Element : " & strElementName
                                                    Application.DoEvents()

                                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", "4")
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", "2")
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", "INF")
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                        textWriter.WriteAttributeString("decimals", strDecimals)
                                                    End If

                                                    If strContextRef <> "" Then
                                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                                    End If

                                                    If dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:monetaryitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "INR")
                                                        textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:decimalitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "INR")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:perShareItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:pershareitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "num:percentitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:pureitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "Pure")
                                                        textWriter.WriteString(FormatNumber((Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:sharesitemtype" Then
                                                        textWriter.WriteAttributeString("unitRef", "Shares")
                                                        textWriter.WriteString(Val(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:dateitemtype" Then
                                                        If IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")) <> "" Then
                                                            ' Date Should be in format yyyy-MM-dd  ie. 2011-03-31 
                                                            textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))).ToString("yyyy-MM-dd"))
                                                        End If
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "xbrli:booleanitemtype" Then
                                                        If (UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "TRUE" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "1" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "YES" Or UCase(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))) = "Y") Then
                                                            strValue = "true"
                                                        Else
                                                            strValue = "false"
                                                        End If
                                                        textWriter.WriteString(strValue)
                                                    ElseIf dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textBlockItemType" Or dtTaxonomy.Select("ElementName='" & strPrevElement & "'")(0).Item("DataType") = "nonnum:textblockitemtype" Then
                                                        Dim myWeb As WebBrowser

                                                        Dim strExistData As String

                                                        strExistData = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                        If strExistData.StartsWith("{\") = True Then
                                                            rDisclosure.Rtf = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                        Else
                                                            rDisclosure.Text = CStr(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount")))
                                                        End If

                                                        If rDisclosure.Text.Trim <> "" Then
                                                            If rDisclosure.Text.Trim.ToUpper = "NA" Then
                                                                textWriter.WriteString(rDisclosure.Text.Trim)
                                                            Else
                                                                Dim strDisclosureContent As String
                                                                strDisclosureContent = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                                If strDisclosureContent = "" Then
                                                                    Dim RTFtoHTML1 As RTFtoHTML = New RTFtoHTML
                                                                    RTFtoHTML1.rtf = rDisclosure.Rtf
                                                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm", RTFtoHTML1.html)

                                                                    myWeb = New WebBrowser
                                                                    myWeb.Visible = False
                                                                    myWeb.Navigate(Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm")

                                                                    While myWeb.ReadyState <> WebBrowserReadyState.Complete
                                                                        Application.DoEvents()
                                                                    End While
                                                                    textWriter.WriteString(myWeb.DocumentText)
                                                                    lnDisclosure += 1
                                                                    myWeb.Stop()
                                                                    myWeb.Dispose()
                                                                Else
                                                                    strDisclosureContent = CleanHtml(strDisclosureContent, chkIncludeBorder.Checked)
                                                                    textWriter.WriteString(CStr(IIf(String.IsNullOrEmpty(strDisclosureContent), rDisclosure.Text, strDisclosureContent)).ToString())
                                                                End If
                                                            End If
                                                        End If
                                                    Else
                                                        textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dtSchedule.Rows(lnCounter)("PYAmount")), "", dtSchedule.Rows(lnCounter)("PYAmount"))))
                                                    End If

                                                    textWriter.WriteEndElement()

                                                    Dim drNewApplicable As DataRow
                                                    drNewApplicable = dtElementTaging.NewRow
                                                    drNewApplicable.Item("ElementName") = strElementName
                                                    drNewApplicable.Item("TAGName") = "TAG" & lnTAG.ToString
                                                    drNewApplicable.Item("ContextRefence") = strContextRef
                                                    drNewApplicable.Item("CompanyID") = intCompanyID
                                                    drNewApplicable.Item("TableName") = strTableName
                                                    dtElementTaging.Rows.Add(drNewApplicable)
                                                End If
                                            End If
                                        End If

                                    End If
                                End If
                            End If

                        End If


                    End If
                End If
' L16 ends the work for the current row. Every GoTo L16 abandons whatever remains of the row,
' previous year included.
L16:
            End If
        Next
        ' Keeps the normal path from running into the error handler.
        Exit Sub
' Reached on any runtime error in the method. Err still holds the failure while the two messages
' read its description, and Resume Next then clears Err before going on.
L17:
        ' An element left open by the failure is not closed here: Resume Next goes on inside it to
        ' its own WriteEndElement, so a second close here would close its parent as well.
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' The second message names the element and table so the failing row can be traced. Both
        ' boxes wait for the user before the run goes on.
        MsgBox("There is some problem in writing the ElementName" & strElementName & " Of Table " & strTableName & vbNewLine & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume Next continues with the statement after the one that failed, still inside the
        ' same row, not with the next row.
        Resume Next

    End Sub

End Class
