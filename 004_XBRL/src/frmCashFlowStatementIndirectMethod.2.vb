' Checks that the closing cash figure agrees between the cash flow statement and two notes, then
' checks that the sheet's own cash rows add up. btnValidate_Click reads one row from each of
' CashFlowIndirectMethod, NotesCashFlowStatementAndBalance and NotesSubclassificationFY12. All
' three reads use the shared connection cnDraleTix and the shared intCompanyID, strFY and
' intNatureOfReport. If the current-year amounts differ, it lists the three figures in frmError.
' It then compares rows 79 to 81 of sprCashFlow_Sheet1 and, on a mismatch, rebuilds and shows
' frmValidation through ValidateSheet; a success message appears only when neither check fails.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports System.Net.Mail
Imports System.Security.Cryptography
Partial Public Class frmCashFlowStatementIndirectMethod
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The cross-table check runs first so that its outcome, held in blnNotesDiffer, can suppress
    ''' the success message of the later sheet check.
    ''' </summary>
    Private Sub btnValidate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValidate.Click
        Dim sqlcmdCondition As New SqlClient.SqlCommand
        Dim sqlrd As SqlClient.SqlDataReader
        Dim dblCYAmountCashFlowCash As Double
        Dim dblCYAmountNote As Double
        Dim dblCYBankBalance As Double
        Dim sqlcmd As SqlClient.SqlCommand
        Dim dblPYAmountCashFlowCash As Double
        Dim dblPYAmountNote As Double
        Dim dblPYBankBalance As Double
        Dim blnNotesDiffer As Boolean = False

        ' The company ID is joined into the SQL text, while FY and report type go in as
        ' parameters; a Nothing strFY is sent as an empty string.
        StrSql = "select * from CashFlowIndirectMethod where CompanyID = " & intCompanyID.ToString & " and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndCashEquivalentsCashFlowStatement-Closing'"
        sqlcmdCondition = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        sqlcmdCondition.Parameters.AddWithValue("@FY", If(strFY, ""))
        sqlcmdCondition.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        sqlrd = sqlcmdCondition.ExecuteReader

        ' Only the first matching row is read; with no row the amounts stay 0, so a table that
        ' lacks the element compares as zero.
        If sqlrd.Read Then
            ' Val reads the leading number of the text, so a null column, whose text is empty,
            ' also gives 0.
            dblCYAmountCashFlowCash = Val(sqlrd.Item("CYAmount").ToString)
            dblPYAmountCashFlowCash = Val(sqlrd.Item("PYAmount").ToString)
        End If
        ' Close the reader before the next command runs on cnDraleTix; by default SqlClient allows
        ' only one open reader per connection.
        sqlrd.Close()

        ' The same company, FY and report type filter is applied to the cash flow notes, and sqlrd
        ' is reused once the previous reader is closed.
        StrSql = "select * from NotesCashFlowStatementAndBalance where CompanyID = " & intCompanyID.ToString & " and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndCashEquivalents'"
        sqlcmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        sqlcmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        sqlcmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        sqlrd = sqlcmd.ExecuteReader

        If sqlrd.Read Then
            dblCYAmountNote = Val(sqlrd.Item("CYAmount").ToString)
            dblPYAmountNote = Val(sqlrd.Item("PYAmount").ToString)
        End If
        sqlrd.Close()

        StrSql = "select * from NotesSubclassificationFY12 where CompanyID = " & intCompanyID.ToString & " and FY = @FY and ReportType = @ReportType and ElementName = 'CashAndBankBalances'"
        sqlcmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
        sqlcmd.Parameters.AddWithValue("@FY", If(strFY, ""))
        sqlcmd.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        sqlrd = sqlcmd.ExecuteReader

        If sqlrd.Read Then
            dblCYBankBalance = Val(sqlrd.Item("CYAmount").ToString)
            dblPYBankBalance = Val(sqlrd.Item("PYAmount").ToString)
        End If
        sqlrd.Close()

        Dim dblTotalCashandEquivalentsFromNotes As Double = Val(sprCashFlow_Sheet1.Cells(79, 1).Text)
        Dim dblTotalCashandBankbalanceFromNotes As Double = Val(sprCashFlow_Sheet1.Cells(80, 1).Text) + Val(sprCashFlow_Sheet1.Cells(81, 1).Text)

        ' Only current-year amounts are compared; prior-year ones are shown but never tested. For
        ' example, 1000, 1000 and 900 fail because the note and the bank balance differ.
        If dblCYAmountCashFlowCash <> dblCYAmountNote Or dblCYAmountNote <> dblCYBankBalance Or dblCYAmountCashFlowCash <> dblCYBankBalance Then
            ' Each frmError row holds section, element, current-year amount and prior-year amount
            ' in columns 0 to 3; the Double amounts become text on assignment.
            frmError.sprvalidation_Sheet1.Cells(0, 0).Text = "[200600] Notes - Subclassification and notes on liabilities and assets"
            frmError.sprvalidation_Sheet1.Cells(0, 1).Text = "Cash And Bank Balances"
            frmError.sprvalidation_Sheet1.Cells(0, 2).Text = (dblCYBankBalance)
            frmError.sprvalidation_Sheet1.Cells(0, 3).Text = (dblPYBankBalance)

            frmError.sprvalidation_Sheet1.Cells(1, 0).Text = "[100400] Statement of Cash Flow, Indirect Method"
            frmError.sprvalidation_Sheet1.Cells(1, 1).Text = "Equivalents Cash Flow Statement-Closing"
            frmError.sprvalidation_Sheet1.Cells(1, 2).Text = (dblCYAmountCashFlowCash)
            frmError.sprvalidation_Sheet1.Cells(1, 3).Text = (dblPYAmountCashFlowCash)


            frmError.sprvalidation_Sheet1.Cells(2, 0).Text = "[202700] Notes - Cash Flow Statements"
            frmError.sprvalidation_Sheet1.Cells(2, 1).Text = "Cash And Cash Equivalents"
            frmError.sprvalidation_Sheet1.Cells(2, 2).Text = (dblCYAmountNote)
            frmError.sprvalidation_Sheet1.Cells(2, 3).Text = (dblPYAmountNote)
            ' Show is modeless, so the sheet check below still runs while the error list is open.
            frmError.Show()
            blnNotesDiffer = True
        End If
        ' The sheet check runs only when opening or closing cash is filled in; if both are blank,
        ' no message of any kind appears, even when the notes agree.
        If sprCashFlow_Sheet1.Cells(80, 1).Text <> "" Or sprCashFlow_Sheet1.Cells(81, 1).Text <> "" Then
            ' The increase in row 79 must equal closing row 81 less opening row 80, e.g. 500
            ' against 1500 - 1000 passes.
            If Val(sprCashFlow_Sheet1.Cells(79, 1).Text) <> Val(sprCashFlow_Sheet1.Cells(81, 1).Text) - Val(sprCashFlow_Sheet1.Cells(80, 1).Text) Then
                ' When blnValidateData is set, column 4 of the active frmValidation row holds a
                ' row number of ActiveSheet, and that row's first cell is tinted with RGB 192,
                ' 192, 255.
                If blnValidateData = True Then
                    ActiveSheet.Cells(CInt(frmValidation.sprvalidation_Sheet1.Cells(frmValidation.sprvalidation_Sheet1.ActiveRowIndex, 4).Value), 0).BackColor = System.Drawing.Color.FromArgb(192, 192, 255)
                End If

                ' frmValidation is closed and filled again by ValidateSheet before it is shown and
                ' brought to the front, so it reflects ValidateSheet's result for
                ' sprCashFlow_Sheet1.
                frmValidation.Close()
                ValidateSheet(sprCashFlow_Sheet1)


                frmValidation.Show()
                frmValidation.BringToFront()
            ElseIf Not blnNotesDiffer Then
                MsgBox("Sheet Validated Successfully")
            End If
        End If
    End Sub
End Class
