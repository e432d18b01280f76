Imports System.Data.SqlClient
Imports System.IO
Imports NUnit.Framework

''' <summary>
''' Runs XBRLDatabseUpdate.exe as a user does (mono, MONO_IOMAP=all, the DISPLAY of the test run)
''' against the SQL Server stand-in on 127.0.0.1, port SQL_PORT (default 14330), and answers its
''' windows with xdotool. Each test gets a fresh database and a program folder of its own, which is
''' also the working directory; its "C:" is the stand-in's drive C, so C:\TempBackUp is one place.
''' </summary>
<TestFixture>
Public Class DatabaseJobTests
    Const DBName As String = "GalreRen XBRL 2012"
    ''' <summary>
    ''' SQL_PORT overrides the port; when it is unset, "14330" is used.
    ''' </summary>
    Private ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQL_PORT"), "14330")
    Private Work As String
    Private Prog As Process

    ''' <summary>
    ''' The catalog is a parameter so the setup can work on master while the program's settings
    ''' point at DBName.
    ''' </summary>
    Private Function ConnStr(db As String) As String
        Return "Data Source=127.0.0.1," & Port & ";Initial Catalog=" & db & ";User Id=sa;Password=sa"
    End Function

    Private Function Query(db As String, sql As String, ParamArray values() As Object) As Object
        Using cn As New SqlConnection(ConnStr(db) & ";Pooling=false")
            cn.Open()
            Using cmd As New SqlCommand(sql, cn)
                For i = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@p" & i, values(i))
                Next
                ' Only the first column of the first row comes back, which is all the assertions
                ' compare.
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Standard output is read to its end before waiting, so a chatty process cannot stall on a
    ''' full pipe; standard error is not redirected.
    ''' </summary>
    Private Shared Function Run(file As String, args As String, Optional dir As String = Nothing) As String
        Dim psi As New ProcessStartInfo(file, args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        If dir IsNot Nothing Then psi.WorkingDirectory = dir
        Using p = Process.Start(psi)
            Dim o = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return o
        End Using
    End Function

    ''' <summary>
    ''' The column names and values alternate. For example, ("KeyName", "SQLConnectionString",
    ''' "KeyValue", conn) gives columns KeyName and KeyValue and one row holding the two values. The
    ''' table name becomes the row's element name in the XML.
    ''' </summary>
    Private Sub WriteSetting(file As String, table As String, ParamArray cols() As String)
        Dim ds As New DataSet
        Dim dt = ds.Tables.Add(table)
        For i = 0 To cols.Length - 1 Step 2
            dt.Columns.Add(cols(i))
        Next
        ' Odd positions hold the values, taken in the same order as the columns added above.
        dt.Rows.Add(cols.Where(Function(c, i) i Mod 2 = 1).ToArray())
        ds.WriteXml(Path.Combine(Work, file))
    End Sub

    <SetUp>
    Public Sub FreshDatabaseAndProgramFolder()
        Try
            ' The drop throws SqlException when the database does not exist yet, as on a first
            ' run; that case is ignored.
            Query("master", "DROP DATABASE [" & DBName & "]")
        Catch ex As SqlException
        End Try
        Query("master", "CREATE DATABASE [" & DBName & "]")
        ' The server's own file path for the new database locates its data folder, and "C" beside
        ' it becomes the program's drive C.
        Dim data = Path.GetDirectoryName(Query("master", "SELECT filename FROM sysdatabases WHERE name = @p0", DBName).ToString())
        Directory.CreateDirectory(Path.Combine(data, "C"))
        ' Under Mono, File.Exists does not map "C:\TempBackUp\..." while File.Copy does, so the
        ' program can't see (nor delete) an earlier temporary copy there: each start begins
        ' without one, as the README's start command does.
        If Directory.Exists(Path.Combine(data, "C", "TempBackUp")) Then Directory.Delete(Path.Combine(data, "C", "TempBackUp"), True)

        ' The GUID gives each test its own folder, so no settings or backups carry over between
        ' tests.
        Work = Path.Combine(Path.GetTempPath(), "xbrldbupdate-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Work)
        Dim bin = TestContext.CurrentContext.TestDirectory
        ' "XBRLDatabseUpdate.exe*" also matches the files named after the executable, such as its
        ' config.
        For Each f In Directory.GetFiles(bin, "XBRLDatabseUpdate.exe*").Concat(Directory.GetFiles(bin, "System.*.dll"))
            File.Copy(f, Path.Combine(Work, Path.GetFileName(f)))
        Next
        ' A link named "C:" in the working directory points at the shared folder, so the program's
        ' C:\ paths and the server's files land in one place.
        Run("ln", "-s """ & Path.Combine(data, "C") & """ ""C:""", Work)
        For Each f In {"ApplicationSetting2025.xml", "ApplicationSetting12.xml"}
            ' Both settings file names get the same connection string.
            WriteSetting(f, "ApplicationSetting12", "KeyName", "SQLConnectionString", "KeyValue", ConnStr(DBName))
        Next
    End Sub

    <TearDown>
    Public Sub StopProgram()
        ' Kill is called only on a run still alive; tests that waited for exit leave nothing to
        ' stop.
        If Prog IsNot Nothing AndAlso Not Prog.HasExited Then Prog.Kill()
        Run("rm", "-rf """ & Work & """")
    End Sub

    Private Sub Start(Optional arg As String = "")
        ' With no argument the command line ends in a space, and the program starts in its
        ' interactive mode.
        Dim psi As New ProcessStartInfo("mono", "XBRLDatabseUpdate.exe " & arg) With {.UseShellExecute = False, .WorkingDirectory = Work}
        psi.EnvironmentVariables("MONO_IOMAP") = "all"
        Prog = Process.Start(psi)
    End Sub

    ''' <summary>Waits for a visible window of that name (a regular expression); top-level windows only when topLevel.</summary>
    Private Function WaitWindow(name As String, Optional topLevel As Boolean = True) As String
        Dim until = Now.AddSeconds(60)
        Do
            ' --maxdepth 1 limits the search to top-level windows. xdotool prints one id per line,
            ' and the first one is used.
            Dim ids = Run("xdotool", "search --onlyvisible " & If(topLevel, "--maxdepth 1 ", "") & "--name """ & name & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
            If ids.Length > 0 Then Return ids(0)
            ' If the program has already exited, no window can appear, so the wait ends early and
            ' fails.
            If Prog.HasExited Then Exit Do
            Threading.Thread.Sleep(300)
        Loop While Now < until
        ' Assert.Fail throws, so the Return below is never reached.
        Assert.Fail("No window '" & name & "' appeared.")
        Return Nothing
    End Function

    Private Sub Click(control As String)
        Dim id = WaitWindow(control, False)
        Threading.Thread.Sleep(1000)
        ' The click lands 5 pixels in from the control's top-left corner, after a pause that lets
        ' the control settle.
        Run("xdotool", "mousemove --window " & id & " 5 5 click 1")
    End Sub

    Private Sub Answer(window As String, text As String)
        ' The window is focused synchronously before typing, and Return submits the typed text.
        Run("xdotool", "windowfocus --sync " & WaitWindow(window))
        Run("xdotool", "type --delay 20 """ & text & """")
        Run("xdotool", "key Return")
    End Sub

    ''' <summary>The program's own message box (titled with its name) is closed with OK.</summary>
    Private Sub Acknowledge(Optional title As String = "^XBRLDatabseUpdate$")
        WaitWindow(title)
        Click("^OK$")
    End Sub

    Private Function BakName() As String
        ' The name holds today's date in "dd MMM yyyy" form in the current culture, so it matches
        ' only a backup made on the same day.
        Return DBName & " - " & Format(Today, "dd MMM yyyy") & ".bak"
    End Function

    <Test>
    Public Sub PatchRunCreatesVersionTableAndSetsVersion25()
        ' The second pass runs against the table the first created, checking that a repeat run
        ' neither fails nor adds a row.
        For Each pass In {"fresh database", "table present"}
            Start()
            Acknowledge("^Verify Database$")
            Assert.IsTrue(Prog.WaitForExit(30000), pass)
            Assert.AreEqual("25.0.0", Query(DBName, "SELECT [Version] FROM [DatabaseVersion] WHERE [Major] = 25 AND [Minor] = 0"), pass)
            Assert.AreEqual(1, CInt(Query(DBName, "SELECT COUNT(*) FROM [DatabaseVersion]")), pass)
        Next
    End Sub

    <Test>
    Public Sub BackUpThenChangeThenRestoreBringsTheDataBack()
        Query(DBName, "CREATE TABLE [Probe]([Val] nvarchar(20))")
        Query(DBName, "INSERT INTO [Probe]([Val]) VALUES (@p0)", "at backup")
        Dim folder = Path.Combine(Work, "bak")
        Directory.CreateDirectory(folder)
        WriteSetting("GalreRen XBRL 2025 Auto Backup.xml", "BackUpPath", "Path", folder)

        Start("BackUp")
        Click("^&BackUp$")
        Acknowledge()
        Assert.IsTrue(File.Exists(Path.Combine(folder, BakName())))

        ' The value is changed after the backup, so reading "at backup" proves the restore
        ' replaced the data.
        Query(DBName, "UPDATE [Probe] SET [Val] = @p0", "changed")
        Click("^&Browse$")
        Answer("^Open$", Path.Combine(folder, BakName()))
        Click("^&Restore$")
        Acknowledge()
        Assert.AreEqual("at backup", Query(DBName, "SELECT [Val] FROM [Probe]"))
    End Sub

    ''' <summary>
    ''' With an empty saved path, the program asks for the folder in its own window, and the test
    ''' types it there.
    ''' </summary>
    <TestCase(True)>
    <TestCase(False)>
    Public Sub UnattendedBackUpWritesDatedBakIntoTheGivenFolder(pathSaved As Boolean)
        Dim folder = Path.Combine(Work, "auto")
        Directory.CreateDirectory(folder)
        WriteSetting("GalreRen XBRL 2025 Auto Backup.xml", "BackUpPath", "Path", If(pathSaved, folder, ""))

        Start("BackUpFromXBRL")
        If Not pathSaved Then Answer("^GalreRen XBRL BackUp\.$", folder)
        Acknowledge()
        Assert.IsTrue(Prog.WaitForExit(30000))
        Assert.IsTrue(File.Exists(Path.Combine(folder, BakName())))
    End Sub
End Class
