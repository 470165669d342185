''' <summary>
''' Hosts the tray icon and the timers that keep the Rate window's data current, and is itself
''' hidden once loading ends. Main_Load checks the license with a server, downloads the pair list,
''' does first-run setup, fills Rate's list and restores its column layout, then starts the
''' background workers. Each data source has a timer and a BackgroundWorker: the rate and feed
''' timers retry in 100 ms while their worker is busy, while the T_PR timer skips that tick. Each
''' worker's completion handler stores its text in a text box on this form, and the rate and feed
''' handlers then call Rate.LV_Show or Rate.RSS_Show. S_ShowWay holds the display mode (0 topmost, 1
''' auto-close, 2 normal window), and every show path sets TopMost and then clears it again for mode
''' 2.
''' </summary>
Public Class Main
    ''' <summary>
    ''' Tick count compared in TaskMenu_MouseClick; while it is 0 the 200 ms click guard is off.
    ''' </summary>
    Public autoHideTick As Long

    ''' <summary>
    ''' Win32 milliseconds since system start, used only for the click guard below.
    ''' </summary>
    Public Declare Function GetTickCount Lib "Kernel32" () As Long


    ''' <summary>
    ''' A left click toggles the Rate window: hidden means show it and start rate polling, visible
    ''' means WindowClose.
    ''' </summary>
    Private Sub TaskMenu_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TaskMenu.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then Return
        ' Ignores a click that arrives within 200 ms of the tick stored in autoHideTick, so that
        ' click does not reopen the window just after it was hidden.
        If autoHideTick <> 0 Then If GetTickCount() - autoHideTick < 200 Then Return
        If Rate.Visible = False Then
            Rate.TopMost = True
            ' Mode 2 ends up not topmost; setting TopMost to True first still brings the window to
            ' the front.
            If My.Settings.S_ShowWay = 2 Then Rate.TopMost = False
            TaskMenu.Icon = My.Resources.CUBE_Goldenrod
            Rate.Visible = True
            ' A short first interval makes T_Rate_Tick run almost at once; that tick then sets the
            ' real reload interval.
            T_Rate.Interval = 400
            T_Rate.Start()
            Rate.Activate()
        Else
            WindowClose()
        End If
    End Sub

    ''' <summary>
    ''' Hides the Rate window, stops the rate and chart timers and resets Rate to its status view,
    ''' so the next show starts from the first feed item and the status bar.
    ''' </summary>
    Public Sub WindowClose()
        Dim widths, displayIndexes As String

        widths = ""
        displayIndexes = ""

        ' Builds comma-prefixed lists, e.g. widths 80 and 60 give ",80,60", which Mid(…, 2) turns
        ' into "80,60". Main_Load splits these back by column index, so the order must match
        ' Columns.
        For i As Byte = 0 To Rate.LV_Main.Columns.Count - 1
            widths += "," & Rate.LV_Main.Columns(i).Width
            displayIndexes += "," & Rate.LV_Main.Columns(i).DisplayIndex
        Next
        My.Settings.S_RateWidth = Mid(widths, 2)
        My.Settings.S_RateDisplayIndex = Mid(displayIndexes, 2)
        My.Settings.Save()
        Rate.Visible = False
        T_Rate.Stop()
        T_Chart.Stop()
        ' Resets the feed combo to its first entry, but only when it has items, because
        ' SelectedIndex 0 on an empty combo would throw.
        If Rate.CB_RSS.Items.Count > 0 Then Rate.CB_RSS.SelectedIndex = 0
        TaskMenu.Icon = My.Resources.CUBE_AntiqueWhite
        Rate.P_RSS.Visible = False
        Rate.P_Chart.Visible = False
        Rate.TSSL_Status.Visible = True
        Rate.TSSL_FeedTime.Visible = False
        Rate.TSSL_Chart.Visible = False
    End Sub

    ''' <summary>
    ''' Setting TopMost on and then off raises the settings form above other windows without keeping
    ''' it topmost.
    ''' </summary>
    Private Sub TSMI_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Setting.Click
        Setting.Show()
        Setting.TopMost = True
        Setting.TopMost = False
    End Sub

    Private Sub TSMI_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Close.Click
        Close()
    End Sub

    ''' <summary>
    ''' The order matters: license check, pair list download and first-run setup must finish before
    ''' Rate's list is filled and the workers start. Any license or pair-list failure closes the
    ''' form and exits the handler.
    ''' </summary>
    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim RSSUrl() As String
        Dim widths() As String
        Dim pairs, displayIndexes As String()

        ' S_UpGrade works as a one-time flag: Upgrade copies values saved by an earlier build, and
        ' then the flag is cleared and saved.
        If My.Settings.S_UpGrade = True Then
            My.Settings.Upgrade()
            My.Settings.S_UpGrade = False
            My.Settings.Save()
        End If

        'RSS URL取得
        RSSUrl = Split(My.Settings.S_RSSUrl, ",")

        ' An empty S_User means trial mode. The server identifies the machine by a
        ' culture/OS-version/volume-serial string and answers "NewUser", "Error" or a start date.
        If My.Settings.S_User = "" Then  'Tryであれば
            Dim CF_User As String
            Dim Okz As String
            Try
                'User.php使用、初回ならtbにtimeを入れてもらい１週間計れるようにする
                Dim osver As System.OperatingSystem = System.Environment.OSVersion
                ' Example identifier: "ja-JP/" + OS version + "/" + the volume serial of the
                ' system drive from GetSerialNumber.
                CF_User = Threading.Thread.CurrentThread.CurrentUICulture.Name + "/" + osver.Version.ToString + "/" + GetSerialNumber(System.Environment.GetEnvironmentVariable("SystemDrive"))
                Dim url As String = "http://fxrates.example/php/User.php"

                Dim wc2 As New System.Net.WebClient
                Dim param As New System.Collections.Specialized.NameValueCollection
                param.Add("CF_User", CF_User)
                param.Add("CF_Pass", "Try")
                param.Add("CF_RSS", RSSUrl(0))

                ' Posts the values as a form; any network error lands in the Catch below and
                ' closes the app.
                Dim resData As Byte() = wc2.UploadValues(url, param)

                wc2.Dispose()

                Okz = Trim(System.Text.Encoding.UTF8.GetString(resData))
                If Okz = "NewUser" Then 'success
                    MsgBox("試用期間は１週間です。")
                ElseIf Okz = "Error" Then
                    MsgBox("サーバーが応答しません。" + vbCrLf + "時間を置いて再起動してください。", MsgBoxStyle.Information)
                    Close()
                    Exit Sub
                Else
                    ' Implicit conversion of the reply to Date. A reply that is not a date throws,
                    ' which also ends in the Catch and closes the app.
                    Dim times As Date = Okz
                    ' Trial length is 7 days: started 8 days ago gives 7-8 = -1 < 1, so it has
                    ' expired. Started 3 days ago shows 4 days left.
                    If 7 - Now.Subtract(times).Days < 1 Then
                        MsgBox("試用期間が終了しています。")
                        Dim rg As New Regist
                        If rg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                            TSMI_Regist.Visible = False
                            MsgBox("お支払いありがとうございました。")
                        Else
                            MsgBox("終了します。", MsgBoxStyle.Information)
                            Close()
                            Exit Sub
                        End If
                        rg.Dispose()
                    Else
                        MsgBox("試用期間はあと、" + (7 - Now.Subtract(times).Days).ToString + "日間です。")
                    End If
                End If
            Catch ex As Exception
                MsgBox("サーバーに繋がりません。" + vbCrLf + "終了します。", MsgBoxStyle.Information)
                Close()
                Exit Sub
            End Try
        Else  'Tryでないならば
            Try
                Dim userok As String
                Dim url As String = "http://fxrates.example/php/User.php"

                Dim wc2 As New System.Net.WebClient
                Dim param As New System.Collections.Specialized.NameValueCollection
                ' Stored credentials are kept in the form angou produces and are decoded with
                ' fukugou before sending. A stored value that is not valid Base64 throws and
                ' closes the app through the Catch.
                param.Add("CF_User", fukugou(My.Settings.S_User))
                param.Add("CF_Pass", fukugou(My.Settings.S_Pass))
                param.Add("CF_RSS", RSSUrl(0))

                Dim resData As Byte() = wc2.UploadValues(url, param)

                wc2.Dispose()

                userok = Trim(System.Text.Encoding.UTF8.GetString(resData))
                ' A registered account is accepted only when the server echoes "OK" followed by
                ' the decoded password. Any reply other than that or "Error" is treated as an
                ' invalid account.
                If userok = "OK" + fukugou(My.Settings.S_Pass) Then
                    'success
                    TSMI_Regist.Visible = False
                ElseIf userok = "Error" Then
                    MsgBox("サーバーが応答しません。" + vbCrLf + "時間を置いて再起動してください。", MsgBoxStyle.Information)
                    Close()
                    Exit Sub
                Else
                    MsgBox("アカウントが無効です。" + vbCrLf + "終了します。", MsgBoxStyle.Critical)
                    Close()
                    Exit Sub
                End If
            Catch ex As Exception
                MsgBox("サーバーに繋がりません。" + vbCrLf + "終了します。", MsgBoxStyle.Information)
                Close()
                Exit Sub
            End Try
        End If

        Dim req As System.Net.HttpWebRequest = _
            CType(System.Net.WebRequest.Create( _
                "http://fxrates.example/PairList/pair.csv"), _
                System.Net.HttpWebRequest)
        ' The pair list is required: on any failure within 15 seconds the app shows a message and
        ' closes.
        req.Timeout = 15000
        Dim res As System.Net.HttpWebResponse = Nothing
        Try
            'レスポンスを取得
            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            Dim enc As System.Text.Encoding = _
                System.Text.Encoding.GetEncoding("UTF-8")
            Dim resSt As System.IO.Stream = res.GetResponseStream()
            Dim sr As New System.IO.StreamReader(resSt, enc)
            ' The downloaded CSV is kept in the TB_PairList text box on this hidden form.
            TB_PairList.Text = sr.ReadToEnd()

            sr.Close()

        Catch ex As Exception
            MsgBox("ペア情報を取得できません。" + vbCrLf + "アプリケーションを終了します。", _
                   MsgBoxStyle.Critical)
            Close()
            Exit Sub
        Finally
            'すべて閉じる
            If Not (res Is Nothing) Then
                res.Close()
            End If
        End Try

        '初起動
        If My.Settings.S_PairList = "" Then
            ' An empty S_PairList marks first run. PairListFormat gets the first two letters of
            ' the UI culture, e.g. "ja-JP" gives "ja".
            Setting.PairListFormat(Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2))
            ' Places Rate in the bottom-right corner of the working area. Rate.Location is
            ' assigned this stored value below.
            My.Settings.S_Location = New Point(Screen.GetWorkingArea(Me).Width - Rate.Bounds.Width, Screen.GetWorkingArea(Me).Height - Rate.Bounds.Height)
            'RSS URL取得　２回目
            RSSUrl = Split(My.Settings.S_RSSUrl, ",")
            ' S_RSSUrl entries carry a two-letter prefix. The first entry that matches "ja" or
            ' "zh" for the same culture, or any "en" entry, wins, and its text after the prefix
            ' replaces the whole setting. So an "en" entry listed before a matching "ja" entry is
            ' picked first.
            For rssi As Integer = 0 To RSSUrl.Count - 1
                If Mid(RSSUrl(rssi), 1, 2) = "ja" And Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "ja" Then
                    My.Settings.S_RSSUrl = Mid(RSSUrl(rssi), 3)
                    Exit For
                ElseIf Mid(RSSUrl(rssi), 1, 2) = "zh" And Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "zh" Then
                    My.Settings.S_RSSUrl = Mid(RSSUrl(rssi), 3)
                    Exit For
                ElseIf Mid(RSSUrl(rssi), 1, 2) = "en" Then
                    My.Settings.S_RSSUrl = Mid(RSSUrl(rssi), 3)
                    Exit For
                End If
            Next
            My.Settings.Save()
            Rate.Location = My.Settings.S_Location
            ' Adds a per-user Run value named after the product, pointing at this executable, so
            ' the app starts at logon.
            Dim runKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                "Software\Microsoft\Windows\CurrentVersion\Run", True)
            runKey.SetValue(System.Windows.Forms.Application.ProductName, Application.ExecutablePath)
            runKey.Close()
        End If
        TaskMenu.Icon = My.Resources.CUBE_AntiqueWhite
        ' Each line looks like "flag,name": "1,USD/JPY" adds the item "USD/JPY". The loop stops at
        ' the first line whose leading character compares equal to 0.
        pairs = Split(My.Settings.S_PairList, vbCrLf)
        If pairs(0) <> "" Then
            For i = 0 To pairs.Count - 1
                If Mid(pairs(i), 1, 1) = 0 Then Exit For
                Rate.LV_Main.Items.Add(Mid(pairs(i), InStr(pairs(i), ",") + 1))
                ' Six "-" placeholders fill the remaining columns. The rows stay gray until rate
                ' data is shown.
                Rate.LV_Main.Items(i).SubItems.AddRange( _
                    {"-", "-", "-", "-", "-", "-"})
                Rate.LV_Main.Items(i).ForeColor = Color.Gray
                Rate.LV_Main.Items(i).BackColor = SystemColors.Window
            Next
        End If
        ' Restores the layout saved by WindowClose.
        widths = Split(My.Settings.S_RateWidth, ",")
        displayIndexes = Split(My.Settings.S_RateDisplayIndex, ",")
        ' If the saved lists are shorter than the column count, empty, or not numeric, restoring
        ' stops at that column and the rest keep their designer values.
        Try
            For ci As Byte = 0 To Rate.LV_Main.Columns.Count - 1
                Rate.LV_Main.Columns(ci).Width = widths(ci)
                Rate.LV_Main.Columns(ci).DisplayIndex = displayIndexes(ci)
            Next
        Catch
        End Try
        ' T_Rate is not started here; it starts only when the Rate window is shown, while the T_PR
        ' and feed timers run from load onward.
        BGW_Rate.RunWorkerAsync()
        BGW_PR.RunWorkerAsync()
        T_PR.Start()

        'RSS URL取得　３回目
        RSSUrl = Split(My.Settings.S_RSSUrl, ",")
        ' The feed's favicon comes from a public favicon service keyed by the feed URL, with a
        ' 5-second limit. Any failure shows the noicon resource instead.
        If RSSUrl(0) <> "" Then
            Dim reqP As System.Net.HttpWebRequest = _
                CType(System.Net.WebRequest.Create( _
                    "http://favicon.hatena.ne.jp/?url=" + RSSUrl(0)), _
                    System.Net.HttpWebRequest)
            Dim resP As System.Net.HttpWebResponse = Nothing
            reqP.Timeout = 5000
            Try
                'レスポンスを取得
                resP = CType(reqP.GetResponse(), System.Net.HttpWebResponse)
                'ストリームを取得
                Dim streamP As System.IO.Stream = resP.GetResponseStream()
                Dim imageP As System.Drawing.Image
                ' The image is copied into a new Bitmap because an Image from FromStream needs its
                ' stream kept open, and this stream is disposed right after.
                Try
                    'アイコンを作成
                    imageP = New System.Drawing.Bitmap(System.Drawing.Image.FromStream(streamP))
                Finally
                    If Not streamP Is Nothing Then
                        streamP.Dispose()
                    End If
                End Try
                Rate.PB_Favicon.Image = imageP
            Catch ex As Exception
                Rate.PB_Favicon.Image = My.Resources.noicon
            Finally
                If Not resP Is Nothing Then
                    resP.Close()
                End If
            End Try
        End If
        BGW_RSS.RunWorkerAsync()
        T_RSS.Start()
        ' Hides this host form; from here on only the tray icon is visible.
        Visible = False
    End Sub
    ''' <summary>
    ''' While the worker is still busy the tick retries after 100 ms. Otherwise the interval becomes
    ''' S_RateReload seconds, e.g. 5 gives 5000 ms.
    ''' </summary>
    Private Sub T_Rate_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Rate.Tick
        If BGW_Rate.IsBusy = True Then
            T_Rate.Interval = 100
        Else
            T_Rate.Interval = My.Settings.S_RateReload * 1000
            ' The closed-market skip applies only once TB_Rate holds data. The first fetch always
            ' runs, and BGW_Rate_DoWork then reads the static file.
            If TB_Rate.Text <> "" Then
                Dim cn As Integer
                Dim utcn As Date = Date.UtcNow
                ' Encodes UTC weekday and time as W*10000+HHMM, with Sunday as 1 and ShortTime
                ' giving 24-hour "HH:mm". Monday 01:30 gives 20130.
                cn = Weekday(utcn) * 10000 + _
                    CInt(Replace(FormatDateTime(utcn, DateFormat.ShortTime), ":", ""))
                ' Below 12000 means Sunday before 20:00 UTC. Above 62200 means Friday after 22:00
                ' UTC, or any time on Saturday.
                If cn < 12000 Or cn > 62200 Then
                    Rate.TSSL_Status.Text = "The close of trading Time"
                    Exit Sub
                End If
            End If
            Rate.TSSL_Status.Image = My.Resources._21
            BGW_Rate.RunWorkerAsync()
        End If
    End Sub

    Private Sub BGW_Rate_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGW_Rate.DoWork
        Dim rateUrl As String
        Dim utcn As Date = Date.UtcNow
        ' Uses the same weekday/time code as T_Rate_Tick to pick the static file while the market
        ' is closed and the live script otherwise.
        Dim cn As Integer = Weekday(utcn) * 10000 + _
            CInt(Replace(FormatDateTime(utcn, DateFormat.ShortTime), ":", ""))
        If cn < 12000 Or cn > 62200 Then
            rateUrl = "http://fxrates.example/php/rate.txt"
        Else
            rateUrl = "http://fxrates.example/php/RateGet.php"
        End If
        Dim req As System.Net.HttpWebRequest = _
            CType(System.Net.WebRequest.Create(rateUrl), _
                System.Net.HttpWebRequest)
        Dim res As System.Net.HttpWebResponse = Nothing
        ' The request timeout equals the reload period, so one fetch cannot outlast the polling
        ' interval.
        req.Timeout = My.Settings.S_RateReload * 1000
        Try
            'レスポンスを取得
            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            Dim enc As System.Text.Encoding = _
                System.Text.Encoding.GetEncoding("UTF-8")
            Dim resSt As System.IO.Stream = res.GetResponseStream()
            Dim sr As New System.IO.StreamReader(resSt, enc)
            Dim rateText As String = sr.ReadToEnd()
            sr.Close()
            ' Keeps the text after the first double quote.
            rateText = Mid(rateText, InStr(rateText, """") + 1)
            ' Cuts at the marker, minus 2 to drop the closing quote. For example, 'ABC";var
            ' dailyRes ' finds the marker at 5, and Left(…, 3) gives "ABC".
            rateText = Strings.Left(rateText, InStr(rateText, ";var dailyRes ") - 2)
            e.Result = rateText
        Catch ex As Exception
            ' An empty result clears TB_Rate in the completion handler, so the next tick skips the
            ' closed-market check again.
            e.Result = ""
            Exit Sub
        Finally
            'すべて閉じる
            If Not (res Is Nothing) Then
                res.Close()
            End If
        End Try
    End Sub

    Private Sub BGW_Rate_RunWorkerCompleted(ByVal sender As Object, _
            ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_Rate.RunWorkerCompleted

        ' Runs on the UI thread. LV_Show is called even when the result is empty.
        TB_Rate.Text = e.Result
        Rate.TSSL_Status.Image = My.Resources.result1
        Rate.LV_Show()
    End Sub

    Private Sub T_RSS_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_RSS.Tick
        If BGW_RSS.IsBusy = True Then
            T_RSS.Interval = 100
        Else
            ' The feed reload setting is in minutes, e.g. 15 gives 900000 ms.
            T_RSS.Interval = My.Settings.S_RSSReload * 60000
            Rate.TSSL_FeedTime.Image = My.Resources._21
            BGW_RSS.RunWorkerAsync()
        End If
    End Sub

    Private Sub BGW_RSS_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGW_RSS.DoWork
        'WebClientオブジェクトの作成
        Dim wc As System.Net.WebClient = New System.Net.WebClient

        Try
            'WebClientでファイルをダウンロード｡
            '戻り値はダウンロードしたデータが返されるので受け取る｡
            Dim RSSUrl() As String = Split(My.Settings.S_RSSUrl, ",")

            ' Only the first comma-separated entry of S_RSSUrl is fetched, and its bytes are
            ' always decoded as UTF-8.
            Dim rd As Byte() = wc.DownloadData(RSSUrl(0))
            'バイト型配列を文字列に変換して返す。
            e.Result = System.Text.Encoding.UTF8.GetString(rd)
        Catch
            ' Any download failure yields an empty result, and RSS_Show still runs.
            e.Result = ""
        End Try

        'WebClientオブジェクトのリソースの解放
        wc.Dispose()

    End Sub


    Private Sub BGW_RSS_RunWorkerCompleted(ByVal sender As Object, _
            ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_RSS.RunWorkerCompleted

        TB_RSS.Text = e.Result
        Rate.TSSL_FeedTime.Image = My.Resources.result1
        Rate.RSS_Show()
    End Sub

    ''' <summary>
    ''' Unlike the other timers, a busy worker makes this tick do nothing. After the first run the
    ''' interval is fixed at 10 minutes.
    ''' </summary>
    Private Sub T_PR_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_PR.Tick
        If BGW_PR.IsBusy = True Then
            Exit Sub
        Else
            T_PR.Interval = 600000
            BGW_PR.RunWorkerAsync()
        End If
    End Sub

    Private Sub BGW_PR_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BGW_PR.DoWork

        'HttpWebRequestの作成
        Dim req As System.Net.HttpWebRequest = _
            CType(System.Net.WebRequest.Create("http://fxrates.example/feed/"), _
                System.Net.HttpWebRequest)
        Dim res As System.Net.HttpWebResponse = Nothing
        ' Failures give an empty result, which the completion handler ignores.
        req.Timeout = 15000
        Try
            'レスポンスを取得
            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            Dim enc As System.Text.Encoding = _
                System.Text.Encoding.GetEncoding("UTF-8")
            Dim resSt As System.IO.Stream = res.GetResponseStream()
            Dim sr As New System.IO.StreamReader(resSt, enc)

            e.Result = sr.ReadToEnd()

            sr.Close()
        Catch ex As Exception
            e.Result = ""
        Finally
            'すべて閉じる
            If Not (res Is Nothing) Then
                res.Close()
            End If
        End Try
    End Sub

    Private Sub BGW_PR_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BGW_PR.RunWorkerCompleted
        ' An empty result leaves the previous TB_PR text in place, unlike the rate and feed
        ' handlers, which overwrite theirs.
        If e.Result = "" Then Exit Sub
        TB_PR.Text = e.Result
    End Sub
    ''' <summary>
    ''' Redraws the chart on every tick. WindowClose stops this timer.
    ''' </summary>
    Private Sub T_Chart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles T_Chart.Tick
        Rate.ChartShow()
    End Sub

    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Hides the tray icon during close so it does not stay in the notification area.
        TaskMenu.Visible = False
    End Sub

    ''' <summary>
    ''' Clicking a balloon opens Rate on the first feed item, cast to ComboItem, and shows it in the
    ''' feed panel instead of the status view.
    ''' </summary>
    Private Sub TaskMenu_BalloonTipClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles TaskMenu.BalloonTipClicked

        Rate.CB_RSS.SelectedIndex = 0

        Dim clickitem As ComboItem = _
            CType(Rate.CB_RSS.SelectedItem, ComboItem)
        ' A fixed title string selects the built-in picture; any other title shows the downloaded
        ' favicon.
        If clickitem.MainTitle = "CheckFX!" Then
            Rate.PB_Favicon.Visible = False
            Rate.PB_CheckFX.Visible = True
        Else
            Rate.PB_Favicon.Visible = True
            Rate.PB_CheckFX.Visible = False
        End If

        Rate.L_FeedTitle.Text = clickitem.MainTitle
        Rate.TB_RSS.Text = clickitem.ItemBody
        Rate.TSSL_FeedTime.Text = "Publication date : " + CStr(clickitem.ItemTime)
        Rate.TSSL_Status.Visible = False
        Rate.TSSL_Chart.Visible = False
        Rate.TSSL_FeedTime.Visible = True
        Rate.P_Chart.Visible = False
        Rate.P_RSS.Visible = True
        ' Uses the same show sequence as TaskMenu_MouseClick, but an already visible window is
        ' left open instead of closed.
        If Rate.Visible = False Then
            Rate.TopMost = True
            If My.Settings.S_ShowWay = 2 Then Rate.TopMost = False
            TaskMenu.Icon = My.Resources.CUBE_Goldenrod
            Rate.Visible = True
            T_Rate.Interval = 400
            T_Rate.Start()
            Rate.Activate()
        End If
    End Sub


    Private Sub CMS_Menu_Opened(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMS_Menu.Opened
        ' Syncs the three mode check marks with S_ShowWay. A value outside 0–2 leaves them
        ' unchanged.
        Select Case My.Settings.S_ShowWay
            Case 0
                TSMI_TopMostWindow.Checked = True
                TSMI_AutoClose.Checked = False
                TSMI_NormalWindow.Checked = False
            Case 1
                TSMI_TopMostWindow.Checked = False
                TSMI_AutoClose.Checked = True
                TSMI_NormalWindow.Checked = False
            Case 2
                TSMI_TopMostWindow.Checked = False
                TSMI_AutoClose.Checked = False
                TSMI_NormalWindow.Checked = True
        End Select
        If My.Settings.S_BalloonShow = True Then
            TSMI_FeedYes.Checked = True
            TSMI_FeedNo.Checked = False
        Else
            TSMI_FeedYes.Checked = False
            TSMI_FeedNo.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Saves only when the value actually changes.
    ''' </summary>
    Private Sub TSMI_FeedYes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_FeedYes.Click
        If My.Settings.S_BalloonShow = False Then
            My.Settings.S_BalloonShow = True
            My.Settings.Save()
        End If
    End Sub

    Private Sub TSMI_FeedNo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSMI_FeedNo.Click
        If My.Settings.S_BalloonShow = True Then
            My.Settings.S_BalloonShow = False
            My.Settings.Save()
        End If
    End Sub

    ''' <summary>
    ''' Sizes Rate to fit its columns and rows, clamps it to the screen's working area, and docks it
    ''' bottom-right.
    ''' </summary>
    Private Sub TSMI_AutoSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_AutoSize.Click
        Dim x, y As Integer
        For ci As Byte = 0 To Rate.LV_Main.Columns.Count - 1
            ' A width of -1 makes each ListView column size to its longest item.
            Rate.LV_Main.Columns(ci).Width = -1
        Next
        ' x starts with 16 pixels of margin, e.g. columns of 100 and 80 give a width of 196.
        x = 16
        For ci As Byte = 0 To Rate.LV_Main.Columns.Count - 1
            x += Rate.LV_Main.Columns(ci).Width
        Next
        y = Windows.Forms.SystemInformation.MinWindowTrackSize.Height + Rate.LV_Main.Location.Y + Rate.SS_Status.Height
        ' Height adds the bottom of the last row to the minimum window height, the list's top
        ' offset and the status strip height.
        Dim lastItem As Rectangle = Rate.LV_Main.GetItemRect(Rate.LV_Main.Items.Count - 1)
        y += lastItem.Top + lastItem.Height
        If y > Windows.Forms.Screen.GetWorkingArea(Rate).Height Then
            y = Windows.Forms.Screen.GetWorkingArea(Rate).Height
        End If
        If x > Windows.Forms.Screen.GetWorkingArea(Rate).Width Then
            x = Windows.Forms.Screen.GetWorkingArea(Rate).Width
        End If
        Rate.Width = x
        Rate.Height = y
        Rate.Location = New Point( _
            Windows.Forms.Screen.GetWorkingArea(Rate).Width - Rate.Bounds.Width, _
            Windows.Forms.Screen.GetWorkingArea(Rate).Height - Rate.Bounds.Height)
    End Sub

    Private Sub TSMI_TopMostWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_TopMostWindow.Click
        ' Clicking the mode that is already active does nothing; otherwise the new mode is saved
        ' and applied at once if Rate is visible.
        If My.Settings.S_ShowWay = 0 Then Exit Sub
        My.Settings.S_ShowWay = 0
        My.Settings.Save()
        If Rate.Visible = True Then
            Rate.TopMost = True
            ' This branch repeats the show-path check and can't be taken here, since S_ShowWay was
            ' just set to 0.
            If My.Settings.S_ShowWay = 2 Then
                Rate.TopMost = False
            End If
            Rate.Activate()
        End If
    End Sub
    Private Sub TSMI_AutoClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_AutoClose.Click
        If My.Settings.S_ShowWay = 1 Then Exit Sub
        My.Settings.S_ShowWay = 1
        My.Settings.Save()
        If Rate.Visible = True Then
            Rate.TopMost = True
            If My.Settings.S_ShowWay = 2 Then
                Rate.TopMost = False
            End If
            Rate.Activate()
        End If
    End Sub

    Private Sub TSMI_NormalWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_NormalWindow.Click
        If My.Settings.S_ShowWay = 2 Then Exit Sub
        My.Settings.S_ShowWay = 2
        My.Settings.Save()
        If Rate.Visible = True Then
            Rate.TopMost = True
            If My.Settings.S_ShowWay = 2 Then
                Rate.TopMost = False
            End If
            Rate.Activate()
        End If
    End Sub

    ''' <summary>
    ''' The menu item is hidden only when the dialog returns OK.
    ''' </summary>
    Private Sub TSMI_Regist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSMI_Regist.Click
        Dim rg As New Regist
        If rg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            TSMI_Regist.Visible = False
            MsgBox("お支払いありがとうございました。")
        End If
        rg.Dispose()
    End Sub

    ''' <summary>
    ''' Three rounds of code page 932 bytes to Base64; fukugou undoes them in reverse order.
    ''' </summary>
    Public Function angou(s As String) As String
        Dim myByte As Byte() = System.Text.Encoding.GetEncoding(932).GetBytes(s)
        Dim str As String = Convert.ToBase64String(myByte)
        myByte = System.Text.Encoding.GetEncoding(932).GetBytes(str)
        str = Convert.ToBase64String(myByte)
        myByte = System.Text.Encoding.GetEncoding(932).GetBytes(str)
        Return Convert.ToBase64String(myByte)
    End Function

    Public Function fukugou(s As String) As String
        ' Reverses angou's three rounds; input that is not Base64 at any stage throws
        ' FormatException.
        Dim bytedata As Byte() = Convert.FromBase64String(s)
        Dim str As String = System.Text.Encoding.GetEncoding(932).GetString(bytedata)
        bytedata = Convert.FromBase64String(str)
        str = System.Text.Encoding.GetEncoding(932).GetString(bytedata)
        bytedata = Convert.FromBase64String(str)
        Return System.Text.Encoding.GetEncoding(932).GetString(bytedata)
    End Function
    Public Function GetSerialNumber(ByVal DrvNo As String) As String
        Dim WMIObject As System.Management.ManagementObject
        'ロジカルディスクからボリュームシリアル番号を取得
        WMIObject = New System.Management.ManagementObject( _
                    "Win32_LogicalDisk=""" & Strings.Left(DrvNo, 2) & """")
        ' Looks up the WMI logical disk by the first two characters, e.g. "C:\" gives "C:", and
        ' returns its VolumeSerialNumber.
        GetSerialNumber = WMIObject.Properties("VolumeSerialNumber").Value
    End Function

    Private Sub TSM_CheckUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TSM_CheckUpdates.Click
        Dim str As String = ""
        'HttpWebRequestの作成
        Dim req As System.Net.HttpWebRequest = _
            CType(System.Net.WebRequest.Create("http://fxvendor.example/checkfx/download/version.txt"), _
                  System.Net.HttpWebRequest)
        req.Timeout = 15000
        'HttpWebResponseの取得
        Dim res As System.Net.HttpWebResponse = Nothing
        Try
            ' The wait cursor is reset in Finally, so it is restored on both success and failure.
            Cursor.Current = Cursors.WaitCursor
            res = CType(req.GetResponse(), System.Net.HttpWebResponse)
            Dim enc As System.Text.Encoding = _
                          System.Text.Encoding.GetEncoding("UTF-8")
            Dim resSt As System.IO.Stream = res.GetResponseStream()
            Dim sr As New System.IO.StreamReader(resSt, enc)
            str = sr.ReadToEnd()
            sr.Close()


        Catch ex As Exception

            Select Case Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2)
                Case "ja"
                    MsgBox("接続できませんでした...", MsgBoxStyle.Critical, "CheckFX!")
                Case "zh"
                    MsgBox("无法连接...", MsgBoxStyle.Critical, "CheckFX!")
                Case Else
                    MsgBox("Connect failure...", MsgBoxStyle.Critical, "CheckFX!")
            End Select
            Exit Sub
        Finally
            If Not (res Is Nothing) Then
                res.Close()
            End If
            Cursor.Current = Cursors.Default
        End Try

        ' The reply is split on "-----": part 0 is the version, part 1 a header, and parts 2, 3
        ' and 4 the text for ja, zh and other languages.
        Dim vt() As String = Split(str, "-----")

        ' Compares against "Major.Minor" only, e.g. "1.4", so build and revision numbers are
        ' ignored.
        If Trim(Replace(vt(0), vbCrLf, "")) = My.Application.Info.Version.Major.ToString + "." + _
                                              My.Application.Info.Version.Minor.ToString Then

            Select Case Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2)
                Case "ja"
                    MsgBox("最新バージョンです!", MsgBoxStyle.Information, "CheckFX!")
                Case "zh"
                    MsgBox("最新版本的!", MsgBoxStyle.Information, "CheckFX!")
                Case Else
                    MsgBox("You're up to date!", MsgBoxStyle.Information, "CheckFX!")
            End Select
        Else

            ' A reply with fewer than five parts would throw here when the version does not match.
            If Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "ja" Then
                Version.TB_Text.Text = Replace(vt(1), vbCrLf, "") + vt(2)
            ElseIf Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "zh" Then
                Version.TB_Text.Text = Replace(vt(1), vbCrLf, "") + vt(3)
            Else
                Version.TB_Text.Text = Replace(vt(1), vbCrLf, "") + vt(4)
            End If

            Version.Show()
        End If
    End Sub

End Class
