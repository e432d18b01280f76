' Writes the reserves-and-surplus schedule into the XBRL instance document, one fact element per
' non-empty, non-abstract taxonomy element in each member row. It reads the year's rows and all
' rows for the company, FY and report type. It decides which rows and columns to write, builds a
' context id for each fact through the context-reference helpers, and writes the element through
' the shared XmlTextWriter. Each written fact is recorded in dtElementTaging. That table both
' blocks a second write of the same element and context and tells a later previous-year call
' whether the Reserves total was already tagged.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles one year of the schedule per call, so it is called once per YearDetail value. lnTAG
    ''' is ByRef, so the TAG counter keeps counting across calls and across schedules.
    ''' strConitionElement names a column that is only read when it is non-empty, and intRowRef is
    ''' not read in this body.
    ''' </summary>
    Private Sub WriteScheduleReservesAndSurplusDetails(ByVal strTableName As String, ByRef textWriter As System.Xml.XmlTextWriter, ByRef lnTAG As Long,
                                               ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")

        ' Any runtime error, including an element missing from dtTaxonomy, jumps to L2, which
        ' reports it and leaves the method.
        On Error GoTo L2

        ' Set while an element is open in textWriter, so the error handler knows it must close
        ' that element to keep the XML balanced.
        Dim bIsElementStarted As Boolean
        Dim dsDataTable As New DataSet
        Dim rdrDataTable As DataTable = New DataTable
        ' Holds every row for the company, FY and report type, for all year details. The "has a
        ' value in any year" totals below are summed from this table.
        Dim dsDataTablePrevious As New DataSet
        Dim rdrDataTablePrevious As DataTable = New DataTable
        bIsElementStarted = False

        ' The shared connection is reopened from strRegConnectionString only when it is Closed or
        ' Broken, so an open connection from an earlier schedule is reused.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The table name is wrapped in brackets, with any "]" doubled, so it stays one identifier.
        ' The filter values go in as parameters, and ordering by ID keeps rows in entry order.
        StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail Order by ID"
        ' Same query without the YearDetail filter, so the second adapter returns the rows of
        ' every year for this company, FY and report type.
        Dim StrSql_Previous = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType Order by ID"
        Dim daDataTable = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        daDataTable.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If() replaces a Nothing FY with an empty string, so the parameter always carries a value
        ' when the command runs.
        daDataTable.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        daDataTable.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        daDataTable.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' Both DataSets use the literal table name "strTableName". The lookup on the next line
        ' must use the same key.
        daDataTable.Fill(dsDataTable, "strTableName")
        rdrDataTable = dsDataTable.Tables("strTableName")
        'Fetching Table's Data End

        Dim Adapter = New SqlClient.SqlDataAdapter(StrSql_Previous, cnDraleTix)
        Adapter.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Adapter.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        Adapter.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        ' Fills a separate DataSet, so the current-year rows and the all-year rows never share a
        ' DataTable.
        Adapter.Fill(dsDataTablePrevious, "strTableName")
        rdrDataTablePrevious = dsDataTablePrevious.Tables("strTableName")

        lblStatus2.Text = ""

        Dim strCurrentMember As String
        Dim strColumnName As String
        Dim strTaxonomyPrefix As String
        Dim strCurrentYearReference As String
        Dim bIsToPopulate As Boolean
        Dim strElementCategory As String
        Dim strAxis As String
        Dim strAxisPrefix As String
        ' Every member context in this schedule uses ComponentsOfReservesAxis. Its prefix must
        ' exist in dtTaxonomy, or indexing the empty Select result raises an error and goes to the
        ' handler.
        strAxis = "ComponentsOfReservesAxis"
        strAxisPrefix = dtTaxonomy.Select("ElementName='" & strAxis & "'")(0).Item("Prefix")
        ' An empty prefix only shows the table name and does not stop the run.
        If strAxisPrefix = "" Then
            MsgBox(strTableName)
        End If

        Dim strCurrentMemberReference As String

        ' strCurrentMemberReference is passed to CreateContextReferenceNew, and its value after
        ' each call becomes the suffix of the member's context id.
        strCurrentMemberReference = ""
        strElementCategory = ""

        Dim intColumnIndex As Integer
        Dim inMemberRowIndex As Integer
        Dim intRowIndex As Integer
        ' Only rows whose MemberName ends with "Member" are processed. Other rows, such as
        ' headings, write nothing.
        For inMemberRowIndex = 0 To rdrDataTable.Rows.Count - 1

            If rdrDataTable.Rows(inMemberRowIndex).Item("MemberName").EndsWith("Member") Then
                strCurrentMember = rdrDataTable.Rows(inMemberRowIndex).Item("MemberName")
                ' Asterisks are removed and the name trimmed. The cleaned name is used for lookups
                ' in the all-year table and for the member context.
                strCurrentMember = strCurrentMember.Replace("*", "").Trim
                ' The row's checks are skipped when this call is for the previous year and a
                ' Reserves fact already exists for context "I", the first four characters of
                ' strFY, a hyphen and the raw MemberName. In that case control goes straight to
                ' the column loop.
                If Not ((strYearDetail = strPreviousYear) And dtElementTaging.Select("ElementName ='" & "Reserves" & "' And ContextRefence = '" & "I" & Strings.Left(strFY, 4) & "-" & rdrDataTable.Rows(inMemberRowIndex).Item("MemberName").ToString & "'").Length > 0) Then

                    Dim dblTotal As Double = 0
                    ' Sums Reserves-Opening over every year's rows for this member. Val turns
                    ' blank or null cells into 0. A non-zero total means the member has data in
                    ' some year, so its columns are written even if this year is all zero.
                    If rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length > 0 Then

                        For intRowIndex = 0 To rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length - 1
                            dblTotal = dblTotal + Val(IIf(IsDBNull(rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item("Reserves-Opening")), "", rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item("Reserves-Opening")))
                        Next
                        ' Any non-zero opening total skips the remaining checks and goes to the
                        ' column loop.
                        If dblTotal <> 0 Then
                            GoTo Continue_For
                        End If
                    End If

                    ' dblTotal is still zero here, so this loop effectively totals
                    ' Reserves-Closing across all years for the member.
                    If rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length > 0 Then

                        For intRowIndex = 0 To rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length - 1
                            dblTotal = dblTotal + Val(IIf(IsDBNull(rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item("Reserves-Closing")), "", rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item("Reserves-Closing")))
                        Next
                        If dblTotal <> 0 Then
                            GoTo Continue_For
                        End If
                    End If
                    ' A row is dropped only when both all-year totals are zero and this row's
                    ' opening and closing are both zero (null counts as 0). ReservesMember and
                    ' CapitalReservesMember are never dropped here. For example, a member with
                    ' opening 0 and closing 0 in every year is skipped.
                    If Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item("Reserves-Opening")), 0, rdrDataTable.Rows(inMemberRowIndex).Item("Reserves-Opening"))) = 0 And Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item("Reserves-Closing")), 0, rdrDataTable.Rows(inMemberRowIndex).Item("Reserves-Closing"))) = 0 And strCurrentMember <> "ReservesMember" And strCurrentMember <> "CapitalReservesMember" Then
                        Continue For
                    Else
                        If (strConitionElement <> "" And strCurrentMember <> "ReservesMember" And strCurrentMember <> "CapitalReservesMember") Then
                            If (IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strConitionElement)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strConitionElement))) <> "" Then
                            End If
                        End If

                    End If

                End If

