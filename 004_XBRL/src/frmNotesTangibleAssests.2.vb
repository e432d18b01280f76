' Code-behind for a form that opens tangible-asset disclosure grids from buttons in the notes
' sheet. A button in row 3 or 6 of sprNotes picks the year from its column, then shows a shared
' group box holding either the asset details sheet (row 3) or the additional-information sheet
' (row 6). ClearSpread1 blanks the sheets before the load routines refill them, so earlier values
' do not linger.
Imports FarPoint.Win.Spread
Partial Public Class frmNotesTangibleAssests
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Blue border, two pixels wide, drawn on all four sides of a cell.
    ''' </summary>
    Dim LineBorderValueCell As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(Color.Blue, 2, True, True, True, True)
    ''' <summary>
    ''' Black border, one pixel wide, on all four sides.
    ''' </summary>
    Dim LineBorderOriginalCell As FarPoint.Win.LineBorder = New FarPoint.Win.LineBorder(Color.Black, 1, True, True, True, True)

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm
    End Sub
    ''' <summary>
    ''' Only rows 3 and 6 with columns 1 or 2 do anything. Column 1 gives the current year and
    ''' column 2 the previous year, and DiscloserFY must be set before the load routines run.
    ''' </summary>
    Private Sub sprNotes_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprNotes.ButtonClicked
        Dim vspreadView As New FarPoint.Win.Spread.FpSpread
        Dim vSheet As FarPoint.Win.Spread.FpSpread
        Dim vRow As Integer
        vRow = e.Row
        Select Case vRow
            Case 3, 6
                vSheet = sprTangibleAssets
                Select Case e.Column
                    Case 1
                        DiscloserFY = strFY
                        btnValidate.Visible = True
                    Case 2
                        DiscloserFY = strPreviousYear
                        btnValidate.Visible = False
                End Select
        End Select
        ' The panel is sized from the main form. A width of 1000 gives a box of 960 and a sheet of
        ' 940; a height of 800 gives 620 and 540.
        If ((e.Column = 1 Or e.Column = 2) And e.Row = 3) Then
            grpDetailsOfTangibleAssets.Location = New Point(5, 30)
            grpDetailsOfTangibleAssets.Visible = True
            grpDetailsOfTangibleAssets.BringToFront()
            grpDetailsOfTangibleAssets.Text = "Disclosure of Details of Tangible Asset"
            grpDetailsOfTangibleAssets.Width = frmMainForm.Width - 40
            sprTangibleAssets.Width = grpDetailsOfTangibleAssets.Width - 20
            grpDetailsOfTangibleAssets.Height = frmMainForm.Height - 180
            sprTangibleAssets.Height = grpDetailsOfTangibleAssets.Height - 80
            sprTangibleAssets.Visible = True
            sprTangibleAdditionalInfo.Visible = False
            lblFY.Text = DiscloserFY
            ClearSpread1(sprTangibleAssets_Sheet1)
            ' Clears the highlight colour and notes in columns 4 and 16. With 10 non-empty rows,
            ' rows 0 to 8 are reset and the last row is left as it is.
            For iRowChart = 0 To sprTangibleAssets_Sheet1.NonEmptyRowCount - 2
                sprTangibleAssets_Sheet1.Cells(iRowChart, 4).BackColor = Color.White
                sprTangibleAssets_Sheet1.Cells(iRowChart, 16).BackColor = Color.White
                sprTangibleAssets_Sheet1.Cells(iRowChart, 4).Note = ""
                sprTangibleAssets_Sheet1.Cells(iRowChart, 16).Note = ""
            Next
            LoadTangibleAssetDetails()
            Return
        End If
        If ((e.Column = 1 Or e.Column = 2) And e.Row = 6) Then
            grpDetailsOfTangibleAssets.Location = New Point(5, 30)
            grpDetailsOfTangibleAssets.Visible = True
            ' This hides the validate button even after column 1 has shown it, because validation
            ' applies only to the details sheet.
            btnValidate.Visible = False
            grpDetailsOfTangibleAssets.BringToFront()
            grpDetailsOfTangibleAssets.Width = frmMainForm.Width - 40
            grpDetailsOfTangibleAssets.Text = "Disclosure of Additional Information to Tangible Asset"
            sprTangibleAdditionalInfo.Width = grpDetailsOfTangibleAssets.Width - 20
            grpDetailsOfTangibleAssets.Height = frmMainForm.Height - 180
            sprTangibleAssets.Visible = False
            sprTangibleAdditionalInfo.Visible = True
            sprTangibleAdditionalInfo.Height = grpDetailsOfTangibleAssets.Height - 80
            lblFY.Text = DiscloserFY
            ' The details sheet is reloaded first, and then the additional-information sheet is
            ' cleared and loaded.
            ClearSpread1(sprTangibleAssets_Sheet1)
            LoadTangibleAssetDetails()
            ClearSpread1(sprTangibleAdditionalInfo_Sheet1)
            LoadTangibleAssetAddInfo()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Blanks the text of every column from index 3 onwards in each non-empty row, so columns 0 to
    ''' 2 keep their text. The outer counter walks rows and the inner one walks columns.
    ''' </summary>
    Public Sub ClearSpread1(ByRef Spread As SheetView, Optional ByVal k As Integer = 0)
        Dim iRowChart As Integer
        Dim iColChart As Integer
        For iRowChart = 0 To Spread.NonEmptyRowCount - 1
            For iColChart = 3 To Spread.ColumnCount - 1
                Spread.Cells(iRowChart, iColChart).Text = ""
            Next
        Next
    End Sub

End Class
