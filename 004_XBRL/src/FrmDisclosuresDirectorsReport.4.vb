' Shows the director's report disclosure elements in a spreadsheet grid and fills their saved
' values for the current company, financial year and report type. The Load handler first stores
' each row's raw element name in the first-column cell's Tag and replaces the cell text with a
' display label. The loading, cell-entry and footnote handlers later read that Tag, so this Load
' step must run before them. A shared form-status check either registers this form as open or
' makes it read-only. Footnotes live in cell Notes and are edited through a popup group box.
Option Strict Off
Partial Public Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    Private Sub FrmDisclosuresDirectorsReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any runtime error jumps to ERR1, is logged, and exits; steps after the failing line,
        ' including the lock check, are skipped.
        On Error GoTo ERR1
        frmMainForm.pnlMain.Visible = True
        lblDirectorReport.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDirecorReport_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprDisclosure_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprRelatingToEmployeeStockOptionScheme_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprRelatingToEmployeeStockPurchaseScheme_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        Dim intRow, i As Integer
        Dim strElement, strSpace As String
        strSpace = ""
        Call DRALETIX.LockFormulaFields(sprDisclosure, 1, -1)
        Dim intsrchElement As Integer = -1
        ' Counts the element's leading spaces to keep its indentation. For "  Revenue" the loop
        ' adds two spaces and stops at "R". For an all-space string it never exits early, so
        ' strSpace becomes the whole string.
        For intRow = 0 To sprDisclosure_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strElement = sprDisclosure_Sheet1.Cells(intRow, 0).Text
            For i = 0 To strElement.Length - 1
                If strElement.Substring(i, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            ' The untrimmed name goes into the Tag before Text is overwritten with the label.
            ' Every later lookup trims this Tag to recover the element name.
            sprDisclosure_Sheet1.Cells(intRow, 0).Tag = strElement
            ' When several rows match the searched element, each is highlighted, but
            ' intsrchElement keeps the last matching row.
            If strSearchedElement = strElement.Trim Then
                sprDisclosure_Sheet1.Cells(intRow, 0).BackColor = Color.Yellow
                intsrchElement = intRow
            End If
            ' GetLabel is given the trimmed name and the indentation counted above.
            sprDisclosure_Sheet1.Cells(intRow, 0).Text = DRALETIX.GetLabel(strElement.Trim, strSpace, False)
            ' A row is flagged mandatory when dtMandatory has at least one row whose ElementName
            ' equals the trimmed name.
            If dtMandatory.Select("ElementName ='" & strElement.Trim & "'").Length > 0 Then
                sprDisclosure_Sheet1.Cells(intRow, 0).Text = sprDisclosure_Sheet1.Cells(intRow, 0).Text & " -  (Mandatory)"
                sprDisclosure_Sheet1.Cells(intRow, 0).ForeColor = Color.Blue
            End If
        Next
        ' The suffix is appended to the label's current text, so a report type outside these two
        ' cases leaves the title unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblDirectorReport.Text = lblDirectorReport.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblDirectorReport.Text = lblDirectorReport.Text & " ( Consolidated )"
        End If

        ' Must follow the loop above because the loader reads element names from the Tags set
        ' there.
        Call LoadDisclosuresDirectorReport()

        If intsrchElement <> -1 Then
            ' Column 1 is the value column, so the cursor lands on the searched element's value
            ' rather than its label.
            sprDisclosure_Sheet1.SetActiveCell(intsrchElement, 1)
        End If

        ' GetFormStatus returning True means the form is open elsewhere. Every save and delete
        ' button is then disabled and the holder's computer name is shown in red. Otherwise the
        ' form registers itself as the holder.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnSaveBusinessActivity.Enabled = False
            btnSaveChangeInPromotersShareholding.Enabled = False
            btnSaveContract.Enabled = False
            btnSaveDetailsOfIndebtednessOfCompany.Enabled = False
            btnSaveDetailsOfManagerialPersonnelsRemuneration.Enabled = False
            btnSaveDetailsOfPenaltyPunishmentCompoundingOfOffence.Enabled = False
            btnSaveDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Enabled = False
            btnSaveDetailsOfShareholdingPatternOfTop10Shareholder.Enabled = False
            btnSaveDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Enabled = False
            btnSaveDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Enabled = False
            btnSaveEmployeeStockOptionScheme.Enabled = False
            btnSaveEmployeeStockPurchase.Enabled = False
            btnSaveHoldingSubsidiary.Enabled = False
            btnSaveMaterialContract.Enabled = False
            btnSaveShareholdingPattern.Enabled = False
            btnSaveShareholdingPrometer.Enabled = False

            btnDeleteBusinessActivity.Enabled = False
            btnDeleteChangeInPromotersShareholding.Enabled = False
            btnDeleteContract.Enabled = False
            btnDeleteDetailsOfIndebtednessOfCompany.Enabled = False
            btnDeleteDetailsOfManagerialPersonnelsRemuneration.Enabled = False
            btnDeleteDetailsOfPenaltyPunishmentCompoundingOfOffence.Enabled = False
            btnDeleteDetailsOfShareholdingPatternOfDirectorsAndKeyManagerialPersonnel.Enabled = False
            btnDeleteDetailsOfShareholdingPatternOfTop10Shareholder.Enabled = False
            btnDeleteDetailsRegardingAuditorsQualificationsReservationsAdverseRemarksInAuditorsReport.Enabled = False
            btnDeleteDetailsRegardingCompanySecretaryQualificationOrObservationOrOtherRemarksInSecretarialAuditReport.Enabled = False
            btnDeleteEmployeeStockOptionScheme.Enabled = False
            btnDeleteEmployeeStockPurchase.Enabled = False
            btnDeleteHoldingSubsidiary.Enabled = False
            btnDeleteMaterialContract.Enabled = False
            btnDeleteShareholdingPattern.Enabled = False
            btnDeleteShareholdingPrometer.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            Call setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
EXIT1:
        Exit Sub
ERR1:
        LogError(Err.Description, "FrmDisclosuresDirectorsReport_Load")
        Resume EXIT1
    End Sub
    ''' <summary>
    ''' Fills column 1 of the disclosure grid from DisclosuresDirectorReport rows, matched to grid
    ''' rows by element name. It also shows lblFillFrom only when saved data was found.
    ''' </summary>
    Private Sub LoadDisclosuresDirectorReport()
        On Error GoTo ERR1
        Dim objDs As New DataSet
        Dim objDt As New DataTable
        Dim strName As String
        Dim introw As Integer
        ' Reset first so the label below reflects only this load.
        blnLoadFromSave = False

        ' Reopens the shared connection only when it is closed or broken; other states reuse it as
        ' is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Company ID and report type are concatenated as integers, while FY goes through a
        ' parameter; a Nothing strFY is sent as an empty string.
        StrSql = "Select * From DisclosuresDirectorReport Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " Order by ID"
        Dim obj As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        obj.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        obj.Fill(objDs, "DisclosuresDirectorReport")
        objDt = objDs.Tables("DisclosuresDirectorReport")
        If objDt.Rows.Count > 0 Then
            ' Runs only when saved rows exist, so an empty result leaves the grid exactly as the
            ' Load handler built it.
            For introw = 0 To sprDisclosure_Sheet1.NonEmptyRowCount - 1
                ' Value cells with the light gray (224,224,224) background are skipped and keep
                ' their content.
                If sprDisclosure_Sheet1.Cells(introw, 1).BackColor = Color.FromArgb(224, 224, 224) Then
                Else
                    strName = sprDisclosure_Sheet1.Cells(introw, 0).Tag.Trim
                    ' If several saved rows share an element name, only the first one returned by
                    ' Select is used, for both the value and the footnote.
                    If objDt.Select("ElementName ='" & strName & "'").Length > 0 Then
                        If TypeOf sprDisclosure_Sheet1.Cells(introw, 1).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                            ' A rich-text value in row 0 goes into the rtxtDisclosure editor
                            ' instead of the grid cell. Rich-text values in other rows are set as
                            ' the cell Value. Other cell types receive plain Text.
                            If introw = 0 Then
                                rtxtDisclosure.Rtf = IIf(IsDBNull(objDt.Select("ElementName ='" & strName & "'")(0)("CYAmount")), "", objDt.Select("ElementName ='" & strName & "'")(0)("CYAmount"))
                            Else
                                sprDisclosure_Sheet1.Cells(introw, 1).Value = IIf(IsDBNull(objDt.Select("ElementName ='" & strName & "'")(0)("CYAmount")), "", objDt.Select("ElementName ='" & strName & "'")(0)("CYAmount"))
                            End If
                        Else
                            sprDisclosure_Sheet1.Cells(introw, 1).Text = IIf(IsDBNull(objDt.Select("ElementName ='" & strName & "'")(0)("CYAmount")), "", objDt.Select("ElementName ='" & strName & "'")(0)("CYAmount"))
                        End If
                        ' FootNotesCY is restored into the cell Note; a DBNull becomes an empty
                        ' note.
                        sprDisclosure_Sheet1.Cells(introw, 1).Note = IIf(IsDBNull(objDt.Select("ElementName ='" & strName & "'")(0)("FootNotesCY")), "", objDt.Select("ElementName ='" & strName & "'")(0)("FootNotesCY"))
                    Else
                        ' Rows with no saved record are blanked so values left from an earlier
                        ' fill do not remain.
                        sprDisclosure_Sheet1.Cells(introw, 1).Text = ""
                        sprDisclosure_Sheet1.Cells(introw, 1).Note = ""
                    End If
                End If
            Next
            blnLoadFromSave = True
        End If
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
EXIT1:
        Exit Sub
ERR1:
        LogError(Err.Description, "FrmDisclosuresDirectorsReport_LoadDisclosuresDirectorReport")
        Resume EXIT1
    End Sub
    Private Sub BtnDetailsSave_Click(sender As Object, e As EventArgs) Handles BtnDetailsSave.Click
        On Error GoTo ERR1
        ' The message depends on the shared blnSaved flag as it stands after this call returns.
        Call SaveHoriZontalSpreadDetailsWithHeader(SprDirecorReport_Sheet1, DiscloserFY, "[DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport]", -1)
        If blnSaved Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
EXIT1:
        Exit Sub
ERR1:
        LogError(Err.Description, "PanelDirectorReport_BtnDetailSave_Click")
        Resume EXIT1
    End Sub
    ''' <summary>
    ''' Loads director signing rows into SprDirecorReport. Besides company, FY and report type, it
    ''' filters on YearDetail, taken from the text of LblFY.
    ''' </summary>
    Private Sub LoadDetailsOfDirectorsSigningBoardReport()
        On Error GoTo ERR1
        Dim objDs As New DataSet
        Dim objDt As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Select * From [DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport] Where CompanyID =" & intCompanyID.ToString & " And FY =@FY And ReportType = " & intNatureOfReport.ToString & " And YearDetail = @YearDetail Order by ID"
        Dim obj As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        obj.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        obj.SelectCommand.Parameters.AddWithValue("@YearDetail", If(Me.LblFY.Text, ""))
        obj.Fill(objDs, "DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport")
        objDt = objDs.Tables("DisclosuresDirectorReport-DetailsOfDirectorsSigningBoardReport")

        ' With no saved rows the grid is left untouched.
        If objDt.Rows.Count <= 0 Then
            Exit Sub
        End If
        For i As Integer = 0 To objDt.Rows.Count - 1
            ' Grows the grid so a blank row stays below the data. With RowCount 3, rows 0 and 1
            ' fit; at i=2 RowCount becomes 4, and at i=3 it becomes 5.
            If i >= SprDirecorReport_Sheet1.RowCount - 1 Then
                SprDirecorReport_Sheet1.RowCount = SprDirecorReport_Sheet1.RowCount + 1
            End If
            SprDirecorReport_Sheet1.Cells(i, 0).Text = IIf(IsDBNull(objDt.Rows(i)("FirstNameOfDirector")), "", (objDt.Rows(i)("FirstNameOfDirector")))
            SprDirecorReport_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(objDt.Rows(i)("MiddleNameOfDirector")), "", (objDt.Rows(i)("MiddleNameOfDirector")))
            SprDirecorReport_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(objDt.Rows(i)("LastNameOfDirector")), "", (objDt.Rows(i)("LastNameOfDirector")))
            SprDirecorReport_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(objDt.Rows(i)("DesignationOfDirector")), "", (objDt.Rows(i)("DesignationOfDirector")))
            SprDirecorReport_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(objDt.Rows(i)("DirectorIdentificationNumberOfDirector")), "", (objDt.Rows(i)("DirectorIdentificationNumberOfDirector")))
            ' DBNull becomes empty; any other value is assigned to Text as is, so dates appear as
            ' whatever text the conversion to String produces.
            SprDirecorReport_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(objDt.Rows(i)("DateOfSigningBoardReport")), "", (objDt.Rows(i)("DateOfSigningBoardReport")))
        Next