Continue_For:
                ' Every column of the row is a candidate fact. The checks below decide whether it
                ' is written and under which context.
                For intColumnIndex = 0 To rdrDataTable.Columns.Count - 1
                    bIsToPopulate = False
                    strElementCategory = ""
                    strColumnName = rdrDataTable.Columns(intColumnIndex).ColumnName
                    ' Asterisks and spaces are removed from the column name before the suffix test
                    ' and the cell lookups, so the cleaned name must match the DataTable column
                    ' name.
                    strColumnName = strColumnName.Replace("*", "").Trim
                    ' The element name is the column name without its period suffix. For example,
                    ' "Reserves-Opening" minus the 8 characters of "-Opening" gives "Reserves".
                    If strColumnName.EndsWith("-Opening") Then
                        strElementCategory = strColumnName.Substring(0, strColumnName.Length - 8)
                    ElseIf strColumnName.EndsWith("-Closing") Then
                        strElementCategory = strColumnName.Substring(0, strColumnName.Length - 8)
                    ElseIf strColumnName.EndsWith("-Brought Forward") Then
                        ' "-Brought Forward" is 16 characters, so "X-Brought Forward" gives
                        ' element "X".
                        strElementCategory = strColumnName.Substring(0, strColumnName.Length - 16)
                    ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") Then
                        ' "-Carried to Balance Sheet" is 25 characters. A column without any of
                        ' these suffixes is used as the element name unchanged.
                        strElementCategory = strColumnName.Substring(0, strColumnName.Length - 25)
                    Else
                        strElementCategory = strColumnName
                    End If

                    ' Opening columns of the current FY are not written when the first year of
                    ' filing is checked.
                    If Not ((strColumnName.EndsWith("-Opening")) And (strYearDetail = strFY) And chkFirstYearOfFiling.Checked) Then
                        If Not (strCurrentMember = "Reserves-Opening" And strColumnName = "") Then

                            ' Reserves-Closing is not written for the previous year.
                            If Not (strColumnName = "Reserves-Closing" And (strYearDetail = strPreviousYear)) Then
                                ' Columns whose derived name is not a taxonomy element, such as
                                ' key or filter columns, are passed over.
                                If dtTaxonomy.Select("ElementName ='" & strElementCategory & "'").Length = 0 Then
                                    GoTo Continue_for_Line
                                End If
                                ' The prefix becomes the namespace part of the element name. When
                                ' it is empty, a message box shows the element name and processing
                                ' continues.
                                strTaxonomyPrefix = dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("Prefix")
                                If strTaxonomyPrefix = "" Then
                                    MsgBox(strElementCategory)
                                End If
                                ' Abstract taxonomy elements never produce a fact.
                                If Not (dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("Abstract").ToString.ToLower = "true") Then
                                    ' Elements listed in dtMandatory, and the six reserve-movement
                                    ' elements on the next lines, are always written, even when
                                    ' blank or zero.
                                    If dtMandatory.Select("ElementName='" & strElementCategory & "'").Length > 0 Then
                                        bIsToPopulate = True
                                    Else
                                        If strElementCategory = "AdditionsToReserves" Or strElementCategory = "ChangesInReserves" Or strElementCategory = "Reserves" Or strElementCategory = "OtherAdditionsToReserves" Or strElementCategory = "OtherDeductionsToReserves" Or strElementCategory = "DeductionsToReserves" Then
                                            bIsToPopulate = True
                                        End If

                                    End If
                                    ' Other elements are written only when they carry data. A
                                    ' non-empty cell of a non-numeric type is always written.
                                    If bIsToPopulate = False Then
                                        If (IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))) <> "" Then
                                            ' A non-empty numeric cell is written when it is
                                            ' non-zero. When it is zero, it is written only if
                                            ' this column summed over the member's rows in every
                                            ' year is non-zero. This keeps zeros that sit beside
                                            ' real figures in another year.
                                            Select Case dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("DataType")
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                    If Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))) <> 0 Then
                                                        bIsToPopulate = True

                                                    Else
                                                        ' This dblTotal is local to this branch, separate
                                                        ' from the row-level total above.
                                                        Dim dblTotal As Double = 0
                                                        If rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length > 0 Then

                                                            For intRowIndex = 0 To rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length - 1
                                                                dblTotal = dblTotal + Val(IIf(IsDBNull(rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item(strColumnName)), "", rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item(strColumnName)))
                                                            Next
                                                            If dblTotal <> 0 Then
                                                                bIsToPopulate = True
                                                            End If
                                                        End If

                                                    End If
                                                Case Else
                                                    bIsToPopulate = True
                                            End Select
                                        Else
                                            ' A blank cell of a numeric type in this list is still
                                            ' written when the member has a non-zero value in this
                                            ' column in some year. It is then written as 0 by the
                                            ' Val conversions below. The pure item types are not
                                            ' in this list, so a blank pure value is not written.
                                            Select Case dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("DataType")
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype", "num:perShareItemType", "num:pershareitemtype", "xbrli:sharesItemType", "xbrli:sharesitemtype", "num:percentItemType", "num:percentitemtype", "xbrli:decimalItemType", "xbrli:decimalitemtype", "pure"
                                                    Dim dblTotal As Double = 0
                                                    If rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length > 0 Then

                                                        For intRowIndex = 0 To rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'").Length - 1
                                                            dblTotal = dblTotal + Val(IIf(IsDBNull(rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item(strColumnName)), "", rdrDataTablePrevious.Select("MemberName='" & strCurrentMember & "'")(intRowIndex).Item(strColumnName)))
                                                        Next
                                                        If dblTotal <> 0 Then
                                                            bIsToPopulate = True
                                                        End If
                                                    End If

                                            End Select
                                        End If
                                    End If
                                    ' The context id depends on the element's period type and the
                                    ' column's suffix, using the last four characters of
                                    ' strYearDetail as the year.
                                    If bIsToPopulate = True Then
                                        strCurrentYearReference = ""

                                        If dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("PeriodType") = "duration" Then
                                            ' ReservesMember is the default member, so it uses the
                                            ' plain year context from CreateContextReferenceCYPY
                                            ' with no axis. For example, year "2024" gives
                                            ' "D2024".
                                            If strCurrentMember = "ReservesMember" Then
                                                CreateContextReferenceCYPY("D", Strings.Right(strYearDetail, 4), textWriter)
                                                strCurrentYearReference = "D" & Strings.Right(strYearDetail, 4)
                                            Else
                                                ' Other members get a context on
                                                ' ComponentsOfReservesAxis. The id is "D", the year,
                                                ' a hyphen and the member reference left in
                                                ' strCurrentMemberReference.
                                                CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strCurrentMemberReference, textWriter, strCurrentMember, strAxisPrefix, strAxis, strCurrentMember, "", "", "", "", "", "", False, "")
                                                strCurrentYearReference = "D" & Strings.Right(strYearDetail, 4) & "-" & strCurrentMemberReference
                                            End If
                                        ElseIf dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("PeriodType") = "instant" Then
                                            ' Opening and brought-forward balances are instants at
                                            ' the end of the prior year, so the year is reduced by
                                            ' one. For example, year detail ending "2024" gives
                                            ' "I2023", while a closing value gives "I2024".
                                            If strColumnName.EndsWith("-Opening") Or strColumnName.EndsWith("-Brought Forward") Then
                                                If strCurrentMember = "ReservesMember" Then
                                                    CreateContextReferenceCYPY("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                                    strCurrentYearReference = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString
                                                Else
                                                    CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strCurrentMemberReference, textWriter, strCurrentMember, strAxisPrefix, strAxis, strCurrentMember, "", "", "", "", "", "", False, "")
                                                    strCurrentYearReference = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strCurrentMemberReference
                                                End If
                                            Else
                                                ' Any other instant column is dated at the year
                                                ' itself. A period type that is neither duration nor
                                                ' instant leaves strCurrentYearReference empty, so
                                                ' no contextRef is written.
                                                If strCurrentMember = "ReservesMember" Then
                                                    CreateContextReferenceCYPY("I", Strings.Right(strYearDetail, 4), textWriter)
                                                    strCurrentYearReference = "I" & Strings.Right(strYearDetail, 4)
                                                Else
                                                    CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strCurrentMemberReference, textWriter, strCurrentMember, strAxisPrefix, strAxis, strCurrentMember, "", "", "", "", "", "", False, "")
                                                    strCurrentYearReference = "I" & Strings.Right(strYearDetail, 4) & "-" & strCurrentMemberReference
                                                End If
                                            End If
                                        End If

                                        ' dtElementTaging acts as the register of facts already
                                        ' written. The same element under the same context is
                                        ' written only once, even if another row or schedule holds
                                        ' the value.
                                        If dtElementTaging.Select("ElementName ='" & strElementCategory & "' And ContextRefence ='" & strCurrentYearReference & "'").Length <= 0 Then
                                            ' lnTAG is incremented before use, so each fact gets
                                            ' the next "TAG" id. A counter at 0 yields TAG1.
                                            lnTAG = lnTAG + 1
                                            textWriter.WriteStartElement(strTaxonomyPrefix + ":" + strElementCategory)
                                            bIsElementStarted = True
                                            lblStatus2.Text = "Writing Taxonomy Element : " & strElementCategory
                                            Application.DoEvents()
                                            textWriter.WriteAttributeString("id", "TAG" + lnTAG.ToString)
                                            ' The decimals attribute follows the data type.
                                            ' Monetary and share values use the caller's
                                            ' strDecimals, percents 4, decimal and pure 2, and
                                            ' per-share INF. Other types get no decimals
                                            ' attribute.
                                            Select Case dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("DataType")
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                    textWriter.WriteAttributeString("decimals", strDecimals)
                                                Case "num:percentItemType", "num:percentitemtype"
                                                    textWriter.WriteAttributeString("decimals", "4")
                                                Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                    textWriter.WriteAttributeString("decimals", "2")
                                                Case "num:perShareItemType", "num:pershareitemtype"
                                                    textWriter.WriteAttributeString("decimals", "INF")
                                                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                    textWriter.WriteAttributeString("decimals", strDecimals)
                                            End Select
                                            ' contextRef is written only when a context id was
                                            ' built above.
                                            If strCurrentYearReference <> "" Then
                                                textWriter.WriteAttributeString("contextRef", strCurrentYearReference)
                                            End If
                                            Select Case dtTaxonomy.Select("ElementName='" & strElementCategory & "'")(0).Item("DataType")
                                                Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    ' Monetary values go through ConvertToActualAmount
                                                    ' with the company rounding level. A null cell is
                                                    ' converted as 0.
                                                    textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), 0, rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)))))
                                                Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "INR")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), 0, rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))))
                                                Case "num:perShareItemType", "num:pershareitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), 0, rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))))
                                                Case "num:percentItemType", "num:percentitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                                    ' Percent cells hold whole percentages and are
                                                    ' written as fractions with six decimals, a leading
                                                    ' zero and no grouping or parentheses. For example,
                                                    ' 12.5 becomes "0.125000".
                                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), 0, rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "Pure")
                                                    textWriter.WriteString(FormatNumber(Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), 0, rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                    textWriter.WriteAttributeString("unitRef", "Shares")
                                                    textWriter.WriteString(Val(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), 0, rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))))
                                                ' Date cells are parsed and written as yyyy-MM-dd. A
                                                ' blank date leaves the element empty.
                                                Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                    If IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)) <> "" Then
                                                        textWriter.WriteString(CType(CStr(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), Date).ToString("yyyy-MM-dd"))
                                                    End If
                                                Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                                    Dim strValue, strCompare As String
                                                    ' TRUE, 1, YES or Y in any case and with spaces
                                                    ' trimmed is written as "true". Anything else,
                                                    ' including blank, is written as "false".
                                                    strCompare = UCase(CStr(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))).Trim)
                                                    If strCompare = "TRUE" Or strCompare = "1" Or strCompare = "YES" Or strCompare = "Y" Then
                                                        strValue = "true"
                                                    Else
                                                        strValue = "false"
                                                    End If
                                                    textWriter.WriteString(strValue)
                                                Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                                    ' The browser control is only navigated in the
                                                    ' fallback branch below and is disposed at the end
                                                    ' of this case.
                                                    Dim RTFBrowser = New System.Windows.Forms.WebBrowser
                                                    ' A cell starting with "{\" is loaded as RTF into
                                                    ' rDisclosure and any other cell as plain text. Both
                                                    ' paths then read RTF back from the same control.
                                                    If IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)).ToString.StartsWith("{\") Then
                                                        rDisclosure.Rtf = IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))
                                                    Else
                                                        rDisclosure.Text = IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))
                                                    End If
                                                    ' A disclosure with no visible text leaves the
                                                    ' element empty.
                                                    If rDisclosure.Text.Trim <> "" Then
                                                        Dim strHTMLString As String = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                        ' When ConvertToHTMLFile returns nothing, the RTF is
                                                        ' converted by RTFtoHTML into a temp .htm file. That
                                                        ' file is loaded in the hidden browser, and the
                                                        ' browser's document text is written.
                                                        If strHTMLString = "" Then
                                                            Dim objRtfHandler As New RTFtoHTML
                                                            objRtfHandler.rtf = rDisclosure.Rtf
                                                            ' lnDisclosure is part of the file name and is
                                                            ' incremented after each use, so each disclosure
                                                            ' writes its own temp file.
                                                            IO.File.WriteAllText(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRtfHandler.html)
                                                            RTFBrowser.Visible = False
                                                            RTFBrowser.Navigate(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                            ' Pumps the message loop until the navigation
                                                            ' completes. Without this, DocumentText would not
                                                            ' yet hold the loaded page.
                                                            While RTFBrowser.ReadyState <> System.Windows.Forms.WebBrowserReadyState.Complete
                                                                Application.DoEvents()
                                                            End While
                                                            textWriter.WriteString(RTFBrowser.DocumentText)
                                                            lnDisclosure = lnDisclosure + 1
                                                            RTFBrowser.Stop()
                                                            RTFBrowser.Dispose()
                                                        Else
                                                            ' CleanHtml receives the border setting as well. If
                                                            ' cleaning leaves an empty string, the plain text of
                                                            ' the disclosure is written instead.
                                                            strHTMLString = CleanHtml(strHTMLString, chkIncludeBorder.Checked)
                                                            textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTMLString), rDisclosure.Text, strHTMLString).ToString)
                                                        End If
                                                    End If
                                                    RTFBrowser.Dispose()
                                                Case Else
                                                    textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName)), "", rdrDataTable.Rows(inMemberRowIndex).Item(strColumnName))).Trim))
                                            End Select
                                            ' The element is closed before it is registered, and
                                            ' the flag is cleared so the error handler will not
                                            ' close it a second time.
                                            textWriter.WriteEndElement()
                                            bIsElementStarted = False
                                            ' Recording the element, TAG id, context, table and
                                            ' company feeds the duplicate check above and the
                                            ' previous-year Reserves check at the top of the row
                                            ' loop.
                                            Dim rowAdd As DataRow
                                            rowAdd = dtElementTaging.NewRow
                                            rowAdd.Item("ElementName") = strElementCategory
                                            rowAdd.Item("TAGName") = "TAG" + lnTAG.ToString
                                            rowAdd.Item("ContextRefence") = strCurrentYearReference
                                            rowAdd.Item("TableName") = strTableName
                                            rowAdd.Item("CompanyID") = intCompanyID
                                            dtElementTaging.Rows.Add(rowAdd)
                                        End If
                                    End If
                                End If

                            End If

                        End If

                    End If
Continue_for_Line:
                Next

            End If

        Next
L1:
        Exit Sub
' Shows the raw error first, then a second message naming the schedule table.
L2:
        MsgBox(Err.Description)
        ' Closes a half-written element so the rest of the instance document stays well-formed
        ' XML.
        If bIsElementStarted Then textWriter.WriteEndElement()
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume L1 clears the error and leaves the method. The remaining rows and columns of this
        ' schedule are not written.
        Resume L1
    End Sub

End Class
