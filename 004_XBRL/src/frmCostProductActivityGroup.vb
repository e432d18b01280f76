' Edits the cost report's product or activity group data in two FarPoint spreads: a vertical main
' sheet whose column 0 holds element labels and column 1 their values, and a horizontal details
' grid. Load first decorates each label and keeps the raw element name in the cell Tag, then fills
' both sheets from the database and checks whether another session holds this form. Edit events
' set a shared change flag that the close handler reads to offer a save. Changes to details column
' 9 are totalled into txtTotal, whose TextChanged handler copies the total into main row 3, column
' 1. Delete removes the saved rows for the current company, financial year and report type from
' both tables and then blanks both grids.
Option Strict Off
Option Explicit On
Imports FarPoint.Win.Spread

Public Class frmCostProductActivityGroup
    ''' <summary>
    ''' Set by every edit, change and combo close-up handler and cleared only after a save, so the
    ''' closing prompt appears only for unsaved edits.
    ''' </summary>
    Dim blnDataChange As Boolean
    Dim DiscloserFY As String
    Public Sub New()
        InitializeComponent()
        ' Makes the form a child of the main window's default instance, so it opens inside that
        ' window.
        Me.MdiParent = frmMainForm
    End Sub
    Private Sub frmCostProductActivityGroup_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' btnSave is disabled when another session holds the form, so a read-only copy never
        ' offers to save.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            Dim iMsg As MsgBoxResult = MsgBox("Do you want to Save the Changes Made in " + Me.Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question)
            If iMsg = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Clears the form's status entry whether or not the user saved.
        deleteFormStatus(Me.Name)

    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Any error in either save call is logged and the method exits without a message box.
        On Error GoTo L1
        SaveVerticleSpreadDetails(sprProductActivityMain_Sheet1, "[Cost - ProductOrActivityGroup]")
        SaveHoriZontalSpreadDetailsWithHeader(sprDetailsProductORActivity_Sheet1, strFY, "[Cost - ProductOrActivityGroupDetails2015]", -1)
        ' blnSaved is not set in this method and is read after both save calls return.
        If blnSaved = True Then
            blnDataChange = False

            MsgBox("Saved Successfully")

        Else

            MsgBox("Data not Saved")

        End If


