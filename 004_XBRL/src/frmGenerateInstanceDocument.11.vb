Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Xml
Imports System.Data
Imports System.Data.SqlClient
Imports System.Windows.Forms

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Writes the share-capital facts of one table for one YearDetail. Each class-of-share column,
    ''' combined with each element row, may yield one fact, and its context is created just before
    ''' the fact. lnTAG numbers the fact ids and carries over between calls.
    ''' </summary>
    Private Sub WriteShareCapitaldetails(ByVal strTableName As String, ByRef textWriter As XmlTextWriter, ByRef lnTAG As Long, ByVal strDecimals As String, ByVal strStartElement As String, ByVal strYearDetail As String, Optional intRowRef As Integer = 0)

        ' Any runtime error jumps to L104, which reports it and leaves the method. Facts already
        ' written stay in the writer.
        On Error GoTo L104

        ' dsTP and dtTP receive only the rows of the requested YearDetail. They decide which
        ' classes and rows are visited, and they supply every value written as a fact.
        Dim dsTP As New DataSet
        ' The empty DataTable created here is replaced by the table that the first Fill adds to
        ' dsTP, so its initial contents are never read.
        Dim dtTP As New DataTable
        ' dsTPPY and dtTPPY receive the rows of every YearDetail for the same company, FY and
        ' report type. They are read only for the all-years totals in the movement rules and never
        ' for fact values.
        Dim dsTPPY As New DataSet
        ' Like dtTP, this table is replaced by the one the second Fill creates in dsTPPY.
        Dim dtTPPY As New DataTable
        ' Set to True right after a start tag is written and back to False after its end tag. The
        ' error handler uses it to decide whether an element is still open and must be closed
        ' before the message.
        Dim blnElementOpen As Boolean
        ' drTagging is the row added to dtElementTaging after each written fact. strContextRef
        ' holds the context id used both as the fact's contextRef and as half of the duplicate
        ' key. It stays empty when the element's PeriodType is neither duration nor instant.
        Dim drTagging As DataRow, strContextRef As String

        ' Holds the row's ElementName with asterisks removed and trimmed. Its suffix decides which
        ' instant year is used, while strLastColumn holds the bare taxonomy name.
        Dim strColumnName As String
        ' It starts as False, so an error raised before any fact is written does not close an
        ' element the caller opened on the same writer.
        blnElementOpen = False
        ' The status label is cleared once per table. Afterwards it shows the element currently
        ' being written.
        lblStatus2.Text = ""
        ' The shared connection is reopened only when it is closed or broken; an open connection
        ' is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            ' A new SqlConnection replaces the shared object, so every later user of cnDraleTix
            ' sees the reopened connection. Other states, such as Connecting or Executing, leave
            ' the object untouched.
            cnDraleTix = New SqlConnection(strRegConnectionString)
            ' If Open fails, the error goes to the handler before any query runs, and nothing is
            ' written for this table.
            cnDraleTix.Open()
        End If
        ' The current-year query filters on YearDetail. The second query leaves it out, so its
        ' rows cover every year of the FY and feed the all-years totals below. Both are ordered by
        ' ID, so Select(...)(0) later picks the first entered row for an element.
        StrSql = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        ' This matches StrSql except for the YearDetail filter. For the same data, every row in
        ' dtTP therefore also appears in dtTPPY, which is why this year's own value is part of
        ' each all-years total.
        Dim strSQLPY As String = "Select * From [" & strTableName & "] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        ' The adapter uses the shared connection. Because it is already open at this point, Fill
        ' leaves it open afterwards for the second query and for later callers.
        Dim da As New SqlDataAdapter(StrSql, cnDraleTix)
        ' An empty string is passed instead of Nothing so the parameter always carries a value.
        ' SqlClient treats a parameter whose value is Nothing as not supplied.
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        ' Rows are returned only when the stored YearDetail equals this value under the database's
        ' comparison rules. A YearDetail with no rows still gives dtTP its columns, but the
        ' TypeOfShare lookup below then finds nothing, so nothing is written.
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        ' "strTableName" here is a literal DataTable name, not the variable's value. Each query
        ' fills its own DataSet, so both tables can share the name, and each is read back under
        ' the same literal.
        da.Fill(dsTP, "strTableName")
        ' Reading back under the same literal returns the table Fill just created. Any other name
        ' would return Nothing, and the first Columns access would raise an error.
        dtTP = dsTP.Tables("strTableName")

        ' A separate adapter runs the all-years query on the same open connection.
        Dim dapy As New SqlDataAdapter(strSQLPY, cnDraleTix)
        ' Only @FY is added, because strSQLPY has no YearDetail placeholder.
        dapy.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        dapy.Fill(dsTPPY, "strTableName")
        ' Both queries select every column of the same table, so dtTPPY has the same class columns
        ' as dtTP. The class name used as an index in the totals therefore exists in both tables.
        dtTPPY = dsTPPY.Tables("strTableName")
        ' strColumn forms the tail of every class-dimension context id built below, and it is
        ' passed to CreateContextReferenceNew with the same value.
        Dim strColumn As String
        ' Holds each class column name without asterisks. It indexes cells in both tables, is
        ' tested with StartsWith for the Equity and Preference rules, and goes to
        ' CreateContextReferenceNew in two argument positions.
        Dim strRowProp As String
        ' The axis name passed to CreateContextReferenceNew for every class-dimension context. It
        ' is the same name the prefix lookup on the next statement searches for.
        Dim strElementDimensionName As String = "ClassesOfShareCapitalAxis"

        ' Select(...)(0) throws when the axis is not in dtTaxonomy, which sends control to the
        ' error handler before anything is written. An empty prefix only shows the table name, and
        ' processing carries on.
        Dim strPrefixDimension As String = dtTaxonomy.Select("ElementName='ClassesOfShareCapitalAxis'")(0).Item("Prefix")
        ' This check runs once per table, so a missing axis prefix gives one message naming the
        ' table rather than one per fact.
        If strPrefixDimension = "" Then
            MsgBox(strTableName)
        End If

        ' Receives the taxonomy element name derived from the current row. It drives every lookup
        ' in dtTaxonomy, dtMandatory, dtTPPY and dtElementTaging, and it becomes the tag name of
        ' the fact.
        Dim strLastColumn As String = ""
        ' The single decision flag for the current row and class. A context and a fact are
        ' produced only when it is True after both Select Case blocks.
        Dim blnMandatoryItems As Boolean
        ' The namespace prefix of the current element, read from dtTaxonomy. It becomes the part
        ' before the colon in the fact's tag name.
        Dim strRowElementPrefix As String
        ' Every column ending in "Member" is one class of shares. Its name, without asterisks,
        ' indexes the cell and is passed as the dimension member.
        For lnColCount = 0 To dtTP.Columns.Count - 1
            ' Columns such as ID, CompanyID, FY, ReportType, YearDetail and ElementName, which the
            ' queries and lookups rely on, do not end in "Member" and so are not treated as
            ' classes. The test is case-sensitive, so a column ending in "member" is skipped.
            If dtTP.Columns(lnColCount).ColumnName.EndsWith("Member") = True Then
                strRowProp = dtTP.Columns(lnColCount).ColumnName
                ' Example: a column named "EquityShares1Member *" becomes "EquityShares1Member",
                ' which then starts with "Equity" for the class-specific rules below.
                strRowProp = strRowProp.Replace("*", "").Trim

                ' A class is processed only when the row named exactly "TypeOfShare *" exists and
                ' holds a non-empty value in its column. A class with no type entered writes
                ' nothing.
                If dtTP.Select("ElementName='TypeOfShare *'").Length > 0 Then
                    ' The Select on the previous line proves the row exists, so the (0) index here
                    ' cannot fail. A DBNull type becomes "" through ToString, so a null type also
                    ' skips the class.
                    If dtTP.Select("ElementName='TypeOfShare *'")(0).Item(strRowProp).ToString <> "" Then

                        ' Rows are visited in the query's ID order. The TypeOfShare row is visited
                        ' like any other row and, because it is in the core list below, it is
                        ' reported for each processed class, subject to the taxonomy checks.
                        For lnRowCount = 0 To dtTP.Rows.Count - 1
                            ' These are reset per row so one element's decision never carries into
                            ' the next.
                            blnMandatoryItems = False
                            strLastColumn = ""
                            ' A DBNull ElementName becomes an empty string through ToString. It
                            ' then usually fails the dtTaxonomy lookup and writes nothing.
                            strColumnName = dtTP.Rows(lnRowCount).Item("ElementName").ToString
                            ' Example: "ShareCapital-Opening *" becomes "ShareCapital-Opening".
                            ' Its suffix then selects both the name stripping below and, later,
                            ' the previous-year instant.
                            strColumnName = strColumnName.Replace("*", "").Trim
                            ' In the previous year, closing rows give no fact. Closing uses the
                            ' last four characters of YearDetail as the instant, and the next
                            ' year's opening uses those digits minus one. When the years are
                            ' consecutive, both would name the same instant context.
                            If strColumnName.EndsWith("-Closing") = True And strYearDetail = strPreviousYear Then
                            Else
                                ' This strips the row suffix to get the taxonomy element name;
                                ' each number is the suffix length. Example:
                                ' "ShareCapital-Opening" has 20 characters, and removing 8 leaves
                                ' "ShareCapital". "-Brought Forward" is 16 characters and
                                ' "-Carried to Balance Sheet" is 25.
                                If strColumnName.EndsWith("-Opening") = True Then
                                    ' Opening rows keep their suffix in strColumnName, and only
                                    ' the base name goes to strLastColumn. This lets the period
                                    ' choice further down still see "-Opening".
                                    strLastColumn = strColumnName.Substring(0, strColumnName.Length - 8)
                                ElseIf strColumnName.EndsWith("-Closing") = True Then
                                    ' Closing rows reach this point for every YearDetail except
                                    ' strPreviousYear, because closing rows of that year were
                                    ' skipped above.
                                    strLastColumn = strColumnName.Substring(0, strColumnName.Length - 8)
                                ElseIf strColumnName.EndsWith("-Brought Forward") = True Then
                                    ' Brought Forward rows are treated like Opening rows when the
                                    ' instant is chosen, so they take the year before the
                                    ' YearDetail's own year.
                                    strLastColumn = strColumnName.Substring(0, strColumnName.Length - 16)
                                ElseIf strColumnName.EndsWith("-Carried to Balance Sheet") = True Then
                                    ' Carried to Balance Sheet rows fall into the plain branch
                                    ' when the instant is chosen. Like closing rows, they use the
                                    ' YearDetail's own year.
                                    strLastColumn = strColumnName.Substring(0, strColumnName.Length - 25)
                                Else
                                    ' Rows without one of the four suffixes use their whole name
                                    ' as the element. If instant, they take the YearDetail's own
                                    ' year.
                                    strLastColumn = strColumnName
                                End If
                                ' On a first filing, current-year opening rows give no fact.
                                If strColumnName.EndsWith("-Opening") = True And strYearDetail = strFY And chkFirstYearOfFiling.Checked = True Then
                                Else
                                    ' Rows whose base name is missing from dtTaxonomy are skipped
                                    ' silently.
                                    If dtTaxonomy.Select("ElementName ='" & strLastColumn & "'").Length = 0 Then
                                    Else

                                        ' The check above uses the short name, so both the short
                                        ' name and the DuringLastFiveYears name must exist in
                                        ' dtTaxonomy. The fact is written under the long name.
                                        If strLastColumn = "AggregateNumberOfFullyPaidUpSharesIssuedPursuantToContractsWithoutPaymentBeingReceivedInCash" Then
                                            ' From here on, every lookup, the forced case below
                                            ' and the fact tag use the DuringLastFiveYears name in
                                            ' place of the short one.
                                            strLastColumn = "AggregateNumberOfFullyPaidUpSharesIssuedPursuantToContractsWithoutPaymentBeingReceivedInCashDuringLastFiveYears"
                                        ElseIf strLastColumn = "AggregateNumberOfFullyPaidUpSharesIssuedByWayOfBonusShares" Then
                                            strLastColumn = "AggregateNumberOfFullyPaidUpSharesIssuedByWayOfBonusSharesDuringLastFiveYears"
                                        ElseIf strLastColumn = "AggregateNumberOfSharesBoughtBack" Then
                                            strLastColumn = "AggregateNumberOfSharesBoughtBackDuringLastFiveYears"
                                        End If
                                        ' An empty prefix only raises a message naming the
                                        ' element; processing continues with that prefix.
                                        strRowElementPrefix = dtTaxonomy.Select("ElementName='" & strLastColumn & "'")(0).Item("Prefix")
                                        ' Unlike the table-level check, this one runs per row and
                                        ' class. An element with an empty prefix therefore raises
                                        ' its message once for every class that reaches it.
                                        If strRowElementPrefix = "" Then
                                            MsgBox(strLastColumn)
                                        End If
                                        ' Abstract elements never produce a fact.
                                        If dtTaxonomy.Select("ElementName='" & strLastColumn & "'")(0).Item("Abstract").ToString.ToLower = "true" Then
                                        Else
                                            ' Being listed in dtMandatory is enough to skip the
                                            ' value test that follows. The movement cases in the
                                            ' Select Case below can still clear the flag for such
                                            ' elements.
                                            If dtMandatory.Select("ElementName='" & strLastColumn & "'").Length > 0 Then
                                                blnMandatoryItems = True
                                            End If
                                            ' Declared without a type, so it is an Object, and the
                                            ' comparisons below are late-bound string comparisons.
                                            Dim datatype

                                            ' For elements not in dtMandatory, a fact is wanted
                                            ' only for a non-empty cell. For numeric types, Val
                                            ' must also give a non-zero result. Val reads only up
                                            ' to the first character it cannot parse, so "abc"
                                            ' counts as zero and "1,000" counts as 1.
                                            If blnMandatoryItems = False Then
                                                ' Only elements not listed in dtMandatory reach this
                                                ' test. A DBNull cell is mapped to "", so it counts
                                                ' as empty and leaves the flag False.
                                                If VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), "", dtTP.Rows(lnRowCount).Item(strRowProp)) <> "" Then
                                                    ' Read only for a non-empty cell. The same DataType
                                                    ' column later chooses the decimals attribute, the
                                                    ' unit and the value format.
                                                    datatype = dtTaxonomy.Select("ElementName='" & strLastColumn & "'")(0).Item("DataType")

                                                    ' String "=" is case-sensitive under the default
                                                    ' Option Compare Binary, hence both spellings of
                                                    ' each type.
                                                    If datatype = "xbrli:monetaryItemType" Or
                                                        datatype = "xbrli:monetaryitemtype" Or
                                                        datatype = "num:perShareItemType" Or
                                                        datatype = "num:pershareitemtype" Or
                                                        datatype = "xbrli:sharesItemType" Or
                                                        datatype = "xbrli:sharesitemtype" Or
                                                        datatype = "num:percentItemType" Or
                                                        datatype = "num:percentitemtype" Or
                                                        datatype = "xbrli:decimalItemType" Or
                                                        datatype = "xbrli:decimalitemtype" Or
                                                        datatype = "pure" Or datatype = "xbrli:pureItemType" Or datatype = "xbrli:pureitemtype" Then

                                                        ' Example: "250" gives 250 and sets the flag, while
                                                        ' "0.00" gives 0 and leaves it False. "-40" gives
                                                        ' -40, which is non-zero, so negative values are
                                                        ' reported too.
                                                        If Val(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), 0, dtTP.Rows(lnRowCount).Item(strRowProp))) <> 0 Then
                                                            blnMandatoryItems = True
                                                        End If
                                                    Else
                                                        ' For text, date, boolean and every other
                                                        ' non-numeric type, any non-empty cell is enough. A
                                                        ' cell holding "0" or "No" is therefore still
                                                        ' reported.
                                                        blnMandatoryItems = True
                                                    End If
                                                End If
                                            End If

                                            ' This overrides the value test above. Some cases
                                            ' force reporting. The movement cases can set the flag
                                            ' back to False even for elements listed in
                                            ' dtMandatory or holding a non-zero value.
                                            Select Case strLastColumn

                                                ' The three renamed DuringLastFiveYears elements are
                                                ' set True here, so each class that reaches them
                                                ' writes a fact even when its cell is empty.
                                                Case "AggregateNumberOfFullyPaidUpSharesIssuedPursuantToContractsWithoutPaymentBeingReceivedInCashDuringLastFiveYears"
                                                    blnMandatoryItems = True
                                                Case "AggregateNumberOfFullyPaidUpSharesIssuedByWayOfBonusSharesDuringLastFiveYears"
                                                    blnMandatoryItems = True
                                                Case "AggregateNumberOfSharesBoughtBackDuringLastFiveYears"
                                                    blnMandatoryItems = True
                                                ' This element is chosen by name alone, whatever
                                                ' dtMandatory says and whatever the cell holds.
                                                Case "ApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefundAndInterestAccruedThereon"
                                                    blnMandatoryItems = True

                                                ' For Equity classes, the element is reported when
                                                ' either of two tests passes. The first is that the
                                                ' first NumberOfSharesRedeemed row of this year
                                                ' holds more than zero for the class. The second is
                                                ' that the element totals more than zero across all
                                                ' years below. Every other class always reports it
                                                ' and leaves at the Exit Select.
                                                Case "NumberOfSharesRedeemed", "DecreaseInAmountOfSharesRedeemed"
                                                    If strRowProp.StartsWith("Equity") Then
                                                        If dtTP.Select("ElementName='NumberOfSharesRedeemed'").Length > 0 Then
                                                            ' The number row drives both names of the pair, so
                                                            ' DecreaseInAmountOfSharesRedeemed follows
                                                            ' NumberOfSharesRedeemed and not its own cell.
                                                            ' Example: 300 redeemed shares this year makes the
                                                            ' amount eligible even when its cell is empty. The
                                                            ' amount fact is then written with the cell read as
                                                            ' 0 by Val.
                                                            If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesRedeemed'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesRedeemed'")(0).Item(strRowProp))) > 0 Then
                                                                blnMandatoryItems = True
                                                            Else
                                                                ' A zero, empty or non-numeric number cell clears
                                                                ' the flag, even when dtMandatory listed the element
                                                                ' or its own cell was non-zero.
                                                                blnMandatoryItems = False
                                                            End If
                                                        Else
                                                            ' With no NumberOfSharesRedeemed row this year, an
                                                            ' Equity class is decided only by the all-years
                                                            ' total below.
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        ' Classes whose name does not start with "Equity"
                                                        ' are set True whatever this year's values are.
                                                        blnMandatoryItems = True
                                                    End If
                                                    If strRowProp.StartsWith("Equity") = False Then
                                                        ' Non-Equity classes leave here and skip the
                                                        ' all-years total, keeping the True set just above.
                                                        Exit Select
                                                    End If

                                                    ' Declared inside the case, it starts at zero for
                                                    ' every row and class that reaches this case.
                                                    Dim dblTotAmountOfSharesRedeemed As Double = 0
                                                    ' dtTPPY holds every YearDetail of the FY for this
                                                    ' table, so this sums the element over all years for
                                                    ' the same class. Example: 0 this year and 500 the
                                                    ' previous year gives 500. The element is then
                                                    ' reported in both years, and the zero year still
                                                    ' gets a fact.
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        ' A DBNull cell becomes 0 through IIf, so years with
                                                        ' no entry add nothing. The filter is re-run for
                                                        ' each row read, and it selects rows of the element
                                                        ' itself, not of the number row.
                                                        dblTotAmountOfSharesRedeemed = dblTotAmountOfSharesRedeemed + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    ' A positive sum can only add the element; a sum of
                                                    ' zero or below leaves the current-year result in
                                                    ' place. Example: 200 in one year and -200 in
                                                    ' another sum to 0 and add nothing.
                                                    If dblTotAmountOfSharesRedeemed > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                ' This is the same rule as for redemptions. Classes
                                                ' starting with neither Equity nor Preference keep
                                                ' only the current-year test and skip the all-years
                                                ' total.
                                                Case "NumberOfSharesBoughtBack", "DecreaseInAmountOfSharesBoughtBack"
                                                    ' Unlike the redemption rule, this current-year test
                                                    ' applies to every class. A class starting with
                                                    ' neither Equity nor Preference can therefore end up
                                                    ' False.
                                                    If dtTP.Select("ElementName='NumberOfSharesBoughtBack'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesBoughtBack'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesBoughtBack'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    ' Example: a class column "Preference1Member" goes
                                                    ' on to the all-years total. A column whose name
                                                    ' starts with neither prefix leaves with the
                                                    ' current-year result alone.
                                                    If (strRowProp.StartsWith("Equity") Or strRowProp.StartsWith("Preference")) = False Then
                                                        Exit Select
                                                    End If

                                                    Dim dblTotAmountOfSharesBoughtBack As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        ' This is the same all-years sum as for redemptions,
                                                        ' taken over the element itself.
                                                        ' DecreaseInAmountOfSharesBoughtBack sums its own
                                                        ' amounts, while NumberOfSharesBoughtBack sums its
                                                        ' own numbers.
                                                        dblTotAmountOfSharesBoughtBack = dblTotAmountOfSharesBoughtBack + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfSharesBoughtBack > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                ' Each case from here to
                                                ' DecreaseInShareCapitalDuringPeriod sets the flag
                                                ' without any test. That overrides both dtMandatory
                                                ' and the value test, so the fact is written even
                                                ' when the cell is empty.
                                                Case "ForfeitedShares"
                                                    blnMandatoryItems = True
                                                Case "OtherDecreaseInAmountOfShares"
                                                    blnMandatoryItems = True
                                                Case "OtherDecreaseInNumberOfShares"
                                                    blnMandatoryItems = True
                                                Case "DecreaseInNumberOfSharesDuringPeriod"
                                                    blnMandatoryItems = True
                                                Case "DecreaseInShareCapitalDuringPeriod"
                                                    blnMandatoryItems = True

                                                ' The amount and the number of each issue type share
                                                ' one rule. Both are reported when this year's first
                                                ' matching NumberOf row holds more than zero for the
                                                ' class, or when the element itself totals more than
                                                ' zero across all years.
                                                Case "AmountOfPublicIssueDuringPeriod", "NumberOfSharesIssuedInPublicOffering"
                                                    ' Example: 1000 in
                                                    ' NumberOfSharesIssuedInPublicOffering this year
                                                    ' makes AmountOfPublicIssueDuringPeriod eligible as
                                                    ' well. With 0 this year and a zero amount in every
                                                    ' year, the amount is dropped.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedInPublicOffering'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedInPublicOffering'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedInPublicOffering'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    ' No class check exits before this total, so, unlike
                                                    ' the redemption and buy-back rules, it applies to
                                                    ' every class.
                                                    Dim dblTotAmountOfPublicIssueDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        ' The sum runs over the element named in
                                                        ' strLastColumn. The number element and the amount
                                                        ' element therefore each look at their own history
                                                        ' across the years.
                                                        dblTotAmountOfPublicIssueDuringPeriod = dblTotAmountOfPublicIssueDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfPublicIssueDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfBonusIssueDuringPeriod", "NumberOfSharesIssuedAsBonusShares"

                                                    ' Bonus issues follow the public-offering rule, with
                                                    ' this year's NumberOfSharesIssuedAsBonusShares row
                                                    ' as the driving value.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedAsBonusShares'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedAsBonusShares'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedAsBonusShares'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfBonusIssueDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        ' Example: a bonus amount of 0 this year and 5000 in
                                                        ' another YearDetail sums to 5000. The amount is
                                                        ' then reported for this year too, with this year's
                                                        ' value of 0.
                                                        dblTotAmountOfBonusIssueDuringPeriod = dblTotAmountOfBonusIssueDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfBonusIssueDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod", "NumberOfSharesIssuedInPrivatePlacementArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod"
                                                    ' Private placements arising from conversion use the
                                                    ' number row this year and the element's all-years
                                                    ' total. The Preference override after the total
                                                    ' then applies.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedInPrivatePlacementArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedInPrivatePlacementArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedInPrivatePlacementArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod = dblTotAmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    ' A positive total can only set the flag. For
                                                    ' Preference classes, the check that follows makes
                                                    ' the total irrelevant.
                                                    If dblTotAmountOfPrivatePlacementIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If
                                                    ' Preference classes always report this element,
                                                    ' whatever the totals.
                                                    If strRowProp.StartsWith("Preference") Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfPreferentialAllotmentIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod", "NumberOfSharesIssuedAsPreferentialAllotmentArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod"

                                                    ' Preferential allotments arising from conversion
                                                    ' use the same two tests. There is no class override
                                                    ' here, so a Preference class depends on the values
                                                    ' alone.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedAsPreferentialAllotmentArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedAsPreferentialAllotmentArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedAsPreferentialAllotmentArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfPreferentialAllotmentIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfPreferentialAllotmentIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod = dblTotAmountOfPreferentialAllotmentIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    ' Example: a number of 0 this year, and amounts of 0
                                                    ' and 0 across two years, leave the flag False, so
                                                    ' neither the amount nor the number is written.
                                                    If dblTotAmountOfPreferentialAllotmentIssueArisingOutOfConversionOfDebenturesPreferenceSharesDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfRightsIssueDuringPeriod", "NumberOfSharesIssuedAsRights"
                                                    ' Rights issues are reported when this year's
                                                    ' NumberOfSharesIssuedAsRights row is positive for
                                                    ' the class, or when the element's total over all
                                                    ' years is positive.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedAsRights'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedAsRights'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedAsRights'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfRightsIssueDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfRightsIssueDuringPeriod = dblTotAmountOfRightsIssueDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    ' Example: 150 rights shares in an earlier year and
                                                    ' none this year sum to 150. The number element is
                                                    ' then written for this year with 0.
                                                    If dblTotAmountOfRightsIssueDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfEmployeeStockOptionPlanIssuedDuringPeriod", "NumberOfSharesIssuedUnderEmployeeStockOptionPlan"

                                                    ' Issues under the employee stock option plan use
                                                    ' the
                                                    ' NumberOfSharesIssuedUnderEmployeeStockOptionPlan
                                                    ' row for this year's test.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedUnderEmployeeStockOptionPlan'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedUnderEmployeeStockOptionPlan'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedUnderEmployeeStockOptionPlan'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfEmployeeStockOptionPlanIssuedDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfEmployeeStockOptionPlanIssuedDuringPeriod = dblTotAmountOfEmployeeStockOptionPlanIssuedDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    ' The total here covers the element itself, so an
                                                    ' amount entered in another year with no shares
                                                    ' entered anywhere still makes the amount
                                                    ' reportable.
                                                    If dblTotAmountOfEmployeeStockOptionPlanIssuedDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfOtherPrivatePlacementIssueDuringPeriod", "NumberOfSharesIssuedInOtherPrivatePlacement"
                                                    ' Other private placements follow the same pattern,
                                                    ' driven by this year's
                                                    ' NumberOfSharesIssuedInOtherPrivatePlacement row.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedInOtherPrivatePlacement'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedInOtherPrivatePlacement'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedInOtherPrivatePlacement'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfOtherPrivatePlacementIssueDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfOtherPrivatePlacementIssueDuringPeriod = dblTotAmountOfOtherPrivatePlacementIssueDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfOtherPrivatePlacementIssueDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfOtherPreferentialAllotmentIssueDuringPeriod", "NumberOfSharesIssuedAsOtherPreferentialAllotment"
                                                    ' Other preferential allotments follow the same
                                                    ' pattern, driven by this year's
                                                    ' NumberOfSharesIssuedAsOtherPreferentialAllotment
                                                    ' row.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedAsOtherPreferentialAllotment'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedAsOtherPreferentialAllotment'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedAsOtherPreferentialAllotment'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfOtherPreferentialAllotmentIssueDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfOtherPreferentialAllotmentIssueDuringPeriod = dblTotAmountOfOtherPreferentialAllotmentIssueDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfOtherPreferentialAllotmentIssueDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod", "NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash"
                                                    ' Allotments for contracts without cash payment use
                                                    ' this year's
                                                    ' NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash
                                                    ' row, plus the element's own total.
                                                    If dtTP.Select("ElementName='NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesAllottedForContractsWithoutPaymentReceivedInCash'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod = dblTotAmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfIssueAllottedForContractsWithoutPaymentReceivedInCashDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                Case "AmountOfIssueUnderSchemeOfAmalgamationDuringPeriod", "NumberOfSharesIssuedUnderSchemeOfAmalgamation"
                                                    ' Issues under a scheme of amalgamation use this
                                                    ' year's
                                                    ' NumberOfSharesIssuedUnderSchemeOfAmalgamation row,
                                                    ' plus the element's own total.
                                                    If dtTP.Select("ElementName='NumberOfSharesIssuedUnderSchemeOfAmalgamation'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfSharesIssuedUnderSchemeOfAmalgamation'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfSharesIssuedUnderSchemeOfAmalgamation'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfIssueUnderSchemeOfAmalgamationDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfIssueUnderSchemeOfAmalgamationDuringPeriod = dblTotAmountOfIssueUnderSchemeOfAmalgamationDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfIssueUnderSchemeOfAmalgamationDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                ' Unlike the other issue types, other issues are set
                                                ' True in both amount and number without any test.
                                                Case "AmountOfOtherIssuesDuringPeriod", "NumberOfOtherIssuesOfShares"
                                                    blnMandatoryItems = True
                                                Case "AmountOfOtherIssueArisingOutOfConversionOfSecuritiesDuringPeriod", "NumberOfOtherIssueOfSharesArisingOutOfConversionOfSecurities"
                                                    ' Other issues arising from conversion of securities
                                                    ' use this year's
                                                    ' NumberOfOtherIssueOfSharesArisingOutOfConversionOfSecurities
                                                    ' row, plus the element's own total.
                                                    If dtTP.Select("ElementName='NumberOfOtherIssueOfSharesArisingOutOfConversionOfSecurities'").Length > 0 Then
                                                        If Val(VB.IIf(IsDBNull(dtTP.Select("ElementName='NumberOfOtherIssueOfSharesArisingOutOfConversionOfSecurities'")(0).Item(strRowProp)), 0, dtTP.Select("ElementName='NumberOfOtherIssueOfSharesArisingOutOfConversionOfSecurities'")(0).Item(strRowProp))) > 0 Then
                                                            blnMandatoryItems = True
                                                        Else
                                                            blnMandatoryItems = False
                                                        End If
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                    Dim dblTotAmountOfOtherIssueArisingOutOfConversionOfSecuritiesDuringPeriod As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotAmountOfOtherIssueArisingOutOfConversionOfSecuritiesDuringPeriod = dblTotAmountOfOtherIssueArisingOutOfConversionOfSecuritiesDuringPeriod + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next
                                                    If dblTotAmountOfOtherIssueArisingOutOfConversionOfSecuritiesDuringPeriod > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                                ' Each case from here to the ReasonForOverDuePeriod
                                                ' element sets the flag without a test. Some of
                                                ' them, such as
                                                ' NumberOfSharesSubscribedButNotFullyPaid, also
                                                ' appear in the core list below.
                                                Case "AggregateAmountOfIncreaseInShareCapitalDuringPeriod"
                                                    blnMandatoryItems = True
                                                Case "NumberOfSharesSubscribedButNotFullyPaid"
                                                    blnMandatoryItems = True
                                                Case "ValueOfSharesSubscribedButNotFullyPaid"
                                                    blnMandatoryItems = True
                                                Case "AmountPerShareCalledInCaseSharesNotFullyCalled"
                                                    blnMandatoryItems = True
                                                Case "NumberOfSharesOutstanding"
                                                    blnMandatoryItems = True
                                                Case "IncreaseDecreaseInNumberOfSharesOutstanding"
                                                    blnMandatoryItems = True
                                                Case "IncreaseDecreaseInShareCapital"
                                                    blnMandatoryItems = True
                                                Case "NumberOfSharesProposedToBeIssued"
                                                    blnMandatoryItems = True
                                                Case "DescriptionOfTermsOfSharesReservedForIssueUnderOptionsAndContractsOrCommitmentsForSaleOfSharesOrDisinvestment"
                                                    ' When a forced text element has an empty cell, a
                                                    ' fact is still produced, and the value branch
                                                    ' further down writes an empty element.
                                                    blnMandatoryItems = True

                                                Case "TermsOfSecuritiesConvertibleIntoEquityPreferenceSharesIssuedAlongWithEarliestDateOfConversionInDescendingOrderStartingFromFarthestSuchDateTextBlock"
                                                    blnMandatoryItems = True

                                                Case "TermsAndConditionsOfSharesPendingAllotment"
                                                    blnMandatoryItems = True

                                                Case "DescriptionOfWhetherCompanyHaveSufficientAuthorisedCapitalToCoverProposedShareCapitalAmountResultingFromAllotment"
                                                    blnMandatoryItems = True

                                                Case "OverDuePeriodForWhichApplicationMoneyIsPendingPriorToAllotmentOfShares"
                                                    blnMandatoryItems = True

                                                Case "ReasonForOverDuePeriodForWhichApplicationMoneyIsPendingPriorToAllotmentOfShares"
                                                    blnMandatoryItems = True

                                                ' A decision already made by dtMandatory or the
                                                ' value test is kept; otherwise only Equity classes
                                                ' are forced.
                                                Case "RightsPreferencesAndRestrictionsAttachingToClassOfShareCapital"
                                                    ' An element already chosen by dtMandatory or by a
                                                    ' non-empty cell stays chosen for every class.
                                                    If blnMandatoryItems = True Then
                                                    Else
                                                        ' Example: for a class column starting with
                                                        ' "Preference" and an empty cell, the flag stays
                                                        ' False and no fact is written.
                                                        If strRowProp.StartsWith("Equity") = True Then
                                                            blnMandatoryItems = True
                                                        End If
                                                    End If
                                                ' This is reported only when the class has a
                                                ' non-empty cell, even if dtMandatory lists it,
                                                ' because this assignment replaces the earlier
                                                ' result in both directions.
                                                Case "PeriodBeforeWhichSharesAreToBeAllotted"
                                                    ' A DBNull cell maps to "", so a null cell clears
                                                    ' the flag here.
                                                    If VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)) = True, "", dtTP.Rows(lnRowCount).Item(strRowProp)) <> "" Then
                                                        blnMandatoryItems = True
                                                    Else
                                                        blnMandatoryItems = False
                                                    End If
                                                ' This can only add the element: a zero total leaves
                                                ' the earlier decision as it was.
                                                Case "ApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefundPrincipal"
                                                    ' This sums the Principal element over every year of
                                                    ' the FY for the class. Unlike the issue cases,
                                                    ' there is no current-year test first that could
                                                    ' clear the flag.
                                                    Dim dblTotApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefund As Double = 0
                                                    For lncol1 = 0 To dtTPPY.Select("ElementName='" & strLastColumn & "'").Length - 1
                                                        dblTotApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefund = dblTotApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefund + Val(VB.IIf(IsDBNull(dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)), 0, dtTPPY.Select("ElementName='" & strLastColumn & "'")(lncol1).Item(strRowProp)))
                                                    Next

                                                    ' Example: 0 this year and 10000 in another year sum
                                                    ' to 10000, so the element is written in both years.
                                                    If dblTotApplicationMoneyReceivedForAllotmentOfSecuritiesAndDueForRefund > 0 Then
                                                        blnMandatoryItems = True
                                                    End If

                                            End Select

                                            ' This runs after the first Select Case. These core
                                            ' elements are therefore reported for every class even
                                            ' when a rule above set the flag to False, or when the
                                            ' value is empty or zero.
                                            Select Case strLastColumn
                                                ' Elements in this list still pass the earlier
                                                ' gates. Each must be in dtTaxonomy and not
                                                ' abstract, and its row must not have been skipped
                                                ' as a previous-year closing row or a first-filing
                                                ' opening row.
                                                Case "TypeOfShare", "NumberOfSharesAuthorised", "ValueOfSharesAuthorised", "NumberOfSharesIssued", "ValueOfSharesIssued", "NumberOfSharesSubscribedAndFullyPaid", "ValueOfSharesSubscribedAndFullyPaid", "NumberOfSharesSubscribedButNotFullyPaid", "NumberOfSharesSubscribed", "ValueOfSharesSubscribed", "NumberOfSharesPaidUp", "ValueOfSharesCalled", "ValueOfSharesPaidUp", "ParValuePerShare", "AmountPerShareCalledInCaseSharesNotFullyCalled", "IncreaseDecreaseInNumberOfSharesOutstanding", "ShareCapital", "IncreaseDecreaseInShareCapital"
                                                    blnMandatoryItems = True
                                            End Select

                                            ' The context id built here must match what the Create
                                            ' calls write. A duration id is "D" plus the last four
                                            ' characters of YearDetail, then "-" and strColumn. An
                                            ' instant id starts with "I" and uses the same year
                                            ' for closing and plain rows, but that year minus one
                                            ' for Opening and Brought Forward rows. Example: a
                                            ' YearDetail ending in 2024 gives D2024-..., I2024-...
                                            ' and, for an opening row, I2023-....
                                            If blnMandatoryItems = True Then
                                                ' Cleared for each fact, so a PeriodType other than
                                                ' duration or instant writes no contextRef instead
                                                ' of reusing the previous fact's id.
                                                strContextRef = ""
                                                ' PeriodType is compared exactly against "duration"
                                                ' and "instant".
                                                If dtTaxonomy.Select("ElementName='" & strLastColumn & "'")(0).Item("PeriodType") = "duration" Then
                                                    ' This text block carries no class-of-shares
                                                    ' dimension, so it uses the plain year context
                                                    ' shared by all classes.
                                                    If strLastColumn = "RedemptionOfPreferenceSharesExplanatoryTextBlock" Then
                                                        ' The id built on the next line has no class suffix,
                                                        ' so every class maps this text block to the same
                                                        ' key. The duplicate check below then writes it for
                                                        ' the first class only.
                                                        Call CreateContextReferenceCYPY("D", VB.Right(strYearDetail, 4), textWriter)
                                                        strContextRef = "D" & VB.Right(strYearDetail, 4)
                                                    Else
                                                        ' This runs before every class-dimension duration
                                                        ' fact, including facts the duplicate check later
                                                        ' skips. It passes the class column name in two
                                                        ' argument positions, together with the axis prefix
                                                        ' and axis name.
                                                        Call CreateContextReferenceNew("D", VB.Right(strYearDetail, 4), strTableName, strColumn, textWriter, strRowProp, strPrefixDimension, strElementDimensionName, strRowProp, "", "", "", "", "", "", False, "")
                                                        ' Example: a YearDetail ending in "2024" gives
                                                        ' "D2024-" followed by strColumn.
                                                        strContextRef = "D" & VB.Right(strYearDetail, 4) & "-" & strColumn
                                                    End If

                                                ElseIf dtTaxonomy.Select("ElementName='" & strLastColumn & "'")(0).Item("PeriodType") = "instant" Then
                                                    ' Example: a "-Brought Forward" row in a YearDetail
                                                    ' ending in 2024 gets an instant id that begins with
                                                    ' I2023, just as an opening row does.
                                                    If strColumnName.EndsWith("-Opening") = True Or strColumnName.EndsWith("-Brought Forward") Then
                                                        If strLastColumn = "RedemptionOfPreferenceSharesExplanatoryTextBlock" Then
                                                            ' With Option Strict Off, the four characters are
                                                            ' converted to a number before subtracting, so
                                                            ' "2024" becomes 2023. A YearDetail whose last four
                                                            ' characters are not digits raises an error and goes
                                                            ' to the handler.
                                                            Call CreateContextReferenceCYPY("I", Val(VB.Right(strYearDetail, 4) - 1).ToString, textWriter)
                                                            ' Val receives the number already subtracted, so
                                                            ' "2024" yields 2023 and ToString gives "2023". The
                                                            ' same expression appears in the Create call and
                                                            ' here, which keeps both in step.
                                                            strContextRef = "I" & Val(VB.Right(strYearDetail, 4) - 1).ToString
                                                        Else
                                                            ' As in the duration branch, the context is
                                                            ' requested before the duplicate check decides
                                                            ' whether the fact is written.
                                                            Call CreateContextReferenceNew("I", Val(VB.Right(strYearDetail, 4) - 1).ToString, strTableName, strColumn, textWriter, strRowProp, strPrefixDimension, strElementDimensionName, strRowProp, "", "", "", "", "", "", False, "")
                                                            strContextRef = "I" & Val(VB.Right(strYearDetail, 4) - 1).ToString & "-" & strColumn
                                                        End If

                                                    Else
                                                        If strLastColumn = "RedemptionOfPreferenceSharesExplanatoryTextBlock" Then
                                                            ' Closing and plain rows of the text block use the
                                                            ' YearDetail's own year without a class suffix, so
                                                            ' all classes share one context id.
                                                            Call CreateContextReferenceCYPY("I", VB.Right(strYearDetail, 4), textWriter)
                                                            strContextRef = "I" & VB.Right(strYearDetail, 4)
                                                        Else
                                                            ' Example: ShareCapital-Closing for a YearDetail
                                                            ' ending in 2024 gives "I2024-" plus strColumn.
                                                            ' ShareCapital-Opening for a YearDetail ending in
                                                            ' 2025 gives the same id, so the duplicate check
                                                            ' lets only the first of the two be written.
                                                            Call CreateContextReferenceNew("I", VB.Right(strYearDetail, 4), strTableName, strColumn, textWriter, strRowProp, strPrefixDimension, strElementDimensionName, strRowProp, "", "", "", "", "", "", False, "")
                                                            strContextRef = "I" & VB.Right(strYearDetail, 4) & "-" & strColumn
                                                        End If

                                                    End If
                                                Else

                                                End If
                                                ' Facts are keyed by element name plus context id in
                                                ' dtElementTaging, which outlives this call. A pair
                                                ' already written by this table or by any earlier
                                                ' one is skipped, so writing the previous year after
                                                ' the current year cannot emit a duplicate fact.
                                                ' Within this method lnTAG advances only when a fact
                                                ' is actually written, and it is passed ByRef, so
                                                ' TAG ids stay sequential across calls.
                                                If dtElementTaging.Select("ElementName ='" & strLastColumn & "' And ContextRefence ='" & strContextRef & "'").Length > 0 Then
                                                Else
                                                    ' Example: if lnTAG is 41 on entry, this fact
                                                    ' becomes TAG42. A skipped duplicate leaves the
                                                    ' counter at 41.
                                                    lnTAG = lnTAG + 1
                                                    ' The tag name is the element prefix, a colon and
                                                    ' the element name. With prefix "p", for instance,
                                                    ' ShareCapital is written as p:ShareCapital.
                                                    textWriter.WriteStartElement(strRowElementPrefix & ":" & strLastColumn)
                                                    ' Set only after the start tag has been written, so
                                                    ' the handler closes exactly this element and
                                                    ' nothing the caller opened.
                                                    blnElementOpen = True
                                                    lblStatus2.Text = "Writing Taxonomy Element : " & strLastColumn
                                                    ' DoEvents lets the status label repaint during a
                                                    ' long run.
                                                    Application.DoEvents()
                                                    ' This is the same TAG name that is stored in
                                                    ' dtElementTaging once the fact is finished.
                                                    textWriter.WriteAttributeString("id", "TAG" & lnTAG.ToString)
                                                    ' Numeric types get a decimals attribute: the
                                                    ' caller's strDecimals for amounts and shares, 4 for
                                                    ' percentages, 2 for decimal and pure, and INF for
                                                    ' per-share values. Other types get none.
                                                    Select Case dtTaxonomy.Select("ElementName='" & strLastColumn & "'")(0).Item("DataType")
                                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                            ' strDecimals is written as the caller passed it.
                                                            ' Share counts below receive the same value.
                                                            textWriter.WriteAttributeString("decimals", strDecimals)
                                                        Case "num:percentItemType", "num:percentitemtype"
                                                            textWriter.WriteAttributeString("decimals", "4")
                                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype", "xbrli:pureItemType", "xbrli:pureitemtype"
                                                            textWriter.WriteAttributeString("decimals", "2")
                                                        Case "num:perShareItemType", "num:pershareitemtype"
                                                            ' In XBRL, decimals INF marks the per-share value as
                                                            ' exact.
                                                            textWriter.WriteAttributeString("decimals", "INF")
                                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                            textWriter.WriteAttributeString("decimals", strDecimals)
                                                    End Select
                                                    ' contextRef is written only when a context was
                                                    ' created above.
                                                    If strContextRef <> "" Then
                                                        ' When the id is empty, the element is written
                                                        ' without a contextRef attribute.
                                                        textWriter.WriteAttributeString("contextRef", strContextRef)
                                                    End If
                                                    Select Case dtTaxonomy.Select("ElementName='" & strLastColumn & "'")(0).Item("DataType")
                                                        Case "xbrli:monetaryItemType", "xbrli:monetaryitemtype"
                                                            ' Unit ids are fixed strings: INR for monetary and
                                                            ' decimal items, INRPerShare for per-share values,
                                                            ' Pure for percentages and pure items, and Shares
                                                            ' for share counts.
                                                            textWriter.WriteAttributeString("unitRef", "INR")
                                                            ' Amounts go through ConvertToActualAmount with the
                                                            ' company's rounding level before writing. Stored
                                                            ' values must hold no grouping separators, since Val
                                                            ' stops at the first comma: "1,00,000" becomes 1.
                                                            textWriter.WriteString(ConvertToActualAmount(strCompanyLevelsOfRounding, Val(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), 0, dtTP.Rows(lnRowCount).Item(strRowProp)))))
                                                        Case "xbrli:decimalItemType", "xbrli:decimalitemtype"
                                                            textWriter.WriteAttributeString("unitRef", "INR")
                                                            ' Decimal items share the INR unit with amounts but
                                                            ' skip the rounding conversion. The late-bound
                                                            ' conversion of the Double to text follows the
                                                            ' current culture's number format.
                                                            textWriter.WriteString(Val(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), 0, dtTP.Rows(lnRowCount).Item(strRowProp))))
                                                        Case "num:perShareItemType", "num:pershareitemtype"
                                                            textWriter.WriteAttributeString("unitRef", "INRPerShare")
                                                            ' Per-share values are written as Val produced them,
                                                            ' so "10" is written as 10, under the INF decimals
                                                            ' set above.
                                                            textWriter.WriteString(Val(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), 0, dtTP.Rows(lnRowCount).Item(strRowProp))))
                                                        Case "num:percentItemType", "num:percentitemtype"
                                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                                            ' Percentages are entered as whole percentages. They
                                                            ' are written as a fraction with six decimals, a
                                                            ' leading zero and no grouping. Example: 12.5
                                                            ' becomes 0.125000.
                                                            textWriter.WriteString(FormatNumber(Val(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), 0, dtTP.Rows(lnRowCount).Item(strRowProp))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                        Case "xbrli:pureItemType", "xbrli:pureitemtype"
                                                            textWriter.WriteAttributeString("unitRef", "Pure")
                                                            ' Pure values are scaled by 0.01 like percentages,
                                                            ' so an entry of 150 is written as 1.500000.
                                                            textWriter.WriteString(FormatNumber(Val(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), 0, dtTP.Rows(lnRowCount).Item(strRowProp))) * 0.01, 6, TriState.True, TriState.False, TriState.False))
                                                        Case "xbrli:sharesItemType", "xbrli:sharesitemtype"
                                                            textWriter.WriteAttributeString("unitRef", "Shares")
                                                            ' Share counts are written as Val produced them,
                                                            ' without the rounding conversion used for amounts,
                                                            ' so 100000 is written as 100000.
                                                            textWriter.WriteString(Val(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), 0, dtTP.Rows(lnRowCount).Item(strRowProp))))
                                                        Case "xbrli:dateItemType", "xbrli:dateitemtype"
                                                            ' A DBNull cell maps to "", so a null date writes an
                                                            ' empty element with no CDate call.
                                                            If VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), "", dtTP.Rows(lnRowCount).Item(strRowProp)) <> "" Then
                                                                ' CDate parses the stored text with the current
                                                                ' culture, and the output is always yyyy-MM-dd. An
                                                                ' empty cell leaves the element empty.
                                                                textWriter.WriteString(CDate(CStr(dtTP.Rows(lnRowCount).Item(strRowProp))).ToString("yyyy-MM-dd"))
                                                            End If
                                                        Case "xbrli:booleanItemType", "xbrli:booleanitemtype"
                                                            ' strBooleanValue holds the lowercase text that is
                                                            ' written, and strValue the normalised cell text it
                                                            ' is decided from.
                                                            Dim strBooleanValue As String, strValue As String
                                                            ' TRUE, 1, YES and Y map to true, in any letter case
                                                            ' and after trimming spaces. Anything else,
                                                            ' including an empty cell, maps to false.
                                                            strValue = UCase(CStr(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), "", dtTP.Rows(lnRowCount).Item(strRowProp))).Trim)
                                                            ' Example: " yes " is trimmed and upper-cased to
                                                            ' "YES" and gives true, while "N" or "0" gives
                                                            ' false.
                                                            If strValue = "TRUE" Or strValue = "1" Or strValue = "YES" Or strValue = "Y" Then
                                                                strBooleanValue = "true"
                                                            Else
                                                                strBooleanValue = "false"
                                                            End If
                                                            textWriter.WriteString(strBooleanValue)
                                                        Case "nonnum:textBlockItemType", "nonnum:textblockitemtype"
                                                            Dim strValue As String
                                                            ' A new WebBrowser is created for every text block
                                                            ' fact, even when the fallback path never uses it,
                                                            ' and it is disposed once the case ends.
                                                            Dim wbTPDocument As New WebBrowser
                                                            ' Text starting with "{\" is loaded as RTF. Anything
                                                            ' else is loaded as plain text, so rDisclosure.Rtf
                                                            ' still yields RTF for the conversion.
                                                            If VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), "", dtTP.Rows(lnRowCount).Item(strRowProp)).ToString.StartsWith("{\") Then
                                                                ' rDisclosure is form state shared by every text
                                                                ' block fact. Each assignment replaces its content,
                                                                ' so its Text and Rtf below reflect only the current
                                                                ' cell.
                                                                rDisclosure.Rtf = VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), "", dtTP.Rows(lnRowCount).Item(strRowProp))
                                                            Else
                                                                rDisclosure.Text = VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), "", dtTP.Rows(lnRowCount).Item(strRowProp))
                                                            End If

                                                            ' A blank disclosure leaves the element empty.
                                                            If rDisclosure.Text.Trim <> "" Then
                                                                ' The trimmed RTF goes to the converter together
                                                                ' with the border and without-MSWord check box
                                                                ' states. The trimmed result decides between the
                                                                ' fallback and the cleaned HTML.
                                                                strValue = ConvertToHTML.ConvertToHTMLFile(rDisclosure.Rtf.Trim, chkIncludeBorder.Checked, chkWriteDisclosureWithoutMSWord.Checked).Trim
                                                                ' When the main conversion returns nothing, the
                                                                ' fallback renders the RTF through a hidden
                                                                ' WebBrowser. lnDisclosure keeps the temp file names
                                                                ' distinct. The Temp folder under the startup path
                                                                ' must exist, or WriteAllText raises an error that
                                                                ' goes to the handler.
                                                                If strValue = "" Then
                                                                    ' objRTFtoHTML receives the current RTF, and its
                                                                    ' html output is saved to a temporary .htm file
                                                                    ' named with lnDisclosure.
                                                                    Dim objRTFtoHTML As New RTFtoHTML()
                                                                    objRTFtoHTML.rtf = rDisclosure.Rtf
                                                                    ' Example: with lnDisclosure at 3, the file written
                                                                    ' is TPDisclosureCY3.htm in the Temp folder under
                                                                    ' the startup path.
                                                                    File.WriteAllText(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)
                                                                    wbTPDocument.Visible = False
                                                                    ' Navigate loads the file that was just written.
                                                                    ' Visible is set to False first so the control stays
                                                                    ' hidden.
                                                                    wbTPDocument.Navigate(Application.StartupPath & "\Temp\TPDisclosureCY" & lnDisclosure.ToString & ".htm")
                                                                    ' This pumps messages until the page reports
                                                                    ' Complete; DocumentText is read only after that.
                                                                    Do While wbTPDocument.ReadyState <> WebBrowserReadyState.Complete
                                                                        Application.DoEvents()
                                                                    Loop
                                                                    ' WriteString escapes markup, so the HTML goes into
                                                                    ' the element as escaped text rather than as child
                                                                    ' elements.
                                                                    textWriter.WriteString(wbTPDocument.DocumentText)
                                                                    ' The counter grows only on the fallback path, after
                                                                    ' the file has been written and read, so the next
                                                                    ' fallback writes a new file name.
                                                                    lnDisclosure = lnDisclosure + 1
                                                                    ' Stop halts any pending navigation before disposal.
                                                                    ' The Dispose after the If also runs on this path.
                                                                    wbTPDocument.Stop()
                                                                    wbTPDocument.Dispose()
                                                                Else
                                                                    ' CleanHtml also receives the border check box
                                                                    ' state, so the border option affects both
                                                                    ' conversion paths.
                                                                    strValue = CleanHtml(strValue, chkIncludeBorder.Checked)
                                                                    ' If cleaning leaves nothing, the plain text is
                                                                    ' written instead.
                                                                    textWriter.WriteString(IIf(String.IsNullOrEmpty(strValue), rDisclosure.Text, strValue).ToString)
                                                                End If
                                                            End If
                                                            ' This disposal covers the paths that never
                                                            ' navigated, such as a blank disclosure or a
                                                            ' successful main conversion.
                                                            wbTPDocument.Dispose()

                                                        Case Else
                                                            ' All other types are written as trimmed text after
                                                            ' ReplaceSpecialCharacter.
                                                            textWriter.WriteString(ReplaceSpecialCharacter(CStr(VB.IIf(IsDBNull(dtTP.Rows(lnRowCount).Item(strRowProp)), "", dtTP.Rows(lnRowCount).Item(strRowProp))).Trim))
                                                    End Select

                                                    ' This closes the fact element for every type,
                                                    ' including date and text block facts whose value
                                                    ' was left empty.
                                                    textWriter.WriteEndElement()
                                                    ' Cleared right after the end tag, so an error
                                                    ' between facts does not make the handler close one
                                                    ' of the caller's elements.
                                                    blnElementOpen = False

                                                    ' The fact is recorded after its end tag so the same
                                                    ' element and context are not written again by a
                                                    ' later row, year or table.
                                                    drTagging = dtElementTaging.NewRow
                                                    ' ElementName and ContextRefence form the key
                                                    ' checked before each write. TAGName, TableName and
                                                    ' CompanyID record which id and which table produced
                                                    ' the fact.
                                                    drTagging.Item("ElementName") = strLastColumn
                                                    drTagging.Item("TAGName") = "TAG" & lnTAG.ToString
                                                    drTagging.Item("ContextRefence") = strContextRef
                                                    drTagging.Item("TableName") = strTableName
                                                    drTagging.Item("CompanyID") = intCompanyID
                                                    ' The row is added straight away, so any later row
                                                    ' or class in this same call that yields the same
                                                    ' element and context is skipped as well.
                                                    dtElementTaging.Rows.Add(drTagging)
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                        Next
                    End If
                End If

            End If

        Next

' The normal exit point, and the place the handler resumes to after reporting an error.
L103:
        Exit Sub

L104:

        ' Closes the element left open by the failing write, so the caller's later output nests at
        ' the right level.
        If blnElementOpen = True Then textWriter.WriteEndElement()
        ' After an error the rest of the table is skipped. The message carries the table name and
        ' the error text.
        MsgBox("There is some problem in writing the " & strTableName & vbCrLf & "Error : " & Err.Description, MsgBoxStyle.Information)
        ' Resume clears the error state and leaves through L103. The caller continues with lnTAG
        ' as advanced by the facts already written.
        Resume L103
    End Sub


End Class
