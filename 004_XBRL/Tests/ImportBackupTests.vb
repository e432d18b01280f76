Imports System.Data.SqlClient
Imports System.IO
Imports System.Reflection
Imports XBRL
Imports XBRL.My

' Tools > Import Data from Backup through frmImportDataFromBackup. Needs the SQL Server
' stand-in on 127.0.0.1:SQL_PORT; run under Xvfb.
<TestFixture, Apartment(Threading.ApartmentState.STA)>
Public Class ImportBackupTests
    ' The form finds master and TempXBRL by replacing this name in the connection string.
    Const DBName As String = "GalreRen XBRL 2012"

    ' Opens the Balance Sheet as the menu does, types the amounts of two rows and saves.
    Private Sub SaveBalanceSheet(cy1 As String, py1 As String, cy2 As String)
        Dim f As New frmBalanceSheet
        Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Open(f)), Iz.Empty)
        Dim s = f.sprBalanceSheet_Sheet1
        Dim rowOf = Function(element As String) Enumerable.Range(0, s.RowCount).First(Function(r) CStr(s.Cells(r, 0).Tag).Trim() = element)
        s.Cells(rowOf("MoneyReceivedAgainstShareWarrants"), 1).Text = cy1
        s.Cells(rowOf("MoneyReceivedAgainstShareWarrants"), 2).Text = py1
        s.Cells(rowOf("MinorityInterest"), 1).Text = cy2
        Assert.That(TestSupport.AnswerDialogs(Sub() TestSupport.Click(f.btnSave)), Iz.EqualTo({"Saved Successfully"}))
        f.Close()
    End Sub

    Private Function BalanceSheet() As DataTable
        Dim dt As New DataTable
        Using da As New SqlDataAdapter("SELECT ElementName, CYAmount, PYAmount FROM [BalanceSheetFY12] WHERE CompanyID = 1 AND FY = '2025-2026' AND ReportType = 0", TestSupport.ConnStr(DBName))
            da.Fill(dt)
        End Using
        Return dt
    End Function

    ' The stand-in's folder that the program's C: stands for.
    Private data As String

    ' A fresh database whose company's Balance Sheet is saved, backed up (with whatever beforeBackup
    ' adds) to C:\backup.bak and saved again with other amounts; returns the backed-up rows.
    Private Function SaveAndBackUp(Optional beforeBackup As Action = Nothing) As DataTable
        TestSupport.OpenFreshDatabase(DBName, File.ReadAllText(Path.Combine(TestContext.CurrentContext.TestDirectory, "..", "..", "..", "..", "src", "Data", "GalreRen XBRL 2012.sql")))
        TestSupport.Exec("INSERT INTO [CompanyInfo] (CompanyName, PAN) VALUES (@p0, @p1)", "Alpha Traders Private Limited", "AAACA1234A")
        DRALETIX.intCompanyID = 1
        DRALETIX.strFY = "2025-2026"
        DRALETIX.intNatureOfReport = DRALETIX.enumNatureOfReport.Standalone
        ' The label and mandatory tables the Balance Sheet names and marks its rows from, as the
        ' company index loads them (empty: the program ships no taxonomy rows).
        For Each c In {"ElementName", "StandardLabel"}
            If Not DRALETIX.dtLabelDefination.Columns.Contains(c) Then DRALETIX.dtLabelDefination.Columns.Add(c)
        Next
        DRALETIX.LoadMandatoryElement()
        ' The program's C:\TempBackUp, where it copies the backup, is the server's: "C:" here
        ' is the stand-in's drive C. Under Mono File.Exists misses an earlier copy there, so none is left.
        Dim master As New SqlConnection(TestSupport.ConnStr("master"))
        master.Open()
        data = Path.GetDirectoryName(New SqlCommand("SELECT filename FROM sysdatabases WHERE name = '" & DBName & "'", master).ExecuteScalar().ToString())
        If Directory.Exists(Path.Combine(data, "C", "TempBackUp")) Then Directory.Delete(Path.Combine(data, "C", "TempBackUp"), True)
        Directory.CreateDirectory(Path.Combine(data, "C"))
        Process.Start("ln", "-sfn """ & Path.Combine(data, "C") & """ C:").WaitForExit()

        SaveBalanceSheet("5000", "4000", "300")
        Dim saved = BalanceSheet()
        If beforeBackup IsNot Nothing Then beforeBackup()
        Call New SqlCommand("BACKUP DATABASE [" & DBName & "] TO DISK = N'C:\backup.bak'", master).ExecuteNonQuery()
        master.Close()
        SaveBalanceSheet("1", "2", "3")
        Return saved
    End Function

    ' Imports the company's standalone 2025-2026 data from C:\backup.bak as Tools > Import Data
    ' from Backup does; returns the messages the import shows.
    Private Function ImportFromBackup() As List(Of String)
        Dim frm = MyProject.Forms.frmImportDataFromBackup
        TestSupport.Open(frm)
        Dim seen As New List(Of String)
        ' The file dialog gets the backup's path and Open; a message box is noted and closed.
        TestSupport.AnswerDialogs(Sub() TestSupport.Click(frm.btnBrowse), answerWindow:=
            Sub(w)
                Dim text = w.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                If text IsNot Nothing Then seen.Add(CStr(text.GetValue(w))) : w.Close() : Return
                Dim all As New List(Of Control) From {w}
                Dim i = 0
                While i < all.Count
                    all.AddRange(all(i).Controls.Cast(Of Control)())
                    i += 1
                End While
                all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = Path.Combine(data, "C", "backup.bak")
                all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
            End Sub)
        Assert.That(seen, Iz.EqualTo({"Company Imported Successfully from Backup."}))
        frm.cboImportFY.SelectedItem = "2025-2026"
        ' The company's row is selected as the arrow key from its name to its PAN does.
        frm.sprAssesseeImport_Sheet1.SetActiveCell(0, 1)
        PressKey(frm.sprAssesseeImport, Keys.Right)
        seen = TestSupport.AnswerDialogs(Sub() TestSupport.Click(frm.btnImportStandaloneDataFromBackup), "Yes")
        frm.Close()
        Return seen
    End Function

    <Test>
    Public Sub ImportPutsBackTheBackedUpBalanceSheetWithoutDoubling()
        Dim saved = SaveAndBackUp()
        Assert.That(ImportFromBackup().Last(), Iz.EqualTo("Data Imported Successfully."))

        Dim back = BalanceSheet()
        Assert.That(back.Rows.Count, Iz.EqualTo(saved.Rows.Count), "no row doubled")
        For Each element In {"MoneyReceivedAgainstShareWarrants", "MinorityInterest"}
            Assert.That(back.Select("ElementName = '" & element & "'")(0).ItemArray, Iz.EqualTo(saved.Select("ElementName = '" & element & "'")(0).ItemArray), element)
        Next
    End Sub

    <Test>
    Public Sub FailedImportKeepsTheWorkingRows()
        SaveAndBackUp(Sub() TestSupport.Exec("CREATE TABLE [Remarks] (CompanyID bigint NULL, FY nvarchar(10) NULL, ReportType bit NULL, Remark nvarchar(50) NULL)" & vbCrLf &
                                             "INSERT INTO [Remarks] (CompanyID, FY, ReportType) VALUES (1, '2025-2026', 0)"))
        ' The working database now requires the Remark that the backed-up row lacks, so its insert fails.
        TestSupport.Exec("DROP TABLE [Remarks]")
        TestSupport.Exec("CREATE TABLE [Remarks] (CompanyID bigint NULL, FY nvarchar(10) NULL, ReportType bit NULL, Remark nvarchar(50) NOT NULL)" & vbCrLf &
                         "INSERT INTO [Remarks] VALUES (1, '2025-2026', 0, 'kept')")
        Assert.That(ImportFromBackup().Last(), Iz.Not.EqualTo("Data Imported Successfully."))
        Assert.That(TestSupport.Exec("SELECT Remark FROM [Remarks]"), Iz.EqualTo("kept"))
    End Sub
End Class
