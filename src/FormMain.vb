''' <summary>
''' Runs the launcher window: on load it initializes the program, shows a version-specific page, and
''' loads saved settings. TimerStart counts Program.TimerCount down and launches once both login
''' fields hold real text, unless focusing a field stops it first. After that, TimerFin drains the
''' progress bar and ends the process once the bar is empty. ButtonStop pauses that countdown.
''' Settings are saved on close and before the forced end.
''' </summary>
Public Class FormMain
    Private Sub ButtonHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonHelp.Click
        Process.Start("explorer", "http://www.nshs-launcher.example/Windows_NSHSLauncher.htm")
    End Sub
    Private Sub FormMain_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles MyBase.FormClosed
        Program.Save_INI()
    End Sub
    Private Sub FormMain_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Program.Initialize_All()
        ' The page name is built from the Major, Minor and Revision parts of the version; Build is
        ' not used.
        Me.WebMain.Navigate("http://www.nshs-launcher.example/NsVersion/NsHsL_" & _
                            Common.Get_ReedNum(My.Application.Info.Version.Major, "0", 2) & _
                            My.Application.Info.Version.Minor.ToString.Trim & _
                            My.Application.Info.Version.Revision.ToString.Trim & _
                            ".htm")
        Program.Load_INI()
        Me.Text = "NSHSランチャ Ver." & Common.Application_GetVersion() & " For 松井証券 NetStockHighSpeed"
        ' Manual launch stays disabled until ButtonStop is clicked.
        Me.ButtonLaunch.Enabled = False
    End Sub
    Private Sub ButtonLaunch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLaunch.Click
        ' Only the manual path sets FlagForce; the timed path in TimerStart_Tick leaves it
        ' unchanged.
        Program.FlagForce = True
        Program.Launch_NSHS()
    End Sub
    Private Sub TimerStart_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerStart.Tick
        ' If both fields still show their prompts, nothing was entered, so the countdown is
        ' dropped for good.
        If Me.TextID.Text = "会員IDを入力してください" And Me.TextPW.Text = "会員パスワードを入力してください" Then
            Me.TimerStart.Stop()
            Exit Sub
        End If
        Program.TimerCount = Program.TimerCount - Me.TimerStart.Interval
        ' Example: with TimerCount 3000 and Interval 1000, ticks leave 2000, 1000 and 0, so the
        ' launch comes on the fourth tick at -1000.
        If 0 <= Program.TimerCount Then Exit Sub

        Me.TimerStart.Stop()
        ' If only one field is filled, the timer stops without launching.
        If Me.TextID.Text <> "会員IDを入力してください" And _
           Me.TextPW.Text <> "会員パスワードを入力してください" Then
            Program.Launch_NSHS()
        End If
    End Sub
    Private Sub TimerFin_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerFin.Tick
        If Me.ButtonStop.Checked Then Exit Sub
        ' Math.Max clamps at zero, so an interval larger than the remaining value cannot make it
        ' negative.
        Me.PBar.Value = Math.Max(0, Me.PBar.Value - Me.TimerFin.Interval)

        If Me.PBar.Value <= 0 Then
            Program.Save_INI()
            End   '終了
        End If
    End Sub
    Private Sub TextID_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextID.GotFocus
        With DirectCast(sender, TextBox)   'テキストの選択
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
            If .Text = "会員IDを入力してください" Then
                .Text = ""
                Me.TimerBlink.Enabled = False
                Me.PictureGuide.Visible = True
            End If
        End With
        ' Focusing either field cancels the pending automatic launch.
        Me.TimerStart.Stop()
    End Sub
    Private Sub TextPW_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles TextPW.GotFocus
        With DirectCast(sender, TextBox)   'テキストの選択
            .SelectionStart = 0
            .SelectionLength = Len(.Text)
            If .Text = "会員パスワードを入力してください" Then
                .Text = ""
                Me.TimerBlink.Enabled = False
                Me.PictureGuide.Visible = True
            End If
        End With
        Me.TimerStart.Stop()
    End Sub
    Private Sub Text_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextID.TextChanged, TextPW.TextChanged
        Dim T As TextBox = DirectCast(sender, TextBox)
        ' Set only when something was taken out: Mono raises TextChanged again even for the same
        ' empty text, which would recurse without end.
        Dim S As String = CommonStr.Banishies(T.Text, vbCr & "," & vbLf, ",")
        If S <> T.Text Then T.Text = S
    End Sub
    Private Sub WebMain_StatusTextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles WebMain.StatusTextChanged
        Me.SsLabelStatusText.Text = Me.WebMain.StatusText
    End Sub
    Private Sub ButtonStop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonStop.Click
        If Me.ButtonStop.Checked = False Then
            Me.ButtonStop.Checked = True
        End If
        ' The first If always leaves Checked True, so this block runs on every click.
        If Me.ButtonStop.Checked = True Then
            Me.PBar.Value = Me.PBar.Maximum
            Me.TimerFin.Stop()
            Me.ButtonLaunch.Enabled = True
            Me.TimerStart.Enabled = False
        End If
    End Sub
    Private Sub TimerBlink_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerBlink.Tick
        Me.PictureGuide.Visible = Not Me.PictureGuide.Visible
    End Sub
End Class
