Imports System.Data.SqlClient

Partial Public Class frmGenerateInstanceDocumentCost
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    ' As in frmGenerateInstanceDocument_Load; the data sets the generator clears and fills are
    ' created here, and the general information it reads the period and rounding from is loaded
    ' for the selected company, year and report type.
    Private Sub frmGenerateInstanceDocumentCost_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error GoTo ErrHandler
        lblStatus.Text = ""
        chkFirstYearOfFiling.Checked = False
        frmMainForm.pnlMain.Visible = False
        Me.BackColor = Color.FromArgb(intRed, intGreen, intBlue)

        dsElementTaging = New DataSet
        dtElementTaging = New DataTable
        dsContextReference = New DataSet
        dtContextReference = New DataTable

        If cnDraleTix.State = ConnectionState.Closed Or cnDraleTix.State = ConnectionState.Broken Then
            cnDraleTix = New SqlConnection(strRegConnectionString)
            cnDraleTix.Open()
        End If
        Dim ds As New DataSet
        Dim da As New SqlDataAdapter("Select * From [Cost - GeneralInfo] Where CompanyID = @CompanyID And FY = @FY And ReportType = @ReportType Order by ID", cnDraleTix)
        da.SelectCommand.Parameters.AddWithValue("@CompanyID", intCompanyID)
        da.SelectCommand.Parameters.AddWithValue("@FY", If(strFY, ""))
        da.SelectCommand.Parameters.AddWithValue("@ReportType", intNatureOfReport)
        da.Fill(ds, "Cost - GeneralInfo")
        dtGeneralInfoCost = ds.Tables("Cost - GeneralInfo")
ExitPoint:
        Exit Sub
ErrHandler:
        LogError(Err.Description, "frmGenerateInstanceDocumentCost_Load")
        Resume ExitPoint
    End Sub

End Class
