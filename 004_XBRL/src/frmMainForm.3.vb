' Menu and toolbar handlers for the main window. Most of them open another form through its
' default instance and bring it to the front. Two of them first check the report nature held in
' DRALETIX, and the update handler compares version fields stored there with the running
' assembly's version. Other handlers start external programs on files beside the executable, and
' the home picture resets the MDI workspace to the company index.
Imports System.IO.Stream
Imports System.IO.StreamReader
Imports System.IO.FileStream
Imports System.IO.StreamWriter
Imports System.Windows
Imports Microsoft.Office.Interop

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the Standalone nature opens the form; every other value of intNatureOfReport shows the
    ''' information message instead.
    ''' </summary>
    Private Sub NotesSubsidiaryInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DRALETIX.intNatureOfReport <> enumNatureOfReport.Standalone Then
            MsgBox("This is not applicable if Nature of Report is Consolidated", MsgBoxStyle.Information)
        Else

            ' Because the form is used through its default instance, repeated clicks show the same
            ' form again rather than creating another copy.
            frmNoteSubsidiaryInformation.Show()
            frmNoteSubsidiaryInformation.BringToFront()
        End If
    End Sub

    Private Sub NotesInvestmentsInAssociatesToolStripMenuItem_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        frmNoteInvestmentsinAssociates.Show()
        frmNoteInvestmentsinAssociates.BringToFront()
    End Sub

    Private Sub NotesInvestmentsInJointventuresToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmNotesInvestmentsinointentures.Show()
        frmNotesInvestmentsinointentures.BringToFront()
    End Sub

    Private Sub AdditionalDetailsIncomeStatementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AdditionalDetailsIncomeStatementToolStripMenuItem.Click
        frmAdditionalDetIncomeTaxStmt.Show()
        frmAdditionalDetIncomeTaxStmt.BringToFront()
    End Sub

    Private Sub NotesForeignExchangeTransactionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmNoteForeignExchangeTransaction.Show()
        frmNoteForeignExchangeTransaction.BringToFront()
    End Sub

    ''' <summary>
    ''' This uses the same Standalone gate as the subsidiary information handler, so both forms stay
    ''' closed for any other report nature.
    ''' </summary>
    Private Sub NotesDirectorsRemunerationAndOtherInformationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DRALETIX.intNatureOfReport <> enumNatureOfReport.Standalone Then
            MsgBox("This is not applicable if Nature of Report is Consolidated", MsgBoxStyle.Information)
        Else
            FrmNotesDirectorRemuerationAndOtherInformatiion.Show()
            FrmNotesDirectorRemuerationAndOtherInformatiion.BringToFront()
        End If
    End Sub

    Private Sub NotesAccountingPoliciesAndBasisOfPresentationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDisclosureAccountingPolicies.Click
        frmNoteChangesInAccountingPolicies.Show()
        frmNoteChangesInAccountingPolicies.BringToFront()

    End Sub


    Private Sub OIcTypeFirmMemberAuditFirmToolStripMenuItem_Click(ByVal Sender As System.Object, ByVal e As System.EventArgs)
        frmOICFirmType.Show()
        frmOICFirmType.BringToFront()
    End Sub


    Private Sub ServerSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ServerSettingToolStripMenuItem.Click
        frmApplicationSetting.Show()
        frmApplicationSetting.BringToFront()
    End Sub


    Private Sub ApplicabilityOfScheduleNotesDisclosureToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        frmScheduleApplicability.Show()
        frmScheduleApplicability.BringToFront()
    End Sub

    Private Sub GalreRenXBRLUserGuideToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GalreRenXBRLUserGuideToolStripMenuItem.Click
        ' Chr(34) wraps the path in double quotes, so the spaces in the startup folder and the
        ' file name reach the browser as one argument.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " + Chr(34) + Application.StartupPath + "\GalreRen XBRL User Guide.pdf" + Chr(34), AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub

    Private Sub CreateXBRLInstanceDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreateXBRLInstanceDocumentToolStripMenuItem.Click
        ' ShowDialog is modal, so input to the main window is blocked and BringToFront runs only
        ' after the dialog has closed.
        frmGenerateInstanceDocument.ShowDialog()
        frmGenerateInstanceDocument.BringToFront()

    End Sub
    Private Sub OnlineUpdateGalreRenXBRLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OnlineUpdateGalreRenXBRLToolStripMenuItem.Click
        Dim strMessage As String
        ' Major, Minor and Revision are compared as strings, and Build is not checked. For
        ' example, stored 2.1.5 against a running 2.1.4 fails on Revision and goes to the update
        ' prompt. Any mismatch takes that branch, even one where the stored number is lower.
        If DRALETIX.strMajor = Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString And DRALETIX.strMinor = Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString And DRALETIX.strRevision = Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString Then
            strMessage = "You are running the updated version of GalreRen XBRL " + "Version : " + Reflection.Assembly.GetExecutingAssembly.GetName.Version.Major.ToString + "." + Reflection.Assembly.GetExecutingAssembly.GetName.Version.Minor.ToString + "." + Reflection.Assembly.GetExecutingAssembly.GetName.Version.Revision.ToString
            MsgBox(strMessage, MsgBoxStyle.Information)
        Else
            strMessage = "Update version " + DRALETIX.strMajor + "." + DRALETIX.strMinor + "." + DRALETIX.strRevision + " of GalreRen XBRL is available on website. Do you want to download the updated version?"
            If MsgBox(strMessage, MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                ' Unlike the user guide path, the update link is appended without quotes, so it
                ' must contain no spaces.
                Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " + DRALETIX.strUpdateLink, AppWinStyle.MaximizedFocus)
            End If
        End If

    End Sub

    Private Sub GalreRenXBRLExcelTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GalreRenXBRLExcelTemplateToolStripMenuItem.Click
        ' Explorer opens the workbook with whatever program is registered for .xls files.
        Shell("EXPLORER.EXE " + Chr(34) + Application.StartupPath + "\GalreRen XBRL Excel Templates.xls" + Chr(34), AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub ImportDataFromExcelTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDataFromExcelTemplateToolStripMenuItem.Click
        frmImportFromExcellOld.Show()
        frmImportFromExcellOld.BringToFront()
    End Sub

    Private Sub AppeareanceSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppeareanceSettingToolStripMenuItem.Click
        ' This is modal like the instance document dialog, so the appearance settings must be
        ' closed before the main window responds again.
        frmColorSetting.ShowDialog()
        frmColorSetting.BringToFront()

    End Sub

    ''' <summary>
    ''' Closes every MDI child except the company index, then shows the company index and hides the
    ''' main panel.
    ''' </summary>
    Private Sub picHome_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picHome.Click
        Dim frm As Form

        ' MdiChildren returns an array snapshot, so closing forms inside the loop does not disturb
        ' the iteration.
        For Each frm In Me.MdiChildren()
            ' The match is on the form's Name property, so a child whose Name is exactly
            ' frmCompanyIndex is kept open and later reused by Show.
            If frm.Name <> "frmCompanyIndex" Then
                frm.Close()
            End If
        Next
        frmCompanyIndex.Show()
        frmCompanyIndex.BringToFront()

        pnlMain.Visible = False
    End Sub
End Class
