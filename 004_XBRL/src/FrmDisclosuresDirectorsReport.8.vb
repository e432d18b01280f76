' Fills the director grid's name columns by looking up each row's DIN on the government portal's
' verify-DIN page in an embedded browser, and keeps a total row on the indebtedness sheet. A menu
' handler sets intDirectorRow, loads the DIN-prefilled page, pumps messages until it is loaded and
' clicks the verify button. The DocumentCompleted handler later receives the result page, copies
' the names into row intDirectorRow and navigates back to the blank verify page. The all-rows
' handler uses blnAwaitingResult to hold each row until the previous lookup has finished. On Error
' Resume Next swallows errors in all three browser handlers.
Imports FarPoint.Win.Spread

Partial Public Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    ' True while a submitted lookup has neither returned to the blank verify page nor ended
    ' on some other page.
    Private blnAwaitingResult As Boolean

    Private Sub AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Click
        On Error Resume Next

        ' Only the director grid has a DIN column, so the lookup is refused when any other control
        ' has focus.
        If Me.ActiveControl.Equals(SprDirecorReport) = True Then
            If SprDirecorReport_Sheet1.Cells(SprDirecorReport_Sheet1.ActiveRowIndex, 4).Text <> "" Then
                Dim strDIN As String
                ' DocumentCompleted reads intDirectorRow to know which row receives the names, so
                ' it must be set before navigating.
                intDirectorRow = SprDirecorReport_Sheet1.ActiveRowIndex

                strDIN = SprDirecorReport_Sheet1.Cells(intDirectorRow, 4).Text
                WebBrowser1.ScriptErrorsSuppressed = True
                WebBrowser1.Navigate("http://mca.gov.in/mcafoportal/showVerifyDIN.do?DIN=" & strDIN)
                ' Application.DoEvents keeps the form processing messages so the page can load
                ' while this handler waits on both IsBusy and ReadyState before touching the
                ' document.
                Do While WebBrowser1.IsBusy
                    Application.DoEvents()
                Loop
                Do While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                    Application.DoEvents()
                Loop
                ' Clicking the verify button submits the form; the names arrive later through
                ' DocumentCompleted, not in this handler.
                WebBrowser1.Document.GetElementById("verifyDIN_0").InvokeMember("Click")
            Else
                MsgBox("Director Identification Number not given for Selected Row")
            End If
        Else
            MsgBox("Not Applicable for this schedule")
        End If
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        On Error Resume Next

        ' This handler runs for every page loaded; only the result page carries the name fields
        ' read below.
        If e.Url.ToString() = "http://mca.gov.in/mcafoportal/verifyDIN.do" Then
            If SprDirecorReport_Sheet1.Cells(intDirectorRow, 4).Text <> "" Then
                ' Columns 0, 1 and 2 receive the first, middle and last names from the value
                ' attributes of the result page's inputs.
                SprDirecorReport_Sheet1.Cells(intDirectorRow, 0).Text = WebBrowser1.Document.GetElementById("verifyPAN_directorFirstName").GetAttribute("value")
                SprDirecorReport_Sheet1.Cells(intDirectorRow, 1).Text = WebBrowser1.Document.GetElementById("verifyPAN_directorMiddleName").GetAttribute("value")
                SprDirecorReport_Sheet1.Cells(intDirectorRow, 2).Text = WebBrowser1.Document.GetElementById("verifyPAN_directorLastName").GetAttribute("value")
                ' Returning to the blank verify page is the signal the all-rows loop waits for
                ' before it moves to the next row.
                WebBrowser1.Navigate("http://mca.gov.in/mcafoportal/showVerifyDIN.do")
            End If
        ElseIf Not e.Url.ToString().StartsWith("http://mca.gov.in/mcafoportal/showVerifyDIN.do?DIN=") Then
            ' Any other page, such as an error page, ends the pending lookup.
            blnAwaitingResult = False
        End If
    End Sub

    Private Sub AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoFillDirectorDetailsFromDINForAllRowsToolStripMenuItem.Click
        On Error Resume Next

        If Me.ActiveControl.Equals(SprDirecorReport) = True Then
            Dim i As Integer

            ' Rows with an empty DIN in column 4 are skipped, and their names are left unchanged.
            For i = 0 To SprDirecorReport_Sheet1.NonEmptyRowCount - 1
                If i > 0 Then
                    ' Waits until the previous row's lookup has returned to the blank verify page
                    ' or ended elsewhere, so intDirectorRow is not moved on before its names are written.
                    Do While blnAwaitingResult AndAlso WebBrowser1.Url.ToString() <> "http://mca.gov.in/mcafoportal/showVerifyDIN.do"
                        Application.DoEvents()
                    Loop
                End If

                If SprDirecorReport_Sheet1.Cells(i, 4).Text <> "" Then
                    Dim strDIN As String
                    intDirectorRow = i

                    strDIN = SprDirecorReport_Sheet1.Cells(intDirectorRow, 4).Text
                    WebBrowser1.ScriptErrorsSuppressed = True
                    WebBrowser1.Navigate("http://mca.gov.in/mcafoportal/showVerifyDIN.do?DIN=" & strDIN)
                    Do While WebBrowser1.IsBusy
                        Application.DoEvents()
                    Loop
                    Do While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                        Application.DoEvents()
                    Loop
                    blnAwaitingResult = False
                    ' The flag is set only when the verify button was found, so a row whose page
                    ' lacks it does not hold up the next row.
                    blnAwaitingResult = WebBrowser1.Document.GetElementById("verifyDIN_0") IsNot Nothing
                    WebBrowser1.Document.GetElementById("verifyDIN_0").InvokeMember("Click")
                End If
            Next
        Else
            MsgBox("Not Applicable for this schedule")
        End If
    End Sub

    Private Sub sprIndebtednessOfCompany_Sheet1_CellChanged(sender As Object, e As SheetViewEventArgs) Handles sprIndebtednessOfCompany_Sheet1.CellChanged
        If e.Column = -1 Or e.Row = -1 Then Exit Sub

        ' Only changes to rows 1 to 3 of these columns update the total, which is kept in row 0 of
        ' the same column.
        Select Case e.Column
            Case 1, 2, 3, 5, 6, 9, 10
            Case Else
                Exit Sub
        End Select

        Select Case e.Row
            Case 1, 2, 3
            Case Else
                Exit Sub
        End Select


        Dim dblTotal As Double
        dblTotal = 0

        ' Val turns blank or non-numeric text into 0; for example, 100, 50 and a blank cell give
        ' 150 in row 0.
        dblTotal = Val(sprIndebtednessOfCompany_Sheet1.Cells(1, e.Column).Value) + Val(sprIndebtednessOfCompany_Sheet1.Cells(2, e.Column).Value) + Val(sprIndebtednessOfCompany_Sheet1.Cells(3, e.Column).Value)

        ' A total of zero or below clears row 0 instead of showing 0.
        If dblTotal > 0 Then
            sprIndebtednessOfCompany_Sheet1.Cells(0, e.Column).Value = dblTotal
        Else
            sprIndebtednessOfCompany_Sheet1.Cells(0, e.Column).Text = ""
        End If

    End Sub

End Class