EXIT1:
        Exit Sub
ERR1:
        LogError(Err.Description, "FrmDisclosuresDirectorsReport _ LoadDetailsOfDirectorsSigningBoardReport")
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' When the user advances past the end, one row is added, so typing can continue below the last
    ''' row.
    ''' </summary>
    Private Sub SprDirecorReport_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprDirecorReport.Advance
        If e.AdvanceNext Then
            SprDirecorReport_Sheet1.RowCount = SprDirecorReport_Sheet1.RowCount + 1
        End If
    End Sub
    ''' <summary>
    ''' Shows the rule and definition for the element in the row being entered. The note text box is
    ''' filled only when the active value cell is PeachPuff-coloured.
    ''' </summary>
    Private Sub sprDisclosure_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprDisclosure.EnterCell
        If e.Row <> -1 Then
            Dim strLabelName As String = ""
            ' Reads the Tag set during Load; rows whose trimmed Tag is empty keep the previous
            ' rule and definition text.
            strLabelName = sprDisclosure_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strLabelName <> "" Then
                txtRule.Text = LoadRule(strLabelName, False, "DirectorsReport")
                txtDefination.Text = LoadLabelDefination(strLabelName, False)
            End If
            txtNotetext.Text = ""
            ' The PeachPuff checks use ActiveRowIndex and ActiveColumnIndex rather than e.Row and
            ' e.Column.
            Select Case sprDisclosure_Sheet1.ActiveColumnIndex
                Case 1
                    If sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, 1).Text
                    End If

                Case 2
                    If sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, 2).Text
                    End If
            End Select
        End If
    End Sub
    Private Sub btnPreviewPrint_Click(sender As Object, e As EventArgs) Handles btnPreviewPrint.Click
        ' The print title is the form caption followed directly by "For F.Y." and the financial
        ' year.
        Call PrintSpreadSheet(Me.sprDisclosure, Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Footnotes cannot be attached to the label column. The popup opens at a fixed position
        ' and size over the grid.
        If Me.sprDisclosure_Sheet1.ActiveColumnIndex <> 0 Then
            Me.grpFootNote.Visible = True
            Me.grpFootNote.Left = 253
            Me.grpFootNote.Top = 256
            Me.grpFootNote.Width = 510
            Me.grpFootNote.Height = 229
            Me.grpFootNote.BringToFront()
            lblElementName.Text = sprDisclosure_Sheet1.Cells(sprDisclosure_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Only column 1 sets the financial-year caption; for other columns lblFootNoteFY keeps
            ' whatever it showed before.
            If sprDisclosure_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            End If
            ' Pre-fills the editor with the active cell's current Note so the existing footnote
            ' can be edited.
            Me.txtFootNote.Text = Me.sprDisclosure_Sheet1.Cells(Me.sprDisclosure_Sheet1.ActiveRowIndex, Me.sprDisclosure_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    ''' <summary>
    ''' Writes to whichever cell is active when OK is pressed. blnDataChange marks unsaved changes.
    ''' </summary>
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.sprDisclosure_Sheet1.Cells(Me.sprDisclosure_Sheet1.ActiveRowIndex, Me.sprDisclosure_Sheet1.ActiveColumnIndex).Note = Me.txtFootNote.Text
        Me.grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        ' Clearing empties the active cell's Note and, like OK, marks the data as changed.
        Me.sprDisclosure_Sheet1.Cells(Me.sprDisclosure_Sheet1.ActiveRowIndex, Me.sprDisclosure_Sheet1.ActiveColumnIndex).Note = ""
        Me.grpFootNote.Visible = False
        blnDataChange = True
    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Cancel hides the popup without touching the Note or blnDataChange.
        Me.grpFootNote.Visible = False
    End Sub
End Class
