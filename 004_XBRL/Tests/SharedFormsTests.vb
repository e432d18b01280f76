Imports System.Drawing
Imports XBRL
Imports XBRL.My

' The View Disclosure popup, the print settings dialog in front of a grid's print, and
' the RTF to HTML conversion the instance-document generators clean. Run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class SharedFormsTests

    ' Runs action while TestSupport.AnswerDialogs answers the modal windows it opens: the print
    ' settings dialog gets clickSettings, every other dialog (the grid's print dialog, a message) is
    ' noted and closed.
    Private Shared Function AnswerDialogs(ByVal action As Action, ByVal clickSettings As Func(Of frmSheetPrintSettings, Button)) As List(Of String)
        Dim seen As New List(Of String)
        TestSupport.AnswerDialogs(action, answerWindow:=Sub(f) If TypeOf f Is frmSheetPrintSettings Then clickSettings(f).PerformClick() Else seen.Add(f.GetType().Name) : f.Close())
        Return seen
    End Function

    <Test>
    Public Sub ViewDisclosureShowsTheCellText()
        Dim frm As New frmNotesRevenue
        frm.sprRevenue_Sheet1.Cells(0, 1).Value = "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 Revenue from operations rose.\par}"
        frm.sprRevenue_Sheet1.SetActiveCell(0, 1)
        frm.ViewDisclosureToolStripMenuItem.PerformClick()
        Assert.That(MyProject.Forms.frmDisclosure.Visible, Iz.True)
        Assert.That(MyProject.Forms.frmDisclosure.rtxtDisclosure.Text, Does.Contain("Revenue from operations rose."))
        MyProject.Forms.frmDisclosure.Close()
    End Sub

    <Test>
    Public Sub PrintWithCancelPrintsNothing()
        Dim frm As New frmNotesRevenue
        Dim seen = AnswerDialogs(Sub() DRALETIX.PrintSpreadSheet(frm.sprRevenue, "Revenue"), Function(d) d.btnCancel)
        Assert.That(seen, Iz.Empty)
        Assert.That(frm.sprRevenue.ActiveSheet.PrintInfo.Header, Iz.Not.EqualTo("Revenue"))
    End Sub

    <Test>
    Public Sub PrintWithOkReachesTheGridPrint()
        Dim frm As New frmNotesRevenue
        Dim seen = AnswerDialogs(Sub() DRALETIX.PrintSpreadSheet(frm.sprRevenue, "Revenue"),
                                 Function(d)
                                     d.optLandScape.Checked = True
                                     Return d.btnOk
                                 End Function)
        Dim pi = frm.sprRevenue.ActiveSheet.PrintInfo
        Assert.That(pi.Header, Iz.EqualTo("Revenue"))
        Assert.That(pi.Orientation, Iz.EqualTo(FarPoint.Win.Spread.PrintOrientation.Landscape))
        Assert.That(pi.PaperSize.PaperName, Iz.EqualTo("A4"))
        Assert.That(seen, Iz.Not.Empty, "the grid's print dialog opened")
    End Sub

    <Test>
    Public Sub ConvertToHTMLFileGivesTheCleanedTable()
        Dim rtf = "{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 Lease terms\par" &
                  "\trowd\cellx2000\cellx4000 Alpha\cell Beta\cell\row}"
        Dim html = ConvertToHTML.ConvertToHTMLFile(rtf, True, True)
        Assert.That(html, Does.Contain("<table class=""bordered"">"))
        Assert.That(html, Does.Contain("<td class=""bordered"">"))
        Assert.That(html, Does.Contain("Alpha").And.Contain("Beta").And.Contain("Lease terms"))
        Assert.That(html, Does.Not.Contain("<body"))
        ' Markup characters in the text are escaped once.
        html = ConvertToHTML.ConvertToHTMLFile("{\rtf1\ansi{\fonttbl{\f0 Arial;}}\f0 a < b & c\par}", True, True)
        Assert.That(html, Does.Contain("a &lt; b &amp; c").And.Not.Contain("&amp;lt;"))
    End Sub
End Class
