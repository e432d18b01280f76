' Event-handler code for the instance document form that launches an external validation tool from
' the application's startup folder, and scales amounts entered at a named level of rounding back
' to actual values rounded to two decimals.
Imports Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.DirectoryServices
Imports Microsoft.Office.Interop
Imports RtfPipe
Imports System.Drawing.Text
Imports System.Security.Cryptography
Imports XBRL.CommonForms
Imports Newtonsoft.Json
Partial Public Class frmGenerateInstanceDocument
    Inherits System.Windows.Forms.Form

    Private Sub btnMCAFileValidationUtility_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMCAFileValidationUtility.Click
        ' Any error from the launch, such as a missing executable, is silently ignored.
        On Error Resume Next
        Shell(System.Windows.Forms.Application.StartupPath + "\XBRLTool.exe")
    End Sub
    'It will return level rounding to convert into actual amount
    Private Function ConvertToActualAmount(ByVal strLevelOfRounding As String, ByVal dblAmount As Double) As Double
        ' Any level text not matched below returns the Double default of 0. For example, "Lakhs"
        ' with 2.5 gives 250000.
        Select Case strLevelOfRounding
            Case "Actual"
                ' Even actual amounts are rounded to two decimals.
                ConvertToActualAmount = Math.Round(dblAmount, 2)
            Case "Thousands"
                ConvertToActualAmount = Math.Round(dblAmount * 1000, 2)
            Case "Lakhs"
                ConvertToActualAmount = Math.Round(dblAmount * 100000, 2)
            Case "Millions"
                ConvertToActualAmount = Math.Round(dblAmount * 1000000, 2)
            Case "Crores"
                ConvertToActualAmount = Math.Round(dblAmount * 10000000, 2)
            Case "Billions"
                ConvertToActualAmount = Math.Round(dblAmount * 1000000000, 2)
        End Select
    End Function
End Class
