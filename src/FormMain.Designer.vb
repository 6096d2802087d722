<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.TStrp = New System.Windows.Forms.ToolStrip
        Me.ButtonLaunch = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonChart = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ButtonStop = New System.Windows.Forms.ToolStripButton
        Me.ButtonHelp = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.PBar = New System.Windows.Forms.ToolStripProgressBar
        Me.TimerStart = New System.Windows.Forms.Timer(Me.components)
        Me.SStrp = New System.Windows.Forms.StatusStrip
        Me.SsLabelStatusText = New System.Windows.Forms.ToolStripStatusLabel
        Me.WebMain = New System.Windows.Forms.WebBrowser
        Me.TimerFin = New System.Windows.Forms.Timer(Me.components)
        Me.PictureGuide = New System.Windows.Forms.PictureBox
        Me.TimerBlink = New System.Windows.Forms.Timer(Me.components)
        Me.TextID = New System.Windows.Forms.TextBox
        Me.TextPW = New System.Windows.Forms.TextBox
        Me.TStrp.SuspendLayout()
        Me.SStrp.SuspendLayout()
        CType(Me.PictureGuide, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TStrp
        '
        Me.TStrp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButtonLaunch, Me.ToolStripSeparator3, Me.ButtonChart, Me.ToolStripSeparator2, Me.ButtonStop, Me.ButtonHelp, Me.ToolStripSeparator4, Me.PBar})
        Me.TStrp.Location = New System.Drawing.Point(0, 0)
        Me.TStrp.Name = "TStrp"
        Me.TStrp.Size = New System.Drawing.Size(559, 25)
        Me.TStrp.TabIndex = 1
        Me.TStrp.Text = "ToolStrip1"
        '
        'ButtonLaunch
        '
        Me.ButtonLaunch.Image = CType(resources.GetObject("ButtonLaunch.Image"), System.Drawing.Image)
        Me.ButtonLaunch.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonLaunch.Name = "ButtonLaunch"
        Me.ButtonLaunch.Size = New System.Drawing.Size(49, 22)
        Me.ButtonLaunch.Text = "起動"
        Me.ButtonLaunch.ToolTipText = "ネットストックハイスピードを起動します。"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ButtonChart
        '
        Me.ButtonChart.Checked = True
        Me.ButtonChart.CheckOnClick = True
        Me.ButtonChart.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ButtonChart.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonChart.Image = CType(resources.GetObject("ButtonChart.Image"), System.Drawing.Image)
        Me.ButtonChart.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonChart.Name = "ButtonChart"
        Me.ButtonChart.Size = New System.Drawing.Size(23, 22)
        Me.ButtonChart.ToolTipText = "起動後の""世界の主要株式・為替指標チャート""の表示を切り替えます。"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ButtonStop
        '
        Me.ButtonStop.CheckOnClick = True
        Me.ButtonStop.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonStop.Image = CType(resources.GetObject("ButtonStop.Image"), System.Drawing.Image)
        Me.ButtonStop.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(23, 22)
        Me.ButtonStop.ToolTipText = "ランチャの自動終了を取りやめます。"
        '
        'ButtonHelp
        '
        Me.ButtonHelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ButtonHelp.Image = CType(resources.GetObject("ButtonHelp.Image"), System.Drawing.Image)
        Me.ButtonHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButtonHelp.Name = "ButtonHelp"
        Me.ButtonHelp.Size = New System.Drawing.Size(23, 22)
        Me.ButtonHelp.ToolTipText = "オンラインドキュメントを表示します。"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'PBar
        '
        Me.PBar.Maximum = 10000
        Me.PBar.Name = "PBar"
        Me.PBar.Size = New System.Drawing.Size(100, 22)
        Me.PBar.Value = 10000
        '
        'TimerStart
        '
        Me.TimerStart.Enabled = True
        Me.TimerStart.Interval = 10
        '
        'SStrp
        '
        Me.SStrp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SsLabelStatusText})
        Me.SStrp.Location = New System.Drawing.Point(0, 260)
        Me.SStrp.Name = "SStrp"
        Me.SStrp.Size = New System.Drawing.Size(559, 22)
        Me.SStrp.TabIndex = 4
        Me.SStrp.Text = "StatusStrip1"
        '
        'SsLabelStatusText
        '
        Me.SsLabelStatusText.Name = "SsLabelStatusText"
        Me.SsLabelStatusText.Size = New System.Drawing.Size(544, 17)
        Me.SsLabelStatusText.Spring = True
        Me.SsLabelStatusText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WebMain
        '
        Me.WebMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebMain.Location = New System.Drawing.Point(0, 25)
        Me.WebMain.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebMain.Name = "WebMain"
        Me.WebMain.Size = New System.Drawing.Size(559, 235)
        Me.WebMain.TabIndex = 0
        '
        'PictureGuide
        '
        Me.PictureGuide.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureGuide.Image = CType(resources.GetObject("PictureGuide.Image"), System.Drawing.Image)
        Me.PictureGuide.Location = New System.Drawing.Point(324, 28)
        Me.PictureGuide.Name = "PictureGuide"
        Me.PictureGuide.Size = New System.Drawing.Size(224, 80)
        Me.PictureGuide.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureGuide.TabIndex = 5
        Me.PictureGuide.TabStop = False
        '
        'TimerBlink
        '
        Me.TimerBlink.Enabled = True
        Me.TimerBlink.Interval = 500
        '
        'TextID
        '
        Me.TextID.Location = New System.Drawing.Point(248, 4)
        Me.TextID.Name = "TextID"
        Me.TextID.Size = New System.Drawing.Size(152, 19)
        Me.TextID.TabIndex = 6
        Me.TextID.Text = "会員IDを入力してください"
        '
        'TextPW
        '
        Me.TextPW.Location = New System.Drawing.Point(404, 4)
        Me.TextPW.Name = "TextPW"
        Me.TextPW.Size = New System.Drawing.Size(152, 19)
        Me.TextPW.TabIndex = 7
        Me.TextPW.Text = "会員パスワードを入力してください"
        '
        'FormMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(559, 282)
        Me.Controls.Add(Me.TextPW)
        Me.Controls.Add(Me.TextID)
        Me.Controls.Add(Me.PictureGuide)
        Me.Controls.Add(Me.WebMain)
        Me.Controls.Add(Me.SStrp)
        Me.Controls.Add(Me.TStrp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(564, 306)
        Me.Name = "FormMain"
        Me.Text = "NSHSランチャ For 松井証券 NetStockHighSpeed"
        Me.TStrp.ResumeLayout(False)
        Me.TStrp.PerformLayout()
        Me.SStrp.ResumeLayout(False)
        Me.SStrp.PerformLayout()
        CType(Me.PictureGuide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TStrp As System.Windows.Forms.ToolStrip
    Friend WithEvents ButtonLaunch As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonStop As System.Windows.Forms.ToolStripButton
    Friend WithEvents ButtonHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents TimerStart As System.Windows.Forms.Timer
    Friend WithEvents SStrp As System.Windows.Forms.StatusStrip
    Friend WithEvents SsLabelStatusText As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents WebMain As System.Windows.Forms.WebBrowser
    Friend WithEvents TimerFin As System.Windows.Forms.Timer
    Friend WithEvents PictureGuide As System.Windows.Forms.PictureBox
    Friend WithEvents TimerBlink As System.Windows.Forms.Timer
    Friend WithEvents TextID As System.Windows.Forms.TextBox
    Friend WithEvents TextPW As System.Windows.Forms.TextBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ButtonChart As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PBar As System.Windows.Forms.ToolStripProgressBar
End Class
