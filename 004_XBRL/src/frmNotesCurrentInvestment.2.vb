' Drives the current-investments note form: a main sheet of elements with a current-year and
' previous-year column, plus two pop-up grids, one for investment details and one for
' partnership-firm investment details. On load, the element name in each row's column 0 is moved
' into the cell Tag and the text becomes a display label; values are then filled through DRALETIX.
' Edits set blnDataChange, so closing offers to save. A button in row 4 of the main sheet stores a
' year in DiscloserFY and opens the details grid. A button in the details grid writes its active
' row to lblRowID and opens the partnership grid. Partnership save and load filter on DiscloserFY
' and lblRowID, so both must be set before they run.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Windows.Forms.MouseButtons
Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports Microsoft.Office.Interop

Partial Public Class frmNotesCurrentInvestment
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the main sheet to NotesCurrentInvestmentFY12 through
    ''' DRALETIX.SaveVerticleSpreadDetails, which reports its outcome in DRALETIX.blnSaved.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' A runtime error is logged and the handler resumes at L0, so an exception shows neither
        ' message box.
        On Error GoTo L1
        DRALETIX.SaveVerticleSpreadDetails(sprCurrentInvestment_Sheet1, "NotesCurrentInvestmentFY12")

        ' The change flag is cleared only when blnSaved reports success, so closing after a
        ' failed save prompts again.
        If DRALETIX.blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If

L0:
        Exit Sub
L1:
        Errors.LogError(Err.Description, "frmNotesCurrentInvestment_btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' After a Yes answer, removes the stored rows for the current company, FY and report type from
    ''' the main table and both detail tables, then blanks all three grids.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1
        If MsgBox("Do you want to delete All Data saved in the " & lblReserveAndSurplus.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then
            Exit Sub
        Else
            ' Reopens the shared connection when it is closed or broken. Each delete then commits
            ' on its own; if one raises an error, the remaining deletes and the grid clearing are
            ' skipped.
            If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
                DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
                DRALETIX.cnDraleTix.Open()
            End If
            DRALETIX.StrSql = "Delete From [NotesCurrentInvestmentFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cm As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            cm.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
            cm.Parameters.AddWithValue("@FY", DRALETIX.strFY)
            cm.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
            cm.ExecuteNonQuery()

            DRALETIX.StrSql = "Delete From NotesDetailsCurrentInvestmentFY12 Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cm1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            cm1.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
            cm1.Parameters.AddWithValue("@FY", DRALETIX.strFY)
            cm1.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
            cm1.ExecuteNonQuery()

            DRALETIX.StrSql = "Delete From NotesDetailsCurrentInvestmentInPartnershipFY12 Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
            Dim cm2 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix)
            cm2.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
            cm2.Parameters.AddWithValue("@FY", DRALETIX.strFY)
            cm2.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
            cm2.ExecuteNonQuery()

            ' The grids are cleared only after all three deletes ran, so after an error they still
            ' show what was on screen.
            DRALETIX.ClearSpread(sprCurrentInvestment_Sheet1, 0)
            ClearSpread1(sprDetailsOfCurrentInvestment_Sheet1)
            ClearSpread1(SprDetailsCurrentInvestmentinPartnership_Sheet1)
            MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
            ' lblFillFrom is shown by LoadNotesCurrentInvestment when data came from a save, so it
            ' is hidden once the stored data is gone.
            lblFillFrom.Visible = False
        End If
L0:
        Exit Sub
