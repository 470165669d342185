<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rate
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rate))
        Me.LV_Main = New System.Windows.Forms.ListView
        Me.CH_Pair = New System.Windows.Forms.ColumnHeader
        Me.CH_Bid = New System.Windows.Forms.ColumnHeader
        Me.CH_Ask = New System.Windows.Forms.ColumnHeader
        Me.CH_High = New System.Windows.Forms.ColumnHeader
        Me.CH_Low = New System.Windows.Forms.ColumnHeader
        Me.CH_ChgP = New System.Windows.Forms.ColumnHeader
        Me.CH_Open = New System.Windows.Forms.ColumnHeader
        Me.CB_RSS = New System.Windows.Forms.ComboBox
        Me.P_RSS = New System.Windows.Forms.Panel
        Me.L_Line3 = New System.Windows.Forms.Label
        Me.PB_CheckFX = New System.Windows.Forms.PictureBox
        Me.PB_Favicon = New System.Windows.Forms.PictureBox
        Me.PB_White = New System.Windows.Forms.PictureBox
        Me.L_FeedTitle = New System.Windows.Forms.Label
        Me.TB_RSS = New System.Windows.Forms.TextBox
        Me.PB_BRZ = New System.Windows.Forms.PictureBox
        Me.PB_Close = New System.Windows.Forms.PictureBox
        Me.P_Chart = New System.Windows.Forms.Panel
        Me.PB_Chart = New System.Windows.Forms.PictureBox
        Me.SS_Status = New System.Windows.Forms.StatusStrip
        Me.TSSL_Status = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSSL_FeedTime = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSSL_Chart = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSSL_Dummy = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSSL_Setting = New System.Windows.Forms.ToolStripStatusLabel
        Me.L_Line2 = New System.Windows.Forms.Label
        Me.IL_Favicon = New System.Windows.Forms.ImageList(Me.components)
        Me.L_Line1 = New System.Windows.Forms.Label
        Me.WB_Ad = New System.Windows.Forms.WebBrowser
        Me.P_RSS.SuspendLayout()
        CType(Me.PB_CheckFX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Favicon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_White, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_BRZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB_Close, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.P_Chart.SuspendLayout()
        CType(Me.PB_Chart, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SS_Status.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV_Main
        '
        Me.LV_Main.AllowColumnReorder = True
        Me.LV_Main.BackColor = System.Drawing.SystemColors.Window
        Me.LV_Main.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LV_Main.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Pair, Me.CH_Bid, Me.CH_Ask, Me.CH_High, Me.CH_Low, Me.CH_ChgP, Me.CH_Open})
        Me.LV_Main.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "S_RateFont", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.LV_Main.Font = My.MySettings.Default.S_RateFont
        Me.LV_Main.ForeColor = System.Drawing.SystemColors.WindowText
        Me.LV_Main.FullRowSelect = True
        Me.LV_Main.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Main.LabelWrap = False
        Me.LV_Main.Location = New System.Drawing.Point(0, 213)
        Me.LV_Main.Margin = New System.Windows.Forms.Padding(0)
        Me.LV_Main.MultiSelect = False
        Me.LV_Main.Name = "LV_Main"
        Me.LV_Main.Scrollable = False
        Me.LV_Main.Size = New System.Drawing.Size(396, 254)
        Me.LV_Main.TabIndex = 2
        Me.LV_Main.UseCompatibleStateImageBehavior = False
        Me.LV_Main.View = System.Windows.Forms.View.Details
        '
        'CH_Pair
        '
        Me.CH_Pair.Text = "Title"
        '
        'CH_Bid
        '
        Me.CH_Bid.Text = "Bid"
        Me.CH_Bid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CH_Ask
        '
        Me.CH_Ask.Text = "Ask"
        Me.CH_Ask.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CH_High
        '
        Me.CH_High.Text = "High"
        Me.CH_High.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CH_Low
        '
        Me.CH_Low.Text = "Low"
        Me.CH_Low.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CH_ChgP
        '
        Me.CH_ChgP.Text = "Change"
        Me.CH_ChgP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CH_Open
        '
        Me.CH_Open.Text = "Open"
        Me.CH_Open.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CB_RSS
        '
        Me.CB_RSS.BackColor = System.Drawing.SystemColors.Window
        Me.CB_RSS.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "S_DefaultFont", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.CB_RSS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_RSS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.CB_RSS.Font = My.MySettings.Default.S_DefaultFont
        Me.CB_RSS.IntegralHeight = False
        Me.CB_RSS.Location = New System.Drawing.Point(0, 60)
        Me.CB_RSS.MaxDropDownItems = 10
        Me.CB_RSS.Name = "CB_RSS"
        Me.CB_RSS.Size = New System.Drawing.Size(396, 28)
        Me.CB_RSS.TabIndex = 3
        Me.CB_RSS.TabStop = False
        '
        'P_RSS
        '
        Me.P_RSS.BackColor = System.Drawing.SystemColors.Control
        Me.P_RSS.Controls.Add(Me.L_Line3)
        Me.P_RSS.Controls.Add(Me.PB_CheckFX)
        Me.P_RSS.Controls.Add(Me.PB_Favicon)
        Me.P_RSS.Controls.Add(Me.PB_White)
        Me.P_RSS.Controls.Add(Me.L_FeedTitle)
        Me.P_RSS.Controls.Add(Me.TB_RSS)
        Me.P_RSS.Controls.Add(Me.PB_BRZ)
        Me.P_RSS.Controls.Add(Me.PB_Close)
        Me.P_RSS.Location = New System.Drawing.Point(0, 91)
        Me.P_RSS.Name = "P_RSS"
        Me.P_RSS.Size = New System.Drawing.Size(396, 278)
        Me.P_RSS.TabIndex = 5
        Me.P_RSS.Visible = False
        '
        'L_Line3
        '
        Me.L_Line3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Line3.Location = New System.Drawing.Point(0, 22)
        Me.L_Line3.Name = "L_Line3"
        Me.L_Line3.Size = New System.Drawing.Size(400, 2)
        Me.L_Line3.TabIndex = 11
        '
        'PB_CheckFX
        '
        Me.PB_CheckFX.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB_CheckFX.Location = New System.Drawing.Point(7, 1)
        Me.PB_CheckFX.MaximumSize = New System.Drawing.Size(16, 100)
        Me.PB_CheckFX.MinimumSize = New System.Drawing.Size(16, 16)
        Me.PB_CheckFX.Name = "PB_CheckFX"
        Me.PB_CheckFX.Size = New System.Drawing.Size(16, 100)
        Me.PB_CheckFX.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_CheckFX.TabIndex = 16
        Me.PB_CheckFX.TabStop = False
        '
        'PB_Favicon
        '
        Me.PB_Favicon.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB_Favicon.ErrorImage = Nothing
        Me.PB_Favicon.InitialImage = Nothing
        Me.PB_Favicon.Location = New System.Drawing.Point(7, 1)
        Me.PB_Favicon.MaximumSize = New System.Drawing.Size(16, 100)
        Me.PB_Favicon.MinimumSize = New System.Drawing.Size(16, 16)
        Me.PB_Favicon.Name = "PB_Favicon"
        Me.PB_Favicon.Size = New System.Drawing.Size(16, 100)
        Me.PB_Favicon.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_Favicon.TabIndex = 13
        Me.PB_Favicon.TabStop = False
        '
        'PB_White
        '
        Me.PB_White.BackColor = System.Drawing.SystemColors.Window
        Me.PB_White.ErrorImage = Nothing
        Me.PB_White.InitialImage = Nothing
        Me.PB_White.Location = New System.Drawing.Point(0, 26)
        Me.PB_White.Margin = New System.Windows.Forms.Padding(0)
        Me.PB_White.Name = "PB_White"
        Me.PB_White.Size = New System.Drawing.Size(10, 87)
        Me.PB_White.TabIndex = 12
        Me.PB_White.TabStop = False
        '
        'L_FeedTitle
        '
        Me.L_FeedTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.L_FeedTitle.AutoSize = True
        Me.L_FeedTitle.BackColor = System.Drawing.Color.Transparent
        Me.L_FeedTitle.Cursor = System.Windows.Forms.Cursors.Hand
        Me.L_FeedTitle.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "S_DefaultFont", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.L_FeedTitle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.L_FeedTitle.Font = My.MySettings.Default.S_DefaultFont
        Me.L_FeedTitle.Location = New System.Drawing.Point(24, 2)
        Me.L_FeedTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.L_FeedTitle.MinimumSize = New System.Drawing.Size(0, 16)
        Me.L_FeedTitle.Name = "L_FeedTitle"
        Me.L_FeedTitle.Size = New System.Drawing.Size(0, 20)
        Me.L_FeedTitle.TabIndex = 10
        Me.L_FeedTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_RSS
        '
        Me.TB_RSS.AcceptsReturn = True
        Me.TB_RSS.AcceptsTab = True
        Me.TB_RSS.BackColor = System.Drawing.SystemColors.Window
        Me.TB_RSS.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TB_RSS.DataBindings.Add(New System.Windows.Forms.Binding("Font", My.MySettings.Default, "S_RSSFont", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.TB_RSS.Font = My.MySettings.Default.S_RSSFont
        Me.TB_RSS.Location = New System.Drawing.Point(10, 25)
        Me.TB_RSS.Multiline = True
        Me.TB_RSS.Name = "TB_RSS"
        Me.TB_RSS.ReadOnly = True
        Me.TB_RSS.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TB_RSS.Size = New System.Drawing.Size(383, 89)
        Me.TB_RSS.TabIndex = 9
        Me.TB_RSS.TabStop = False
        '
        'PB_BRZ
        '
        Me.PB_BRZ.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB_BRZ.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB_BRZ.ErrorImage = Nothing
        Me.PB_BRZ.Image = My.Resources.Resources.BRZ_off
        Me.PB_BRZ.InitialImage = Nothing
        Me.PB_BRZ.Location = New System.Drawing.Point(360, 2)
        Me.PB_BRZ.MaximumSize = New System.Drawing.Size(14, 100)
        Me.PB_BRZ.MinimumSize = New System.Drawing.Size(14, 14)
        Me.PB_BRZ.Name = "PB_BRZ"
        Me.PB_BRZ.Size = New System.Drawing.Size(14, 100)
        Me.PB_BRZ.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_BRZ.TabIndex = 8
        Me.PB_BRZ.TabStop = False
        '
        'PB_Close
        '
        Me.PB_Close.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PB_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB_Close.ErrorImage = Nothing
        Me.PB_Close.Image = My.Resources.Resources.x
        Me.PB_Close.InitialImage = Nothing
        Me.PB_Close.Location = New System.Drawing.Point(380, 2)
        Me.PB_Close.MaximumSize = New System.Drawing.Size(13, 100)
        Me.PB_Close.MinimumSize = New System.Drawing.Size(13, 13)
        Me.PB_Close.Name = "PB_Close"
        Me.PB_Close.Size = New System.Drawing.Size(13, 100)
        Me.PB_Close.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PB_Close.TabIndex = 7
        Me.PB_Close.TabStop = False
        '
        'P_Chart
        '
        Me.P_Chart.BackColor = System.Drawing.Color.White
        Me.P_Chart.Controls.Add(Me.PB_Chart)
        Me.P_Chart.Location = New System.Drawing.Point(0, 238)
        Me.P_Chart.Name = "P_Chart"
        Me.P_Chart.Size = New System.Drawing.Size(422, 100)
        Me.P_Chart.TabIndex = 11
        Me.P_Chart.Visible = False
        '
        'PB_Chart
        '
        Me.PB_Chart.ErrorImage = My.Resources.Resources.stop32
        Me.PB_Chart.ImageLocation = ""
        Me.PB_Chart.InitialImage = My.Resources.Resources._712
        Me.PB_Chart.Location = New System.Drawing.Point(0, 0)
        Me.PB_Chart.Margin = New System.Windows.Forms.Padding(0)
        Me.PB_Chart.Name = "PB_Chart"
        Me.PB_Chart.Size = New System.Drawing.Size(100, 216)
        Me.PB_Chart.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PB_Chart.TabIndex = 0
        Me.PB_Chart.TabStop = False
        '
        'SS_Status
        '
        Me.SS_Status.Font = New System.Drawing.Font("メイリオ", 9.0!)
        Me.SS_Status.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSL_Status, Me.TSSL_FeedTime, Me.TSSL_Chart, Me.TSSL_Dummy, Me.TSSL_Setting})
        Me.SS_Status.Location = New System.Drawing.Point(0, 251)
        Me.SS_Status.Name = "SS_Status"
        Me.SS_Status.Size = New System.Drawing.Size(434, 22)
        Me.SS_Status.TabIndex = 9
        '
        'TSSL_Status
        '
        Me.TSSL_Status.Font = My.MySettings.Default.S_DefaultFont
        Me.TSSL_Status.Image = My.Resources.Resources.result1
        Me.TSSL_Status.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TSSL_Status.Name = "TSSL_Status"
        Me.TSSL_Status.Size = New System.Drawing.Size(102, 22)
        Me.TSSL_Status.Text = "Rate date : "
        Me.TSSL_Status.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TSSL_FeedTime
        '
        Me.TSSL_FeedTime.Font = My.MySettings.Default.S_DefaultFont
        Me.TSSL_FeedTime.Image = My.Resources.Resources.result1
        Me.TSSL_FeedTime.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TSSL_FeedTime.Name = "TSSL_FeedTime"
        Me.TSSL_FeedTime.Size = New System.Drawing.Size(109, 22)
        Me.TSSL_FeedTime.Text = "Public date : "
        Me.TSSL_FeedTime.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSSL_FeedTime.Visible = False
        '
        'TSSL_Chart
        '
        Me.TSSL_Chart.Font = My.MySettings.Default.S_DefaultFont
        Me.TSSL_Chart.Image = My.Resources.Resources.result1
        Me.TSSL_Chart.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TSSL_Chart.Name = "TSSL_Chart"
        Me.TSSL_Chart.Size = New System.Drawing.Size(107, 22)
        Me.TSSL_Chart.Text = "Chart date : "
        Me.TSSL_Chart.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TSSL_Chart.Visible = False
        '
        'TSSL_Dummy
        '
        Me.TSSL_Dummy.Name = "TSSL_Dummy"
        Me.TSSL_Dummy.Size = New System.Drawing.Size(296, 17)
        Me.TSSL_Dummy.Spring = True
        '
        'TSSL_Setting
        '
        Me.TSSL_Setting.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSSL_Setting.Image = My.Resources.Resources.gear32
        Me.TSSL_Setting.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.TSSL_Setting.IsLink = True
        Me.TSSL_Setting.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.TSSL_Setting.Name = "TSSL_Setting"
        Me.TSSL_Setting.Size = New System.Drawing.Size(16, 22)
        Me.TSSL_Setting.ToolTipText = "環境設定"
        '
        'L_Line2
        '
        Me.L_Line2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Line2.Location = New System.Drawing.Point(0, 89)
        Me.L_Line2.Name = "L_Line2"
        Me.L_Line2.Size = New System.Drawing.Size(500, 2)
        Me.L_Line2.TabIndex = 11
        '
        'IL_Favicon
        '
        Me.IL_Favicon.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.IL_Favicon.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL_Favicon.TransparentColor = System.Drawing.Color.Transparent
        '
        'L_Line1
        '
        Me.L_Line1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.L_Line1.Location = New System.Drawing.Point(0, 61)
        Me.L_Line1.Name = "L_Line1"
        Me.L_Line1.Size = New System.Drawing.Size(500, 2)
        Me.L_Line1.TabIndex = 12
        '
        'WB_Ad
        '
        Me.WB_Ad.AllowWebBrowserDrop = False
        Me.WB_Ad.Dock = System.Windows.Forms.DockStyle.Top
        Me.WB_Ad.Location = New System.Drawing.Point(0, 0)
        Me.WB_Ad.Margin = New System.Windows.Forms.Padding(0)
        Me.WB_Ad.Name = "WB_Ad"
        Me.WB_Ad.ScrollBarsEnabled = False
        Me.WB_Ad.Size = New System.Drawing.Size(434, 60)
        Me.WB_Ad.TabIndex = 14
        Me.WB_Ad.TabStop = False
        Me.WB_Ad.Url = New System.Uri("", System.UriKind.Relative)
        Me.WB_Ad.Visible = False
        Me.WB_Ad.WebBrowserShortcutsEnabled = False
        '
        'Rate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = My.MySettings.Default.S_Size
        Me.Controls.Add(Me.WB_Ad)
        Me.Controls.Add(Me.L_Line1)
        Me.Controls.Add(Me.P_Chart)
        Me.Controls.Add(Me.SS_Status)
        Me.Controls.Add(Me.P_RSS)
        Me.Controls.Add(Me.CB_RSS)
        Me.Controls.Add(Me.LV_Main)
        Me.Controls.Add(Me.L_Line2)
        Me.DataBindings.Add(New System.Windows.Forms.Binding("ClientSize", My.MySettings.Default, "S_Size", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Location", My.MySettings.Default, "S_Location", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.DataBindings.Add(New System.Windows.Forms.Binding("Opacity", My.MySettings.Default, "S_Opacity", True, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = My.MySettings.Default.S_Location
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Rate"
        Me.Opacity = My.MySettings.Default.S_Opacity
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "CheckFX!"
        Me.TopMost = True
        Me.P_RSS.ResumeLayout(False)
        Me.P_RSS.PerformLayout()
        CType(Me.PB_CheckFX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Favicon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_White, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_BRZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB_Close, System.ComponentModel.ISupportInitialize).EndInit()
        Me.P_Chart.ResumeLayout(False)
        CType(Me.PB_Chart, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SS_Status.ResumeLayout(False)
        Me.SS_Status.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CH_Pair As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Bid As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Ask As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_High As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Low As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_ChgP As System.Windows.Forms.ColumnHeader
    Friend WithEvents CB_RSS As System.Windows.Forms.ComboBox
    Friend WithEvents P_RSS As System.Windows.Forms.Panel
    Friend WithEvents PB_BRZ As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Close As System.Windows.Forms.PictureBox
    Friend WithEvents TB_RSS As System.Windows.Forms.TextBox
    Friend WithEvents L_FeedTitle As System.Windows.Forms.Label
    Friend WithEvents SS_Status As System.Windows.Forms.StatusStrip
    Friend WithEvents TSSL_Status As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSL_FeedTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents L_Line2 As System.Windows.Forms.Label
    Friend WithEvents LV_Main As System.Windows.Forms.ListView
    Friend WithEvents CH_Open As System.Windows.Forms.ColumnHeader
    Friend WithEvents P_Chart As System.Windows.Forms.Panel
    Friend WithEvents PB_Chart As System.Windows.Forms.PictureBox
    Friend WithEvents TSSL_Chart As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSL_Setting As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSL_Dummy As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents L_Line3 As System.Windows.Forms.Label
    Friend WithEvents PB_White As System.Windows.Forms.PictureBox
    Friend WithEvents PB_Favicon As System.Windows.Forms.PictureBox
    Friend WithEvents IL_Favicon As System.Windows.Forms.ImageList
    Friend WithEvents PB_CheckFX As System.Windows.Forms.PictureBox
    Friend WithEvents L_Line1 As System.Windows.Forms.Label
    Friend WithEvents WB_Ad As System.Windows.Forms.WebBrowser
End Class
