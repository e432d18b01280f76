' Writes one XBRL schedule of preproducing properties into an instance document that is already
' open in an XmlTextWriter. Rows for the company, financial year, report type and year detail are
' read from a database table. Each row whose member ends in "Member" has its amount columns mapped
' to taxonomy elements through the form's dtTaxonomy table. A context is created for each fact
' before its element is written, and every written fact is logged in dtElementTaging. The caller
' owns the writer and the shared TAG counter, which carries over from one schedule call to the
' next.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Xml
Imports System.IO
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Drawing.Imaging
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

Partial Public Class frmGenerateInstanceDocument
    Inherits Form

    ''' <summary>
    ''' strMemberDetails picks which columns a row contributes (carrying amount, gross, or
    ''' depletion) and which dimension axes go into each context. lnTAG is passed ByRef and raised
    ''' once per written fact, so ids stay unique across calls; for example, entering with 41 makes
    ''' the first fact TAG42. On any error the remaining rows are skipped and the method returns
    ''' normally.
    ''' </summary>
    Private Sub WriteScheduleDetailsOfPreproducingProperties(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, ByVal strMemberDetails As String, Optional ByVal intRowRef As Integer = 0, Optional ByVal strConitionElement As String = "")
        ' Any runtime error, including an indexing error on a taxonomy lookup that finds no match,
        ' jumps to Err_Handler. That handler closes a half-written element and reports the
        ' failure.
        On Error GoTo Err_Handler
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        ' Tracks whether a fact element has been started but not ended, so the error handler can
        ' balance the XML.
        Dim blnElementOpen As Boolean
        blnElementOpen = False
        ' A closed or broken shared connection is replaced, and every other user of cnDraleTix gets
        ' the new one.
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        ' The table name is wrapped in brackets with any "]" doubled, so names with spaces or
        ' brackets still form one identifier. Rows come back in ID order, which sets the order of
        ' facts in the output.
        DRALETIX.StrSql = "Select * From [" & Replace(strTableName, "]", "]]") & "] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType And YearDetail = @YearDetail Order by ID"
        Dim Da As SqlDataAdapter = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        Da.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        ' A Nothing financial year or year detail is sent as an empty string, because a parameter
        ' value of Nothing would fail.
        Da.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        Da.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        Da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))

        Da.Fill(ds, "strTableName")
        dt = ds.Tables("strTableName")
        Dim drTag As DataRow
        Dim strContextRef As String, strContextColumn As String, strTempContextColumn As String
        Dim strElementName As String = "", strPrefix As String
        Dim lnRow As Integer, l As Integer
        Dim strStartAxisOfTable As String = "ClassesOfPreproducingPropertiesAxis"
        ' The axis prefix comes from the first taxonomy row for the start axis. If that element is
        ' absent, the (0) index raises an error and the error handler ends the schedule.
        Dim strPrefixOfAxis As String = dtTaxonomy.Select("ElementName='ClassesOfPreproducingPropertiesAxis'")(0).Item("Prefix")
        ' An empty prefix only shows the table name in a message box; processing goes on.
        If strPrefixOfAxis = "" Then
            MsgBox(strTableName)
        End If
        Dim strEndAxisOfTable As String = "DetailsOfPreproducingPropertiesAxis"
        Dim strAdditionalText As String = ""
        ' strAdditionalText is cleared once per row, not per column. Each context call below
        ' therefore sees whatever text the previous fact in the same row left behind.
        For lnRow = 0 To dt.Rows.Count - 1
            strAdditionalText = ""
            ' Only rows whose MemberName ends in "Member" become facts. Asterisks and surrounding
            ' spaces are stripped from the member name, so "*LandMember " becomes "LandMember".
            If dt.Rows(lnRow).Item("MemberName").EndsWith("Member") Then
                strTempContextColumn = dt.Rows(lnRow).Item("MemberName")
                strTempContextColumn = strTempContextColumn.Replace("*", "").Trim
                If strConitionElement <> "" Then
                    If IIf(IsDBNull(dt.Rows(lnRow).Item(strConitionElement)), "", dt.Rows(lnRow).Item(strConitionElement)) <> "" Then
                    End If
                End If

                ' A row is left out when both its opening gross amount and its closing net
                ' carrying amount are zero, with nulls counted as zero. Opening 0 with closing 500
                ' is still written.
                If Val(IIf(IsDBNull(dt.Rows(lnRow).Item("GrossPreproducingProperties-Opening")), 0, dt.Rows(lnRow).Item("GrossPreproducingProperties-Opening"))) = 0 And Val(IIf(IsDBNull(dt.Rows(lnRow).Item("NetCarrying-Closing")), 0, dt.Rows(lnRow).Item("NetCarrying-Closing"))) = 0 Then
                Else

                    ' Every column is visited, including key columns such as ID. Only those whose
                    ' derived name matches a taxonomy element end up as facts.
                    For l = 0 To dt.Columns.Count - 1
                        strElementName = ""
                        strContextColumn = dt.Columns(l).ColumnName
                        strContextColumn = strContextColumn.Replace("*", "").Trim
                        ' Columns are filtered by the member being reported. The carrying-amount
                        ' member drops Depletion columns, except the
                        ' DepletionDepreciationOrDepletionPreproducingProperties column. The gross
                        ' member drops all Depletion columns, and the depletion member drops all
                        ' Gross columns.
                        Select Case strMemberDetails
                            Case "CarryingAmountOfPreproducingPropertiesMember"
                                If strContextColumn.StartsWith("Depletion") And strContextColumn <> "DepletionDepreciationOrDepletionPreproducingProperties" Then
                                    Continue For
                                End If

                            Case "GrossCarryingAmountMember"
                                If strContextColumn.StartsWith("Depletion") Then
                                    Continue For
                                End If

                            Case "DepletionMember"
                                If strContextColumn.StartsWith("Gross") Then
                                    Continue For
                                End If

                        End Select

                        ' Closing columns are not reported for the previous year.
                        If strContextColumn.EndsWith("-Closing") And strYearDetail = DRALETIX.strPreviousYear Then
                        Else
                            ' The period suffix is cut off by its length: "-Opening" and
                            ' "-Closing" are 8 characters, "-Brought Forward" is 16 and "-Carried
                            ' to Balance Sheet" is 25. For example,
                            ' "GrossPreproducingProperties-Opening" becomes
                            ' "GrossPreproducingProperties".
                            If strContextColumn.EndsWith("-Opening") Then
                                strElementName = strContextColumn.Substring(0, strContextColumn.Length - 8)
                            ElseIf strContextColumn.EndsWith("-Closing") Then
                                strElementName = strContextColumn.Substring(0, strContextColumn.Length - 8)

                            ElseIf strContextColumn.EndsWith("-Brought Forward") Then
                                strElementName = strContextColumn.Substring(0, strContextColumn.Length - 16)
                            ElseIf strContextColumn.EndsWith("-Carried to Balance Sheet") Then
                                strElementName = strContextColumn.Substring(0, strContextColumn.Length - 25)
                            Else
                                strElementName = strContextColumn
                            End If
                            ' Replace removes every "Gross" in the name, not only the leading one.
                            ' "GrossPreproducingProperties" becomes "PreproducingProperties".
                            If strElementName.StartsWith("Gross") Then
                                strElementName = strElementName.Replace("Gross", "")

                            End If
                            ' Only the leading nine characters, the length of "Depletion", are
                            ' removed. "DepletionDepreciationOrDepletionPreproducingProperties"
                            ' becomes "DepreciationOrDepletionPreproducingProperties".
                            If strElementName.StartsWith("Depletion") Then
                                strElementName = strElementName.Substring(9)

                            End If
                            ' When the first-year-of-filing box is ticked, opening columns for the
                            ' current year are skipped. Names with no taxonomy match are also
                            ' skipped without output.
                            If strContextColumn.EndsWith("-Opening") And strYearDetail = DRALETIX.strFY And chkFirstYearOfFiling.Checked = True Then
                            ElseIf dtTaxonomy.Select("ElementName ='" & strElementName & "'").Length = 0 Then
                            Else
                                strPrefix = dtTaxonomy.Select("ElementName='" & strElementName & "'")(0).Item("Prefix")
                                If strPrefix = "" Then
                                    MsgBox(strElementName)
                                End If
                                ' Abstract taxonomy elements carry no values, so they produce no
                                ' fact.
                                If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0).Item("Abstract").ToString.ToLower = "true" Then
                                Else
                                    ' The mandatory-element rows looked up here are not used
                                    ' further in this method.
                                    Dim dvMandatory As DataRow() = dtMandatory.Select("ElementName='" & strElementName & "'")
                                    lnTAG = lnTAG + 1
                                    strContextRef = ""
                                    ' Context ids are built from the last four characters of
                                    ' strYearDetail. A duration fact for a year detail ending
                                    ' "2024" gets "D2024". When a dimensional context is made, "-"
                                    ' and strAdditionalText (as it stands after the call) are
                                    ' appended.
                                    If dtTaxonomy.Select("ElementName='" & strElementName & "'")(0).Item("PeriodType") = "duration" Then
                                        If strMemberDetails = "CarryingAmountOfPreproducingPropertiesMember" Then
                                            ' The company-total row of the carrying-amount
                                            ' schedule is reported without dimensions, through the
                                            ' plain current-year or previous-year context.
                                            If strTempContextColumn = "CompanyTotalOfPreproducingPropertiesMember" Then
                                                CreateContextReferenceCYPY("D", Strings.Right(strYearDetail, 4), textWriter)
                                                strContextRef = "D" & Strings.Right(strYearDetail, 4)
                                            Else
                                                ' Other carrying-amount rows get one dimension: the
                                                ' row's member on the classes axis.
                                                CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strStartAxisOfTable, strTempContextColumn, "", "", "", "", "", "", False, "")
                                                strContextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strAdditionalText
                                            End If
                                        Else
                                            If strTempContextColumn = "CompanyTotalOfPreproducingPropertiesMember" Then
                                                ' For gross or depletion schedules, the
                                                ' company-total row is placed only on the details
                                                ' axis, with the schedule's member.
                                                CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strEndAxisOfTable, strMemberDetails, "", "", "", "", "", "", False, "")
                                                strContextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strAdditionalText
                                            Else
                                                ' Other gross or depletion rows get two dimensions:
                                                ' the row member on the classes axis and the
                                                ' schedule member on the details axis.
                                                CreateContextReferenceNew("D", Strings.Right(strYearDetail, 4), strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strStartAxisOfTable, strTempContextColumn, strEndAxisOfTable, strMemberDetails, "", "", "", "", False, "")
                                                strContextRef = "D" & Strings.Right(strYearDetail, 4) & "-" & strAdditionalText
                                            End If
                                        End If
                                    ElseIf dtTaxonomy.Select("ElementName='" & strElementName & "'")(0).Item("PeriodType") = "instant" Then
                                        ' Opening and brought-forward balances are instants at the
                                        ' end of the prior year. The year is the last four
                                        ' characters minus one, so a year detail ending "2024"
                                        ' yields "I2023".
                                        If strContextColumn.EndsWith("-Opening") Or strContextColumn.EndsWith("-Brought Forward") Then
                                            If strMemberDetails = "CarryingAmountOfPreproducingPropertiesMember" Then
                                                If strTempContextColumn = "CompanyTotalOfPreproducingPropertiesMember" Then
                                                    CreateContextReferenceCYPY("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                                    strContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString

                                                Else
                                                    CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strStartAxisOfTable, strTempContextColumn, "", "", "", "", "", "", False, "")
                                                    strContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strAdditionalText

                                                End If
                                            Else
                                                If strTempContextColumn = "CompanyTotalOfPreproducingPropertiesMember" Then
                                                    CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strEndAxisOfTable, strMemberDetails, "", "", "", "", "", "", False, "")
                                                    strContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strAdditionalText
                                                Else
                                                    CreateContextReferenceNew("I", Val(Strings.Right(strYearDetail, 4) - 1).ToString, strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strStartAxisOfTable, strTempContextColumn, strEndAxisOfTable, strMemberDetails, "", "", "", "", False, "")
                                                    strContextRef = "I" & Val(Strings.Right(strYearDetail, 4) - 1).ToString & "-" & strAdditionalText
                                                End If
                                            End If


                                        Else
                                            ' Closing and other instant columns use the reporting
                                            ' year itself, for example "I2024".
                                            If strMemberDetails = "CarryingAmountOfPreproducingPropertiesMember" Then
                                                If strTempContextColumn = "CompanyTotalOfPreproducingPropertiesMember" Then

                                                    CreateContextReferenceCYPY("I", Strings.Right(strYearDetail, 4), textWriter)
                                                    strContextRef = "I" & Strings.Right(strYearDetail, 4)
                                                Else
                                                    CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strStartAxisOfTable, strTempContextColumn, "", "", "", "", "", "", False, "")
                                                    strContextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strAdditionalText
                                                End If
                                            Else
                                                If strTempContextColumn = "CompanyTotalOfPreproducingPropertiesMember" Then
                                                    CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strEndAxisOfTable, strMemberDetails, "", "", "", "", "", "", False, "")
                                                    strContextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strAdditionalText
                                                Else
                                                    CreateContextReferenceNew("I", Strings.Right(strYearDetail, 4), strTableName, strAdditionalText, textWriter, strMemberDetails, strPrefixOfAxis, strStartAxisOfTable, strTempContextColumn, strEndAxisOfTable, strMemberDetails, "", "", "", "", False, "")
                                                    strContextRef = "I" & Strings.Right(strYearDetail, 4) & "-" & strAdditionalText
                                                End If
                                            End If


                                        End If
                                    End If
                                    ' The fact is opened here. The flag is set so that an error
                                    ' before WriteEndElement still leaves well-formed nesting.
                                    textWriter.WriteStartElement(strPrefix & ":" & strElementName)
                                    blnElementOpen = True
                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                    ' The decimals attribute depends on the element's data type.
                                    ' Monetary and share items use the caller's strDecimals,
                                    ' percent items 4, decimal and pure items 2, and per-share
                                    ' items INF. Other types get no decimals attribute. Each type
                                    ' is listed in two casings so either spelling in the taxonomy
                                    ' table matches.
                                    Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0).Item("DataType")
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
                                    ' If the element's period type is neither duration nor
                                    ' instant, no context was built, and the contextRef attribute
                                    ' is omitted.
                                    If strContextRef <> "" Then
                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                    End If
                                    ' The unit and the value text are chosen by data type.
                                    ' Monetary and decimal items use INR, per-share items
                                    ' INRPerShare, percent and pure items Pure, and share items
                                    ' Shares.
                                    Select Case dtTaxonomy.Select("ElementName='" & strElementName & "'")(0).Item("DataType")
                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            Select Case strMemberDetails
                                                Case "CarryingAmountOfPreproducingPropertiesMember"
                                                    Dim stramount1 As String, strAmount2 As String

                                                    stramount1 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))
                                                    ' In the carrying-amount schedule, a Gross column is
                                                    ' reported net of its matching Depletion column. For
                                                    ' example, GrossX-Closing 1000 less
                                                    ' DepletionX-Closing 300 gives 700. Non-Gross
                                                    ' columns subtract zero.
                                                    If strContextColumn.Contains("Gross") Then strAmount2 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))), 0, dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion")))) Else strAmount2 = "0"
                                                    ' The net amount is scaled by the company's rounding
                                                    ' level before it is written.
                                                    textWriter.WriteString(ConvertToActualAmount(DRALETIX.strCompanyLevelsOfRounding, Val(stramount1) - Val(strAmount2)))
                                                Case "GrossCarryingAmountMember"
                                                    ' Gross and depletion schedules write the column's
                                                    ' own amount, with nulls as zero, scaled the same
                                                    ' way.
                                                    textWriter.WriteString(ConvertToActualAmount(DRALETIX.strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))))

                                                Case "DepletionMember"
                                                    textWriter.WriteString(ConvertToActualAmount(DRALETIX.strCompanyLevelsOfRounding, Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))))
                                            End Select

                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INR")
                                            Select Case strMemberDetails
                                                Case "CarryingAmountOfPreproducingPropertiesMember"
                                                    Dim stramount1 As String, strAmount2 As String

                                                    stramount1 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))
                                                    ' Unlike the monetary case, the Depletion
                                                    ' counterpart is looked up for every column here.
                                                    ' The resulting number is written without
                                                    ' rounding-level scaling.
                                                    strAmount2 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))), 0, dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))))
                                                    textWriter.WriteString(Val(stramount1) - Val(strAmount2))
                                                Case "GrossCarryingAmountMember"
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn))))
                                                Case "DepletionMember"

                                                    textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn))))

                                            End Select

                                        Case "num:perShareItemType", "num:pershareitemtype"
                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                            Select Case strMemberDetails
                                                Case "CarryingAmountOfPreproducingPropertiesMember"
                                                    Dim stramount1 As String, strAmount2 As String

                                                    stramount1 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))
                                                    strAmount2 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))), 0, dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))))
                                                    textWriter.WriteString(Val(stramount1) - Val(strAmount2))
                                                Case "GrossCarryingAmountMember"
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn))))
                                                Case "DepletionMember"

                                                    textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn))))

                                            End Select
                                        Case "num:percentItemType", "num:percentitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            Select Case strMemberDetails
                                                Case "CarryingAmountOfPreproducingPropertiesMember"
                                                    Dim stramount1 As String, strAmount2 As String

                                                    stramount1 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))
                                                    strAmount2 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))), 0, dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))))
                                                    ' Percent values are divided by 100 and written with
                                                    ' six decimals, a leading zero and no grouping. For
                                                    ' example, 12.5 is written as "0.125000".
                                                    textWriter.WriteString(FormatNumber(((Val(stramount1) - Val(strAmount2)) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                Case "GrossCarryingAmountMember"
                                                    textWriter.WriteString(FormatNumber(((Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))) * 0.01), 6, TriState.True, TriState.False, TriState.False))

                                                Case "DepletionMember"
                                                    textWriter.WriteString(FormatNumber(((Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))) * 0.01), 6, TriState.True, TriState.False, TriState.False))


                                            End Select
                                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                            Select Case strMemberDetails
                                                Case "CarryingAmountOfPreproducingPropertiesMember"
                                                    Dim stramount1 As String, strAmount2 As String

                                                    stramount1 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))
                                                    strAmount2 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))), 0, dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))))
                                                    textWriter.WriteString(FormatNumber(((Val(stramount1) - Val(strAmount2)) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                                Case "GrossCarryingAmountMember"
                                                    textWriter.WriteString(FormatNumber(((Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))) * 0.01), 6, TriState.True, TriState.False, TriState.False))

                                                Case "DepletionMember"
                                                    textWriter.WriteString(FormatNumber(((Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))) * 0.01), 6, TriState.True, TriState.False, TriState.False))
                                            End Select
                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                            Select Case strMemberDetails
                                                Case "CarryingAmountOfPreproducingPropertiesMember"
                                                    Dim stramount1 As String, strAmount2 As String

                                                    stramount1 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn)))
                                                    strAmount2 = Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))), 0, dt.Rows(lnRow).Item(strContextColumn.Replace("Gross", "Depletion"))))
                                                    textWriter.WriteString(Val(stramount1) - Val(strAmount2))
                                                Case "GrossCarryingAmountMember"
                                                    textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn))))
                                                Case "DepletionMember"

                                                    textWriter.WriteString(Val(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), 0, dt.Rows(lnRow).Item(strContextColumn))))

                                            End Select
                                        ' Text-block values pass through the rDisclosure rich text
                                        ' control. Stored RTF (text starting with "{\") is loaded
                                        ' as RTF, and anything else as plain text, so both reach
                                        ' HTML conversion as RTF.
                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                            Dim webD As WebBrowser

                                            If IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), "", dt.Rows(lnRow).Item(strContextColumn)).ToString.StartsWith("{\") Then
                                                rDisclosure.Rtf = IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), "", dt.Rows(lnRow).Item(strContextColumn))
                                            Else
                                                rDisclosure.Text = IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), "", dt.Rows(lnRow).Item(strContextColumn))
                                            End If

                                            ' An empty disclosure leaves the element with no
                                            ' content.
                                            If rDisclosure.Text.Trim <> "" Then
                                                Dim strHTMLContent1 As String = ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                ' When ConvertToHTMLFile returns nothing, the RTF is
                                                ' converted by RTFtoHTML instead. The result goes to
                                                ' a temporary .htm file named with the shared
                                                ' disclosure counter and is loaded in a hidden
                                                ' WebBrowser.
                                                If strHTMLContent1 = "" Then
                                                    Dim rtfObj As New RTFtoHTML
                                                    rtfObj.rtf = rDisclosure.Rtf
                                                    File.WriteAllText((Application.StartupPath & "\Temp\" & "TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm"), rtfObj.html)

                                                    webD = New WebBrowser
                                                    webD.Visible = False
                                                    webD.Navigate(Application.StartupPath & "\Temp\" & "TPDisclosureCY" & DRALETIX.lnDisclosure.ToString & ".htm")
                                                    ' The message loop is pumped until the browser
                                                    ' finishes loading; DocumentText is not complete
                                                    ' before that.
                                                    Do While webD.ReadyState <> WebBrowserReadyState.Complete
                                                        Application.DoEvents()
                                                    Loop
                                                    textWriter.WriteString(webD.DocumentText)
                                                    ' The counter is raised after use, so the next
                                                    ' fallback disclosure writes to a different
                                                    ' temporary file.
                                                    DRALETIX.lnDisclosure = DRALETIX.lnDisclosure + 1
                                                    webD.Stop()
                                                    webD.Dispose()

                                                Else
                                                    ' CleanHtml tidies the converted HTML. If that
                                                    ' leaves nothing, the plain text of the disclosure
                                                    ' is written instead. WriteString escapes the markup
                                                    ' as element text.
                                                    strHTMLContent1 = DRALETIX.CleanHtml(strHTMLContent1, chkIncludeBorder.Checked)
                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strHTMLContent1), rDisclosure.Text, strHTMLContent1).ToString)
                                                End If
                                            End If
                                        Case Else
                                            ' Any other type is written as trimmed text after
                                            ' ReplaceSpecialCharacter, with null as an empty
                                            ' string.
                                            textWriter.WriteString(ReplaceSpecialCharacter(CStr(IIf(IsDBNull(dt.Rows(lnRow).Item(strContextColumn)), "", dt.Rows(lnRow).Item(strContextColumn))).Trim))
                                    End Select
                                    ' Closing the element and clearing the flag together keep the
                                    ' error handler from closing it a second time.
                                    textWriter.WriteEndElement()
                                    blnElementOpen = False
                                    ' Each written fact is recorded with its element, TAG id,
                                    ' context id, source table and company. These rows let later
                                    ' steps link tags back to their context and schedule.
                                    drTag = dtElementTaging.NewRow
                                    drTag("ElementName") = strElementName
                                    drTag("TAGName") = "TAG" & lnTAG.ToString
                                    drTag("ContextRefence") = strContextRef
                                    drTag("TableName") = strTableName
                                    drTag("CompanyID") = DRALETIX.intCompanyID
                                    dtElementTaging.Rows.Add(drTag)
                                End If
                            End If
                        End If

                    Next
                End If
            End If


        Next
Exit_Handler:
        Exit Sub
' The first message shows the raw error text. The element is closed only if one is open. Resume
' leaves through Exit_Handler, so later rows of this schedule are not written and the caller is
' not told of the failure.
Err_Handler:
        MsgBox(Err.Description)
        If blnElementOpen = True Then
            textWriter.WriteEndElement()
        End If
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        Resume Exit_Handler

    End Sub

End Class
