Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports XBRL

' Issue 9: the schedule forms the menus open. A row entered and saved in each comes back when the
' form is opened again. Needs the SQL Server stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ScheduleFormTests
    Const DBName As String = "ScheduleFormTests"
    Private ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQL_PORT"), "14330")

    Private Function ConnStr(db As String) As String
        Return "Data Source=127.0.0.1," & Port & ";Initial Catalog=" & db & ";User Id=sa;Password=sa;Pooling=false"
    End Function

    Private Sub Exec(db As String, sql As String)
        Using cn As New SqlConnection(ConnStr(db))
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    <OneTimeSetUp>
    Public Sub FreshDatabase()
        Try
            Exec("master", "DROP DATABASE [" & DBName & "]")
        Catch ex As SqlException
        End Try
        Exec("master", "CREATE DATABASE [" & DBName & "]")
        ' The program's own schema script, as its first run creates the database from it.
        Exec(DBName, IO.File.ReadAllText(IO.Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "src", "Data", "GalreRen XBRL 2012.sql")))
        DRALETIX.strRegConnectionString = ConnStr(DBName)
        DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
        DRALETIX.cnDraleTix.Open()
        DRALETIX.intCompanyID = 9
        DRALETIX.strFY = "2024-2025"
        DRALETIX.strPreviousYear = "2023-2024"
        DRALETIX.intNatureOfReport = 0
    End Sub

    ' Runs action while a timer closes the message boxes it opens, and returns their count.
    Private Shared Function CloseDialogs(action As Action) As Integer
        Dim n = 0
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Visible AndAlso f.Modal Then n += 1 : f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return n
    End Function

    ' The main window stays hidden here, so Mono makes no window for its children: Show raises no
    ' Load and PerformClick skips their (hidden) buttons. Open and Click raise both themselves.
    Private Shared Sub Open(f As Form)
        f.Show()
        If Not f.IsHandleCreated Then GetType(Form).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    Private Shared Sub Click(b As Button)
        GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ' Opens a form, types a value into row 0 of column col, saves, closes; then opens a new form
    ' and returns it (still open) for the caller to look at.
    Private Function SaveAndReopen(Of T As Form)(make As Func(Of T), sheet As Func(Of T, SheetView), save As Func(Of T, Button),
                                                col As Integer, value As String,
                                                Optional before As Action(Of T) = Nothing) As T
        Dim f = make()
        Open(f)
        sheet(f).Cells(0, col).Text = value
        If before IsNot Nothing Then before(f)
        Assert.That(CloseDialogs(Sub() Click(save(f))), Iz.EqualTo(1), "one message: saved")
        f.Close()
        Dim g = make()
        Open(g)
        Return g
    End Function

    <Test>
    Public Sub InvestmentsInAssociatesRowAndAnswerComeBack()
        Dim g = SaveAndReopen(Function() New frmNoteInvestmentsinAssociates, Function(f) f.sprInvestmentsInAssoc_Sheet1, Function(f) f.btnSave,
                              1, "Associate One", Sub(f) f.cboInvestment.SelectedIndex = 0)
        Assert.That(g.sprInvestmentsInAssoc_Sheet1.Cells(0, 1).Text, Iz.EqualTo("Associate One"))
        Assert.That(g.cboInvestment.Text, Iz.EqualTo("Yes"))
        g.Close()
    End Sub

    <Test>
    Public Sub RelatedPartyRowComesBackForItsYearOnly()
        Dim g = SaveAndReopen(Function() New frmNoteRelatedParties, Function(f) f.sprRelatedParty_Sheet1, Function(f) f.btnSave,
                              3, "U12345MH2001PLC000001")
        Assert.That(g.sprRelatedParty_Sheet1.Cells(0, 3).Text, Iz.EqualTo("U12345MH2001PLC000001"))
        g.cboFY.SelectedIndex = 1
        Assert.That(g.sprRelatedParty_Sheet1.Cells(0, 3).Text, Iz.EqualTo(""), "saved under the current year only")
        g.Close()
    End Sub

    <Test>
    Public Sub JointVentureRowsComeBack()
        Dim g = SaveAndReopen(Function() New frmNotesInvestmentsinointentures, Function(f) f.sprInvestmentsInJoint_sheet1, Function(f) f.btnSave,
                              5, "JV One", Sub(f) f.sprJointVenturesLiquidated_Sheet1.Cells(0, 0).Text = "JV Sold")
        Assert.That(g.sprInvestmentsInJoint_sheet1.Cells(0, 5).Text, Iz.EqualTo("JV One"))
        Assert.That(g.sprJointVenturesLiquidated_Sheet1.Cells(0, 0).Text, Iz.EqualTo("JV Sold"))
        g.Close()
    End Sub

    <Test>
    Public Sub ConsolidatedSubsidiaryRowComesBack()
        Dim g = SaveAndReopen(Function() New frmNotesConsolidateFinancialStatement, Function(f) f.sprSubsidiaries_Sheet1, Function(f) f.btnSave,
                              0, "Sub One")
        Assert.That(g.sprSubsidiaries_Sheet1.Cells(0, 0).Text, Iz.EqualTo("Sub One"))
        g.Close()
    End Sub

    <Test>
    Public Sub SubsidiaryInformationRowsComeBack()
        ' The generator writes the subsidiary rows only when the row of other information exists.
        Dim g = SaveAndReopen(Function() New frmNoteSubsidiaryInformation, Function(f) f.sprSubsidiary_Sheet1, Function(f) f.btnSave,
                              2, "U00000DL2010PTC000002", Sub(f) f.sprSubsidiaryOthers_Sheet1.Cells(0, 1).Text = "Yes")
        Assert.That(g.sprSubsidiary_Sheet1.Cells(0, 2).Text, Iz.EqualTo("U00000DL2010PTC000002"))
        Assert.That(g.sprSubsidiaryOthers_Sheet1.Cells(0, 1).Text, Iz.EqualTo("Yes"))
        g.Close()
    End Sub

    <Test>
    Public Sub AmalgamationRowComesBack()
        Dim g = SaveAndReopen(Function() New frmNoteAmalgamation, Function(f) f.sprAmalgamation_Sheet1, Function(f) f.btnSave,
                              0, "Amalgamating Co")
        Assert.That(g.sprAmalgamation_Sheet1.Cells(0, 0).Text, Iz.EqualTo("Amalgamating Co"))
        g.Close()
    End Sub

    <Test>
    Public Sub CostRelatedPartyTransactionRowComesBack()
        Dim g = SaveAndReopen(Function() New frmCostRelatedPartyTransactions, Function(f) f.sprRelatedPartyTransactions_Sheet1, Function(f) f.btnSave,
                              6, "SaleOfProductMember")
        Assert.That(g.sprRelatedPartyTransactions_Sheet1.Cells(0, 6).Text, Iz.EqualTo("SaleOfProductMember"))
        g.Close()
    End Sub
End Class
