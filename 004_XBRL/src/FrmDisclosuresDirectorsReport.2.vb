Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports System.ComponentModel
Imports System.Web
Imports System.Xml.XPath
Imports Newtonsoft.Json
Imports RestSharp

Partial Public Class FrmDisclosuresDirectorsReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts at -1, which is not a valid zero-based row index, so no director row is referenced
    ''' until other code assigns one.
    ''' </summary>
    Public intDirectorRow As Integer = -1

    ''' <summary>
    ''' Every instance opens as a child window inside frmMainForm. That form must be an MDI
    ''' container, otherwise this assignment throws and construction fails.
    ''' </summary>
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.MdiParent = frmMainForm

    End Sub
End Class
