' Stand-in for Process.Start's hand-off of an address to the desktop, which Mono 6.8 fails to make:
' an address goes to xdg-open (it honours $BROWSER), a program is run with its argument.
Namespace Global.System.Diagnostics

    Public Class Process
        Public Shared Sub Start(fileName As String)
            Start("xdg-open", fileName)
        End Sub

        Public Shared Sub Start(fileName As String, arguments As String)
            Shell("""" & fileName & """ """ & arguments & """", AppWinStyle.NormalFocus)
        End Sub
    End Class

End Namespace
