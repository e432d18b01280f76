Imports System.Data.SqlClient
Imports FarPoint.Win.Spread
Imports XBRL

' Issue 10: forms whose designer body was lost. Each opens with its grid, and a value entered and
' saved comes back when the form is opened again. Needs the SQL Server stand-in on
' 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class DesignerFormTests
    Const DBName As String = "DesignerFormTests"
    Private ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQL_PORT"), "14330")

    Private Sub Exec(db As String, sql As String)
        Using cn As New SqlConnection("Data Source=127.0.0.1," & Port & ";Initial Catalog=" & db & ";User Id=sa;Password=sa;Pooling=false")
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
        Exec(DBName, "CREATE TABLE [ManageXBRLForms] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID nvarchar(50), FY nvarchar(50), FormName nvarchar(200), ComputerName nvarchar(200), FormDescription nvarchar(max))")
        For Each t In {"NotesLeases", "NotesNonCurrentInvestmentFY12", "NotesImpairmentAssets", "NotesTangibleAssetsFY12", "[Cost - GeneralInfo]"}
            Exec(DBName, "CREATE TABLE " & If(t.StartsWith("["), t, "[" & t & "]") & " (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ElementName nvarchar(max), CYAmount nvarchar(max), PYAmount nvarchar(max), ReportType bit, FootNotesCY nvarchar(max), FootNotesPY nvarchar(max))")
        Next
        Exec(DBName, "CREATE TABLE [ElementTagging] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, ElementName nvarchar(max), TAGName nvarchar(max), ContextRefence nvarchar(max), TableName nvarchar(max))")
        Exec(DBName, "CREATE TABLE [ContextReference] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), ContextReference nvarchar(max))")
        DRALETIX.strRegConnectionString = "Data Source=127.0.0.1," & Port & ";Initial Catalog=" & DBName & ";User Id=sa;Password=sa;Pooling=false"
        DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strRegConnectionString)
        DRALETIX.cnDraleTix.Open()
        DRALETIX.intCompanyID = 7
        DRALETIX.strFY = "2024-2025"
        DRALETIX.strPreviousYear = "2023-2024"
        DRALETIX.intNatureOfReport = 0
        ' The label, mandatory and taxonomy tables the forms look elements up in, empty.
        For Each dt In {DRALETIX.dtLabelDefination, DRALETIX.dtLabelDefinationCost, DRALETIX.dtMandatory, DRALETIX.dtMandatoryCost, DRALETIX.dtTaxonomyCost}
            For Each c In {"ElementName", "StandardLabel", "DataType", "Prefix", "PeriodType", "Abstract"}
                If Not dt.Columns.Contains(c) Then dt.Columns.Add(c)
            Next
        Next
    End Sub

    Private Shared Sub Open(f As Form)
        GetType(Form).GetMethod("OnLoad", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ' Clicks save while a timer closes the message box it shows; returns how many it closed.
    Private Shared Function Save(b As Button) As Integer
        Dim n = 0
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                   If f.Modal Then n += 1 : f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            GetType(Button).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
        Finally
            t.Stop()
        End Try
        Return n
    End Function

    ' Opens a form, sets cell (row, col) through setValue, saves, closes; opens a new one and
    ' returns it for the caller to read the cell back.
    Private Shared Function SaveAndReopen(Of T As Form)(make As Func(Of T), sheet As Func(Of T, SheetView), saveButton As Func(Of T, Button),
                                                       setValue As Action(Of SheetView)) As T
        Dim f = make()
        Open(f)
        setValue(sheet(f))
        Assert.That(Save(saveButton(f)), Iz.EqualTo(1))
        f.Close()
        Dim g = make()
        Open(g)
        Return g
    End Function

    <Test>
    Public Sub ReconciliationOfIndirectTaxes2019MemberColumnComesBack()
        Dim f As New frmCostReconciliationOfIndirectTaxes2019
        Dim cols = ""
        For r = 0 To f.sprTypeOfIndirectTaxesOfCompany_Sheet1.RowCount - 1
            If CStr(f.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows(r).Tag) <> "" Then cols &= ", [" & CStr(f.sprTypeOfIndirectTaxesOfCompany_Sheet1.Rows(r).Tag) & "] nvarchar(max)"
        Next
        Exec(DBName, "CREATE TABLE [Cost - ReconciliationOfIndirectTaxesDetails2019] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), YearDetail nvarchar(50), ReportType bit, MemberName nvarchar(max)" & cols & ")")
        f.Close()
        Dim g = SaveAndReopen(Function() New frmCostReconciliationOfIndirectTaxes2019, Function(x) x.sprTypeOfIndirectTaxesOfCompany_Sheet1, Function(x) x.btnSave,
                              Sub(s) s.Cells(1, 1).Value = 1250)
        Assert.That(g.sprTypeOfIndirectTaxesOfCompany_Sheet1.Cells(1, 1).Text, Does.StartWith("1250"))
        g.Close()
    End Sub

    <Test>
    Public Sub LeasesAmountComesBack()
        Dim g = SaveAndReopen(Function() New frmNoteLeases, Function(x) x.sprNotes_Sheet1, Function(x) x.btnSave, Sub(s) s.Cells(6, 1).Value = 75)
        Assert.That(g.sprNotes_Sheet1.Cells(6, 1).Text, Does.StartWith("75"))
        g.Close()
    End Sub

    <Test>
    Public Sub NonCurrentInvestmentAmountComesBack()
        Dim g = SaveAndReopen(Function() New frmNotesNonCurrentInvestment, Function(x) x.sprNonCurrentInvestment_Sheet1, Function(x) x.btnSave, Sub(s) s.Cells(6, 2).Value = 310)
        Assert.That(g.sprNonCurrentInvestment_Sheet1.Cells(6, 2).Text, Does.StartWith("310"))
        g.Close()
    End Sub

    <Test>
    Public Sub ImpairmentNoteTextComesBack()
        Dim g = SaveAndReopen(Function() New frmNoteImpairmentofAssets, Function(x) x.sprImpairment_sheet1, Function(x) x.btnSave, Sub(s) s.Cells(0, 1).Value = "No impairment")
        Assert.That(CStr(g.sprImpairment_sheet1.Cells(0, 1).Value), Does.Contain("No impairment"))
        g.Close()
    End Sub

    <Test>
    Public Sub TangibleAssetsNoteTextComesBack()
        Dim g = SaveAndReopen(Function() New frmNotesTangibleAssests, Function(x) x.sprNotes_Sheet1, Function(x) x.btnSave, Sub(s) s.Cells(0, 2).Value = "Owned assets only")
        Assert.That(CStr(g.sprNotes_Sheet1.Cells(0, 2).Value), Does.Contain("Owned assets only"))
        g.Close()
    End Sub

    ' Presses Space on a grid's button cell, as a user opening its detail grid does.
    Private Shared Sub PressButtonCell(spread As FpSpread, row As Integer, col As Integer)
        spread.ActiveSheet.SetActiveCell(row, col)
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(spread, {New KeyEventArgs(Keys.Space)})
    End Sub

    <Test>
    Public Sub ChangesInReservesRowComesBack()
        Dim f As New frmNotesReservesAndSurplus
        Dim cols = ""
        For c = 0 To f.sprStatemetofChangesInReserves_Sheet1.ColumnCount - 1
            If CStr(f.sprStatemetofChangesInReserves_Sheet1.ColumnHeader.Columns(c).Tag) <> "" Then cols &= ", [" & CStr(f.sprStatemetofChangesInReserves_Sheet1.ColumnHeader.Columns(c).Tag) & "] nvarchar(max)"
        Next
        Exec(DBName, "CREATE TABLE [Notes ResurveAndSurplus - ChangesInReserveFY12] (ID bigint IDENTITY(1,1) PRIMARY KEY, CompanyID bigint, FY nvarchar(50), YearDetail nvarchar(50), ReportType bit, MemberName nvarchar(max)" & cols & ")")
        Open(f)
        PressButtonCell(f.sprReservesAndSurplus, 2, 1)
        f.sprStatemetofChangesInReserves_Sheet1.Cells(1, 2).Value = 500
        Assert.That(Save(f.btnsubmit), Iz.EqualTo(1))
        f.Close()
        Dim g As New frmNotesReservesAndSurplus
        Open(g)
        PressButtonCell(g.sprReservesAndSurplus, 2, 1)
        Assert.That(g.sprStatemetofChangesInReserves_Sheet1.Cells(1, 2).Text, Does.StartWith("500"))
        g.Close()
    End Sub

    <Test>
    Public Sub CostGeneratorRefusesDemoAndWritesTheCompanysFacts()
        Exec(DBName, "INSERT INTO [Cost - GeneralInfo] (CompanyID, FY, ElementName, CYAmount, ReportType) VALUES (7, '2024-2025', 'NameOfCompany', 'Demo Co', 0)")
        Dim el = DRALETIX.dtTaxonomyCost.NewRow()
        el("ElementName") = "NameOfCompany" : el("DataType") = "xbrli:stringItemType" : el("Prefix") = "in-cost-com" : el("PeriodType") = "duration" : el("Abstract") = "false"
        DRALETIX.dtTaxonomyCost.Rows.Add(el)
        Dim f As New frmGenerateInstanceDocumentCost
        Open(f)
        DRALETIX.LicenseType = License_Type.DEMO_ACTIVE
        Assert.That(Save(f.btnGenerateCostAudit), Iz.EqualTo(1), "the demo message only, no file dialog")
        ' Behind the licence check: the tagging tables as the generate button loads them, then the schedule.
        For Each t In {"ElementTagging", "ContextReference"}
            Dim ds = If(t = "ElementTagging", f.dsElementTaging, f.dsContextReference)
            Call New SqlDataAdapter("Select * From " & t, DRALETIX.cnDraleTix).Fill(ds, t)
        Next
        f.dtElementTaging = f.dsElementTaging.Tables("ElementTagging")
        f.dtContextReference = f.dsContextReference.Tables("ContextReference")
        For Each n In {"strCYStartDate", "strCYEndDate"}
            GetType(frmGenerateInstanceDocumentCost).GetField(n, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, "01/04/2024")
        Next
        Dim sw As New IO.StringWriter
        Dim w As New Xml.XmlTextWriter(sw)
        w.WriteStartElement("xbrli:xbrl")
        GetType(frmGenerateInstanceDocumentCost).GetMethod("WriteSchedule", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, New Object() {"Cost - GeneralInfo", w, 0L, "3"})
        w.WriteEndElement()
        StringAssert.Contains(">Demo Co</in-cost-com:NameOfCompany>", sw.ToString())
        f.Close()
    End Sub
End Class
