' A child form of the main window that shows a reserves-and-surplus grid and, on demand, a panel
' with a statement of changes in reserves for one financial year. A button in row 2 of the main
' grid chooses that year through the shared DiscloserFY value and opens the panel. The first
' opening relabels the panel's grid with indented labels, colours it and reloads its data.
' Entering or editing a main-grid cell fills the rule, definition and note boxes, and any edit
' sets blnDataChange.
Partial Public Class frmNotesReservesAndSurplus
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        Me.MdiParent = frmMainForm


    End Sub



    Private Sub sprReservesAndSurplus_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReservesAndSurplus.ButtonClicked
        Dim sprTemp As New FarPoint.Win.Spread.FpSpread

        ' Only buttons in row 2 react; clicks in any other row leave the form unchanged.
        Select Case e.Row
            Case 2
                sprTemp = sprStatemetofChangesInReserves
                ' Column 1 picks the current year and column 2 the previous one; any other column
                ' keeps the earlier DiscloserFY.
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                    Case 2
                        DiscloserFY = strPreviousYear
                End Select

                ' The panel is set up and loaded only while it is hidden, so a click while it is
                ' shown only changes DiscloserFY.
                If grpDetailsOfChangesinReserves.Visible = False Then
                    grpDetailsOfChangesinReserves.Visible = True
                    grpDetailsOfChangesinReserves.Location = New System.Drawing.Point(3, 29)
                    grpDetailsOfChangesinReserves.BringToFront()
                    ' Sizes follow the main form: for a 1200x900 main form the panel is 1180x700
                    ' and its grid 1160x600.
                    grpDetailsOfChangesinReserves.Width = frmMainForm.Width - 20
                    grpDetailsOfChangesinReserves.Height = frmMainForm.Height - 200
                    sprStatemetofChangesInReserves.Width = frmMainForm.Width - 40
                    sprStatemetofChangesInReserves.Height = grpDetailsOfChangesinReserves.Height - 100


                    Dim nRow, nL As Integer
                    Dim strActLabel As String

                    Dim strIndentation As String = ""
                    For nRow = 0 To sprTemp.ActiveSheet.NonEmptyRowCount - 1

                        ' An empty Tag marks a row not yet relabelled; saving the raw label into
                        ' the Tag makes later openings skip the row.
                        If sprTemp.ActiveSheet.Cells(nRow, 0).Tag = "" Then
                            strIndentation = ""
                            strActLabel = sprTemp.ActiveSheet.Cells(nRow, 0).Text

                            ' Leading spaces are counted from index 1, so the first character is
                            ' never counted: "   Capital" stops at index 3 and gives two spaces.
                            For nL = 1 To strActLabel.Length - 1
                                If strActLabel.Substring(nL, 1) <> " " Then
                                    Exit For
                                Else
                                    strIndentation = strIndentation + " "
                                End If
                            Next

                            sprTemp.ActiveSheet.Cells(nRow, 0).Tag = strActLabel
                            sprTemp.ActiveSheet.Cells(nRow, 0).Text = GetLabel(strActLabel.Trim, strIndentation, False)
                        End If

                    Next
                    For nRow = 0 To sprStatemetofChangesInReserves.ActiveSheet.NonEmptyRowCount - 1
                        ' Column 1 of rows 0, 6 and 13 gets a light blue fill and the other rows
                        ' white; notes are cleared in every row.
                        If nRow = 0 Or nRow = 6 Or nRow = 13 Then
                            sprStatemetofChangesInReserves_Sheet1.Cells(nRow, 1).BackColor = Color.FromArgb(192, 225, 255)
                            sprStatemetofChangesInReserves_Sheet1.Cells(nRow, 1).Note = ""
                        Else

                            sprStatemetofChangesInReserves_Sheet1.Cells(nRow, 1).BackColor = System.Drawing.Color.White
                            sprStatemetofChangesInReserves_Sheet1.Cells(nRow, 1).Note = ""
                        End If
                    Next
                    grpDetailsOfChangesinReserves.Text = "Statement of changes in reserves For FY : " + DiscloserFY
                    lblFY.Text = DiscloserFY
                    ' The sheet is cleared before loading so values from an earlier year do not
                    ' remain.
                    ClearSpread(sprStatemetofChangesInReserves_Sheet1, 0)
                    LoadHorizontalSpreadDetailsWithHeader(sprStatemetofChangesInReserves_Sheet1, DiscloserFY, "[Notes ResurveAndSurplus - ChangesInReserveFY12]", -1)

                End If
            Case Else
                Exit Sub
        End Select

    End Sub

    Private Sub sprReservesAndSurplus_CellDoubleClick(sender As Object, e As FarPoint.Win.Spread.CellClickEventArgs) Handles sprReservesAndSurplus.CellDoubleClick
        Dim nCol As Integer

        nCol = e.Column
    End Sub

    ''' <summary>
    ''' Any edit flags unsaved changes, and the note box is emptied unless the edited cell in column
    ''' 1 or 2 is PeachPuff.
    ''' </summary>
    Private Sub sprReservesAndSurplus_EditChange(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReservesAndSurplus.EditChange
        blnDataChange = True
        txtNotetext.Text = ""
        Select Case e.Column
            Case 1
                If sprReservesAndSurplus_Sheet1.Cells(e.Row, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprReservesAndSurplus_Sheet1.Cells(e.Row, 1).Text

                End If
            Case 2
                If sprReservesAndSurplus_Sheet1.Cells(e.Row, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprReservesAndSurplus_Sheet1.Cells(e.Row, 2).Text

                End If

        End Select
    End Sub

    Private Sub sprReservesAndSurplus_EnterCell(sender As Object, e As FarPoint.Win.Spread.EnterCellEventArgs) Handles sprReservesAndSurplus.EnterCell
        Dim nCol As Integer
        Dim strElementName As String
        ' A row index of -1 is ignored before any cell is read.
        If e.Row = -1 Then
            Exit Sub
        End If
        nCol = sprReservesAndSurplus_Sheet1.ActiveColumnIndex
        strElementName = ""
        ' The Tag in column 0 holds the element name; when it is empty the rule and definition
        ' boxes keep their earlier text.
        strElementName = sprReservesAndSurplus_Sheet1.Cells(e.Row, 0).Tag.Trim()

        If strElementName <> "" Then
            txtRule.Text = LoadRule(strElementName, False, "ReservesAndSurplus")
            txtDefination.Text = DRALETIX.LoadLabelDefination(strElementName, False)
        End If
        txtNotetext.Text = ""
        ' This repeats the PeachPuff rule of the edit handler, but it uses the sheet's active row
        ' and column.
        Select Case nCol
            Case 1
                If sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, 1).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, 1).Text

                End If
            Case 2
                If sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, 2).BackColor = Color.PeachPuff Then
                    txtNotetext.Text = ""
                    txtNotetext.Text = sprReservesAndSurplus_Sheet1.Cells(sprReservesAndSurplus_Sheet1.ActiveRowIndex, 2).Text

                End If

        End Select
    End Sub

End Class
