Imports System.Data.SqlClient
Imports System.Data

Imports Microsoft.Office.Interop
Imports FarPoint.Win

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmImportFromExcellOld
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose, because during finalization
        ' disposing is False and they may already be gone. components stays Nothing when the form
        ' holds nothing that needs a container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs whether or not the branch above did, so the form's window handle and child
        ' controls are always released.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the class bind to these controls. Assigning a
    ''' new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents btnImportExcel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents lnkBrowse As System.Windows.Forms.LinkLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents sprSchedule As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprSchedule_Sheet1 As FarPoint.Win.Spread.SheetView
    Friend WithEvents chkSelectAll As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label

    Dim ds As DataSet
    Dim intOrganisationAssesseeNo As Int64 ' Varialble for storing the organisation assessee no
    Dim intOrganisationID As Int64 ' Variable for storing the organisation id
    Dim blnApplicableSchedule As Boolean
    Dim blnUploadStatus As Boolean

    Dim daEmpinfo As SqlClient.SqlDataAdapter ' Data adpater for employeeinfo
    Dim daLink As SqlClient.SqlDataAdapter ' Data adpater for link
    Dim daEmpBnk As SqlClient.SqlDataAdapter ' Data adpater for Bank
    Dim daEmpEsic As SqlClient.SqlDataAdapter ' Data adpater for ESIC
    Dim daEmpPf As SqlClient.SqlDataAdapter ' Data adpater for Pf
    Dim daEmpDesig As SqlClient.SqlDataAdapter
    Dim daDectInfo As SqlClient.SqlDataAdapter ' Data adpater for Deductor information
    Dim daLinkDect As SqlClient.SqlDataAdapter
    Dim daPrchsrInfo As SqlClient.SqlDataAdapter ' Data adpater for Purchaser information
    Dim daLinkPrchsr As SqlClient.SqlDataAdapter
    Dim daPreviousEmployement As SqlClient.SqlDataAdapter
    Dim daEmployeeEmergencyInfo As SqlClient.SqlDataAdapter
    Dim daOrganisationList As SqlClient.SqlDataAdapter
    Dim daQualificationdetails As SqlClient.SqlDataAdapter


    Dim dtEmpinfo As DataTable ' DataTable for Employeeinfo
    Dim dtLink As DataTable ' DataTable for employeelink
    Dim dtEmpBnk As DataTable ' DataTable for Bank
    Dim dtEmpEsic As DataTable ' DataTable for Esic
    Dim dtEmpPf As DataTable ' DataTable for pf
    Dim dtEmpDesig As DataTable
    Dim dtDectInfo As DataTable
    Dim dtLinkDect As DataTable
    Dim dtPrchsrInfo As DataTable
    Dim dtLinkPrchsr As DataTable
    Dim dtPreviousEmployement As DataTable
    Dim dtEmployeeEmrgencyInfo As DataTable
    Dim dtOrganisationList As DataTable
    Dim dtEmployeeQualificationdetails As DataTable
    ''' <summary>
    ''' The worksheet belongs to the workbook, and the workbook to this Excel application, so both
    ''' are usable only while that application stays open.
    ''' </summary>
    Dim Sheet As Microsoft.Office.Interop.Excel.Worksheet
    Dim excel As Microsoft.Office.Interop.Excel.Application
    Dim wb As Microsoft.Office.Interop.Excel.Workbook

End Class
