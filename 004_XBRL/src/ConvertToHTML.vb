Imports System.Text.RegularExpressions
''' <summary>
''' Converts RTF into an HTML body fragment: RtfPipe renders it, the part from the body tag on goes
''' through CleanHtml with the border flag, ampersands are re-escaped and a fixed set of characters
''' is stripped. ConvertToHTMLFile wraps that path and returns an empty string if it throws.
''' ConvertMarkupAttributeQuoteType finds each tag and EvaluateTag requotes its attributes.
''' ConvertToHTML2 is a separate private route through a hidden WebBrowser that uses the
''' lnDisclosure counter for temporary file names.
''' </summary>
Module ConvertToHTML

    ''' <summary>
    ''' RTF of a disclosure to the HTML the instance documents carry, or "" when it fails (the callers
    ''' then fall back to RTFtoHTML). Without MS Word both paths convert through RtfPipe.
    ''' </summary>
    Public Function ConvertToHTMLFile(ByVal sRTF As String, ByVal blnIncludeBorder As Boolean, ByVal blnWithoutMSWord As Boolean) As String
        ' blnWithoutMSWord is not read, so both settings take the same path, and any exception
        ' becomes an empty string.
        Try
            Return ConvertToHTMLFileUsingRTFPipe(sRTF, blnIncludeBorder)
        Catch ex As Exception
            Return ""
        End Try
    End Function


    Public Function ConvertToHTMLFileUsingRTFPipe(ByVal sRTF As String, ByVal blnIncludeBorder As Boolean) As String

        ' Each failing statement is skipped and the next one runs, so if there is no body tag
        ' IndexOf gives -1, Substring throws, and the whole rendered HTML is kept.
        On Error Resume Next

        Dim strRet As String = ""
        Dim strHTML As String = ""
        Dim settings As RtfPipe.RtfHtmlSettings = Nothing
        strHTML = RtfPipe.Rtf.ToHtml(sRTF, settings)
        strHTML = strHTML.Substring(strHTML.IndexOf("<body"))

        strHTML = CleanHtml(strHTML, blnIncludeBorder)

        strHTML = strHTML.Replace("&nbsp;", "")
        ' Order matters: removing every amp; turns escaped ampersands back into bare ones, then
        ' the regex escapes each & that does not start an entity, so A &amp; B goes to A & B and
        ' back to A &amp; B, while &amp;lt; ends as &lt;.
        strHTML = strHTML.Replace("amp;", "")
        strHTML = Regex.Replace(strHTML, "&(?!(?:[a-zA-Z]+|#[0-9]+|#[xX][0-9a-fA-F]+);)", "&amp;")
        strHTML = strHTML.Replace("Â", "")

        '-----------------------------------Special Characters--------------------------------------------------
        strHTML = strHTML.Replace(ChrW(&H2).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H4).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H10).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H1A).ToString(), "")
        strHTML = strHTML.Replace("ß", "")
        strHTML = strHTML.Replace("?", "")
        strHTML = strHTML.Replace("Œ", "")
        strHTML = strHTML.Replace("~", "")
        strHTML = strHTML.Replace("¢", "")
        strHTML = strHTML.Replace("£", "")
        strHTML = strHTML.Replace("¤", "")
        strHTML = strHTML.Replace("¥", "")
        strHTML = strHTML.Replace("¦", "")
        strHTML = strHTML.Replace("§", "")
        strHTML = strHTML.Replace("¨", "")
        strHTML = strHTML.Replace("©", "")
        strHTML = strHTML.Replace("ª", "")
        strHTML = strHTML.Replace("«", "")
        strHTML = strHTML.Replace("¬", "")
        strHTML = strHTML.Replace("®", "")
        strHTML = strHTML.Replace("¯", "")
        strHTML = strHTML.Replace("°", "")
        strHTML = strHTML.Replace("±", "")
        strHTML = strHTML.Replace("²", "")
        strHTML = strHTML.Replace("³", "")
        strHTML = strHTML.Replace("µ", "")
        strHTML = strHTML.Replace("¶", "")
        strHTML = strHTML.Replace("¿", "")
        strHTML = strHTML.Replace("À", "")
        strHTML = strHTML.Replace("Þ", "")
        '' F.Y 2020-21 Html char Delete
        strHTML = strHTML.Replace(ChrW(&H7).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&HFFFD).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H3).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H2).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H4).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H5).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H6).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H7).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&HB).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&HC).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&HE).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&HF).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H10).ToString(), "")
        strHTML = strHTML.Replace("ÿ", "")
        strHTML = strHTML.Replace(ChrW(&H1).ToString(), "")
        strHTML = strHTML.Replace("Ó", "")
        strHTML = strHTML.Replace(ChrW(&H8).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H14).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H91).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H92).ToString(), "")
        strHTML = strHTML.Replace("`", "")
        strHTML = strHTML.Replace(ChrW(&H96).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H93).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H93).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H94).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H96).ToString(), "")
        strHTML = strHTML.Replace(ChrW(&H97).ToString(), "")
        strHTML = strHTML.Replace("&lt;col &gt;" & ChrW(&H97), "&lt;col&gt;")

        Dim strC As String
        ' Chr maps codes 128 and up through the machine's ANSI code page, so which characters this
        ' loop removes depends on that setting; codes 9, 11 and 13 are kept, so a CRLF pair leaves
        ' only the carriage return.
        For iC = 0 To 254
            Select Case iC
                Case 0 To 8, 10, 12, 14 To 31, 127 To 254
                    strC = Chr(iC)
                    strHTML = strHTML.Replace(strC, "")
            End Select

        Next

        '-----------------------------------Special Characters--------------------------------------------------


        strRet = strHTML

