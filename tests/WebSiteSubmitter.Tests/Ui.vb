Imports System.Reflection
Imports Mono.Data.Sqlite

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Test helpers: a copy of the data file for each test, the program's forms as it joins them, and
' answers to its message boxes.
Module Ui
    Public DbPath As String

    ' The program's default form instances, which its forms open and hide.
    ReadOnly Property ProgramForms As Global.WebSiteSubmitter.My.MyProject.MyForms
        Get
            Return Global.WebSiteSubmitter.My.MyProject.Forms
        End Get
    End Property

    ' Copies the shipped data file, runs sql on the copy and points the program at it.
    Sub NewDatabase(Optional sql As String = "")
        DbPath = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".mdb")
        IO.File.Copy(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "EmailDb.mdb"), DbPath)
        If sql <> "" Then Query(sql)
        Variables.DbSource = "Data Source=" & DbPath & ";"
    End Sub

    ' Runs sql on the test's data file and returns the first value.
    Function Query(sql As String) As Object
        Using con As New SqliteConnection("Data Source=" & DbPath)
            con.Open()
            Return New SqliteCommand(sql, con).ExecuteScalar()
        End Using
    End Function

    ' SQL that stores count sites, Site1 to SiteN, with every field filled.
    Function Sites(count As Integer) As String
        Dim sql = ""
        For i = 1 To count
            sql &= String.Format("INSERT INTO tblAtar (AtarName, UrlAddress, SugAtar, Email, UserName, Sisma, Remark) VALUES ('Site{0}', 'http://site{0}.example/', 'Kind{0}', 'me{0}@mail.example', 'user{0}', 'pass{0}', 'note{0}');", i)
        Next
        Return sql
    End Function

    ' Opens the login form as the program's start does; with no stored password it opens frmMain.
    ' Ads come through adHost as the proxy: by default a closed port, so that there are none. The
    ' forms of an earlier test are disposed, since closing frmMain would end the process.
    Sub Start(Optional sql As String = "", Optional adHost As String = "http://127.0.0.1:9")
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy(adHost)
        ProgramForms.frmMain = Nothing
        ProgramForms.frmSismatKnisa = Nothing
        NewDatabase(sql)
        ProgramForms.frmSismatKnisa.Show()
        Application.DoEvents()
    End Sub

    ' Runs action; each message box shown meanwhile is answered with the next of buttons, then
    ' with OK. Returns what the boxes said, "caption: text".
    Function Answering(action As Action, ParamArray buttons() As String) As List(Of String)
        Dim said As New List(Of String)
        Dim answers As New Queue(Of String)(buttons)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms
                    If box.GetType().Name <> "MessageBoxForm" OrElse Not box.Visible Then Continue For
                    Dim wanted = If(answers.Count > 0, answers.Peek(), "OK")
                    Dim button = box.Controls.OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = wanted)
                    If button Is Nothing Then Exit For
                    If answers.Count > 0 Then answers.Dequeue()
                    said.Add(box.Text & ": " & box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box))
                    Console.WriteLine("MsgBox " & said.Last())
                    ' Mono finalizes the box at exit against its owner's freed font and fails; spare it.
                    GC.SuppressFinalize(box)
                    button.PerformClick()
                    Exit For
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return said
    End Function

    ' Runs action at the next tick, inside whatever modal loop is running then.
    Sub Later(action As Action)
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                timer.Dispose()
                action()
            End Sub
        timer.Start()
    End Sub

    ' Raises a control's protected event method, as a click or key press by the user would.
    Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {args.GetType()}, Nothing).Invoke(control, {args})
    End Sub

    ' Pumps events until condition holds, for at most seconds.
    Function WaitFor(condition As Func(Of Boolean), seconds As Integer) As Boolean
        Dim deadline = Now.AddSeconds(seconds)
        Do Until condition() OrElse Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
        Return condition()
    End Function

    ' Points $BROWSER, which xdg-open honours, at a script that records the address it is given.
    Function RecordingBrowser() As String
        Dim script = IO.Path.GetTempFileName()
        Dim record = script & ".opened"
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" > " & record & vbLf)
        StartProcess(New ProcessStartInfo("chmod", "+x " & script)).WaitForExit()
        Environment.SetEnvironmentVariable("BROWSER", script)
        Return record
    End Function

    ' The address that the recording browser was given within seconds, or Nothing.
    Function Opened(record As String, seconds As Integer) As String
        WaitFor(Function() IO.File.Exists(record) AndAlso IO.File.ReadAllText(record) <> "", seconds)
        Return If(IO.File.Exists(record), IO.File.ReadAllText(record).Trim(), Nothing)
    End Function

    ' Starts a process. The program's System.Diagnostics.Process is its stand-in (stubs/), so the
    ' real class is taken from its own assembly.
    Function StartProcess(start As ProcessStartInfo) As Object
        Return GetType(ProcessStartInfo).Assembly.GetType("System.Diagnostics.Process").GetMethod("Start", {GetType(ProcessStartInfo)}).Invoke(Nothing, {start})
    End Function
End Module
