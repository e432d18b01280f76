' Keeps one table of preproducing property movements in step with a grid on this form, and runs
' the save, print and close buttons of several detail panels. Records are keyed by company, FY,
' YearDetail and report type. LoadPreproducingProperty matches stored records to grid rows by the
' member name in column 0. SavePreproducingProperties replaces the whole set for the same key in
' one transaction. Both read the key from DRALETIX and from the text of lblFY3, so a save and a
' later load only meet if those values are unchanged. Double-clicking a red cell puts back a
' closing value held in a per-row array.
Imports System.Data.SqlClient
Imports System.Windows.Forms.Form

Partial Public Class frmNotesSubclassification
    Inherits System.Windows.Forms.Form


    Private Sub LoadPreproducingProperty()
        ' Any error jumps to Err_Renamed, which logs and leaves. Grid cells filled before the
        ' failure keep their new values.
        On Error GoTo Err_Renamed

        Dim cmd As SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr1 As DataRow


        ' Company and report type are numbers joined into the text, while FY and YearDetail go in
        ' as parameters. Rows arrive sorted by ID.
        DRALETIX.StrSql = "Select * From [" & "NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where CompanyID=" & DRALETIX.intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString & " Order By ID"
        cmd = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' If(x, "") sends an empty string when strFY is Nothing, so the parameter always has a
        ' value.
        cmd.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY3.Text)
        cmd.Fill(ds, "Preproducing")
        dt = ds.Tables("Preproducing")


        Dim i As Integer
        Dim selectStr As String

        ' Only grid rows up to NonEmptyRowCount are visited. A row with no matching record keeps
        ' whatever its cells already held, because nothing is cleared here.
        For i = 0 To SprDisclosurePreproducingPropertiesThird_Sheet1.NonEmptyRowCount - 1
            ' Single quotes are doubled for the DataTable filter syntax. For example, Owner's
            ' share becomes MemberName='Owner''s share'.
            selectStr = "MemberName='" & SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 0).Text.Replace("'", "''") & "' "
            If dt.Select(selectStr).Length > 0 Then
                ' When several records share a member name, only the first one returned by Select
                ' fills the row.
                dr1 = dt.Select(selectStr)(0)
                ' Columns 1–7 hold gross figures, 8–15 depletion and 16–17 net carrying amounts,
                ' the same order the save writes. A DBNull field is shown as empty text.
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 1).Text = IIf(IsDBNull(dr1("GrossPreproducingProperties-Opening")) = True, "", dr1("GrossPreproducingProperties-Opening"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 2).Text = IIf(IsDBNull(dr1("GrossExpenditureDuringYearOnPreproducingProperties")) = True, "", dr1("GrossExpenditureDuringYearOnPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 3).Text = IIf(IsDBNull(dr1("GrossTransferToPreproducingProperties")) = True, "", dr1("GrossTransferToPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 4).Text = IIf(IsDBNull(dr1("GrossTransferToStatementOfProfitAndLossPreproducingProperties")) = True, "", dr1("GrossTransferToStatementOfProfitAndLossPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 5).Text = IIf(IsDBNull(dr1("GrossOtherAdjustmentsPreproducingProperties")) = True, "", dr1("GrossOtherAdjustmentsPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 6).Text = IIf(IsDBNull(dr1("GrossChangesInPreproducingProperties")) = True, "", dr1("GrossChangesInPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 7).Text = IIf(IsDBNull(dr1("GrossPreproducingProperties-Closing")) = True, "", dr1("GrossPreproducingProperties-Closing"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 8).Text = IIf(IsDBNull(dr1("DepletionPreproducingProperties-Opening")) = True, "", dr1("DepletionPreproducingProperties-Opening"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 9).Text = IIf(IsDBNull(dr1("DepletionExpenditureDuringYearOnPreproducingProperties")) = True, "", dr1("DepletionExpenditureDuringYearOnPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 10).Text = IIf(IsDBNull(dr1("DepletionTransferToPreproducingProperties")) = True, "", dr1("DepletionTransferToPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 11).Text = IIf(IsDBNull(dr1("DepletionDepreciationOrDepletionPreproducingProperties")) = True, "", dr1("DepletionDepreciationOrDepletionPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 12).Text = IIf(IsDBNull(dr1("DepletionTransferToStatementOfProfitAndLossPreproducingProperties")) = True, "", dr1("DepletionTransferToStatementOfProfitAndLossPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 13).Text = IIf(IsDBNull(dr1("DepletionOtherAdjustmentsPreproducingProperties")) = True, "", dr1("DepletionOtherAdjustmentsPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 14).Text = IIf(IsDBNull(dr1("DepletionChangesInPreproducingProperties")) = True, "", dr1("DepletionChangesInPreproducingProperties"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 15).Text = IIf(IsDBNull(dr1("DepletionPreproducingProperties-Closing")) = True, "", dr1("DepletionPreproducingProperties-Closing"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 16).Text = IIf(IsDBNull(dr1("NetCarrying-Opening")) = True, "", dr1("NetCarrying-Opening"))
                SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 17).Text = IIf(IsDBNull(dr1("NetCarrying-Closing")) = True, "", dr1("NetCarrying-Closing"))


            End If

        Next

' Both the normal path and the error path leave through this label. Resume Exit_Err clears the
' error state before the exit.
Exit_Err:
        Exit Sub
Err_Renamed:
        LogError(Err.Description, "frmNotesSubclassification-LoadPreproducingProperty")
        Resume Exit_Err


    End Sub


    ''' <summary>
    ''' Saves by replacing everything: all records for the current key are deleted, then one record
    ''' is inserted for each non-empty grid row. Both steps share one transaction, so a failure
    ''' keeps the old records.
    ''' </summary>
    Private Sub SavePreproducingProperties()
        On Error GoTo Err_Renamed

        Dim cmd As New SqlDataAdapter
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim dr1 As DataRow

        Dim sqlCmd As New SqlCommand
        Dim trn As SqlTransaction = Nothing
        ' Only records with this company, FY, YearDetail and report type are removed. Other years
        ' and companies are left alone.
        DRALETIX.StrSql = "Delete From [" & "NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where CompanyID=" & DRALETIX.intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString
        ' BeginTransaction needs cnDraleTix to be open already. Every command below must carry
        ' trn, because SqlClient refuses commands on a connection with a pending local transaction
        ' unless they carry it.
        trn = DRALETIX.cnDraleTix.BeginTransaction()
        sqlCmd = New SqlCommand(DRALETIX.StrSql, DRALETIX.cnDraleTix, trn)
        sqlCmd.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        sqlCmd.Parameters.AddWithValue("@YearDetail", lblFY3.Text)
        sqlCmd.ExecuteNonQuery()

        ' This runs after the delete in the same transaction, so it returns no rows for the key.
        ' It serves to give dt its column schema and to give SqlCommandBuilder a select command to
        ' derive the INSERT from.
        DRALETIX.StrSql = "Select * From [" & "NotesSubclassificationFY12-DisclosurePreproducingPropertiesFY12] Where CompanyID=" & DRALETIX.intCompanyID.ToString & " And FY=@FY And YearDetail =@YearDetail And ReportType =" & DRALETIX.intNatureOfReport.ToString
        cmd = New SqlDataAdapter(DRALETIX.StrSql, DRALETIX.cnDraleTix)
        ' Without this the Fill would fail, since the connection has an open transaction.
        cmd.SelectCommand.Transaction = trn
        cmd.SelectCommand.Parameters.AddWithValue("@FY", If(DRALETIX.strFY, ""))
        cmd.SelectCommand.Parameters.AddWithValue("@YearDetail", lblFY3.Text)
        cmd.Fill(ds, "Preproducing")
        dt = ds.Tables("Preproducing")

        Dim i As Integer

        For i = 0 To SprDisclosurePreproducingPropertiesThird_Sheet1.NonEmptyRowCount - 1


            ' Each new row is in the Added state, so Update issues only INSERTs for them, one per
            ' grid row.
            dr1 = dt.NewRow
            dr1("CompanyID") = DRALETIX.intCompanyID
            dr1("FY") = DRALETIX.strFY
            dr1("YearDetail") = lblFY3.Text
            dr1("ReportType") = DRALETIX.intNatureOfReport
            ' Column 0 text is stored as MemberName, the same value LoadPreproducingProperty
            ' filters on to put the record back in a row.
            dr1("MemberName") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 0).Text
            ' Cell text is written straight into the columns, using the same column-to-field
            ' mapping the load uses.
            dr1("GrossPreproducingProperties-Opening") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 1).Text
            dr1("GrossExpenditureDuringYearOnPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 2).Text
            dr1("GrossTransferToPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 3).Text
            dr1("GrossTransferToStatementOfProfitAndLossPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 4).Text
            dr1("GrossOtherAdjustmentsPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 5).Text
            dr1("GrossChangesInPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 6).Text
            dr1("GrossPreproducingProperties-Closing") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 7).Text
            dr1("DepletionPreproducingProperties-Opening") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 8).Text
            dr1("DepletionExpenditureDuringYearOnPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 9).Text
            dr1("DepletionTransferToPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 10).Text
            dr1("DepletionDepreciationOrDepletionPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 11).Text
            dr1("DepletionTransferToStatementOfProfitAndLossPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 12).Text
            dr1("DepletionOtherAdjustmentsPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 13).Text
            dr1("DepletionChangesInPreproducingProperties") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 14).Text
            dr1("DepletionPreproducingProperties-Closing") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 15).Text
            dr1("NetCarrying-Opening") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 16).Text
            dr1("NetCarrying-Closing") = SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(i, 17).Text

            dt.Rows.Add(dr1)

        Next

        Dim cb As New SqlCommandBuilder
        cb = New SqlCommandBuilder(cmd)
        ' The builder works out the INSERT from the single-table select. The generated command is
        ' given trn explicitly so the inserts land in the same transaction as the delete.
        cmd.InsertCommand = cb.GetInsertCommand()
        cmd.InsertCommand.Transaction = trn
        cmd.Update(dt)
        trn.Commit()
        ' The flag is set only after the commit succeeds. Callers read it to decide what to
        ' report.
        DRALETIX.blnSaved = True

Exit_Err:
        Exit Sub
' On failure the delete and inserts are rolled back together. blnSaved is not set here.
Err_Renamed:
        LogError(Err.Description, "frmNotesSubclassification-SavePreproducingProperties")
        ' trn is still Nothing if the error came before BeginTransaction, and its Connection is
        ' Nothing once it has been committed or rolled back. Rollback is attempted only when a
        ' live transaction exists.
        If trn IsNot Nothing AndAlso trn.Connection IsNot Nothing Then trn.Rollback()
        Resume Exit_Err

    End Sub


    Private Sub btnPreviewPrintPreproducingProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintPreproducingProperties.Click
        ' The print title is the form caption followed directly by "For F.Y." and DiscloserFY,
        ' with no space between them.
        DRALETIX.PrintSpreadSheet(Me.SprDisclosurePreproducingPropertiesThird, Me.Text & "For F.Y." & DiscloserFY, "GalreRen XBRL")
    End Sub

    ''' <summary>
    ''' Hides the panel and shows the main sheet and its groups again. Nothing is saved, and grid
    ''' contents stay as entered.
    ''' </summary>
    Private Sub btnClosePreproducingProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClosePreproducingProperties.Click
        grpDisclosurePreproducingPropertiesThird.Visible = False
        sprNotesSubclassification.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub

    ''' <summary>
    ''' The helper reports success only through DRALETIX.blnSaved, so the message reflects whatever
    ''' that flag holds after the call.
    ''' </summary>
    Private Sub btnSaveLoansAndAdvances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveLoansAndAdvances.Click
        ' Calls the form's own SaveHoriZontalSpreadDetailsWithHeaderLoanAndAdvance rather than the
        ' DRALETIX helper used for long-term receivables, and passes 1 as the last argument.
        SaveHoriZontalSpreadDetailsWithHeaderLoanAndAdvance(sprLoansAndAdvances_Sheet1, DiscloserFY, "[" & "NotesSubclassificationFY12-LoansAndAdvancesFY12" & "]", 1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewPrintLoansAndAdvances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintLoansAndAdvances.Click
        DRALETIX.PrintSpreadSheet(Me.sprLoansAndAdvances, Me.Text & "For F.Y." & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnCloseLoansAndAdvances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseLoansAndAdvances.Click
        grpLoansAndAdvances.Visible = False
        sprNotesSubclassification.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True
    End Sub


    Private Sub btnSaveLongTermTradeReceivables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveLongTermTradeReceivables.Click
        ' Uses the shared DRALETIX helper with -1 as the last argument, and reads blnSaved
        ' afterwards in the same way.
        Call DRALETIX.SaveHoriZontalSpreadDetailsWithHeader(Me.SprLongTermTradeReceivables_Sheet1, DiscloserFY, "[" & "NotesSubclassificationFY12-DetailsLongTermTradeReceivablesFY12" & "]", -1)
        If DRALETIX.blnSaved = True Then
            MsgBox("Saved Successfully")
        Else
            MsgBox("Data Not Saved")
        End If
    End Sub

    Private Sub btnPreviewPrintLongTermTradeReceivables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPreviewPrintLongTermTradeReceivables.Click
        DRALETIX.PrintSpreadSheet(Me.SprLongTermTradeReceivables, Me.Text & "For F.Y." & DiscloserFY, "GalreRen XBRL")
    End Sub

    Private Sub btnCloseLongTermTradeReceivables_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCloseLongTermTradeReceivables.Click
        GrpLongTermTradeReceivables.Visible = False
        sprNotesSubclassification.Visible = True
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        grpText.Visible = True

    End Sub

    ''' <summary>
    ''' MdiParent is set after InitializeComponent so the form opens as a child of frmMainForm's
    ''' default instance.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub


    Private Sub ViewDiscloserToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewDiscloserToolStripMenuItem.Click
        ' Only cells coloured LightCyan open the viewer. Column 1 uses the current FY and column 2
        ' the previous year; any other column does nothing.
        If sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, sprNotesSubclassification_Sheet1.ActiveColumnIndex).BackColor = Color.LightCyan Then
            If sprNotesSubclassification_Sheet1.ActiveColumnIndex = 1 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & DRALETIX.strFY
                ' The cell value is loaded as RTF into the shared frmDisclosure instance,
                ' replacing what it showed before.
                frmDisclosure.rtxtDisclosure.Rtf = sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, 1).Value
            ElseIf sprNotesSubclassification_Sheet1.ActiveColumnIndex = 2 Then
                frmDisclosure.Show()
                frmDisclosure.BringToFront()
                frmDisclosure.Text = " Disclosure : " & Me.Text & " For F.Y. " & DRALETIX.strPreviousYear
                frmDisclosure.rtxtDisclosure.Rtf = sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, 2).Value
            End If
        End If
    End Sub


    Private Sub InsertFootNoteForElementToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InsertFootNoteForElementToolStripMenuItem.Click
        ' Column 0 holds the element labels, so footnotes are offered only for value columns.
        If sprNotesSubclassification_Sheet1.ActiveColumnIndex <> 0 Then
            grpFootNote.Visible = True
            grpFootNote.BringToFront()
            ' The element name comes from the Tag of column 0 in the active row, trimmed, not from
            ' the displayed text.
            lblElementName.Text = sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, 0).Tag.trim
            If sprNotesSubclassification_Sheet1.ActiveColumnIndex = 1 Then
                ' The FY label follows the column: 1 gives the current year and 2 the previous
                ' year. Columns past 2 leave the label's earlier text.
                lblFootNoteFY.Text = DRALETIX.strFY
            ElseIf sprNotesSubclassification_Sheet1.ActiveColumnIndex = 2 Then
                lblFootNoteFY.Text = DRALETIX.strPreviousYear
            End If

            ' Any note already on the active cell is preloaded so it can be edited.
            txtFootNote.Text = sprNotesSubclassification_Sheet1.Cells(sprNotesSubclassification_Sheet1.ActiveRowIndex, sprNotesSubclassification_Sheet1.ActiveColumnIndex).Note
        End If
    End Sub

    Private Sub sprLoansAndAdvances_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprLoansAndAdvances.Advance
        ' When the user moves forward past the last cell, a row is appended so entry can carry on
        ' without a fixed row limit.
        If e.AdvanceNext Then
            Me.sprLoansAndAdvances_Sheet1.RowCount = Me.sprLoansAndAdvances_Sheet1.RowCount + 1
        End If
    End Sub
    Private Sub SprDisclosurePreproducingPropertiesThird_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles SprDisclosurePreproducingPropertiesThird.Advance
        If e.AdvanceNext Then
            ' Same behaviour as the loans grid: moving forward past the end adds one row.
            Me.SprDisclosurePreproducingPropertiesThird_Sheet1.RowCount = Me.SprDisclosurePreproducingPropertiesThird_Sheet1.RowCount + 1
        End If
    End Sub

    Private Sub sprLoansAndAdvances_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprLoansAndAdvances.CellDoubleClick

        ' A double-click on any cell hands its row and column to LoadExcelData.
        LoadExcelData(sprLoansAndAdvances_Sheet1, e.Row, e.Column)

    End Sub

    Private Sub sprDetailProducingProerties_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprDetailProducingProerties.CellDoubleClick
        ' Column 0 holds names, so double-clicks there are ignored.
        If e.Column = 0 Then Exit Sub


        ' Only column 1 is checked, whichever non-zero column was clicked. A red cell in row 3,
        ' for example, gets dblProducingClosing(3), turns white and loses its note.
        If sprDetailProducingProerties_Sheet1.Cells(e.Row, 1).BackColor = Color.Red Then
            sprDetailProducingProerties_Sheet1.Cells(e.Row, 1).Value = dblProducingClosing(e.Row)
            sprDetailProducingProerties_Sheet1.Cells(e.Row, 1).BackColor = Color.White
            sprDetailProducingProerties_Sheet1.Cells(e.Row, 1).Note = ""
        End If



    End Sub


    Private Sub SprDisclosurePreproducingPropertiesThird_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprDisclosurePreproducingPropertiesThird.CellDoubleClick
        If e.Column = 0 Then Exit Sub
        ' Column 0 is ignored. For a red cell, the colour and note are always cleared, but a value
        ' is restored only in columns 1 and 8.
        If SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(e.Row, e.Column).BackColor = Color.Red Then
            ' Column 1 takes the gross closing value from the row's array entry and column 8 the
            ' depletion closing value. For example, row 2, column 8 gets
            ' dblPreProducingClosingDepletion(2).
            Select Case e.Column
                Case 1
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(e.Row, e.Column).Value = dblPreProducingClosingGross(e.Row)
                Case 8
                    SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(e.Row, e.Column).Value = dblPreProducingClosingDepletion(e.Row)
            End Select
            SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(e.Row, e.Column).BackColor = Color.White
            SprDisclosurePreproducingPropertiesThird_Sheet1.Cells(e.Row, e.Column).Note = ""
        End If
    End Sub

    Private Sub SprLongTermTradeReceivables_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles SprLongTermTradeReceivables.CellDoubleClick
        If e.Column = 0 Then Exit Sub

    End Sub

    Private Sub sprNotesSubclassification_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprNotesSubclassification.CellDoubleClick
        If e.Column = 0 Then Exit Sub

    End Sub

    Private Sub SprLongTermTradeReceivables_Change(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.ChangeEventArgs) Handles SprLongTermTradeReceivables.Change
        ' The target column is chosen by the main sheet's active column, not by the edited cell,
        ' and nothing is updated if that column is 0 or above 2.
        If sprNotesSubclassification_Sheet1.ActiveColumnIndex = 1 Then
            ' Row 98 becomes rows 96 + 97 of the same column plus cell (0,3) of the receivables
            ' grid. Val turns empty or non-numeric text into 0, so 100, 50 and an empty cell give
            ' 150.
            sprNotesSubclassification_Sheet1.Cells(98, 1).Value = Val(sprNotesSubclassification_Sheet1.Cells(96, 1).Value) + Val(sprNotesSubclassification_Sheet1.Cells(97, 1).Value) + Val(Me.SprLongTermTradeReceivables_Sheet1.Cells(0, 3).Value)
        ElseIf sprNotesSubclassification_Sheet1.ActiveColumnIndex = 2 Then
            sprNotesSubclassification_Sheet1.Cells(98, 2).Value = Val(sprNotesSubclassification_Sheet1.Cells(96, 2).Value) + Val(sprNotesSubclassification_Sheet1.Cells(97, 2).Value) + Val(Me.SprLongTermTradeReceivables_Sheet1.Cells(0, 3).Value)
        End If
    End Sub

End Class
