''' <summary>
''' Drives an embedded browser through company and director lookup pages by reacting to each
''' finished page load according to its address. Depending on the URL, the load handler does one of
''' three things: it follows a master-data link, fills a search box with the CIN or DIN typed on the
''' form and clicks search, or hides page chrome before filling the company field. When the company
''' result page loads, GetCINDetails reads the result table by position. If the first value matches
''' the typed CIN and the shared flag blnCallFromCompanyIndex is set, it copies the fields into
''' frmCompanyIndex, clears the flag, saves and closes this form.
''' </summary>
Public Class frmWeb

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Process.Start hands the address to the system's default handler, so the page opens outside
    ''' this form, and any failure is swallowed by the Catch.
    ''' </summary>
    Public Sub btnFindCIN_Click(sender As Object, e As EventArgs) Handles btnFindCIN.Click
        Try
            System.Diagnostics.Process.Start("https://www.mca.gov.in/content/mca/global/en/mca/fo-llp-services/findCinFinalSingleCom.html")
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Each branch compares the full address string exactly, so a URL differing in scheme, host
    ''' prefix or trailing slash triggers nothing.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If e.Url.ToString() = "http://mca.gov.in/" Or e.Url.ToString() = "http://www.mca.gov.in/" Then
            Dim htmlElements As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("A")
            ' Every anchor whose markup mentions viewCompanyMasterData.do is clicked, which starts
            ' navigation to the lookup page handled further down.
            For Each _link As HtmlElement In htmlElements
                If _link.OuterHtml.Contains("viewCompanyMasterData.do") Then
                    _link.InvokeMember("Click")
                End If
            Next
        End If
        If e.Url.ToString() = "https://www.mca.gov.in/content/mca/global/en/mca/master-data/MDS.html" Then
            ' From here to the end of the handler, an error such as a missing element moves on to
            ' the next statement instead of raising.
            On Error Resume Next
            WebBrowser1.Document.GetElementById("masterdata-search-box").SetAttribute("value", Me.txtCIN.Text)
            WebBrowser1.Document.GetElementById("searchicon").InvokeMember("Click")
        End If
        If e.Url.ToString() = "https://mca.gov.in/mcafoportal/viewCompanyMasterData.do" Or e.Url.ToString() = "https://www.mca.gov.in/mcafoportal/viewCompanyMasterData.do" Then
            On Error Resume Next
            WebBrowser1.Document.GetElementById("footer").Style = "display:none"
            WebBrowser1.Document.GetElementById("copyright").Style = "display:none"
            WebBrowser1.Document.GetElementById("iica").Style = "display:none"
            WebBrowser1.Document.GetElementById("home").Style = "display:none"
            WebBrowser1.Document.GetElementById("about").Style = "display:none"
            WebBrowser1.Document.GetElementById("acts").Style = "display:none"
            WebBrowser1.Document.GetElementById("workspace").Style = "display:none"
            WebBrowser1.Document.GetElementById("services").Style = "display:none"
            WebBrowser1.Document.GetElementById("info").Style = "display:none"
            WebBrowser1.Document.GetElementById("contacts").Style = "display:none"
            WebBrowser1.Document.GetElementById("quicklinks").Style = "display:none"
            WebBrowser1.Document.GetElementById("leftnav").Style = "display:none"

            ' Elements without ids are matched by their whole class string, so a div whose class
            ' is "headertop floatLeft extra" stays visible.
            Dim htmlElements As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("div")
            For Each element As HtmlElement In htmlElements
                Dim classname = element.GetAttribute("classname")
                If classname = "headertop floatLeft" Then
                    element.Style = "display:none"
                End If
            Next
            htmlElements = WebBrowser1.Document.GetElementsByTagName("span")
            For Each element As HtmlElement In htmlElements
                Dim classname = element.GetAttribute("classname")
                If classname = "links floatLeft" Then
                    element.Style = "display:none"
                End If
            Next
            ' The CIN goes into companyID and the captcha box is clicked, and the browser is shown
            ' so the user can answer the captcha.
            WebBrowser1.Document.GetElementById("companyID").SetAttribute("value", Me.txtCIN.Text)
            WebBrowser1.Document.GetElementById("userEnteredCaptcha").InvokeMember("click")
            WebBrowser1.Visible = True
        ElseIf e.Url.ToString() = "https://mca.gov.in/mcafoportal/showVerifyDIN.do" Or e.Url.ToString() = "https://www.mca.gov.in/mcafoportal/showVerifyDIN.do" Then
            On Error Resume Next
            ' The verify button is triggered through both InvokeMember and RaiseEvent after the
            ' DIN from txtDIN is entered.
            WebBrowser1.Document.GetElementById("DIN").SetAttribute("value", Me.txtDIN.Text)
            WebBrowser1.Document.GetElementById("verifyDIN_0").InvokeMember("Click")
            WebBrowser1.Document.GetElementById("verifyDIN_0").RaiseEvent("Click")
        ElseIf e.Url.ToString() = "https://mca.gov.in/mcafoportal/companyLLPMasterData.do" Or e.Url.ToString() = "https://www.mca.gov.in/mcafoportal/companyLLPMasterData.do" Then
            GetCINDetails()
        End If
    End Sub

    Private Sub btnFindDIN_Click(sender As Object, e As EventArgs) Handles btnFindDIN.Click
        Try
            System.Diagnostics.Process.Start("https://www.mca.gov.in/content/mca/global/en/mca/fo-llp-services/verify-din-pan-details-of-director.html")
        Catch

        End Try
    End Sub

    Private Sub btnGetDetails_Click(sender As Object, e As EventArgs) Handles btnGetDetails.Click

    End Sub
    Public Sub GetCINDetails()
        ' The table is read by position: Children(0) is the row container, and
        ' Children(n).Children(1) is the value of row n. For example, row 10 holds the
        ' incorporation date, and rows 4 and 5 are joined as category/sub-category.
        Dim _div As HtmlElement = WebBrowser1.Document.GetElementById("resultTab1")
        ' With fewer than 14 rows, index 13 would be out of range, so the method returns without
        ' touching frmCompanyIndex.
        If _div Is Nothing OrElse _div.Children.Count = 0 OrElse _div.Children(0).Children.Count < 14 Then
            Exit Sub
        End If
        ' The match is exact and case-sensitive, so stray whitespace on either side leaves the
        ' form unchanged.
        If _div.Children(0).Children(0).Children(1).InnerText = Me.txtCIN.Text Then
            If blnCallFromCompanyIndex Then
                frmCompanyIndex.txtCompanyName.Text = _div.Children(0).Children(1).Children(1).InnerText
                frmCompanyIndex.txtEmail.Text = _div.Children(0).Children(12).Children(1).InnerText
                frmCompanyIndex.cboCompanyType.Text = _div.Children(0).Children(13).Children(1).InnerText
                ' CDate parses under the current culture, and the result is reformatted for the
                ' mask, e.g. 5 March 2010 becomes 05/03/2010.
                If IsDate(_div.Children(0).Children(10).Children(1).InnerText) Then
                    frmCompanyIndex.mskDateOfIncorporation.Text = (CDate(_div.Children(0).Children(10).Children(1).InnerText)).ToString("dd/MM/yyyy")
                End If
                frmCompanyIndex.txtAddress.Text = _div.Children(0).Children(11).Children(1).InnerText
                frmCompanyIndex.txtCategorySubCategory.Text = _div.Children(0).Children(4).Children(1).InnerText + "/" + _div.Children(0).Children(5).Children(1).InnerText
                ' The flag is cleared before saving, so a later result page load will not copy the
                ' fields again.
                blnCallFromCompanyIndex = False
                frmCompanyIndex.SaveCompanyInfo()
                Me.Close()
            End If
        End If
    End Sub

    Private Sub WebBrowser1_NewWindow(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        ' Cancelling NewWindow keeps pop-up links inside WebBrowser1, where DocumentCompleted
        ' still sees them.
        e.Cancel = True
    End Sub

    Private Sub frmWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
