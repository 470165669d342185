<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TaskMenu = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS_Menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMI_NewFeed = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_FeedYes = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_FeedNo = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_ShowWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_TopMostWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_AutoClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_NormalWindow = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_AutoSize = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMI_Setting = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_Regist = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMI_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGW_Rate = New System.ComponentModel.BackgroundWorker()
        Me.TB_Rate = New System.Windows.Forms.TextBox()
        Me.TB_RSS = New System.Windows.Forms.TextBox()
        Me.BGW_RSS = New System.ComponentModel.BackgroundWorker()
        Me.T_Rate = New System.Windows.Forms.Timer(Me.components)
        Me.T_RSS = New System.Windows.Forms.Timer(Me.components)
        Me.TB_PairList = New System.Windows.Forms.TextBox()
        Me.T_Chart = New System.Windows.Forms.Timer(Me.components)
        Me.TB_PR = New System.Windows.Forms.TextBox()
        Me.T_PR = New System.Windows.Forms.Timer(Me.components)
        Me.BGW_PR = New System.ComponentModel.BackgroundWorker()
        Me.TSM_CheckUpdates = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS_Menu.SuspendLayout()
        Me.SuspendLayout()
        '
        'TaskMenu
        '
        Me.TaskMenu.ContextMenuStrip = Me.CMS_Menu
        Me.TaskMenu.Text = "CheckFX!"
        Me.TaskMenu.Visible = True
        '
        'CMS_Menu
        '
        Me.CMS_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_NewFeed, Me.TSMI_ShowWindow, Me.TSMI_AutoSize, Me.ToolStripMenuItem1, Me.TSMI_Setting, Me.TSMI_Regist, Me.TSM_CheckUpdates, Me.TSMI_Close})
        Me.CMS_Menu.Name = "ContextMenuStrip1"
        Me.CMS_Menu.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.CMS_Menu.Size = New System.Drawing.Size(245, 186)
        Me.CMS_Menu.Text = "CheckFX!"
        '
        'TSMI_NewFeed
        '
        Me.TSMI_NewFeed.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_FeedYes, Me.TSMI_FeedNo})
        Me.TSMI_NewFeed.Name = "TSMI_NewFeed"
        Me.TSMI_NewFeed.Size = New System.Drawing.Size(244, 22)
        Me.TSMI_NewFeed.Text = "最新フィードの通知"
        '
        'TSMI_FeedYes
        '
        Me.TSMI_FeedYes.Checked = True
        Me.TSMI_FeedYes.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TSMI_FeedYes.Name = "TSMI_FeedYes"
        Me.TSMI_FeedYes.Size = New System.Drawing.Size(112, 22)
        Me.TSMI_FeedYes.Text = "する"
        '
        'TSMI_FeedNo
        '
        Me.TSMI_FeedNo.Name = "TSMI_FeedNo"
        Me.TSMI_FeedNo.Size = New System.Drawing.Size(112, 22)
        Me.TSMI_FeedNo.Text = "しない"
        '
        'TSMI_ShowWindow
        '
        Me.TSMI_ShowWindow.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMI_TopMostWindow, Me.TSMI_AutoClose, Me.TSMI_NormalWindow})
        Me.TSMI_ShowWindow.Name = "TSMI_ShowWindow"
        Me.TSMI_ShowWindow.Size = New System.Drawing.Size(244, 22)
        Me.TSMI_ShowWindow.Text = "ウィンドウ表示方法"
        '
        'TSMI_TopMostWindow
        '
        Me.TSMI_TopMostWindow.Name = "TSMI_TopMostWindow"
        Me.TSMI_TopMostWindow.Size = New System.Drawing.Size(196, 22)
        Me.TSMI_TopMostWindow.Text = "常に手前に表示"
        '
        'TSMI_AutoClose
        '
        Me.TSMI_AutoClose.Name = "TSMI_AutoClose"
        Me.TSMI_AutoClose.Size = New System.Drawing.Size(196, 22)
        Me.TSMI_AutoClose.Text = "非アクティブ時に隠す"
        '
        'TSMI_NormalWindow
        '
        Me.TSMI_NormalWindow.Name = "TSMI_NormalWindow"
        Me.TSMI_NormalWindow.Size = New System.Drawing.Size(196, 22)
        Me.TSMI_NormalWindow.Text = "通常表示"
        '
        'TSMI_AutoSize
        '
        Me.TSMI_AutoSize.Name = "TSMI_AutoSize"
        Me.TSMI_AutoSize.Size = New System.Drawing.Size(244, 22)
        Me.TSMI_AutoSize.Text = "ウィンドウの自動調整"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(241, 6)
        '
        'TSMI_Setting
        '
        Me.TSMI_Setting.Name = "TSMI_Setting"
        Me.TSMI_Setting.Size = New System.Drawing.Size(244, 22)
        Me.TSMI_Setting.Text = "環境設定..."
        '
        'TSMI_Regist
        '
        Me.TSMI_Regist.Name = "TSMI_Regist"
        Me.TSMI_Regist.Size = New System.Drawing.Size(244, 22)
        Me.TSMI_Regist.Text = "利用制限の解除..."
        '
        'TSMI_Close
        '
        Me.TSMI_Close.Name = "TSMI_Close"
        Me.TSMI_Close.Size = New System.Drawing.Size(244, 22)
        Me.TSMI_Close.Text = "終了"
        '
        'BGW_Rate
        '
        Me.BGW_Rate.WorkerSupportsCancellation = True
        '
        'TB_Rate
        '
        Me.TB_Rate.AcceptsReturn = True
        Me.TB_Rate.AcceptsTab = True
        Me.TB_Rate.Location = New System.Drawing.Point(12, 12)
        Me.TB_Rate.Multiline = True
        Me.TB_Rate.Name = "TB_Rate"
        Me.TB_Rate.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_Rate.ShortcutsEnabled = False
        Me.TB_Rate.Size = New System.Drawing.Size(611, 103)
        Me.TB_Rate.TabIndex = 1
        Me.TB_Rate.TabStop = False
        '
        'TB_RSS
        '
        Me.TB_RSS.AcceptsReturn = True
        Me.TB_RSS.AcceptsTab = True
        Me.TB_RSS.Location = New System.Drawing.Point(12, 122)
        Me.TB_RSS.Multiline = True
        Me.TB_RSS.Name = "TB_RSS"
        Me.TB_RSS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_RSS.ShortcutsEnabled = False
        Me.TB_RSS.Size = New System.Drawing.Size(611, 103)
        Me.TB_RSS.TabIndex = 2
        Me.TB_RSS.TabStop = False
        '
        'BGW_RSS
        '
        Me.BGW_RSS.WorkerSupportsCancellation = True
        '
        'TB_PairList
        '
        Me.TB_PairList.AcceptsReturn = True
        Me.TB_PairList.AcceptsTab = True
        Me.TB_PairList.Location = New System.Drawing.Point(12, 342)
        Me.TB_PairList.Multiline = True
        Me.TB_PairList.Name = "TB_PairList"
        Me.TB_PairList.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_PairList.ShortcutsEnabled = False
        Me.TB_PairList.Size = New System.Drawing.Size(611, 103)
        Me.TB_PairList.TabIndex = 3
        Me.TB_PairList.TabStop = False
        '
        'T_Chart
        '
        Me.T_Chart.Interval = 60000
        '
        'TB_PR
        '
        Me.TB_PR.AcceptsReturn = True
        Me.TB_PR.AcceptsTab = True
        Me.TB_PR.Location = New System.Drawing.Point(12, 232)
        Me.TB_PR.Multiline = True
        Me.TB_PR.Name = "TB_PR"
        Me.TB_PR.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_PR.ShortcutsEnabled = False
        Me.TB_PR.Size = New System.Drawing.Size(611, 103)
        Me.TB_PR.TabIndex = 4
        Me.TB_PR.TabStop = False
        '
        'T_PR
        '
        Me.T_PR.Interval = 600000
        '
        'BGW_PR
        '
        Me.BGW_PR.WorkerSupportsCancellation = True
        '
        'TSM_CheckUpdates
        '
        Me.TSM_CheckUpdates.Name = "TSM_CheckUpdates"
        Me.TSM_CheckUpdates.Size = New System.Drawing.Size(244, 22)
        Me.TSM_CheckUpdates.Text = "新しいバージョンを確認する..."
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 452)
        Me.ControlBox = False
        Me.Controls.Add(Me.TB_RSS)
        Me.Controls.Add(Me.TB_PR)
        Me.Controls.Add(Me.TB_Rate)
        Me.Controls.Add(Me.TB_PairList)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "Main"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.CMS_Menu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TaskMenu As System.Windows.Forms.NotifyIcon
    Friend WithEvents TSMI_Setting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TSMI_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGW_Rate As System.ComponentModel.BackgroundWorker
    Friend WithEvents TB_Rate As System.Windows.Forms.TextBox
    Friend WithEvents TB_RSS As System.Windows.Forms.TextBox
    Friend WithEvents BGW_RSS As System.ComponentModel.BackgroundWorker
    Friend WithEvents T_Rate As System.Windows.Forms.Timer
    Friend WithEvents T_RSS As System.Windows.Forms.Timer
    Friend WithEvents TB_PairList As System.Windows.Forms.TextBox
    Friend WithEvents T_Chart As System.Windows.Forms.Timer
    Friend WithEvents TSMI_NewFeed As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_ShowWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_TopMostWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_AutoClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_NormalWindow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_FeedYes As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_FeedNo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMI_AutoSize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TB_PR As System.Windows.Forms.TextBox
    Friend WithEvents T_PR As System.Windows.Forms.Timer
    Friend WithEvents BGW_PR As System.ComponentModel.BackgroundWorker
    Friend WithEvents CMS_Menu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TSMI_Regist As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSM_CheckUpdates As System.Windows.Forms.ToolStripMenuItem
End Class
