Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports FarPoint.Win
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient

Partial Public Class frmNoteIntangibleAssets
    Inherits System.Windows.Forms.Form

    Dim LineBorderValueCell As New LineBorder(Color.Blue, 2, True, True, True, True)
    Dim LineBorderOriginalCell As New LineBorder(Color.Black, 1, True, True, True, True)

    ''' <summary>
    ''' Every instance opens inside the main form, which must be an MDI container or this assignment
    ''' throws.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.MdiParent = My.Forms.frmMainForm
    End Sub
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        On Error GoTo ErrGrid
        ' Success is read afterwards from DRALETIX.blnSaved, not from a return value, so this call
        ' must finish before that flag is checked.
        DRALETIX.SaveVerticleSpreadDetails(sprIntangibleAssets_Sheet1, "NotesIntangibleAssets")
        ' Cleared only when blnSaved reports success, so after a "Data Not Saved" message, closing
        ' the form asks again.
        If DRALETIX.blnSaved = True Then
            blnDataChange = False
            MsgBox("Saved Successfully")
            Exit Sub
        Else
            MsgBox("Data Not Saved")
            Exit Sub

        End If
ExitProc:
        Exit Sub
' Errors are logged and the user is told the data was not saved.
ErrGrid:
        Errors.LogError(Err.Description, "frmIntangibleAssets_ btnIntAssetsSave_Click")
        MsgBox("Data Not Saved")
        Resume ExitProc
    End Sub
    Private Sub LoadIntangibleAssets()
        On Error GoTo ErrGrid
        ' Uses the same "NotesIntangibleAssets" key as the save, so the two must change together.
        DRALETIX.LoadVerticleSpreadDetails(sprIntangibleAssets_Sheet1, "NotesIntangibleAssets")
        ' The label shows only when the figures came from an earlier save.
        If DRALETIX.blnLoadFromSave Then lblFillFrom.Visible = True Else lblFillFrom.Visible = False
ExitProc:
        Exit Sub
ErrGrid:
        ' On failure the label keeps its earlier visibility.
        Errors.LogError(Err.Description, "frmIntangibleAssets _ LoadIntangibleAssets")
        Resume ExitProc
    End Sub

    Private Sub frmNoteIntangibleAssets_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If blnDataChange = True AndAlso btnSave.Enabled Then
            ' Answering No discards the changes; a save that fails keeps the form open.
            If MsgBox("Do you want to Save the Changes Made in " & Me.Text & "?", vbQuestion + vbYesNo) = vbYes Then
                ' The save handler uses neither sender nor e, so passing the closing arguments is
                ' harmless.
                btnSave_Click(sender, e)
                If blnDataChange = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
        End If
        ' Runs on every close, whether or not anything was saved.
        DRALETIX.deleteFormStatus(Me.Name)
    End Sub

End Class
