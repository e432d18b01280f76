''' <summary>
''' Print options for DRALETIX.PrintSpreadSheet, shown modal before a grid is printed. PrintSpreadSheet
''' reads the controls after the dialog closes; leaving it any way but Print sets blnCancelprinting.
''' </summary>
Public Class frmSheetPrintSettings

    Private Sub frmSheetPrintSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each item is a row: (0) the paper name, then its width and height in hundredths of an inch.
        Dim dtPaper As New DataTable
        dtPaper.Columns.Add("PaperName", GetType(String))
        dtPaper.Columns.Add("Width", GetType(Integer))
        dtPaper.Columns.Add("Height", GetType(Integer))
        dtPaper.Rows.Add("A4", 827, 1169)
        dtPaper.Rows.Add("A3", 1169, 1654)
        dtPaper.Rows.Add("A5", 583, 827)
        dtPaper.Rows.Add("Letter", 850, 1100)
        dtPaper.Rows.Add("Legal", 850, 1400)
        cboPaperSize.DisplayMember = "PaperName"
        cboPaperSize.DataSource = dtPaper
        cboPaperSize.SelectedIndex = 0
    End Sub

    Private Sub cboPaperSize_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboPaperSize.SelectedIndexChanged
        If cboPaperSize.SelectedIndex <> -1 Then
            txtPaperWidth.Text = cboPaperSize.Items(cboPaperSize.SelectedIndex)(1).ToString
            txtPaperHeight.Text = cboPaperSize.Items(cboPaperSize.SelectedIndex)(2).ToString
        End If
    End Sub

    Private Sub frmSheetPrintSettings_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            blnCancelprinting = True
        End If
    End Sub
End Class
