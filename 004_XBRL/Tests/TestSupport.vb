Imports System.Data.SqlClient
Imports System.Reflection
Imports XBRL

' Shared by the 004 fixtures: a fresh database on the SQL Server stand-in, opened the way
' frmMainForm_Load opens its connection, and an answerer for the modal windows a click opens.
Friend Module TestSupport
    Friend ReadOnly Port As String = If(Environment.GetEnvironmentVariable("SQL_PORT"), "14330")

    Function ConnStr(db As String) As String
        Return "Data Source=127.0.0.1," & Port & ";Initial Catalog=" & db & ";User Id=sa;Password=sa;Pooling=false"
    End Function

    ' Drops and creates db, runs the given CREATE statements in it, and sets the program's settings
    ' and shared connection to it as frmMainForm_Load does from the settings file.
    Sub OpenFreshDatabase(db As String, ParamArray creates() As String)
        Using cn As New SqlConnection(ConnStr("master"))
            cn.Open()
            Dim cmd As New SqlCommand("DROP DATABASE [" & db & "]", cn)
            Try
                cmd.ExecuteNonQuery()
            Catch ex As SqlException
            End Try
            cmd.CommandText = "CREATE DATABASE [" & db & "]"
            cmd.ExecuteNonQuery()
        End Using
        If DRALETIX.dsApplicationSetting.Tables.Count = 0 Then DRALETIX.CreateApplicationSetting()
        DRALETIX.dsApplicationSetting.Tables(0).Rows.Clear()
        DRALETIX.dsApplicationSetting.Tables(0).Rows.Add("SQLConnectionString", ConnStr(db))
        DRALETIX.strRegConnectionString = ConnStr(db)
        DRALETIX.strSqlConnection = DRALETIX.strRegConnectionString
        DRALETIX.cnDraleTix = New SqlConnection(DRALETIX.strSqlConnection)
        DRALETIX.cnDraleTix.Open()
        For Each stmt In creates
            Exec(stmt)
        Next
    End Sub

    ' Runs sql on the program's connection with values as @p0, @p1, ...
    Function Exec(sql As String, ParamArray values() As Object) As Object
        Using cmd As New SqlCommand(sql, DRALETIX.cnDraleTix)
            For i = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ' Raises a button's Click as a mouse click does (its form may sit in an MDI parent not shown).
    Sub Click(b As Button)
        GetType(Button).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b, {EventArgs.Empty})
    End Sub

    ' The main window stays hidden here, so Mono makes no window for its children: Show raises no
    ' Load. Open raises it then.
    Sub Open(f As Form)
        f.Show()
        If Not f.IsHandleCreated Then GetType(Form).GetMethod("OnLoad", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ' A control's controls and theirs, all the way down.
    Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control)().SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    ' Raises a key on a control as the keyboard does (Space on a grid's button cell presses it).
    Sub PressKey(c As Control, key As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(key)})
    End Sub

    ' Calls the form's ButtonClicked handler for the grid's button cell at row, col, as a mouse click does.
    Sub ClickButtonCell(f As Form, handler As String, spread As FarPoint.Win.Spread.FpSpread, row As Integer, col As Integer)
        Dim e = Activator.CreateInstance(GetType(FarPoint.Win.Spread.EditorNotifyEventArgs), BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance, Nothing, {row, col, Nothing}, Nothing)
        f.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {spread, e})
    End Sub

    ' Runs action while a timer answers each modal window it opens: a message box's text is noted
    ' and its button named answer pressed (closed if none); any other window's type is noted and it
    ' is closed (a file dialog so cancels). Given answerWindow, each window goes to it instead.
    Function AnswerDialogs(action As Action, Optional answer As String = "", Optional answerWindow As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Windows.Forms.Application.OpenForms.Cast(Of Form)().ToList()
                                   If Not f.Visible OrElse Not f.Modal Then Continue For
                                   If answerWindow IsNot Nothing Then answerWindow(f) : Continue For
                                   Dim text = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   seen.Add(If(text Is Nothing, f.GetType().Name, CStr(text.GetValue(f))))
                                   Dim b = f.Controls.OfType(Of Button)().FirstOrDefault(Function(x) x.Text.Replace("&", "") = answer)
                                   If b IsNot Nothing Then b.PerformClick() Else f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
        End Try
        Return seen
    End Function
End Module