Label5:
        Return strRet
        Exit Function
label1:
        strRet = ""
        Resume Label5
    End Function

    ''' <summary>
    ''' Rewraps every attribute value of every tag in quoteChar; with a double quote, &lt;td
    ''' width=50 class='x'&gt; becomes &lt;td width="50" class="x"&gt;, and spaces around = are
    ''' dropped.
    ''' </summary>
    Public Function ConvertMarkupAttributeQuoteType(ByVal html As String, ByVal quoteChar As String) As String
        Dim pattern As String = "</?\w+((\s+\w+(\s*=\s*(?:"".*?""|'.*?'|[^'"">\s]+))?)+\s*|\s*)/?>"
        Dim evaluator As MatchEvaluator = New MatchEvaluator(Function(ByVal [m] As Match) ConvertToHTML.EvaluateTag([m], quoteChar))
        Return Regex.Replace(html, pattern, evaluator)
    End Function

    Private Function EvaluateTag(ByVal match As Match, ByVal quoteChar As String) As String
        Const testAttribute As String = "\s*=\s*(?:(['""])(?<g1>(?:(?!\1).)*)\1|(?<g1>[^>\s]+))"
        ' $2 is the named group g1, because .NET numbers named groups after the unnamed quote
        ' group; both alternatives fill g1, so quoted and bare values are rewritten alike.
        Return Regex.Replace(match.Value, testAttribute, String.Format("={0}$2{0}", quoteChar))
    End Function

    Private Function ConvertToHTML2(ByVal sRTF As String) As String

        On Error GoTo Label1

        Dim WebBrowser1 As New WebBrowser
        Dim strHtml As String
        Dim objRTFtoHTML As New RTFtoHTML

        objRTFtoHTML.rtf = sRTF
        ' The Temp folder under the startup path must already exist; otherwise the write fails and
        ' the function returns an empty string.
        IO.File.WriteAllText(Application.StartupPath & "\Temp" & "\TPDisclosureTemp" & lnDisclosure.ToString & ".htm", objRTFtoHTML.html)
        WebBrowser1.Visible = False
        WebBrowser1.Navigate(Application.StartupPath & "\Temp" & "\TPDisclosureTemp" & lnDisclosure.ToString & ".htm")
        ' The page loads asynchronously on the UI thread, so messages are pumped until loading
        ' completes; without this, DocumentText would not yet hold the page.
        While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        strHtml = WebBrowser1.DocumentText
        ' Incremented only on success, so the next call writes to a new file name; after an error
        ' the same name is reused.
        lnDisclosure = lnDisclosure + 1
Label2:
        WebBrowser1.Stop()
        WebBrowser1.Dispose()
        Return strHtml
        Exit Function
' Any error resumes at Label2, so the browser is still stopped and disposed.
Label1:
        strHtml = ""
        Resume Label2

    End Function

End Module
