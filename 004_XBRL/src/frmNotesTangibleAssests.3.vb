' Backs a tangible-assets notes form whose FarPoint sheet sprNotes shows element labels in column
' 0, with current-year values in column 1 and previous-year values in column 2; two more sheets
' hold asset details and additional information. On load the form labels and marks each row, fills
' values through LoadTangibleAssets, and claims the form with setFormStatus, or turns off Save and
' Delete when GetFormStatus says it is open elsewhere. Edits set blnDataChange, which FormClosing
' checks before offering to save. Save, Delete and Submit read or clear SQL Server rows filtered
' by the shared intCompanyID, strFY and intNatureOfReport. Cell back colours drive behaviour: gray
' and lavender cells are skipped on load, PeachPuff cells are edited through txtNotetext, and
' LightCyan cells hold disclosure text.
Partial Public Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills a horizontal sheet from TableNameToSave, starting at sheet row introw, with one
    ''' database row per sheet row in ID order. Each cell's Tag holds the name of the column whose
    ''' value it shows. The FY argument is matched to YearDetail, while the form-wide strFY is
    ''' matched to FY. blnLoadFromSave ends True only when at least one row was found and the loop
    ''' finished without an error.
    ''' </summary>
    Sub LoadHorizontalSpreadDetails2(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String, ByVal introw As Integer)
        On Error GoTo ErrHand
        Dim introw1 As Integer
        Dim intcol As Integer
        Dim intcol1 As Integer
        Dim strData As String
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        blnLoadFromSave = False

        ' A Broken connection cannot be reopened, so a new connection is built from
        ' strRegConnectionString rather than calling Open on the old one.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' Company and report type are joined into the SQL as numbers, and the two year strings go
        ' in as parameters; a Nothing year is sent as an empty string.
        StrSql = "Select * From " & TableNameToSave & " Where CompanyID =" & intCompanyID.ToString & " And YearDetail =@YearDetail And FY =@FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Dim da As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FY, ""))
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)
        ' When no rows are found the sheet is left as it is and blnLoadFromSave stays False.
        If dt.Rows.Count > 0 Then

            introw1 = 0
            ' introw1 moves through data rows and introw through sheet rows, and they advance
            ' separately. Example: introw = 3, two data rows, sheet row 4 gray. Row 3 gets data
            ' row 0, row 4 is skipped, row 5 gets data row 1. If the sheet had only rows 0 to 4, a
            ' row 5 is appended first.
            While introw1 <= dt.Rows.Count - 1
                ' When the data outlasts the sheet, a row is appended and each cell Tag is copied
                ' from the row above. The new row then reads the same database columns as the row
                ' above it.
                If introw > Spread.RowCount - 1 Then
                    Spread.RowCount = Spread.RowCount + 1
                    For intcol1 = 0 To Spread.ColumnCount - 1
                        Spread.Cells(Spread.RowCount - 1, intcol1).Tag = Trim(Spread.Cells(Spread.RowCount - 2, intcol1).Tag)
                    Next
                End If
                ' A gray column-1 cell marks a heading row; it takes no data and does not use up a
                ' data row.
                If Spread.Cells(introw, 1).BackColor <> Color.FromArgb(224, 224, 224) Then
                    dr = dt.Rows(introw1)
                    For intcol = 1 To Spread.ColumnCount - 1
                        ' Gray and lavender cells are left untouched, so their text stays as laid
                        ' out in the form.
                        If Spread.Cells(introw, intcol).BackColor <> Color.FromArgb(224, 224, 224) AndAlso Spread.Cells(introw, intcol).BackColor <> Color.FromArgb(192, 192, 255) Then
                            strData = Spread.Cells(introw, intcol).Tag.Trim
                            ' A database NULL shows as an empty cell. A Tag that names no column
                            ' in the table raises an error, which goes to ErrHand and ends the
                            ' load.
                            Spread.Cells(introw, intcol).Text = IIf(IsDBNull(dr(strData)), "", dr(strData))
                        End If
                    Next
                    introw1 = introw1 + 1
                End If

                introw = introw + 1
            End While

            blnLoadFromSave = True
        End If
Check:
        Exit Sub
ErrHand:
        Call LogError(Err.Description, "frmNotesTangibleAsset -  LoadHorizontalSpreadDetails2")
        Resume Check

    End Sub
  
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrHand
        ' The sheet is saved to NotesTangibleAssetsFY12, the same table that LoadTangibleAssets
        ' reads.
        SaveVerticleSpreadDetails(sprNotes_Sheet1, "NotesTangibleAssetsFY12")
        ' Cleared only when blnSaved says the save succeeded. A save that fails causes a prompt
        ' again on close.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
Check:
        Exit Sub
ErrHand:
        Call LogError(Err.Description, "frmTangibleAssets_ btnTanbibleAssetsSave_Click")
        Resume Check
    End Sub
    Private Sub LoadTangibleAssets()
        On Error GoTo ErrHand
        ' blnLoadFromSave is reset and set by the shared load routine, so it must be read only
        ' after that routine returns.
        LoadVerticleSpreadDetails(sprNotes_Sheet1, "NotesTangibleAssetsFY12")
        ' lblFillFrom is shown only when saved rows were found and loaded.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
Check:
        Exit Sub
ErrHand:
        Call LogError(Err.Description, "frmTangibleAssets _ LoadTangibleAssets")
        Resume Check
    End Sub
    Private Sub frmTangibleAssets_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when something changed and this instance owns the form; a
        ' read-only instance, with Save turned off, closes without asking.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' After a Yes the form still closes even if the save fails. btnSave_Click only
                ' reports the failure in a message box.
                Call btnSave_Click(sender, e)
            End If
        End If
        ' Runs on every close, including after a declined or failed save.
        deleteFormStatus(Me.Name)
    End Sub
    Private Sub frmTangibleAssests_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHand
        Dim intRow As Integer
        Dim intCol As Integer
        Dim strElementName As String
        Dim strIndentation As String = ""
        Dim lngRow As Integer = -1

        ' The form's labels are widened to the main form's width before they are filled.
        frmMainForm.pnlMain.Visible = True

        lblTangibleAssets.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width

        ' The form and all three sheet gray areas use the same intRed, intGreen and intBlue
        ' colour.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprNotes_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprTangibleAdditionalInfo_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprTangibleAssets_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        ' The leading spaces of each element name are counted into strIndentation, so the label shown
        ' keeps the same indent.
        For intRow = 0 To sprNotes_Sheet1.NonEmptyRowCount - 1
            ' The indent is reset for each row, so one element's spaces never carry over to the
            ' next element.
            strIndentation = ""
            strElementName = sprNotes_Sheet1.Cells(intRow, 0).Text
            For intCol = 0 To strElementName.Length - 1
                If strElementName.Substring(intCol, 1) = " " Then
                    strIndentation = strIndentation & " "
                Else
                    Exit For
                End If
            Next
            ' The Tag keeps the raw name, leading spaces included. Other handlers trim it to find
            ' the element, and the Text is then replaced with the display label.
            sprNotes_Sheet1.Cells(intRow, 0).Tag = strElementName
            ' A row whose element matches strSearchedElement is painted yellow and noted, so the
            ' cursor can be moved to it after loading.
            If strSearchedElement = strElementName.Trim Then
                sprNotes_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                lngRow = intRow
            End If
            sprNotes_Sheet1.Cells(intRow, 0).Text = GetLabel(strElementName.Trim, strIndentation, False)
            ' Appends the mandatory marker when dtMandatory has a row for the element. The name is
            ' quoted inside the filter, so a name containing an apostrophe would break that filter
            ' expression.
            If dtMandatory.Select("ElementName ='" & strElementName.Trim & "'").Length > 0 Then
                sprNotes_Sheet1.Cells(intRow, 0).Text = sprNotes_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprNotes_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next
        ' Any other report type leaves the title unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblTangibleAssets.Text = lblTangibleAssets.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblTangibleAssets.Text = lblTangibleAssets.Text & " ( Consolidated )"
        End If

        ' Values load only after the labels and Tags are set, because the load and save routines
        ' rely on those Tags.
        LoadTangibleAssets()
        If lngRow <> -1 Then
            ' Column 1, the current-year value, becomes active on the searched row.
            sprNotes_Sheet1.SetActiveCell(lngRow, 1)
        End If

        ' When another workstation already holds the form, Save and Delete are turned off and the
        ' user is named in red. Otherwise this instance records itself as the holder.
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

Check:
        Exit Sub
ErrHand:
        Call LogError(Err.Description, "frmTangibleAssets_Load")
        Resume Check

    End Sub
   
    Private Sub sprNotes_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.EditChange
        ' Any keystroke in the sheet counts as a change, even one that leaves the value as it was.
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                ' Only PeachPuff cells in columns 1 and 2 mirror their text into txtNotetext,
                ' where longer text can be edited and then written back with btnRefresh.
                If sprNotes_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 1).Text
                End If
            Case 2
                If sprNotes_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprNotes_Sheet1.Cells(e.Row, 2).Text
                End If

        End Select
    End Sub
    Private Sub sprNotes_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprNotes.EnterCell
        Dim strElement As String
        If e.Row <> -1 Then
            strElement = ""
            ' Column 0's Tag holds the untrimmed element name set at load; an empty Tag skips the
            ' rule and definition lookups.
            strElement = sprNotes_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strElement <> "" Then
                txtRule.Text = LoadRule(strElement, False, "TangibleAssets")
                txtDefination.Text = LoadLabelDefination(strElement, False)
            End If
            ' txtNotetext is cleared on every cell entry, so it shows text only while a PeachPuff
            ' value cell is active.
            txtNotetext.Text = ""

            Select Case sprNotes_Sheet1.ActiveColumnIndex
                Case 1
                    If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Text
                    End If
                Case 2
                    If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Text
                    End If
            End Select
        End If
    End Sub
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title is the form caption followed directly by "For F.Y." and the year.
        PrintSpreadSheet(sprNotes, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes attach only to value cells; column 0 holds labels.
        If sprNotes_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            lblElementName.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 is the current year (strFY) and column 2 the previous year
            ' (strPreviousYear). Any other column keeps the FY label from the last use.
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' The footnote text is stored in the cell's Note property, so it is saved along with
            ' the sheet.
            txtFootNote.Text = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Writes to whichever cell is active now, which is expected to be the cell that opened the
        ' footnote box.
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = Me.txtFootNote.Text
        grpFootNote.Visible = False
        Me.blnDataChange = True
    End Sub
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        Me.blnDataChange = True
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub
    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ' Only LightCyan cells hold disclosure text; their Value is loaded as RTF into
        ' frmDisclosure, with the title naming the year of the column.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            If sprNotes_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strFY
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprNotes_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ErrHand
        ' Anything other than Yes cancels before the database is touched.
        If MsgBox("Do you want to delete All Data saved in the " & Me.lblTangibleAssets.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Deletes every YearDetail for the current company, FY and report type from all three
        ' tables, so both years' saved data goes.
        StrSql = "Delete From [NotesTangibleAssetsFY12] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.ExecuteNonQuery()

        StrSql = "Delete From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd3 As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd3.Parameters.AddWithValue("@FY", If(strFY, ""))

        cmd3.ExecuteNonQuery()

        StrSql = "Delete From [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString
        Dim cmd2 As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd2.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd2.ExecuteNonQuery()

        ' Clears data only, from column 1 to the last column, so the column-0 labels and the
        ' formatting remain.
        sprNotes_Sheet1.ClearRange(0, 1, sprNotes_Sheet1.RowCount, sprNotes_Sheet1.ColumnCount - 1, True)

        ClearSpread1(sprTangibleAssets_Sheet1, 0)
        ClearSpread1(sprTangibleAdditionalInfo_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
Check:
        Exit Sub
ErrHand:
        Call LogError(Err.Description, "frmNoteYangibleAssets - btnDelete_Click")
        Resume Check
    End Sub
    Private Sub sprNotes_Sheet1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprNotes.KeyDown
        Dim r As Integer = sprNotes_Sheet1.ActiveRowIndex
        Dim c As Integer = sprNotes_Sheet1.ActiveColumnIndex
        If (e.KeyCode = System.Windows.Forms.Keys.Delete) Or (e.KeyCode = System.Windows.Forms.Keys.Escape) Then
            ' Delete or Escape empties the active cell only when it is selected and not locked.
            ' Formula or locked cells keep their text.
            If (sprNotes_Sheet1.IsSelected(r, c)) And (Not sprNotes_Sheet1.Cells(r, c).Locked) Then
                sprNotes_Sheet1.Cells(r, c).ResetText()
            End If
        End If
    End Sub
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        ' Only PeachPuff cells take text back from txtNotetext, and only those writes count as a
        ' change.
        If sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprNotes_Sheet1.Cells(sprNotes_Sheet1.ActiveRowIndex, sprNotes_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    Private Sub btnsubmit_Click(sender As Object, e As EventArgs) Handles btnsubmit.Click
        ' The visible sheet decides which save runs. The additional-information sheet wins when
        ' both are shown.
        If sprTangibleAdditionalInfo.Visible = True Then
            SaveTangibleAssetAdditionalInfo()
        Else
            SaveTangibleAssetDetails()
        End If
    End Sub
    Private Sub SaveTangibleAssetAdditionalInfo()
        On Error GoTo ErrHand
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim intRow As Integer
        ' blnSaved stays False unless every step below succeeds. The message at Check reads it on
        ' both the normal path and the error path.
        blnSaved = False
        ' Existing rows for this company, FY, YearDetail (from lblFY) and report type are removed
        ' first, so the save replaces them instead of adding to them.
        StrSql = "Delete From [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Where CompanyID=" & intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & intNatureOfReport.ToString
        Dim cmd5 As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd5.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd5.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        cmd5.ExecuteNonQuery()
        ' The same filter now matches no rows. The query gives an empty table with the right
        ' columns, which the command builder below can use to make its INSERT.
        StrSql = "Select * From [Notes - Tangible assets - DisclosureOfAdditionalInformationTangibleAssets] Where CompanyID=" & intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & intNatureOfReport.ToString
        da = New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY.Text)
        da.Fill(ds, "Tangible")
        dt = ds.Tables("Tangible")


        ' One database row is added for each sheet row up to the last non-empty row, including
        ' blank rows inside that range.
        For intRow = 0 To sprTangibleAdditionalInfo_Sheet1.NonEmptyRowCount - 1

            dr = dt.NewRow
            dr("CompanyID") = intCompanyID
            dr("FY") = strFY
            dr("YearDetail") = lblFY.Text
            dr("ReportType") = intNatureOfReport
            dr("ClassesOfTangibleAssetsAxis") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 0).Text
            dr("MemberName") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 1).Text
            dr("SubClassesOfTangibleAssetsAxis") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 2).Text
            dr("DepreciationMethodTangibleAssets") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 3).Text
            ' A non-empty depreciation method or rate gets LineBorderOriginalCell, putting back
            ' the plain border on cells that now hold a value.
            If dr("DepreciationMethodTangibleAssets") <> "" Then
                sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 3).Border = LineBorderOriginalCell
            End If
            dr("UsefulLivesOrDepreciationRatesTangibleAssets") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 4).Text
            If dr("UsefulLivesOrDepreciationRatesTangibleAssets") <> "" Then
                sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 4).Border = LineBorderOriginalCell
            End If
            dr("DescriptionOfJustificationForUsingHigherRatesOfDepreciationThanPrescribedRate") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 5).Text
            dr("ExplanationOfBasisForRevaluationOnSystematicBasis") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 6).Text
            dr("ExplanationOfRevaluationMethodsTangibleAssets") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 7).Text
            dr("NatureOfIndicesUsedInRevaluation") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 8).Text
            dr("YearOfAppraisalMade") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 9).Text
            dr("DescriptionOfWhetherIndependentValuerWasUsedForValuationOfTangibleAssets") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 10).Text
            dr("AdditionalDepreciationOnRevaluedAmountOfTangibleAssetsDisclosedSeparatelyIfMaterial") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 11).Text
            dr("TangibleAssetsCarryingAmountOfAssetsRetiredFromActiveUse") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 12).Text
            ' Blank cells in columns 13 and 14 store an empty string; filled cells store the cell
            ' Value instead of its display Text.
            If sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 13).Text.Trim = "" Then
                dr("AmountOfReductionOrIncreaseToTangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 13).Text.Trim
            Else
                dr("AmountOfReductionOrIncreaseToTangibleAssetsDueToRevaluationOfAssetsOrReductionOfCapitalAsApplicableExplanatoryTextBlock") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 13).Value
            End If
            If sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 14).Text.Trim = "" Then
                dr("DateOfSuchReductionOrIncreaseToTangibleAssetsExplanatoryTextBlock") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 14).Text.Trim
            Else
                dr("DateOfSuchReductionOrIncreaseToTangibleAssetsExplanatoryTextBlock") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 14).Value
            End If
            dr("DescriptionOfExistenceOfRestrictionsOnTitleTangibleAssets") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 15).Text
            dr("TangibleAssetsPurchasedOnHirePurchase") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 16).Text
            dr("TangibleAssetsJointlyOwnedByEnterpriseAndAccountedForOnProRataBasis") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 17).Text
            dr("ExpenditureIncurredOnAccountOfTangibleAssetsInCourseOfConstructionOrAcquisition") = sprTangibleAdditionalInfo_Sheet1.Cells(intRow, 18).Text
            dt.Rows.Add(dr)

        Next
        Dim cmd1 As New SqlClient.SqlCommandBuilder
        ' The builder makes an INSERT from the select command, and da.Update then sends every
        ' newly added row.
        cmd1 = New SqlClient.SqlCommandBuilder(da)
        da.Update(dt)

        blnSaved = True
Check:
        ' Both the normal path and the error path reach this message, so the user always learns
        ' the result.
        If blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
        Exit Sub
ErrHand:
        Call LogError(Err.Description, "frmNotesTangibleAssets-SaveTangibleAssetAdditionalInfo")
        Resume Check
    End Sub
End Class