L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostProductActivityGroup_btnSave_Click")
        Resume L0
    End Sub
    Private Sub frmCostProductActivityGroup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        Dim i As Integer
        Dim k As Integer
        Dim s As String
        Dim strLabelName As String
        frmMainForm.pnlMain.Visible = True
        lblHeading.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)
        ' The spreads' gray areas are given the same colour as the form background.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprDetailsProductORActivity_Sheet1.GrayAreaBackColor = Me.BackColor
        sprProductActivityMain_Sheet1.GrayAreaBackColor = Me.BackColor

        s = ""

        ' Adds a suffix to the heading only for the Standalone and Consolidated report natures;
        ' other values leave it unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblHeading.Text = lblHeading.Text + " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblHeading.Text = lblHeading.Text + " ( Consolidated )"
        End If
        For i = 0 To sprProductActivityMain_Sheet1.NonEmptyRowCount - 1
            s = ""
            ' Each label is read before it is replaced, because the leading spaces mark its indent
            ' level and the trimmed text is the element name.
            strLabelName = sprProductActivityMain_Sheet1.Cells(i, 0).Text
            ' Counts leading spaces into s, stopping at the first other character; for example "
            ' Revenue" gives three spaces, and an empty label leaves s empty.
            For k = 0 To strLabelName.Length - 1
                If Not strLabelName.Substring(k, 1) = " " Then Exit For
                s = s & " "
            Next
            ' The Tag keeps the untrimmed name, and the EnterCell handlers trim it to look up
            ' rules and definitions after the visible text has been replaced.
            sprProductActivityMain_Sheet1.Cells(i, 0).Tag = strLabelName
            If strSearchedElement = strLabelName.Trim Then
                sprProductActivityMain_Sheet1.Cells(i, 0).BackColor = Color.Yellow
            End If
            ' Monetary elements are shown in maroon, using the DataType of the first matching
            ' taxonomy row.
            If dtTaxonomyCost.Select("ElementName='" & strLabelName.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strLabelName.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprProductActivityMain_Sheet1.Cells(i, 0).ForeColor = Color.Maroon
                End If
            End If

            ' GetLabel receives the trimmed name and the counted indent, so the displayed label
            ' keeps its original indentation.
            sprProductActivityMain_Sheet1.Cells(i, 0).Text = GetLabel(strLabelName.Trim, s, True)
            If dtMandatoryCost.Select("ElementName ='" & strLabelName.Trim & "'").Length > 0 Then
                sprProductActivityMain_Sheet1.Cells(i, 0).Text = sprProductActivityMain_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
            End If
        Next

        ' Visibility is set again after LoadVerticleSpreadDetails, so the final state follows
        ' blnLoadFromSave as it stands once the load returns.
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        LoadVerticleSpreadDetails(sprProductActivityMain_Sheet1, "[Cost - ProductOrActivityGroup]")

        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
        ' If the form is already marked open elsewhere, saving, deleting and both editing areas
        ' are disabled; otherwise this form registers itself.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
            sprProductActivityMain.Enabled = False
            PanelProductORActivity.Enabled = False
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
            sprProductActivityMain.Enabled = True
            PanelProductORActivity.Enabled = True
        End If

        ' Called for every load, including when the form is held by another session.
        LoadHorizontalSpreadDetailsWithHeader(sprDetailsProductORActivity_Sheet1, strFY, "[Cost - ProductOrActivityGroupDetails2015]", -1)

L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostProductActivityGroup_Load")
        Resume L0
    End Sub
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) <> MsgBoxResult.Yes Then
            Exit Sub
        End If
        ' Reopens the shared connection only when it is Closed or Broken, and reuses it in any
        ' other state.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Both deletes are scoped to the current company, financial year and report type, and a
        ' Nothing year is sent as an empty string.
        StrSql = "Delete From [Cost - ProductOrActivityGroup] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim Cmd As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        Cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        Cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Cmd.ExecuteNonQuery()
        ' The two deletes run as separate commands; an error in the second leaves the first
        ' deletion in place and jumps to the log handler.
        StrSql = "Delete From [Cost - ProductOrActivityGroupDetails2015] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim Cmd2 As New SqlClient.SqlCommand(StrSql, cnDraleTix)
        Cmd2.Parameters.AddWithValue("@CompanyID", intCompanyID)
        Cmd2.Parameters.AddWithValue("@FY", If(strFY, ""))
        Cmd2.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Cmd2.ExecuteNonQuery()

        ' Clearing starts at column 1, so the label column stays while every value column of the
        ' non-empty rows is cleared.
        sprProductActivityMain_Sheet1.ClearRange(0, 1, sprProductActivityMain_Sheet1.NonEmptyRowCount, sprProductActivityMain_Sheet1.ColumnCount - 1, True)


        ' The details grid keeps its rows, and only their text is blanked.
        ClearSpread1(sprDetailsProductORActivity_Sheet1)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False