L1:
        Errors.LogError(Err.Description, "frmFixedAsset - btnDelete_Click")
        Resume L0
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        DRALETIX.PrintSpreadSheet(sprCurrentInvestment, Text + "For F.Y." + DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSubmit.Click
        ' Saves the details grid under the year in DiscloserFY, which the main sheet's row-4
        ' button sets; blnDataChange is left as it is.
        DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(sprDetailsOfCurrentInvestment_Sheet1, Me.DiscloserFY, "NotesDetailsCurrentInvestmentFY12", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnSaveCurrentInvestmentFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveCurrentInvestmentFirm.Click
        ' The local save routine sets DRALETIX.blnSaved to False at its start and to True only
        ' after commit, so this message reflects this save and not an earlier one.
        SaveDetailsCurrentInvestmentinPartnership(SprDetailsCurrentInvestmentinPartnership_Sheet1, DiscloserFY, "NotesDetailsCurrentInvestmentInPartnershipFY12")
        MsgBox(If(DRALETIX.blnSaved, "Saved", "Data Not Saved"))
    End Sub

    Private Sub btnPreviewDetailsCurrentInvestment_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewDetailsCurrentInvestment.Click
        DRALETIX.PrintSpreadSheet(sprDetailsOfCurrentInvestment, "Details of current investments For F.Y." + DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnPreviewCurrentInvestmentFirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewCurrentInvestmentFirm.Click
        DRALETIX.PrintSpreadSheet(SprDetailsCurrentInvestmentinPartnership, Text + "For F.Y." + DRALETIX.strFY, "GalreRen XBRL")
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        ' Only hides the group; the grid keeps its contents until the row-4 button reopens it,
        ' which clears and reloads it.
        GRPDetailsOfCurrentInvestment.Visible = False
    End Sub

    Private Sub btnCloseCurrent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseCurrent.Click
        ' Only hides the group; the partnership grid is cleared and reloaded the next time a
        ' details-grid button opens it.
        GRPDetailsCurrentInvestmentinPartnership.Visible = False
    End Sub


    Private Sub sprCurrentInvestment_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCurrentInvestment.ButtonClicked
        Dim sprBreakups As New FpSpread
        ' Only button cells in row 4 act. Column 1 picks the current FY and column 2 the previous
        ' year; other columns leave DiscloserFY unchanged.
        Select Case e.Row
            Case 4
                With sprDetailsOfCurrentInvestment.Sheets(0)
                    Select Case e.Column
                        Case 1
                            DiscloserFY = DRALETIX.strFY
                        Case 2
                            DiscloserFY = DRALETIX.strPreviousYear
                    End Select

                    ' DiscloserFY is changed before this check. A second click while the group is
                    ' open switches the year used by later saves but does not reload the grid. For
                    ' example, clicking column 2 first loads strPreviousYear's rows.
                    If GRPDetailsOfCurrentInvestment.Visible = False Then
                        GRPDetailsOfCurrentInvestment.Visible = True
                        ' lblRowID is overwritten again when a partnership button is clicked; the
                        ' partnership save and load filter on its text.
                        lblRowID.Text = sprDetailsOfCurrentInvestment_Sheet1.ActiveRowIndex
                        GRPDetailsOfCurrentInvestment.Location = New Point(3, 28)
                        GRPDetailsOfCurrentInvestment.Size = New Point(1009, 480)
                        GRPDetailsOfCurrentInvestment.BringToFront()
                        GRPDetailsOfCurrentInvestment.Text = "Statement of changes in reserves For FY : " & DiscloserFY
                        lblFY.Text = DiscloserFY
                        ClearSpread1(sprDetailsOfCurrentInvestment_Sheet1)
                        DRALETIX.LoadHorizontalSpreadDetailsWithHeader(sprDetailsOfCurrentInvestment_Sheet1, DiscloserFY, "NotesDetailsCurrentInvestmentFY12", -1)
                    End If

                End With
        End Select
    End Sub


    ''' <summary>
    ''' Replaces the stored partnership rows for one details row inside one transaction. It deletes
    ''' rows matching company, FY, YearDetail (the FY argument), report type and RelatedID. It then
    ''' reads the now-empty matching set to get the table's columns, adds a DataRow for each grid
    ''' row up to NonEmptyRowCount, and inserts them through a command builder.
    ''' </summary>
    Sub SaveDetailsCurrentInvestmentinPartnership(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal FY As String, ByVal TableNameToSave As String)
        On Error GoTo L1
        Dim dtAdapter As System.Data.SqlClient.SqlDataAdapter
        Dim dsSet As New System.Data.DataSet
        Dim dtTable As New DataTable
        Dim dtRow As DataRow
        Dim tr As SqlTransaction = Nothing
        ' Starts False so that every error path leaves it False; only the line after Commit sets
        ' it True.
        DRALETIX.blnSaved = False

        'Open the Connection
        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If
        ' The delete, select and inserts all run in tr, so a failure at any step rolls back the
        ' delete and the old rows remain.
        tr = DRALETIX.cnDraleTix.BeginTransaction()

        'Delete Statement
        DRALETIX.StrSql = "Delete From " & TableNameToSave & " Where CompanyID = @CompanyID And " & _
                    "YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType" & _
                    " And RelatedID = @RelatedID"

        ' RelatedID is the label's text, that is, a details-grid row index as a string, e.g. "3"
        ' for the fourth row.
        Dim cm1 As New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, tr)
        cm1.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        cm1.Parameters.AddWithValue("@YearDetail", FY)
        cm1.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        cm1.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        cm1.Parameters.AddWithValue("@RelatedID", lblRowID.Text)
        cm1.ExecuteNonQuery()
        'End of Delete Statement

        DRALETIX.StrSql = "Select * From " & TableNameToSave & " Where CompanyID = @CompanyID And " & _
                    "YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType" & _
                    " And RelatedID = @RelatedID"
        ' The select after the delete returns no rows but gives a table with the real column
        ' names, which NewRow and the command builder both need.
        dtAdapter = New System.Data.SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' SqlClient rejects a command on a connection with a pending transaction unless the
        ' command carries that transaction, so the fill would fail without this.
        dtAdapter.SelectCommand.Transaction = tr
        dtAdapter.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@YearDetail", FY)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        dtAdapter.SelectCommand.Parameters.AddWithValue("@RelatedID", lblRowID.Text)
        dtAdapter.Fill(dsSet, TableNameToSave)
        dtTable = dsSet.Tables(TableNameToSave)

        Dim intRows As Integer
        Dim intCols As Integer

        With Spread
            ' NonEmptyRowCount stops after the last row holding data, so trailing blank rows add
            ' nothing; a blank row in the middle is still saved.
            For intRows = 0 To .NonEmptyRowCount - 1
                dtRow = dtTable.NewRow
                ' The key columns are set on every row so that the load query, which uses the same
                ' filter, finds them again.
                dtRow.Item("CompanyID") = DRALETIX.intCompanyID
                dtRow.Item("FY") = DRALETIX.strFY
                dtRow.Item("YearDetail") = FY
                dtRow.Item("ReportType") = DRALETIX.intNatureOfReport
                dtRow.Item("RelatedID") = lblRowID.Text

                For intCols = 0 To .ColumnCount - 1
                    ' Cell colour marks each cell's role. Light-gray cells are skipped. Light-blue
                    ' cells store column 0's Tag as MemberName. Every other cell is written to the
                    ' table column named by its column header's Tag.
                    If .Cells(intRows, intCols).BackColor <> Color.FromArgb(224, 224, 224) Then 'LightGray
                        If .Cells(intRows, intCols).BackColor <> Color.FromArgb(192, 192, 255) Then 'LightBlue
                            ' Rich-text columns store the cell Value and the others the displayed
                            ' Text; the load routine reads them back the same way.
                            If TypeOf .Columns.Get(intCols).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                                ' The header Tag must name a column of the table; if it does not,
                                ' an error is raised and the transaction is rolled back.
                                dtRow.Item(.ColumnHeader.Columns(intCols).Tag) = .Cells(intRows, intCols).Value
                            Else
                                dtRow.Item(.ColumnHeader.Columns(intCols).Tag) = .Cells(intRows, intCols).Text
                            End If
                        Else
                            dtRow.Item("MemberName") = Trim(.Cells(intRows, 0).Tag)
                        End If
                    End If
                Next
                dtTable.Rows.Add(dtRow)
            Next
        End With

        ' The builder derives the INSERT from the adapter's select command. The generated command
        ' is given tr explicitly so that it runs in the same transaction.
        Dim objcmdbuilder As New SqlClient.SqlCommandBuilder
        objcmdbuilder = New SqlClient.SqlCommandBuilder(dtAdapter)
        dtAdapter.InsertCommand = objcmdbuilder.GetInsertCommand()
        dtAdapter.InsertCommand.Transaction = tr
        ' Update inserts the rows in Added state, which is every row here because the filled table
        ' started empty.
        dtAdapter.Update(dtTable)
        tr.Commit()
        DRALETIX.blnSaved = True
L0:
        Exit Sub
L1:
        Errors.LogError(Err.Description, "SaveDetailsCurrentInvestmentinPartnership")
        ' Rollback is tried only while the transaction still has a connection, meaning it has not
        ' already been committed or rolled back; blnSaved stays False.
        If tr IsNot Nothing AndAlso tr.Connection IsNot Nothing Then tr.Rollback()
        Resume L0
    End Sub

    ''' <summary>
    ''' Reads the partnership rows for the current details row and year, ordered by ID, and writes
    ''' them into the grid row by row.
    ''' </summary>
    Sub LoadDetailsCurrentInvestmentinPartnership(ByRef Spread As SheetView, ByVal FY As String, ByVal TableNameToSave As String)
        On Error GoTo L1
        Dim dsData As New DataSet
        Dim dtdata As New DataTable
        Dim dtDataRow As DataRow
        Dim i As Integer = 0
        Dim intCols As Integer
        ' Set True only when at least one row is found; an empty result or an error leaves it
        ' False.
        DRALETIX.blnLoadFromSave = False

        If DRALETIX.cnDraleTix.State = ConnectionState.Closed Or DRALETIX.cnDraleTix.State = ConnectionState.Broken Then
            DRALETIX.cnDraleTix = New SqlClient.SqlConnection(DRALETIX.strRegConnectionString)
            DRALETIX.cnDraleTix.Open()
        End If

        DRALETIX.StrSql = "Select * From " & TableNameToSave & " Where CompanyID = @CompanyID And " & _
                    "YearDetail = @YearDetail And FY = @FY And ReportType = @ReportType" & _
                    " And RelatedID = @RelatedID Order by ID"
        Dim dtAdpt As New SqlClient.SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        dtAdpt.SelectCommand.Parameters.AddWithValue("@CompanyID", DRALETIX.intCompanyID)
        dtAdpt.SelectCommand.Parameters.AddWithValue("@YearDetail", FY)
        dtAdpt.SelectCommand.Parameters.AddWithValue("@FY", DRALETIX.strFY)
        dtAdpt.SelectCommand.Parameters.AddWithValue("@ReportType", DRALETIX.intNatureOfReport)
        dtAdpt.SelectCommand.Parameters.AddWithValue("@RelatedID", lblRowID.Text)
        dtAdpt.Fill(dsData, TableNameToSave)
        dtdata = dsData.Tables(TableNameToSave)

        If dtdata.Rows.Count > 0 Then
            With Spread
                For i = 0 To dtdata.Rows.Count - 1
                    dtDataRow = dtdata.Rows(i)

                    ' When there are more stored rows than grid rows, each added row copies every
                    ' column's trimmed Tag from the row above. For example, with 5 grid rows and 7
                    ' stored rows, rows 5 and 6 are added.
                    If i > .RowCount - 1 Then
                        .RowCount = .RowCount + 1
                        For intCols = 0 To .ColumnCount - 1
                            .Cells(.RowCount - 1, intCols).Tag = Trim(.Cells(.RowCount - 2, intCols).Tag)
                        Next
                    End If
                    For intCols = 0 To .ColumnCount - 1
                        ' Same colour rules as the save, except that light-blue MemberName cells
                        ' are not written back from the table.
                        If .Cells(i, intCols).BackColor <> Color.FromArgb(224, 224, 224) Then 'LightGray
                            If .Cells(i, intCols).BackColor <> Color.FromArgb(192, 192, 255) Then 'LightBlue
                                Dim strkeyvalue As String = .ColumnHeader.Columns(intCols).Tag.Trim
                                If TypeOf .Columns.Get(intCols).CellType Is FarPoint.Win.Spread.CellType.RichTextCellType Then
                                    ' DBNull is shown as an empty string. IIf evaluates both
                                    ' branches, which works here because reading a DBNull field
                                    ' does not raise an error.
                                    .Cells(i, intCols).Value = IIf(IsDBNull(dtDataRow(strkeyvalue)) = True, "", dtDataRow(strkeyvalue))
                                Else
                                    .Cells(i, intCols).Text = IIf(IsDBNull(dtDataRow(strkeyvalue)) = True, "", dtDataRow(strkeyvalue))
                                End If
                            End If
                        End If
                    Next
                Next
            End With
            DRALETIX.blnLoadFromSave = True
        End If
L0:
        Exit Sub
L1:
        Errors.LogError(Err.Description, "LoadDetailsCurrentInvestmentinPartnership")
        Resume L0
    End Sub

    Private Sub sprCurrentInvestment_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprCurrentInvestment.CellDoubleClick
        With sprCurrentInvestment
            Select Case e.Column
                Case 0
                Case Else
                    ' A double-click in any column except label column 0 passes the sheet, row and
                    ' column to XBRLCostAudit.LoadExcelData.
                    XBRLCostAudit.LoadExcelData(sprCurrentInvestment_Sheet1, e.Row, e.Column)
            End Select
        End With
    End Sub

    Private Sub sprReservesAndSurplus_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprCurrentInvestment.EditChange
        ' Any edit in the main sheet marks unsaved changes. In columns 1 and 2, a PeachPuff cell
        ' also copies its text into txtNotetext; any other cell leaves that box empty.
        blnDataChange = True
        txtNotetext.Text = ""

        With sprCurrentInvestment_Sheet1
            Select Case e.Column
                Case 1
                    If .Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = .Cells(e.Row, 1).Text()
                    End If
                Case 2
                    If .Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = .Cells(e.Row, 2).Text()
                    End If
            End Select
        End With
    End Sub

    Private Sub sprReservesAndSurplus_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprCurrentInvestment.EnterCell
        ' Row -1 is ignored. Column 0's Tag holds the element name stored during form load, and a
        ' non-empty name fetches rule and definition text for the side boxes.
        If e.Row = -1 Then Exit Sub
        Dim strKeyValue As String = ""
        strKeyValue = sprCurrentInvestment_Sheet1.Cells(e.Row, 0).Tag.Trim
        If strKeyValue <> "" Then
            txtRule.Text = DRALETIX.LoadRule(strKeyValue, False, "CurrentInvestments")
            txtDefination.Text = DRALETIX.LoadLabelDefination(strKeyValue, False)
        End If

        txtNotetext.Text = ""
        With sprCurrentInvestment_Sheet1
            ' The note box follows the sheet's active cell, showing text only for PeachPuff cells
            ' in columns 1 and 2.
            Select Case .ActiveColumnIndex
                Case 1
                    If .Cells(.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = .Cells(.ActiveRowIndex, 1).Text()
                    End If
                Case 2
                    If .Cells(.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                        txtNotetext.Text = ""
                        txtNotetext.Text = .Cells(.ActiveRowIndex, 2).Text()
                    End If
            End Select
        End With
    End Sub

    Private Sub frmNotesCurrentInvestment_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Offers to save only when there are unsaved edits and btnSave is enabled; it is disabled
        ' when the form is registered as open elsewhere, so that copy never prompts.
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " + Text + "?", MsgBoxStyle.YesNo + MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        ' The form's open status is removed on every close, whether or not the user saved.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub

    Private Sub frmNotesCurrentInvestment_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1

        frmMainForm.pnlMain.Visible = True
        lblReserveAndSurplus.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width

        ' The form background and the empty areas of all three grids use the same RGB colour from
        ' intRed, intGreen and intBlue.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprCurrentInvestment_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprDetailsOfCurrentInvestment_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        SprDetailsCurrentInvestmentinPartnership_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)

        DRALETIX.LockFormulaFields(sprCurrentInvestment, 1, 2)

        Dim intRows As Integer
        Dim intCols As Integer
        Dim strIndentation As String = ""
        Dim strValue As String
        Dim intIndex As Integer = -1

        ' Column 0 arrives holding element names whose leading spaces give their indentation. Each
        ' name, spaces included, is kept in the cell Tag, and the text is replaced by a GetLabel
        ' label with the same indentation. For example, a name with two leading spaces passes "  "
        ' to GetLabel, and EnterCell later trims the Tag.
        For intRows = 0 To sprCurrentInvestment_Sheet1.NonEmptyRowCount - 1
            strIndentation = ""
            strValue = sprCurrentInvestment_Sheet1.Cells(intRows, 0).Text
            For intCols = 0 To strValue.Length - 1
                If strValue.Substring(intCols, 1) = " " Then
                    strIndentation = strIndentation + " "
                Else
                    Exit For
                End If
            Next
            sprCurrentInvestment_Sheet1.Cells(intRows, 0).Tag = strValue
            ' The row matching strSearchedElement is highlighted and remembered, so the active
            ' cell can move to it after values are loaded.
            If strSearchedElement = strValue.Trim Then
                sprCurrentInvestment_Sheet1.Cells(intRows, 0).BackColor = Color.Yellow
                intIndex = intRows
            End If
            sprCurrentInvestment_Sheet1.Cells(intRows, 0).Text = DRALETIX.GetLabel(strValue.Trim, strIndentation, False)
            ' Elements listed in dtMandatory get a "(Mandatory)" suffix and blue text.
            If dtMandatory.Select("ElementName ='" & strValue.Trim & "'").Length > 0 Then
                sprCurrentInvestment_Sheet1.Cells(intRows, 0).Text = sprCurrentInvestment_Sheet1.Cells(intRows, 0).Text & " -  (Mandatory)"
                sprCurrentInvestment_Sheet1.Cells(intRows, 0).ForeColor = Color.Blue
            End If
        Next

        If DRALETIX.intNatureOfReport = enumNatureOfReport.Standalone Then
            lblReserveAndSurplus.Text = lblReserveAndSurplus.Text & " ( Standalone )"
        ElseIf DRALETIX.intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblReserveAndSurplus.Text = lblReserveAndSurplus.Text & " ( Consolidated )"
        End If

        LoadNotesCurrentInvestment()
        If intIndex <> -1 Then
            sprCurrentInvestment_Sheet1.SetActiveCell(intIndex, 1)
        End If

        ' If another instance has already registered this form, saving and deleting are disabled
        ' and a red notice shows UserCompName; otherwise this instance registers itself.
        If DRALETIX.GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & DRALETIX.UserCompName
        Else
            DRALETIX.setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If

L0:
        Exit Sub
L1:
        Errors.LogError(Err.Description, "frmNotesCurrentInvestment _ frmNotesCurrentInvestment_Load")
        Resume L0
    End Sub

    Private Sub LoadNotesCurrentInvestment()
        On Error GoTo L1
        ' Clears data only, from column 1 to the last column of the filled rows, so the labels and
        ' Tags in column 0 survive the reload.
        sprCurrentInvestment_Sheet1.ClearRange(0, 1, sprCurrentInvestment_Sheet1.NonEmptyRowCount, sprCurrentInvestment_Sheet1.ColumnCount - 1, True)
        DRALETIX.LoadVerticleSpreadDetails(sprCurrentInvestment_Sheet1, "NotesCurrentInvestmentFY12")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If

L0:
        Exit Sub
L1:
        Errors.LogError(Err.Description, "frmNotesCurrentInvestment_LoadNotesCurrentInvestment")
        Resume L0
    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        With sprCurrentInvestment_Sheet1
            ' Footnotes are stored as the Note of the cell the box was opened for and marked as a
            ' change, so closing prompts to save.
            .Cells(intFootNoteRow, intFootNoteColumn).Note = txtFootNote.Text
            grpFootNote.Visible = False
            blnDataChange = True
        End With
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        With sprCurrentInvestment_Sheet1
            ' Cancel removes the cell's note rather than leaving it unchanged, and still marks a
            ' change.
            .Cells(intFootNoteRow, intFootNoteColumn).Note = ""
            grpFootNote.Visible = False
            blnDataChange = True
        End With
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Only hides the footnote box; the cell's note stays as it was.
        grpFootNote.Visible = False
    End Sub

    Private Sub sprReservesAndSurplus_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprCurrentInvestment.KeyDown
        Dim intRows As Integer
        Dim intCols As Integer
        intRows = sprCurrentInvestment_Sheet1.ActiveRowIndex
        intCols = sprCurrentInvestment_Sheet1.ActiveColumnIndex

        ' Delete or Escape blanks the active cell only when it is selected and unlocked, so locked
        ' cells keep their values.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprCurrentInvestment_Sheet1.IsSelected(intRows, intCols) = True And sprCurrentInvestment_Sheet1.Cells(intRows, intCols).Locked = False Then
                sprCurrentInvestment_Sheet1.Cells(intRows, intCols).ResetText()
                blnDataChange = True
            End If
        End If
    End Sub

    Private Sub sprDetailsOfCurrentInvestment_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprDetailsOfCurrentInvestment.Advance
        ' Moving forward past the last cell adds a row to the details grid, so entry can continue
        ' downward.
        If e.AdvanceNext = True Then
            sprDetailsOfCurrentInvestment_Sheet1.RowCount = sprDetailsOfCurrentInvestment_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprDetailsOfCurrentInvestment_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprDetailsOfCurrentInvestment.ButtonClicked
        ' A button in the details grid opens the partnership grid for the active row. That index
        ' becomes RelatedID for load and save; while the group is visible, clicks change nothing.
        ' With a 1200-wide main form, the group is 1180 wide and the grid 1140.
        If GRPDetailsCurrentInvestmentinPartnership.Visible = False Then
            lblRowID.Text = sprDetailsOfCurrentInvestment_Sheet1.ActiveRowIndex
            GRPDetailsCurrentInvestmentinPartnership.Visible = True
            GRPDetailsCurrentInvestmentinPartnership.Width = frmMainForm.Width - 20
            SprDetailsCurrentInvestmentinPartnership.Width = GRPDetailsCurrentInvestmentinPartnership.Width - 40
            GRPDetailsCurrentInvestmentinPartnership.BringToFront()
            GRPDetailsCurrentInvestmentinPartnership.Text = "Details of non-current investment made in partnership firms For FY : " & DiscloserFY
            lblFY.Text = DiscloserFY
            ClearSpread1(SprDetailsCurrentInvestmentinPartnership_Sheet1)
            LoadDetailsCurrentInvestmentinPartnership(SprDetailsCurrentInvestmentinPartnership_Sheet1, DiscloserFY, "NotesDetailsCurrentInvestmentInPartnershipFY12")
        End If
    End Sub

    ''' <summary>
    ''' Blanks only the Text of cells inside the non-empty area. Row count, Tags and colours stay,
    ''' so the colour markers and Tags used by save and load remain.
    ''' </summary>
    Private Sub ClearSpread1(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim intRow As Integer
        Dim intCols As Integer
        With Spread
            For intRow = 0 To .NonEmptyRowCount - 1
                For intCols = 0 To .NonEmptyColumnCount - 1
                    .Cells(intRow, intCols).Text = ""
                Next
            Next
        End With
    End Sub
End Class
