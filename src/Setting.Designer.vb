<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Setting))
        Me.BT_OK = New System.Windows.Forms.Button()
        Me.BT_Cancel = New System.Windows.Forms.Button()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.RateFontDialog = New System.Windows.Forms.FontDialog()
        Me.ColorDialog = New System.Windows.Forms.ColorDialog()
        Me.L_Copyright = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TB_DownBack = New System.Windows.Forms.TextBox()
        Me.B_DownBack = New System.Windows.Forms.Button()
        Me.TB_DownText = New System.Windows.Forms.TextBox()
        Me.B_DownText = New System.Windows.Forms.Button()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TB_UpBack = New System.Windows.Forms.TextBox()
        Me.B_UpBack = New System.Windows.Forms.Button()
        Me.TB_UpText = New System.Windows.Forms.TextBox()
        Me.B_UpTextColor = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.NUD_Seconds = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.B_RateFont = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TB_RateFont = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.B_RSSFont = New System.Windows.Forms.Button()
        Me.TB_RSSFont = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CB_RSSUrl = New System.Windows.Forms.ComboBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.RB_BalloonNo = New System.Windows.Forms.RadioButton()
        Me.RB_BalloonYes = New System.Windows.Forms.RadioButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.NUD_RSSReload = New System.Windows.Forms.NumericUpDown()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.NUD_Opacity = New System.Windows.Forms.NumericUpDown()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.B_Font = New System.Windows.Forms.Button()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TB_Font = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.RB_RunNo = New System.Windows.Forms.RadioButton()
        Me.RB_RunYes = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RB_ShowClose = New System.Windows.Forms.RadioButton()
        Me.RB_ShowNo = New System.Windows.Forms.RadioButton()
        Me.RB_ShowYes = New System.Windows.Forms.RadioButton()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.LB_NoIndices = New System.Windows.Forms.ListBox()
        Me.LB_NoCommodities = New System.Windows.Forms.ListBox()
        Me.LB_NoCurrencies = New System.Windows.Forms.ListBox()
        Me.LV_Yes = New System.Windows.Forms.ListView()
        Me.CH_Title = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CH_Symbol = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CH_Group = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CB_Group = New System.Windows.Forms.ComboBox()
        Me.BT_DW = New System.Windows.Forms.Button()
        Me.BT_Del = New System.Windows.Forms.Button()
        Me.BT_Up = New System.Windows.Forms.Button()
        Me.BT_Add = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TAB_Main = New System.Windows.Forms.TabControl()
        Me.RSSFontDialog = New System.Windows.Forms.FontDialog()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.NUD_Seconds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.NUD_RSSReload, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        CType(Me.NUD_Opacity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TAB_Main.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BT_OK
        '
        Me.BT_OK.Location = New System.Drawing.Point(288, 435)
        Me.BT_OK.Name = "BT_OK"
        Me.BT_OK.Size = New System.Drawing.Size(75, 28)
        Me.BT_OK.TabIndex = 2
        Me.BT_OK.Text = "OK"
        Me.BT_OK.UseVisualStyleBackColor = True
        '
        'BT_Cancel
        '
        Me.BT_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BT_Cancel.Location = New System.Drawing.Point(369, 435)
        Me.BT_Cancel.Name = "BT_Cancel"
        Me.BT_Cancel.Size = New System.Drawing.Size(75, 28)
        Me.BT_Cancel.TabIndex = 2
        Me.BT_Cancel.Text = "キャンセル"
        Me.BT_Cancel.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(58, -1)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(52, 16)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Text = "しない"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(4, -1)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(42, 16)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "する"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'FontDialog
        '
        Me.FontDialog.AllowVerticalFonts = False
        Me.FontDialog.ScriptsOnly = True
        Me.FontDialog.ShowEffects = False
        '
        'RateFontDialog
        '
        Me.RateFontDialog.AllowVerticalFonts = False
        Me.RateFontDialog.ScriptsOnly = True
        Me.RateFontDialog.ShowEffects = False
        '
        'ColorDialog
        '
        Me.ColorDialog.FullOpen = True
        '
        'L_Copyright
        '
        Me.L_Copyright.AutoSize = True
        Me.L_Copyright.Cursor = System.Windows.Forms.Cursors.Default
        Me.L_Copyright.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.L_Copyright.Location = New System.Drawing.Point(8, 438)
        Me.L_Copyright.Name = "L_Copyright"
        Me.L_Copyright.Size = New System.Drawing.Size(267, 24)
        Me.L_Copyright.TabIndex = 4
        Me.L_Copyright.Text = "Copyright©2015 vendor.example .All Rights Reserved." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CheckFX! Version 1.00"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label9)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(427, 333)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "免責事項"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("MS UI Gothic", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(100, Byte))
        Me.Label9.Location = New System.Drawing.Point(23, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(384, 284)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = resources.GetString("Label9.Text")
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox2)
        Me.TabPage4.Controls.Add(Me.GroupBox1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(427, 333)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "表示設定"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TB_DownBack)
        Me.GroupBox2.Controls.Add(Me.B_DownBack)
        Me.GroupBox2.Controls.Add(Me.TB_DownText)
        Me.GroupBox2.Controls.Add(Me.B_DownText)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.TB_UpBack)
        Me.GroupBox2.Controls.Add(Me.B_UpBack)
        Me.GroupBox2.Controls.Add(Me.TB_UpText)
        Me.GroupBox2.Controls.Add(Me.B_UpTextColor)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.NUD_Seconds)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.B_RateFont)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.TB_RateFont)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 21)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(382, 131)
        Me.GroupBox2.TabIndex = 35
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "レート"
        '
        'TB_DownBack
        '
        Me.TB_DownBack.BackColor = System.Drawing.Color.Blue
        Me.TB_DownBack.Enabled = False
        Me.TB_DownBack.Location = New System.Drawing.Point(231, 97)
        Me.TB_DownBack.Name = "TB_DownBack"
        Me.TB_DownBack.Size = New System.Drawing.Size(19, 19)
        Me.TB_DownBack.TabIndex = 53
        '
        'B_DownBack
        '
        Me.B_DownBack.Location = New System.Drawing.Point(250, 96)
        Me.B_DownBack.Name = "B_DownBack"
        Me.B_DownBack.Size = New System.Drawing.Size(85, 21)
        Me.B_DownBack.TabIndex = 52
        Me.B_DownBack.Text = "背景色..."
        Me.B_DownBack.UseVisualStyleBackColor = True
        '
        'TB_DownText
        '
        Me.TB_DownText.BackColor = System.Drawing.Color.Blue
        Me.TB_DownText.Enabled = False
        Me.TB_DownText.Location = New System.Drawing.Point(112, 97)
        Me.TB_DownText.Name = "TB_DownText"
        Me.TB_DownText.Size = New System.Drawing.Size(19, 19)
        Me.TB_DownText.TabIndex = 51
        '
        'B_DownText
        '
        Me.B_DownText.Location = New System.Drawing.Point(131, 96)
        Me.B_DownText.Name = "B_DownText"
        Me.B_DownText.Size = New System.Drawing.Size(85, 21)
        Me.B_DownText.TabIndex = 50
        Me.B_DownText.Text = "文字色..."
        Me.B_DownText.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(18, 102)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(53, 12)
        Me.Label21.TabIndex = 49
        Me.Label21.Text = "下降表示"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_UpBack
        '
        Me.TB_UpBack.BackColor = System.Drawing.Color.Blue
        Me.TB_UpBack.Enabled = False
        Me.TB_UpBack.Location = New System.Drawing.Point(231, 73)
        Me.TB_UpBack.Name = "TB_UpBack"
        Me.TB_UpBack.Size = New System.Drawing.Size(19, 19)
        Me.TB_UpBack.TabIndex = 48
        '
        'B_UpBack
        '
        Me.B_UpBack.Location = New System.Drawing.Point(250, 72)
        Me.B_UpBack.Name = "B_UpBack"
        Me.B_UpBack.Size = New System.Drawing.Size(85, 21)
        Me.B_UpBack.TabIndex = 47
        Me.B_UpBack.Text = "背景色..."
        Me.B_UpBack.UseVisualStyleBackColor = True
        '
        'TB_UpText
        '
        Me.TB_UpText.BackColor = System.Drawing.Color.Blue
        Me.TB_UpText.Enabled = False
        Me.TB_UpText.Location = New System.Drawing.Point(112, 73)
        Me.TB_UpText.Name = "TB_UpText"
        Me.TB_UpText.Size = New System.Drawing.Size(19, 19)
        Me.TB_UpText.TabIndex = 46
        '
        'B_UpTextColor
        '
        Me.B_UpTextColor.Location = New System.Drawing.Point(131, 72)
        Me.B_UpTextColor.Name = "B_UpTextColor"
        Me.B_UpTextColor.Size = New System.Drawing.Size(85, 21)
        Me.B_UpTextColor.TabIndex = 45
        Me.B_UpTextColor.Text = "文字色..."
        Me.B_UpTextColor.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(18, 78)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(53, 12)
        Me.Label20.TabIndex = 44
        Me.Label20.Text = "上昇表示"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUD_Seconds
        '
        Me.NUD_Seconds.Location = New System.Drawing.Point(112, 20)
        Me.NUD_Seconds.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUD_Seconds.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NUD_Seconds.Name = "NUD_Seconds"
        Me.NUD_Seconds.Size = New System.Drawing.Size(57, 19)
        Me.NUD_Seconds.TabIndex = 38
        Me.NUD_Seconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD_Seconds.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(18, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 12)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "更新時間"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_RateFont
        '
        Me.B_RateFont.Location = New System.Drawing.Point(334, 45)
        Me.B_RateFont.Name = "B_RateFont"
        Me.B_RateFont.Size = New System.Drawing.Size(21, 21)
        Me.B_RateFont.TabIndex = 41
        Me.B_RateFont.Text = "..."
        Me.B_RateFont.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(173, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 12)
        Me.Label8.TabIndex = 37
        Me.Label8.Text = "秒"
        '
        'TB_RateFont
        '
        Me.TB_RateFont.BackColor = System.Drawing.SystemColors.Window
        Me.TB_RateFont.Location = New System.Drawing.Point(112, 46)
        Me.TB_RateFont.Name = "TB_RateFont"
        Me.TB_RateFont.ReadOnly = True
        Me.TB_RateFont.Size = New System.Drawing.Size(222, 19)
        Me.TB_RateFont.TabIndex = 40
        Me.TB_RateFont.Text = "メイリオ"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 50)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 12)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "表示フォント"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.B_RSSFont)
        Me.GroupBox1.Controls.Add(Me.TB_RSSFont)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.CB_RSSUrl)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.NUD_RSSReload)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 165)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(382, 153)
        Me.GroupBox1.TabIndex = 34
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RSS"
        '
        'B_RSSFont
        '
        Me.B_RSSFont.Location = New System.Drawing.Point(334, 74)
        Me.B_RSSFont.Name = "B_RSSFont"
        Me.B_RSSFont.Size = New System.Drawing.Size(21, 21)
        Me.B_RSSFont.TabIndex = 44
        Me.B_RSSFont.Text = "..."
        Me.B_RSSFont.UseVisualStyleBackColor = True
        '
        'TB_RSSFont
        '
        Me.TB_RSSFont.BackColor = System.Drawing.SystemColors.Window
        Me.TB_RSSFont.Location = New System.Drawing.Point(112, 75)
        Me.TB_RSSFont.Name = "TB_RSSFont"
        Me.TB_RSSFont.ReadOnly = True
        Me.TB_RSSFont.Size = New System.Drawing.Size(222, 19)
        Me.TB_RSSFont.TabIndex = 43
        Me.TB_RSSFont.Text = "メイリオ"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(18, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 12)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "表示フォント"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CB_RSSUrl
        '
        Me.CB_RSSUrl.FormattingEnabled = True
        Me.CB_RSSUrl.Location = New System.Drawing.Point(112, 47)
        Me.CB_RSSUrl.Name = "CB_RSSUrl"
        Me.CB_RSSUrl.Size = New System.Drawing.Size(243, 20)
        Me.CB_RSSUrl.TabIndex = 36
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.RB_BalloonNo)
        Me.Panel3.Controls.Add(Me.RB_BalloonYes)
        Me.Panel3.Location = New System.Drawing.Point(122, 100)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(201, 42)
        Me.Panel3.TabIndex = 35
        '
        'RB_BalloonNo
        '
        Me.RB_BalloonNo.AutoSize = True
        Me.RB_BalloonNo.Checked = True
        Me.RB_BalloonNo.Location = New System.Drawing.Point(4, 25)
        Me.RB_BalloonNo.Name = "RB_BalloonNo"
        Me.RB_BalloonNo.Size = New System.Drawing.Size(52, 16)
        Me.RB_BalloonNo.TabIndex = 1
        Me.RB_BalloonNo.TabStop = True
        Me.RB_BalloonNo.Text = "しない"
        Me.RB_BalloonNo.UseVisualStyleBackColor = True
        '
        'RB_BalloonYes
        '
        Me.RB_BalloonYes.AutoSize = True
        Me.RB_BalloonYes.Location = New System.Drawing.Point(4, 4)
        Me.RB_BalloonYes.Name = "RB_BalloonYes"
        Me.RB_BalloonYes.Size = New System.Drawing.Size(42, 16)
        Me.RB_BalloonYes.TabIndex = 0
        Me.RB_BalloonYes.TabStop = True
        Me.RB_BalloonYes.Text = "する"
        Me.RB_BalloonYes.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(18, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(97, 12)
        Me.Label17.TabIndex = 34
        Me.Label17.Text = "最新フィードの通知"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(173, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(17, 12)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "分"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(18, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 12)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "URL"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(18, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(53, 12)
        Me.Label15.TabIndex = 31
        Me.Label15.Text = "更新時間"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NUD_RSSReload
        '
        Me.NUD_RSSReload.Location = New System.Drawing.Point(112, 21)
        Me.NUD_RSSReload.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUD_RSSReload.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD_RSSReload.Name = "NUD_RSSReload"
        Me.NUD_RSSReload.Size = New System.Drawing.Size(57, 19)
        Me.NUD_RSSReload.TabIndex = 33
        Me.NUD_RSSReload.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD_RSSReload.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.NUD_Opacity)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.B_Font)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.TB_Font)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Panel2)
        Me.TabPage2.Controls.Add(Me.Panel1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(427, 333)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "基本項目"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(194, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(11, 12)
        Me.Label19.TabIndex = 34
        Me.Label19.Text = "%"
        '
        'NUD_Opacity
        '
        Me.NUD_Opacity.Location = New System.Drawing.Point(133, 133)
        Me.NUD_Opacity.Name = "NUD_Opacity"
        Me.NUD_Opacity.Size = New System.Drawing.Size(57, 19)
        Me.NUD_Opacity.TabIndex = 33
        Me.NUD_Opacity.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD_Opacity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(25, 135)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(53, 12)
        Me.Label18.TabIndex = 32
        Me.Label18.Text = "不透過度"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'B_Font
        '
        Me.B_Font.Location = New System.Drawing.Point(354, 105)
        Me.B_Font.Name = "B_Font"
        Me.B_Font.Size = New System.Drawing.Size(21, 21)
        Me.B_Font.TabIndex = 31
        Me.B_Font.Text = "..."
        Me.B_Font.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(25, 109)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(86, 12)
        Me.Label16.TabIndex = 29
        Me.Label16.Text = "基本表示フォント"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TB_Font
        '
        Me.TB_Font.BackColor = System.Drawing.SystemColors.Window
        Me.TB_Font.Location = New System.Drawing.Point(132, 106)
        Me.TB_Font.Name = "TB_Font"
        Me.TB_Font.ReadOnly = True
        Me.TB_Font.Size = New System.Drawing.Size(222, 19)
        Me.TB_Font.TabIndex = 26
        Me.TB_Font.Text = "メイリオ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(25, 167)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(89, 12)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "PC起動時に実行"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 12)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "ウィンドウ表示方法"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.RB_RunNo)
        Me.Panel2.Controls.Add(Me.RB_RunYes)
        Me.Panel2.Location = New System.Drawing.Point(129, 160)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(201, 50)
        Me.Panel2.TabIndex = 10
        '
        'RB_RunNo
        '
        Me.RB_RunNo.AutoSize = True
        Me.RB_RunNo.Checked = True
        Me.RB_RunNo.Location = New System.Drawing.Point(4, 25)
        Me.RB_RunNo.Name = "RB_RunNo"
        Me.RB_RunNo.Size = New System.Drawing.Size(52, 16)
        Me.RB_RunNo.TabIndex = 1
        Me.RB_RunNo.TabStop = True
        Me.RB_RunNo.Text = "しない"
        Me.RB_RunNo.UseVisualStyleBackColor = True
        '
        'RB_RunYes
        '
        Me.RB_RunYes.AutoSize = True
        Me.RB_RunYes.Location = New System.Drawing.Point(4, 4)
        Me.RB_RunYes.Name = "RB_RunYes"
        Me.RB_RunYes.Size = New System.Drawing.Size(42, 16)
        Me.RB_RunYes.TabIndex = 0
        Me.RB_RunYes.TabStop = True
        Me.RB_RunYes.Text = "する"
        Me.RB_RunYes.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.RB_ShowClose)
        Me.Panel1.Controls.Add(Me.RB_ShowNo)
        Me.Panel1.Controls.Add(Me.RB_ShowYes)
        Me.Panel1.Location = New System.Drawing.Point(129, 34)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(246, 65)
        Me.Panel1.TabIndex = 10
        '
        'RB_ShowClose
        '
        Me.RB_ShowClose.AutoSize = True
        Me.RB_ShowClose.Checked = True
        Me.RB_ShowClose.Location = New System.Drawing.Point(4, 24)
        Me.RB_ShowClose.Name = "RB_ShowClose"
        Me.RB_ShowClose.Size = New System.Drawing.Size(120, 16)
        Me.RB_ShowClose.TabIndex = 2
        Me.RB_ShowClose.TabStop = True
        Me.RB_ShowClose.Text = "非アクティブ時に隠す"
        Me.RB_ShowClose.UseVisualStyleBackColor = True
        '
        'RB_ShowNo
        '
        Me.RB_ShowNo.AutoSize = True
        Me.RB_ShowNo.Location = New System.Drawing.Point(4, 44)
        Me.RB_ShowNo.Name = "RB_ShowNo"
        Me.RB_ShowNo.Size = New System.Drawing.Size(71, 16)
        Me.RB_ShowNo.TabIndex = 1
        Me.RB_ShowNo.Text = "通常表示"
        Me.RB_ShowNo.UseVisualStyleBackColor = True
        '
        'RB_ShowYes
        '
        Me.RB_ShowYes.AutoSize = True
        Me.RB_ShowYes.Location = New System.Drawing.Point(4, 4)
        Me.RB_ShowYes.Name = "RB_ShowYes"
        Me.RB_ShowYes.Size = New System.Drawing.Size(101, 16)
        Me.RB_ShowYes.TabIndex = 0
        Me.RB_ShowYes.Text = "常に手前に表示"
        Me.RB_ShowYes.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.LB_NoIndices)
        Me.TabPage1.Controls.Add(Me.LB_NoCommodities)
        Me.TabPage1.Controls.Add(Me.LB_NoCurrencies)
        Me.TabPage1.Controls.Add(Me.LV_Yes)
        Me.TabPage1.Controls.Add(Me.CB_Group)
        Me.TabPage1.Controls.Add(Me.BT_DW)
        Me.TabPage1.Controls.Add(Me.BT_Del)
        Me.TabPage1.Controls.Add(Me.BT_Up)
        Me.TabPage1.Controls.Add(Me.BT_Add)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(427, 333)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "表示ペア情報"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'LB_NoIndices
        '
        Me.LB_NoIndices.FormattingEnabled = True
        Me.LB_NoIndices.ItemHeight = 12
        Me.LB_NoIndices.Location = New System.Drawing.Point(27, 64)
        Me.LB_NoIndices.Margin = New System.Windows.Forms.Padding(5)
        Me.LB_NoIndices.Name = "LB_NoIndices"
        Me.LB_NoIndices.Size = New System.Drawing.Size(102, 244)
        Me.LB_NoIndices.Sorted = True
        Me.LB_NoIndices.TabIndex = 9
        '
        'LB_NoCommodities
        '
        Me.LB_NoCommodities.FormattingEnabled = True
        Me.LB_NoCommodities.ItemHeight = 12
        Me.LB_NoCommodities.Location = New System.Drawing.Point(27, 64)
        Me.LB_NoCommodities.Margin = New System.Windows.Forms.Padding(5)
        Me.LB_NoCommodities.Name = "LB_NoCommodities"
        Me.LB_NoCommodities.Size = New System.Drawing.Size(102, 244)
        Me.LB_NoCommodities.Sorted = True
        Me.LB_NoCommodities.TabIndex = 8
        '
        'LB_NoCurrencies
        '
        Me.LB_NoCurrencies.FormattingEnabled = True
        Me.LB_NoCurrencies.ItemHeight = 12
        Me.LB_NoCurrencies.Location = New System.Drawing.Point(27, 64)
        Me.LB_NoCurrencies.Margin = New System.Windows.Forms.Padding(5)
        Me.LB_NoCurrencies.Name = "LB_NoCurrencies"
        Me.LB_NoCurrencies.Size = New System.Drawing.Size(102, 244)
        Me.LB_NoCurrencies.Sorted = True
        Me.LB_NoCurrencies.TabIndex = 7
        '
        'LV_Yes
        '
        Me.LV_Yes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Title, Me.CH_Symbol, Me.CH_Group})
        Me.LV_Yes.FullRowSelect = True
        Me.LV_Yes.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV_Yes.HideSelection = False
        Me.LV_Yes.LabelEdit = True
        Me.LV_Yes.LabelWrap = False
        Me.LV_Yes.Location = New System.Drawing.Point(167, 40)
        Me.LV_Yes.Margin = New System.Windows.Forms.Padding(0)
        Me.LV_Yes.MultiSelect = False
        Me.LV_Yes.Name = "LV_Yes"
        Me.LV_Yes.Size = New System.Drawing.Size(205, 268)
        Me.LV_Yes.TabIndex = 6
        Me.LV_Yes.UseCompatibleStateImageBehavior = False
        Me.LV_Yes.View = System.Windows.Forms.View.Details
        '
        'CH_Title
        '
        Me.CH_Title.DisplayIndex = 1
        Me.CH_Title.Text = "表示名"
        Me.CH_Title.Width = 106
        '
        'CH_Symbol
        '
        Me.CH_Symbol.DisplayIndex = 0
        Me.CH_Symbol.Text = "ペア"
        Me.CH_Symbol.Width = 70
        '
        'CH_Group
        '
        Me.CH_Group.Text = ""
        Me.CH_Group.Width = 0
        '
        'CB_Group
        '
        Me.CB_Group.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CB_Group.FormattingEnabled = True
        Me.CB_Group.Items.AddRange(New Object() {"通貨ペア", "商品CFD", "株価指数"})
        Me.CB_Group.Location = New System.Drawing.Point(27, 40)
        Me.CB_Group.Name = "CB_Group"
        Me.CB_Group.Size = New System.Drawing.Size(102, 20)
        Me.CB_Group.TabIndex = 5
        '
        'BT_DW
        '
        Me.BT_DW.Location = New System.Drawing.Point(378, 94)
        Me.BT_DW.Margin = New System.Windows.Forms.Padding(0)
        Me.BT_DW.Name = "BT_DW"
        Me.BT_DW.Size = New System.Drawing.Size(24, 28)
        Me.BT_DW.TabIndex = 4
        Me.BT_DW.Text = "↓"
        Me.BT_DW.UseVisualStyleBackColor = True
        '
        'BT_Del
        '
        Me.BT_Del.Location = New System.Drawing.Point(136, 94)
        Me.BT_Del.Margin = New System.Windows.Forms.Padding(0)
        Me.BT_Del.Name = "BT_Del"
        Me.BT_Del.Size = New System.Drawing.Size(24, 28)
        Me.BT_Del.TabIndex = 4
        Me.BT_Del.Text = "<"
        Me.BT_Del.UseVisualStyleBackColor = True
        '
        'BT_Up
        '
        Me.BT_Up.Location = New System.Drawing.Point(378, 64)
        Me.BT_Up.Margin = New System.Windows.Forms.Padding(0)
        Me.BT_Up.Name = "BT_Up"
        Me.BT_Up.Size = New System.Drawing.Size(24, 28)
        Me.BT_Up.TabIndex = 4
        Me.BT_Up.Text = "↑"
        Me.BT_Up.UseVisualStyleBackColor = True
        '
        'BT_Add
        '
        Me.BT_Add.Location = New System.Drawing.Point(136, 64)
        Me.BT_Add.Margin = New System.Windows.Forms.Padding(0)
        Me.BT_Add.Name = "BT_Add"
        Me.BT_Add.Size = New System.Drawing.Size(24, 28)
        Me.BT_Add.TabIndex = 4
        Me.BT_Add.Text = ">"
        Me.BT_Add.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(163, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(29, 12)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "表示"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 12)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "非表示"
        '
        'TAB_Main
        '
        Me.TAB_Main.Controls.Add(Me.TabPage1)
        Me.TAB_Main.Controls.Add(Me.TabPage2)
        Me.TAB_Main.Controls.Add(Me.TabPage4)
        Me.TAB_Main.Controls.Add(Me.TabPage3)
        Me.TAB_Main.Location = New System.Drawing.Point(9, 73)
        Me.TAB_Main.Multiline = True
        Me.TAB_Main.Name = "TAB_Main"
        Me.TAB_Main.SelectedIndex = 0
        Me.TAB_Main.Size = New System.Drawing.Size(435, 359)
        Me.TAB_Main.TabIndex = 0
        '
        'RSSFontDialog
        '
        Me.RSSFontDialog.AllowVerticalFonts = False
        Me.RSSFontDialog.ScriptsOnly = True
        Me.RSSFontDialog.ShowEffects = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(226, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Setting
        '
        Me.AcceptButton = Me.BT_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BT_Cancel
        Me.ClientSize = New System.Drawing.Size(452, 469)
        Me.Controls.Add(Me.L_Copyright)
        Me.Controls.Add(Me.BT_Cancel)
        Me.Controls.Add(Me.BT_OK)
        Me.Controls.Add(Me.TAB_Main)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Setting"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CheckFX!"
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.NUD_Seconds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.NUD_RSSReload, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.NUD_Opacity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TAB_Main.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BT_OK As System.Windows.Forms.Button
    Friend WithEvents BT_Cancel As System.Windows.Forms.Button
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents RateFontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents L_Copyright As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TB_DownBack As System.Windows.Forms.TextBox
    Friend WithEvents B_DownBack As System.Windows.Forms.Button
    Friend WithEvents TB_DownText As System.Windows.Forms.TextBox
    Friend WithEvents B_DownText As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TB_UpBack As System.Windows.Forms.TextBox
    Friend WithEvents B_UpBack As System.Windows.Forms.Button
    Friend WithEvents TB_UpText As System.Windows.Forms.TextBox
    Friend WithEvents B_UpTextColor As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents NUD_Seconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents B_RateFont As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TB_RateFont As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CB_RSSUrl As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RB_BalloonNo As System.Windows.Forms.RadioButton
    Friend WithEvents RB_BalloonYes As System.Windows.Forms.RadioButton
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents NUD_RSSReload As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents NUD_Opacity As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents B_Font As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TB_Font As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RB_RunNo As System.Windows.Forms.RadioButton
    Friend WithEvents RB_RunYes As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RB_ShowClose As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ShowNo As System.Windows.Forms.RadioButton
    Friend WithEvents RB_ShowYes As System.Windows.Forms.RadioButton
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents LB_NoIndices As System.Windows.Forms.ListBox
    Friend WithEvents LB_NoCommodities As System.Windows.Forms.ListBox
    Friend WithEvents LB_NoCurrencies As System.Windows.Forms.ListBox
    Friend WithEvents LV_Yes As System.Windows.Forms.ListView
    Friend WithEvents CH_Title As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Symbol As System.Windows.Forms.ColumnHeader
    Friend WithEvents CH_Group As System.Windows.Forms.ColumnHeader
    Friend WithEvents CB_Group As System.Windows.Forms.ComboBox
    Friend WithEvents BT_DW As System.Windows.Forms.Button
    Friend WithEvents BT_Del As System.Windows.Forms.Button
    Friend WithEvents BT_Up As System.Windows.Forms.Button
    Friend WithEvents BT_Add As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TAB_Main As System.Windows.Forms.TabControl
    Friend WithEvents B_RSSFont As System.Windows.Forms.Button
    Friend WithEvents TB_RSSFont As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents RSSFontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
