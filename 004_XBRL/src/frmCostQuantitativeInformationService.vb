' Windows form for viewing, editing, saving, deleting and validating one grid table of
' quantitative service data, with a label column 0 and one data column per member. On load, column
' 0 arrives holding raw element names indented with leading spaces. Each name is kept in the cell
' Tag and replaced by a display label, then XBRLCostAudit fills in saved values for the selected
' year. Edits from the grid, combo editors, footnotes and column menu commands set blnDataChange;
' Save clears it only on success, and FormClosing checks it to offer a save. Shared state (strFY,
' intCompanyID, intNatureOfReport, cnDraleTix) supplies company, year and report type, and
' GetFormStatus/setFormStatus/deleteFormStatus make the form read-only when it is already open
' elsewhere.
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread.CellType
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread
Imports System.Windows.Forms
Imports System.Data

Public Class frmCostQuantitativeInformationService

    ''' <summary>
    ''' Year shown in the group title; Load sets it to strFY, and the button handler below switches
    ''' it between the current and previous year.
    ''' </summary>
    Dim DiscloserFY As String
    'To find the changed data
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' Uses the default instance of the main form, so this form always opens as an MDI child
        ' inside that window.
        Me.MdiParent = frmMainForm
    End Sub

    Private Sub sprQuantitativeInformationofProduct_ButtonClicked(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs)
        ' Button column 1 selects the current financial year and column 2 the previous one; any
        ' other column leaves DiscloserFY unchanged.
        Select Case e.Column
            Case 1
                DiscloserFY = strFY
            Case 2
                DiscloserFY = strPreviousYear
        End Select

        'Check whether user clicked on button
        Select Case e.Row
            Case 1
                Select Case e.Column
                    Case 1, 2
                End Select
        End Select


    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' Saves the sheet under the current year strFY together with the year picked in cboFY; the
        ' shared flag blnSaved is read right after the call to report the outcome.
        XBRLCostAudit.SaveVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, strFY, cboFY.Text, "Cost - QuantitativeInformationofServiceDetails2015", 1)
        If blnSaved Then
            ' The change flag is cleared only on success, so after a failed save the closing
            ' prompt still offers to save.
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostQuantitativeInformationService_ btnSave_Click")
        Resume L0
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
            ' The shared connection is reopened only when closed or broken, so an already open
            ' connection is reused as is.
            If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
                cnDraleTix = New SqlConnection(strRegConnectionString)
                cnDraleTix.Open()
            End If
            StrSql = "Delete From " & _
                    "[Cost - QuantitativeInformationofServiceDetails2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cmdTP As New SqlCommand(StrSql, cnDraleTix)
            cmdTP.Parameters.AddWithValue("@CompanyID", intCompanyID)
            cmdTP.Parameters.AddWithValue("@FY", strFY)
            cmdTP.Parameters.AddWithValue("@ReportType", intNatureOfReport)
            cmdTP.ExecuteNonQuery()

            ' Empties the grid and hides the loaded-from-save label so the screen matches the now
            ' empty table.
            Call ClearSpread(sprProductOrActivityGroup_Sheet1)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostQuantitativeInformationService - btnDelete_Click")
        Resume L0
    End Sub


    Private Sub frmCostQuantitativeInformationService_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts only when there are unsaved edits and Save is enabled; in read-only mode (form
        ' open elsewhere) Save is disabled, so no prompt appears.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Releases the open-form registration on every close, whether or not the user saved.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostQuantitativeInformationService_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True

        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        ' CByte raises an error for a shared colour value outside 0–255; the handler at L1 then
        ' logs it and skips the rest of Load.
        Me.BackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
        sprProductOrActivityGroup_Sheet1.GrayAreaBackColor = Me.BackColor

        Dim i As Integer
        Dim j As Integer
        Dim strData As String
        Dim BlankSpace As String = ""
        Dim intSearchedRowIndex As Integer

        cboFY.Items.Clear()
        cboFY.Items.Add(strFY)
        cboFY.Items.Add(strPreviousYear)

        intSearchedRowIndex = -1

        ' For each row, the leading spaces of the raw element name become the indent passed to
        ' GetLabel. For example, "  Revenue" gives BlankSpace = two spaces and looks up "Revenue".
        For i = 0 To sprProductOrActivityGroup_Sheet1.NonEmptyRowCount - 1
            BlankSpace = ""
            strData = sprProductOrActivityGroup_Sheet1.Cells(i, 0).Text

            For j = 0 To strData.Length - 1
                If strData.Substring(j, 1) = " " Then
                    BlankSpace = BlankSpace & " "
                Else
                    Exit For
                End If
            Next
            ' The raw name must be stored in Tag before Text is overwritten with the label,
            ' because EnterCell later reads the element name from Tag.
            sprProductOrActivityGroup_Sheet1.Cells(i, 0).Tag = strData

            'Change Color Of Searched Element to Yellow
            If strSearchedElement = strData.Trim() Then
                sprProductOrActivityGroup_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intSearchedRowIndex = i
            End If
            ' Element names whose taxonomy DataType is monetaryItemType are drawn in maroon; names
            ' missing from dtTaxonomyCost keep their default colour.
            If dtTaxonomyCost.Select("ElementName='" & strData.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strData.Trim & "'")(0)("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprProductOrActivityGroup_Sheet1.Cells(i, 0).ForeColor = Color.Maroon
                End If
            End If


            sprProductOrActivityGroup_Sheet1.Cells(i, 0).Text = GetLabel(strData.Trim, BlankSpace, True)

            ' Rows listed in dtMandatoryCost get " -  (Mandatory)" appended after the label.
            If dtMandatoryCost.Select("ElementName ='" & strData.Trim & "'").Length > 0 Then
                sprProductOrActivityGroup_Sheet1.Cells(i, 0).Text = sprProductOrActivityGroup_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
            End If

        Next i

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        If intSearchedRowIndex <> -1 Then
            ' Column 1 is the first data column, so the cursor lands on the value cell beside the
            ' searched label.
            sprProductOrActivityGroup_Sheet1.SetActiveCell(intSearchedRowIndex, 1)
        End If

        'Check This Form Is Opened or not
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprProductOrActivityGroup.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprProductOrActivityGroup.Enabled = True
        End If

        ' Changing the index from -1 (the items were just cleared) raises
        ' cboFY_SelectedIndexChanged, which clears the grid and loads the year in cboFY.Text.
        cboFY.SelectedIndex = 0

        '*************************************************
        'Quantitative Information Of Product Or Activity Group
        '*************************************************
        grpProductOrActivityGroup.Visible = True
        grpProductOrActivityGroup.BringToFront()
        ' The title shows the year loaded below, strFY.
        DiscloserFY = strFY
        grpProductOrActivityGroup.Text = "Quantitative Information Of Product Or Activity Group  For FY : " & DiscloserFY
        ' Sizes the group 180 pixels shorter than the main form and the grid 80 pixels shorter
        ' than the group.
        grpProductOrActivityGroup.Height = frmMainForm.Height - 180
        sprProductOrActivityGroup.Height = grpProductOrActivityGroup.Height - 80

        Call ClearSpread(sprProductOrActivityGroup_Sheet1)
        XBRLCostAudit.LoadVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, strFY, "Cost - QuantitativeInformationofServiceDetails2015", 1)
        ' blnLoadFromSave is checked right after the load call, so the label reflects whether this
        ' load found saved data.
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostQuantitativeInformationService_Load")
        Resume L0
    End Sub


    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' Stores the footnote text as the Note of the active cell; the Note is kept with the cell
        ' instead of being written into its value.
        sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Removes the Note from the active cell, using the same active row and column as btnOk.
        sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The user must confirm first. After that, only cells coloured PeachPuff accept the text;
        ' for any other cell the handler exits silently.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then Exit Sub
        If sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).BackColor <> Color.PeachPuff Then Exit Sub
        sprProductOrActivityGroup_Sheet1.Cells(sprProductOrActivityGroup_Sheet1.ActiveRowIndex, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
    End Sub
    Private Sub sprProductOrActivityGroup_Advance(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprProductOrActivityGroup.Advance

        Dim j As Short

        ' AdvanceNext means the user moved past the last column. The sheet then grows by one
        ' column, and column 1 (data plus formatting) is copied into it as a template. For
        ' example, with 3 columns the new column 3 copies column 1 and takes its width and header
        ' label from column 2.
        If e.AdvanceNext Then
            sprProductOrActivityGroup_Sheet1.ColumnCount = sprProductOrActivityGroup_Sheet1.ColumnCount + 1
            sprProductOrActivityGroup_Sheet1.CopyRange(0, 1, 0, sprProductOrActivityGroup_Sheet1.ColumnCount - 1, sprProductOrActivityGroup_Sheet1.RowCount, 1, False)
            sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Width = sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 2).Width
            sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Label = sprProductOrActivityGroup_Sheet1.Columns(sprProductOrActivityGroup_Sheet1.ColumnCount - 2).Label
            ' The copy also brought column 1's values, so every row of the new column is blanked,
            ' leaving only cell types and formatting.
            For j = 0 To sprProductOrActivityGroup_Sheet1.RowCount - 1

                sprProductOrActivityGroup_Sheet1.Cells(j, sprProductOrActivityGroup_Sheet1.ColumnCount - 1).Text = ""
            Next
        End If 'if e.advancenext

        ' Recounts the columns that hold data after every advance, whether or not a column was
        ' added, and stores the count in shared state.
        intSpreadColumnCount = XBRLCostAudit.CheckTotalNoOfColumnWithData(sprProductOrActivityGroup_Sheet1)

    End Sub

    Private Sub cboFY_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFY.SelectedIndexChanged
        ' Clears the grid before loading so nothing shown for the previously selected year
        ' remains; unsaved edits are discarded without a prompt.
        Call ClearSpread(sprProductOrActivityGroup_Sheet1)

        XBRLCostAudit.LoadVerticleSpreadSubTableDetail(sprProductOrActivityGroup_Sheet1, cboFY.Text, "Cost - QuantitativeInformationofServiceDetails2015", 1)

    End Sub

    Private Sub sprProductOrActivityGroup_CellDoubleClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductOrActivityGroup.CellDoubleClick

        'Open Excel Sheet
        If e.Column = 0 Then Exit Sub

        XBRLCostAudit.LoadExcelData(sprProductOrActivityGroup_Sheet1, e.Row, e.Column)

    End Sub

    Private Sub sprProductOrActivityGroup_Change(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprProductOrActivityGroup.Change
        blnDataChange = True
    End Sub
    
    Private Sub sprProductOrActivityGroup_EditChange(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductOrActivityGroup.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        ' The note box mirrors the cell only when the whole row uses a text cell type; for numeric
        ' or combo rows it stays empty.
        If TypeOf sprProductOrActivityGroup_Sheet1.Rows(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprProductOrActivityGroup_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprProductOrActivityGroup_EnterCell(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProductOrActivityGroup.EnterCell
        Dim strData As String = ""
        ' A row of -1 means no real row was entered, so nothing is looked up.
        If e.Row <> -1 Then
            'fetching Business rule from database by element name
            strData = sprProductOrActivityGroup_Sheet1.Cells.Get(e.Row, 0).Tag.Trim
            If strData <> "" Then

                txtRule.Text = LoadRule(strData, True, "[100341] Quantitative information of service")
                txtDefination.Text = LoadLabelDefination(strData, True)

            End If

            txtNotetext.Text = ""
            If TypeOf sprProductOrActivityGroup_Sheet1.Rows(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
                txtNotetext.Text = sprProductOrActivityGroup_Sheet1.Cells(e.Row, e.Column).Text
            End If
        End If

    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title combines the form caption with the year shown in cboFY.
        PrintSpreadSheet(sprProductOrActivityGroup, Me.Text & "For F.Y." & cboFY.Text, "GalreRen XBRL")
    End Sub


    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim row As Integer
        Dim Col As Integer
        Dim count As Integer = 0 ''Count for Repeating Missing Values 


        ' count is reset for each column. With 26 non-empty rows and column 1 entirely "" or
        ' "0.000", count reaches 26 and the loop stops.
        For Col = 1 To sprProductOrActivityGroup_Sheet1.NonEmptyColumnCount - 1
            count = 0
            For row = 0 To sprProductOrActivityGroup_Sheet1.NonEmptyRowCount - 1
                If sprProductOrActivityGroup_Sheet1.Cells(row, Col).Text = "" Or _
                            sprProductOrActivityGroup_Sheet1.Cells(row, Col).Text = "0.000" Then
                    count = count + 1
                End If
            Next 'For Rows
            ' Stops at the first column in which every non-empty row is blank or "0.000", so count
            ' then equals the row count.
            If count = sprProductOrActivityGroup_Sheet1.NonEmptyRowCount Then
                Exit For
            End If
        Next

        ' This message appears when a column among 1 to NonEmptyColumnCount-1 is wholly blank or
        ' zero. It also appears when there are no rows: with NonEmptyColumnCount of 1 or less the
        ' loop never runs, count stays 0, and the check holds only if NonEmptyRowCount is 0.
        If count = sprProductOrActivityGroup_Sheet1.NonEmptyRowCount Then
            MsgBox("Please Enter Data and then Validate")
            Exit Sub
        End If


        If blnValidateData = True Then
            ' When a previous validation is pending, column 4 of the selected validation row gives
            ' a row index; that row's label cell on ActiveSheet is tinted light blue (192,192,255)
            ' before the validation window is closed and reset.
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()
        ValidationRow = 0
        ' Column 1 absorbs the width of column 2 and column 2 is hidden. The Else branch below
        ' subtracts the same width and shows column 2 again, so the net width is unchanged when
        ' members exist.
        frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width + frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = False
        frmValidation.Label2.Visible = False
        frmValidation.Label1.Visible = False

        ' A NonEmptyColumnCount of 1 means only the label column holds anything, so the table is
        ' reported as a single mandatory-table error without running the full validation.
        If sprProductOrActivityGroup_Sheet1.NonEmptyColumnCount = 1 Then
            ' The validation sheet is grown by one row when ValidationRow has reached its end, so
            ' the write below stays in range.
            If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then frmValidation.sprvalidation_Sheet1.RowCount = frmValidation.sprvalidation_Sheet1.RowCount + 1
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel("ProductOrActivityGroupTable", "", True)
            frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "This Table is mandatory in case Yes is selected in 'WhetherProductOrActivityGroupCoveredUnderCostAudit' in any member in '[100320] Product or activity group'."
            frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
            ValidationRow = ValidationRow + 1
            frmValidation.Show()
            frmValidation.BringToFront()
            Exit Sub
        Else
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Visible = True
            frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width = frmValidation.sprvalidation_Sheet1.Columns.Get(1).Width - frmValidation.sprvalidation_Sheet1.Columns.Get(2).Width
            frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"

            frmValidation.Label2.Visible = False
            frmValidation.Label1.Visible = True

            '*************************************************
            'Quantitative Information Of Product Or Activity Group
            '*************************************************
            XBRLCostAudit.ValidateCostAuditReport(sprProductOrActivityGroup_Sheet1)
        End If
        frmValidation.Show()
        frmValidation.BringToFront()

    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Index 2 or more protects column 0 (labels) and column 1 (the template copied by the
        ' Advance handler); the check on the active control limits removal to when the grid has
        ' focus.
        If sprProductOrActivityGroup_Sheet1.ActiveColumnIndex >= 2 Then
            If Me.ActiveControl.Equals(sprProductOrActivityGroup) = True Then
                sprProductOrActivityGroup_Sheet1.ActiveColumn.Remove()
                blnDataChange = True
            End If
        End If
    End Sub


    Private Sub ClearToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearToolStripMenuItem.Click
        ' Index 1 or more keeps the label column from ever being cleared.
        If sprProductOrActivityGroup_Sheet1.ActiveColumnIndex >= 1 Then
            ClearSpreadColumn(sprProductOrActivityGroup_Sheet1, sprProductOrActivityGroup_Sheet1.ActiveColumnIndex)
            blnDataChange = True

        End If


    End Sub


    Private Sub ClearSpreadColumn(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)

        Dim i As Integer

        ' Only rows up to NonEmptyRowCount are blanked; k defaults to 0, which would be the label
        ' column.
        For i = 0 To Spread.NonEmptyRowCount - 1
            Spread.Cells(i, k).Text = ""
        Next

    End Sub

    Private Sub sprProductOrActivityGroup_ComboCloseUp(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductOrActivityGroup.ComboCloseUp
        On Error GoTo L1
        blnDataChange = True
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostQuantitativeInformationService_sprProductOrActivityGroup_ComboCloseUp")
        Resume L0
    End Sub

    Private Sub btnViewChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewChange.Click
        ' The button caption holds the current mode: "Large View" means the small layout is
        ' showing, and clicking switches to the large one. Both sizes keep the grid about 30
        ' pixels narrower than the group.
        If btnViewChange.Text = "Large View" Then
            grpProductOrActivityGroup.Width = 1050
            grpProductOrActivityGroup.Height = 550
            sprProductOrActivityGroup.Width = 1020
            sprProductOrActivityGroup.Height = 510

            btnViewChange.Text = "Small View"
            grpProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.BringToFront()
        Else
            grpProductOrActivityGroup.Width = 800
            grpProductOrActivityGroup.Height = 510
            sprProductOrActivityGroup.Width = 770
            sprProductOrActivityGroup.Height = 460

            btnViewChange.Text = "Large View"
            grpProductOrActivityGroup.Refresh()
            grpProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.BringToFront()
            sprProductOrActivityGroup.Refresh()
        End If
    End Sub

    Private Sub sprProductOrActivityGroup_CellClick(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductOrActivityGroup.CellClick

    End Sub

    Private Sub lnProductGroup_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked

        On Error Resume Next
        ' Opens a fixed document address in a browser started from a fixed path; On Error Resume
        ' Next means a missing browser fails with no message.
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus)


    End Sub
End Class
