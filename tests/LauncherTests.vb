''' <summary>
''' Runs the launcher's jobs through FormMain's default instance, as the program does, with the
''' stand-ins of stubs/ recording what was started.
''' </summary>
Public Class LauncherTests
    Implements IDisposable

    ''' <summary>
    ''' FindStubs runs once for the class. It puts the stubs folder at the front of PATH, so a bare
    ''' name such as explorer given to Process.Start is found there first.
    ''' </summary>
    Private Shared ReadOnly Stubs As String = FindStubs(AppDomain.CurrentDomain.BaseDirectory)
    ''' <summary>
    ''' GetTempFileName creates the file empty. Records can therefore read it before any script has
    ''' written, and each test instance gets its own log.
    ''' </summary>
    Private ReadOnly Log As String = IO.Path.GetTempFileName()
    Private Form As FormMain

    Private Shared Function FindStubs(ByVal Dir As String) As String
        Do Until IO.Directory.Exists(IO.Path.Combine(Dir, "stubs"))
            ' The trailing slash is trimmed first so that GetDirectoryName gives the parent folder
            ' rather than the same one; the loop climbs one level per pass.
            Dir = IO.Path.GetDirectoryName(Dir.TrimEnd("/"c))
        Loop
        ' The folders are joined with ":", the separator PATH uses on Unix.
        Environment.SetEnvironmentVariable("PATH", IO.Path.Combine(Dir, "stubs") & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return IO.Path.Combine(Dir, "stubs")
    End Function

    Public Sub New()
        ' Child processes inherit this variable, so the started scripts know which log file to
        ' append to.
        Environment.SetEnvironmentVariable("STUB_LOG", Log)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closing the shown default instance disposes it, so the next Open through My.Forms gets a
        ' new window.
        If Form IsNot Nothing AndAlso Not Form.IsDisposed Then Form.Close()
    End Sub

    ''' <summary>Writes the INI (Nothing deletes it) and opens the launcher's main window.</summary>
    Private Function Open(ByVal Ini As String) As FormMain
        ' Deleting first means Open(Nothing) starts with no INI file, and Load_INI then leaves the
        ' form's prompts and defaults in place.
        IO.File.Delete(Program.INI_File)
        ' The Path line points Launch_NSHS at the nshs script. The Ini lines come after it, and
        ' Load_INI lets a later key overwrite an earlier one.
        If Ini IsNot Nothing Then IO.File.WriteAllText(Program.INI_File, "[NSHS]" & vbCrLf & "Path=" & Stubs & "/nshs" & vbCrLf & Ini)
        ' Program's FormMain references use this same default instance, so Load_INI and
        ' Launch_NSHS act on this window.
        Form = My.MyProject.Forms.FormMain
        Form.Show()
        Return Form
    End Function

    ''' <summary>Runs the message loop until the stand-ins recorded Count lines or Seconds passed.</summary>
    Private Function Records(ByVal Count As Integer, Optional ByVal Seconds As Double = 5) As String()
        Dim Till As Date = Now.AddSeconds(Seconds)
        Do
            ' Pumping messages on this thread is what lets the form's timers tick; without it
            ' nothing launches.
            Application.DoEvents()
            Threading.Thread.Sleep(10)
            Dim Lines As String() = IO.File.ReadAllLines(Log)
            ' On timeout the lines seen so far are returned, so Records(1, 1) gives an empty array
            ' when nothing was written within a second.
            If Lines.Length >= Count OrElse Now > Till Then Return Lines
        Loop
    End Function

    <Fact>
    Public Sub Start_ShowsVersionAndPromptsWithLaunchDisabled()
        Dim F As FormMain = Open(Nothing)
        Assert.Contains("Ver." & Common.Application_GetVersion() & " ", F.Text)
        Assert.Equal("07", Common.Get_ReedNum(7, "0", 2))
        Assert.False(F.ButtonLaunch.Enabled)
        Assert.Equal("会員IDを入力してください", F.TextID.Text)
        Assert.Equal("会員パスワードを入力してください", F.TextPW.Text)
    End Sub

    <Fact>
    Public Sub Countdown_WithPromptsStopsAndLaunchesNothing()
        Dim F As FormMain = Open("")
        Program.TimerCount = 50
        ' The prompt texts remain in both boxes and FlagForce is False, so Launch_NSHS exits
        ' before Process.Start.
        Assert.Empty(Records(1, 1))
        Assert.False(F.TimerStart.Enabled)
        Assert.False(F.TimerFin.Enabled)
    End Sub

    <Fact>
    Public Sub Settings_AreKeptBetweenRuns()
        Dim F As FormMain = Open("")
        F.TextID.Text = "abc"
        F.TextPW.Text = "xyz"
        F.ButtonChart.Checked = False
        F.Close()
        ' The file read here is whatever the closed window left. Open writes it again after its
        ' own Path line.
        F = Open(IO.File.ReadAllText(Program.INI_File))
        Assert.Equal("abc", F.TextID.Text)
        Assert.Equal("xyz", F.TextPW.Text)
        Assert.False(F.ButtonChart.Checked)
    End Sub

    <Fact>
    Public Sub Countdown_LaunchesToolAndChartThenRunsTheBarDown()
        Dim F As FormMain = Open("ID=abc" & vbCrLf & "PW=xyz" & vbCrLf)
        Program.TimerCount = 50
        Dim Lines As String() = Records(2)
        ' The tool and the chart are separate processes, so their log lines can arrive in either
        ' order.
        Array.Sort(Lines)
        Assert.Equal({"explorer: http://www.nshs-launcher.example/WorldChart.htm", "nshs: 2 abc xyz"}, Lines)
        ' This call only serves as a half-second wait while TimerFin moves the bar.
        Records(3, 0.5)
        Assert.InRange(F.PBar.Value, 1, F.PBar.Maximum - 1)
    End Sub

    <Fact>
    Public Sub Launch_WithChartOffOpensNoChart()
        Dim F As FormMain = Open("ID=abc" & vbCrLf & "PW=xyz" & vbCrLf & "Chart=False" & vbCrLf)
        Program.TimerCount = 50
        ' Waiting up to two seconds for a second line shows that no chart was opened.
        Assert.Equal({"nshs: 2 abc xyz"}, Records(2, 2))
    End Sub

    <Fact>
    Public Sub Stop_KeepsLauncherOpenAndLaunchByHandForcesWithoutPrompts()
        Dim F As FormMain = Open("Chart=False" & vbCrLf)
        F.ButtonStop.PerformClick()
        Assert.True(F.ButtonLaunch.Enabled)
        Assert.False(F.TimerStart.Enabled)
        F.ButtonLaunch.PerformClick()
        ' With the prompts still in the boxes, the forced launch passes empty Args.
        Assert.Equal({"nshs: 0"}, Records(1))
        Records(2, 0.5)
        Assert.Equal(F.PBar.Maximum, F.PBar.Value)
    End Sub

    <Fact>
    Public Sub Launch_UnforcedWithAnEmptyBoxStartsNothing()
        Dim F As FormMain = Open("ID=abc" & vbCrLf & "Chart=False" & vbCrLf)
        F.ButtonStop.PerformClick()
        F.TextPW.Text = ""
        ' The password is empty and FlagForce is still False, so neither Process.Start nor
        ' TimerFin.Start is reached.
        Program.Launch_NSHS()
        Assert.Empty(Records(1, 1))
        Assert.False(F.TimerFin.Enabled)
    End Sub

    <Fact>
    Public Sub Typing_ClearsPromptStopsCountdownAndDropsLineBreaks()
        Dim F As FormMain = Open("")
        ' Focus only takes effect on an active form; the DoEvents that follows delivers it.
        F.Activate()
        F.TextID.Focus()
        Application.DoEvents()
        Assert.Equal("", F.TextID.Text)
        Assert.False(F.TimerStart.Enabled)
        Assert.False(F.TimerBlink.Enabled)
        Assert.True(F.PictureGuide.Visible)
        F.TextID.Text = "ab" & vbCrLf & "c" & vbLf
        Assert.Equal("abc", F.TextID.Text)
    End Sub

    <Fact>
    Public Sub Help_OpensTheOnlineDocument()
        Dim F As FormMain = Open("")
        F.ButtonHelp.PerformClick()
        Assert.Equal({"explorer: http://www.nshs-launcher.example/Windows_NSHSLauncher.htm"}, Records(1))
    End Sub
End Class
