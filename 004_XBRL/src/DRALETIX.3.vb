' Loads lists of mandatory element names from SQL Server business-rule tables, scales amounts to a
' reporting unit, strips markup and stray characters from pasted text, and records in
' ManageXBRLForms which computer holds which form open. The two loaders reopen the shared
' cnDraleTix connection when it is closed or broken, but the form-status routines use it as it is,
' so it must already be open when they run. setFormStatus and deleteFormStatus key rows by
' company, financial year, form name and Environment.MachineName, while GetFormStatus looks across
' every computer and reports the first holder in UserCompName. Errors are logged through
' Errors.LogError and swallowed, so callers get default results instead of exceptions.
Imports System.IO.Path
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports System.Text.RegularExpressions
Partial Module DRALETIX


    ''' <summary>
    ''' Fills dtMandatory with the ElementName of each BusinessRule2016 row whose rule text contains
    ''' MANDATORY in any letter case, because the column is upper-cased before the Like match.
    ''' </summary>
    Sub LoadMandatoryElement()
        On Error GoTo ErrorHandler
        ' Reopens only when Closed or Broken; a connection in any other state is used as it
        ' stands.
        If (cnDraleTix.State = ConnectionState.Closed) Or (cnDraleTix.State = ConnectionState.Broken) Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If


        StrSql = "Select ElementName from BusinessRule2016 Where Upper(BusinessRule) Like '%MANDATORY%'"
        daMandatory = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' Fill adds rows to an existing "Mandatory" table, so both the DataSet and the table are
        ' cleared first to stop repeated calls from duplicating names.
        dsMandatory.Clear()
        dtMandatory.Clear()
        daMandatory.Fill(dsMandatory, "Mandatory")
        ' Rebinding dtMandatory makes it point at the freshly filled table inside the DataSet.
        dtMandatory = dsMandatory.Tables("Mandatory")
ExitHere:
        Exit Sub
' On any failure the sub logs and returns, leaving dtMandatory with whatever rows it held after
' the point of failure, which may be none once the clears have run.
ErrorHandler:
        Errors.LogError(Err.Description, "frmGennerateInstanceDocument - LoadMandatoryElement")
        Resume ExitHere
    End Sub

    ''' <summary>
    ''' Works the same way as LoadMandatoryElement but reads the cost business-rule table through
    ''' its own adapter and DataSet into dtMandatoryCost, so the two lists stay separate.
    ''' </summary>
    Sub LoadMandatoryElementCost()
        On Error GoTo ErrorHandler
        If (cnDraleTix.State = ConnectionState.Closed) Or (cnDraleTix.State = ConnectionState.Broken) Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select ElementName from [Cost - BusinessRuleFY15] Where Upper(BusinessRule) Like '%MANDATORY%'"
        daMandatoryCost = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        dsMandatoryCost.Clear()
        dtMandatoryCost.Clear()
        daMandatoryCost.Fill(dsMandatoryCost, "Mandatory")
        dtMandatoryCost = dsMandatoryCost.Tables("Mandatory")
ExitHere:
        Exit Sub
