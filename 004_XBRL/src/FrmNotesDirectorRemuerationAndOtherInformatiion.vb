' Edits the directors' remuneration note for the current company, financial year and report type,
' which are held in the globals intCompanyID, strFY and intNatureOfReport. The note is one
' rich-text disclosure stored in NotesDirectorsRemunerationAndOtherInformation, and the director
' grid is stored in a separate details table through the shared
' LoadHorizontalSpreadDetailsWithHeader and SaveHoriZontalSpreadDetailsWithHeader helpers. Save,
' Delete and both loads reuse the shared connection cnDraleTix and reopen it when it is closed or
' broken. Grid rows can be filled from the company's Director Details table, or looked up by DIN
' in the embedded WebBrowser. In a lookup, the menu handler records the target row in
' intDirectorRow and submits the form, and DocumentCompleted later writes the result page's fields
' into that row.
Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

Public Class FrmNotesDirectorRemuerationAndOtherInformatiion

    ''' <summary>
    ''' Set by any grid edit and cleared only after a successful save; FormClosing reads it to
    ''' decide whether to offer a save. Edits in the disclosure box do not set it.
    ''' </summary>
    Private blnDataChange As Boolean
    ''' <summary>
    ''' Row that DocumentCompleted writes lookup results into; -1 until a DIN lookup has been
    ''' started.
    ''' </summary>
    Public intDirectorRow As Integer = -1
    ' True while a submitted lookup has neither returned to the blank verify page nor ended
    ' on some other page.
    Private blnAwaitingResult As Boolean
    Dim i As Integer
    ''' <summary>
    ''' MdiParent is set after InitializeComponent so the form opens inside the main window.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub

    Private Sub SprDetailsOfDirector_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDetailsOfDirector.CellDoubleClick


    End Sub

    ''' <summary>
    ''' Every in-cell edit marks the form dirty, even if the text ends up unchanged.
    ''' </summary>
    Private Sub SprDetailsOfDirector_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles SprDetailsOfDirector.EditChange
        blnDataChange = True
    End Sub
    ''' <summary>
    ''' Saves by delete-then-insert, so each company, FY and report type keeps at most one
    ''' disclosure row. After that the grid is saved to its own table.
    ''' </summary>
    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' Any runtime error is logged and the sub exits without a message, so blnDataChange stays
        ' set.
        On Error GoTo L1


        Dim DtNotesDirectorsRemunerationAndOtherInformation As New DataSet
        Dim DTNotesDirectorsRemunerationAndOtherInformationupd As New DataTable
        Dim DAnotesdirectorsremunerationandotherinformation As SqlDataAdapter
        ' Reopens the shared connection only when it is closed or broken; an open connection is
        ' reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            Call cnDraleTix.Open()
        End If
        ' CompanyID and ReportType are built into the text while FY is a parameter; a Nothing
        ' strFY is sent as an empty string.
        StrSql = "Delete From [NotesDirectorsRemunerationAndOtherInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & ""


        Dim cmdnotesdirectorsremunerationandotherinformationdel As New SqlCommand(StrSql, cnDraleTix)
        cmdnotesdirectorsremunerationandotherinformationdel.Parameters.AddWithValue("@FY", If(strFY, ""))
        Call cmdnotesdirectorsremunerationandotherinformationdel.ExecuteNonQuery()

        ' Runs after the delete, so this normally returns no rows; it is kept for its schema,
        ' which gives NewRow its columns and lets the command builder derive an INSERT.
        StrSql = "Select * From [NotesDirectorsRemunerationAndOtherInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString

        DAnotesdirectorsremunerationandotherinformation = New SqlDataAdapter(StrSql, cnDraleTix)
        DAnotesdirectorsremunerationandotherinformation.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))

        Call DAnotesdirectorsremunerationandotherinformation.Fill(DtNotesDirectorsRemunerationAndOtherInformation, "NotesDirectorsRemunerationAndOtherInformation")
        DTNotesDirectorsRemunerationAndOtherInformationupd = DtNotesDirectorsRemunerationAndOtherInformation.Tables("NotesDirectorsRemunerationAndOtherInformation")
        Dim DRNotesDirectorsRemunerationAndOtherInformationupd As DataRow = DTNotesDirectorsRemunerationAndOtherInformationupd.NewRow
        DRNotesDirectorsRemunerationAndOtherInformationupd("CompanyID") = intCompanyID
        DRNotesDirectorsRemunerationAndOtherInformationupd("FY") = strFY
        ' Stored as RTF so formatting survives; the load routine assigns it back to the Rtf
        ' property.
        DRNotesDirectorsRemunerationAndOtherInformationupd("DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock") = rtxtDisclosure.Rtf
        DRNotesDirectorsRemunerationAndOtherInformationupd("ReportType") = intNatureOfReport
        DTNotesDirectorsRemunerationAndOtherInformationupd.Rows.Add(DRNotesDirectorsRemunerationAndOtherInformationupd)
        ' The builder must exist before Update so the adapter can generate the INSERT for the one
        ' added row from the SELECT's column list.
        Dim cmdBuilder As SqlCommandBuilder = New SqlCommandBuilder(DAnotesdirectorsremunerationandotherinformation)
        Call DAnotesdirectorsremunerationandotherinformation.Update(DTNotesDirectorsRemunerationAndOtherInformationupd)


        ' The grid goes to the DetailsOfDirector2015 table for the same FY. The message below
        ' depends on blnSaved from this step, not on the disclosure insert above.
        Call SaveHoriZontalSpreadDetailsWithHeader(SprDetailsOfDirector_Sheet1, strFY, "[NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015]", -1)
        ' Cleared only when the grid save succeeds, so closing after a failure prompts again.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "FrmNotesDirectorRemuerationAndOtherInformatiion_btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' Reads the stored disclosure and grid for the current key. Only the first row by ID is used,
    ''' and lblFillFrom is shown only when a disclosure row exists.
    ''' </summary>
    Private Sub LoadDirectorRemuerationAndOtherInformatiion()
        On Error GoTo L1

        Dim DtNotesDirectorsRemunerationAndOtherInformation As New DataSet
        Dim DTNotesDirectorsRemunerationAndOtherInformationmain As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            Call cnDraleTix.Open()
        End If
        StrSql = "Select * From [NotesDirectorsRemunerationAndOtherInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"

        Dim danotesdirectorsremunerationandotherinformation = New SqlDataAdapter(StrSql, cnDraleTix)
        danotesdirectorsremunerationandotherinformation.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        danotesdirectorsremunerationandotherinformation.Fill(DtNotesDirectorsRemunerationAndOtherInformation, "NotesDirectorsRemunerationAndOtherInformation")
        DTNotesDirectorsRemunerationAndOtherInformationmain = DtNotesDirectorsRemunerationAndOtherInformation.Tables("NotesDirectorsRemunerationAndOtherInformation")
        If DTNotesDirectorsRemunerationAndOtherInformationmain.Rows.Count > 0 Then
            lblFillFrom.Visible = True
            ' A DBNull disclosure becomes an empty string, so the box is cleared rather than left
            ' holding earlier text.
            rtxtDisclosure.Rtf = IIf(IsDBNull(DTNotesDirectorsRemunerationAndOtherInformationmain.Rows(0)("DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock")) = True, "", DTNotesDirectorsRemunerationAndOtherInformationmain.Rows(0)("DisclosureOfKeyManagerialPersonnelsAndDirectorsAndRemunerationToKeyManagerialPersonnelsAndDirectorsExplanatoryTextBlock"))



        End If
        ' The grid is loaded even when no disclosure row exists, because the two are stored
        ' separately.
        Call LoadHorizontalSpreadDetailsWithHeader(SprDetailsOfDirector_Sheet1, strFY, "[NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015]", -1)
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "FrmNotesDirectorRemuerationAndOtherInformatiion_LoadDirectorRemuerationAndOtherInformatiion")
        Resume L0
    End Sub

    ''' <summary>
    ''' The prompt appears only for unsaved grid edits on a copy that can save. The close is never
    ''' cancelled, and the open-form marker is released whatever the answer.
    ''' </summary>
    Private Sub FrmNotesDirectorRemuerationAndOtherInformatiion_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", vbQuestion + vbYesNo) = vbYes Then
                Call btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Me.Name)
    End Sub

    ''' <summary>
    ''' Data is loaded before the lock check, so a second, read-only copy of the form still shows
    ''' the saved values.
    ''' </summary>
    Private Sub FrmNotesDirectorRemuerationAndOtherInformatiion_Load(sender As Object, e As EventArgs) Handles Me.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblDROI.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDetailsOfDirector_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        ' Only these two report types add a suffix; any other value leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblDROI.Text = lblDROI.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblDROI.Text = lblDROI.Text & " ( Consolidated )"
        End If
        lblFY.Text = strFY

        Call LoadDirectorRemuerationAndOtherInformatiion()
        ' A true result means the form is already registered as open elsewhere, so Save and Delete
        ' are disabled. Otherwise this copy registers itself.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "FrmNotesDirectorRemuerationAndOtherInformatiion_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' When the user advances past the last cell, a row is appended so entry can keep going
    ''' downward.
    ''' </summary>
    Private Sub SprDetailsOfDirector_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprDetailsOfDirector.Advance
        If e.AdvanceNext Then Me.SprDetailsOfDirector_Sheet1.RowCount = Me.SprDetailsOfDirector_Sheet1.RowCount + 1
    End Sub

    Private Sub btnPreviewPrint_Click(sender As Object, e As EventArgs) Handles btnPreviewPrint.Click
        ' Prints only the grid; the disclosure text is not part of the printout.
        Call PrintSpreadSheet(SprDetailsOfDirector, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Copies the current RTF, including unsaved edits, into the shared disclosure viewer.
    ''' </summary>
    Private Sub btnViewDisclosure_Click(sender As Object, e As EventArgs) Handles btnViewDisclosure.Click
        frmDisclosure.Show()
        frmDisclosure.BringToFront()
        frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
        frmDisclosure.rtxtDisclosure.Rtf = rtxtDisclosure.Rtf
    End Sub

    ''' <summary>
    ''' After confirmation, removes the disclosure row and the grid rows for the current key and
    ''' blanks both on screen.
    ''' </summary>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & Me.lblDROI.Text & "?", vbQuestion + vbYesNo) <> vbYes Then
            Exit Sub
        End If
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            Call cnDraleTix.Open()
        End If

        StrSql = "Delete From [NotesDirectorsRemunerationAndOtherInformation] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & ""
        Dim cmdNotesDirectorsRemunerationAndOtherInformation As New SqlCommand(StrSql, cnDraleTix)
        cmdNotesDirectorsRemunerationAndOtherInformation.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdNotesDirectorsRemunerationAndOtherInformation.ExecuteNonQuery()

        ' The grid table is keyed the same way, so both deletes together remove everything this
        ' form saved for the key.
        StrSql = "Delete From [NotesDirectorsRemunerationAndOtherInformation-DetailsOfDirector2015] Where CompanyID =" & intCompanyID.ToString & " And FY = @FY And ReportType = " & intNatureOfReport.ToString & ""
        Dim cmdNotesDirectorsRemunerationAndOtherInformationDetailsOfDirector2015 As New SqlCommand(StrSql, cnDraleTix)
        cmdNotesDirectorsRemunerationAndOtherInformationDetailsOfDirector2015.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmdNotesDirectorsRemunerationAndOtherInformationDetailsOfDirector2015.ExecuteNonQuery()

        rtxtDisclosure.Text = ""

        Call ClearSpread(SprDetailsOfDirector_Sheet1)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "FrmNotesDirectorRemuerationAndOtherInformatiion - btnDelete_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' Blanks the Text of each cell in rows 0 through NonEmptyRowCount - 1 without changing the row
    ''' count. For example, with data only in rows 0 and 4, rows 0 to 4 are cleared.
    ''' </summary>
    Private Sub ClearSpread(ByRef Spread As SheetView) 'This will clear the Spreadsheet
        Dim intRow As Integer
        Dim intCol As Integer
        With Spread
            For intRow = 0 To .NonEmptyRowCount - 1
                For intCol = 0 To .ColumnCount - 1
                    .Cells(intRow, intCol).Text = ""
                Next
            Next
        End With
    End Sub

    Private Sub SprDetailsOfDirector_KeyDown(sender As Object, e As KeyEventArgs) Handles SprDetailsOfDirector.KeyDown
        Dim intSprDRow As Integer = Me.SprDetailsOfDirector_Sheet1.ActiveRowIndex
        Dim intSprDColumn As Integer = Me.SprDetailsOfDirector_Sheet1.ActiveColumnIndex
        ' Delete or Escape resets the active cell only if it is selected and unlocked; locked
        ' cells keep their text.
        If (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape) AndAlso (SprDetailsOfDirector_Sheet1.IsSelected(intSprDRow, intSprDColumn) And SprDetailsOfDirector_Sheet1.Cells(intSprDRow, intSprDColumn).Locked = False) Then
            SprDetailsOfDirector_Sheet1.Cells(intSprDRow, intSprDColumn).ResetText()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        frmWeb.Show()
        frmWeb.BringToFront()
    End Sub
    ''' <summary>
    ''' When a validation is already in progress, the cell chosen in the validation list is first
    ''' reset. Columns 4 and 5 of that list's active row hold its row and column on ActiveSheet. The
    ''' list is then rebuilt for this grid and shown again.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        If blnValidateData Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        Call ValidatePLDetailTable(SprDetailsOfDirector_Sheet1, strFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' Replaces the grid's data with the company's Director Details records. Column 0 holds the
    ''' joined name, column 1 the DIN, column 3 the DOB, column 4 the designation and column 5 the
    ''' qualification. Column 2 is left empty, and the DIN lookup fills it with the PAN.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error GoTo L1
        Dim DtDirectorDetails As New DataSet
        Dim DTDirectorDetailsmain As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            Call cnDraleTix.Open()
        End If
        ' The true argument clears data only, so cell formatting and the row count are kept.
        SprDetailsOfDirector_Sheet1.ClearRange(0, 0, SprDetailsOfDirector_Sheet1.RowCount, SprDetailsOfDirector_Sheet1.ColumnCount, True)

        StrSql = "Select * From [Director Details]  Where CompanyID = " & intCompanyID.ToString

        Dim DADirectorDetails = New SqlDataAdapter(StrSql, cnDraleTix)
        DADirectorDetails.Fill(DtDirectorDetails, "Director Details")
        DTDirectorDetailsmain = DtDirectorDetails.Tables("Director Details")

        For i As Integer = 0 To DTDirectorDetailsmain.Rows.Count - 1


            ' Keeps one spare row after the last filled row. For example, with RowCount 3 and
            ' three directors, i = 2 meets 2 >= 2, so the grid grows to 4 rows.
            If i >= (SprDetailsOfDirector_Sheet1.RowCount - 1) Then
                SprDetailsOfDirector_Sheet1.RowCount = SprDetailsOfDirector_Sheet1.RowCount + 1
            End If
            SprDetailsOfDirector_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(DTDirectorDetailsmain.Rows(i)("FirstName")) = True, "", DTDirectorDetailsmain.Rows(i)("FirstName"))
            ' Name parts are joined with single spaces even when a part is null, so a missing
            ' middle name gives two spaces between the first and last names.
            SprDetailsOfDirector_Sheet1.Cells(i, 0).Text = SprDetailsOfDirector_Sheet1.Cells(i, 0).Text & " " & IIf(IsDBNull(DTDirectorDetailsmain.Rows(i)("MiddleName")) = True, "", DTDirectorDetailsmain.Rows(i)("MiddleName"))
            SprDetailsOfDirector_Sheet1.Cells(i, 0).Text = SprDetailsOfDirector_Sheet1.Cells(i, 0).Text & " " & IIf(IsDBNull(DTDirectorDetailsmain.Rows(i)("LastName")) = True, "", DTDirectorDetailsmain.Rows(i)("LastName"))
            SprDetailsOfDirector_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(DTDirectorDetailsmain.Rows(i)("DIN")) = True, "", DTDirectorDetailsmain.Rows(i)("DIN"))
            SprDetailsOfDirector_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(DTDirectorDetailsmain.Rows(i)("DOB")) = True, "", DTDirectorDetailsmain.Rows(i)("DOB"))
            SprDetailsOfDirector_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(DTDirectorDetailsmain.Rows(i)("Designation")) = True, "", DTDirectorDetailsmain.Rows(i)("Designation"))
            SprDetailsOfDirector_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(DTDirectorDetailsmain.Rows(i)("Qualification")) = True, "", DTDirectorDetailsmain.Rows(i)("Qualification"))

        Next
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "frmCompanyIndex _ LoadDirectorDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Removes the active row only when the grid has focus, so the menu does nothing from other
    ''' controls.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripMenuItem1.Click
        If Me.ActiveControl.Equals(Me.SprDetailsOfDirector) Then
            SprDetailsOfDirector_Sheet1.ActiveRow.Remove()
        End If

    End Sub

    Private Sub SprDetailsOfDirector_CellClick(sender As Object, e As CellClickEventArgs) Handles SprDetailsOfDirector.CellClick


    End Sub

    ''' <summary>
    ''' Looks up the active row's DIN. It records the row, loads the verify page with the DIN in the
    ''' query, pumps messages until the browser is idle and complete, then clicks the submit
    ''' control. DocumentCompleted fills the row later.
    ''' </summary>
    Private Sub AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoFillDirectorDetailsFromDINForSelectedRowToolStripMenuItem.Click
        Dim DIN As String
        If SprDetailsOfDirector_Sheet1.Cells(SprDetailsOfDirector_Sheet1.ActiveRowIndex, 1).Text <> "" Then
            ' From here on, errors such as a missing page element are skipped silently, so a
            ' failed lookup leaves the row unchanged.
            On Error Resume Next
            intDirectorRow = SprDetailsOfDirector_Sheet1.ActiveRowIndex
            DIN = SprDetailsOfDirector_Sheet1.Cells(intDirectorRow, 1).Text

            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser1.Navigate("http://mca.gov.in/mcafoportal/showVerifyDIN.do?DIN=" & DIN)
            While WebBrowser1.IsBusy
                Application.DoEvents()
            End While
            While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            End While
            WebBrowser1.Document.GetElementById("verifyDIN_0").InvokeMember("Click")

        Else
            MsgBox("Director Identification Number not given for Selected Row")
        End If


    End Sub

    ''' <summary>
    ''' Handles every page load of the embedded browser, both for single-row and all-row lookups.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        On Error Resume Next
        ' Only the result page fills the row. Other loads, including the return to the blank form,
        ' end a pending lookup unless they are the lookup page itself.
        If e.Url.ToString() = "http://mca.gov.in/mcafoportal/verifyDIN.do" Then
            ' A row whose DIN was cleared while the lookup was pending is not overwritten. Name
            ' goes to column 0, PAN to column 2 and date of birth to column 3.
            If SprDetailsOfDirector_Sheet1.Cells(intDirectorRow, 1).Text <> "" Then
                SprDetailsOfDirector_Sheet1.Cells(intDirectorRow, 0).Text = WebBrowser1.Document.GetElementById("directorFullName").GetAttribute("value")
                SprDetailsOfDirector_Sheet1.Cells(intDirectorRow, 2).Text = WebBrowser1.Document.GetElementById("verifyPAN_panInMcaDb").GetAttribute("value")
                SprDetailsOfDirector_Sheet1.Cells(intDirectorRow, 3).Text = WebBrowser1.Document.GetElementById("dateOfBirth").GetAttribute("value")

                ' Returning to the blank verify page is the signal the all-rows loop waits for
                ' before starting the next row.
                WebBrowser1.Navigate("http://mca.gov.in/mcafoportal/showVerifyDIN.do")
            End If
        ElseIf Not e.Url.ToString().StartsWith("http://mca.gov.in/mcafoportal/showVerifyDIN.do?DIN=") Then
            ' Any other page, such as an error page, ends the pending lookup.
            blnAwaitingResult = False
        End If
    End Sub

    ''' <summary>
    ''' Runs the DIN lookup for each grid row that has a DIN, one row at a time, and skips rows with
    ''' an empty DIN.
    ''' </summary>
    Private Sub AutoFillDirectorDetailsFromDINForAllRowToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutoFillDirectorDetailsFromDINForAllRowToolStripMenuItem.Click

        On Error Resume Next
        ' The upper bound is taken once when the loop starts, so rows added during the run are not
        ' visited.
        For i As Integer = 0 To SprDetailsOfDirector_Sheet1.NonEmptyRowCount - 1
            If i > 0 Then
                ' From the second row on, this waits until the previous lookup has sent the
                ' browser back to the form, or has ended on some other page. That way only one
                ' row owns intDirectorRow at a time.
                While blnAwaitingResult AndAlso WebBrowser1.Url.ToString() <> "http://mca.gov.in/mcafoportal/showVerifyDIN.do"
                    Application.DoEvents()
                End While
            End If
            If SprDetailsOfDirector_Sheet1.Cells(i, 1).Text <> "" Then
                Dim DIN As String
                intDirectorRow = i
                DIN = SprDetailsOfDirector_Sheet1.Cells(intDirectorRow, 1).Text
                WebBrowser1.ScriptErrorsSuppressed = True
                WebBrowser1.Navigate("http://mca.gov.in/mcafoportal/showVerifyDIN.do?DIN=" & DIN)
                While WebBrowser1.IsBusy
                    Application.DoEvents()
                End While
                While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                    Application.DoEvents()
                End While
                ' The flag is set only if the submit control is found, so a page without it does
                ' not make the next row wait forever.
                blnAwaitingResult = False
                blnAwaitingResult = WebBrowser1.Document.GetElementById("verifyDIN_0") IsNot Nothing
                WebBrowser1.Document.GetElementById("verifyDIN_0").InvokeMember("Click")



            End If
        Next


    End Sub
End Class
