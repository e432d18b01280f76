' Looks up a company by its CIN or a director by their DIN and fills the form's text boxes with
' what comes back. Both buttons pass their text box to GetCINDINDetails. That method picks the
' SOAP operation from the caption of the selected tab, posts it to the prefill service, and walks
' the reply by position to fill that tab's fields. A separate WebBrowser handler fills the
' director fields and PAN from the verifyDIN page once that page finishes loading. StrValue and
' StrName are form-level scratch fields that only the parsing loop uses.
Imports System.IO
Imports System.Net
Imports System.Xml

Public Class frmCINDINDetails
    ''' <summary>
    ''' These hold the text and local name of the reply element being examined; they are overwritten
    ''' on each loop pass and mean nothing between calls.
    ''' </summary>
    Dim StrValue As String = Nothing
    Dim StrName As String = Nothing

    Sub New()
        InitializeComponent()
        ' The form opens as an MDI child of the default frmMainForm instance.
        Me.MdiParent = frmMainForm
    End Sub
    ''' <summary>
    ''' Builds a SOAP request for the selected tab, posts it to the prefill service, and fills that
    ''' tab's fields from the reply. Any failure (network, malformed XML, unparsable date) is
    ''' reported in a message box, and the fields may be left cleared or partly filled.
    ''' </summary>
    Private Sub GetCINDINDetails(ByVal CINDIN As String)
        ' These are declared outside the Try so the Finally block can close them even when an
        ' exception occurs partway through the exchange.
        Dim response As HttpWebResponse = Nothing
        Dim responseReader As StreamReader = Nothing
        Try
            Dim sxml As String = Nothing
            Dim request As HttpWebRequest
            Dim xmlDoc As XmlDocument = New XmlDocument
            Dim i As Integer
            ' The selected tab's caption, not the button pressed, picks the operation, so these
            ' strings must match the tab titles exactly; any other tab leaves sxml as Nothing.
            Select Case DetailsTab.SelectedTab.Text
                Case "Company Details"
                    sxml = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>" _
                            & "<soap:Envelope xmlns:xsi=" & Chr(34) & "http://www.w3.org/2001/XMLSchema-instance" & Chr(34) _
                            & " xmlns:xsd=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) _
                            & " xmlns:SOAP-ENC=" & Chr(34) & "http://schemas.xmlsoap.org/soap/encoding" & Chr(34) _
                            & " xmlns:soap=" & Chr(34) & "http://schemas.xmlsoap.org/soap/envelope/" & Chr(34) & ">" _
                            & "<soap:Body>" _
                            & "<impl:getCompanyDetailsNew xmlns:impl=" & Chr(34) & "http://prefill.eforms.userinterface.mydca.dca21.com" & Chr(34) & ">" _
                            & "<impl:strCompanyID>" & CINDIN & "</impl:strCompanyID>" _
                            & "</impl:getCompanyDetailsNew>" _
                            & "</soap:Body>" _
                            & "</soap:Envelope>"
                Case "Director Details"
                    sxml = "<?xml version=" & Chr(34) & "1.0" & Chr(34) & " encoding=" & Chr(34) & "UTF-8" & Chr(34) & "?>" _
                            & "<soap:Envelope xmlns:xsi=" & Chr(34) & "http://www.w3.org/2001/XMLSchema-instance" & Chr(34) _
                            & " xmlns:xsd=" & Chr(34) & "http://www.w3.org/2001/XMLSchema" & Chr(34) _
                            & " xmlns:SOAP-ENC=" & Chr(34) & "http://schemas.xmlsoap.org/soap/encoding" & Chr(34) _
                            & " xmlns:soap=" & Chr(34) & "http://schemas.xmlsoap.org/soap/envelope/" & Chr(34) & ">" _
                            & "<soap:Body>" _
                            & "<impl:getDIN3Details xmlns:impl=" & Chr(34) & "http://prefill.eforms.userinterface.mydca.dca21.com" & Chr(34) & ">" _
                            & "<impl:strDirectorID>" & CINDIN & "</impl:strDirectorID>" _
                            & "</impl:getDIN3Details>" _
                            & "</soap:Body>" _
                            & "</soap:Envelope>"
            End Select

            ' Both operations post to this one endpoint and are told apart only by the element
            ' inside soap:Body; the SOAPAction header is sent as an empty quoted string.
            request = DirectCast(HttpWebRequest.Create("http://mca.gov.in/DCAPortalWeb/services/PrefillService"), HttpWebRequest)
            request.ContentType = "text/xml; charset=utf-8"
            request.Method = "POST"
            request.Accept = "*/*"
            request.Headers.Add("SOAPAction", Chr(34) & Chr(34))
            ' The writer is flushed and closed before GetResponse so the whole UTF-8 body has been
            ' sent when the reply is requested.
            Dim wStream As StreamWriter = New StreamWriter _
                       (request.GetRequestStream, System.Text.Encoding.UTF8)
            wStream.Write(sxml)
            wStream.Flush()
            wStream.Close()
            response = DirectCast(request.GetResponse(), HttpWebResponse)
            responseReader = New StreamReader(response.GetResponseStream, System.Text.Encoding.UTF8)
            sxml = responseReader.ReadToEnd

            xmlDoc.LoadXml(sxml)
            Select Case DetailsTab.SelectedTab.Text
                Case "Company Details"
                    ' Fields are cleared first so values from an earlier lookup do not remain when
                    ' the new reply omits an element.
                    txtAuthorisedCapital.Text = ""
                    txtCompanyAddress.Text = ""
                    txtCompanyName.Text = ""
                    txtDOC.Text = ""
                    txtGov.Text = ""
                    txtMail.Text = ""
                    txtPublic.Text = ""
                    txtState.Text = ""
                    txtSubCategory.Text = ""
                    ' The result node is found purely by position: the root's second child, then
                    ' its first child, then that node's first child, whose children are the
                    ' fields. A reply with a different shape makes this indexing throw, and the
                    ' message box reports it.
                    For i = 0 To xmlDoc.DocumentElement.ChildNodes(1).ChildNodes(0).ChildNodes(0).ChildNodes.Count - 1
                        StrValue = xmlDoc.DocumentElement.ChildNodes(1).ChildNodes(0).ChildNodes(0).ChildNodes(i).InnerText
                        StrName = xmlDoc.DocumentElement.ChildNodes(1).ChildNodes(0).ChildNodes(0).ChildNodes(i).LocalName
                        ' Elements are matched on LocalName, so any namespace prefix is ignored,
                        ' and unrecognised names are skipped; strPhone is matched but its value is
                        ' discarded.
                        Select Case StrName
                            Case "strCompanyName"
                                txtCompanyName.Text = StrValue
                            Case "strEmail"
                                txtMail.Text = StrValue
                            Case "strPhone"
                            Case "strPublicOrPrivate"
                                txtPublic.Text = StrValue
                            Case "strState"
                                txtState.Text = StrValue
                            Case "strIncorporationDate"
                                ' An empty date leaves the box blank. Otherwise CDate parses the
                                ' text and it is reformatted, so "2010-03-05" becomes
                                ' "05/03/2010". An unparsable date throws, and the elements after
                                ' it are never processed.
                                If StrValue <> "" Then
                                    txtDOC.Text = CDate(StrValue).ToString("dd/MM/yyyy")
                                End If

                            Case "strCompanyAddressDetails"
                                txtCompanyAddress.Text = StrValue
                            Case "FAuthorizedCapital"
                                txtAuthorisedCapital.Text = StrValue
                            Case "strSubCategory"
                                txtSubCategory.Text = StrValue
                            Case "strGovernmentOrNot"
                                txtGov.Text = StrValue
                        End Select
                    Next
                ' The director reply uses the same positional path as the company reply, with a
                ' different set of element names.
                Case "Director Details"
                    txtDirectorAddress.Text = ""
                    txtDirectorDOA.Text = ""
                    txtDirectorDOB.Text = ""
                    txtDirectorFatherName.Text = ""
                    txtDirectorName.Text = ""
                    For i = 0 To xmlDoc.DocumentElement.ChildNodes(1).ChildNodes(0).ChildNodes(0).ChildNodes.Count - 1
                        StrValue = xmlDoc.DocumentElement.ChildNodes(1).ChildNodes(0).ChildNodes(0).ChildNodes(i).InnerText
                        StrName = xmlDoc.DocumentElement.ChildNodes(1).ChildNodes(0).ChildNodes(0).ChildNodes(i).LocalName
                        Select Case StrName
                            Case "strAddress"
                                txtDirectorAddress.Text = StrValue
                            Case "strFathName"
                                txtDirectorFatherName.Text = StrValue
                            Case "strName"
                                txtDirectorName.Text = StrValue
                            Case "dob"
                                ' The date fields here follow the same empty-check and dd/MM/yyyy
                                ' reformatting as the incorporation date.
                                If StrValue <> "" Then
                                    txtDirectorDOB.Text = CDate(StrValue).ToString("dd/MM/yyyy")
                                End If

                            Case "strDateOfApproval"
                                If StrValue <> "" Then
                                    txtDirectorDOA.Text = CDate(StrValue).ToString("dd/MM/yyyy")
                                End If

                        End Select
                    Next
            End Select


        Catch ex As Exception
            ' Only the exception message is shown; fields already cleared or filled before the
            ' failure stay as they are.
            MessageBox.Show(ex.Message)

        Finally
            ' The reader is closed before the response it reads from, reversing the order in which
            ' they were opened.
            If responseReader IsNot Nothing Then responseReader.Close()
            If response IsNot Nothing Then response.Close()
        End Try
    End Sub
    Private Sub btnCINDetails_Click(sender As Object, e As EventArgs) Handles btnCINDetails.Click
        GetCINDINDetails(txtCIN.Text)
    End Sub
    Private Sub btnGetDirectorDetails_Click(sender As Object, e As EventArgs) Handles btnGetDirectorDetails.Click
        ' This uses the same method as the CIN button, so the director operation runs only when
        ' the Director Details tab is the one selected.
        GetCINDINDetails(txtDIN.Text)
        On Error Resume Next
    End Sub
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' The handler runs on every completed navigation, but it acts only for the exact verifyDIN
        ' URL; with On Error Resume Next, a missing element or null reference is skipped and the
        ' next statement runs.
        On Error Resume Next
        If e.Url.ToString = "http://www.mca.gov.in/mcafoportal/verifyDIN.do" Then
            ' The DIN from the form goes into the page's DIN input, and then the submit control
            ' with id verifyDIN_0 is invoked.
            WebBrowser1.Document.Forms("verifyDIN").DomElement("DIN").value = txtDIN.Text
            WebBrowser1.Document.GetElementById("verifyDIN_0").InvokeMember("click")
            WebBrowser1.Document.GetElementById("verifyDIN_0").InvokeMember("")
            ' Application.DoEvents keeps the message loop running so the browser can finish
            ' loading the result page while this handler waits.
            While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            End While
            Dim r1 As HtmlElement
            r1 = WebBrowser1.Document.Forms("verifyDIN").GetElementsByTagName("TABLE").Item(0)
            ' Because of the Exit While, this loop body runs at most once, acting as an If on
            ' whether the form's first table contains directorFullName.
            While (r1.InnerHtml.Contains("directorFullName") = True)
                ' The next line overwrites this value, so the box ends up holding the
                ' directorFullName input's value.
                txtDirectorName.Text = WebBrowser1.Document.Forms("verifyDIN").GetAttribute("directorFullName")
                txtDirectorName.Text = WebBrowser1.Document.Forms("verifyDIN").DomElement("directorFullName").value
                txtDirectorFatherName.Text = WebBrowser1.Document.Forms("verifyDIN").DomElement("fatherFullName").value
                txtPAN.Text = WebBrowser1.Document.Forms("verifyDIN").DomElement("panInMcaDb").value
                ' The date of birth is copied exactly as the page shows it, without the dd/MM/yyyy
                ' reformatting the SOAP path applies.
                txtDirectorDOB.Text = WebBrowser1.Document.Forms("verifyDIN").DomElement("dateOfBirth").value
                Exit While
            End While
        End If
    End Sub

End Class
