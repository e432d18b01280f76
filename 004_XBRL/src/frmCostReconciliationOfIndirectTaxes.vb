''' <summary>
''' Shows a grid of indirect-tax reconciliation elements for the current company, financial year and
''' report type, and lets the user load, save, delete, print and validate its values. On load,
''' column 0 of each non-empty row holds an element name. That name is copied into the cell Tag and
''' the visible text is replaced by a label, so later handlers such as EnterCell and validation read
''' the element name from Tag, not from the text. The blnDataChange flag links footnote edits to the
''' save prompt shown on closing. A shared form-status record marks the form as open; if it is
''' already set on load, save and delete are disabled and a warning is shown.
''' </summary>
Public Class frmCostReconciliationOfIndirectTaxes
    Dim DiscloserFY As String
    Dim blnDataChange As Boolean
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The form is made an MDI child of the main form as soon as it is built, before Load runs.
        MdiParent = frmMainForm
    End Sub


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Any error is logged and the handler leaves through L0 without raising it further.
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub

        ' The shared connection is replaced and reopened only when Closed or Broken; a connection
        ' in any other state is used as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        StrSql = "Delete From [Cost - ReconciliationOfIndirectTaxesDetails] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        ' If(strFY, "") turns a Nothing year into an empty string, so the parameter always carries
        ' a value.
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmd.ExecuteNonQuery()
        ' The grid is cleared only after the delete succeeds; if ExecuteNonQuery throws, control
        ' jumps to L1 and the sheet keeps its values.
        ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostReconciliationOfIndirectaxes - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title joins the form caption, the literal "For F.Y." and the year with no
        ' separating spaces.
        PrintSpreadSheet(sprTypeOfIndirectTaxesOfCompany, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' This writes to the same table that Load reads and Delete clears, passing the current
        ' year for both year arguments.
        SaveVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, strFY, "Cost - ReconciliationOfIndirectTaxesDetails", 1)
        ' The change flag is cleared only when blnSaved reports success.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If
L0:     Exit Sub
' On an error the change flag stays set, so closing the form will still offer to save.
L1:     LogError(Err.Description, "frmCostReconciliationOfIndirectaxes_ btnSave_Click")
        Resume L0

    End Sub

    Private Sub frmCostReconciliationOfIndirectTaxes_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' btnSave is disabled when Load found the form already open elsewhere, so in that case no
        ' save prompt is shown.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            ' The save handler is called directly, and the close goes ahead whatever the save
            ' result is, because e.Cancel is never set.
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then btnSave_Click(sender, e)
        End If
        ' The open-form record for this form name is released on every close.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostReconciliationOfIndirectaxes_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        Me.lblFormName.Width = frmMainForm.Width
        Me.lblFillFrom.Width = frmMainForm.Width
        Me.lblstatus.Width = frmMainForm.Width
        Me.lblstatus.Location = New Point(0, Me.lblstatus.Location.Y)
        ' CType to Byte throws for a colour value outside 0 to 255; the error handler then logs it
        ' and the rest of Load is skipped.
        Me.BackColor = Color.FromArgb(CType(intRed, Byte), CType(intGreen, Byte), CType(intBlue, Byte))
        Me.sprTypeOfIndirectTaxesOfCompany_Sheet1.GrayAreaBackColor = Me.BackColor
        Dim i As Integer, j As Integer
        Dim TagName As String
        Dim strPriorText As String = ""

        'Search

        Dim FirstElementRow As Integer = -1
        For i = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount - 1
            strPriorText = ""
            TagName = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text
            ' Leading spaces are counted until the first other character. For "  Duties" this
            ' gives strPriorText = "  ", which is passed to GetLabel with the trimmed name.
            For j = 0 To TagName.Length - 1
                If Not TagName.Substring(j, 1) = " " Then Exit For
                strPriorText = strPriorText & " "
            Next
            ' The raw name is kept in Tag because the cell text is overwritten with the label two
            ' lines below.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Tag = TagName
            ' If several rows match the searched element, each is highlighted, and FirstElementRow
            ' ends up holding the last match.
            If strSearchedElement = TagName.Trim Then sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).BackColor = Color.Yellow : FirstElementRow = i
            ' Monetary elements are coloured maroon; the DataType comparison ignores case because
            ' both sides are lowercased.
            If dtTaxonomyCost.Select("ElementName='" & TagName.Trim & "'").Length > 0 AndAlso dtTaxonomyCost.Select("ElementName='" & TagName.Trim & "'")(0)("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).ForeColor = Color.Maroon
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text = GetLabel(TagName.Trim, strPriorText, True)
            ' An element found in the mandatory table gets " -  (Mandatory)" added after its
            ' label.
            If dtMandatoryCost.Select("ElementName ='" & TagName.Trim & "'").Length > 0 Then sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
        Next

        ' Only the Standalone and Consolidated values add a suffix; any other report type leaves
        ' the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        ' Focus moves to value column 1 of the matched row, not to the label column.
        If Not FirstElementRow = -1 Then sprTypeOfIndirectTaxesOfCompany_Sheet1.SetActiveCell(FirstElementRow, 1)

        'End Search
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

        ' The grid is cleared before loading, so values from an earlier state cannot remain in
        ' cells that have no saved data.
        ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)

        LoadVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, "Cost - ReconciliationOfIndirectTaxesDetails", 1)

        If blnLoadFromSave = True Then lblFillFrom.Visible = True Else lblFillFrom.Visible = False
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostReconciliationOfIndirectaxes_Load")
        Resume L0
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote is stored as the Note of whichever cell is active, and the change flag
        ' makes closing offer a save.
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel hides the footnote box without changing the note or the change flag.
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' The text is assigned only if the user did not press Cancel and the active cell's
        ' background is PeachPuff; any other cell is left as it is without a message. The change
        ' flag is not set here.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel) <> MsgBoxResult.Cancel AndAlso sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.CellDoubleClick
        ' Column 0 holds labels, so double-clicks there are ignored.
        If Not e.Column = 0 Then
            LoadExcelData(sprTypeOfIndirectTaxesOfCompany_Sheet1, e.Row, e.Column)
        End If
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.EnterCell
        ' A row index of -1 is skipped, and an empty Tag exits before any rule lookup.
        If e.Row = -1 Then Exit Sub
        Dim ElementName As String = ""
        ElementName = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, 0).Tag.Trim
        If ElementName = "" Then Exit Sub
        ' Rules are looked up with a fixed section name for this schedule.
        txtRule.Text = LoadRule(ElementName, True, "[100420] Reconciliation of indirect taxes")
        txtDefination.Text = LoadLabelDefination(ElementName, True)
    End Sub

    Private Sub btnViewChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewChange.Click
        ' The button caption records the current size: "Large View" means the small layout is
        ' showing and the click enlarges it.
        If btnViewChange.Text = "Large View" Then
            grpTypeOfIndirectTaxes.Width = 1050
            grpTypeOfIndirectTaxes.Height = 550
            sprTypeOfIndirectTaxesOfCompany.Width = 1020
            sprTypeOfIndirectTaxesOfCompany.Height = 510
            btnViewChange.Text = "Small View"
            grpTypeOfIndirectTaxes.BringToFront()
            sprTypeOfIndirectTaxesOfCompany.BringToFront()
        Else
            grpTypeOfIndirectTaxes.Width = 800
            grpTypeOfIndirectTaxes.Height = 510
            sprTypeOfIndirectTaxesOfCompany.Width = 770
            sprTypeOfIndirectTaxesOfCompany.Height = 460
            btnViewChange.Text = "Large View"
            grpTypeOfIndirectTaxes.Refresh()
            grpTypeOfIndirectTaxes.BringToFront()
            sprTypeOfIndirectTaxesOfCompany.Refresh()
            sprTypeOfIndirectTaxesOfCompany.BringToFront()
        End If
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidateData.Click
        ActiveSheet = sprTypeOfIndirectTaxesOfCompany_Sheet1
        If blnValidateData = True Then
            ' Column 4 of the selected validation row holds a row index of this sheet, written
            ' further down, so that row's label cell is tinted lavender before the list is
            ' rebuilt.
            ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        frmValidation.Close()

        Dim r, c As Integer
        Dim introw As Integer = 0
        Dim arrcol(5) As Integer

        ' Each value column with at least one filled cell, outside rows 0, 5, 9, 10, 11, 16, 18
        ' and 20, is recorded in arrcol. Inner Exit For moves on at the first hit. For example,
        ' data only in columns 1 and 3 gives arrcol(0)=1, arrcol(1)=3 and introw=2.
        For c = 1 To sprTypeOfIndirectTaxesOfCompany_Sheet1.ColumnCount - 1
            For r = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount - 1
                Select Case r
                    Case 0, 5, 9, 10, 11, 16, 18, 20
                        Continue For
                End Select
                If sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(r, c).Text <> "" Then
                    arrcol(introw) = c
                    introw = introw + 1
                    Exit For
                End If
            Next
        Next
        If introw = 0 Then
            MsgBox("Please Enter data and then Validate")
            GoTo L0
        End If

        frmValidation.sprvalidation_Sheet1.Columns.Get(2).Label = "Member Name"
        ValidationRow = 0
        ' r runs from 1 to introw and reads arrcol(r - 1), so each recorded column is visited
        ' once.
        For r = 1 To introw
            If arrcol(r).ToString = "" Then Exit For
            For c = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount - 1
                Dim ElementName As String = Trim(sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(c, 0).Tag)
                ' These five elements must have a value in every column that holds any data; each
                ' blank one adds a row to the validation list.
                If ElementName = "DutiesTaxesPayableByCompany" OrElse ElementName = "DutiesTaxesPaidByCompany" OrElse ElementName = "DutiesTaxesRecoveredByCompany" OrElse ElementName = "DifferenceBetweenDutiesTaxesPaidAndRecovered" OrElse ElementName = "InterestPenaltyFinesPaidByCompany" Then
                    If Trim(sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(c, arrcol(r - 1)).Text) = "" Then

                        ' The validation sheet grows by one row whenever ValidationRow passes its
                        ' current last row.
                        If ValidationRow > frmValidation.sprvalidation_Sheet1.RowCount - 1 Then
                            frmValidation.sprvalidation_Sheet1.RowCount += 1
                        End If
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 0).Text = GetLabel(ElementName, "", False)
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 1).Text = "This is Mandatory Element"
                        ' The member name is the header label of the column being checked.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 2).Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Columns.Get(arrcol(r - 1)).Label
                        ' The sheet row index is stored so the next validation click can highlight
                        ' this row.
                        frmValidation.sprvalidation_Sheet1.Cells(ValidationRow, 4).Text = c.ToString
                        frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).Height = frmValidation.sprvalidation_Sheet1.Rows.Get(ValidationRow).GetPreferredHeight()
                        ValidationRow = ValidationRow + 1
                    End If
                End If
            Next
        Next
        frmValidation.Show()
        frmValidation.BringToFront()
L0:
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.CellClick
    End Sub

End Class
