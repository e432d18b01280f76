'[100420]–Reconciliation of indirect taxes

Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Public Class frmCostReconciliationOfIndirectTaxes2019
    Inherits System.Windows.Forms.Form

#Region "Initialization"
    ''' <summary>
    ''' The constructor attaches the form to frmMainForm as its MDI parent right after the designer
    ''' setup, so it opens inside the main window. The row labels are rebuilt later in Load.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MdiParent = frmMainForm

    End Sub
#End Region


    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Any runtime error jumps to L1, where it is logged with the routine name and resumed at
        ' L0. The handler then exits quietly instead of raising.
        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the form?", vbQuestion + vbYesNo) = vbNo Then
            Exit Sub
        End If

        ' The shared connection is reopened only when it is Closed or Broken. An already open
        ' connection is reused as it is.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If

        ' The delete is scoped by company, financial year and report type, so Standalone and
        ' Consolidated data for the same year are removed separately.
        StrSql = "Delete From [Cost - ReconciliationOfIndirectTaxesDetails2019] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"

        Dim cmdNew As New SqlCommand(StrSql, cnDraleTix)
        cmdNew.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdNew.Parameters.AddWithValue("@FY", strFY)
        cmdNew.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        cmdNew.ExecuteNonQuery()
        ' The grid is cleared too, so the screen matches the emptied table, and the "filled from"
        ' label is hidden because no saved data is shown any more.
        ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostReconciliationOfIndirectaxes2019 - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The grid is printed with the form caption followed by the financial year as its title.
        PrintSpreadSheet(sprTypeOfIndirectTaxesOfCompany, Me.Text & _
                         "For F.Y." & strFY, "GalreRen XBRL")

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The sheet is written into the details table for the current year. The outcome is read
        ' afterwards from the shared blnSaved flag rather than from a return value.
        XBRLCostAudit.SaveVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, strFY, "Cost - ReconciliationOfIndirectTaxesDetails2019", 1)
        ' Only a successful save resets blnDataChange, so after a failed save the closing prompt
        ' still appears.
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data not Saved")
        End If

L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostReconciliationOfIndirectaxes2019_ btnSave_Click")
        Resume L0
    End Sub

    Private Sub frmCostReconciliationOfIndirectTaxes2019_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user is asked only when there are unsaved edits and Save is enabled. A copy opened
        ' read-only, with Save disabled in Load, closes without asking.
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + vbYesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' Clears the form status recorded under this form's name in Load. It runs whether or not
        ' the changes were saved.
        deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmCostReconciliationOfIndirectTaxes2019_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width

        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New System.Drawing.Point(0, lblstatus.Location.Y)

        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprTypeOfIndirectTaxesOfCompany_Sheet1.GrayAreaBackColor = Me.BackColor
        Dim strSpace As String = ""
        Dim i, j As Integer
        Dim intIndex As Integer
        Dim strName As String
        intIndex = -1
        ' Column 0 holds element names indented with leading spaces. Each non-empty row is turned
        ' into a display label that keeps that indentation.
        For i = 0 To sprTypeOfIndirectTaxesOfCompany_Sheet1.NonEmptyRowCount - 1
            strSpace = ""
            strName = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text
            ' Only leading spaces are counted, because the first other character stops the loop.
            ' For example, "  AbcDef" gives strSpace of two spaces.
            For j = 0 To strName.Length - 1
                If strName.Substring(j, 1) = " " Then
                    strSpace = strSpace & " "
                Else
                    Exit For
                End If
            Next
            ' The raw name is kept in Tag before the text is replaced by a label. EnterCell later
            ' reads this Tag to look up the rule and the definition.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Tag = strName
            ' The row matching the searched element is highlighted and remembered so the cursor
            ' can jump to it after the loop. If several rows match, the last one wins.
            If strSearchedElement = strName.Trim Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                intIndex = i
            End If
            ' Elements whose taxonomy data type is monetaryItemType get maroon text. The type
            ' comparison ignores case.
            If dtTaxonomyCost.Select("ElementName='" & strName.Trim & "'").Length > 0 Then
                If dtTaxonomyCost.Select("ElementName='" & strName.Trim & "'")(0).Item("DataType").ToString.ToLower = "xbrli:monetaryItemType".ToLower Then
                    sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).ForeColor = Color.Maroon
                End If
            End If
            ' The element name is swapped for its label, with the same leading spaces, so the
            ' indentation survives.
            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text = GetLabel(strName.Trim, strSpace, True)
            ' Elements listed in the mandatory table get a "(Mandatory)" suffix after the label.
            If dtMandatoryCost.Select("ElementName ='" & strName.Trim & "'").Length > 0 Then
                sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
            End If

        Next

        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If
        ' Column 1 of the found row becomes active, so the user lands beside the highlighted
        ' label.
        If intIndex <> -1 Then
            sprTypeOfIndirectTaxesOfCompany_Sheet1.SetActiveCell(intIndex, 1)
        End If
        ' If the form is already marked open for another user, Save and Delete are disabled and a
        ' red notice is shown. Otherwise this instance registers itself.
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
        ' The grid is emptied before the saved details are loaded, so old values cannot mix with
        ' the loaded ones. blnLoadFromSave, read just below, decides whether the "filled from"
        ' label shows.
        ClearSpread(sprTypeOfIndirectTaxesOfCompany_Sheet1, 0)
        XBRLCostAudit.LoadVerticleSpreadSubTableDetail(sprTypeOfIndirectTaxesOfCompany_Sheet1, strFY, "Cost - ReconciliationOfIndirectTaxesDetails2019", 1)
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If


L0:
        Exit Sub
L1:
        LogError(Err.Description, "frmCostReconciliationOfIndirectaxes2019_Load")
        Resume L0
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' The footnote text becomes the Note of the active cell. Setting blnDataChange makes
        ' closing prompt for a save.
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Removes the active cell's note. This also counts as a change that needs saving.
        sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' After confirmation, only a cell with a PeachPuff background takes the text from
        ' txtNotetext. Any other active cell is left unchanged without a message.
        If MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", vbOKCancel) = vbCancel Then
            Exit Sub
        ElseIf sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then

            sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveRowIndex, sprTypeOfIndirectTaxesOfCompany_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
        End If
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.CellDoubleClick
        ' Double-clicking the label column does nothing. A double-click on any other column passes
        ' that cell to LoadExcelData.
        If e.Column = 0 Then
            Exit Sub
        End If
        XBRLCostAudit.LoadExcelData(sprTypeOfIndirectTaxesOfCompany_Sheet1, e.Row, e.Column)
    End Sub

    Private Sub sprTypeOfIndirectTaxesOfCompany_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprTypeOfIndirectTaxesOfCompany.EnterCell

        ' Row -1 is skipped. Otherwise the element name stored in Tag during Load is used to fill
        ' the rule and definition boxes for the row.
        If e.Row <> -1 Then
            Dim strRuleName As String = ""
            strRuleName = sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(e.Row, 0).Tag.Trim
            If strRuleName <> "" Then
                txtRule.Text = LoadRule(strRuleName, True, "[100420] Reconciliation of indirect taxes")
                txtDefination.Text = LoadLabelDefination(strRuleName, True)
            End If
        End If
    End Sub

    Private Sub btnViewChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewChange.Click

        ' The button caption doubles as the view state. Each click switches the grid between the
        ' large and small sizes and flips the caption.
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


End Class
