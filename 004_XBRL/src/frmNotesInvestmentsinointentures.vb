Imports FarPoint.Win.Spread
Imports System.Data.SqlClient

''' <summary>
''' [202500] Notes - Financial reporting of interests in joint ventures: one grid row per entity.
''' Each grid is saved to its own table under the company, FY, report type and year detail,
''' and each column header's Tag names the table column it is saved to:
''' sprInvestmentsInJoint to [NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12].
''' sprJointVenturesYetToCommence to [NotesFinancialReportingofInterestsinJointVenturesCommence2015].
''' sprJointVenturesLiquidated to [NotesFinancialReportingofInterestsinJointVenturesLiquidated2015].
''' </summary>
Public Class frmNotesInvestmentsinointentures
    ''' <summary>
    ''' Edits and row deletions set this flag. Loading and a fully successful save clear it, and the
    ''' closing prompt appears only while it is True.
    ''' </summary>
    Dim blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' The form is hosted in the main window, whose panel and width loading relies on.
        MdiParent = frmMainForm
    End Sub

    Private Sub frmNotesInvestmentsinointentures_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Errors in loading are logged and the handler exits through L0, which skips the steps
        ' still to come, such as the lock check and the flag reset.
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        lblFormName.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)

        ' The gray area of each grid is given the form's colour, so empty space past the cells
        ' blends with the background.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprInvestmentsInJoint_sheet1.GrayAreaBackColor = Me.BackColor
        sprJointVenturesYetToCommence_Sheet1.GrayAreaBackColor = Me.BackColor
        sprJointVenturesLiquidated_Sheet1.GrayAreaBackColor = Me.BackColor

        ' The suffix extends the current label text, and other report natures add nothing. The
        ' suffixed text is what the delete routine later receives.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblFormName.Text = lblFormName.Text & " ( Standalone )"
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblFormName.Text = lblFormName.Text & " ( Consolidated )"
        End If

        ' Loading runs before the lock check, so a form held by another user still shows its data,
        ' read-only.
        LoadDetails()

        ' When another user holds the form, saving and deleting are disabled.
        If GetFormStatus(Me.Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            ' deleteFormStatus releases this record when the form closes.
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
        ' Loading ends with no pending change, whatever happened to the flag above.
        blnDataChange = False
L0:     Exit Sub
L1:     Errors.LogError(Err.Description, "frmNotesInvestmentsinointentures_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' The form's grids and, in the same order, the tables they are saved to.
    ''' </summary>
    Private ReadOnly Property Grids As SheetView()
        Get
            ' Each call returns a new array. A new grid needs a table at the same index in Tables
            ' and entries in the Handles lists below.
            Return New SheetView() {sprInvestmentsInJoint_sheet1, sprJointVenturesYetToCommence_Sheet1, sprJointVenturesLiquidated_Sheet1}
        End Get
    End Property
    Private ReadOnly Tables() As String = {"NotesFinancialReportingofInterestsinJointVenturesDiscloserFY12", "NotesFinancialReportingofInterestsinJointVenturesCommence2015", "NotesFinancialReportingofInterestsinJointVenturesLiquidated2015"}

    Private Sub LoadDetails()
        ' The label is shown or hidden by the Boolean LoadScheduleGrids returns.
        lblFillFrom.Visible = LoadScheduleGrids(strFY, Grids, Tables)
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        On Error GoTo L1
        ' The flag is cleared only on reported success. After a failed save the close prompt still
        ' appears.
        Dim blnAllSaved As Boolean = SaveScheduleGrids(strFY, Grids, Tables)
        If blnAllSaved Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
L0:     Exit Sub
' A runtime error is logged without a message to the user.
L1:     Errors.LogError(Err.Description, "frmNotesInvestmentsinointentures - btnSave_Click")
        Resume L0
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        ' The label is hidden only when DeleteScheduleTables returns True, and the grids are left
        ' as they are.
        If DeleteScheduleTables(strFY, lblFormName.Text, Grids, Tables) Then lblFillFrom.Visible = False
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPreviewPrint.Click
        ' Only the first grid is printed. With Me.Text "Notes" and strFY "2015" the title reads
        ' "NotesFor F.Y.2015", with no space before "For".
        PrintSpreadSheet(sprInvestmentsInJoint, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnValidateData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidateData.Click
        ' The empty check and the validation cover only the first grid, and the other two grids
        ' are never validated.
        If sprInvestmentsInJoint_sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Please Enter data and then Validate")
            Exit Sub
        End If
        ' Columns 4 and 5 of the listing's active row give the cell's row and column. This must
        ' run before frmValidation is closed.
        If blnValidateData = True Then
            ' The cell the previous listing pointed at gets its white back colour again.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 5).Value).BackColor = Color.White
        End If
        frmValidation.Close()
        ValidateBSDetailTable(sprInvestmentsInJoint_sheet1, strFY)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' The grid the context menu was opened on; the first grid when no grid has the focus.
    ''' </summary>
    Private Function ActiveGrid() As FpSpread
        If TypeOf Me.ActiveControl Is FpSpread Then Return CType(Me.ActiveControl, FpSpread)
        ' Any focused control other than a grid makes the first grid the target.
        Return sprInvestmentsInJoint
    End Function

    Private Sub ViewDisclosureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ViewDisclosureToolStripMenuItem.Click
        ShowCellDisclosure(ActiveGrid().ActiveSheet, Me.Text, strFY)
    End Sub

    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteRowToolStripMenuItem.Click
        ' Here there is no fallback grid, and without a focused grid nothing is deleted.
        If TypeOf Me.ActiveControl Is FpSpread Then
            ActiveGrid().ActiveSheet.ActiveRow.Remove()
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' Moving forward past the last cell appends a row, so more rows can be entered.
    ''' </summary>
    Private Sub Grid_Advance(ByVal sender As Object, ByVal e As AdvanceEventArgs) Handles sprInvestmentsInJoint.Advance, sprJointVenturesYetToCommence.Advance, sprJointVenturesLiquidated.Advance
        ' Forward moves only: a sheet of 5 rows becomes 6, while moving backward adds none.
        If e.AdvanceNext Then
            CType(sender, FpSpread).ActiveSheet.RowCount = CType(sender, FpSpread).ActiveSheet.RowCount + 1
        End If
    End Sub

    Private Sub Grid_CellDoubleClick(ByVal sender As Object, ByVal e As CellClickEventArgs) Handles sprInvestmentsInJoint.CellDoubleClick, sprJointVenturesYetToCommence.CellDoubleClick, sprJointVenturesLiquidated.CellDoubleClick
        ' LoadExcelData receives the sheet and the clicked cell of whichever grid raised the
        ' event.
        LoadExcelData(CType(sender, FpSpread).ActiveSheet, e.Row, e.Column)
    End Sub

    Private Sub Grid_EditChange(ByVal sender As Object, ByVal e As EditorNotifyEventArgs) Handles sprInvestmentsInJoint.EditChange, sprJointVenturesYetToCommence.EditChange, sprJointVenturesLiquidated.EditChange
        ' Any change typed in a cell editor marks the form as changed.
        blnDataChange = True
    End Sub

    Private Sub frmNotesInvestmentsinointentures_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' With Save disabled because another user holds the form, no prompt appears. The close is
        ' never cancelled, whatever the answer or the save result.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' The status is released on every close, even when this instance did not record it.
        deleteFormStatus(Me.Name)
    End Sub
End Class