ErrorHandler:
        Errors.LogError(Err.Description, "frmGennerateInstanceDocument - LoadMandatoryElementCost")
        Resume ExitHere
    End Sub
    ''' <summary>
    ''' Divides by the unit named in strLevelsOfRounding and rounds to two decimals, for example
    ''' 1234567 with "Lakhs" gives 12.34567, then 12.35. Math.Round rounds exact midpoints to even.
    ''' Any other string, including Nothing, falls through the Select and the function returns 0.
    ''' </summary>
    Public Function ImportConvertToEntryAmount(ByVal strLevelsOfRounding As String, ByVal dblAmount As Double) As Double
        Select Case strLevelsOfRounding
            Case "Actual"
                Return Math.Round(dblAmount, 2)
            Case "Thousands"
                Return Math.Round(dblAmount / 1000, 2)
            Case "Lakhs"
                Return Math.Round(dblAmount / 100000, 2)
            Case "Millions"
                Return Math.Round(dblAmount / 1000000, 2)
            Case "Crores"
                Return Math.Round(dblAmount / 10000000, 2)
            Case "Billions"
                Return Math.Round(dblAmount / 1000000000, 2)
        End Select
    End Function
    ''' <summary>
    ''' Reduces Word-style HTML to bare table, tr, td and p structure by deleting declarations,
    ''' doctypes, conditional comments, most inline tags and layout attributes, then optionally
    ''' marks table parts with the bordered class.
    ''' </summary>
    Public Function CleanHtml(ByVal [html] As String, ByVal blnIncludeBorder As Boolean) As String

        html = Replace(html, "<?xml version=""1.0"" encoding=""UTF-8"" ?>", "")
        html = Replace(html, "Untitled document ", "")
        html = Regex.Replace([html], "<\?(xml)[^>]*?>", "", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<\?(xml)[^>]*?>", "", RegexOptions.IgnoreCase)


        ' Deletes the opening and closing tags but keeps their inner text. No boundary follows the
        ' name, so any tag starting with a listed name is removed too, such as br through b.
        ' table, tr, td, p and span are not listed and survive.
        html = Regex.Replace([html], "<[/]?(font|a|m|img|xml|h1|h2|h3|h4|h5|h6|image|html|head|link|strong|colgroup|col|em|ol|li|title|style|body|meta|del|ins|sub|sup|b|u|i|[ovwxp]:\w+)[^>]*?>", "", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<[/]?(font|a|m|img|xml|h1|h2|h3|h4|h5|h6|image|html|head|link|title|style|body|meta|del|ins|sub|sup|b|u|i|[ovwxp]:\w+)[^>]*?>", "", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<!(DOCTYPE)[^>]*?>", "", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<!(DOCTYPE)[^>]*?>", "", RegexOptions.IgnoreCase)
        ' Remove attributes
        html = Regex.Replace([html], "<([^>]*)(?:class|lang|cellpadding|width|height|colspan|rowspan|cellspacing|style|size|face|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", RegexOptions.IgnoreCase)
        ' Each pass consumes a whole tag, and the greedy first group runs to the last matching
        ' attribute, so only one attribute per tag goes per pass. The three passes clear up to
        ' three, for example <td class="a" width="5"> loses width first and class next.
        html = Regex.Replace([html], "<([^>]*)(?:class|lang|cellpadding|width|height|colspan|rowspan|cellspacing|style|size|face|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<([^>]*)(?:class|lang|cellpadding|width|height|colspan|rowspan|cellspacing|style|size|face|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", RegexOptions.IgnoreCase)
        ' Collapses any remaining table or td tag, with whatever attributes are left, to its bare
        ' form so the exact-match replacements below can find it.
        html = Regex.Replace([html], "<(table)[^>]*?>", "<table>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<(table)[^>]*?>", "<table>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<(td)[^>]*?>", "<td>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<(td)[^>]*?>", "<td>", RegexOptions.IgnoreCase)
        ' Rewrites any tag whose name starts with p, attributes included, to a bare <p>.
        html = Regex.Replace([html], "<(p)[^>]*?>", "<p>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<(p)[^>]*?>", "<p>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<({*})[^>]*?>", "", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<({*})[^>]*?>", "", RegexOptions.IgnoreCase)
        ' Removes tags that open with "<!" followed by at least two characters, such as "<!--[if
        ' gte mso 9]>" and "<![endif]-->", up to the first ">".
        html = Regex.Replace([html], "<(!../*)[^>]*?>", "", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<(!../*)[^>]*?>", "", RegexOptions.IgnoreCase)
        ' Unlike the earlier attribute pattern, the replacement keeps the attribute name in $2 and
        ' drops its value and everything after it in the tag. <tr align="left"> becomes <tr
        ' align>, and the leftover name is trimmed just below.
        html = Regex.Replace([html], "<([^>]*)(align|valign|halign|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<([^>]*)(align|valign|halign|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<([^>]*)(align|valign|halign|[ovwxp]:\w+)=(?:'[^']*'|""[^""]*""|[^\s>]+)([^>]*)>", "<$1$2>", RegexOptions.IgnoreCase)
        html = Replace([html], " align>", ">")
        html = Replace([html], " valign>", ">")
        html = Replace([html], " halign>", ">")
        ' These match only exact bare tags, so they depend on the earlier normalisation; a <tr>
        ' that still holds spaces or other attributes gets no class.
        If blnIncludeBorder Then
            html = Replace([html], "<td>", "<td class=""bordered"">")
            html = Replace([html], "<table>", "<table class=""bordered"">")
            html = Replace([html], "<tr>", "<tr class=""bordered"">")
        End If

        ' Closes the paragraph in empty cells that were left as "<td><p>&nbsp;</td>".
        html = Replace([html], "<td><p>&nbsp;</td>", "<td><p>&nbsp;</p></td>")
        html = Replace([html], "<s>", "")
        html = Replace([html], "</s>", "")
        html = Replace([html], "<strong>", "")
        html = Replace([html], "</strong>", "")
        html = Replace([html], "<col >", "<col>")
        html = Replace([html], "�", "")

        Dim i As Long
        ' Each pass removes one space next to each tag boundary, so runs of up to ten are cleared;
        ' "a   <td>" needs three passes to become "a<td>". Spaces between words and inline tags go
        ' too.
        For i = 1 To 10
            html = Replace([html], " <", "<")
            html = Replace([html], "> ", ">")
        Next

        ' Removes pseudo-tags that begin with "<&#x", up to the next ">".
        html = Regex.Replace([html], "<(&#x)[^>]*?>", "", RegexOptions.IgnoreCase)
        html = Regex.Replace([html], "<(&#x)[^>]*?>", "", RegexOptions.IgnoreCase)
        Return [html]
    End Function
    ''' <summary>
    ''' Deletes a fixed list of control characters, symbols and the characters ? ~ ` and the
    ''' apostrophe, then sweeps character codes 0 to 254. Tab (9) and carriage return (13) are never
    ''' removed, but line feed (10) is, so "a" CR LF "b" becomes "a" CR "b".
    ''' </summary>
    Public Function ReplaceSpecialCharacter(ByVal strSourceString As String) As String
        strSourceString = strSourceString.Replace(ChrW(&H2), "")
        strSourceString = strSourceString.Replace(ChrW(&H4), "")
        strSourceString = strSourceString.Replace(ChrW(&H10), "")
        strSourceString = strSourceString.Replace(ChrW(&H1A), "")
        strSourceString = strSourceString.Replace("ß", "")
        strSourceString = strSourceString.Replace("?", "")
        strSourceString = strSourceString.Replace("Œ", "")
        strSourceString = strSourceString.Replace("~", "")
        strSourceString = strSourceString.Replace("¢", "")
        strSourceString = strSourceString.Replace("£", "")
        strSourceString = strSourceString.Replace("¤", "")
        strSourceString = strSourceString.Replace("¥", "")
        strSourceString = strSourceString.Replace("¦", "")
        strSourceString = strSourceString.Replace("§", "")
        strSourceString = strSourceString.Replace("¨", "")
        strSourceString = strSourceString.Replace("©", "")
        strSourceString = strSourceString.Replace("ª", "")
        strSourceString = strSourceString.Replace("«", "")
        strSourceString = strSourceString.Replace("¬", "")
        strSourceString = strSourceString.Replace("®", "")
        strSourceString = strSourceString.Replace("¯", "")
        strSourceString = strSourceString.Replace("°", "")
        strSourceString = strSourceString.Replace("±", "")
        strSourceString = strSourceString.Replace("²", "")
        strSourceString = strSourceString.Replace("³", "")
        strSourceString = strSourceString.Replace("µ", "")
        strSourceString = strSourceString.Replace("¶", "")
        strSourceString = strSourceString.Replace("¿", "")
        strSourceString = strSourceString.Replace("À", "")
        strSourceString = strSourceString.Replace("Þ", "")
        strSourceString = strSourceString.Replace(ChrW(&H7), "")
        strSourceString = strSourceString.Replace("�", "")
        strSourceString = strSourceString.Replace(ChrW(&H3), "")
        strSourceString = strSourceString.Replace(ChrW(&H2), "")
        strSourceString = strSourceString.Replace(ChrW(&H4), "")
        strSourceString = strSourceString.Replace(ChrW(&H5), "")
        strSourceString = strSourceString.Replace(ChrW(&H6), "")
        strSourceString = strSourceString.Replace(ChrW(&H7), "")
        strSourceString = strSourceString.Replace(ChrW(&HB), "")
        strSourceString = strSourceString.Replace(ChrW(&HC), "")
        strSourceString = strSourceString.Replace(ChrW(&HE), "")
        strSourceString = strSourceString.Replace(ChrW(&HF), "")
        strSourceString = strSourceString.Replace(ChrW(&H10), "")
        strSourceString = strSourceString.Replace("ÿ", "")
        strSourceString = strSourceString.Replace(ChrW(&H1), "")
        strSourceString = strSourceString.Replace("Ó", "")
        strSourceString = strSourceString.Replace(ChrW(&H8), "")
        strSourceString = strSourceString.Replace("'", "")
        strSourceString = strSourceString.Replace(ChrW(&H14), "")
        ' ChrW takes these numbers as Unicode code points, which differ from the characters Chr
        ' returns for the same numbers in the loop below.
        strSourceString = strSourceString.Replace(ChrW(&H91), "")
        strSourceString = strSourceString.Replace(ChrW(&H92), "")
        strSourceString = strSourceString.Replace("`", "")
        strSourceString = strSourceString.Replace(ChrW(&H96), "")
        strSourceString = strSourceString.Replace(ChrW(&H93), "")
        strSourceString = strSourceString.Replace(ChrW(&H93), "")
        strSourceString = strSourceString.Replace(ChrW(&H94), "")
        strSourceString = strSourceString.Replace(ChrW(&H96), "")
        strSourceString = strSourceString.Replace(ChrW(&H97), "")
        ' Chr maps codes 128 to 254 through the current ANSI code page, so which accented letters
        ' and symbols the 127 To 254 range removes depends on the machine's settings.
        For i As Integer = 0 To 254
            Select Case i
                Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 10, 12, 14 To 31, 127 To 254
                    strSourceString = strSourceString.Replace(Chr(i), "")
            End Select
        Next
        Return strSourceString
    End Function

    ''' <summary>
    ''' Returns True if any computer holds this form open for the current company and year, and puts
    ''' the first row's ComputerName in UserCompName. On error it logs the failure and returns
    ''' False. Unlike the loaders, it does not reopen cnDraleTix.
    ''' </summary>
    Public Function GetFormStatus(ByVal FrmName As String) As Boolean
        On Error GoTo ErrorHandler


        Dim _da As New SqlClient.SqlDataAdapter
        Dim _ds As New DataSet
        ' Reset first so a caller never sees a previous holder's name when no row is found or the
        ' query fails.
        UserCompName = ""
        StrSql = "select * from [ManageXBRLForms] where CompanyID = @CompanyID " & _
         " And FY = @FY " & _
         " And FormName = @FormName"

        _da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        _da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID.ToString)
        ' A Nothing year or form name is sent as an empty string and matches only rows stored with
        ' an empty value.
        _da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        _da.SelectCommand.Parameters.AddWithValue("@FormName", If(FrmName, ""))
        _ds.Clear()

        _da.Fill(_ds, "getFormStatus")
        ' Any row counts, including one written by this same computer, so a form this machine
        ' registered also reports True.
        If _ds.Tables(0).Rows.Count > 0 Then
            UserCompName = _ds.Tables(0).Rows(0).Item("ComputerName")

            Return True

        Else
            Return False
        End If

ExitHere:
        Exit Function
ErrorHandler:
        Errors.LogError(Err.Description, "DRALETIX-deleteFormStatus")
        Resume ExitHere
    End Function

    ''' <summary>
    ''' Registers this computer as holding the form. The batch first deletes any row for the same
    ''' company, year, computer and form, then inserts a new one, so repeated calls leave one row
    ''' per key.
    ''' </summary>
    Public Sub setFormStatus(ByVal FrmName As String, ByRef frm As Form)
        On Error GoTo ErrorHandler

        Dim _cmd As New SqlClient.SqlCommand
        StrSql = "Delete from ManageXBRLForms where CompanyID = @CompanyID " & _
         " And FY = @FY" & _
          " And ComputerName = @ComputerName " & _
         " And FormName = @FormName"


        ' Both statements go to the server as one batch through the single ExecuteNonQuery call
        ' below.
        StrSql = StrSql & vbNewLine & "Insert into ManageXBRLForms(CompanyID,FY,FormName,ComputerName,FormDescription) values(@CompanyID,@FY,@FormName,@ComputerName,@FormDescription) "
        _cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        _cmd.Parameters.AddWithValue("@CompanyID", intCompanyID.ToString)
        _cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        _cmd.Parameters.AddWithValue("@ComputerName", Environment.MachineName)
        _cmd.Parameters.AddWithValue("@FormName", If(FrmName, ""))
        ' FormDescription stores the form's caption; a Nothing caption is stored as an empty
        ' string.
        _cmd.Parameters.AddWithValue("@FormDescription", If(frm.Text, ""))
        _cmd.ExecuteNonQuery()

ExitHere:
        Exit Sub
ErrorHandler:
        Errors.LogError(Err.Description, "DRALETIX-setFormStatus")
        Resume ExitHere
    End Sub
    ''' <summary>
    ''' Removes this computer's row for one form, or, with "ALL", every row this computer holds
    ''' across all companies and years. A Nothing name compares as empty, so it takes the first
    ''' branch.
    ''' </summary>
    Public Sub deleteFormStatus(ByVal FrmName As String)
        On Error GoTo ErrorHandler

        Dim _cmd As New SqlClient.SqlCommand
        If FrmName <> "ALL" Then
            StrSql = "Delete from ManageXBRLForms where CompanyID = @CompanyID " & _
             " And FY = @FY" & _
             " And ComputerName = @ComputerName " & _
             " And FormName = @FormName"

        ElseIf FrmName = "ALL" Then
            StrSql = "Delete from ManageXBRLForms where ComputerName = @ComputerName "
        End If
        _cmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        ' All four parameters are added for both branches; the "ALL" statement references only
        ' @ComputerName and leaves the others unused.
        _cmd.Parameters.AddWithValue("@CompanyID", intCompanyID.ToString)
        _cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        _cmd.Parameters.AddWithValue("@ComputerName", Environment.MachineName)
        _cmd.Parameters.AddWithValue("@FormName", If(FrmName, ""))
        _cmd.ExecuteNonQuery()

ExitHere:
        Exit Sub
ErrorHandler:
        Errors.LogError(Err.Description, "DRALETIX-deleteFormStatus")
        Resume ExitHere
    End Sub

End Module
