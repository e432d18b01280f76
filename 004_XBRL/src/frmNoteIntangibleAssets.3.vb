' Runs the intangible-assets note form. On load it turns each element name in the main grid into a
' display label, highlights the searched element, flags mandatory ones, loads saved values and
' checks whether another user already has the form open. The buttons in rows 2, 5 and 7 of the
' main grid open one shared group panel showing one of three detail grids for the current or
' previous year, and the submit button later saves whichever detail grid is visible. The raw
' element name kept in each first-column Tag is read again by the enter-cell and footnote
' handlers. Delete removes the saved rows from four tables in one transaction and only then clears
' all four grids.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Runtime.InteropServices
Imports System.Data
Imports Microsoft.Office.Interop
Imports System.Xml.XPath

Partial Public Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row and column of the cell the footnote panel edits. The menu handler sets them when the
    ''' panel opens, and btnOk and btnClear read them. Both stay 0 until the panel is first opened.
    ''' </summary>
    Private intFootNoteRow As Integer
    Private intFootNoteCol As Integer

    ''' <summary>
    ''' Runs before any saved values are loaded, so column 0 still holds raw element names whose
    ''' leading spaces encode indentation. Each name is moved into the cell's Tag, and the visible
    ''' text is replaced by a label.
    ''' </summary>
    Private Sub frmIntangibleAssets_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblIntangibleAssets.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprAdditionalInformationIntangibleAssets_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprIntangibleAssets_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprInTangibleAssetsDetails_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Dim introw As Integer
        Dim introw1 As Integer
        Dim strChildName As String

        Dim strIndentation As String = ""
        Dim updatedRowIndex As Integer = -1
        Dim blnStatusChecked As Boolean = False
        ' Only rows up to the last non-empty row are relabelled; rows after it keep no Tag.
        For introw = 0 To sprIntangibleAssets_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            strChildName = sprIntangibleAssets_Sheet1.Cells(introw, 0).Text
            ' Counts only the leading spaces and stops at the first other character. For example,
            ' "  Goodwill" gives strIndentation = "  ", which GetLabel receives with the trimmed name.
            For introw1 = 0 To strChildName.Length - 1
                If strChildName.Substring(introw1, 1) = " " Then
                    strIndentation = strIndentation + " "
                Else
                    Exit For
                End If
            Next
            ' The Tag keeps the untrimmed raw name. Later lookups call Tag.Trim, so they never see
            ' the label or the mandatory suffix.
            sprIntangibleAssets_Sheet1.Cells(introw, 0).Tag = strChildName
            ' If the searched name matches several rows, all are painted yellow but
            ' updatedRowIndex keeps the last one.
            If strSearchedElement = strChildName.Trim Then
                sprIntangibleAssets_Sheet1.Cells(introw, 0).BackColor = Color.Yellow
                updatedRowIndex = introw
            End If

            ' The label is set before the mandatory check, so the suffix is appended to the label
            ' and not to the raw name.
            sprIntangibleAssets_Sheet1.Cells(introw, 0).Text = GetLabel(strChildName.Trim, strIndentation, False)


            ' A row counts as mandatory when dtMandatory has at least one row whose ElementName
            ' equals the trimmed name. Such rows get a " -  (Mandatory)" suffix and blue text.
            If dtMandatory.Select("ElementName ='" & strChildName.Trim & "'").Length > 0 Then
                sprIntangibleAssets_Sheet1.Cells(introw, 0).Text = sprIntangibleAssets_Sheet1.Cells(introw, 0).Text & " -  (Mandatory)"
                sprIntangibleAssets_Sheet1.Cells(introw, 0).ForeColor = Color.Blue
            End If
        Next


        ' Any report type other than these two leaves the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblIntangibleAssets.Text = lblIntangibleAssets.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblIntangibleAssets.Text = lblIntangibleAssets.Text & " ( Consolidated )"
        End If
        ' Saved values are loaded only after the labels and Tags are in place.
        LoadIntangibleAssets()
        ' Moves the cursor to column 1 of the searched row, so the user lands on the current-year
        ' value.
        If updatedRowIndex <> -1 Then
            sprIntangibleAssets_Sheet1.SetActiveCell(updatedRowIndex, 1)
        End If
L2:
        ' Set before the status check so that an error raised inside the check ends Load through
        ' L0 instead of resuming at L2 a second time.
        blnStatusChecked = True
        '-------------------------For Dissable In Multiusermode-----
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            ' Registers this form as open, so a second user's Load takes the disabled branch
            ' above.
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If

L0:
        Exit Sub
' Any error in Load is logged and Load continues at the multi-user check. The form still opens,
' possibly without labels or data.
L1:
        LogError(Err.Description, "frmIntangibleAssets_Load")
        If Not blnStatusChecked Then Resume L2
        Resume L0
    End Sub

    ''' <summary>
    ''' Only the buttons in rows 2, 5 and 7 do anything. Column 1 picks the current year and shows
    ''' Validate; column 2 picks the previous year and hides it. DiscloserFY is set before the panel
    ''' is filled, and lblFY shows it.
    ''' </summary>
    Private Sub sprIntangibleAssets_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIntangibleAssets.ButtonClicked
        Dim spread As New FpSpread
        Select Case e.Row
            Case 2, 5, 7
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                        btnValidate.Visible = True
                    Case 2
                        DiscloserFY = strPreviousYear
                        btnValidate.Visible = False
                End Select
        End Select
        Dim introw As Integer
        ' Row 2 shows the disclosure-of-intangible-assets grid alone inside the shared panel.
        If (e.Column = 1 Or e.Column = 2) And e.Row = 2 Then
            sprAdditionalInformationIntangibleAssets.Visible = False
            sprInformationOnMaterialIndividualIntangibleAssetsTable.Visible = False
            sprInTangibleAssetsDetails.Visible = True
            ' The panel is sized from the main form. For example, a main form 1000 wide and 800
            ' high gives a 960 by 600 panel and a 940 by 525 grid.
            grpIntangibleAssetDetails.Location = New System.Drawing.Point(3, 24)
            grpIntangibleAssetDetails.Visible = True
            grpIntangibleAssetDetails.Text = "Disclosure of intangible assets [Table]"
            grpIntangibleAssetDetails.BringToFront()
            grpIntangibleAssetDetails.Width = frmMainForm.Width - 40
            sprInTangibleAssetsDetails.Width = grpIntangibleAssetDetails.Width - 20
            grpIntangibleAssetDetails.Height = frmMainForm.Height - 200
            sprInTangibleAssetsDetails.Height = grpIntangibleAssetDetails.Height - 75
            lblFY.Text = DiscloserFY
            ClearSpread1(sprInTangibleAssetsDetails_Sheet1)
            ' Resets the colour and note of columns 4 and 19 from row 0 to one row short of the
            ' last non-empty row.
            For introw = 0 To sprInTangibleAssetsDetails_Sheet1.NonEmptyRowCount - 2
                sprInTangibleAssetsDetails_Sheet1.Cells(introw, 4).BackColor = Color.White
                sprInTangibleAssetsDetails_Sheet1.Cells(introw, 4).Note = ""
                sprInTangibleAssetsDetails_Sheet1.Cells(introw, 19).BackColor = Color.White
                sprInTangibleAssetsDetails_Sheet1.Cells(introw, 19).Note = ""
            Next
            LoadIntangibleAssetDetails()


        ElseIf (e.Column = 1 Or e.Column = 2) And e.Row = 5 Then

            sprAdditionalInformationIntangibleAssets.Visible = True
            sprInformationOnMaterialIndividualIntangibleAssetsTable.Visible = False
            sprInTangibleAssetsDetails.Visible = False
            grpIntangibleAssetDetails.Location = New System.Drawing.Point(3, 24)
            grpIntangibleAssetDetails.Visible = True
            grpIntangibleAssetDetails.Text = "Disclosure of additional information intangible assets [Table]"
            grpIntangibleAssetDetails.BringToFront()
            grpIntangibleAssetDetails.Width = frmMainForm.Width - 40
            sprAdditionalInformationIntangibleAssets.Width = grpIntangibleAssetDetails.Width - 20
            grpIntangibleAssetDetails.Height = frmMainForm.Height - 200
            sprAdditionalInformationIntangibleAssets.Height = grpIntangibleAssetDetails.Height - 75
            lblFY.Text = DiscloserFY
            ' Row 5 reloads the details grid as well, although that grid stays hidden, before
            ' clearing and loading the additional-information grid.
            ClearSpread1(sprInTangibleAssetsDetails_Sheet1)
            LoadIntangibleAssetDetails()
            ClearSpread1(sprAdditionalInformationIntangibleAssets_Sheet1)
            LoadIntangibleAssetAddInfo()

        ElseIf (e.Column = 1 Or e.Column = 2) And e.Row = 7 Then

            sprAdditionalInformationIntangibleAssets.Visible = False
            sprInformationOnMaterialIndividualIntangibleAssetsTable.Visible = True
            sprInTangibleAssetsDetails.Visible = False
            grpIntangibleAssetDetails.Location = New System.Drawing.Point(3, 24)
            grpIntangibleAssetDetails.Visible = True
            grpIntangibleAssetDetails.Text = "Disclosure of information on material individual intangible assets [Table]"
            grpIntangibleAssetDetails.BringToFront()
            grpIntangibleAssetDetails.Width = frmMainForm.Width - 40
            sprInformationOnMaterialIndividualIntangibleAssetsTable.Width = grpIntangibleAssetDetails.Width - 20
            grpIntangibleAssetDetails.Height = frmMainForm.Height - 200
            sprInformationOnMaterialIndividualIntangibleAssetsTable.Height = grpIntangibleAssetDetails.Height - 75
            lblFY.Text = DiscloserFY
            ' This grid is cleared from column 2 instead of column 3, because it uses
            ' ClearSpread2.
            ClearSpread2(sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1)
            LoadDisclosureOfInformationOnMaterialIndividualIntangibleAssets()
        End If


    End Sub
    ''' <summary>
    ''' Blanks the text of columns 3 to the last column in every row up to the last non-empty one,
    ''' keeping columns 0 to 2. With 20 columns, columns 3 to 19 are cleared. An empty sheet is left
    ''' as it is. The row bound is read once when the loop starts.
    ''' </summary>
    Public Sub ClearSpread1(ByRef Spread As SheetView, Optional ByVal k As Integer = 0)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To Spread.NonEmptyRowCount - 1
            For j = 3 To Spread.ColumnCount - 1
                Spread.Cells(i, j).Text = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' Same as ClearSpread1 but starts at column 2, so only columns 0 and 1 are kept.
    ''' </summary>
    Public Sub ClearSpread2(ByRef Spread As SheetView, Optional ByVal k As Integer = 0)
        Dim i As Integer
        Dim j As Integer
        For i = 0 To Spread.NonEmptyRowCount - 1
            For j = 2 To Spread.ColumnCount - 1
                Spread.Cells(i, j).Text = ""
            Next
        Next
    End Sub
    ''' <summary>
    ''' Column 0 holds labels, so only value columns accept Excel data for the clicked row and
    ''' column.
    ''' </summary>
    Private Sub sprIntangibleAssets_CellDoubleClick(ByVal sender As System.Object, ByVal e As CellClickEventArgs) Handles sprIntangibleAssets.CellDoubleClick
        If e.Column <> 0 Then
            LoadExcelData(sprIntangibleAssets_Sheet1, e.Row, e.Column)
        End If
    End Sub

    ''' <summary>
    ''' Any edit marks the form as changed. In columns 1 and 2, a PeachPuff cell mirrors its text
    ''' into txtNotetext, which btnRefresh can write back.
    ''' </summary>
    Private Sub sprIntangibleAssets_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIntangibleAssets.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        Select e.Column
            Case 1
                If sprIntangibleAssets_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprIntangibleAssets_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprIntangibleAssets_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprIntangibleAssets_Sheet1.Cells(e.Row, 2).Text
                End If
        End Select
    End Sub

    Private Sub sprIntangibleAssets_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprIntangibleAssets.EnterCell
        Dim strAliasChildName As String = ""
        If e.Row <> -1 Then

            ' Reads the raw element name stored by Load, so rule and definition lookups ignore the
            ' label text. A blank name skips both lookups.
            strAliasChildName = sprIntangibleAssets_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strAliasChildName <> "" Then
                txtRule.Text = LoadRule(strAliasChildName, False, "IntangibleAssets")
                txtDefination.Text = LoadLabelDefination(strAliasChildName, False)
            End If

            txtNotetext.Text = ""

            ' Applies the same PeachPuff mirroring as EditChange, using the sheet's active cell.
            Select Case sprIntangibleAssets_Sheet1.ActiveColumnIndex
                Case 1
                    If sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, 1).Text
                    End If
                Case 2
                    If sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, 2).Text
                    End If
            End Select
        End If

    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title joins the form caption with the current financial year.
        PrintSpreadSheet(sprIntangibleAssets, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Column 0 holds labels, so no footnote is offered there. The position is saved for btnOk and
    ''' btnClear, and the cell's existing note is preloaded. Columns other than 1 and 2 leave the
    ''' year label unchanged.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprIntangibleAssets_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            Dim intRow As Integer
            Dim intCol As Integer
            intRow = sprIntangibleAssets_Sheet1.ActiveRowIndex
            intCol = sprIntangibleAssets_Sheet1.ActiveColumnIndex

            intFootNoteRow = intRow
            intFootNoteCol = intCol
            grpFootNote.BringToFront()
            lblElementName.Text = sprIntangibleAssets_Sheet1.Cells(intRow, 0).Tag.Trim
            If sprIntangibleAssets_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprIntangibleAssets_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If

            txtFootNote.Text = sprIntangibleAssets_Sheet1.Cells(intRow, intCol).Note
        End If
    End Sub

    ''' <summary>
    ''' Writes to the cell that was active when the footnote panel opened, even if the selection
    ''' changed since.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Dim intRow As Integer
        Dim intCol As Integer
        intRow = intFootNoteRow
        intCol = intFootNoteCol
        ' Marks the form as changed, so the new note counts as unsaved data.
        sprIntangibleAssets_Sheet1.Cells(intRow, intCol).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Dim intRow As Integer
        Dim intCol As Integer
        intRow = intFootNoteRow
        intCol = intFootNoteCol
        ' Clearing empties the note of the saved cell and also marks the form as changed.
        sprIntangibleAssets_Sheet1.Cells(intRow, intCol).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the panel without touching the note or the change flag.
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' Acts only on row 0, columns 1 and 2. Their cell value is assigned as RTF, so the cell must
    ''' hold RTF markup; RichTextBox throws on text it cannot parse as RTF.
    ''' </summary>
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        If sprIntangibleAssets_Sheet1.ActiveRowIndex = 0 Then
            If sprIntangibleAssets_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                frmDisclosure.rtxtDisclosure.Rtf = sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprIntangibleAssets_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If

    End Sub

    ''' <summary>
    ''' The four deletes run one after another on the shared connection for this company, year and
    ''' report type inside one transaction. If one fails, all are rolled back, the grids are not
    ''' cleared, the error is logged and the user is told.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim trans As SqlTransaction = Nothing
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblIntangibleAssets.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then

            ' The shared connection is replaced and reopened only when it is closed or broken. An
            ' open connection is reused as it is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            trans = cnDraleTix.BeginTransaction()
            StrSql = "Delete From [NotesIntangibleAssets] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim Command1 As New SqlCommand
            Command1.CommandType = System.Data.CommandType.Text
            Command1.CommandText = StrSql
            Command1.Connection = cnDraleTix
            Command1.Transaction = trans
            Command1.Parameters.AddWithValue("@CompanyID", intCompanyID)
            ' An empty string is passed when strFY is Nothing. The same filter values are bound to
            ' all four deletes.
            Command1.Parameters.AddWithValue("@FY", If(strFY, ""))
            Command1.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            Command1.ExecuteNonQuery()


            StrSql = "Delete From [Notes - Intangible assets - DisclosureOfAdditionalInformationIntangibleAssets] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim Command2 As New SqlCommand
            Command2.CommandType = System.Data.CommandType.Text
            Command2.CommandText = StrSql
            Command2.Connection = cnDraleTix
            Command2.Transaction = trans
            Command2.Parameters.AddWithValue("@CompanyID", intCompanyID)
            Command2.Parameters.AddWithValue("@FY", If(strFY, ""))
            Command2.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            Command2.ExecuteNonQuery()

            StrSql = "Delete From [Notes - Intangible assets - DisclosureOfInformationOnMaterialIndividualIntangibleAssets] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim Command3 As New SqlCommand
            Command3.CommandType = System.Data.CommandType.Text
            Command3.CommandText = StrSql
            Command3.Connection = cnDraleTix
            Command3.Transaction = trans
            Command3.Parameters.AddWithValue("@CompanyID", intCompanyID)
            Command3.Parameters.AddWithValue("@FY", If(strFY, ""))
            Command3.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            Command3.ExecuteNonQuery()

            StrSql = "Delete From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim Command4 As New SqlCommand
            Command4.CommandType = System.Data.CommandType.Text
            Command4.CommandText = StrSql
            Command4.Connection = cnDraleTix
            Command4.Transaction = trans
            Command4.Parameters.AddWithValue("@CompanyID", intCompanyID)
            Command4.Parameters.AddWithValue("@FY", If(strFY, ""))
            Command4.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            Command4.ExecuteNonQuery()
            ' The commit comes after all four deletes, so an error in any of them jumps to L1
            ' before anything is committed.
            trans.Commit()


            ' Clears data only, keeping formatting, from column 1 across all remaining columns and
            ' every row. With 3 columns, columns 1 and 2 are cleared, and the labels in column 0
            ' stay.
            Me.sprIntangibleAssets_Sheet1.ClearRange(0, 1, Me.sprIntangibleAssets_Sheet1.RowCount, Me.sprIntangibleAssets_Sheet1.ColumnCount - 1, True)
            ClearSpread1(sprInTangibleAssetsDetails_Sheet1)
            ClearSpread1(sprAdditionalInformationIntangibleAssets_Sheet1)
            ClearSpread2(sprInformationOnMaterialIndividualIntangibleAssetsTable_Sheet1)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)

            ' Hides the fill-source label, since no saved data remains for it to describe.
            lblFillFrom.Visible = False

        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmNoteIntangibleAssets - btnDelete_Click")
        RollbackTransaction(trans, "frmNoteIntangibleAssets - RollbackTransaction")
        MsgBox("Data could not be deleted. No data was removed.", MsgBoxStyle.Exclamation)
        Resume L0
    End Sub
    ''' <summary>
    ''' Delete or Escape resets the active cell, but only when it is selected and not locked, so
    ''' locked label and total cells keep their text.
    ''' </summary>
    Private Sub sprIntangibleAssets_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprIntangibleAssets.KeyDown
        '---Delete Cell Contents
        Dim iRow As Integer
        Dim iCol As Integer
        iRow = sprIntangibleAssets_Sheet1.ActiveRowIndex()
        iCol = sprIntangibleAssets_Sheet1.ActiveColumnIndex()
        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            If sprIntangibleAssets_Sheet1.IsSelected(iRow, iCol) And Not sprIntangibleAssets_Sheet1.Cells(iRow, iCol).Locked Then
                sprIntangibleAssets_Sheet1.Cells(iRow, iCol).ResetText()
            End If
        End If

    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Cancel leaves the cell unchanged. OK goes on, but only PeachPuff cells accept the text.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        ' Cells of any other colour ignore txtNotetext silently, and the change flag stays as it
        ' was.
        If sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, sprIntangibleAssets_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprIntangibleAssets_Sheet1.Cells(sprIntangibleAssets_Sheet1.ActiveRowIndex, sprIntangibleAssets_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Saves whichever detail grid the row button made visible. Additional information is checked
    ''' first, then material individual assets; if neither is visible, the details grid is saved.
    ''' </summary>
    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        If sprAdditionalInformationIntangibleAssets.Visible = True Then
            SaveAdditionalInformationIntangibleAssets()
        ElseIf sprInformationOnMaterialIndividualIntangibleAssetsTable.Visible = True Then
            SaveInformationOnMaterialIndividualIntangibleAssetsTable()
        Else
            SaveInTangibleAssetsDetails()
        End If
    End Sub
End Class
