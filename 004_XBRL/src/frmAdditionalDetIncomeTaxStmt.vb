' Edits the additional-information part of the profit and loss statement in a main grid, and opens
' detail tables for the current or previous financial year in group boxes laid over that grid. On
' load, and the first time a detail table is opened, each label cell's raw text goes into its Tag,
' and the cell shows a display label with its original indentation, plus a marker for mandatory
' elements. A button click in column 1 or 2 of the main grid sets DiscloserFY and opens the group
' box that matches the row. The main grid stays hidden until that group's close button restores
' it. Every detail save, load and delete call uses the year held in DiscloserFY. Saving the main
' grid clears blnDataChange, closing the form prompts on it, and the delete button removes the
' saved rows of the main table and six detail tables for the company, year and report type.
Imports System.Data.SqlClient
Imports System.Math
Public Class frmAdditionalDetIncomeTaxStmt
    ''' <summary>
    ''' Set to True by cell edits, footnote changes and text-block assignment, and back to False
    ''' only after a save reports success through blnSaved; FormClosing uses it to decide whether to
    ''' offer a save.
    ''' </summary>
    Private blnDataChange As Boolean
    ''' <summary>
    ''' Holds the year picked by the last button click (strFY for column 1, strPreviousYear for
    ''' column 2). It keeps that value after the group box closes, so every later detail save,
    ''' delete or load uses the year of the most recent click.
    ''' </summary>
    Private DiscloserFY As String
    ''' <summary>
    ''' True while a detail group box covers the main grid; the button handler ignores clicks while
    ''' it is set, and each close handler resets it so the grid responds again.
    ''' </summary>
    Private blnSpreadVisible As Boolean
    ''' <summary>
    ''' Makes the label conversion of the detail sheets run once per form instance. A second pass
    ''' would read the already converted display text as the element name and overwrite each Tag
    ''' with it.
    ''' </summary>
    Private blnLoadLabel As Boolean

    ''' <summary>
    ''' Attaches the form to the application's main MDI window right after the designer controls are
    ''' built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Runs when a button cell in the main grid is clicked, unless a detail group is already
    ''' showing. The column picks the year and the row picks which detail table opens.
    ''' </summary>
    Private Sub sprIncomeStatement_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncomeStatement.ButtonClicked
        If blnSpreadVisible = False Then

            ' Column 1 means the current year and column 2 the previous year; a click in any other
            ' column leaves DiscloserFY untouched and does nothing.
            Select Case e.Column
                Case 1
                    DiscloserFY = strFY
                Case 2
                    DiscloserFY = strPreviousYear
                Case Else
                    Exit Sub
            End Select
            ' Done once, on the first qualifying click, for the raw material, goods purchased,
            ' goods traded and work-in-progress sheets. Each pass below copies the pattern used
            ' for the main grid at load.
            If blnLoadLabel = False Then
                Dim RowCnt As Integer
                Dim i As Integer
                Dim LblName As String
                Dim StrSpace As String

                ' Counts leading spaces to keep the indentation of the label. For example, "
                ' ElementA" gives StrSpace of two spaces and the element name "ElementA", which
                ' GetLabel receives along with the indent.
                For RowCnt = 0 To sprRawMaterial_Sheet1.NonEmptyRowCount - 1
                    StrSpace = ""
                    LblName = sprRawMaterial_Sheet1.Cells(RowCnt, 0).Text
                    For i = 0 To LblName.Length - 1
                        If LblName.Substring(i, 1) = " " Then
                            StrSpace = StrSpace + " "
                        Else
                            Exit For
                        End If
                    Next
                    ' Tag keeps the untouched cell text, indent included, so the element name is
                    ' still available after Text is replaced by the display label.
                    sprRawMaterial_Sheet1.Cells(RowCnt, 0).Tag = LblName
                    sprRawMaterial_Sheet1.Cells(RowCnt, 0).Text = GetLabel(LblName.Trim, StrSpace, False)
                    ' dtMandatory is filtered on the trimmed element name; any match appends the
                    ' mandatory marker to the displayed label.
                    If dtMandatory.Select("ElementName ='" & LblName.Trim & "'").Length > 0 Then
                        sprRawMaterial_Sheet1.Cells(RowCnt, 0).Text = sprRawMaterial_Sheet1.Cells(RowCnt, 0).Text + " -  (Mandatory)"
                    End If
                Next

                ' Same label conversion for the goods purchased sheet.
                For RowCnt = 0 To sprGoods_Sheet1.NonEmptyRowCount - 1
                    StrSpace = ""
                    LblName = sprGoods_Sheet1.Cells(RowCnt, 0).Text
                    For i = 0 To LblName.Length - 1
                        If LblName.Substring(i, 1) = " " Then
                            StrSpace = StrSpace + " "
                        Else
                            Exit For
                        End If
                    Next
                    sprGoods_Sheet1.Cells(RowCnt, 0).Tag = LblName
                    sprGoods_Sheet1.Cells(RowCnt, 0).Text = GetLabel(LblName.Trim, StrSpace, False)
                    If dtMandatory.Select("ElementName ='" & LblName.Trim & "'").Length > 0 Then
                        sprGoods_Sheet1.Cells(RowCnt, 0).Text = sprGoods_Sheet1.Cells(RowCnt, 0).Text + " -  (Mandatory)"
                    End If
                Next

                ' Same label conversion for the goods traded sheet.
                For RowCnt = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
                    StrSpace = ""
                    LblName = sprGoodsTraded_Sheet1.Cells(RowCnt, 0).Text
                    For i = 0 To LblName.Length - 1
                        If LblName.Substring(i, 1) = " " Then
                            StrSpace = StrSpace + " "
                        Else
                            Exit For
                        End If
                    Next
                    sprGoodsTraded_Sheet1.Cells(RowCnt, 0).Tag = LblName
                    sprGoodsTraded_Sheet1.Cells(RowCnt, 0).Text = GetLabel(LblName.Trim, StrSpace, False)
                    If dtMandatory.Select("ElementName ='" & LblName.Trim & "'").Length > 0 Then
                        sprGoodsTraded_Sheet1.Cells(RowCnt, 0).Text = sprGoodsTraded_Sheet1.Cells(RowCnt, 0).Text + " -  (Mandatory)"
                    End If
                Next

                ' Same label conversion for the work-in-progress sheet.
                For RowCnt = 0 To sprWorkInProgress_Sheet1.NonEmptyRowCount - 1
                    StrSpace = ""
                    LblName = sprWorkInProgress_Sheet1.Cells(RowCnt, 0).Text
                    For i = 0 To LblName.Length - 1
                        If LblName.Substring(i, 1) = " " Then
                            StrSpace = StrSpace + " "
                        Else
                            Exit For
                        End If
                    Next
                    sprWorkInProgress_Sheet1.Cells(RowCnt, 0).Tag = LblName
                    sprWorkInProgress_Sheet1.Cells(RowCnt, 0).Text = GetLabel(LblName.Trim, StrSpace, False)
                    If dtMandatory.Select("ElementName ='" & LblName.Trim & "'").Length > 0 Then
                        sprWorkInProgress_Sheet1.Cells(RowCnt, 0).Text = sprWorkInProgress_Sheet1.Cells(RowCnt, 0).Text + " -  (Mandatory)"
                    End If
                Next


                ' Set after all four sheets are converted, so later clicks skip straight to
                ' opening a group.
                blnLoadLabel = True
            End If
            ' Only the listed main-grid rows open a detail group; any other row falls through and
            ' nothing happens.
            Select Case e.Row
                ' These rows are matched but have no action, so a click on them leaves the main
                ' grid as it is.
                Case 39, 41, 43, 45
                Case 38   'Details of Raw Material Consumed
                    ' The group is positioned, titled, cleared and reloaded only when it is not
                    ' already visible. The steps that hide the main grid after the If run in
                    ' either case.
                    If grpDetailsOfRawMaterial.Visible = False Then
                        grpDetailsOfRawMaterial.Visible = True
                        grpDetailsOfRawMaterial.Location = New Point(189, 179)
                        grpDetailsOfRawMaterial.BringToFront()
                        grpDetailsOfRawMaterial.Text = "Details of Raw Material Consumed For F.Y. " & DiscloserFY
                        ' The validate button is offered only when the group is opened for the
                        ' current year.
                        If DiscloserFY = strPreviousYear Then
                            btnValidateDataRawMaterialDetails.Visible = False
                        Else
                            btnValidateDataRawMaterialDetails.Visible = True
                        End If
                        ' The same sheet serves both years, so values from the previous opening
                        ' are wiped before the load for DiscloserFY. Cells in the marker colour
                        ' keep their text.
                        ClearSpread(sprRawMaterial_Sheet1)
                        ' The last argument here is -1, the same value the matching save button
                        ' passes for this table.
                        LoadHorizontalSpreadDetailsWithHeader(sprRawMaterial_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", -1)
                    End If
                    ' Hides the main grid and its side panels, and sets blnSpreadVisible so
                    ' further button clicks are ignored until a close button resets it.
                    blnSpreadVisible = True
                    sprIncomeStatement.Visible = False
                    GroupBox3.Visible = False
                    GroupBox4.Visible = False
                    grpText.Visible = False
                    Exit Sub
                Case 40  'Details of Goods Purchased
                    If grpDetailsOfGoods.Visible = False Then
                        grpDetailsOfGoods.Visible = True
                        grpDetailsOfGoods.Location = New Point(189, 179)
                        grpDetailsOfGoods.BringToFront()
                        grpDetailsOfGoods.Text = "Details of Goods Purchased For F.Y. " & DiscloserFY
                        ClearSpread(sprGoods_Sheet1)
                        LoadHorizontalSpreadDetails(sprGoods_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12")
                    End If
                    blnSpreadVisible = True
                    sprIncomeStatement.Visible = False
                    GroupBox3.Visible = False
                    GroupBox4.Visible = False
                    grpText.Visible = False
                    Exit Sub
                Case 42
                    ' Rows 42 and 46 share grpGoodsTraded and its sheet, so the layout is rebuilt
                    ' on every opening. This branch sets up manufactured and traded goods: row
                    ' headers 0 to 50 shown, columns 2 to 4 shown, columns 5 and 6 hidden.
                    If grpGoodsTraded.Visible = False Then
                        grpGoodsTraded.Visible = True
                        grpGoodsTraded.Location = New Point(124, 179)
                        grpGoodsTraded.Size = New Point(839, 476)
                        sprGoodsTraded.Size = New Point(814, 381)
                        grpGoodsTraded.BringToFront()
                        grpGoodsTraded.Text = "Details of manufactured and traded goods For F.Y. " & DiscloserFY
                        sprGoodsTraded_Sheet1.ColumnHeader.Cells(0, 0).Text = "Categories of manufactured and traded goods"
                        ' Whether row header 0 is visible is what the goods traded save and delete
                        ' handlers use to choose between the two tables.
                        For iCount As Integer = 0 To 50
                            sprGoodsTraded_Sheet1.RowHeader.Rows(iCount).Visible = True
                        Next
                        ' Cells in column 1 from row 52 to row 101 are tagged with the
                        ' finished-goods element name, matching the column tag set below.
                        For iCount As Integer = 52 To 101
                            sprGoodsTraded_Sheet1.Cells(iCount, 1).Tag = "DescriptionOfFinishedGoods"
                        Next
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(1).Visible = True
                        sprGoodsTraded_Sheet1.ColumnHeader.Cells(0, 1).Text = "Description of finished goods"
                        sprGoodsTraded_Sheet1.Columns(1).Label = "Description of finished goods"
                        sprGoodsTraded_Sheet1.Columns(1).Tag = "DescriptionOfFinishedGoods"
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(2).Visible = True
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(3).Visible = True
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(4).Visible = True
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(5).Visible = False
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(6).Visible = False
                        ClearSpread(sprGoodsTraded_Sheet1)
                        LoadHorizontalSpreadDetailsWithHeader(sprGoodsTraded_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", -1)
                    End If
                    blnSpreadVisible = True
                    sprIncomeStatement.Visible = False
                    GroupBox3.Visible = False
                    GroupBox4.Visible = False
                    grpText.Visible = False
                    Exit Sub
                Case 44   'Details of work-in-progress
                    If grpWorkInProgress.Visible = False Then
                        grpWorkInProgress.Visible = True
                        grpWorkInProgress.Location = New Point(189, 179)
                        grpWorkInProgress.BringToFront()
                        grpWorkInProgress.Text = "Details of work-in-progress For F.Y. " & DiscloserFY
                        ClearSpread(sprWorkInProgress_Sheet1)
                        LoadHorizontalSpreadDetailsWithHeader(sprWorkInProgress_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfWorkInProgressFY12", -1)
                    End If
                    blnSpreadVisible = True
                    sprIncomeStatement.Visible = False
                    GroupBox3.Visible = False
                    GroupBox4.Visible = False
                    grpText.Visible = False
                    Exit Sub
                Case 46   'Details of purchases and sales of trading companies
                    ' Sets up the same group for the trading-companies table. It also rewrites the
                    ' sheet labels, marks the mandatory ones and paints yellow the label equal to
                    ' strSearchedElement.
                    If grpGoodsTraded.Visible = False Then
                        Dim Rowcnt As Integer
                        Dim i As Integer
                        Dim StrSpace As String = ""
                        Dim lblName As String

                        For Rowcnt = 0 To sprGoodsTraded_Sheet1.NonEmptyRowCount - 1
                            StrSpace = ""
                            lblName = sprGoodsTraded_Sheet1.Cells(Rowcnt, 0).Text
                            For i = 0 To lblName.Length - 1
                                If lblName.Substring(i, 1) = " " Then
                                    StrSpace = StrSpace + " "
                                Else
                                    Exit For
                                End If
                            Next
                            If strSearchedElement = lblName.Trim Then
                                sprGoodsTraded_Sheet1.Cells(Rowcnt, 0).BackColor = Color.Yellow
                            End If
                            sprGoodsTraded_Sheet1.Cells(Rowcnt, 0).Text = GetLabel(lblName.Trim, StrSpace, False)
                            If dtMandatory.Select("ElementName ='" & lblName.Trim & "'").Length > 0 Then
                                sprGoodsTraded_Sheet1.Cells(Rowcnt, 0).Text = sprGoodsTraded_Sheet1.Cells(Rowcnt, 0).Text + " -  (Mandatory)"
                            End If
                        Next

                        ' The wider location and size here fit the two extra columns this layout
                        ' shows.
                        grpGoodsTraded.Visible = True
                        grpGoodsTraded.Location = New Point(50, 179)
                        grpGoodsTraded.Size = New Point(900, 476)
                        sprGoodsTraded.Size = New Point(870, 381)
                        grpGoodsTraded.BringToFront()
                        grpGoodsTraded.Text = "Details of purchases and sales of trading companies For F.Y. " & DiscloserFY
                        sprGoodsTraded_Sheet1.ColumnHeader.Cells(0, 0).Text = "Categories of traded goods"
                        ' Hiding row headers 0 to 50 is the marker the save and delete handlers
                        ' read to pick the trading-companies table.
                        For iCount As Integer = 0 To 50
                            sprGoodsTraded_Sheet1.RowHeader.Rows(iCount).Visible = False
                        Next
                        ' Rows 52 to 101 in column 1 are tagged with the traded-goods element
                        ' name, in place of the finished-goods tag set for row 42.
                        For iCount As Integer = 52 To 101
                            sprGoodsTraded_Sheet1.Cells(iCount, 1).Tag = "DescriptionOfTradedGoods"
                        Next
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(1).Visible = True
                        sprGoodsTraded_Sheet1.ColumnHeader.Cells(0, 1).Text = "Description of traded goods"
                        sprGoodsTraded_Sheet1.Columns(1).Label = "Description of traded goods"
                        sprGoodsTraded_Sheet1.Columns(1).Tag = "DescriptionOfTradedGoods"
                        ' Columns 2 to 4 are hidden and columns 5 and 6 shown, the reverse of the
                        ' row 42 layout.
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(2).Visible = False
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(3).Visible = False
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(4).Visible = False
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(5).Visible = True
                        sprGoodsTraded_Sheet1.ColumnHeader.Columns(6).Visible = True
                        ClearSpread(sprGoodsTraded_Sheet1)
                        LoadHorizontalSpreadDetailsWithHeader(sprGoodsTraded_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", -1)
                    End If
                    blnSpreadVisible = True
                    sprIncomeStatement.Visible = False
                    GroupBox3.Visible = False
                    GroupBox4.Visible = False
                    grpText.Visible = False
                    Exit Sub
                ' Opens the raw materials, spare parts and components table. It passes 0 as the
                ' last argument to the load, where the other header-based tables pass -1, and its
                ' save and delete buttons pass the same 0.
                Case 115
                    If grpDetailsofRowMaterialAndSpareParts.Visible = False Then
                        grpDetailsofRowMaterialAndSpareParts.Visible = True
                        grpDetailsofRowMaterialAndSpareParts.Location = New Point(189, 179)
                        grpDetailsofRowMaterialAndSpareParts.BringToFront()
                        grpDetailsofRowMaterialAndSpareParts.Text = "Details of raw materials, spare parts and components consumed [Table]" & " For F.Y. " & DiscloserFY
                        ClearSpread(sprDetailsofRowMaterialAndSpareParts_Sheet1)
                        LoadHorizontalSpreadDetailsWithHeader(sprDetailsofRowMaterialAndSpareParts_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", 0)
                    End If
                    blnSpreadVisible = True
                    sprIncomeStatement.Visible = False
                    GroupBox3.Visible = False
                    GroupBox4.Visible = False
                    grpText.Visible = False
                    Exit Sub
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Blanks the text of every cell inside the sheet's non-empty range, except cells whose back
    ''' colour is the (192,192,255) marker, which keep their text. An empty sheet has a non-empty
    ''' row count of 0, so nothing runs.
    ''' </summary>
    Private Sub ClearSpread(ByRef Spread As FarPoint.Win.Spread.SheetView)
        Dim COl As Integer
        Dim Row As Integer
        For Row = 0 To Spread.NonEmptyRowCount - 1
            For COl = 0 To Spread.NonEmptyColumnCount - 1
                If Spread.Cells(Row, COl).BackColor <> Color.FromArgb(192, 192, 255) Then
                    Spread.Cells(Row, COl).Text = ""
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Fires when the cursor moves in the main grid. Header positions (row -1) are skipped.
    ''' </summary>
    Private Sub sprIncomeStatement_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprIncomeStatement.EnterCell
        If e.Row = -1 Then
            Exit Sub
        End If
        Dim ElementId As String = ""
        ' The Tag set at load holds the raw element text; trimming it gives the element name used
        ' to look up the rule and definition text.
        ElementId = sprIncomeStatement_Sheet1.Cells(e.Row, 0).Tag.Trim
        If ElementId <> "" Then
            ' The rule and definition boxes are refreshed only when the row carries an element
            ' name; otherwise they keep the previous row's text.
            txtRule.Text = LoadRule(ElementId, False, "AdditionalInformationStatementOfProfitAndLoss")
            txtDefination.Text = LoadLabelDefination(ElementId, False)
        End If
        txtNotetext.Text = ""
        ' PeachPuff marks text-block cells. Their content is copied to txtNotetext for editing and
        ' is written back by btnRefresh_Click.
        If sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).Text
        End If
    End Sub

    ''' <summary>
    ''' Saves the whole main grid to the AdditionalDetailsIncomeStatement table. Success is read
    ''' from the shared blnSaved flag, not from a return value.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ERR1
        SaveVerticleSpreadDetails(sprIncomeStatement_Sheet1, "AdditionalDetailsIncomeStatement")
        If blnSaved = True Then
            ' The unsaved-changes flag is cleared only after a successful save, so a failed save
            ' still triggers the prompt on closing.
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
EXIT1:
        Exit Sub
' Any runtime error is shown to the user, logged with the handler name, and then the handler
' exits.
ERR1:    MsgBox(Err.Description)
        LogError(Err.Description, "frmAdditionalDetIncomeTaxStmt _ btnSave_Click")
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' Fills the main grid with saved values for AdditionalDetailsIncomeStatement. lblFillFrom is
    ''' shown when the shared blnLoadFromSave flag reports that the values came from saved data.
    ''' </summary>
    Private Sub LoadAdditionalDetailsIncomeStatement()
        On Error GoTo ERR1

        LoadVerticleSpreadDetails(sprIncomeStatement_Sheet1, "AdditionalDetailsIncomeStatement")
        If blnLoadFromSave = True Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
EXIT1:
        Exit Sub
ERR1:
        ' Errors here are logged only; the user sees no message and the grid keeps whatever was
        ' loaded before the failure.
        LogError(Err.Description, Me.Name & "-" & "LoadAdditionalDetailsIncomeStatement")
        Resume EXIT1

    End Sub

    ''' <summary>
    ''' Offers to save only when something changed and saving is allowed; btnSave is disabled when
    ''' the form is already open elsewhere. Closing is never cancelled, whatever the answer.
    ''' </summary>
    Private Sub frmAdditionalDetIncomeTaxStmt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", MsgBoxStyle.Question + vbYesNo) = vbYes Then
                ' Reuses the save button handler directly, passing the closing event arguments as
                ' its EventArgs.
                btnSave_Click(sender, e)
            End If
        End If
        ' Releases the open-form record set by setFormStatus in Load; it runs whether or not the
        ' user chose to save.
        deleteFormStatus((Me.Name))
    End Sub

    ''' <summary>
    ''' Prepares the form in a fixed order: colours and widths, formula cell locking, label
    ''' conversion, loading saved values, placing the cursor, then the open-form check.
    ''' </summary>
    Private Sub frmAdditionalDetIncomeTaxStmt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error GoTo ERR1
        frmMainForm.pnlMain.Visible = True
        ' The same colour from intRed, intGreen and intBlue is used for the form and for the empty
        ' area of all six grids.
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprDetailsofRowMaterialAndSpareParts_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprGoods_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprGoodsTraded_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprIncomeStatement_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprRawMaterial_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        sprWorkInProgress_Sheet1.GrayAreaBackColor = Color.FromArgb(intRed, intGreen, intBlue)
        lblIncomeStatement.Width = frmMainForm.Width
        lblFillFrom.Width = frmMainForm.Width
        lblstatus.Width = frmMainForm.Width
        lblstatus.Location = New Point(0, lblstatus.Location.Y)
        Dim i As Integer
        Dim k As Integer
        Dim LblName As String
        Dim StrSpace As String = ""
        Dim elementrow As Integer = -1
        ' Locks formula cells of the main grid in columns 1 and 2 before any data arrives; the
        ' KeyDown handler will not clear locked cells.
        LockFormulaFields(sprIncomeStatement, 1, 2)
        ' Converts every non-empty label row of the main grid. The raw text goes into Tag, the
        ' display label gets the original indent, and mandatory labels get the marker and blue
        ' text. The row matching strSearchedElement is painted yellow and remembered.
        For i = 0 To sprIncomeStatement_Sheet1.NonEmptyRowCount - 1
            StrSpace = ""
            LblName = sprIncomeStatement_Sheet1.Cells(i, 0).Text
            For k = 0 To LblName.Length - 1
                If LblName.Substring(k, 1) = " " Then
                    StrSpace = StrSpace & " "
                Else
                    Exit For
                End If
            Next
            sprIncomeStatement_Sheet1.Cells(i, 0).Tag = LblName
            If strSearchedElement = LblName.Trim Then
                sprIncomeStatement_Sheet1.Cells(i, 0).BackColor = Color.Yellow
                elementrow = i
            End If
            sprIncomeStatement_Sheet1.Cells(i, 0).Text = GetLabel(LblName.Trim, StrSpace, False)
            If dtMandatory.Select("ElementName ='" & LblName.Trim & "'").Length > 0 Then
                sprIncomeStatement_Sheet1.Cells(i, 0).Text = sprIncomeStatement_Sheet1.Cells(i, 0).Text & " -  (Mandatory)"
                sprIncomeStatement_Sheet1.Cells(i, 0).ForeColor = Color.Blue
            End If
        Next
        ' Appends the report nature to the heading; any other value of intNatureOfReport leaves
        ' the heading unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblIncomeStatement.Text = lblIncomeStatement.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblIncomeStatement.Text = lblIncomeStatement.Text & " : Consolidated "
        End If
        ' Called after the labels are converted, so each Tag already holds its element text when
        ' saved values are loaded.
        LoadAdditionalDetailsIncomeStatement()
        ' When a searched element was found, the cursor goes to its current-year column so the
        ' user lands on it.
        If elementrow <> -1 Then
            sprIncomeStatement_Sheet1.SetActiveCell(elementrow, 1)
        End If
        ' When the form is already marked open elsewhere, all twelve save and delete buttons are
        ' disabled, and a red status line shows the machine from UserCompName. Otherwise this
        ' instance registers itself as the open copy.
        If GetFormStatus(Me.Name) = True Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            btnSaveDetailsOfGoods.Enabled = False
            btnSaveDetailsOfRawMaterial.Enabled = False
            btnSaveDetailsofRowMaterialAndSpareParts.Enabled = False
            btnSaveGoodsTraded.Enabled = False
            btnSaveWorkInProgress.Enabled = False
            btnDeleteDetailsOfGoods.Enabled = False
            btnDeleteDetailsofRowMaterialAndSpareParts.Enabled = False
            btnDeleteGoodsTraded.Enabled = False
            btnDeleteRawMaterialDetails.Enabled = False
            btnDeleteWorkInProgress.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Me.Name, Me)
            lblstatus.Visible = False
        End If
EXIT1:    Exit Sub
ERR1:     LogError(Err.Description, Me.Name & "_" & "_Load")
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' Saves the goods purchased sheet with the non-header save routine, the counterpart of the
    ''' LoadHorizontalSpreadDetails call used when row 40 opens the group.
    ''' </summary>
    Private Sub btnSaveDetailsOfGoods_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDetailsOfGoods.Click
        On Error GoTo ERR1
        SaveHoriZontalSpreadDetails(sprGoods_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12")
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
EXIT1:
        Exit Sub
ERR1:    MsgBox(Err.Description)
        LogError(Err.Description, Me.Name & "_" & "btnSaveDetailsOfGoods_Click")
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' Closes the goods purchased group and restores the main grid and its panels; clearing
    ''' blnSpreadVisible lets button clicks open groups again.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        grpDetailsOfGoods.Visible = False
        blnSpreadVisible = False
        sprIncomeStatement.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True

    End Sub

    ''' <summary>
    ''' Saves the raw material sheet for DiscloserFY with the same table name and -1 argument that
    ''' the row 38 load uses.
    ''' </summary>
    Private Sub btnSaveDetailsOfRawMaterial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDetailsOfRawMaterial.Click
        On Error GoTo ERR1
        SaveHoriZontalSpreadDetailsWithHeader(sprRawMaterial_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", -1)
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
EXIT1:
        Exit Sub
ERR1:    MsgBox(Err.Description)
        LogError(Err.Description, Me.Name & "_" & "btnSaveDetailsOfRawMaterial_Click")
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' When validation is active, column 4 of the validation grid's selected row supplies a row
    ''' number in ActiveSheet. Column 0 of that row is painted in the marker colour, which
    ''' ClearSpread also preserves, before the group is hidden.
    ''' </summary>
    Private Sub btnCloseRawMaterialDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseRawMaterialDetails.Click
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        grpDetailsOfRawMaterial.Visible = False
        blnSpreadVisible = False
        sprIncomeStatement.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True

    End Sub

    ''' <summary>
    ''' Opens the footnote editor for the active main-grid cell. It does nothing when the cursor is
    ''' in the label column.
    ''' </summary>
    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        If sprIncomeStatement_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            ' The element name shown comes from the Tag set at load, not from the displayed label
            ' text.
            lblElementName.Text = sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, 0).Tag.trim
            ' Column 1 shows the current year and column 2 the previous year; other columns leave
            ' the year label as it was.
            If sprIncomeStatement_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprIncomeStatement_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            ' The footnote is kept in the cell's Note property, which the save routine stores
            ' along with the values.
            txtFootNote.Text = sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).Note
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited footnote to whichever cell is active now, so the cursor must not have
    ''' moved since the editor opened.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Removes the footnote of the active cell and marks the form as changed so closing prompts for
    ''' a save.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    ''' <summary>
    ''' Prints the main grid with the form title and current year as caption and a fixed third
    ''' argument.
    ''' </summary>
    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        PrintSpreadSheet(sprIncomeStatement, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Adds the company, filing year and report type parameters that every delete here and both
    ''' MatchCYPY queries expect. A null strFY is sent as an empty string, because a parameter whose
    ''' value is Nothing is not sent to SQL Server at all.
    ''' </summary>
    Private Sub AddCompanyParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        cmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes saved rows for this company, year and report type from
    ''' the main table and six detail tables.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo ERR1
        If MsgBox("Do you want to delete All Data saved in the " & lblIncomeStatement.Text & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The shared connection is reopened when it is closed or broken, so the deletes below can
        ' run after an earlier failure.
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' The filter uses FY only, so detail rows for both years saved under the current filing
        ' year are removed together.
        StrSql = "Delete From [AdditionalDetailsIncomeStatement] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        Dim CmDelete As New SqlCommand(StrSql, cnDraleTix)
        AddCompanyParameters(CmDelete)
        ' Each delete runs on its own without a transaction; if one fails, the error handler logs
        ' it and the deletes already done stay done.
        CmDelete.ExecuteNonQuery()

        StrSql = "Delete From [NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        CmDelete = New SqlCommand(StrSql, cnDraleTix)
        AddCompanyParameters(CmDelete)
        CmDelete.ExecuteNonQuery()

        StrSql = "Delete From [NotesAdditionalInformationDetailsOfGoodsPurchasedFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        CmDelete = New SqlCommand(StrSql, cnDraleTix)
        AddCompanyParameters(CmDelete)
        CmDelete.ExecuteNonQuery()

        StrSql = "Delete From [NotesAdditionalInformationDetailsOfWorkInProgressFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        CmDelete = New SqlCommand(StrSql, cnDraleTix)
        AddCompanyParameters(CmDelete)
        CmDelete.ExecuteNonQuery()

        StrSql = "Delete From [NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        CmDelete = New SqlCommand(StrSql, cnDraleTix)
        AddCompanyParameters(CmDelete)
        CmDelete.ExecuteNonQuery()

        StrSql = "Delete From [NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        CmDelete = New SqlCommand(StrSql, cnDraleTix)
        AddCompanyParameters(CmDelete)
        CmDelete.ExecuteNonQuery()

        StrSql = "Delete From [NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        CmDelete = New SqlCommand(StrSql, cnDraleTix)
        AddCompanyParameters(CmDelete)
        CmDelete.ExecuteNonQuery()

        ' The displayed sheets are blanked to match the database, keeping marker-coloured cells as
        ' ClearSpread does.
        ClearSpread(sprIncomeStatement_Sheet1)
        ClearSpread(sprRawMaterial_Sheet1)
        ClearSpread(sprGoods_Sheet1)
        ClearSpread(sprGoodsTraded_Sheet1)
        ClearSpread(sprWorkInProgress_Sheet1)

        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)
        lblFillFrom.Visible = False
EXIT1:
        Exit Sub
ERR1:     LogError(Err.Description, Me.Name & " - " & "btnDelete_Click")
        Resume EXIT1

    End Sub

    ''' <summary>
    ''' Any edit in the main grid marks the form as changed and refreshes the text-block box for
    ''' PeachPuff cells.
    ''' </summary>
    Private Sub sprIncomeStatement_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprIncomeStatement.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        If sprIncomeStatement_Sheet1.Cells(e.Row, e.Column).BackColor = Color.PeachPuff Then
            txtNotetext.Text = sprIncomeStatement_Sheet1.Cells(e.Row, e.Column).Text
        End If
        ' Row 161 holds a start date, which must not be later than today. Row 162 holds an end
        ' date, which must be neither later than today nor earlier than the row 161 date in the
        ' same column. An entry that breaks this is reset.
        Select Case e.Row
            Case 161
                If CDate(sprIncomeStatement_Sheet1.Cells(e.Row, e.Column).Text) > Date.Now Then
                    MsgBox("Should be less than or equal to system date. This can be less than the date of incorporation of the filing company.")
                    sprIncomeStatement_Sheet1.Cells(e.Row, e.Column).ResetText()

                End If
            Case 162
                If CDate(sprIncomeStatement_Sheet1.Cells(e.Row, e.Column).Text) > Date.Now Or CDate(sprIncomeStatement_Sheet1.Cells(e.Row, e.Column).Text) < CDate(sprIncomeStatement_Sheet1.Cells(161, e.Column).Text) Then
                    MsgBox("Should be less than or equal to system date. Should be greater than or equal to 'Start Date Of Accounting Period Of Partnership Firm Or Association Of Persons Or Limited Liability Partnerships In Respect Of Which Profit Or Losses Have Been Accounted In Companys Books In Case Where Year Ending Is Different For Partnership Firm Or Association Of Persons Or Limited Liability Partnerships And Company'. This can be less than the date of incorporation of the filing company.")
                    sprIncomeStatement_Sheet1.Cells(e.Row, e.Column).ResetText()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Delete or Escape clears the active cell's text, but only when that cell is selected and not
    ''' locked, such as the formula cells locked at load.
    ''' </summary>
    Private Sub sprIncomeStatement_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprIncomeStatement.KeyDown
        Dim nRow As Integer = sprIncomeStatement_Sheet1.ActiveRowIndex
        Dim nCol As Integer = sprIncomeStatement_Sheet1.ActiveColumnIndex

        If (e.KeyCode = Keys.Delete) Or (e.KeyCode = Keys.Escape) Then
            If sprIncomeStatement_Sheet1.IsSelected(nRow, nCol) And Not sprIncomeStatement_Sheet1.Cells(nRow, nCol).Locked Then
                sprIncomeStatement_Sheet1.Cells(nRow, nCol).ResetText()
            End If
        End If
    End Sub

    ''' <summary>
    ''' After confirmation, writes txtNotetext into the active cell. This happens only for PeachPuff
    ''' text-block cells, and only then is the form marked as changed.
    ''' </summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        Dim result As Integer = MsgBox("This will assign the text to specified Cell! Are you sure you want to assign the changed text.", MsgBoxStyle.OkCancel)
        If result = MsgBoxResult.Cancel Then
            Exit Sub
        End If
        If sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).BackColor = Color.PeachPuff Then
            sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).Text = txtNotetext.Text
            blnDataChange = True
        End If
    End Sub

    ''' <summary>
    ''' For LightCyan cells, shows the cell text in the disclosure window. The window title always
    ''' names the previous year.
    ''' </summary>
    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click

        If sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            frmDisclosure.Show()
            frmDisclosure.BringToFront()
            frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & strPreviousYear
            frmDisclosure.rtxtDisclosure.Text = sprIncomeStatement_Sheet1.Cells(sprIncomeStatement_Sheet1.ActiveRowIndex, sprIncomeStatement_Sheet1.ActiveColumnIndex).Text
        End If

    End Sub

    ''' <summary>
    ''' Prints whichever of the four detail grids has focus; when focus is anywhere else, nothing is
    ''' printed.
    ''' </summary>
    Private Sub PrintSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintSheetToolStripMenuItem.Click
        If Me.ActiveControl.Equals(sprRawMaterial) = True Then
            PrintSpreadSheet(sprRawMaterial, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
        ElseIf Me.ActiveControl.Equals(sprGoods) = True Then
            PrintSpreadSheet(sprGoods, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
        ElseIf Me.ActiveControl.Equals(sprGoodsTraded) = True Then
            PrintSpreadSheet(sprGoodsTraded, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
        ElseIf Me.ActiveControl.Equals(sprWorkInProgress) = True Then
            PrintSpreadSheet(sprWorkInProgress, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
        End If

    End Sub

    ''' <summary>
    ''' Removes the active row from the raw material or goods purchased grid only. The removal is on
    ''' screen until that grid is saved.
    ''' </summary>
    Private Sub DeleteRowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteRowToolStripMenuItem.Click
        If Me.ActiveControl.Equals(sprRawMaterial) = True Then
            sprRawMaterial_Sheet1.RemoveRows(sprRawMaterial_Sheet1.ActiveRowIndex, 1)
        ElseIf Me.ActiveControl.Equals(sprGoods) = True Then
            sprGoods_Sheet1.RemoveRows(sprGoods_Sheet1.ActiveRowIndex, 1)
        End If

    End Sub

    ''' <summary>
    ''' Saves the work-in-progress sheet for DiscloserFY with the same arguments its row 44 load
    ''' uses.
    ''' </summary>
    Private Sub btnSaveWorkInProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveWorkInProgress.Click
        On Error GoTo ERR1
        SaveHoriZontalSpreadDetailsWithHeader(sprWorkInProgress_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfWorkInProgressFY12", -1)
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
EXIT1:
        Exit Sub
ERR1:    MsgBox(Err.Description)
        LogError(Err.Description, Me.Name & "_" & "btnSaveWorkInProgress_Click")
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' Closes the work-in-progress group and restores the main grid and its panels, letting button
    ''' clicks open groups again.
    ''' </summary>
    Private Sub btnCloseWorkInProgress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseWorkInProgress.Click
        grpWorkInProgress.Visible = False
        blnSpreadVisible = False
        sprIncomeStatement.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    ''' <summary>
    ''' The shared goods traded sheet is saved to one of two tables. When row header 0 and column 1
    ''' are both visible, which the row 42 layout sets, it goes to the manufactured and traded goods
    ''' table; otherwise, as after the row 46 layout, it goes to the trading-companies table.
    ''' </summary>
    Private Sub btnSaveGoodsTraded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveGoodsTraded.Click
        On Error GoTo ERR1
        If sprGoodsTraded_Sheet1.RowHeader.Rows(0).Visible = True And sprGoodsTraded_Sheet1.ColumnHeader.Columns(1).Visible = True Then
            SaveHoriZontalSpreadDetailsWithHeader(sprGoodsTraded_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", -1)
        Else
            SaveHoriZontalSpreadDetailsWithHeader(sprGoodsTraded_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", -1)
        End If
        If blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
EXIT1:
        Exit Sub
ERR1:    MsgBox(Err.Description)
        LogError(Err.Description, Me.Name & "_" & "btnSaveGoodsTraded_Click")
        Resume EXIT1
    End Sub

    ''' <summary>
    ''' Closes the goods traded group in either layout and restores the main grid and its panels.
    ''' </summary>
    Private Sub btnCloseGoodsTraded_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseGoodsTraded.Click
        grpGoodsTraded.Visible = False
        blnSpreadVisible = False
        sprIncomeStatement.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    ''' <summary>
    ''' Saves the spare parts table with 0 as the last argument, matching the value its row 115 load
    ''' uses.
    ''' </summary>
    Private Sub btnSaveDetailsofRowMaterialAndSpareParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDetailsofRowMaterialAndSpareParts.Click
        SaveHoriZontalSpreadDetailsWithHeader(sprDetailsofRowMaterialAndSpareParts_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", 0)
        If blnSaved = True Then
            MsgBox("Saved Succesfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    ''' <summary>
    ''' Closes the spare parts group and restores the main grid and its panels.
    ''' </summary>
    Private Sub btnCloseDetailsofRowMaterialAndSpareParts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseDetailsofRowMaterialAndSpareParts.Click
        grpDetailsofRowMaterialAndSpareParts.Visible = False
        blnSpreadVisible = False
        sprIncomeStatement.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True

    End Sub

    Private Sub sprIncomeStatement_CellClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIncomeStatement.CellClick

    End Sub

    Private Sub sprIncomeStatement_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprIncomeStatement.CellDoubleClick
        Dim col = e.Column
    End Sub

    Private Sub sprWorkInProgress_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprWorkInProgress.CellDoubleClick
        Dim col = e.Column
    End Sub

    Private Sub sprGoodsTraded_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprGoodsTraded.CellDoubleClick
        Dim col = e.Column
    End Sub

    Private Sub sprDetailsofRowMaterialAndSpareParts_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailsofRowMaterialAndSpareParts.CellDoubleClick

    End Sub

    Private Sub sprGoods_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprGoods.CellDoubleClick
        Dim col = e.Column
    End Sub

    Private Sub sprRawMaterial_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprRawMaterial.CellDoubleClick
        Dim col = e.Column
    End Sub

    ''' <summary>
    ''' Deletes the saved raw material rows for DiscloserFY, passing 1 as the last argument, the
    ''' same as the goods purchased, work-in-progress and goods traded deletes.
    ''' </summary>
    Private Sub btnDeleteRawMaterialDetails_Click(sender As Object, e As EventArgs) Handles btnDeleteRawMaterialDetails.Click
        DeleteTableDetails(sprRawMaterial_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", 1)
    End Sub

    Private Sub btnDeleteWorkInProgress_Click(sender As Object, e As EventArgs) Handles btnDeleteWorkInProgress.Click
        DeleteTableDetails(sprWorkInProgress_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfWorkInProgressFY12", 1)
    End Sub

    ''' <summary>
    ''' Chooses the table to delete from by the same header-visibility test the goods traded save
    ''' uses.
    ''' </summary>
    Private Sub btnDeleteGoodsTraded_Click(sender As Object, e As EventArgs) Handles btnDeleteGoodsTraded.Click
        If sprGoodsTraded_Sheet1.RowHeader.Rows(0).Visible = True And sprGoodsTraded_Sheet1.ColumnHeader.Columns(1).Visible = True Then
            DeleteTableDetails(sprGoodsTraded_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfManufacturedAndTradedGoodsFY12", 1)
        Else
            DeleteTableDetails(sprGoodsTraded_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfPurchasesAndSalesOfTradingCompaniesFY12", 1)
        End If
    End Sub

    ''' <summary>
    ''' The spare parts delete passes 0 where the other detail deletes pass 1.
    ''' </summary>
    Private Sub btnDeleteDetailsofRowMaterialAndSpareParts_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsofRowMaterialAndSpareParts.Click
        DeleteTableDetails(sprDetailsofRowMaterialAndSpareParts_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfRawMaterialsSparePartsAndComponentsConsumedFY12", 0)
    End Sub

    Private Sub btnDeleteDetailsOfGoods_Click(sender As Object, e As EventArgs) Handles btnDeleteDetailsOfGoods.Click
        DeleteTableDetails(sprGoods_Sheet1, DiscloserFY, "NotesAdditionalInformationDetailsOfGoodsPurchasedFY12", 1)
    End Sub
    ''' <summary>
    ''' Checks that the current-year revenue from sale of products agrees across three saved tables.
    ''' It uses the shared connection without reopening it, so that connection must already be open.
    ''' </summary>
    Private Sub btnValidateData_Click(sender As Object, e As EventArgs) Handles btnValidateData.Click

        ' Before a new run, the row picked in the validation grid is painted back to the marker
        ' colour in ActiveSheet.
        If blnValidateData = True Then
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If

        Dim drd As SqlDataReader

        ' Each of the three queries reads the RevenueFromSaleOfProducts row for the company and
        ' filing year. Val of the column text gives the amount, and a null column gives an empty
        ' string, which Val turns into 0.
        StrSql = "select * from AdditionalDetailsIncomeStatement where  CompanyID = @CompanyID and FY = @FY and ElementName = 'RevenueFromSaleOfProducts'"
        Dim cmdPrevYear1 As New SqlCommand(StrSql, cnDraleTix)
        cmdPrevYear1.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdPrevYear1.Parameters.AddWithValue("@FY", If(strFY, ""))
        drd = cmdPrevYear1.ExecuteReader

        Dim ValueinProfitLossStatmnt1 As Double
        Dim ValueinProfitLossStatmntPY1 As Double
        ' When no row is found, the amounts keep the Double default of 0.
        If drd.Read = True Then
            ValueinProfitLossStatmnt1 = Val(drd.Item("CYAmount").ToString)
            ValueinProfitLossStatmntPY1 = Val(drd.Item("PYAmount").ToString)
        End If
        drd.Close()

        StrSql = "select * from NotesSubclassificationAndNotesOnIncomeAndExpensesFY12 where  CompanyID = @CompanyID and FY = @FY and ElementName = 'RevenueFromSaleOfProducts'"
        Dim cmdPrevYear12 As New SqlCommand(StrSql, cnDraleTix)
        cmdPrevYear12.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdPrevYear12.Parameters.AddWithValue("@FY", If(strFY, ""))
        drd = cmdPrevYear12.ExecuteReader
        Dim ValueinProfitLossStatmnt12 As Double
        Dim ValueinProfitLossStatmntPY12 As Double
        If drd.Read = True Then
            ValueinProfitLossStatmnt12 = Val(drd.Item("CYAmount").ToString)
            ValueinProfitLossStatmntPY12 = Val(drd.Item("PYAmount").ToString)
        End If
        drd.Close()

        StrSql = "select * from IncomeStatementMain where  CompanyID = @CompanyID and FY = @FY and ElementName = 'RevenueFromSaleOfProducts'"
        Dim cmdPrevYear13 As New SqlCommand(StrSql, cnDraleTix)
        cmdPrevYear13.Parameters.AddWithValue("@CompanyID", intCompanyID)
        cmdPrevYear13.Parameters.AddWithValue("@FY", If(strFY, ""))
        drd = cmdPrevYear13.ExecuteReader
        Dim ValueinProfitLossStatmnt As Double = 0
        Dim ValueinProfitLossStatmntPY As Double = 0
        If drd.Read = True Then
            ValueinProfitLossStatmnt = Val(drd.Item("CYAmount").ToString)
            ValueinProfitLossStatmntPY = Val(drd.Item("PYAmount").ToString)
        End If
        drd.Close()

        ' Only the current-year amounts are compared. For example, 500, 500 and 0 (the last table
        ' has no row) differ, so the error grid is filled; 500 in all three gives the success
        ' message. Previous-year amounts are shown in the error grid but not compared.
        If ValueinProfitLossStatmnt1 <> ValueinProfitLossStatmnt12 Or ValueinProfitLossStatmnt12 <> ValueinProfitLossStatmnt Or ValueinProfitLossStatmnt1 <> ValueinProfitLossStatmnt Then
            ' Error grid rows 0, 1 and 2 each list a source heading, the element label in blue,
            ' and the current- and previous-year amounts from that source.
            frmError.sprvalidation_Sheet1.Cells(0, 0).Text = "[300600] Additional Information Statement of profit & Loss"
            frmError.sprvalidation_Sheet1.Cells(0, 1).ForeColor = Color.Blue
            frmError.sprvalidation_Sheet1.Cells(0, 1).Text = "Revenue From Sale Of Products"
            frmError.sprvalidation_Sheet1.Cells(0, 2).Text = ValueinProfitLossStatmnt1
            frmError.sprvalidation_Sheet1.Cells(0, 3).Text = ValueinProfitLossStatmntPY1


            frmError.sprvalidation_Sheet1.Cells(1, 0).Text = "[300500] Notes - Subclassification and notes on income and expenses"
            frmError.sprvalidation_Sheet1.Cells(1, 1).ForeColor = Color.Blue
            frmError.sprvalidation_Sheet1.Cells(1, 1).Text = "Revenue From Sale Of Products"
            frmError.sprvalidation_Sheet1.Cells(1, 2).Text = ValueinProfitLossStatmnt12
            frmError.sprvalidation_Sheet1.Cells(1, 3).Text = ValueinProfitLossStatmntPY12


            frmError.sprvalidation_Sheet1.Cells(2, 0).Text = "[100200] Statement of Profit and Loss"
            frmError.sprvalidation_Sheet1.Cells(2, 1).ForeColor = Color.Blue
            frmError.sprvalidation_Sheet1.Cells(2, 1).Text = "Revenue From Sale Of Products"
            frmError.sprvalidation_Sheet1.Cells(2, 2).Text = ValueinProfitLossStatmnt
            frmError.sprvalidation_Sheet1.Cells(2, 3).Text = ValueinProfitLossStatmntPY
            frmError.Show()
        Else
            MsgBox("Sheet Validated Successfully")
        End If
    End Sub

    ''' <summary>
    ''' These validate buttons only bring the validation window forward without running any check.
    ''' </summary>
    Private Sub btnValidateDataWorkInProgress_Click(sender As Object, e As EventArgs) Handles btnValidateDataWorkInProgress.Click
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataGoodsTraded_Click(sender As Object, e As EventArgs) Handles btnValidateDataGoodsTraded.Click
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataDetailsofRowMaterialAndSpareParts_Click(sender As Object, e As EventArgs) Handles btnValidateDataDetailsofRowMaterialAndSpareParts.Click
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnValidateDataDetailsOfGoods_Click(sender As Object, e As EventArgs) Handles btnValidateDataDetailsOfGoods.Click
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' Sets blnMatchRows through MatchCYPY, repaints the previously picked validation row, and
    ''' closes the validation window. It then runs ValidatePLDetailTable on the raw material sheet
    ''' for DiscloserFY and shows the window again.
    ''' </summary>
    Private Sub btnValidateDataRawMaterialDetails_Click(sender As Object, e As EventArgs) Handles btnValidateDataRawMaterialDetails.Click
        MatchCYPY("NotesAdditionalInformationDetailsOfRawMaterialsConsumedFY12", strFY, strPreviousYear)
        If blnValidateData = True Then
            ' The repaint must come before the Close below, because it reads the active row of the
            ' validation grid that the Close discards.
            ActiveSheet.Cells(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value, 0).BackColor = Color.FromArgb(192, 192, 255)
        End If
        ' Closing the default form instance disposes it, so the Show below builds a fresh window
        ' holding only the new results.
        frmValidation.Close()

        ValidatePLDetailTable(sprRawMaterial_Sheet1, DiscloserFY)

        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    ''' <summary>
    ''' From row 2 on, a value in column 1 or 2 is accepted only when both columns of the row above
    ''' are filled. For example, typing in row 5 column 2 while row 4 column 1 is empty shows the
    ''' message and blanks the new entry. Rows 0 and 1 are not checked.
    ''' </summary>
    Private Sub sprWorkInProgress_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprWorkInProgress.Change
        If e.Row > 1 Then
            If e.Column = 1 And (sprWorkInProgress_Sheet1.Cells(e.Row - 1, 1).Text = "" Or sprWorkInProgress_Sheet1.Cells(e.Row - 1, 2).Text = "") Then
                MsgBox("Value Must be Present in Last Row, Please Enter Values for Member in Sequential Order")
                sprWorkInProgress_Sheet1.Cells(e.Row, 1).Text = ""
            End If
            If e.Column = 2 And (sprWorkInProgress_Sheet1.Cells(e.Row - 1, 1).Text = "" Or sprWorkInProgress_Sheet1.Cells(e.Row - 1, 2).Text = "") Then
                MsgBox("Value Must be Present in Last Row, Please Enter Values for Member in Sequential Order")
                sprWorkInProgress_Sheet1.Cells(e.Row, 2).Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequential-entry rule for the goods purchased grid.
    ''' </summary>
    Private Sub sprGoods_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprGoods.Change
        If e.Row > 1 Then
            If e.Column = 1 And (sprGoods_Sheet1.Cells(e.Row - 1, 1).Text = "" Or sprGoods_Sheet1.Cells(e.Row - 1, 2).Text = "") Then
                MsgBox("Value Must be Present in Last Row, Please Enter Values for Member in Sequential Order")
                sprGoods_Sheet1.Cells(e.Row, 1).Text = ""
            End If
            If e.Column = 2 And (sprGoods_Sheet1.Cells(e.Row - 1, 1).Text = "" Or sprGoods_Sheet1.Cells(e.Row - 1, 2).Text = "") Then
                MsgBox("Value Must be Present in Last Row, Please Enter Values for Member in Sequential Order")
                sprGoods_Sheet1.Cells(e.Row, 2).Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same sequential-entry rule for the raw material grid.
    ''' </summary>
    Private Sub sprRawMaterial_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprRawMaterial.Change
        If e.Row > 1 Then
            If e.Column = 1 And (sprRawMaterial_Sheet1.Cells(e.Row - 1, 1).Text = "" Or sprRawMaterial_Sheet1.Cells(e.Row - 1, 2).Text = "") Then
                MsgBox("Value Must be Present in Last Row, Please Enter Values for Member in Sequential Order")
                sprRawMaterial_Sheet1.Cells(e.Row, 1).Text = ""
            End If
            If e.Column = 2 And (sprRawMaterial_Sheet1.Cells(e.Row - 1, 1).Text = "" Or sprRawMaterial_Sheet1.Cells(e.Row - 1, 2).Text = "") Then
                MsgBox("Value Must be Present in Last Row, Please Enter Values for Member in Sequential Order")
                sprRawMaterial_Sheet1.Cells(e.Row, 2).Value = ""
            End If
        End If
        ' Row 1 also prompts for the raw materials category description when its column 1 is
        ' empty, but keeps the entry.
        If e.Row = 1 Then
            If sprRawMaterial_Sheet1.Cells(e.Row, 1).Text = "" Then
                MsgBox("Please Enter - Description of raw materials category")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reads the RawMaterialsConsumed value of the fixed member from the given table, once for the
    ''' current year and once for the previous year in YearDetail, and sets the shared blnMatchRows
    ''' from the pair. The table name is joined into the SQL text, so callers pass one of this
    ''' form's fixed table names.
    ''' </summary>
    Private Sub MatchCYPY(ByVal TableNameToSave As String, ByVal FYearCY As String, ByVal FYearPY As String)
        Dim CYCode As String
        Dim PYCode As String
        Dim ds As DataSet = New DataSet
        Dim dt As DataTable = New DataTable
        Dim dsPY As DataSet = New DataSet
        Dim dtPY As DataTable = New DataTable
        Dim drPY As DataRow
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Dim sqlCY As String = ("Select RawMaterialsConsumed From " & TableNameToSave & " Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And MemberName = 'RawMaterialsConsumed1Member'  And ReportType = @ReportType")
        Dim DscmdCY As New SqlDataAdapter(sqlCY, cnDraleTix)
        DscmdCY.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYearCY, ""))
        AddCompanyParameters(DscmdCY.SelectCommand)
        DscmdCY.Fill(ds, TableNameToSave)
        dt = ds.Tables(TableNameToSave)
        If dt.Rows.Count > 0 Then
            CYCode = 0
            drPY = dt.Rows(0)

            ' A null current-year value becomes "0" in the String CYCode, which later counts as
            ' present.
            CYCode = IIf(IsDBNull(drPY("RawMaterialsConsumed")) = True, 0, drPY("RawMaterialsConsumed"))
        End If
        Dim sqlPY As String = ("Select RawMaterialsConsumed From " & TableNameToSave & " Where CompanyID = @CompanyID And YearDetail = @YearDetail And FY = @FY And MemberName = 'RawMaterialsConsumed1Member'  And ReportType = @ReportType")

        Dim DscmdPY As New SqlDataAdapter(sqlPY, cnDraleTix)
        DscmdPY.SelectCommand.Parameters.AddWithValue("@YearDetail", If(FYearPY, ""))
        AddCompanyParameters(DscmdPY.SelectCommand)

        DscmdPY.Fill(dsPY, TableNameToSave)
        dtPY = dsPY.Tables(TableNameToSave)
        If dtPY.Rows.Count > 0 Then
            PYCode = 0
            Dim drow As DataRow = dtPY.Rows(0)
            ' A null previous-year value becomes an empty string, which later counts as absent.
            PYCode = IIf(IsDBNull(drow("RawMaterialsConsumed")) = True, "", drow("RawMaterialsConsumed"))


        End If

        ' In a VB string comparison, Nothing equals "". If both years have a value, the result is
        ' True. If the previous year has a value and the current year has no row, it is False. If
        ' the previous year has no row, it is True. If both rows exist but the previous year's
        ' value is null, it is False.
        If PYCode <> "" Then
            If CYCode <> "" Then
                blnMatchRows = True
            Else
                blnMatchRows = False
            End If
        Else
            If IsNothing(CYCode) = True Or IsNothing(PYCode) = True Then
                blnMatchRows = True
            Else
                blnMatchRows = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Fills the main grid with previous-year details from the AdditionalDetailsIncomeStatement
    ''' table through LoadVerticleSpreadDetailsPY.
    ''' </summary>
    Private Sub btnAutoFillPreviousYearDetails_Click(sender As Object, e As EventArgs)
        LoadVerticleSpreadDetailsPY(sprIncomeStatement_Sheet1, "AdditionalDetailsIncomeStatement")
    End Sub

    Private Sub grpGoodsTraded_Resize(sender As Object, e As EventArgs) Handles grpGoodsTraded.Resize


    End Sub
End Class
