' Lists validation failures and lets the user jump back to the failing cell in a source sheet.
' Loading sets the shared blnValidateData flag, tints the form from intRed, intGreen and intBlue,
' and closes with a success message if no failures are listed. Double-clicking a row marks its
' target cell yellow and hides the form. Closing clears the flag.
Imports FarPoint.Win.Spread
Imports System.Data.OleDb
Public Class frmValidation
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        blnValidateData = False
        Me.Close()
    End Sub

    Private Sub frmValidation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Show this form and color accordingly

        blnValidateData = True
        Me.BackColor = Color.FromArgb(CByte(intRed), CByte(intGreen), CByte(intBlue))
        sprvalidation_Sheet1.GrayAreaBackColor = Me.BackColor
        ' Zero non-empty rows means no failures were listed, so the form closes instead of showing
        ' an empty grid.
        If sprvalidation_Sheet1.NonEmptyRowCount = 0 Then
            MsgBox("Sheet Validated Successfully")
            Me.Close()
        End If
    End Sub

    Private Sub sprvalidation_CellDoubleClick(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprvalidation.CellDoubleClick
        ' Mark the failing cell in the source sheet and hide the data validation form
        If Label1.Visible = False Then Me.Hide() : Exit Sub

        Dim lColNumber As Integer, lRowNumber As Integer
        ' Column 5 holds the target column and column 4 the target row; the text converts
        ' implicitly to Integer, and an empty cell leaves the number at 0.
        If sprvalidation_Sheet1.Cells(e.Row, 5).Text <> "" Then
            lColNumber = sprvalidation_Sheet1.Cells(e.Row, 5).Text
        End If
        If sprvalidation_Sheet1.Cells(e.Row, 4).Text <> "" Then
            lRowNumber = sprvalidation_Sheet1.Cells(e.Row, 4).Text
        End If


        If ActiveSheet.Equals(frmCostProductActivityGroup.sprProductActivityMain_Sheet1) Then
            Dim strElementName As String = UCase(Trim(sprvalidation_Sheet1.Cells(sprvalidation_Sheet1.ActiveRowIndex, 0).Text))
            ' The element name in column 0 of the grid's active row decides whether the failure is
            ' on the main sheet or on the detail sheet paired with it.
            If (strElementName = "OTHER INCOMES OF COMPANY") OrElse (strElementName = "PRODUCT OR ACTIVITY GROUP [TABLE]") Then
                ActiveSheet = frmCostProductActivityGroup.sprProductActivityMain_Sheet1
            Else
                ActiveSheet = frmCostProductActivityGroup.sprDetailsProductORActivity_Sheet1
            End If
        ElseIf ActiveSheet.Equals(frmComplianceQuantitativeInformation.sprProductActivityMain_Sheet1) Then
            Dim strElementName As String = UCase(Trim(sprvalidation_Sheet1.Cells(sprvalidation_Sheet1.ActiveRowIndex, 0).Text))
            If (strElementName = "OTHER INCOMES OF COMPANY") OrElse (strElementName = "PRODUCT OR ACTIVITY GROUP [TABLE]") Then
                ActiveSheet = frmComplianceQuantitativeInformation.sprProductActivityMain_Sheet1
            Else
                ActiveSheet = frmComplianceQuantitativeInformation.sprQuantitativeInformation_Sheet1
            End If
        End If

        ' If the target row's first cell or the whole first column has the color 192,192,255, the
        ' first cell is marked instead of the listed column.
        If ActiveSheet.Cells(lRowNumber, 0).BackColor = System.Drawing.Color.FromArgb(192, 192, 255) Or (ActiveSheet.Columns.Get(0).BackColor = System.Drawing.Color.FromArgb(192, 192, 255)) Then
            ActiveSheet.Cells(lRowNumber, 0).BackColor = Color.Yellow
        Else
            ActiveSheet.Cells(lRowNumber, lColNumber).BackColor = Color.Yellow
        End If

        Me.Hide()
    End Sub

    Private Sub frmValidation_FormClosing(sender As System.Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        blnValidateData = False
    End Sub
End Class
