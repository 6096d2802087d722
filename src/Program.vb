Module Program
    ''' <summary>True when the member asked for the launch by hand (ButtonLaunch).</summary>
    Public FlagForce As Boolean
    ''' <summary>Milliseconds left before the automatic launch.</summary>
    Public TimerCount As Integer

    Private Const PromptID As String = "会員IDを入力してください"
    Private Const PromptPW As String = "会員パスワードを入力してください"
    Private Const ChartURL As String = "http://www.nshs-launcher.example/WorldChart.htm"   '世界の主要株式・為替指標チャート
    ''' <summary>Where the trading tool is, unless the INI names another place.</summary>
    Private NSHS_Path As String = "C:\Program Files\NetStockHighSpeed\NetStockHighSpeed.exe"

    ''' <summary>The INI file beside the exe.</summary>
    Friend ReadOnly Property INI_File() As String
        Get
            Return IO.Path.Combine(My.Application.Info.DirectoryPath, "NsHsLnet.ini")
        End Get
    End Property

    Public Sub Initialize_All()
        FlagForce = False
        TimerCount = 3000
    End Sub

    ''' <summary>
    ''' Puts the saved ID, password, chart setting and the tool's location back. Keys missing or empty
    ''' leave the form as it is.
    ''' </summary>
    Public Sub Load_INI()
        If Not IO.File.Exists(INI_File) Then Exit Sub
        For Each Line As String In IO.File.ReadAllLines(INI_File)
            Dim i As Integer = Line.IndexOf("="c)
            If i < 1 Then Continue For
            Dim Value As String = Line.Substring(i + 1)
            If Value = "" Then Continue For
            Select Case Line.Substring(0, i).Trim
                Case "ID" : FormMain.TextID.Text = Value
                Case "PW" : FormMain.TextPW.Text = Value
                Case "Chart" : FormMain.ButtonChart.Checked = CBool(Value)
                Case "Path" : NSHS_Path = Value
            End Select
        Next
    End Sub

    Public Sub Save_INI()
        IO.File.WriteAllText(INI_File, "[NSHS]" & vbCrLf & _
                             "ID=" & FormMain.TextID.Text & vbCrLf & _
                             "PW=" & FormMain.TextPW.Text & vbCrLf & _
                             "Chart=" & FormMain.ButtonChart.Checked.ToString & vbCrLf & _
                             "Path=" & NSHS_Path & vbCrLf)
    End Sub

    ''' <summary>
    ''' Starts the trading tool with the ID and password, then the chart page when ButtonChart is
    ''' checked, and lets TimerFin end the launcher. Without ID or password only a forced launch
    ''' starts the tool, then without them.
    ''' </summary>
    Public Sub Launch_NSHS()
        Dim Args As String = FormMain.TextID.Text & " " & FormMain.TextPW.Text
        If FormMain.TextID.Text = "" Or FormMain.TextID.Text = PromptID Or _
           FormMain.TextPW.Text = "" Or FormMain.TextPW.Text = PromptPW Then
            If Not FlagForce Then Exit Sub
            Args = ""
        End If
        Process.Start(NSHS_Path, Args)
        If FormMain.ButtonChart.Checked Then Process.Start("explorer", ChartURL)
        FormMain.TimerFin.Start()
    End Sub
End Module
