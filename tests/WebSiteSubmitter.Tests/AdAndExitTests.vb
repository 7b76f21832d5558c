''' <summary>
''' Tests for the rotating ad and for the program's exit. AdHostStandIn runs nginx from the
''' stubs/ads folder as a class fixture, so every AdTests test shares one server, started once and
''' stopped on Dispose. Each AdTests test points the program's default proxy at that server through
''' Ui.Start's adHost, so the ad list and images come from the files in Folder. ExitTests instead
''' runs the whole program in a child process (Child.vb), closes frmMain there, and checks the
''' printed summary and the exit code.
''' </summary>
Public Class AdHostStandIn
    Implements IDisposable

    ''' <summary>
    ''' Climbs five folders from the test binary's directory to reach the repository's stubs/ads,
    ''' which nginx takes as its prefix (-p) and which holds nginx.conf.
    ''' </summary>
    Public ReadOnly Folder As String = IO.Path.GetFullPath(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "../../../../../stubs/ads/"))
    ''' <summary>
    ''' The same list file the server hands out; the tests take the line after a shown title as that
    ''' ad's address.
    ''' </summary>
    Public ReadOnly Ads As String() = IO.File.ReadAllLines(Folder & "wp-content/uploads/progrun/websitesubmitterads.txt")

    Sub New()
        Nginx("")
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Nginx("-s stop")
    End Sub

    Private Sub Nginx(signal As String)
        ' The start (no signal) and "-s stop" calls both wait for the nginx command to return
        ' before the tests go on.
        StartProcess(New ProcessStartInfo("nginx", "-p " & Folder & " -c nginx.conf " & signal)).WaitForExit()
    End Sub
End Class

Public Class AdTests
    Implements IClassFixture(Of AdHostStandIn)

    Private ReadOnly Host As AdHostStandIn
    ''' <summary>
    ''' The title of the program's own ad, which can appear in rotation and is not in the served
    ''' list.
    ''' </summary>
    Private Const BuiltInTitle = "עולם הדוגמאות - אתר שיש בו הכל"

    Sub New(host As AdHostStandIn)
        Me.Host = host
    End Sub

    Private Function Main() As frmMain
        Return ProgramForms.frmMain
    End Function

    Private Sub StartAndWaitForAnAd()
        Ui.Start(adHost:="http://127.0.0.1:8642")
        ' Up to 17 seconds are allowed for the first ad to be fetched and shown.
        Assert.True(WaitFor(Function() Main.lblAdTitle.Text <> "", 17))
    End Sub

    <Fact>
    Sub WithTheAdHost_ClockShowsAndAnAdFromTheListRotatesIn()
        StartAndWaitForAnAd()
        Assert.True(Main.lblTime.Visible)
        Assert.Equal({"None"}.Concat(Host.Ads), Main.lstAdsInSoftware.Items.Cast(Of String))
        ' When the built-in ad is the one showing, there is no list entry to check it against, so
        ' the checks are skipped.
        If Main.lblAdTitle.Text <> BuiltInTitle Then
            Assert.Contains(Main.lblAdTitle.Text, Host.Ads)
            Assert.Equal(New Drawing.Size(16, 16), Main.picAd.Image.Size)
        End If
    End Sub

    <Fact>
    Sub WithoutTheAdHost_ClockHidesAndTimerStops()
        Ui.Start()
        Assert.False(Main.lblTime.Visible)
        Assert.False(Main.tmrNow.Enabled)
        Assert.Equal({"None"}, Main.lstAdsInSoftware.Items.Cast(Of String))
    End Sub

    <Fact>
    Sub AdClick_OpensAWebAddressOnly()
        StartAndWaitForAnAd()
        ' With the built-in ad, IndexOf gives -1, and the fixed submitter address is expected
        ' instead of a list entry.
        Dim index = Array.IndexOf(Host.Ads, Main.lblAdTitle.Text)
        Dim link = If(index < 0, "https://submitter-site.example/", Host.Ads(index + 1))
        Dim record = RecordingBrowser()
        Raise(Main.picAd, "OnClick", EventArgs.Empty)
        Assert.Equal(link, Opened(record, 10))

        ' The record file is deleted so that the next Opened waits for a fresh write rather than
        ' reading the previous address.
        IO.File.Delete(record)
        Raise(Main.lblAdClickHere, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Main.lblAdClickHere.Links(0)))
        Assert.Equal(link, Opened(record, 10))

        IO.File.Delete(record)
        ' Sets the private AdUrl to a file address; the test expects nothing to reach the browser
        ' within 2 seconds.
        GetType(frmMain).GetField("AdUrl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Main, "file:///etc/hosts")
        Raise(Main.picAd, "OnClick", EventArgs.Empty)
        Assert.Null(Opened(record, 2))
    End Sub
End Class

Public Class ExitTests

    ' Runs the program in a child process (Child.vb) on a data file with the given sites, closes
    ' frmMain there, and returns what it printed and its exit code.
    Private Function RunAndClose(sites As Integer) As (Output As String, ExitCode As Integer)
        ' Sets DbPath, which is then passed as args(0) so that Child opens this file.
        NewDatabase(Ui.Sites(sites))
        Dim start As New ProcessStartInfo("mono", """" & IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "WebSiteSubmitter.Tests.exe") & """ " & DbPath) With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        ' A UTF-8 locale is set so that the Hebrew output reaches the pipe intact.
        start.EnvironmentVariables("LANG") = "C.UTF-8"
        Dim child = StartProcess(start)
        ' Output is read to the end before WaitForExit, so a full pipe can't stall the child while
        ' the test waits.
        Dim output As String = child.StandardOutput.ReadToEnd()
        Assert.True(child.WaitForExit(60000))
        Return (output, child.ExitCode)
    End Function

    <Fact>
    Sub ClosingMain_WithFiveSitesSubmitsTheSummary_ThenSaysGoodbyeAndEnds()
        Dim run = RunAndClose(5)
        Assert.Equal(0, run.ExitCode)
        ' The your-* lines are printed by the WebBrowser stub on submit, and the "MsgBox" line by
        ' Answering in the child.
        For Each part In {"your-name=", "your-email=", "your-subject=", "your-message=", "גירסה= 1.0.0", "מדינה= ", "כמות אתרים= 5", "התחלה: ", "סיום: ", "MsgBox יציאה: תודה שהשתמשתם"}
            Assert.Contains(part, run.Output)
        Next
        Assert.True(run.Output.IndexOf("התחלה: ") < run.Output.IndexOf("סיום: "))
    End Sub

    <Fact>
    Sub ClosingMain_WithSixSitesSubmitsNothing_AndStillEnds()
        ' With six sites, no "your-message=" line appears, yet the goodbye box is still shown and
        ' the exit code is still 0.
        Dim run = RunAndClose(6)
        Assert.Equal(0, run.ExitCode)
        Assert.DoesNotContain("your-message=", run.Output)
        Assert.Contains("MsgBox יציאה: ", run.Output)
    End Sub
End Class
