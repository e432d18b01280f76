Imports Microsoft.VisualBasic.FileIO
Imports System.Data.SqlClient

Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the deleted-element form through its default instance and brings it to the front
    ''' before this form closes.
    ''' </summary>
    Private Sub btnDeletedElement_Click(sender As Object, e As EventArgs) Handles btnDeletedElement.Click
        frmDeletedElementTaxonomy2016.Show()
        frmDeletedElementTaxonomy2016.BringToFront()
        Me.Close()
    End Sub

    Private Sub chkWriteDisclosureWithoutMSWord_CheckedChanged(sender As Object, e As EventArgs) Handles chkWriteDisclosureWithoutMSWord.CheckedChanged

    End Sub

    ''' <summary>
    ''' Removes this company's open-form log rows from the ManageXBRLForms table, but keeps the rows
    ''' logged by this computer. The connection cnDraleTix must already be open, because
    ''' ExecuteNonQuery throws on a closed connection. Any failure is shown to the user and its
    ''' stack trace is logged.
    ''' </summary>
    Private Sub DeleteLogToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DeleteLogToolStripMenuItem.Click
        Dim SqlCmd As New SqlClient.SqlCommand
        Try
            '**Write the Query to delete the Logs of Running Forms from [ManageXBRLForms] table
            StrSql = "Delete from ManageXBRLForms where CompanyID = @CompanyID " & _
                     " And ComputerName <> @ComputerName"

            SqlCmd = New SqlClient.SqlCommand(StrSql, cnDraleTix)
            SqlCmd.Parameters.AddWithValue("@CompanyID", intCompanyID.ToString)
            SqlCmd.Parameters.AddWithValue("@ComputerName", System.Environment.MachineName)
            SqlCmd.ExecuteNonQuery()

            '**Clear the Spread
            sprUserInfo_Sheet1.ClearRange(0, 0, sprUserInfo_Sheet1.RowCount, sprUserInfo_Sheet1.ColumnCount, True)
            ' The grid is cleared only after the delete succeeds. If the delete throws, the grid
            ' keeps its rows.
            MessageBox.Show("Open Forms Logs Deleted for Selected Company.")

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Call LogError(ex.StackTrace, "DeleteLogs_Click")
        End Try
    End Sub

End Class
