' Shows a balance sheet in a spread grid, with column 1 holding current-year (strFY) figures and
' column 2 previous-year (strPreviousYear) figures, and lets the user load, edit, save, delete,
' validate, print and export it through shared routines called with the name "BalanceSheetFY12".
' Load turns each row's element name into a display label, marks mandatory and searched rows,
' loads saved values, and registers the form as open so that a second copy opened elsewhere
' becomes read-only. Grid edits and footnote changes set blnDataChange, and the close handler
' checks it to offer a save. CellChanged copies the totals in rows 23 and 48 into text boxes whose
' difference turns red when it is non-zero. The fill button pulls figures from the note tables
' through CreateSqlCommand, which reads the shared strSQL, so strSQL must be assigned before every
' call.
Imports System.Data.SqlClient

Public Class frmBalanceSheet
    ''' <summary>
    ''' Pending-change flag. Grid edits and footnote OK or Clear set it to True, and only a save
    ''' that leaves blnSaved true resets it to False. FormClosing reads it to decide whether to ask
    ''' about saving. Footnote Cancel and Delete leave it untouched.
    ''' </summary>
    Private blnDataChange As Boolean

    Public Sub New()
        InitializeComponent()
        ' The form is attached to the main window as an MDI child as soon as it is constructed,
        ' before Load runs and before Load makes frmMainForm.pnlMain visible.
        MdiParent = frmMainForm
    End Sub

    ''' <summary>
    ''' Each of the four text boxes recomputes its year's difference as liability minus asset. Val
    ''' reads the leading number and gives 0 for empty or non-numeric text. Example: liability
    ''' "1500.25" and asset "1500.2" give 0.05 after rounding to 4 places, and the difference box
    ''' then turns red.
    ''' </summary>
    Private Sub txtLiabilityPY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLiabilityPY.TextChanged
        txtDifferencePY.Text = Math.Round((Val(txtLiabilityPY.Text) - Val(txtAssetPY.Text)), 4).ToString()
    End Sub

    ''' <summary>
    ''' This is the previous-year twin of the liability handler above, so a change to either box
    ''' refreshes the same difference.
    ''' </summary>
    Private Sub txtAssetPY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetPY.TextChanged
        txtDifferencePY.Text = Math.Round((Val(txtLiabilityPY.Text) - Val(txtAssetPY.Text)), 4).ToString()
    End Sub

    ''' <summary>
    ''' The current-year difference follows the same rule as the previous-year one, but it uses the
    ''' CY boxes.
    ''' </summary>
    Private Sub txtLiabilityCY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLiabilityCY.TextChanged
        txtDifferenceCY.Text = Math.Round((Val(txtLiabilityCY.Text) - Val(txtAssetCY.Text)), 4).ToString()
    End Sub

    Private Sub txtAssetCY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetCY.TextChanged
        txtDifferenceCY.Text = Math.Round((Val(txtLiabilityCY.Text) - Val(txtAssetCY.Text)), 4).ToString()
    End Sub

    ''' <summary>
    ''' After any cell change, the four boxes are refreshed from fixed cells: row 23 feeds the
    ''' liability boxes and row 48 the asset boxes, with column 1 for the current year and column 2
    ''' for the previous year. Setting these texts fires the handlers above, so both differences
    ''' update as well.
    ''' </summary>
    Private Sub sprBalanceSheet_Sheet1_CellChanged(ByVal sender As System.Object, ByVal e As FarPoint.Win.Spread.SheetViewEventArgs) Handles sprBalanceSheet_Sheet1.CellChanged
        txtLiabilityPY.Text = Math.Round(Val(sprBalanceSheet_Sheet1.Cells(23, 2).Value), 4).ToString()
        txtLiabilityCY.Text = Math.Round(Val(sprBalanceSheet_Sheet1.Cells(23, 1).Value), 4).ToString()
        txtAssetPY.Text = Math.Round(Val(sprBalanceSheet_Sheet1.Cells(48, 2).Value), 4).ToString()
        txtAssetCY.Text = Math.Round(Val(sprBalanceSheet_Sheet1.Cells(48, 1).Value), 4).ToString()
    End Sub

    ''' <summary>
    ''' Called from Load after the row labels are built. It fills the grid from the saved data and
    ''' shows lblFillFrom only when the shared blnLoadFromSave flag is set. Any error is logged, and
    ''' the method then returns normally.
    ''' </summary>
    Private Sub LoadBalanceSheet()
        On Error GoTo L1
        LoadVerticleSpreadDetails(sprBalanceSheet_Sheet1, "BalanceSheetFY12")
        If blnLoadFromSave Then
            lblFillFrom.Visible = True
        Else
            lblFillFrom.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmBalanceSheet _ LoadBalanceSheet")
        Resume L0
    End Sub

    ''' <summary>
    ''' blnSaved is read right after the save call, and only when it is true is the pending-change
    ''' flag cleared. A failure that raises an error skips both message boxes and is only logged.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo L1
        SaveVerticleSpreadDetails(sprBalanceSheet_Sheet1, "BalanceSheetFY12")
        If blnSaved Then blnDataChange = False
        If blnSaved Then MsgBox("Saved Successfully") Else MsgBox("Data not Saved")
L0:     Exit Sub
L1:     LogError(Err.Description, "frmBalanceSheet _ btnSave_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' The save prompt appears only when there are unsaved changes and Save is enabled, so a copy
    ''' opened read-only never prompts. The current form name is removed from the open-form status
    ''' on every close, whether or not a save was made.
    ''' </summary>
    Private Sub frmBalanceSheet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange AndAlso btnSave.Enabled Then
            If MsgBox("Do you want to Save the Changes Made in " + Text + "?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                btnSave_Click(sender, e)
            End If
        End If
        deleteFormStatus(Name)
    End Sub

    ''' <summary>
    ''' Startup order matters. Formula cells are locked first. Then every non-empty row's column-0
    ''' text is turned into a label. Saved values are loaded only after that, and the searched row
    ''' is focused last, once the grid holds data.
    ''' </summary>
    Private Sub frmBalanceSheet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo L1
        frmMainForm.pnlMain.Visible = True
        Me.BackColor = System.Drawing.Color.FromArgb(intRed, intGreen, intBlue)
        sprBalanceSheet_Sheet1.GrayAreaBackColor = Me.BackColor
        LockFormulaFields(sprBalanceSheet, 1, 2)
        ' Counter walks the leading characters of each raw element name. strChar collects only the
        ' leading spaces and stops at the first non-space character.
        Dim I, Counter As Integer
        Dim strName, strChar As String
        strChar = ""
        Dim lFocusRow As Integer = -1
        For I = 0 To sprBalanceSheet_Sheet1.NonEmptyRowCount - 1
            strChar = ""
            strName = sprBalanceSheet_Sheet1.Cells(I, 0).Text
            For Counter = 0 To strName.Length - 1
                If strName.Substring(Counter, 1) = " " Then
                    strChar = strChar & " "
                Else
                    Exit For
                End If
            Next
            ' The untrimmed element name is kept in the cell Tag before the text is replaced by a
            ' label. The double-click, EnterCell and footnote handlers later read the element name
            ' back from this Tag.
            sprBalanceSheet_Sheet1.Cells(I, 0).Tag = strName
            ' The row whose element matches the shared strSearchedElement is painted yellow and
            ' remembered. If several rows match, the last one wins the focus.
            If strSearchedElement = strName.Trim Then
                sprBalanceSheet_Sheet1.Cells(I, 0).BackColor = Color.Yellow
                lFocusRow = I
            End If
            ' GetLabel receives the trimmed element name plus the leading-space prefix, so
            ' indentation is carried into the label. Example: "   ShareCapital" passes
            ' "ShareCapital" and a prefix of three spaces.
            sprBalanceSheet_Sheet1.Cells(I, 0).Text = GetLabel(strName.Trim, strChar, False)
            ' Rows whose element appears in the shared dtMandatory table get " -  (Mandatory)"
            ' appended after their label.
            If dtMandatory.Select("ElementName ='" & strName.Trim & "'").Length > 0 Then
                sprBalanceSheet_Sheet1.Cells(I, 0).Text = sprBalanceSheet_Sheet1.Cells(I, 0).Text & " -  (Mandatory)"
            End If
        Next
        ' Only the Standalone and Consolidated report natures add a suffix to the title. Any other
        ' value leaves the title unchanged.
        If intNatureOfReport = enumNatureOfReport.Standalone Then
            lblBalanceSheet.Text = lblBalanceSheet.Text & " : Standalone "
        ElseIf intNatureOfReport = enumNatureOfReport.Consolidated Then
            lblBalanceSheet.Text = lblBalanceSheet.Text & " : Consolidated "
        End If
        LoadBalanceSheet()
        ' The focus moves to column 1 of the searched row, which is its current-year value cell
        ' rather than the label.
        If lFocusRow <> -1 Then sprBalanceSheet_Sheet1.SetActiveCell(lFocusRow, 1)
        ' When GetFormStatus reports the form as already open, this copy disables Save and Delete
        ' and shows a red notice. Otherwise it registers itself, so that later copies see it as
        ' open.
        If GetFormStatus(Name) Then
            btnSave.Enabled = False
            btnDelete.Enabled = False
            lblstatus.Visible = True
            lblstatus.ForeColor = Color.Red
            lblstatus.Text = "This form is already open in " & UserCompName
        Else
            setFormStatus(Name, Me)
            lblstatus.Visible = False
        End If
L0:     Exit Sub
L1:     LogError(Err.Description, "frmBalanceSheet_Load")
        Resume L0
    End Sub

    ''' <summary>
    ''' Only double-clicks on the label column (0) of specific rows open note forms. Before opening
    ''' one, the row's trimmed Tag is stored in strSearchedElement, the same shared value this
    ''' form's Load uses to highlight and focus a row. The row checks use separate If blocks, so
    ''' each row matches at most one of them.
    ''' </summary>
    Private Sub sprBalanceSheet_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprBalanceSheet.CellDoubleClick
        If e.Row = 3 And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmShareCapital.Show()
            frmShareCapital.BringToFront()
        End If


        If e.Row = 4 And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmNotesReservesAndSurplus.Show()
            frmNotesReservesAndSurplus.BringToFront()
        End If


        If (e.Row = 11 Or e.Row = 18) And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmNotesBorrowing.Show()
            frmNotesBorrowing.BringToFront()
        End If


        ' Rows 14, 15, 20, 21, 28, 30, 37 and 42 to 46 all open the same subclassification note
        ' form. The fill routine writes these rows from several subclassification tables.
        If (e.Row = 14 Or e.Row = 15 Or e.Row = 20 Or e.Row = 21 Or e.Row = 28 Or e.Row = 30 Or e.Row = 42 Or e.Row = 43 Or e.Row = 44 Or e.Row = 45 Or e.Row = 37 Or e.Row = 46) And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmNotesSubclassification.Show()
            frmNotesSubclassification.BringToFront()
        End If

        If (e.Row = 27) And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmNotesTangibleAssests.Show()
            frmNotesTangibleAssests.BringToFront()
        End If

        If (e.Row = 29) And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmNoteIntangibleAssets.Show()
            frmNoteIntangibleAssets.BringToFront()
        End If


        If (e.Row = 41) And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmNotesCurrentInvestment.Show()
            frmNotesCurrentInvestment.BringToFront()
        End If


        If (e.Row = 34) And e.Column = 0 Then
            strSearchedElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.ToString.Trim()
            frmNotesNonCurrentInvestment.Show()
            frmNotesNonCurrentInvestment.BringToFront()
        End If


        ' A double-click on any value column, not the label column, is handed to LoadExcelData
        ' with the clicked row and column.
        If e.Column <> 0 Then LoadExcelData(sprBalanceSheet_Sheet1, e.Row, e.Column)
    End Sub

    ''' <summary>
    ''' On entering a row, its rule and definition are loaded from the element name kept in the
    ''' label cell's Tag. A row index of -1 and rows with an empty element name are skipped, so the
    ''' rule and definition boxes keep their previous text.
    ''' </summary>
    Private Sub sprBalanceSheet_EnterCell(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprBalanceSheet.EnterCell
        If e.Row = -1 Then Exit Sub
        Dim strElement As String = ""
        strElement = sprBalanceSheet_Sheet1.Cells(e.Row, 0).Tag.Trim()
        If strElement = "" Then Exit Sub
        txtRule.Text = LoadRule(strElement, False, "BalanceSheet")
        txtDefination.Text = LoadLabelDefination(strElement, False)
    End Sub

    Private Sub btnPreviewPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrint.Click
        ' The print title is the form caption followed by "For F.Y." and the current financial
        ' year.
        PrintSpreadSheet(sprBalanceSheet, Me.Text & "For F.Y." & strFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' The footnote panel opens only for value columns. Column 1 is labelled with the current year
    ''' and column 2 with the previous year. Any other non-zero column leaves the year label as it
    ''' was. The existing cell note is loaded for editing.
    ''' </summary>
    Private Sub InsertFootToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootToolStripMenuItem.Click
        If sprBalanceSheet_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()

            lblElementName.Text = sprBalanceSheet_Sheet1.Cells(sprBalanceSheet_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprBalanceSheet_Sheet1.ActiveColumnIndex = 1 Then
                lblFootNoteFY.Text = strFY
            ElseIf sprBalanceSheet_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = strPreviousYear
            End If
            txtFootNote.Text = sprBalanceSheet_Sheet1.Cells.Item(sprBalanceSheet_Sheet1.ActiveRowIndex, sprBalanceSheet_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    ''' <summary>
    ''' The note is written to whichever cell is active when OK is pressed, and that cell may have
    ''' changed since the panel was opened. Writing it marks the form as changed, so closing the
    ''' form offers a save.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        sprBalanceSheet_Sheet1.Cells.Item(sprBalanceSheet_Sheet1.ActiveRowIndex, sprBalanceSheet_Sheet1.ActiveColumnIndex).Note = txtFootNote.Text
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Clearing stores an empty note on the active cell and counts as a change, while Cancel only
    ''' hides the panel.
    ''' </summary>
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        sprBalanceSheet_Sheet1.Cells.Item(sprBalanceSheet_Sheet1.ActiveRowIndex, sprBalanceSheet_Sheet1.ActiveColumnIndex).Note = ""
        grpFootNote.Visible = False
        blnDataChange = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        grpFootNote.Visible = False
    End Sub

    Private Function CreateSqlCommand(ByVal strYearDetail As String) As SqlClient.SqlCommand
        Dim sqlCmd As New SqlClient.SqlCommand(strSQL, cnDraleTix)
        sqlCmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        sqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID)
        sqlCmd.Parameters.AddWithValue("@YearDetail", If(strYearDetail, ""))
        sqlCmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        Return sqlCmd
    End Function

    Private Sub btnFillFromSchedules_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFillFromSchedules.Click
        On Error GoTo L1
        'Share Capital

        strSQL = "Select * From DetailsOfClassesOfShareCapitalFY12 Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ElementName = 'ShareCapital-Closing *' And ReportType = @ReportType"
        ' Share capital for row 3 is the sum of EquityShares1Member to EquityShares10Member and
        ' PreferenceShares1Member to PreferenceShares10Member from the first matching row, with
        ' nulls counted as 0. Example: 1000 and 250 with all other members null give 1250. When no
        ' row matches, Amount stays 0 and the cell is still set to 0.
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            Dim Amount As Double = 0
            Dim J As Integer
            If dr.Read Then
                For J = 1 To 10
                    Amount = Amount + Val(IIf(IsDBNull(dr("EquityShares" & J.ToString & "Member")), "0", dr("EquityShares" & J.ToString & "Member")))
                    Amount = Amount + Val(IIf(IsDBNull(dr("PreferenceShares" & J.ToString & "Member")), "0", dr("PreferenceShares" & J.ToString & "Member")))
                Next
            End If
            sprBalanceSheet_Sheet1.Cells(3, 1).Value = Math.Round(Amount, 6)
            dr.Close()
        End With
        strSQL = "Select * From DetailsOfClassesOfShareCapitalFY12 Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ElementName = 'ShareCapital-Closing *' And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            Dim Amount As Double = 0
            Dim J As Integer
            If dr.Read Then
                For J = 1 To 10
                    Amount = Amount + Val(IIf(IsDBNull(dr("EquityShares" & J.ToString & "Member")), "0", dr("EquityShares" & J.ToString & "Member")))
                    Amount = Amount + Val(IIf(IsDBNull(dr("PreferenceShares" & J.ToString & "Member")), "0", dr("PreferenceShares" & J.ToString & "Member")))
                Next
            End If
            sprBalanceSheet_Sheet1.Cells(3, 2).Value = Math.Round(Amount, 6)
            dr.Close()
        End With

        ' Reserves for row 4 come from the ReservesMember row. When no row matches, the cell keeps
        ' its previous value.
        strSQL = "Select [Reserves-Closing] as ReserveAndSurplus From [Notes ResurveAndSurplus - ChangesInReserveFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'ReservesMember' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(4, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("ReserveAndSurplus")), "0", dr("ReserveAndSurplus"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select [Reserves-Closing] as ReserveAndSurplus From [Notes ResurveAndSurplus - ChangesInReserveFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'ReservesMember' And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(4, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("ReserveAndSurplus")), "0", dr("ReserveAndSurplus"))), 6)
            End If
            dr.Close()
        End With

        ' A SQL SUM over zero rows still returns one row holding NULL, so dr.Read succeeds and the
        ' IIf turns the NULL into 0. Summed cells are therefore reset to 0 rather than left
        ' unchanged when no detail rows exist. Long-term borrowings go to row 11.
        strSQL = "Select Sum(Convert(float,isnull(Borrowings,0))) as LongTermBorrowings From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodAxis = 'LongTermMember'"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(11, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("LongTermBorrowings")), "0", dr("LongTermBorrowings"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select Sum(Convert(float,isnull(Borrowings,0))) as LongTermBorrowings From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodAxis = 'LongTermMember'"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(11, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("LongTermBorrowings")), "0", dr("LongTermBorrowings"))), 6)
            End If
            dr.Close()
        End With
        ' Short-term borrowings use the same table filtered on ShortTermMember and go to row 18.
        strSQL = "Select Sum(Convert(float,isnull(Borrowings,0))) as ShortTermBorrowings From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodAxis = 'ShortTermMember'"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(18, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("ShortTermBorrowings")), "0", dr("ShortTermBorrowings"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select Sum(Convert(float,isnull(Borrowings,0))) as ShortTermBorrowings From [NotesBorrowingFY12 - NotesDetailsOfBorrowingFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodAxis = 'ShortTermMember'"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(18, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("ShortTermBorrowings")), "0", dr("ShortTermBorrowings"))), 6)
            End If
            dr.Close()
        End With

        ' The provision break-up supplies two rows at once: LongTermMember goes to row 15 and
        ' ShortTermMember to row 21. The Else branch zeroes both when no row matches, unlike the
        ' reserves block above.
        strSQL = "Select LongTermMember,ShortTermMember From [NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ElementName = 'Provisions' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(15, 1).Value = Val(IIf(IsDBNull(dr("LongTermMember")), "0", dr("LongTermMember")))
                sprBalanceSheet_Sheet1.Cells(21, 1).Value = Val(IIf(IsDBNull(dr("ShortTermMember")), "0", dr("ShortTermMember")))
            Else
                sprBalanceSheet_Sheet1.Cells(15, 1).Value = 0
                sprBalanceSheet_Sheet1.Cells(21, 1).Value = 0
            End If
            dr.Close()
        End With
        strSQL = "Select LongTermMember,ShortTermMember From [NotesSubclassificationFY12-DetailsBreakUpOfProvisionFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ElementName = 'Provisions' And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(15, 2).Value = Val(IIf(IsDBNull(dr("LongTermMember")), "0", dr("LongTermMember")))
                sprBalanceSheet_Sheet1.Cells(21, 2).Value = Val(IIf(IsDBNull(dr("ShortTermMember")), "0", dr("ShortTermMember")))
            Else
                sprBalanceSheet_Sheet1.Cells(15, 2).Value = 0
                sprBalanceSheet_Sheet1.Cells(21, 2).Value = 0
            End If
            dr.Close()
        End With

        ' Long-term loans and advances are summed into row 37 and short-term ones into row 45.
        ' Both use the same table and differ only in the period member.
        strSQL = "Select Sum(Convert(float,isnull(LoansAndAdvances,0))) as LongTermLoansAndAdvances From [NotesSubclassificationFY12-LoansAndAdvancesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodMember = 'LongTermMember'"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(37, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("LongTermLoansAndAdvances")), "0", dr("LongTermLoansAndAdvances"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select Sum(Convert(float,isnull(LoansAndAdvances,0))) as LongTermLoansAndAdvances From [NotesSubclassificationFY12-LoansAndAdvancesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodMember = 'LongTermMember'"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(37, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("LongTermLoansAndAdvances")), "0", dr("LongTermLoansAndAdvances"))), 6)
            End If
            dr.Close()
        End With

        strSQL = "Select Sum(Convert(float,isnull(LoansAndAdvances,0))) as ShortTermLoansAndAdvances From [NotesSubclassificationFY12-LoansAndAdvancesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodMember = 'ShortTermMember'"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(45, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("ShortTermLoansAndAdvances")), "0", dr("ShortTermLoansAndAdvances"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select Sum(Convert(float,isnull(LoansAndAdvances,0))) as ShortTermLoansAndAdvances From [NotesSubclassificationFY12-LoansAndAdvancesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And ClassificationBasedOnTimePeriodMember = 'ShortTermMember'"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(45, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("ShortTermLoansAndAdvances")), "0", dr("ShortTermLoansAndAdvances"))), 6)
            End If
            dr.Close()
        End With

        ' NotesSubclassificationFY12 rows are matched without @YearDetail, and each element's
        ' single row carries both years: CYAmount goes to column 1 and PYAmount to column 2. The
        ' command is built with strFY only. Other current assets go to row 46, and both columns
        ' become 0 when no row matches.
        strSQL = "Select * From NotesSubclassificationFY12 Where FY = @FY And CompanyID = @CompanyID And ElementName = 'OtherCurrentAssets' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(46, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), "0", dr("CYAmount")))
                sprBalanceSheet_Sheet1.Cells(46, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), "0", dr("PYAmount")))
            Else
                sprBalanceSheet_Sheet1.Cells(46, 1).Value = 0
                sprBalanceSheet_Sheet1.Cells(46, 2).Value = 0
            End If
            dr.Close()
        End With
        ' Other current liabilities fill row 20 from CYAmount and PYAmount, or set 0 in both
        ' columns when there is no row.
        strSQL = "Select * From NotesSubclassificationFY12 Where FY = @FY And CompanyID = @CompanyID And ElementName = 'OtherCurrentLiabilities' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(20, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), "0", dr("CYAmount")))
                sprBalanceSheet_Sheet1.Cells(20, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), "0", dr("PYAmount")))
            Else
                sprBalanceSheet_Sheet1.Cells(20, 1).Value = 0
                sprBalanceSheet_Sheet1.Cells(20, 2).Value = 0
            End If
            dr.Close()
        End With
        ' Other long-term liabilities fill row 14 in both columns.
        strSQL = "Select * From NotesSubclassificationFY12 Where FY = @FY And CompanyID = @CompanyID And ElementName = 'OtherLongTermLiabilities' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(14, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), "0", dr("CYAmount")))
                sprBalanceSheet_Sheet1.Cells(14, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), "0", dr("PYAmount")))
            Else
                sprBalanceSheet_Sheet1.Cells(14, 1).Value = 0
                sprBalanceSheet_Sheet1.Cells(14, 2).Value = 0
            End If
            dr.Close()
        End With
        ' This block runs the same OtherCurrentLiabilities query again, writing row 20 with the
        ' same values as before.
        strSQL = "Select * From NotesSubclassificationFY12 Where FY = @FY And CompanyID = @CompanyID And ElementName = 'OtherCurrentLiabilities' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(20, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), "0", dr("CYAmount")))
                sprBalanceSheet_Sheet1.Cells(20, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), "0", dr("PYAmount")))
            Else
                sprBalanceSheet_Sheet1.Cells(20, 1).Value = 0
                sprBalanceSheet_Sheet1.Cells(20, 2).Value = 0
            End If
            dr.Close()
        End With
        ' Cash and bank balances fill row 44. There is no Else branch, so the row keeps its old
        ' values when nothing matches.
        strSQL = "Select * From NotesSubclassificationFY12 Where FY = @FY And CompanyID = @CompanyID And ElementName = 'CashAndBankBalances' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(44, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), "0", dr("CYAmount")))
                sprBalanceSheet_Sheet1.Cells(44, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), "0", dr("PYAmount")))
            End If
            dr.Close()
        End With
        ' Tangible assets for row 27 are the sum of each detail row's NetCarrying-Closing for the
        ' chosen year.
        strSQL = "Select Sum(Convert(float,isnull([NetCarrying-Closing],0))) as TangibleAssets From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(27, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("TangibleAssets")), "0", dr("TangibleAssets"))), 6)
            End If
            dr.Close()
        End With

        strSQL = "Select Sum(Convert(float,isnull([NetCarrying-Closing],0))) as TangibleAssets From [Notes - Tangible assets - DisclosureOfTangibleAssetsFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(27, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("TangibleAssets")), "0", dr("TangibleAssets"))), 6)
            End If
            dr.Close()
        End With

        ' Intangible assets for row 29 are summed the same way from the intangible assets note.
        strSQL = "Select Sum(Convert(float,isnull([NetCarrying-Closing],0))) as IntangibleAssets From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(29, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("IntangibleAssets")), "0", dr("IntangibleAssets"))), 6)
            End If
            dr.Close()
        End With

        strSQL = "Select Sum(Convert(float,isnull([NetCarrying-Closing],0))) as IntangibleAssets From [Notes - Intangible assets - DisclosureOfIntangibleAssetsFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(29, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("IntangibleAssets")), "0", dr("IntangibleAssets"))), 6)
            End If
            dr.Close()
        End With

        ' Producing properties for row 28 are summed only over rows of
        ' CarryingAmountOfProducingPropertiesMember.
        strSQL = "Select Sum(Convert(float,isnull([ProducingProperties-Closing],0))) as ProducingProperties From [NotesSubclassificationFY12-DetailProducingProertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'CarryingAmountOfProducingPropertiesMember' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(28, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("ProducingProperties")), "0", dr("ProducingProperties"))), 6)
            End If
            dr.Close()
        End With

        strSQL = "Select Sum(Convert(float,isnull([ProducingProperties-Closing],0))) as ProducingProperties From [NotesSubclassificationFY12-DetailProducingProertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'CarryingAmountOfProducingPropertiesMember' And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(28, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("ProducingProperties")), "0", dr("ProducingProperties"))), 6)
            End If
            dr.Close()
        End With

        ' Pre-producing properties for row 30 exclude the company-total member from the sum, so
        ' the total row is not added on top of its own parts.
        strSQL = "Select Sum(Convert(float,isnull([NetCarrying-Closing],0))) as PreproducingProperties From [NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And MemberName Not IN ('CompanyTotalOfPreproducingPropertiesMember')"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(30, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("PreproducingProperties")), "0", dr("PreproducingProperties"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select Sum(Convert(float,isnull([NetCarrying-Closing],0))) as PreproducingProperties From [NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType And MemberName Not IN ('CompanyTotalOfPreproducingPropertiesMember')"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(30, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("PreproducingProperties")), "0", dr("PreproducingProperties"))), 6)
            End If
            dr.Close()
        End With

        ' Non-current investments are summed into row 34.
        strSQL = "Select Sum(Convert(float,isnull(NoncurrentInvestments,0))) as Noncurrent From [NotesDetailsNonCurrentInvestmentFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(34, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("Noncurrent")), "0", dr("Noncurrent"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select Sum(Convert(float,isnull(NoncurrentInvestments,0))) as Noncurrent From [NotesDetailsNonCurrentInvestmentFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(34, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("Noncurrent")), "0", dr("Noncurrent"))), 6)
            End If
            dr.Close()
        End With

        ' Current investments are summed into row 41.
        strSQL = "Select Sum(Convert(float,isnull(CurrentInvestments,0))) as CurrentInv From [NotesDetailsCurrentInvestmentFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(41, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("CurrentInv")), "0", dr("CurrentInv"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select Sum(Convert(float,isnull(CurrentInvestments,0))) as CurrentInv From [NotesDetailsCurrentInvestmentFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(41, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("CurrentInv")), "0", dr("CurrentInv"))), 6)
            End If
            dr.Close()
        End With

        ' Inventory for row 42 is Inventories plus GoodsInTransit from the company-total member.
        ' Nulls count as 0 and the sum is rounded to 2 places in SQL before the 6-place rounding
        ' here. Example: 100.125 + 0 becomes about 100.13.
        strSQL = "Select (Round(Convert(float,isnull(Inventories,0)) + Convert(float,isnull(GoodsInTransit,0)),2)) as Inventory From [NotesSubclassificationFY12-DetailsInventoriesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'CompanyTotalInventoriesMember' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(42, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("Inventory")), "0", dr("Inventory"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select (Round(Convert(float,isnull(Inventories,0)) + Convert(float,isnull(GoodsInTransit,0)),2)) as Inventory From [NotesSubclassificationFY12-DetailsInventoriesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'CompanyTotalInventoriesMember' And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(42, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("Inventory")), "0", dr("Inventory"))), 6)
            End If
            dr.Close()
        End With

        ' Trade receivables for row 43 are read from a single member row without SUM, so the cell
        ' keeps its old value when no row matches.
        strSQL = "Select TradeReceivables as TradeReceive From [NotesSubclassificationFY12-DetailsTradeReceivablesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'ClassificationOfAssetsBasedOnSecurityMember' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(43, 1).Value = Math.Round(Val(IIf(IsDBNull(dr("TradeReceive")), "0", dr("TradeReceive"))), 6)
            End If
            dr.Close()
        End With
        strSQL = "Select TradeReceivables as TradeReceive From [NotesSubclassificationFY12-DetailsTradeReceivablesFY12] Where FY = @FY And CompanyID = @CompanyID And YearDetail = @YearDetail And MemberName = 'ClassificationOfAssetsBasedOnSecurityMember' And ReportType = @ReportType"
        With CreateSqlCommand(strPreviousYear)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(43, 2).Value = Math.Round(Val(IIf(IsDBNull(dr("TradeReceive")), "0", dr("TradeReceive"))), 6)
            End If
            dr.Close()
        End With

        ' Other non-current assets fill row 38 in both columns. There is no Else branch, so the
        ' row keeps its old values when nothing matches.
        strSQL = "Select * From NotesSubclassificationFY12 Where FY = @FY And CompanyID = @CompanyID And ElementName = 'OtherNoncurrentAssets' And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            Dim dr As SqlClient.SqlDataReader = .ExecuteReader
            If dr.Read Then
                sprBalanceSheet_Sheet1.Cells(38, 1).Value = Val(IIf(IsDBNull(dr("CYAmount")), "0", dr("CYAmount")))
                sprBalanceSheet_Sheet1.Cells(38, 2).Value = Val(IIf(IsDBNull(dr("PYAmount")), "0", dr("PYAmount")))
            End If
            dr.Close()
        End With

L0:     Exit Sub
L1:     LogError(Err.Description, "frmBalanceSheet - btnFillFromSchedules_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' The difference box is shown in red whenever its numeric value is non-zero, and in a fixed
    ''' pale color when the value is 0. Text that Val cannot read counts as 0.
    ''' </summary>
    Private Sub txtDifferenceCY_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDifferenceCY.TextChanged
        If Val(txtDifferenceCY.Text) <> 0 Then
            txtDifferenceCY.BackColor = System.Drawing.Color.Red
        Else
            txtDifferenceCY.BackColor = System.Drawing.Color.FromArgb(195, 225, 255)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is deleted unless the user answers Yes. The DELETE removes saved balance-sheet rows
    ''' for the current company, financial year and report type, and then the grid values are
    ''' cleared through ClearSpread.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        On Error GoTo L1

        If MsgBox("Do you want to delete All Data saved in the form?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        strSQL = "Delete From [BalanceSheetFY12] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType"
        With CreateSqlCommand(strFY)
            .ExecuteNonQuery()
        End With
        ClearSpread(sprBalanceSheet_Sheet1, 0)
        MsgBox("Data Deleted Successfully", MsgBoxStyle.Information)

L0:     Exit Sub
L1:     LogError(Err.Description, "frmBalanceSheet - btnDelete_Click")
        Resume L0
    End Sub

    ''' <summary>
    ''' Any in-cell edit marks the form as having unsaved changes.
    ''' </summary>
    Private Sub sprBalanceSheet_EditChange(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprBalanceSheet.EditChange
        blnDataChange = True
    End Sub

    ''' <summary>
    ''' Delete or Escape clears the active cell only when that cell is selected and not locked.
    ''' Formula cells locked during Load are therefore never cleared this way.
    ''' </summary>
    Private Sub sprBalanceSheet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sprBalanceSheet.KeyDown
        Dim ActiveRow, ActiveColumn As Integer
        ActiveRow = sprBalanceSheet_Sheet1.ActiveRowIndex
        ActiveColumn = sprBalanceSheet_Sheet1.ActiveColumnIndex
        'Handling Delete Key Press
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Escape Then
            If sprBalanceSheet_Sheet1.IsSelected(ActiveRow, ActiveColumn) And Not sprBalanceSheet_Sheet1.Cells(ActiveRow, ActiveColumn).Locked Then
                sprBalanceSheet_Sheet1.Cells(ActiveRow, ActiveColumn).ResetText()
            End If

        End If

    End Sub

    ''' <summary>
    ''' The previous-year difference box is colored by the same rule as the current-year one.
    ''' </summary>
    Private Sub txtDifferencePY_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDifferencePY.TextChanged
        If Val(txtDifferencePY.Text) <> 0 Then
            txtDifferencePY.BackColor = System.Drawing.Color.Red
        Else
            txtDifferencePY.BackColor = System.Drawing.Color.FromArgb(195, 225, 255)
        End If
    End Sub

    ''' <summary>
    ''' When blnValidateData is set, column 4 of the validation grid's active row is read as a row
    ''' number of ActiveSheet, and that row's label cell is recolored. The validation form is then
    ''' closed, this sheet is validated again, and the form is shown and brought to the front.
    ''' </summary>
    Private Sub btnValidateData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnValidateData.Click
        If blnValidateData Then ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = Color.FromArgb(192, 192, 255)
        frmValidation.Close()
        ValidateSheet(sprBalanceSheet_Sheet1)
        frmValidation.Show()
        frmValidation.BringToFront()
    End Sub

    Private Sub btnExcel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExcel.Click
        Dim dlgSave As New SaveFileDialog
        ' FilterIndex 2 preselects All files. ".xls" is added when the chosen name lacks it.
        dlgSave.Filter = "xls files (*.xls)|*.xls|All files (*.*)|*.*"
        dlgSave.FilterIndex = 2
        dlgSave.RestoreDirectory = True
        dlgSave.FileName = "Balance Sheet"
        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The extension test ignores case, so a name such as "Report.XLS" is kept as it is,
            ' while "Balance Sheet" is saved as "Balance Sheet.xls".
            sprBalanceSheet.SaveExcel(If(dlgSave.FileName.EndsWith(".xls", StringComparison.OrdinalIgnoreCase), dlgSave.FileName, dlgSave.FileName & ".xls"), FarPoint.Win.Spread.Model.IncludeHeaders.ColumnHeadersCustomOnly)
            MsgBox("File Exported Successfully.")
        End If
    End Sub
End Class
