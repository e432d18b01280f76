' Scales a reported amount from its stated rounding level up to the full figure, rounded to three
' decimal places.
Imports System.Data.OleDb
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports RestSharp
Imports XBRL.Support.Log

Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Multiplies the amount by the factor for the named level, then rounds; for example, "Lakhs"
    ''' with 2.5 gives 2.5 × 100000 = 250000.
    ''' </summary>
    Private Function ConvertToActualAmount(ByVal strLevelOfRounding As String, ByVal dblAmount As Double) As Double
        Select Case strLevelOfRounding
            Case "Actual"
                Return Math.Round(dblAmount, 3)
            Case "Thousands"
                Return Math.Round(dblAmount * 1000, 3)
            Case "Lakhs"
                Return Math.Round(dblAmount * 100000, 3)
            Case "Millions"
                Return Math.Round(dblAmount * 1000000, 3)
            Case "Crores"
                Return Math.Round(dblAmount * 10000000, 3)
            Case "Billions"
                Return Math.Round(dblAmount * 1000000000, 3)
        End Select

    End Function

End Class
