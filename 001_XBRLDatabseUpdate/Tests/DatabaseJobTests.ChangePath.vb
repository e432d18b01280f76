Imports System.IO
Imports NUnit.Framework

Partial Public Class DatabaseJobTests
    <Test>
    Public Sub ChangePathSavesTheChosenFolderForTheNextUnattendedBackUp()
        Dim folder = Path.Combine(Work, "chosen")
        Directory.CreateDirectory(folder)
        Dim settings = Path.Combine(Work, "GalreRen XBRL 2025 Auto Backup.xml")
        ' The settings file starts out naming a different folder, so the final check passes only
        ' if Change Path wrote the chosen one.
        WriteSetting(Path.GetFileName(settings), "BackUpPath", "Path", Path.Combine(Work, "old"))
        ' The folder dialog's second row, "Personal", is the home folder: the program runs with
        ' HOME there, and the row is clicked where Mono's dialog draws it.
        Dim home = Environment.GetEnvironmentVariable("HOME")
        Environment.SetEnvironmentVariable("HOME", folder)
        Try
            Start("BackUp")
        Finally
            Environment.SetEnvironmentVariable("HOME", home)
        End Try
        Click("^&Change Path$")
        Acknowledge()
        Dim dialog = WaitWindow("^Browse For Folder$")
        ' The pause lets the dialog finish drawing before the click at fixed coordinates inside
        ' it.
        Threading.Thread.Sleep(1000)
        Run("xdotool", "mousemove --window " & dialog & " 100 87 click 1")
        Click("^OK$")
        Dim until = Now.AddSeconds(30)
        ' The loop waits up to 30 seconds for the settings file to name the chosen folder and
        ' never fails by itself; the backup file check at the end decides the test.
        Do Until File.ReadAllText(settings).Contains(folder) OrElse Now > until
            Threading.Thread.Sleep(300)
        Loop
        ' The interactive run is stopped once the setting is written, so the unattended run below
        ' reads it fresh.
        Prog.Kill()
        Prog.WaitForExit()

        Start("BackUpFromXBRL")
        Acknowledge()
        Assert.IsTrue(Prog.WaitForExit(30000))
        Assert.IsTrue(File.Exists(Path.Combine(folder, BakName())))
    End Sub
End Class