L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostProductActivityGroup_btnDelete_Click")
        Resume L0
    End Sub
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprProductActivityMain, Me.Text + "For F.Y. " & strFY, "GalreRen XBRL")
    End Sub
    ''' <summary>
    ''' The details grid grows by one row each time the user advances past the end, so entry can
    ''' continue without a fixed row count.
    ''' </summary>
    Private Sub sprDetailsProductORActivity_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetailsProductORActivity.Advance
        If e.AdvanceNext = True Then
            sprDetailsProductORActivity_Sheet1.RowCount = sprDetailsProductORActivity_Sheet1.RowCount + 1
        End If
    End Sub
    ''' <summary>
    ''' Sets the text of every column to an empty string from row k down to the last non-empty row;
    ''' rows before k are left as they are.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView, Optional ByVal k As Integer = 0)
        Dim iColCount As Integer
        Dim iRowCount As Integer
        For iRowCount = k To Spread.NonEmptyRowCount - 1
            For iColCount = 0 To Spread.ColumnCount - 1
                Spread.Cells(iRowCount, iColCount).Text = ""
            Next
        Next
    End Sub
    Private Sub btnSaveDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error GoTo L1
        ' Uses DiscloserFY and a table name different from the one btnSave_Click uses for the same
        ' grid.
        SaveHoriZontalSpreadDetailsWithHeader(sprDetailsProductORActivity_Sheet1, DiscloserFY, "[Cost - ProductOrActivityGroupDetails]", -1)
        blnDataChange = False
        MsgBox("Saved Successfully")
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostProductActivityGroup_btnSaveDetails_Click")
        Resume L0
    End Sub
    Private Sub btnPreviewPrintDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintDetails.Click
        PrintSpreadSheet(sprDetailsProductORActivity, Me.Text + "For F.Y. " & strFY, "GalreRen XBRL")
    End Sub
    Private Sub btnCloseDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        PanelProductORActivity.Visible = False
    End Sub
    Private Sub sprDetailsProductORActivity_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprDetailsProductORActivity_Sheet1.CellChanged
        ' Row or column -1 are ignored, so only real cell changes recompute the total.
        If e.Row = -1 Or e.Column = -1 Then
            Exit Sub
        End If
        Dim i As Integer

        ' Only column 9 changes trigger the sum, which is taken over all non-empty rows; Val turns
        ' blank cells into 0 and keeps only the leading number, so 100, 250.5 and "abc" total
        ' 350.5.
        If e.Column = 9 Then
            Dim TNOP1 As Double
            TNOP1 = 0
            For i = 0 To sprDetailsProductORActivity_Sheet1.NonEmptyRowCount - 1
                TNOP1 += Val(sprDetailsProductORActivity_Sheet1.Cells(i, 9).Value)
            Next
            ' Setting the text raises txtTotal's TextChanged, which copies the total into main row
            ' 3.
            txtTotal.Text = CStr(TNOP1)
        End If
    End Sub
    Private Sub txtTotal_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Row 4 becomes the details total plus row 3; with a total of 350.5 and row 3 at 350.5 it
        ' holds 701.
        sprProductActivityMain_Sheet1.Cells(4, 1).Value = Val(txtTotal.Text) + Val(sprProductActivityMain_Sheet1.Cells(3, 1).Value)
    End Sub
    Private Sub sprProductActivityMain_Sheet1_CellChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs)
        ' Recomputes row 4 only when the changed cell is row 3, column 1.
        If e.Row = 3 And e.Column = 1 Then
            sprProductActivityMain_Sheet1.Cells(4, 1).Value = Val(txtTotal.Text) + Val(sprProductActivityMain_Sheet1.Cells(3, 1).Value)
        End If
    End Sub

    Private Sub sprProductActivityGroup_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProductActivityGroup.EnterCell
        If e.Row = -1 Then Exit Sub

        Dim strLabelName As String = ""


        ' Reads the label from the main sheet at the entered row, whichever spread raised the
        ' event.
        strLabelName = sprProductActivityMain_Sheet1.Cells(e.Row, 0).Tag.Trim


        If strLabelName <> "" Then
            ' Rule lookup here passes an empty third argument, unlike the main sheet's EnterCell
            ' handler.
            txtRule.Text = LoadRule(strLabelName, True, "")
            txtDefination.Text = LoadLabelDefination(strLabelName, True)

        End If
    End Sub
    Private Sub sprDetailsProductORActivity_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsProductORActivity.CellDoubleClick

        LoadExcelData(sprDetailsProductORActivity_Sheet1, e.Row, e.Column)


    End Sub
    Private Sub sprDetailsProductORActivity_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprDetailsProductORActivity.EnterCell

    End Sub
    Private Sub sprProductActivityMain_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprProductActivityMain.CellDoubleClick
        ' Double-clicks on the label column are ignored so LoadExcelData cannot overwrite element
        ' labels.
        If e.Column = 0 Then
            Exit Sub
        End If
        LoadExcelData(sprProductActivityMain_Sheet1, e.Row, e.Column)
    End Sub
    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        ' Columns 4 and 5 of the active validation row are used as the row and column to colour;
        ' the label cell turns lavender and the details cell is coloured by the column value: 1
        ' gives LightCyan, 4 gives PeachPuff and any other value gives White.
        If blnValidateData = True Then
            sprProductActivityMain_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)

            Select Case frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value
                Case 1
                    sprDetailsProductORActivity_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.LightCyan
                Case 4
                    sprDetailsProductORActivity_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.PeachPuff
                Case Else
                    sprDetailsProductORActivity_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
            End Select
        End If

        ' The validation window is closed, rebuilt from the main sheet and shown again, so its
        ' list reflects the current values.
        frmValidation.Close()
        ValidateCostAuditReport(sprProductActivityMain_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Row removal applies only when the details grid has focus, so this menu item never
        ' deletes from the main sheet.
        If Me.ActiveControl.Equals(Me.sprDetailsProductORActivity) Then
            sprDetailsProductORActivity_Sheet1.ActiveRow.Remove()
        End If
    End Sub

    Private Sub sprProductActivityMain_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprProductActivityMain.Change
        blnDataChange = True
    End Sub

    Private Sub sprDetailsProductORActivity_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDetailsProductORActivity.EditChange
        blnDataChange = True
    End Sub

    Private Sub sprProductActivityMain_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprProductActivityMain.EditChange
        blnDataChange = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        frmFindProductOrActivityDetails.Show()
        frmFindProductOrActivityDetails.BringToFront()
    End Sub

    Private Sub sprDetailsProductORActivity_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDetailsProductORActivity.ComboCloseUp
        On Error GoTo L1
        blnDataChange = True
L0:     Exit Sub
L1:     LogError(Err.Description, "frmCostProductActivityGroup_sprDetailsProductORActivity_ComboCloseUp")
        Resume L0
    End Sub

    Private Sub txtTotal_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles txtTotal.TextChanged
        ' Puts the numeric value of the total into main row 3, column 1; text that is not numeric
        ' gives 0.
        sprProductActivityMain_Sheet1.Cells(3, 1).Value = Val(txtTotal.Text)
    End Sub

    Private Sub sprProductActivityMain_CellClick(sender As Object, e As CellClickEventArgs) Handles sprProductActivityMain.CellClick

    End Sub

    Private Sub sprProductActivityMain_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprProductActivityMain.EnterCell
        If e.Row = -1 Then Exit Sub

        Dim strLabelName As String = ""


        ' The trimmed Tag holds the element name stored at load, independent of the decorated
        ' label text.
        strLabelName = sprProductActivityMain_Sheet1.Cells(e.Row, 0).Tag.Trim


        If strLabelName <> "" Then
            txtRule.Text = LoadRule(strLabelName, True, "[100320] Manufactured product or service")
            txtDefination.Text = LoadLabelDefination(strLabelName, True)
        End If
        ' The note box is cleared first, so it stays empty unless the entered row's cell type is
        ' text.
        txtNotetext.Text = ""
        If TypeOf sprProductActivityMain_Sheet1.Rows(e.Row).CellType Is FarPoint.Win.Spread.CellType.TextCellType Then
            txtNotetext.Text = sprProductActivityMain_Sheet1.Cells(e.Row, e.Column).Text
        End If
    End Sub

    Private Sub sprDetailsProductORActivity_CellClick(sender As Object, e As CellClickEventArgs) Handles sprDetailsProductORActivity.CellClick

    End Sub

    Private Sub lnProductGroup_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnProductGroup.LinkClicked
        ' Errors from Shell are ignored, so if the browser cannot be started nothing is shown.
        On Error Resume Next
        Shell("C:\Program Files\Internet Explorer\IEXPLORE.EXE http://mca.gov.in/XBRL/pdf/S.O.(E)1747_07_08_2012.pdf", AppWinStyle.MaximizedFocus, False, -1)
    End Sub
End Class
