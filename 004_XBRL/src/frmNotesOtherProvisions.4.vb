' Runs a data-entry form for notes on other provisions, contingent liabilities and contingent
' assets, built on three FarPoint spread sheets: a main vertical sheet and two disclosure sheets
' shown inside group boxes. On load, each element name in column 0 is moved into the cell's Tag
' and replaced by a display label that keeps its leading-space indentation, mandatory elements are
' marked, and values are filled through shared loader routines keyed by table name. Buttons in
' rows 3 and 6 of the main sheet open a disclosure sheet for the current or previous year, and
' that sheet is loaded and saved on its own. The rule, definition and footnote handlers read the
' element name back from the Tag, so the label pass must run before them. A shared form-status
' check disables save and delete when the form is already open elsewhere.
Imports System.Data
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Partial Public Class frmNotesOtherProvisions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and column of the cell that was active when the footnote panel opened; btnOk and
    ''' btnClear write to this cell even if the active cell has moved since.
    ''' </summary>
    Private intFootNoteRow As Integer, intFootNoteCol As Integer

    ''' <summary>
    ''' Sizes the labels to the main form's width and applies the shared theme colour, then rewrites
    ''' column 0 before loading any data, because the label pass needs the raw element names that
    ''' are still in the cells.
    ''' </summary>
    Private Sub frmNotesOtherProvisions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Any error is logged under this routine's name, and the rest of the load is skipped
        ' through L0.
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblProvision.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprContingentLiabilities_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprOtherProvisions_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprOtherProvisionsDiscloser_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        Dim intRow As Integer
        Dim intCol As Integer
        Dim strCoaCode As String ' Hold element name from Sheet

        ' Indentation Level for Elements
        Dim blnMandatory As Boolean
        Dim strIndentation As String = ""

        ' NonEmptyRowCount limits the loop to rows up to the last one that holds data.
        For intRow = 0 To sprOtherProvisions_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""

            strCoaCode = sprOtherProvisions_Sheet1.Cells(intRow, 0).Text
            ' Counts the leading spaces of the name. For example, "  ElementX" yields two spaces,
            ' and GetLabel receives them so the label keeps the same visual depth.
            For intCol = 0 To strCoaCode.Length - 1
                If strCoaCode.Substring(intCol, 1) <> " " Then Exit For
                strIndentation = strIndentation & " "
            Next
            ' The untrimmed name, leading spaces included, is kept in the Tag; EnterCell and the
            ' footnote menu trim it and use it as the element name.
            sprOtherProvisions_Sheet1.Cells(intRow, 0).Tag = strCoaCode

            ' The row whose trimmed name equals the shared searched element is highlighted.
            If strSearchedElement = strCoaCode.Trim Then
                sprOtherProvisions_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
            End If

            ' From this point the visible text is a label, so the Tag is the only place the
            ' element name remains.
            sprOtherProvisions_Sheet1.Cells(intRow, 0).Text = GetLabel(strCoaCode.Trim, strIndentation, False)

            ' Change for Mandatory Element
            blnMandatory = False
            ' Any matching row in the shared mandatory table marks the element; duplicate rows
            ' have no further effect.
            If dtMandatory.Select("ElementName ='" & strCoaCode.Trim & "'").Length > 0 Then
                blnMandatory = True
            End If

            If blnMandatory Then
                sprOtherProvisions_Sheet1.Cells(intRow, 0).Text = sprOtherProvisions_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprOtherProvisions_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next

        ' The heading gets a report-nature suffix; any other value leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblProvision.Text = lblProvision.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblProvision.Text = lblProvision.Text & " ( Consolidated )"
        End If

        ' Data is loaded before the status check, so the values still appear when the form opens
        ' with save and delete disabled.
        LoadOtherProvisionDetails()

        ' When the form is reported open elsewhere, the method exits before setFormStatus, so only
        ' the instance that finds it free registers itself.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False : btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            Exit Sub
        End If

        setFormStatus(Me.Name, Me)
        lblstatus.Visible = False
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNotesOtherProvisions_Load")
        Resume L0
    End Sub
    ''' <summary>
    ''' Clears the value columns while keeping the column 0 labels, fills the sheet from its table
    ''' through the shared vertical loader, and then shows the fill-from label according to
    ''' blnLoadFromSave as it stands after the loader returns.
    ''' </summary>
    Private Sub LoadOtherProvisionDetails()
        On Error GoTo L1

        ' ClearRange starts at column 1 and spans ColumnCount - 1 columns, which covers every
        ' column except the label column; the final True clears data only and keeps cell
        ' formatting.
        sprOtherProvisions_Sheet1.ClearRange(0, 1, sprOtherProvisions_Sheet1.NonEmptyRowCount, sprOtherProvisions_Sheet1.ColumnCount - 1, True)
        LoadVerticleSpreadDetails(sprOtherProvisions_Sheet1, "NotesOtherProvisionsContingentLiabilitiesandContingentAssetsFY12")

        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNotesOtherProvisions_LoadOtherProvisionDetails")
        Resume L0
    End Sub

    ''' <summary>
    ''' Buttons in row 3 open the provision disclosure and buttons in row 6 open the contingent
    ''' liabilities disclosure; column 1 selects the current year and column 2 the previous year.
    ''' Any other column leaves DiscloserFY at its earlier value, and any other row does nothing.
    ''' </summary>
    Private Sub sprOtherProvisions_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherProvisions.ButtonClicked
        Dim sprProvision As New FarPoint.Win.Spread.FpSpread

        Dim intRow As Integer
        Dim intCol As Integer
        Dim strCoaCode As String
        Dim strIndentation As String

        Select Case e.Row
            Case 3
                sprProvision = sprOtherProvisionsDiscloser

                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                        ' The validate button is offered only for the current year.
                        btnValidate.Visible = True
                    Case 2
                        DiscloserFY = strPreviousYear
                        btnValidate.Visible = False
                End Select

                ' Title and data are loaded only when the group is hidden, so a second click while
                ' it is visible changes DiscloserFY without reloading the sheet.
                If grpDiscloser.Visible = False Then
                    grpDiscloser.Visible = True
                    grpDiscloser.BringToFront()
                    grpDiscloser.Width = frmMainForm.Width - 20
                    sprProvision.Width = grpDiscloser.Width - 40

                    ' The flag makes the label pass run only once; a second pass would hand
                    ' labels, not element names, back to GetLabel.
                    If blnLoadLabel1 = False Then
                        strIndentation = ""
                        For intRow = 0 To sprProvision.ActiveSheet.NonEmptyRowCount - 1
                            strIndentation = ""
                            strCoaCode = sprProvision.ActiveSheet.Cells(intRow, 0).Text
                            For intCol = 0 To strCoaCode.Length - 1
                                If strCoaCode.Substring(intCol, 1) <> " " Then Exit For
                                strIndentation = strIndentation & " "
                            Next
                            sprProvision.ActiveSheet.Cells(intRow, 0).Tag = strCoaCode
                            sprProvision.ActiveSheet.Cells(intRow, 0).Text = GetLabel(strCoaCode.Trim, strIndentation, False)
                        Next
                        blnLoadLabel1 = True
                    End If

                    ' Resets the validation marks in column 1 to a white background and an empty
                    ' note, starting at row 1.
                    For intRow = 1 To sprOtherProvisionsDiscloser_Sheet1.NonEmptyRowCount - 1
                        sprOtherProvisionsDiscloser_Sheet1.Cells(intRow, 1).BackColor = Color.White
                        sprOtherProvisionsDiscloser_Sheet1.Cells(intRow, 1).Note = ""
                    Next

                    grpDiscloser.Text = "Discloser of Other Provision For FY : " & DiscloserFY
                    ' Clearing comes first so that values left from the year shown earlier do not
                    ' mix with the new fill.
                    ClearSpread(sprProvision.ActiveSheet)
                    PopulateOpeningElement()
                    LoadHorizontalSpreadDetailsWithHeader(sprProvision.ActiveSheet, DiscloserFY, "NotesOtherProvisionDiscloserFY12", -1)
                End If
                ' The main sheet and side panels stay hidden while the disclosure group is open;
                ' btnCloseDiscloser shows them again.
                sprOtherProvisions.Visible = False
                GroupBox3.Visible = False
                GroupBox4.Visible = False
                grpText.Visible = False
            ' This branch follows row 3 but sets no validate button, does not reset validation
            ' marks, does not call PopulateOpeningElement and does not hide the main sheet.
            Case 6
                sprProvision = sprContingentLiabilities
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select
                If grpContingentDiscloser.Visible = False Then
                    grpContingentDiscloser.Visible = True
                    grpContingentDiscloser.BringToFront()
                    grpContingentDiscloser.Width = frmMainForm.Width - 20
                    sprProvision.Width = grpContingentDiscloser.Width - 40

                    If blnloadlabel2 = False Then
                        strIndentation = ""
                        For intRow = 0 To sprProvision.ActiveSheet.NonEmptyRowCount - 1
                            strIndentation = ""
                            strCoaCode = sprProvision.ActiveSheet.Cells(intRow, 0).Text
                            For intCol = 0 To strCoaCode.Length - 1
                                If strCoaCode.Substring(intCol, 1) <> " " Then Exit For
                                strIndentation = strIndentation & " "
                            Next
                            sprProvision.ActiveSheet.Cells(intRow, 0).Tag = strCoaCode
                            sprProvision.ActiveSheet.Cells(intRow, 0).Text = GetLabel(strCoaCode.Trim, strIndentation, False)
                        Next
                        blnloadlabel2 = True
                    End If

                    grpContingentDiscloser.Text = "Disclosure Of Contingent Liabilities For FY : " & DiscloserFY
                    ClearSpread(sprProvision.ActiveSheet)
                    LoadHorizontalSpreadDetailsWithHeader(sprProvision.ActiveSheet, DiscloserFY, "NotesOtherProvisionContingentLiabilitiesFY12", -1)

                End If
        End Select

    End Sub
    ''' <summary>
    ''' Appends one row per record from the given table, selecting by company, the passed FY and
    ''' report type, and copies each record value into the column whose Tag names it.
    ''' </summary>
    Private Sub LoadDiscloserDetails(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String)
        On Error GoTo L1

        Dim intcol As Integer

        ' The shared connection is recreated only when it is closed or broken; in any other state
        ' it is reused as is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The table name is joined into the text, while company, year and report type go in as
        ' parameters.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"


        Dim cmdDraleTix As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDraleTix.Parameters.AddWithValue("@FY", FY)
        cmdDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Dim DbRead As SqlClient.SqlDataReader = cmdDraleTix.ExecuteReader

        Dim intNewRow As Integer = 0

        Do While DbRead.Read
            ' Each record appends one row. The appended cells carry no Tag, so every column's Tag
            ' must hold the matching column name of the record.
            intNewRow = Spread.RowCount
            Spread.RowCount = Spread.RowCount + 1
            For intcol = 0 To Spread.ColumnCount - 1

                ' Grey (224,224,224) cells and the member column (192,192,255), which has no Tag,
                ' are not filled from the record.
                If Spread.Cells(intNewRow, intcol).BackColor <> Color.FromArgb(224, 224, 224) AndAlso Spread.Columns.Get(intcol).BackColor <> Color.FromArgb(192, 192, 255) Then
                    ' Both IIf branches are evaluated, and a DBNull value is shown as empty text
                    ' instead of being assigned to the cell.
                    Spread.Cells(intNewRow, intcol).Text = IIf(IsDBNull(DbRead.Item(Spread.Columns.Get(intcol).Tag)) = True, "", DbRead.Item(Spread.Columns.Get(intcol).Tag))
                End If

            Next
            intNewRow = intNewRow + 1
        Loop

        ' The reader is closed so that later commands can run on the shared connection, since
        ' SqlClient allows only one open reader per connection unless multiple active result sets
        ' are enabled.
        DbRead.Close()
        StrSql = vbNullString

L0:
        Exit Sub
L1:
        LogError(Err.Description, "LoadDiscloserDetails")
        ' On error the reader is closed if it was opened and is still open, and the routine exits
        ' through L0.
        If DbRead IsNot Nothing AndAlso Not DbRead.IsClosed Then DbRead.Close()
        Resume L0
    End Sub

    ''' <summary>
    ''' Saves the disclosure sheet for the year chosen by the last button click; the message depends
    ''' on the shared blnSaved flag as read after the call.
    ''' </summary>
    Private Sub btnSaveDiscloser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDiscloser.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprOtherProvisionsDiscloser_Sheet1, DiscloserFY, "NotesOtherProvisionDiscloserFY12", -1)
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub
    ''' <summary>
    ''' Restores the main sheet and the panels that the row 3 button hid.
    ''' </summary>
    Private Sub btnCloseDiscloser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDiscloser.Click
        grpDiscloser.Visible = False
        sprOtherProvisions.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True

    End Sub

    ''' <summary>
    ''' Saves the contingent liabilities sheet under the same DiscloserFY, which is shared with the
    ''' other disclosure.
    ''' </summary>
    Private Sub btnSaveDisclose1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDisclose1.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprContingentLiabilities_Sheet1, DiscloserFY, "NotesOtherProvisionContingentLiabilitiesFY12", -1)

        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

    End Sub

    ''' <summary>
    ''' Only the group is hidden, because the row 6 button never hid the main sheet.
    ''' </summary>
    Private Sub btnCloseDiscloser1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDiscloser1.Click
        grpContingentDiscloser.Visible = False
    End Sub

    ''' <summary>
    ''' Any edit marks the form as changed; only PeachPuff cells mirror their text into the note
    ''' box, and any other cell clears it.
    ''' </summary>
    Private Sub sprOtherProvisions_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprOtherProvisions.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        If sprOtherProvisions_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprOtherProvisions_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub
    Private Sub sprOtherProvisions_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprOtherProvisions.EnterCell
        blnDataChange = True
        ' Row -1 means no data row is active, so there is no Tag to read.
        If e.Row = -1 Then Exit Sub
        Dim strElementName As String = ""
        ' The Tag must already hold the element name set during load; a row with an empty name
        ' leaves the rule and definition boxes unchanged.
        strElementName = sprOtherProvisions_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, False, "OtherProvisionsContingentLiabilitiesAndContingentAssets")
            txtDefination.Text = LoadLabelDefination(strElementName, False)
        End If
        txtNotetext.Text = ""
        If sprOtherProvisions_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprOtherProvisions_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells hold disclosure text, and the cell's Value is loaded as RTF into
        ' the disclosure form.
        If sprOtherProvisions_Sheet1.Cells(sprOtherProvisions_Sheet1.ActiveRowIndex, sprOtherProvisions_Sheet1.ActiveColumnIndex).BackColor <> Color.LightCyan Then Exit Sub

        frmDisclosure.Show()
        frmDisclosure.BringToFront()

        frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
        frmDisclosure.rtxtDisclosure.Rtf = sprOtherProvisions_Sheet1.Cells(sprOtherProvisions_Sheet1.ActiveRowIndex, sprOtherProvisions_Sheet1.ActiveColumnIndex).Value

    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Column 0 holds labels and never takes a footnote.
        If sprOtherProvisions_Sheet1.ActiveColumnIndex = 0 Then Exit Sub
        intFootNoteRow = sprOtherProvisions_Sheet1.ActiveRowIndex
        intFootNoteCol = sprOtherProvisions_Sheet1.ActiveColumnIndex
        grpFootNote.Visible = True : grpFootNote.BringToFront()
        lblElementName.Text = sprOtherProvisions_Sheet1.Cells(sprOtherProvisions_Sheet1.ActiveRowIndex, 0).Tag.trim
        ' Column 1 stands for the current year and column 2 for the previous year; other columns
        ' leave the year label as it was.
        If sprOtherProvisions_Sheet1.ActiveColumnIndex = 1 Then
            lblFootNoteFY.Text = strFY
        ElseIf sprOtherProvisions_Sheet1.ActiveColumnIndex = 2 Then
            lblFootNoteFY.Text = strPreviousYear
        End If
        txtFootNote.Text = sprOtherProvisions_Sheet1.Cells(sprOtherProvisions_Sheet1.ActiveRowIndex, sprOtherProvisions_Sheet1.ActiveColumnIndex).Note

    End Sub

    ''' <summary>
    ''' Prints the main sheet with a title built from the form caption and the current year.
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprOtherProvisions, Me.Text & " for F.Y. - " & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1

        ' Saves the main sheet to the same table it is loaded from.
        SaveVerticleSpreadDetails(sprOtherProvisions_Sheet1, "NotesOtherProvisionsContingentLiabilitiesandContingentAssetsFY12")
        ' Both the flag reset and the message depend on the shared blnSaved flag.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNotesOtherProvisions_btnSave_Click")
        Resume L0
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Writes to the cell that was active when the panel was opened.
        sprOtherProvisions_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        ' A footnote change counts as a data change, just like a cell edit.
        blnDataChange = True
    End Sub


    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Removes the footnote from the stored cell, not from the cell that is currently active.
        sprOtherProvisions_Sheet1.Cells(intFootNoteRow, intFootNoteCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False

    End Sub

    ''' <summary>
    ''' After a Yes answer, deletes the records for the company, the current FY and the report type
    ''' from all three tables, then clears the sheets; previous-year disclosure records are not
    ''' removed.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", _
                        MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The three deletes run one after another without a transaction, each with a new command
        ' that carries the same three parameters.
        StrSql = "Delete From [NotesOtherProvisionsContingentLiabilitiesandContingentAssetsFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmdDraleTix As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDraleTix.Parameters.AddWithValue("@FY", strFY)
        cmdDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDraleTix.ExecuteNonQuery()

        StrSql = "Delete From [NotesOtherProvisionDiscloserFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        cmdDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDraleTix.Parameters.AddWithValue("@FY", strFY)
        cmdDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDraleTix.ExecuteNonQuery()

        StrSql = "Delete From [NotesOtherProvisionContingentLiabilitiesFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        cmdDraleTix = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmdDraleTix.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdDraleTix.Parameters.AddWithValue("@FY", strFY)
        cmdDraleTix.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdDraleTix.ExecuteNonQuery()

        ' The sheets are cleared only after all three deletes finish; an error in one delete jumps
        ' to L1 and leaves the sheets unchanged.
        sprOtherProvisions_Sheet1.ClearRange(0, 1, sprOtherProvisions_Sheet1.NonEmptyRowCount, sprOtherProvisions_Sheet1.ColumnCount - 1, True)
        ClearSpread(sprOtherProvisionsDiscloser_Sheet1)
        ClearSpread(sprContingentLiabilities_Sheet1)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNotesOtherProvisions_btnDelete_Click")
        Resume L0

    End Sub
    ''' <summary>
    ''' Empties the text of every column except column 0 for rows up to the last non-empty row; the
    ''' rows themselves and their formatting stay in place.
    ''' </summary>
    Private Sub ClearSpread(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intRow As Integer
        Dim intCol As Integer

        For intRow = 0 To Spread.NonEmptyRowCount - 1
            For intCol = 1 To Spread.ColumnCount - 1
                Spread.Cells(intRow, intCol).Text = ""
            Next
        Next
    End Sub

    ''' <summary>
    ''' Rows are removed only when one of the two disclosure spreads has focus; this menu never
    ''' removes rows from the main sheet.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        If Me.ActiveControl.Equals(sprOtherProvisionsDiscloser) Then
            sprOtherProvisionsDiscloser_Sheet1.Rows.Remove(sprOtherProvisionsDiscloser_Sheet1.ActiveRowIndex, 1)
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprContingentLiabilities) Then
            sprContingentLiabilities_Sheet1.Rows.Remove(sprContingentLiabilities_Sheet1.ActiveRowIndex, 1)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Prints whichever disclosure spread has focus; if neither has focus, nothing is printed.
    ''' </summary>
    Private Sub PrintSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSheetToolStripMenuItem.Click
        If Me.ActiveControl.Equals(sprOtherProvisionsDiscloser) Then
            PrintSpreadSheet(sprOtherProvisionsDiscloser, Me.Text & " for F.Y. - " & strFY, "GalreRen XBRL")
            Exit Sub
        End If
        If Me.ActiveControl.Equals(sprContingentLiabilities) Then
            PrintSpreadSheet(sprContingentLiabilities, Me.Text & " for F.Y. - " & strFY, "GalreRen XBRL")
            Exit Sub
        End If
    End Sub

    Private Sub sprOtherProvisions_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprOtherProvisions.CellClick

    End Sub


    ''' <summary>
    ''' Double-clicking a value cell imports into that cell through LoadExcelData; the label column
    ''' is excluded.
    ''' </summary>
    Private Sub sprContingentLiabilities_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprContingentLiabilities.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprContingentLiabilities_Sheet1, e.Row, e.Column)
    End Sub
    Private Sub sprOtherProvisions_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprOtherProvisions.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        LoadExcelData(sprOtherProvisions_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprOtherProvisionsDiscloser_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprOtherProvisionsDiscloser.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        ' A red cell is replaced by the closing figure at the same row index in dblClosing,
        ' rounded to two decimals (for example, 1234.567 becomes 1234.57), and its mark is cleared
        ' before the Excel import still runs.
        If sprOtherProvisionsDiscloser_Sheet1.Cells(e.Row, e.Column).BackColor = Color.Red Then
            sprOtherProvisionsDiscloser_Sheet1.Cells(e.Row, e.Column).Value = Math.Round(dblClosing.ElementAt(e.Row), 2)
            sprOtherProvisionsDiscloser_Sheet1.Cells(e.Row, e.Column).BackColor = Color.White
            sprOtherProvisionsDiscloser_Sheet1.Cells(e.Row, e.Column).Note = ""
        End If
        LoadExcelData(sprOtherProvisionsDiscloser_Sheet1, e.Row, e.Column)
    End Sub

End Class
