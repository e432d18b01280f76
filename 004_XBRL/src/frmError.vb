Public Class frmError
    ''' <summary>
    ''' Double-clicking a validation row reads two cells of that row. Each recognised value makes a
    ''' fixed sheet of another form the active sheet of DRALETIX and colours one fixed cell in its
    ''' first column yellow.
    ''' </summary>
    Private Sub sprvalidation_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprvalidation.CellDoubleClick
        ' Column 1 holds the element name. Matching is exact text comparison, so any other wording
        ' leaves the active sheet as it was.
        Dim strElementName As String = sprvalidation_Sheet1.Cells(e.Row, 1).Text
        Select Case strElementName
            Case "Cash And Bank Balances"
                DRALETIX.ActiveSheet = frmNotesSubclassification.sprNotesSubclassification_Sheet1
                DRALETIX.ActiveSheet.Cells(132, 0).BackColor = Color.Yellow
            Case "Equivalents Cash Flow Statement-Closing"
                DRALETIX.ActiveSheet = frmCashFlowStatementIndirectMethod.sprCashFlow_Sheet1
                DRALETIX.ActiveSheet.Cells(81, 0).BackColor = Color.Yellow
            Case "Cash And Cash Equivalents"
                DRALETIX.ActiveSheet = FrmNotesCashFlowStatementAndBalances.sprNotes_Sheet1
                DRALETIX.ActiveSheet.Cells(8, 0).BackColor = Color.Yellow
        End Select
        ' Column 0 holds the schedule name. This lookup runs even after an element match, so when
        ' both columns match, the schedule's sheet ends up active while both highlights stay
        ' coloured.
        Dim strScheduleName As String = sprvalidation_Sheet1.Cells(e.Row, 0).Text
        Select Case strScheduleName
            Case "[300600] Additional Information Statement of profit & Loss"
                DRALETIX.ActiveSheet = frmAdditionalDetIncomeTaxStmt.sprIncomeStatement_Sheet1
                DRALETIX.ActiveSheet.Cells(185, 0).BackColor = Color.Yellow
            Case "[300500] Notes - Subclassification and notes on income and expenses"
                DRALETIX.ActiveSheet = frmNotesSubClassificationIncomeExpense.sprNotes_Sheet1
                DRALETIX.ActiveSheet.Cells(8, 0).BackColor = Color.Yellow
            Case "[100200] Statement of Profit and Loss"
                DRALETIX.ActiveSheet = frmIncomeStatementMain.sprIncomeStatement_Sheet1
                DRALETIX.ActiveSheet.Cells(3, 0).BackColor = Color.Yellow
            Case "[202100] Notes - Other Provisions, Contingent Liabilities and Contingent Assets"
                DRALETIX.ActiveSheet = frmNotesOtherProvisions.sprOtherProvisions_Sheet1
                DRALETIX.ActiveSheet.Cells(0, 0).BackColor = Color.Yellow
            Case "[200600] Notes - Subclassification and notes on liabilities and assets"
                DRALETIX.ActiveSheet = frmNotesSubclasificationOne.sprDisclosureBreakupofProvisionsFirst_Sheet1
                DRALETIX.ActiveSheet.Cells(31, 0).BackColor = Color.Yellow
        End Select
        ' The form is minimized rather than closed, so the list can be brought back, and this
        ' happens even when neither name matched.
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Only this button closes the form; double-clicking a row just minimizes it.
    ''' </summary>
    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub
End Class
