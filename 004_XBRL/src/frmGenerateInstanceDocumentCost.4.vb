Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes one schedule table for the current company, year and report type. Each row gives a
    ''' current-year fact and, where allowed, a previous-year fact. lnTAG is passed ByRef so tag ids
    ''' keep increasing across every schedule written into the same document. strDecimals is written
    ''' on monetary, integer and shares facts.
    ''' </summary>
    Private Sub WriteSchedule(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String)
        ' Any runtime error jumps to ErrHandler. It closes an element that was left open, shows
        ' the error and stops this schedule. Facts already written stay in the output.
        On Error GoTo ErrHandler
        ' Fill adds a table to this DataSet. The DataSet is created fresh on every call, so rows
        ' from an earlier schedule never mix with this one.
        Dim dsAvailableSchedule As New DataSet
        ' The empty table created here is only a placeholder. It is replaced by the filled table
        ' before the loop reads any row.
        Dim dt As New DataTable
        ' An open connection is reused. A new one is created only when the old one is closed or
        ' broken.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' cnDraleTix is not declared in this method. Replacing it here also changes the
            ' connection that later schedules and other callers see. Each new connection is built
            ' from strRegConnectionString.
            cnDraleTix = New SqlConnection(strRegConnectionString)
            ' The connection is opened before the adapter runs. Because it is already open, Fill
            ' leaves it open afterwards instead of closing it, and the next call can reuse it.
            cnDraleTix.Open()
        End If

        ' The table name is wrapped in brackets with any "]" doubled, so a name containing "]" is
        ' still read as one identifier. FY goes in as a parameter. The company id and report type
        ' are numbers and are joined into the text as they are. The "Order by ID" matters because
        ' a later step reads the row before the current one.
        StrSql = "Select * From [" & strTableName.Replace("]", "]]") & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString() & " Order by ID"
        ' StrSql is not declared in this method, so its text stays set after the call. The adapter
        ' runs the query on cnDraleTix only when Fill is called, not when it is built.
        Dim da As New SqlDataAdapter(StrSql, cnDraleTix)
        ' A null year string is sent as an empty string rather than as no value.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' The DataTable is named with the literal text "strTableName", not with the variable's
        ' value. The next line must look it up under that same literal.
        da.Fill(dsAvailableSchedule, "strTableName")
        ' If no row matches the company, year and report type, the table is empty. The loop below
        ' then never runs and the schedule writes nothing. The loop reads the ElementName,
        ' CYAmount and PYAmount columns from this table.
        dt = dsAvailableSchedule.Tables("strTableName")

        ' strValue holds the "true" or "false" text built for a boolean fact just before it is
        ' written.
        Dim strValue As String
        ' strTaxonomyTableName keeps the row's ElementName with any suffix such as "-Opening"
        ' still attached. strElementName holds the stripped and mapped name, which is written and
        ' looked up in the taxonomy.
        Dim strTaxonomyTableName As String
        ' blnIsT marks a text block row. It is read only where a non-empty value is about to be
        ' written, to drop text blocks whose plain text is empty.
        Dim blnIsT As Boolean
        ' blnIsLB marks an xbrli:stringItemType row. It sends both years down the string paths,
        ' which write trimmed text with no unit or decimals.
        Dim blnIsLB As Boolean

        ' blnIncludeInextbrlFile asks for a fact to be written even when its amount reads as zero.
        ' It is set by the mandatory list, the reconciliation check, the fixed revenue names, a
        ' non-zero amount in either year, or a matching opening balance.
        Dim blnIncludeInextbrlFile As Boolean

        ' strElementName is set afresh from the row on each pass, so no name carries over from one
        ' row to the next.
        Dim strElementName As String = ""
        ' strPrefix is the namespace prefix placed in front of every element written for the row.
        ' It is taken from the row's taxonomy entry.
        Dim strPrefix As String
        ' blnElementOpen is True only between WriteStartElement and WriteEndElement. ErrHandler
        ' reads it to decide whether an element has to be closed.
        Dim blnElementOpen As Boolean

        Dim i As Integer
        ' strContextRef holds the context id of the fact being written. Each write path first sets
        ' it back to an empty string. An empty value means no contextRef attribute is written.
        Dim strContextRef As String = ""

        ' Rows are handled one at a time in ID order. For each row the current-year fact is
        ' handled first, then the previous-year fact. Both facts check against and add to the same
        ' duplicate table, dtElementTaging.
        For i = 0 To dt.Rows.Count - 1
            ' These flags are declared outside the loop and would otherwise keep the previous
            ' row's values, so they are reset for every row.
            blnIsLB = False
            blnIsT = False
            blnIncludeInextbrlFile = False
            ' ElementName may carry a suffix that says which balance the row holds. The text is
            ' kept as read so that the suffix can still choose the fact's date later.
            strTaxonomyTableName = dt.Rows(i)("ElementName")

            ' "-Opening" and "-Closing" are 8 characters long, "-Brought Forward" is 16 and
            ' "-Carried to Balance Sheet" is 25, so each Substring removes exactly its own suffix.
            ' For example, "X-Opening" becomes "X". The unstripped name stays in
            ' strTaxonomyTableName and later decides which year-end the fact is dated at.
            If strTaxonomyTableName.EndsWith("-Opening") Then
                strElementName = strTaxonomyTableName.Substring(0, strTaxonomyTableName.Length - 8)
            ElseIf strTaxonomyTableName.EndsWith("-Closing") Then
                strElementName = strTaxonomyTableName.Substring(0, strTaxonomyTableName.Length - 8)
            ElseIf strTaxonomyTableName.EndsWith("-Brought Forward") Then
                strElementName = strTaxonomyTableName.Substring(0, strTaxonomyTableName.Length - 16)
            ElseIf strTaxonomyTableName.EndsWith("-Carried to Balance Sheet") Then
                strElementName = strTaxonomyTableName.Substring(0, strTaxonomyTableName.Length - 25)
            Else
                ' A name with none of the four suffixes is used as it is, so it must match the
                ' taxonomy spelling exactly.
                strElementName = strTaxonomyTableName
            End If

            ' This maps stored element names to the taxonomy names that are written out. Names
            ' that lead to Continue For are never written for either year.
            Select Case strElementName
                ' A renamed element keeps its row's amounts, suffix and year handling. Only the
                ' name that is looked up and written changes. For example, a row stored as
                ' "CETACodeOfManufacturedProduct" is checked against the taxonomy and written as
                ' "CTACodeOfManufacturedProduct".
                Case "CETACodeOfManufacturedProduct"
                    strElementName = "CTACodeOfManufacturedProduct"
                Case "SubheadingOfCETACode"
                    strElementName = "SubheadingOfCTACode"
                Case "TotalRevenueAsPerFinancialAccounts"
                    strElementName = "RevenueAsPerFinancialAccounts"
                Case "ExtraordinaryIncome"
                    strElementName = "ExceptionalAndExtraOrdinaryIncome"
                Case "TotalRevenueIncludingExtraordinaryIncome"
                    strElementName = "RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome"
                Case "ProductionAsPerExciseRecords"
                    strElementName = "ProductionAsPerExciseOrGSTRecords"
                Case "ServicesProvidedAsPerServiceTaxRecords"
                    strElementName = "ServicesProvidedAsPerServiceTaxOrGSTRecords"
                Case "ExciseAndOtherDutiesOfCompany"
                    strElementName = "TaxesAndOtherDutiesOfCompany"
                ' Only the base SRN element is renamed and written. Its four "Additional" variants
                ' below are dropped, so these rows give at most one SRN fact per context.
                Case "SRNNumberOfForm23CFormCRA2"
                    strElementName = "SRNNumberOfFormCRA2"
                ' Continue For leaves the row before any fact is written or any tag number is
                ' taken, for both years.
                Case "ExplanationOfCompanyToEveryReservationOrQualificationOfCostAuditorsExplanatory"
                    Continue For
                Case "SRNNumberOfForm23CFormCRA2Additional1"
                    Continue For
                Case "SRNNumberOfForm23CFormCRA2Additional2"
                    Continue For
                Case "SRNNumberOfForm23CFormCRA2Additional3"
                    Continue For
                Case "SRNNumberOfForm23CFormCRA2Additional4"
                    Continue For
                Case "DisclosureRelatingToSubmissionOfPerformanceAppraisalReportExplanatory"
                    Continue For
                Case "FinishedGoodsStockToSalesOfCompanyInMonths"
                    Continue For
                ' These prior-year date and duration elements have no meaning in a first-year
                ' filing, so they are skipped there.
                Case "DateOfStartOfFirstPreviousFinancialYear", "DateOfEndOfFirstPreviousFinancialYear", "DurationInMonthsOfPreviousFinancialYear"
                    ' When the filing is not a first-year filing, these three names go on through
                    ' the normal checks with no renaming.
                    If chkFirstYearOfFiling.Checked Then Continue For
            End Select

            ' An element that is not in the taxonomy table is skipped for both years.
            If dtTaxonomyCost.Select("ElementName='" & strElementName.Replace("'", "''") & "'").Length = 0 Then GoTo SkipThisElement
            ' rt and rtPY are filled only for text blocks. Their plain text is checked later to
            ' drop disclosures that have no visible content. A value is treated as RTF only when
            ' it starts with "{\".
            Dim rt As New RichTextBox
            Dim rtPY As New RichTextBox

            ' This comparison ignores case. The Select Case lists further down match only the
            ' exact spellings they name.
            If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType").ToString.ToLower = ("nonnum:textBlockItemType").ToLower() Then
                ' Only blnIsT is set here. A text block never matches the string type checked
                ' below, so it goes down the non-string paths and reaches their text block Case
                ' arms.
                blnIsT = True
                ' IIf always evaluates both of its arguments. Here both are plain column reads, so
                ' the check only picks which one is used. A null amount becomes an empty string,
                ' which leaves rt empty.
                If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString.StartsWith("{\") Then
                    ' Setting Rtf on a RichTextBox parses the text. A value that starts with "{\"
                    ' but is not valid RTF raises an error there, and ErrHandler then ends the
                    ' schedule.
                    rt.Rtf = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                Else
                    ' A value that is not RTF is loaded as plain text, so rt.Text holds the value
                    ' exactly as stored.
                    rt.Text = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                End If
                ' The previous-year value is loaded into its own box, rtPY, so the later
                ' empty-text check for that year does not depend on the current-year text.
                If IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")).ToString.StartsWith("{\") Then
                    rtPY.Rtf = IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))
                Else
                    rtPY.Text = IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))
                End If
            End If

            ' Only this exact spelling marks a string fact. String facts take their own path and
            ' are written with no decimals or unit.
            If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType") = "xbrli:stringItemType" Then
                ' blnIsLB is set only for the exact spelling "xbrli:stringItemType". Any other
                ' casing leaves it False, and the row then goes down the same paths as numeric and
                ' other types.
                blnIsLB = True
            End If

            ' The prefix and element name are joined into one qualified name such as
            ' "prefix:Element". For the output to be namespace-valid, that prefix has to be bound
            ' on an enclosing element.
            strPrefix = dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("Prefix")

            ' When intNatureOfReport is 0, any element that ISConsolidated reports as consolidated
            ' is left out.
            If intNatureOfReport = enumNatureOfReport.Standalone And ISConsolidated(strElementName) = True Then GoTo SkipThisElement

            ' Abstract elements are headings in the taxonomy and never carry a value.
            If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("Abstract").ToString.ToLower = "true" Then GoTo SkipThisElement

            ' Mandatory elements are written even when their amount is zero.
            If dtMandatoryCost.Select("ElementName='" & strElementName & "'").Length > 0 Then blnIncludeInextbrlFile = True

            ' The match uses the unstripped row name and applies only to this one schedule. The
            ' row must not be the first in the table, because the check reads the row at i - 1.
            If strTableName = "Compliance - ReconciliationStatement" And strTaxonomyTableName = "AmountOfExpensesnotConsideredInCostAccounts" Then
                ' This reads the row before the current one in ID order. It depends on the "Order
                ' by ID" in the query and on that row holding the related amount.
                If Val(IIf(IsDBNull(dt.Rows(i - 1)("CYAmount")), "", dt.Rows(i - 1)("CYAmount"))) > 0 Then
                    ' The element is then written even at zero. For example, if the row before has
                    ' CYAmount "1500", Val gives 1500, which is above 0, so this row is kept.
                    blnIncludeInextbrlFile = True
                End If
            End If

            ' These revenue elements are always written, even at zero.
            If strElementName = "NetOperationalRevenueOfManufacturedProductOrService" OrElse strElementName = "OtherOperatingIncomesOfCompany" OrElse strElementName = "OtherIncomesOfCompany" OrElse strElementName = "RevenueAsPerFinancialAccounts" OrElse strElementName = "RevenueIncludingExceptionalExtraordinaryAndOtherComprehensiveIncome" OrElse strElementName = "TurnoverAsPerExciseOrServiceTaxOrGSTRecords" Then
                ' These names are compared after the mapping above. For example, a stored
                ' "TotalRevenueAsPerFinancialAccounts" row is forced through under the name
                ' "RevenueAsPerFinancialAccounts".
                blnIncludeInextbrlFile = True
            End If

            ' String facts never go through the forced-zero path. They are written only when the
            ' text is non-empty and not "0".
            If blnIsLB = True Then
                ' This cancels every earlier reason to force the row, the mandatory list included.
                ' A mandatory string element with no text therefore writes nothing.
                blnIncludeInextbrlFile = False
            Else

                ' Val reads only the leading numeric part of the text. So "12.5" gives 12.5,
                ' "31/03/2024" gives 31 and "Yes" or an empty string gives 0. Any non-zero current
                ' or previous year figure includes the row.
                If Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) <> 0 Or Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) <> 0 Then
                    ' The flag also affects the year whose own amount is zero. With CYAmount "100"
                    ' and an empty PYAmount, the current-year fact is written from its amount. The
                    ' previous-year fact then goes through the forced path with a zero amount,
                    ' outside a first-year filing and the excluded tables.
                    blnIncludeInextbrlFile = True
                ElseIf strTaxonomyTableName.EndsWith("-Closing") Then
                    ' A zero closing balance is kept when its matching opening row had a positive
                    ' previous-year amount. For example, "Stock-Closing" with zeros is written
                    ' when "Stock-Opening" has PYAmount "500". The lookup appends "-Opening" to
                    ' the stripped name.
                    If dt.Select("ElementName='" & strElementName & "-Opening'").Length > 0 Then
                        ' A null PYAmount becomes 0 here rather than an empty string, and Val
                        ' gives 0 for both. A negative amount does not count, because the test is
                        ' greater than 0.
                        If Val(IIf(IsDBNull(dt.Select("ElementName='" & strElementName & "-Opening'")(0)("PYAmount")), 0, dt.Select("ElementName='" & strElementName & "-Opening'")(0)("PYAmount"))) > 0 Then
                            blnIncludeInextbrlFile = True
                        End If
                    End If
                End If
            End If
            ' A current-year string fact is written whenever its text is neither empty nor "0".
            ' Val is not used here, so text such as "Yes" or "N/A" counts.
            If blnIsLB = True Then
                If (IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString <> "" And IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString <> "0") Then
                    ' The tag number is taken before the duplicate check, so a fact that turns out
                    ' to be a duplicate still uses up a number. Ids can then jump, for example
                    ' from TAG5 to TAG7.
                    lnTAG = lnTAG + 1
                    ' Clearing the id first matters when PeriodType is neither "duration" nor
                    ' "instant". The id then stays empty, and the fact is written with no
                    ' contextRef instead of the previous row's id.
                    strContextRef = ""
                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        ' Context ids are "D" for a duration or "I" for an instant, followed by
                        ' the last four characters of the year string. For a value ending in
                        ' "2024" they are "D2024" and "I2024". The same id must reach both
                        ' CreateContextReferenceCYPY and the contextRef attribute, or the fact
                        ' points at a context that was never defined.
                        CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strFY, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        ' Opening and brought-forward balances are dated at the previous year-end.
                        ' A first-year filing has no previous year, so such rows are dropped
                        ' completely. Continue For also skips the previous-year part of this row.
                        If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                            ' In a first-year filing the whole row is left here, including its
                            ' previous-year part. Nothing has been written for it yet, but the tag
                            ' number already taken stays unused.
                            If chkFirstYearOfFiling.Checked Then Continue For
                            ' strPreviousYear supplies the previous year-end. With a value ending
                            ' in "2023", a current-year opening balance gets the context "I2023".
                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                        ElseIf strTaxonomyTableName.EndsWith("-Closing") Or strTaxonomyTableName.EndsWith("-Carried to Balance Sheet") Then
                            ' Closing rows, carried-to-balance-sheet rows and rows with no suffix
                            ' all get the current year-end, so these two branches produce the same
                            ' id.
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        Else
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        End If
                    End If

                    ' A fact is written only if no entry in dtElementTaging already has this
                    ' element name and context id. The first row to reach a given element and
                    ' period wins, and later rows for the same pair write nothing.
                    If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                        ' The qualified name is built from the taxonomy prefix and the stripped,
                        ' mapped element name. Rows that differ only in suffix therefore write the
                        ' same element.
                        textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                        blnElementOpen = True
                        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)
                        If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)
                        ' The value is trimmed after the null check. WriteString escapes any
                        ' markup characters that remain in the text.
                        textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))).Trim))
                        textWriter.WriteEndElement()
                        blnElementOpen = False
                        Dim dNewRow As DataRow
                        ' The duplicate check reads this record for every later row, and for any
                        ' later schedule that uses the same table. This path sets no TableName on
                        ' the record.
                        dNewRow = dtElementTaging.NewRow
                        dNewRow("ElementName") = strElementName
                        dNewRow("TAGName") = "TAG" + lnTAG.ToString
                        dNewRow("ContextRefence") = strContextRef
                        dNewRow("CompanyID") = intCompanyID
                        dtElementTaging.Rows.Add(dNewRow)
                    End If
                End If
            Else

                ' Non-string facts with a non-zero current-year figure go here. Because of Val, a
                ' date such as "31/03/2024" also lands here, while "Yes" does not.
                If Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) <> 0 Then
                    ' The tag id is numbered before the context and duplicate checks, the same way
                    ' as in the string branch.
                    lnTAG = lnTAG + 1
                    strContextRef = ""
                    ' Duration facts get "D" plus the current year. Instant facts get "I" plus
                    ' either the previous or the current year-end, chosen from the unstripped row
                    ' name.
                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strFY, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                            ' Opening and brought-forward rows are dropped in a first-year filing,
                            ' even when their amount is non-zero.
                            If chkFirstYearOfFiling.Checked Then Continue For
                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                        ElseIf strTaxonomyTableName.EndsWith("-Closing") Or strTaxonomyTableName.EndsWith("-Carried to Balance Sheet") Then
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        Else
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        End If
                    End If

                    ' The first fact written for a given element and context wins. For example,
                    ' "X-Closing" and "X-Carried to Balance Sheet" both become element X at the
                    ' current year-end, so the later of the two writes nothing. Its tag number has
                    ' already been taken.
                    If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                        textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                        blnElementOpen = True
                        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)
                        ' Decimals depend on the data type. Monetary, integer and shares facts use
                        ' strDecimals. Percent uses 4. Decimal and pure use 2. Per-share uses INF.
                        ' Date, boolean, text and other types get no decimals. Only the spellings
                        ' listed match, and any other casing gets no attribute.
                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            ' Monetary and integer facts both use the caller's strDecimals, so one
                            ' value sets the precision for every such fact in this schedule.
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("decimals", "4")
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType"
                                textWriter.WriteAttributeString("decimals", "2")
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("decimals", "INF")
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                        End Select

                        ' All attributes have to be written before WriteString, because once
                        ' element content starts no more attributes can be added.
                        If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)
                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                ' Each unitRef must name a unit id that is defined in the same
                                ' instance document: "INR", "INRPerShare", "Pure" or "Shares".
                                textWriter.WriteAttributeString("unitRef", "INR")
                                ' Monetary amounts are converted from the stored reporting level
                                ' by ConvertToActualAmount, according to strCostLevelsOfRounding.
                                textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(dt.Rows(i)("CYAmount"))))
                            ' Integer and decimal facts are also written with the INR unit, using
                            ' the number Val read.
                            Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                ' Val returns a Double, which VB turns into text for WriteString.
                                ' A whole number such as 12 is written as "12".
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                ' Per-share values use the INRPerShare unit and are written
                                ' unscaled, with the INF decimals set above.
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                ' Percentages are stored as whole numbers and written as
                                ' fractions, so 12.5 becomes 0.125. This matches the 4 decimals
                                ' set above.
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) * 0.01)
                            Case "xbrli:pureItemType"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                ' Pure values are scaled like percentages, so 50 becomes 0.5. They
                                ' carry 2 decimals, where percentages carry 4.
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) * 0.01)
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("unitRef", "Shares")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            ' CDate raises an error for text it cannot read as a date, and
                            ' ErrHandler then ends the schedule.
                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                ' The date is parsed with CDate under the current culture and
                                ' written as yyyy-MM-dd. An empty value gives an empty element.
                                If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")) <> "" Then textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")))).ToString("yyyy-MM-dd"))
                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                ' After UCase, only TRUE, 1, YES or Y give "true". Anything else,
                                ' including an empty value, gives "false".
                                Dim strCY As String = UCase(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")))
                                If strCY = "TRUE" Or strCY = "1" Or strCY = "YES" Or strCY = "Y" Or strCY = "True" Or strCY = "Yes" Then
                                    strValue = "true"
                                Else
                                    strValue = "false"
                                End If
                                textWriter.WriteString(strValue)
                            ' This arm runs only for a text block whose current-year text Val
                            ' reads as non-zero, for example plain text that starts with a digit.
                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                ' Text blocks are turned into HTML by ConvertToHTMLFile. If that
                                ' returns nothing, the RTF is converted with RTFtoHTML instead,
                                ' written to a temp file and loaded into a hidden WebBrowser to
                                ' read back the document text.
                                Dim objWebBrowser As New System.Windows.Forms.WebBrowser
                                ' rDisclosure is not declared in this method and is reused for
                                ' every text block. Each load replaces whatever the previous one
                                ' left in it.
                                If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString.StartsWith("{\") Then
                                    rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                                Else
                                    rDisclosure.Text = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                                End If

                                ' A disclosure with only whitespace writes an empty element.
                                If rDisclosure.Text.Trim <> "" Then
                                    ' The trimmed RTF is passed along with the border and
                                    ' without-Word settings from the form's check boxes. An empty
                                    ' result selects the fallback below.
                                    Dim strNote As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim(), chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                    If strNote = "" Then

                                        'Write RTF data to File
                                        Dim oRichConverter As New RTFtoHTML
                                        oRichConverter.rtf = rDisclosure.Rtf
                                        ' lnDisclosure gives each temp file its own name. It goes
                                        ' up only on this fallback path.
                                        IO.File.WriteAllText(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", oRichConverter.html)
                                        objWebBrowser.Visible = False
                                        ' Navigate starts an asynchronous load of the file just
                                        ' written, which is why the loop below has to wait for it.
                                        objWebBrowser.Navigate(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                        ' DoEvents keeps processing messages so the browser can
                                        ' finish loading. Without this loop the browser would not
                                        ' reach Complete, and DocumentText could be read before
                                        ' the page has loaded.
                                        While (objWebBrowser.ReadyState <> Windows.Forms.WebBrowserReadyState.Complete)
                                            System.Windows.Forms.Application.DoEvents()
                                        End While
                                        ' WriteString escapes "<", ">" and "&". The HTML is
                                        ' therefore stored as escaped text inside the element, not
                                        ' as child elements.
                                        textWriter.WriteString(objWebBrowser.DocumentText)
                                        ' lnDisclosure is not local and is not reset in this
                                        ' method. It keeps rising across calls, so later temp
                                        ' files do not overwrite earlier ones.
                                        lnDisclosure = lnDisclosure + 1
                                        objWebBrowser.Stop()
                                        objWebBrowser.Dispose()

                                    Else
                                        ' CleanHtml receives the converter's HTML together with
                                        ' the border setting.
                                        strNote = CleanHtml(strNote, chkIncludeBorder.Checked)
                                        ' If CleanHtml returns nothing, the plain text of the
                                        ' disclosure is written instead.
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strNote), rDisclosure.Text, strNote).ToString())


                                    End If
                                End If
                                objWebBrowser.Dispose()
                            Case Else
                                ' Types with no arm above, including casings not listed, are
                                ' written as text through ReplaceSpecialCharacter with no unit or
                                ' decimals.
                                textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                        End Select

                        ' The element is closed before it is recorded. A failure during the write
                        ' therefore never leaves a record in dtElementTaging for an unfinished
                        ' fact.
                        textWriter.WriteEndElement()
                        blnElementOpen = False
                        Dim dNewRow As DataRow
                        dNewRow = dtElementTaging.NewRow
                        dNewRow("ElementName") = strElementName
                        dNewRow("TAGName") = "TAG" + lnTAG.ToString
                        dNewRow("ContextRefence") = strContextRef
                        dNewRow("CompanyID") = intCompanyID
                        ' TableName records which schedule produced the fact.
                        dNewRow("TableName") = strTableName
                        dtElementTaging.Rows.Add(dNewRow)
                    End If

                ElseIf blnIncludeInextbrlFile = True Then

                    strContextRef = ""
                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strFY, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                            ' A forced opening row is also dropped in a first-year filing. This
                            ' happens before any tag number is taken for it.
                            If chkFirstYearOfFiling.Checked Then Continue For
                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                        ElseIf strTaxonomyTableName.EndsWith("-Closing") Or strTaxonomyTableName.EndsWith("-Carried to Balance Sheet") Then
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        Else
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        End If
                    End If

                    ' This branch writes mandatory or forced elements whose amount is zero, so the
                    ' value written is zero or empty. The context computed here is the one used
                    ' for contextRef.
                    lnTAG = lnTAG + 1
                    strContextRef = ""
                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strFY, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                            If chkFirstYearOfFiling.Checked Then Continue For
                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                        ElseIf strTaxonomyTableName.EndsWith("-Closing") Or strTaxonomyTableName.EndsWith("-Carried to Balance Sheet") Then
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        Else
                            CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strFY, 4)
                        End If
                    End If

                    ' Prior-year date and duration elements are written here only when a value
                    ' exists and the filing is not a first-year filing.
                    If strElementName = "DateOfStartOfFirstPreviousFinancialYear" Or strElementName = "DateOfEndOfFirstPreviousFinancialYear" Or strElementName = "DurationInMonthsOfPreviousFinancialYear" Then
                        ' The value is tested as text, so an empty or null value leaves the row
                        ' here. A zero stored as "0" passes the test.
                        If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")) = "" Or chkFirstYearOfFiling.Checked Then Continue For
                    End If

                    If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then

                        ' From here on, the zero or empty value gets the same attributes and
                        ' formatting as in the non-zero branch above.
                        textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                        blnElementOpen = True
                        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)
                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("decimals", "4")
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType"
                                textWriter.WriteAttributeString("decimals", "2")
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("decimals", "INF")
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("decimals", strDecimals)

                        End Select

                        If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)
                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                ' Unlike the branch above, a null amount here first becomes an
                                ' empty string, and Val turns that into 0.
                                textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")))))
                            Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                ' A forced percentage of 0 is still 0 after scaling.
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) * 0.01)
                            Case "xbrli:pureItemType"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) * 0.01)
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("unitRef", "Shares")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                ' The guard above rules out DBNull, so the raw column can be
                                ' passed to CStr directly.
                                If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")) <> "" Then textWriter.WriteString(CDate(CStr(dt.Rows(i)("CYAmount"))).ToString("yyyy-MM-dd"))
                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                Dim strCY As String = UCase(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")))
                                If strCY = "TRUE" Or strCY = "1" Or strCY = "YES" Or strCY = "Y" Or strCY = "Yes" Or strCY = "True" Then
                                    strValue = "true"
                                Else
                                    strValue = "false"
                                End If
                                textWriter.WriteString(strValue)
                            ' A forced text block goes through the same HTML conversion as above.
                            ' If its plain text is empty after trimming, nothing goes inside the
                            ' element and it is left empty.
                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                Dim objWebBrowser As New System.Windows.Forms.WebBrowser
                                If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString.StartsWith("{\") Then
                                    rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                                Else
                                    rDisclosure.Text = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                                End If
                                If rDisclosure.Text.Trim <> "" Then
                                    Dim strNote As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim(), chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                    If strNote = "" Then

                                        'Write RTF data to File
                                        Dim oRichConverter As New RTFtoHTML
                                        oRichConverter.rtf = rDisclosure.Rtf
                                        IO.File.WriteAllText(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", oRichConverter.html)
                                        objWebBrowser.Visible = False
                                        objWebBrowser.Navigate(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                        While (objWebBrowser.ReadyState <> Windows.Forms.WebBrowserReadyState.Complete)
                                            System.Windows.Forms.Application.DoEvents()
                                        End While
                                        textWriter.WriteString(objWebBrowser.DocumentText)
                                        lnDisclosure = lnDisclosure + 1
                                        objWebBrowser.Stop()
                                        objWebBrowser.Dispose()

                                    Else
                                        strNote = CleanHtml(strNote, chkIncludeBorder.Checked)
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strNote), rDisclosure.Text, strNote).ToString())


                                    End If
                                End If
                                objWebBrowser.Dispose()

                            Case Else
                                textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                        End Select

                        textWriter.WriteEndElement()
                        blnElementOpen = False
                        Dim dNewRow As DataRow
                        dNewRow = dtElementTaging.NewRow
                        dNewRow("ElementName") = strElementName
                        dNewRow("TAGName") = "TAG" + lnTAG.ToString
                        dNewRow("ContextRefence") = strContextRef
                        dNewRow("CompanyID") = intCompanyID
                        dNewRow("TableName") = strTableName
                        dtElementTaging.Rows.Add(dNewRow)
                    End If

                ElseIf IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString <> "" And IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString <> "0" Then
                    ' A text block whose plain text is empty is skipped even though its raw RTF is
                    ' not.
                    If (blnIsT = True And rt.Text = "") Then
                        'it will not be considered
                    Else
                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            ' This Case is left empty on purpose. Numeric types whose text reads
                            ' as 0 write nothing here.
                            Case "xbrli:pureItemType", "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                            ' Text, dates, booleans, shares and per-share values reach this arm,
                            ' among others. Their tag number is taken here, after the numeric
                            ' types were filtered out.
                            Case Else
                                lnTAG = lnTAG + 1
                                strContextRef = ""
                                If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                                    CreateContextReferenceCYPY("D", Strings.Right(strFY, 4), textWriter)
                                    strContextRef = "D" & Strings.Right(strFY, 4)
                                ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                                    If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                                        If chkFirstYearOfFiling.Checked Then Continue For
                                        CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                                        strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                    ElseIf strTaxonomyTableName.EndsWith("-Closing") Or strTaxonomyTableName.EndsWith("-Carried to Balance Sheet") Then
                                        CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                        strContextRef = "I" & Strings.Right(strFY, 4)
                                    Else
                                        CreateContextReferenceCYPY("I", Strings.Right(strFY, 4), textWriter)
                                        strContextRef = "I" & Strings.Right(strFY, 4)
                                    End If
                                End If

                                ' As in the other branches, a fact whose element and context are
                                ' already recorded writes nothing.
                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                    textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                                    blnElementOpen = True
                                    textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)

                                    ' Only per-share and shares types reach this branch and still
                                    ' need decimals. Numeric types were excluded above.
                                    Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("decimals", "INF")
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("decimals", strDecimals)
                                    End Select

                                    If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)
                                    Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")))))
                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                                        Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                                        Case "num:percentItemType", "num:percentitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) * 0.01)
                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                                        Case "xbrli:pureItemType"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))) * 0.01)
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                            If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")) <> "" Then textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")))).ToString("yyyy-MM-dd"))
                                        ' This arm is the usual path for current-year text blocks,
                                        ' because RTF text reads as zero and so skips the first
                                        ' branch.
                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                            Dim objWebBrowser As New System.Windows.Forms.WebBrowser
                                            If IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")).ToString.StartsWith("{\") Then
                                                rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                                            Else
                                                rDisclosure.Text = IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))
                                            End If
                                            ' Text that is only whitespace writes an empty element
                                            ' here. Text that was exactly empty was already
                                            ' skipped by the rt check above.
                                            If rDisclosure.Text.Trim <> "" Then
                                                Dim strNote As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim(), chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                If strNote = "" Then

                                                    'Write RTF data to File
                                                    Dim oRichConverter As New RTFtoHTML
                                                    oRichConverter.rtf = rDisclosure.Rtf
                                                    IO.File.WriteAllText(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", oRichConverter.html)
                                                    objWebBrowser.Visible = False
                                                    objWebBrowser.Navigate(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                    While (objWebBrowser.ReadyState <> Windows.Forms.WebBrowserReadyState.Complete)
                                                        System.Windows.Forms.Application.DoEvents()
                                                    End While
                                                    textWriter.WriteString(objWebBrowser.DocumentText)
                                                    lnDisclosure = lnDisclosure + 1
                                                    objWebBrowser.Stop()
                                                    objWebBrowser.Dispose()
                                                Else
                                                    strNote = CleanHtml(strNote, chkIncludeBorder.Checked)
                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strNote), rDisclosure.Text, strNote).ToString())
                                                End If
                                            End If
                                            objWebBrowser.Dispose()
                                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                            Dim strCY As String = UCase(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount")))
                                            ' This branch matches only the four upper-case forms
                                            ' after UCase.
                                            If strCY = "TRUE" Or strCY = "1" Or strCY = "YES" Or strCY = "Y" Then
                                                strValue = "true"
                                            Else
                                                strValue = "false"
                                            End If
                                            textWriter.WriteString(strValue)
                                        Case Else
                                            ' Other types are written as text through
                                            ' ReplaceSpecialCharacter, with no unit and no
                                            ' decimals.
                                            textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dt.Rows(i)("CYAmount")), "", dt.Rows(i)("CYAmount"))))
                                    End Select
                                    textWriter.WriteEndElement()
                                    blnElementOpen = False

                                    ' This record, with TableName, lets later rows and schedules
                                    ' see that this element and context are taken.
                                    Dim dNewRow As DataRow
                                    dNewRow = dtElementTaging.NewRow
                                    dNewRow("ElementName") = strElementName
                                    dNewRow("TAGName") = "TAG" + lnTAG.ToString
                                    dNewRow("ContextRefence") = strContextRef
                                    dNewRow("CompanyID") = intCompanyID
                                    dNewRow("TableName") = strTableName
                                    dtElementTaging.Rows.Add(dNewRow)
                                End If
                        End Select
                    End If
                End If
            End If

            'For First Previous Year
            If chkFirstYearOfFiling.Checked = True Then
                ' A first-year filing writes no previous-year facts for any schedule. The row goes
                ' straight to disposal.
                GoTo SkipThisElement
            End If

            ' These two tables never write previous-year facts, whatever their amounts.
            If strTableName = "Cost - GeneralInfo" Or strTableName = "Cost - AccountingPolicy" Then
                GoTo SkipThisElement
            End If

            ' Only this check trims the table name before comparing it.
            If Trim(strTableName) = "Cost - ComplianceGeneralInfo" Or Trim(strTableName) = "Compliance - QuantitativeInformation" Or Trim(strTableName) = "Compliance - ReconciliationStatement" Or Trim(strTableName) = "Compliance - ComplianceReportFormB" Then
                GoTo SkipThisElement
            End If


            ' Previous-year string facts follow the same rules as current-year ones: the text must
            ' be non-empty and not "0", and no unit or decimals are written.
            If blnIsLB = True Then
                If IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")).ToString <> "" And IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")).ToString <> "0" Then
                    lnTAG = lnTAG + 1
                    strContextRef = ""

                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        ' A previous-year duration uses the previous year's suffix. With a value
                        ' ending in "2023", the id is "D2023".
                        CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        ' Previous-year string facts use the previous year-end for every instant,
                        ' with no shift for opening rows.
                        CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                        strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                    End If

                    ' The duplicate check also covers facts written for the current year. A
                    ' previous-year context that matches one already used for the same element
                    ' writes nothing.
                    If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                        textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                        blnElementOpen = True
                        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)

                        If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)

                        ' The previous-year text is trimmed and passed through
                        ' ReplaceSpecialCharacter, as on the current-year side.
                        textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))).Trim))
                        textWriter.WriteEndElement()
                        blnElementOpen = False

                        ' Unlike the current-year string record, this record also stores
                        ' TableName.
                        Dim dNewRow As DataRow
                        dNewRow = dtElementTaging.NewRow
                        dNewRow("ElementName") = strElementName
                        dNewRow("TAGName") = "TAG" + lnTAG.ToString
                        dNewRow("ContextRefence") = strContextRef
                        dNewRow("CompanyID") = intCompanyID
                        dNewRow("TableName") = strTableName
                        dtElementTaging.Rows.Add(dNewRow)
                    End If
                End If
            Else
                ' The previous-year branch uses Val, so a row enters it only when its
                ' previous-year amount is numerically non-zero.
                If Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) <> 0 Then
                    lnTAG = lnTAG + 1
                    strContextRef = ""
                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        ' For previous-year instants, opening and brought-forward rows go back one
                        ' more year. All other rows use the previous year-end.
                        If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                            ' A previous-year opening balance is dated one year earlier still. The
                            ' minus sign turns the four-character text into a number, so a value
                            ' ending in "2023" gives the context id "I2022".
                            CreateContextReferenceCYPY("I", Val(Strings.Right(strPreviousYear, 4) - 1).ToString, textWriter)
                            strContextRef = "I" & Val(Strings.Right(strPreviousYear, 4) - 1).ToString
                        Else
                            ' Closing, carried-to-balance-sheet and plain instant rows all use the
                            ' previous year-end. With a previous year ending "2023",
                            ' "Stock-Closing" is dated "I2023" and "Stock-Opening" is dated
                            ' "I2022".
                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                        End If
                    End If
                    ' A current-year opening and a previous-year closing of the same element share
                    ' a context. With a previous year ending "2023", both are "I2023". Whichever
                    ' of the two reaches this check first is written, and the other writes
                    ' nothing.
                    If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then

                        textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                        blnElementOpen = True
                        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)

                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("decimals", "4")
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType"
                                textWriter.WriteAttributeString("decimals", "2")
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("decimals", "INF")
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                        End Select

                        If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)

                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                ' Previous-year monetary amounts go through ConvertToActualAmount
                                ' in the same way as current-year ones.
                                textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))))
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) * 0.01)
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "xbrli:pureItemType"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) * 0.01)
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("unitRef", "Shares")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                If IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")) <> "" Then textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))).ToString("yyyy-MM-dd"))
                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                Dim strCY As String = UCase(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))
                                ' Only the upper-case forms match after UCase. Anything else,
                                ' including "no" or an empty value, writes "false".
                                If strCY = "TRUE" Or strCY = "1" Or strCY = "YES" Or strCY = "Y" Then
                                    strValue = "true"
                                Else
                                    strValue = "false"
                                End If
                                textWriter.WriteString(strValue)
                            ' This branch has no text block arm. A text block whose previous-year
                            ' text reads as a number is written here as plain text through
                            ' ReplaceSpecialCharacter.
                            Case Else
                                textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                        End Select

                        textWriter.WriteEndElement()
                        blnElementOpen = False
                        Dim dNewRow As DataRow
                        dNewRow = dtElementTaging.NewRow
                        dNewRow("ElementName") = strElementName
                        dNewRow("TAGName") = "TAG" + lnTAG.ToString
                        dNewRow("ContextRefence") = strContextRef
                        dNewRow("CompanyID") = intCompanyID
                        dNewRow("TableName") = strTableName
                        dtElementTaging.Rows.Add(dNewRow)
                    End If

                ElseIf blnIncludeInextbrlFile = True Then
                    strContextRef = ""
                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        ' A forced previous-year opening row is dated a further year back, as in
                        ' the branch above. With "2023", the id is "I2022".
                        If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                            CreateContextReferenceCYPY("I", Val(Strings.Right(strPreviousYear, 4) - 1).ToString, textWriter)
                            strContextRef = "I" & Val(Strings.Right(strPreviousYear, 4) - 1).ToString
                        Else
                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                        End If
                    End If

                    lnTAG = lnTAG + 1
                    strContextRef = ""
                    If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                        CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                        strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                    ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                        If strTaxonomyTableName.EndsWith("-Opening") Or strTaxonomyTableName.EndsWith("-Brought Forward") Then
                            CreateContextReferenceCYPY("I", Val(Strings.Right(strPreviousYear, 4) - 1).ToString, textWriter)
                            strContextRef = "I" & Val(Strings.Right(strPreviousYear, 4) - 1).ToString
                        Else
                            CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                            strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                        End If
                    End If

                    If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                        textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                        blnElementOpen = True
                        textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)

                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("decimals", "4")
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType"
                                textWriter.WriteAttributeString("decimals", "2")
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("decimals", "INF")
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("decimals", strDecimals)
                        End Select

                        If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)

                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                ' The amount here always reads as zero, so the value written is
                                ' whatever ConvertToActualAmount returns for 0.
                                textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))))
                            Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                textWriter.WriteAttributeString("unitRef", "INR")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "num:percentItemType", "num:percentitemtype"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) * 0.01)
                            Case "num:perShareItemType", "num:pershareitemtype"
                                textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "xbrli:pureItemType"
                                textWriter.WriteAttributeString("unitRef", "Pure")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) * 0.01)
                            Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                textWriter.WriteAttributeString("unitRef", "Shares")
                                textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                            Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                If IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")) <> "" Then textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))).ToString("yyyy-MM-dd"))
                            Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                Dim strCY As String = UCase(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))
                                If strCY = "TRUE" Or strCY = "1" Or strCY = "YES" Or strCY = "Y" Then
                                    strValue = "true"
                                Else
                                    strValue = "false"
                                End If
                                textWriter.WriteString(strValue)
                            ' On the fallback path, a forced previous-year text block uses the
                            ' "PY" temp file names.
                            Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                Dim objWebBrowser As New System.Windows.Forms.WebBrowser
                                If IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")).ToString.StartsWith("{\") Then
                                    rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))
                                Else
                                    rDisclosure.Text = IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))
                                End If
                                If rDisclosure.Text.Trim <> "" Then
                                    Dim strNote As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim(), chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                    If strNote = "" Then

                                        'Write RTF data to File
                                        Dim oRichConverter As New RTFtoHTML
                                        oRichConverter.rtf = rDisclosure.Rtf
                                        ' Previous-year temp files use the "PY" prefix and share
                                        ' the lnDisclosure counter with the current-year files, so
                                        ' file names never collide.
                                        IO.File.WriteAllText(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm", oRichConverter.html)
                                        objWebBrowser.Visible = False
                                        objWebBrowser.Navigate(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm")
                                        While (objWebBrowser.ReadyState <> Windows.Forms.WebBrowserReadyState.Complete)
                                            System.Windows.Forms.Application.DoEvents()
                                        End While
                                        textWriter.WriteString(objWebBrowser.DocumentText)
                                        lnDisclosure = lnDisclosure + 1
                                        objWebBrowser.Stop()
                                        objWebBrowser.Dispose()
                                    Else
                                        strNote = CleanHtml(strNote, chkIncludeBorder.Checked)
                                        textWriter.WriteString(IIf(String.IsNullOrEmpty(strNote), rDisclosure.Text, strNote).ToString())


                                    End If
                                End If
                                objWebBrowser.Dispose()
                            Case Else
                                textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))

                        End Select

                        textWriter.WriteEndElement()
                        blnElementOpen = False

                        Dim dNewRow As DataRow
                        dNewRow = dtElementTaging.NewRow
                        dNewRow("ElementName") = strElementName
                        dNewRow("TAGName") = "TAG" + lnTAG.ToString
                        dNewRow("ContextRefence") = strContextRef
                        dNewRow("CompanyID") = intCompanyID
                        dNewRow("TableName") = strTableName
                        dtElementTaging.Rows.Add(dNewRow)
                    End If

                ElseIf dt.Rows(i)("PYAmount").ToString <> "" And dt.Rows(i)("PYAmount").ToString <> "0" Then
                    ' A text block whose previous-year plain text is empty is skipped.
                    If Not (blnIsT = True And rtPY.Text = "") Then
                        Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                            ' Numeric types are left out here, as on the current-year side. A
                            ' previous-year amount that reads as zero writes nothing for them.
                            Case "xbrli:pureItemType", "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                            ' Text, dates, booleans, shares and per-share values go on from here,
                            ' with a tag number taken now.
                            Case Else
                                lnTAG = lnTAG + 1
                                strContextRef = ""
                                If dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "duration" Then
                                    CreateContextReferenceCYPY("D", Strings.Right(strPreviousYear, 4), textWriter)
                                    strContextRef = "D" & Strings.Right(strPreviousYear, 4)
                                ElseIf dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("PeriodType") = "instant" Then
                                    ' In this branch every previous-year instant is dated at the
                                    ' previous year-end, whatever the row's suffix.
                                    CreateContextReferenceCYPY("I", Strings.Right(strPreviousYear, 4), textWriter)
                                    strContextRef = "I" & Strings.Right(strPreviousYear, 4)
                                End If

                                ' A fact whose element and previous-year context are already
                                ' recorded writes nothing, though its tag number is used.
                                If dtElementTaging.Select("ElementName ='" & strElementName & "' And ContextRefence ='" & strContextRef & "'").Length = 0 Then
                                    textWriter.WriteStartElement(strPrefix + ":" & strElementName)
                                    blnElementOpen = True
                                    textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)

                                    Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("decimals", "INF")
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("decimals", strDecimals)
                                    End Select

                                    If strContextRef <> "" Then textWriter.WriteAttributeString("contextRef", strContextRef)
                                    Select Case dtTaxonomyCost.Select("ElementName='" & strElementName & "'")(0)("DataType")
                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(ConvertToActualAmount(strCostLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))))
                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                                        Case "xbrli:nonNegativeIntegerItemType", "xbrli:integerItemType"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                                        Case "num:percentItemType", "num:percentitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) * 0.01)
                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                                        Case "xbrli:pureItemType"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))) * 0.01)
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                            textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                            If IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")) <> "" Then textWriter.WriteString(CDate(CStr(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))).ToString("yyyy-MM-dd"))
                                        ' This is the usual previous-year path for RTF text
                                        ' blocks, because their text reads as zero.
                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                            Dim objWebBrowser As New System.Windows.Forms.WebBrowser
                                            If IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")).ToString.StartsWith("{\") Then
                                                rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))
                                            Else
                                                rDisclosure.Text = IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))
                                            End If
                                            ' Whitespace-only text writes an empty element. Text
                                            ' that was exactly empty was skipped by the rtPY check
                                            ' above.
                                            If rDisclosure.Text.Trim <> "" Then
                                                Dim strNote As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim(), chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                If strNote = "" Then

                                                    'Write RTF data to File
                                                    Dim oRichConverter As New RTFtoHTML
                                                    oRichConverter.rtf = rDisclosure.Rtf
                                                    IO.File.WriteAllText(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm", oRichConverter.html)
                                                    objWebBrowser.Visible = False
                                                    objWebBrowser.Navigate(System.Windows.Forms.Application.StartupPath & "\Temp\TPDisclosurePY" & lnDisclosure.ToString & ".htm")
                                                    While (objWebBrowser.ReadyState <> Windows.Forms.WebBrowserReadyState.Complete)
                                                        System.Windows.Forms.Application.DoEvents()
                                                    End While
                                                    textWriter.WriteString(objWebBrowser.DocumentText)
                                                    lnDisclosure = lnDisclosure + 1
                                                    objWebBrowser.Stop()
                                                    objWebBrowser.Dispose()
                                                Else
                                                    strNote = CleanHtml(strNote, chkIncludeBorder.Checked)
                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strNote), rDisclosure.Text, strNote).ToString())
                                                End If
                                            End If
                                            objWebBrowser.Dispose()
                                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                            Dim strCY As String = UCase(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount")))
                                            If strCY = "TRUE" Or strCY = "1" Or strCY = "YES" Or strCY = "Y" Then
                                                strValue = "true"
                                            Else
                                                strValue = "false"
                                            End If
                                            textWriter.WriteString(strValue)
                                        Case Else
                                            ' Other types are written as text through
                                            ' ReplaceSpecialCharacter, with no unit and no
                                            ' decimals.
                                            textWriter.WriteString(ReplaceSpecialCharacter(IIf(IsDBNull(dt.Rows(i)("PYAmount")), "", dt.Rows(i)("PYAmount"))))
                                    End Select
                                    textWriter.WriteEndElement()
                                    blnElementOpen = False

                                    Dim dNewRow As DataRow
                                    dNewRow = dtElementTaging.NewRow
                                    dNewRow("ElementName") = strElementName
                                    dNewRow("TAGName") = "TAG" + lnTAG.ToString
                                    dNewRow("ContextRefence") = strContextRef
                                    dNewRow("CompanyID") = intCompanyID
                                    dNewRow("TableName") = strTableName
                                    dtElementTaging.Rows.Add(dNewRow)
                                End If
                        End Select
                    End If
                End If
                'PreviousYear If condition completed here
            End If

' Both GoTo SkipThisElement and Continue For move on to the next row.
SkipThisElement:
            ' The checks cover a row that jumps here before rt and rtPY have ever been created,
            ' while they are still Nothing.
            If rt IsNot Nothing Then rt.Dispose()
            If rtPY IsNot Nothing Then rtPY.Dispose()

        Next

' The normal end of the loop and the error path both leave through here. Nothing is closed on the
' way out, so the writer and the connection stay as they are for the caller.
ExitWriteSchedule:
        Exit Sub


' Any error in the loop lands here. Examples are invalid RTF, a date CDate cannot read, and a
' failed temp file write.
ErrHandler:
        ' blnElementOpen is True only while an element is open. Closing it keeps the writer's
        ' nesting back at the schedule level.
        If blnElementOpen = True Then
            ' Closing the one open element lets later schedules still nest correctly. The closed
            ' element keeps whatever attributes and text were written before the error, and it is
            ' not recorded in dtElementTaging.
            textWriter.WriteEndElement()
        End If
        ' Each error shows two message boxes: this one with the raw description, and the next with
        ' the schedule name added.
        MsgBox(Err.Description, MsgBoxStyle.Critical)
        ' Resume ExitWriteSchedule clears the error and ends this schedule, so rows after the
        ' failing one are not written.
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume ExitWriteSchedule
    End Sub

End Class
