' The exit test's child process: the program's own start on the data file named in args(0); once
' frmMain is open it is closed as by the user, the message boxes being answered with OK.
Module Child
    Sub Main(args() As String)
        Variables.DbSource = "Data Source=" & args(0) & ";"
        Ui.Later(Sub()
                     ' At exit Mono finalizes the forms in no order, and a form finalized after
                     ' its owned message box's font fails the process; End's exit code is read here.
                     For Each form As Form In Application.OpenForms
                         GC.SuppressFinalize(form)
                     Next
                     Answering(Sub() ProgramForms.frmMain.Close())
                 End Sub)
        Global.WebSiteSubmitter.My.MyApplication.Main(args)
    End Sub
End Module
