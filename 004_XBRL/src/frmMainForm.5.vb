' Main-form menu handlers that open child windows and hand PDF manuals and web pages to the system
' browser. A background worker checks for updates and then shows its messages. One handler
' downloads and installs the XBRL validation tool that another menu item runs, and another copies
' balance-sheet grid rows into an Excel workbook. Other handlers look up schedules for an element
' in SQL and cycle through the MDI children. The update worker fills message fields that its
' completion handler reads. The tool install must delete old copies, download, extract and wait
' for the extracted exe before copying it.
Imports System.Data.SqlClient
Imports System
Imports Microsoft.Office.Interop
Imports System.IO
Imports System.Object
Imports System.Diagnostics
Imports FarPoint.Win.Spread

Partial Public Class frmMainForm
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' The form is used through its default instance, so repeated clicks reuse one window, and
        ' BringToFront raises it when it is already open behind others.
        FrmNotesCorporateSocialResposibility.Show()
        FrmNotesCorporateSocialResposibility.BringToFront()

    End Sub

    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        FrmDisclosuresSecretarialAuditReport.Show()
        FrmDisclosuresSecretarialAuditReport.BringToFront()
    End Sub

    Private Sub FormAOC4XBRLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormAOC4XBRLToolStripMenuItem.Click
        On Error Resume Next
        ' Chr(34) wraps the path in quotes so a startup folder with spaces still reaches the
        ' browser as one argument; any failure to start the browser is ignored and the click does
        ' nothing.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & Chr(34) & Application.StartupPath & "\Form_AOC4-XBRL.pdf" & Chr(34), AppWinStyle.MaximizedFocus, False)
    End Sub

    Private Sub FormAOC4XBRLHelpDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormAOC4XBRLHelpDocumentToolStripMenuItem.Click
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & Chr(34) & Application.StartupPath & "\Form_AOC-4_XBRL_help.pdf" & Chr(34), AppWinStyle.MaximizedFocus, False)
    End Sub

    Private Sub ImportDataFromExcelTemplateNewForFY201415ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDataFromExcelTemplateNewForFY201415ToolStripMenuItem.Click
        frmImportFromExcellNew.Show()
        frmImportFromExcellNew.BringToFront()
    End Sub

    Private Sub FormAOC4AdditionalAttachmentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FormAOC4AdditionalAttachmentToolStripMenuItem.Click
        On Error Resume Next
        ' The quotes matter here in any folder, because the file name itself contains spaces.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & Chr(34) & Application.StartupPath & "\Addendum Form for AOC-4.pdf" & Chr(34), AppWinStyle.MaximizedFocus, False)

    End Sub

    Private Sub FindCostAuditorNameFromMembershipNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCostAuditorNameFromMembershipNumberToolStripMenuItem.Click
        On Error Resume Next
        ' The address is passed unquoted because it contains no spaces.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & "https://cmaicmai.in/external/Utility/GeneralSearch/Member/General_Search.aspx", AppWinStyle.MaximizedFocus, False)
    End Sub

    Private Sub bgUpdate_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bgUpdate.DoWork
        On Error Resume Next
        ' Runs on the worker thread, and errors from the check are ignored, so the worker always
        ' completes and RunWorkerCompleted acts on whatever the message fields then hold.
        CheckUpdate()
    End Sub

    Private Sub bgUpdate_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bgUpdate.RunWorkerCompleted
        ' Three independent checks follow, and each ShowDialog blocks until closed, so the update
        ' notice, the popup message and the client address form appear one after another rather
        ' than together.
        If blnDisplayMassage = True Then
            blnUpdateDRALETIX = True
            frmUpdateMassage.DefInstance.txtMessage.Text = strMassageToDisplay
            If Not String.IsNullOrEmpty(strNotificationLink) Then
                ' The browser pane is navigated only when a notification link was supplied;
                ' otherwise only the text is shown.
                frmUpdateMassage.DefInstance.WebBrowser1.Navigate(strNotificationLink)
            End If
            frmUpdateMassage.DefInstance.lblOnlineVersion.Text = strOnlineVersion
            ' The running product version is shown next to the online version so the user can
            ' compare them.
            frmUpdateMassage.DefInstance.lblProductVersion.Text = Application.ProductVersion.ToString()
            frmUpdateMassage.DefInstance.ShowDialog()
        End If
        If Not String.IsNullOrEmpty(PopupMsg) Then
            frmUpdateMassage.DefInstance.txtMessage.Text = PopupMsg
            If Not String.IsNullOrEmpty(PopupLink) Then
                frmUpdateMassage.DefInstance.WebBrowser1.Navigate(PopupLink)
            End If
            frmUpdateMassage.DefInstance.ShowDialog()
        End If
        ' Both conditions must hold: a licence user id is present and the licence year string
        ' matches the literal exactly.
        If Not String.IsNullOrEmpty(LicenseUserId) And LicenseFY = "2025-2026" Then
            ' A fresh instance is created for each completion and shown modally.
            Dim frmCA As New frmClientAddressDetails()
            frmCA.ShowDialog()

        End If
    End Sub

    Private Sub ReconciliationOfIndirectTaxesNewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReconciliationOfIndirectTaxesNewToolStripMenuItem.Click
        frmCostReconciliationOfIndirectTaxes2019.Show()
        frmCostReconciliationOfIndirectTaxes2019.BringToFront()
    End Sub

    Private Sub UpdateXBRLUtility_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UpdateXBRLUtility.Click
        Dim result As DialogResult
        Dim downloaded As Boolean

        ' Answering No leaves the installed tool untouched.
        result = MessageBox.Show("Do You want to update XBRL validation utility", "GalreRen XBRL", MessageBoxButtons.YesNo)
        If result = DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Any one of the zip, the extracted folder or the copied exe counts as an earlier
            ' install and triggers the cleanup below.
            If System.IO.File.Exists(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip") = True Or System.IO.Directory.Exists(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8") = True Or System.IO.File.Exists(Application.StartupPath & "\XBRLTool.exe") = True Then
                'Stop the validation tool if it is running
                Dim p() As Process
                Dim i As Integer
                ' Running copies of the tool are killed and awaited so their exe and folder are no
                ' longer held open when the deletes below run.
                p = Process.GetProcessesByName("XBRLTool")
                For i = 0 To p.Length - 1
                    p(i).Kill()
                    p(i).WaitForExit()
                Next

                If System.IO.File.Exists(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip") = True Then
                    System.IO.File.Delete(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip")
                End If
                If System.IO.File.Exists(Application.StartupPath & "\XBRLTool.exe") = True Then
                    System.IO.File.Delete(Application.StartupPath & "\XBRLTool.exe")
                End If
                If System.IO.Directory.Exists(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8") = True Then
                    ' The True argument deletes the folder recursively with all its contents, and
                    ' the Taxonomies folder below is removed the same way.
                    System.IO.Directory.Delete(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8", True)
                End If
                If System.IO.File.Exists(Application.StartupPath & "\ReadMe.txt") = True Then
                    System.IO.File.Delete(Application.StartupPath & "\ReadMe.txt")
                End If
                If System.IO.Directory.Exists(Application.StartupPath & "\Taxonomies") = True Then
                    System.IO.Directory.Delete(Application.StartupPath & "\Taxonomies", True)
                End If
                ' Both branches download the same zip to the same place; the only difference is
                ' the cleanup before it.
                downloaded = InternetGetFile("https://www.mca.gov.in/XBRL/XBRL_TOOL/MCA_XBRL_ValidationTool_Version_4.8.zip", Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip", False)
            Else
                downloaded = InternetGetFile("https://www.mca.gov.in/XBRL/XBRL_TOOL/MCA_XBRL_ValidationTool_Version_4.8.zip", Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip", False)
            End If
            ' A failed download has already shown its error, and the zip will never appear, so
            ' the update stops here.
            If Not downloaded Then
                Me.Cursor = Cursors.Default
                Exit Sub
            End If

            ' Waits until the downloaded zip is present on disk before extraction starts.
            Do
            Loop Until System.IO.File.Exists(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip")

            MsgBox("XBRL Validation utillitiy Download Successfully. Please Wait until copying files")
            ' The zip is unpacked into the startup folder. The copy below expects it to contain the
            ' MCA_XBRL_ValidationTool_Version_4.8 folder holding XBRLTool.exe.
            ExtractZip(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8.zip", Application.StartupPath)
            ' The extracted exe counts as ready only when it can be opened exclusively; DoEvents
            ' keeps the window responsive and the 100 ms sleep spaces out the attempts.
            Do Until IsFileReady(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8\XBRLTool.exe")
                Application.DoEvents()
                System.Threading.Thread.Sleep(100)
            Loop
            ' CopyFile does not overwrite, and the target never exists here: the cleanup deleted
            ' it, and the other branch is taken only when it was absent.
            My.Computer.FileSystem.CopyFile(Application.StartupPath & "\MCA_XBRL_ValidationTool_Version_4.8\XBRLTool.exe", Application.StartupPath & "\XBRLTool.exe")
            Me.Cursor = Cursors.Default
            MsgBox("XBRL validation Utility Updeted Successfully !")
        End If

    End Sub
    ''' <summary>
    ''' Uses the Windows Shell object through late binding, which treats the zip as a folder, and
    ''' moves each top-level item of it into the output folder. Shell moves can return before the
    ''' files are fully written, which is why the caller polls for the exe.
    ''' </summary>
    Private Sub ExtractZip(ByVal ZipFile As String, ByVal Output As String)
        Dim objShell As Object

        objShell = CreateObject("Shell.Application")
        Dim objShellOutput As Object
        Dim objShellZipFile As Object
        objShellOutput = objShell.NameSpace(Output)
        objShellZipFile = objShell.NameSpace(ZipFile)
        Dim Item As Object
        For Each Item In objShellZipFile.Items
            objShellOutput.MoveHere(Item)
        Next
    End Sub
    ''' <summary>
    ''' Opening with FileShare.None succeeds only when no other handle is open, and Using closes the
    ''' handle at once. A missing file or folder also raises an IOException subtype, so "not yet
    ''' extracted" and "still being written" both return False.
    ''' </summary>
    Private Function IsFileReady(ByVal path As String) As Boolean
        Try
            Using fs As FileStream = File.Open(path, FileMode.Open, FileAccess.Read, FileShare.None)
                Return True
            End Using
        Catch ex As IOException
            Return False
        End Try
    End Function
    Private Sub ImportCompanyFromBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportCompanyFromBackup.Click
        frmImportDataFromBackup.Show()
        frmImportDataFromBackup.BringToFront()
    End Sub

    Private Sub exportDataToExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exportDataToExcel.Click
        ' Excel is started visibly, and the fixed workbook below is opened and later saved in
        ' place.
        Dim objxl As New Microsoft.Office.Interop.Excel.Application()
        objxl.Visible = True
        Dim objwb As Microsoft.Office.Interop.Excel.Workbook = Nothing

        Dim filepath As String = "D:\VS2008\XBRL FY 2014-2015 - Financial Statement.xls"
        objwb = objxl.Workbooks.Open(filepath)
        For i As Int16 = 0 To frmImportFromExcellNew.sprSchedule_Sheet1.RowCount - 1
            ' The first column of each schedule grid row holds a schedule label, and only the
            ' balance sheet label writes anything.
            Select Case frmImportFromExcellNew.sprSchedule_Sheet1.Cells(i, 0).Text
                Case "[100100] Balance Sheet"
                    Dim sheetname As String = "BalanceSheet"
                    Dim MySheet As Microsoft.Office.Interop.Excel.Worksheet

                    ' An existing sheet with this name is reused; otherwise a new one is appended
                    ' after the last sheet.
                    MySheet = FindSheet(objwb, sheetname)
                    If MySheet Is Nothing Then
                        MySheet = objwb.Sheets.Add(After:=objwb.Sheets(objwb.Sheets.Count))
                        MySheet.Name = sheetname
                    End If
                    Dim row As Integer = 6

                    ' Grid rows are zero-based and run from 3 to RowCount minus 3. The row counter
                    ' advances even for skipped rows, so grid row r always lands on Excel row r+3.
                    ' For example, grid row 3 goes to row 6, row 6 is skipped and leaves Excel row
                    ' 9 blank, and grid row 7 goes to row 10.
                    For SheetRowCount As Int16 = 3 To frmBalanceSheet.sprBalanceSheet_Sheet1.RowCount - 3
                        If SheetRowCount = 6 Or SheetRowCount = 10 Or SheetRowCount = 16 Or SheetRowCount = 17 Or SheetRowCount = 22 Or SheetRowCount = 23 Or SheetRowCount = 24 Or SheetRowCount = 25 Or SheetRowCount = 26 Or SheetRowCount = 33 Or SheetRowCount = 39 Or SheetRowCount = 40 Then

                        Else
                            ' Grid columns 1 and 2 go to Excel columns 3 and 4 (C and D), written
                            ' as the grid's displayed text.
                            MySheet.Cells(row, 3) = frmBalanceSheet.sprBalanceSheet_Sheet1.Cells(SheetRowCount, 1).Text
                            MySheet.Cells(row, 4) = frmBalanceSheet.sprBalanceSheet_Sheet1.Cells(SheetRowCount, 2).Text
                        End If
                        row = row + 1
                    Next
                Case "[100200] Statement Of Profit And Loss"

                Case "[100300] Cash Flow Statement, Direct"

                Case "[100400] Cash Flow Statement, Indirect"

                Case "[200100] Notes - Share Capital"

                Case "[200200] Notes - Reserves And Surplus"

                Case "[200300] Notes - Borrowings"

                Case "[200400] Notes - Non-Current Investments"

                Case "[200500] Notes - Current Investments"

                Case "[200600] Notes - Subclassification And Notes On Liabilities And Assets"

                Case "[200700] Notes - Additional Disclosures On Balance Sheet"

                Case "[200800] Notes - Disclosure Of Accounting Policies, Changes In Accounting Policies And Estimates"

                Case "[200900] Notes - Events Occurring After Balance Sheet Date"

                Case "[201000] Notes - Tangible Assets"

            End Select
        Next
        ' Close(True) saves the changes back into the opened file before Excel is quit.
        objwb.Close(True)
        objxl.Quit()
        MessageBox.Show("Done")
    End Sub
    ''' <summary>
    ''' Writes the same balance-sheet mapping as the export handler into a workbook supplied by the
    ''' caller, recognises only the "BalanceSheet" name, and always returns Nothing.
    ''' </summary>
    Public Function ExportExcel(ByVal sheetname As String, ByRef Workbook As Microsoft.Office.Interop.Excel.Workbook)

        Select Case sheetname
            Case "BalanceSheet"
                Dim MySheet As Microsoft.Office.Interop.Excel.Worksheet

                MySheet = FindSheet(Workbook, sheetname)
                If MySheet Is Nothing Then
                    MySheet = Workbook.Sheets.Add(After:=Workbook.Sheets(Workbook.Sheets.Count))
                    MySheet.Name = sheetname
                End If
                Dim row As Integer = 6

                For SheetRowCount As Int16 = 3 To frmBalanceSheet.sprBalanceSheet_Sheet1.RowCount - 3
                    If SheetRowCount = 6 Or SheetRowCount = 10 Or SheetRowCount = 16 Or SheetRowCount = 17 Or SheetRowCount = 22 Or SheetRowCount = 23 Or SheetRowCount = 24 Or SheetRowCount = 25 Or SheetRowCount = 26 Or SheetRowCount = 33 Or SheetRowCount = 39 Or SheetRowCount = 40 Then

                    Else
                        MySheet.Cells(row, 3) = frmBalanceSheet.sprBalanceSheet_Sheet1.Cells(SheetRowCount, 1).Text
                        MySheet.Cells(row, 4) = frmBalanceSheet.sprBalanceSheet_Sheet1.Cells(SheetRowCount, 2).Text
                    End If
                    row = row + 1
                Next

        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' Scans the sheets in workbook order and returns the first whose name equals the given one, or
    ''' Nothing when none does.
    ''' </summary>
    Private Function FindSheet(ByVal workbook As Microsoft.Office.Interop.Excel.Workbook, ByVal sheet_name As String) As Microsoft.Office.Interop.Excel.Worksheet

        For Each wks As Microsoft.Office.Interop.Excel.Worksheet In workbook.Sheets
            If wks.Name = sheet_name Then Return wks
        Next wks
        Return Nothing
    End Function
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

    End Sub

    Private Sub ImportDataFromBackupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportDataFromBackupToolStripMenuItem.Click
        frmImportDataFromBackup.Show()
        frmImportDataFromBackup.BringToFront()
    End Sub

    Private Sub FindCINFromNameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindCINFromNameToolStripMenuItem.Click
        Try
            ' Process.Start hands the address to the default browser, and any failure to start it
            ' is swallowed.
            System.Diagnostics.Process.Start("https://www.mca.gov.in/content/mca/global/en/mca/master-data/MDS.html")

        Catch
        End Try
    End Sub

    Private Sub DownloadLatesTemplateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DownloadLatesTemplateToolStripMenuItem.Click
        On Error Resume Next
        ' The spaces in this address are percent-encoded, so it reaches the browser as a single
        ' argument.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE https://products.example/Temp/XBRL%20FY%202014-2015%20-%20Financial%20Statement.xls", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub MCAXBRLEFilingManualToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MCAXBRLEFilingManualToolStripMenuItem.Click
        On Error Resume Next
        Dim StrPdfPath As String = Application.StartupPath & "\MCA-XBRL e-Filing Manual.pdf"
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub StepsForEFilingXBRLInstanceDocumentToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StepsForEFilingXBRLInstanceDocumentToolStripMenuItem.Click
        On Error Resume Next
        Dim StrPdfPath As String = Application.StartupPath & "\Steps For e-Filing XBRL Instance Document.pdf"
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE " & StrPdfPath, AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub UploadXBRLEFormsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UploadXBRLEFormsToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("https://www.mca.gov.in/")
        Catch
        End Try
    End Sub

    Private Sub RunToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunToolStripMenuItem.Click
        ' Runs the XBRL validation utility that Update XBRL Utility downloads.
        On Error Resume Next
        ' Shell without a style argument starts the tool minimized with focus. If the tool has not
        ' been downloaded yet, the error is ignored and nothing starts.
        Shell(System.Windows.Forms.Application.StartupPath + "\XBRLTool.exe")
    End Sub

    Private Sub FindScheduleNameForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindScheduleNameForElementToolStripMenuItem.Click
        On Error GoTo ErrLabel
        ' InputBox returns an empty string both when cancelled and when left blank, so either case
        ' exits quietly.
        Dim strElementName As String = Trim(InputBox("Element Name", "Find Schedule Name from Element"))
        If strElementName = "" Then Exit Sub
        Dim strSchedules As String = ""
        ' The element name is sent as a parameter, not concatenated into the SQL; the shared
        ' connection is used as it is and must already be open for ExecuteReader.
        Dim cmd As New SqlCommand("Select ScheduleLabel From [ElementNameWithSchedule2016] Where ElementName = @ElementName", DRALETIX.cnDraleTix)
        cmd.Parameters.AddWithValue("@ElementName", strElementName)
        Dim rdr As SqlDataReader = cmd.ExecuteReader
        ' Each matching row adds one label line, so an element used in several schedules lists all
        ' of them, duplicates included.
        While rdr.Read
            strSchedules = strSchedules & rdr("ScheduleLabel").ToString & vbCrLf
        End While
        rdr.Close()
        If strSchedules = "" Then strSchedules = "No schedule found for " & strElementName
        MsgBox(strSchedules, MsgBoxStyle.Information)
        ' Leaving here keeps a successful run from falling through into the error handler below.
        Exit Sub
ErrLabel:
        ' Any error in the lookup lands here and is only logged, with no message to the user.
        Call Errors.LogError(Err.Description, "FindScheduleNameForElementToolStripMenuItem_Click")
    End Sub

    ''' <summary>
    ''' Next and Previous step through the open schedule and note windows in their MDI order.
    ''' </summary>
    Private Sub picNext_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picNext.Click, picPrevious.Click
        Dim frms() As Form = Me.MdiChildren
        If frms.Length = 0 Then Exit Sub
        Dim i As Integer = Array.IndexOf(frms, Me.ActiveMdiChild)
        ' Adding Length minus 1 instead of subtracting 1 keeps the sum non-negative, because VB
        ' Mod keeps the dividend's sign. With 3 children and the first active, Next gives 1 and
        ' Previous gives (0+2) Mod 3 = 2, which wraps to the last. With no active child IndexOf
        ' returns -1, so Next picks 0 and Previous picks 1.
        i = (i + If(sender Is picNext, 1, frms.Length - 1)) Mod frms.Length
        frms(i).Activate()
    End Sub
End Class
