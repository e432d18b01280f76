' Declares the designer part of frmShareCapital: three buttons, a menu item, two form-level
' fields, and a Dispose override that releases the designer's component container before disposing
' the base form.
Imports System.Data.SqlClient
Imports System.Math
Imports Microsoft.Office.Interop
Imports RestSharp
Imports Newtonsoft.Json
Imports RtfPipe
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmShareCapital
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnDeleteShareHolding As System.Windows.Forms.Button
    Friend WithEvents btnValidateData As System.Windows.Forms.Button
    Friend WithEvents btnValidateDataShareHolding As System.Windows.Forms.Button
    Friend WithEvents ClearColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim blnDataChange As Boolean
    Dim DiscloserFY As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit Dispose, and only if the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is disposed even if releasing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
