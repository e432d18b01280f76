''' <summary>
''' Shows the current Err in a message box, or appends a timestamped line to a log file beside the
''' executable. Both log writers open file number 1 and close it before returning.
''' </summary>
Module Errors

    Public Sub ReportErrors()

        MsgBox(Err.Number & " " & Err.Description, MsgBoxStyle.Exclamation Or MsgBoxStyle.OkOnly, "GalreRen XBRL - Error")

    End Sub

    Public Sub LogError(ByRef strProcName As String)

        Dim strLogFile As String

        strLogFile = Application.StartupPath & "\GalreRenXBRL ErrorLog.txt"

        FileOpen(1, strLogFile, OpenMode.Append)

        ' This reads the Err object, so call it from an error handler before Err is cleared.
        Dim strerror As String = Err.Number & ": " & Err.Description
        WriteLine(1, Now, strProcName, strerror)

        FileClose(1)

    End Sub

    ' Use when we want to raise our own custom message
    Public Sub LogError(ByVal strError As String, ByVal strProcName As String)

        Dim strLogFile As String

        strLogFile = Application.StartupPath & "\GalreRenXBRL ErrorLog.txt"

        FileOpen(1, strLogFile, OpenMode.Append)

        Dim strLogEntry As String = strProcName & " : " & strError

        WriteLine(1, Now, strLogEntry)

        ' The log file stays open until the user dismisses this box.
        MsgBox(strError, MsgBoxStyle.Exclamation, "GalreRen XBRL Error")

        FileClose(1)

    End Sub

End Module
