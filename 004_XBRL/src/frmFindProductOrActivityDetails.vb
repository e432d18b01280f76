' Looks up rows of the product-or-activity annexure table and shows Sector, GroupCode,
' NameOfProduct and CETA in the first four columns of a spread sheet. Three paths fill the sheet:
' a prefix search from the text box, an exact match on the combo box text, and a show-all load
' sorted by name. Each path reopens the shared connection cnDraleTix from strRegConnectionString
' when it is closed or broken, then sets the shared StrSql before building an adapter. Errors are
' logged with a form-and-method tag, and the sub then exits.
Imports System.ComponentModel
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports System.Data.SqlClient
Public Class frmFindProductOrActivityDetails

    ''' <summary>
    ''' Builds the query by joining the table name and sort column into the SQL text. strOrder must
    ''' be exactly "ASC" or "DSC"; any other value leaves StrSql as the previous query left it.
    ''' </summary>
    Private Sub LoadProductOrActivityFindAnnexture(ByRef Spread As FarPoint.Win.Spread.SheetView, ByVal TableNameToSave As String, ByVal ColumnNameSort As String, ByVal strOrder As String)
        On Error GoTo L1
        Dim DS As New DataSet, DT As New DataTable
        Dim i As Integer, Row As DataRow, ColIndex As Integer = 0
        ' blnSaved is cleared first; blnLoadFromSave is set only when every row is written without
        ' error, because an error jumps past that line.
        blnSaved = False
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        If strOrder = "ASC" Then
            StrSql = "Select * From " & TableNameToSave & "  order by " & ColumnNameSort & " asc "
        End If

        If strOrder = "DSC" Then
            StrSql = "Select * From " & TableNameToSave & "  order by " & ColumnNameSort & " desc "
        End If
        Dim DA As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DA.Fill(DS, TableNameToSave)
        DT = DS.Tables(TableNameToSave)
        ' Rows go to sheet rows 0, 1, 2 and so on in query order, and a null column becomes an
        ' empty string.
        If DT.Rows.Count > 0 Then
            For i = 0 To DT.Rows.Count - 1
                Row = DT.Rows(i)
                Spread.Cells(i, 0).Value = IIf(IsDBNull(Row("Sector")), "", Row("Sector"))
                Spread.Cells(i, 1).Value = IIf(IsDBNull(Row("GroupCode")), "", Row("GroupCode"))
                Spread.Cells(i, 2).Value = IIf(IsDBNull(Row("NameOfProduct")), "", Row("NameOfProduct"))
                Spread.Cells(i, 3).Value = IIf(IsDBNull(Row("CETA")), "", Row("CETA"))
            Next
        End If
        blnLoadFromSave = True
L0:
        Exit Sub
' Resume L0 clears the error and leaves the sub, so any rows already written stay on the sheet.
L1:
        Call LogError(Err.Description, "frmFindProductOrActivityDetails_LoadProductOrActivityFindAnnexture")
        Resume L0
    End Sub

    Private Sub btnGetDetails_Click(sender As Object, e As EventArgs) Handles btnGetDetails.Click
        On Error GoTo L1
        ' Clears columns 0 to 3 of every sheet row so results from a previous search do not remain
        ' below a shorter result.
        sprProductOrActivityAnnexure_Sheet1.ClearRange(0, 0, sprProductOrActivityAnnexure_Sheet1.RowCount, 4, True)
        Dim DS As New DataSet, DT As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Numeric input searches GroupCode and other input searches NameOfProduct, both by prefix.
        ' For example, "12" matches a GroupCode of "1234", while "Ste" matches names that begin
        ' with "Ste".
        If IsNumeric(txtCodeORName.Text) Then
            If IsNumeric(txtCodeORName.Text) Then
                StrSql = "Select Sector,GroupCode,NameOfProduct,CETA From [Cost - ProductOrActivityGroupFindAnnexure2015] Where GroupCode Like @CodeOrName + '%'"
            End If
        Else
            StrSql = "Select Sector,GroupCode,NameOfProduct,CETA From [Cost - ProductOrActivityGroupFindAnnexure2015] Where NameOfProduct Like @CodeOrName + '%'"
        End If
        Dim DA As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        ' The trimmed text is passed as a parameter, and the SQL appends the '%' wildcard to it.
        DA.SelectCommand.Parameters.AddWithValue("@CodeOrName", txtCodeORName.Text.Trim)
        DS.Clear()
        DT.Clear()
        DA.Fill(DS, "Find")
        DT = DS.Tables("Find")
        For i As Integer = 0 To DT.Rows.Count - 1
            ' Adds a row when i reaches the last sheet row. With 5 rows and 5 results, i = 4 meets
            ' 4 >= 4, so the count becomes 6, and one blank row stays below the data.
            If i >= sprProductOrActivityAnnexure_Sheet1.RowCount - 1 Then sprProductOrActivityAnnexure_Sheet1.RowCount = sprProductOrActivityAnnexure_Sheet1.RowCount + 1
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("Sector")
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 1).Text = DT.Rows(i).Item("GroupCode")
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 2).Text = DT.Rows(i).Item("NameOfProduct")
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 3).Text = GetLabel(DT.Rows(i).Item("CETA"), "", False)
        Next
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "frmFindProductOrActivityDetails_btnGetDetails_Click")
        Resume L0
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnShowAll_Click(sender As Object, e As EventArgs) Handles btnShowAll.Click
        ' Fills the sheet with the whole table in ascending NameOfProduct order.
        LoadProductOrActivityFindAnnexture(sprProductOrActivityAnnexure_Sheet1, "[Cost - ProductOrActivityGroupFindAnnexure2015]", "NameOfProduct", "ASC")
    End Sub

    Private Sub cboNameOfProduct_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboNameOfProduct.SelectedIndexChanged
        On Error GoTo L1
        sprProductOrActivityAnnexure_Sheet1.ClearRange(0, 0, sprProductOrActivityAnnexure_Sheet1.RowCount, 4, True)
        Dim DS As New DataSet, DT As New DataTable
        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New System.Data.SqlClient.SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        ' Matches the trimmed combo text exactly, not by prefix. The rows are written the same way
        ' as in the text search.
        StrSql = "Select Sector,GroupCode,NameOfProduct,CETA From [Cost - ProductOrActivityGroupFindAnnexure2015] Where NameOfProduct = @NameOfProduct"
        Dim DA As New SqlClient.SqlDataAdapter(StrSql, cnDraleTix)
        DA.SelectCommand.Parameters.AddWithValue("@NameOfProduct", cboNameOfProduct.Text.Trim)
        DS.Clear()
        DT.Clear()
        DA.Fill(DS, "Find")
        DT = DS.Tables("Find")
        For i As Integer = 0 To DT.Rows.Count - 1
            If i >= sprProductOrActivityAnnexure_Sheet1.RowCount - 1 Then sprProductOrActivityAnnexure_Sheet1.RowCount = sprProductOrActivityAnnexure_Sheet1.RowCount + 1
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 0).Text = DT.Rows(i).Item("Sector")
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 1).Text = DT.Rows(i).Item("GroupCode")
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 2).Text = DT.Rows(i).Item("NameOfProduct")
            sprProductOrActivityAnnexure_Sheet1.Cells(i, 3).Text = GetLabel(DT.Rows(i).Item("CETA"), "", False)
        Next
L0:
        Exit Sub
L1:
        Call LogError(Err.Description, "frmFindProductOrActivityDetails_cboNameOfProduct_SelectedIndexChanged")
        Resume L0
    End Sub

    Private Sub frmFindProductOrActivityDetails_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
