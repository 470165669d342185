''' <summary>
''' Shows currency rates, feed headlines and a rate chart in one resizable window, reading its data
''' from text that Main keeps in its text boxes. LV_Show matches rate records against the pair list
''' in settings and colours each row by whether its first rate rose or fell. RSS_Show merges up to
''' 30 main-feed entries with up to 10 PR-feed entries, sorts them by date and fills the combo box
''' newest-first. The detail panel, the chart panel and three status labels are toggled together by
''' clicks and keys. ReView recomputes every position from the client size. Closing is always
''' cancelled and handed to Main.WindowClose.
''' </summary>
Public Class Rate

    ''ウィンドウ変更
    Private Sub Rate_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Every size and position is derived from ClientSize, so each resize recomputes the whole
        ' layout.
        ReView()
    End Sub

    Public Sub ReView()
        ' Added to each vertical position; it is zero, so the stack starts at the top edge, and a
        ' larger value would shift every control down by that amount.
        Dim t_height As Integer = 0

        '白線
        L_Line1.Width = Me.ClientSize.Width + 1
        ' The white lines are one pixel wider than the client area, so they reach past the right
        ' edge.
        L_Line1.Top = t_height

        '空白
        CB_RSS.Top = t_height
        CB_RSS.Width = Me.ClientSize.Width
        L_Line2.Width = Me.ClientSize.Width + 1
        L_Line2.Top = CB_RSS.Height + t_height

        'ITEM
        LV_Main.Width = Me.ClientSize.Width
        ' The list sits one pixel below the combo box, under L_Line2, and the panels sit one pixel
        ' lower still. For example, a combo 21 high puts the line at 21, the list at 22 and both
        ' panels at 23.
        LV_Main.Top = CB_RSS.Height + 1 + t_height
        ' Fills the height left above the status strip: a client height of 300, a top of 22 and a
        ' strip of 22 give 256.
        LV_Main.Height = Me.ClientSize.Height - LV_Main.Top - SS_Status.Height

        '内容
        ''RSS
        P_RSS.Width = Me.ClientSize.Width
        P_RSS.Top = CB_RSS.Height + 2 + t_height
        P_RSS.Height = Me.ClientSize.Height - P_RSS.Top - SS_Status.Height
        ''CHART
        PB_Chart.Width = Me.ClientSize.Width

        '詳細
        L_FeedTitle.Width = P_RSS.Width - 48
        ' The icons and both buttons take the title label's height, so they stay level with it.
        PB_CheckFX.Height = L_FeedTitle.Height
        PB_Favicon.Height = L_FeedTitle.Height
        TB_RSS.Width = P_RSS.Width - 10
        ' The text box starts 6 pixels below the title, and L_Line3 is drawn in the one-pixel gap
        ' at title height plus 5.
        TB_RSS.Top = L_FeedTitle.Height + 6
        TB_RSS.Height = P_RSS.Height - TB_RSS.Top
        L_Line3.Width = P_RSS.Width + 1
        L_Line3.Top = L_FeedTitle.Height + 5
        ' Buttons are anchored from the right edge: close at 16 pixels in, browser at 35.
        PB_Close.Left = Me.ClientSize.Width - 16
        PB_Close.Height = L_FeedTitle.Height
        PB_BRZ.Left = Me.ClientSize.Width - 35
        PB_BRZ.Height = L_FeedTitle.Height
        PB_White.Top = L_FeedTitle.Height + 6
        ' Uses TB_RSS.Top, so the white box always has the same height as the text box.
        PB_White.Height = P_RSS.Height - TB_RSS.Top

        'チャート
        P_Chart.Width = Me.ClientSize.Width
        P_Chart.Top = CB_RSS.Height + 2 + t_height
        ' Uses P_RSS.Top, which is the same value as P_Chart.Top, so both panels get equal
        ' heights.
        P_Chart.Height = Me.ClientSize.Height - P_RSS.Top - SS_Status.Height
        ' ChartShow puts these dimensions into the chart request, so the image is requested at the
        ' panel's current size.
        PB_Chart.Width = P_Chart.Width
        PB_Chart.Height = P_Chart.Height
    End Sub

    ''RSS
    Private Sub CB_RSS_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_RSS.SelectionChangeCommitted
        ' The combo box is filled only by RSS_Show, which adds only ComboItem objects.
        Dim item As ComboItem = CB_RSS.SelectedItem

        ' Picks the icon: a MainURL whose first 33 characters equal a fixed address gets the
        ' noicon picture, a MainTitle of "CheckFX!" gets the cube icon, and any other entry shows
        ' the favicon box instead.
        If Mid(item.MainURL, 1, 33) = "http://rates.example/fx/newsfeed/" Then
            PB_CheckFX.Image = My.Resources.noicon
            PB_Favicon.Visible = False
            PB_CheckFX.Visible = True
        ElseIf item.MainTitle = "CheckFX!" Then
            PB_CheckFX.Image = My.Resources.CUBE_Goldenrod.ToBitmap
            PB_Favicon.Visible = False
            PB_CheckFX.Visible = True
        Else
            PB_Favicon.Visible = True
            PB_CheckFX.Visible = False
        End If

        'タイトル書き換え
        L_FeedTitle.Text = item.MainTitle
        'ミニタイトル書き換え
        TB_RSS.Text = item.ItemBody
        'ステータス書き換え
        TSSL_FeedTime.Text = "Publication date : " & item.ItemTime
        ' Only the feed-time label stays visible, and the chart panel gives way to the detail
        ' panel.
        TSSL_Status.Visible = False
        TSSL_Chart.Visible = False
        TSSL_FeedTime.Visible = True

        P_Chart.Visible = False
        P_RSS.Visible = True
    End Sub

    ''' <summary>
    ''' Hides the detail panel and returns the status strip to the rate status label.
    ''' </summary>
    Private Sub PB_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Close.Click
        P_RSS.Visible = False
        TSSL_FeedTime.Visible = False
        TSSL_Status.Visible = True
        TSSL_Chart.Visible = False
    End Sub

    Private Sub PB_BRZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_BRZ.Click
        Dim item As ComboItem = CB_RSS.SelectedItem
        '返答がなかったら終了
        If item.ItemLink = "" Then
            Exit Sub
        End If
        If Not (item.ItemLink.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse item.ItemLink.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then
            Exit Sub
        End If
        System.Diagnostics.Process.Start(item.ItemLink)
    End Sub

    Private Sub CB_RSS_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CB_RSS.KeyUp
        ' Enter toggles the detail panel and Escape asks Main to close the window.
        Select Case e.KeyCode
            Case Keys.Enter
                ' The chart panel is hidden in both branches, so at most one panel shows after
                ' Enter.
                If (P_RSS.Visible) Then
                    P_Chart.Visible = False
                    P_RSS.Visible = False
                    TSSL_Status.Visible = True
                    TSSL_FeedTime.Visible = False
                    TSSL_Chart.Visible = False
                Else
                    TSSL_Status.Visible = False
                    TSSL_FeedTime.Visible = True
                    TSSL_Chart.Visible = False
                    P_Chart.Visible = False
                    P_RSS.Visible = True
                End If
            Case Keys.Escape
                Main.WindowClose()
        End Select
    End Sub

    Public Sub LV_Show()
        Dim i As Integer, m As Integer, j As Integer, k As Integer, p As Integer
        Dim records() As String
        Dim pair() As String
        Dim rates() As String

        ' An empty TB_Rate means no data: all six columns of every row become "-", rows turn gray
        ' and the status reads Not Connected.
        Dim rateData As String = Main.TB_Rate.Text
        If rateData = "" Then
            For i = 0 To LV_Main.Items.Count - 1
                For m = 1 To 6
                    LV_Main.Items(i).SubItems(m).Text = "-"
                Next
                LV_Main.Items(i).ForeColor = Color.Gray
                LV_Main.Items(i).BackColor = SystemColors.Window
            Next
            TSSL_Status.Text = "Not Connected"
            Exit Sub
        End If

        ' All rows are reset to dark gray before matching, and rows that find no record are turned
        ' gray afterwards.
        For m = 0 To LV_Main.Items.Count - 1
            LV_Main.Items(m).ForeColor = Color.FromArgb(40, 40, 40)
            LV_Main.Items(m).BackColor = SystemColors.Window
        Next

        ' Each S_PairList line becomes the text from its third character up to its first comma,
        ' e.g. "01USD/JPY,x" gives "USD/JPY". A line without a comma makes Mid throw. Lines are
        ' matched to list rows by position, so the two must share order and count.
        pair = Split(My.Settings.S_PairList, vbCrLf)
        For j = 0 To pair.Count - 1
            pair(j) = Mid(pair(j), 3, InStr(pair(j), ",") - 3)
        Next

        ' Records are split by "#" and fields by ",": fields 0 and 1 are joined with "/" to match
        ' the pair, fields 2 to 5 fill four rate columns, and field 7 is the change.
        records = Split(rateData, "#")
        For k = 0 To LV_Main.Items.Count - 1
            For p = 0 To records.Length - 1
                rates = Split(records(p), ",")
                If pair(k) = rates(0) & "/" & rates(1) Then
                    ' A blank or "-" first column means there is no earlier value, so no up or
                    ' down colour is applied.
                    If LV_Main.Items(k).SubItems(1).Text = "-" Or LV_Main.Items(k).SubItems(1).Text = "" Then
                        If LV_Main.Items(k).ForeColor <> Color.FromArgb(40, 40, 40) Then
                            LV_Main.Items(k).ForeColor = Color.FromArgb(40, 40, 40)
                            LV_Main.Items(k).BackColor = SystemColors.Window
                        End If
                    Else
                        ' Compares the shown first rate with the new one as Single. When equal,
                        ' Exit For leaves every column's text as it was.
                        If CSng(LV_Main.Items(k).SubItems(1).Text) = CSng(Keta(rates(2), 5)) Then
                            If LV_Main.Items(k).ForeColor <> Color.FromArgb(40, 40, 40) Then
                                LV_Main.Items(k).ForeColor = Color.FromArgb(40, 40, 40)
                                LV_Main.Items(k).BackColor = SystemColors.Window
                            End If
                            Exit For
                        ElseIf CSng(LV_Main.Items(k).SubItems(1).Text) < CSng(Keta(rates(2), 5)) Then
                            ' Colours are assigned only when ForeColor differs, so a row already
                            ' marked up or down is not repainted.
                            If LV_Main.Items(k).ForeColor <> My.Settings.S_UpTextColor Then
                                LV_Main.Items(k).ForeColor = My.Settings.S_UpTextColor
                                LV_Main.Items(k).BackColor = My.Settings.S_UpBackColor
                            End If
                        ElseIf CSng(LV_Main.Items(k).SubItems(1).Text) > CSng(Keta(rates(2), 5)) Then
                            If LV_Main.Items(k).ForeColor <> My.Settings.S_DownTextColor Then
                                LV_Main.Items(k).ForeColor = My.Settings.S_DownTextColor
                                LV_Main.Items(k).BackColor = My.Settings.S_DownBackColor
                            End If
                        End If
                    End If
                    LV_Main.Items(k).SubItems(1).Text = Keta(rates(2), 5)
                    LV_Main.Items(k).SubItems(2).Text = Keta(rates(3), 5)
                    LV_Main.Items(k).SubItems(3).Text = Keta(rates(4), 5)
                    LV_Main.Items(k).SubItems(4).Text = Keta(rates(5), 5)
                    LV_Main.Items(k).SubItems(5).Text = Change(rates(7)) & "%"

                    ' Divides the rate by 100 plus the change and multiplies by 100. Rate 110.00
                    ' with change "+1.00" gives 110 / 101 * 100 = 108.9108..., which Keta cuts to
                    ' "108.91".
                    LV_Main.Items(k).SubItems(6).Text = Keta(rates(2) / (100 + Change(rates(7))) * 100, 5)

                    Exit For
                Else
                    ' Gray marks a row only after its pair has failed to match the last record.
                    If p = records.Length - 1 Then
                        LV_Main.Items(k).ForeColor = Color.Gray
                        LV_Main.Items(k).BackColor = SystemColors.Window
                    End If
                End If
            Next
        Next
        TSSL_Status.Text = "Rate date : " & Now()
    End Sub

    Public Sub RSS_Show()
        Dim i As Integer, iii As Integer
        ' The balloon setting is copied because it is turned off below when nothing is selected.
        Dim balloonshow As Boolean = My.Settings.S_BalloonShow
        Dim RSS As String = Main.TB_RSS.Text
        Dim PR As String = Main.TB_PR.Text
        Dim k As Integer = 0
        Dim title As String
        Dim link As String
        Dim item As String
        ' Both arrays have 61 slots, enough for 30 main entries plus 10 PR entries.
        Dim items(60) As String
        Dim pubdate(60) As Date

        ' Without PR text nothing is shown; Main.T_RSS.Interval is set to 100 before leaving.
        If PR = "" Then
            Main.T_RSS.Interval = 100
            Exit Sub
        End If

        Try
            ''メインRSS
            title = HTMLConvert(RssGet(RSS, "title"))
            link = RssGet(RSS, "link")
            ' An "<items" block is consumed first because a search for "<item" would otherwise
            ' match its opening tag.
            If InStr(RSS, "items") Then
                RssNext(RSS, "items")
            End If

            For i = 1 To 30
                item = RssNext(RSS, "item")

                ' RssNext empties RSS when no further item exists. An empty feed on the first pass
                ' leaves the list untouched.
                If (i > 1 And RSS = "") = True Then
                    Exit For
                ElseIf RSS = "" Then
                    Exit Sub
                End If
                ''タイトル、リンク取得
                items(k) = title & "%<br>%" & link & "%<br>%" & HTMLConvert(RssGet(item, "title")) & _
                        "%<br>%" & RssGet(item, "link") & "%<br>%" & HTMLConvert(RssGet(item, "description"))
                ''投稿日時
                If item.Contains("pubDate") Then
                    ' Tries pubDate, then dc:date, then updated; the string is converted to Date
                    ' implicitly, so text that cannot be parsed throws into the Catch. With none
                    ' of the three, the slot keeps the default Date.
                    pubdate(k) = RssGet(item, "pubDate")
                ElseIf item.Contains("dc:date") Then
                    pubdate(k) = RssGet(item, "dc:date")
                ElseIf item.Contains("updated") Then
                    pubdate(k) = RssGet(item, "updated")
                End If
                k += 1
            Next
            Dim last As Date
            ' The date of the last main entry kept becomes the cutoff for PR entries; k is at
            ' least 1 here, because an empty feed on the first pass has already left.
            last = pubdate(k - 1)
            If k = 0 Then
                last = DateSerial(Year(Today) - 1, Month(Today), 1)
            End If
            ''PR
            title = HTMLConvert(RssGet(PR, "title"))
            link = RssGet(PR, "link")
            Dim subtitle As String = ""
            Dim sublink As String = ""
            Dim subbody As String = ""

            If InStr(PR, "items") Then
                RssNext(PR, "items")
            End If

            For i = 1 To 10
                item = RssNext(PR, "item")

                If PR = "" Then Exit For
                ''タイトル、リンク取得
                subtitle = HTMLConvert(RssGet(item, "title"))
                sublink = RssGet(item, "link")
                subbody = HTMLConvert(RssGet(item, "description"))
                ''投稿日時
                If item.Contains("pubDate") Then
                    pubdate(k) = RssGet(item, "pubDate")
                ElseIf item.Contains("dc:date") Then
                    pubdate(k) = RssGet(item, "dc:date")
                ElseIf item.Contains("updated") Then
                    pubdate(k) = RssGet(item, "updated")
                End If
                ''言語取得
                Dim category1 As String = HTMLConvert(RssNext(item, "category"))
                Dim category2 As String = HTMLConvert(RssNext(item, "category"))

                If category2 = "en" Then
                    If Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "ja" Then
                        GoTo NextItem
                    End If
                ElseIf category2 = "ja" Then
                    If Not Mid(Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "ja" Then
                        GoTo NextItem
                    End If
                End If

                ''カテゴライズ
                If category1 = "広告" Then
                Else
                    ' Entries are joined with "%<br>%", which is later split apart again, so that
                    ' marker must not occur inside a title, link or body. An entry whose first
                    ' category equals the literal above is left unstored.
                    items(k) = "CheckFX!" & "%<br>%" & link & "%<br>%" & subtitle & "%<br>%" & sublink & "%<br>%" & subbody
                    ' An entry older than the cutoff ends the loop without incrementing k, so it
                    ' is dropped by the ReDim below; skipped entries are likewise overwritten by
                    ' the next one.
                    If pubdate(k) < last Then
                        Exit For
                    Else
                        k += 1
                    End If
                End If

NextItem:
            Next
            ' Trims both arrays to k entries, then Array.Sort orders the dates ascending and moves
            ' items in step, so index k-1 is the newest entry.
            ReDim Preserve items(k - 1)
            ReDim Preserve pubdate(k - 1)
            Array.Sort(pubdate, items)

            ''表示
            If CB_RSS.Items.Count >= 1 Then
                Dim newestTexts() As String
                newestTexts = Split(items(k - 1), "%<br>%")
                If CB_RSS.Items(0).ToString = Format(pubdate(k - 1), "HH:mm") + " - " + newestTexts(2) Then
                    Exit Sub
                End If
            End If

            ' With no current selection the balloon is suppressed.
            If CB_RSS.SelectedIndex < 0 Then
                balloonshow = False
            End If

            CB_RSS.Items.Clear()
            Dim feedtext() As String
            ' Fills from newest to oldest, and only the newest entry raises a balloon, shown with
            ' a timeout of 10000.
            For iii = k - 1 To 0 Step -1
                feedtext = Split(items(iii), "%<br>%")
                CB_RSS.Items.Add(New ComboItem(feedtext(2), feedtext(3), feedtext(4), pubdate(iii), feedtext(0), feedtext(1)))
                If iii = k - 1 And balloonshow Then
                    Main.TaskMenu.ShowBalloonTip(10000, feedtext(0), pubdate(iii) & vbCrLf & feedtext(2), ToolTipIcon.None)
                End If
            Next

            ''表示
            Dim newest As ComboItem
            ' Setting SelectedIndex in code does not raise SelectionChangeCommitted, so the icons
            ' stay as they were and only the title, body and time are copied here.
            CB_RSS.SelectedIndex = 0
            newest = CB_RSS.SelectedItem
            L_FeedTitle.Text = newest.MainTitle
            TB_RSS.Text = newest.ItemBody
            TSSL_FeedTime.Text = "Publication date : " & newest.ItemTime
        Catch ex As Exception
            ' Any failure, such as an unparseable date, is reported in a critical message box
            ' instead of propagating.
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Public Sub ChartShow()
        ' The status shows the loading image until PB_Chart_LoadCompleted replaces it.
        PB_Chart.ImageLocation = ""
        TSSL_Chart.Text = "Chart date : "
        P_Chart.Visible = True
        TSSL_Chart.Image = My.Resources._21
        Dim pair() As String = Split(My.Settings.S_PairList, vbCrLf)
        ' Needs a selected row; its index picks the matching S_PairList line.
        Dim selectedPair As String() = Split(pair(LV_Main.SelectedItems.Item(0).Index), ",")
        Dim list() As String = Split(Main.TB_PairList.Text, vbCrLf)
        Dim item() As String
        Dim chartUrl As String = ""
        For j = 0 To list.Count - 1
            item = Split(list(j), ",")
            ' A TB_PairList line matches when its third field equals the pair's first field minus
            ' two leading characters, and its fourth field is the chart URL. With no match the URL
            ' stays empty.
            If item(2) = Mid(selectedPair(0), 3) Then
                chartUrl = item(3)
                Exit For
            End If
        Next
        ' The size is appended with "&", so chartUrl already carries a query; a 300 by 200 box
        ' gives "&width=300&height=185".
        PB_Chart.LoadAsync(chartUrl & "&width=" & PB_Chart.Width & "&height=" & PB_Chart.Height - 15)
    End Sub

    Private Sub PB_Chart_LoadCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles PB_Chart.LoadCompleted
        TSSL_Chart.Image = My.Resources.result1
        ' A null Image after loading is shown as Not Connected, otherwise the current time.
        If PB_Chart.Image Is Nothing Then
            TSSL_Chart.Text = "Not Connected"
        Else
            TSSL_Chart.Text = "Chart date : " & Now()
        End If
    End Sub

    ''' <summary>
    ''' RSS is ByRef and is left holding only the text after the closing tag. Example:
    ''' "&lt;a&gt;&lt;title x=1&gt;Hi&lt;/title&gt;&lt;b&gt;" with "title" returns "Hi" and leaves
    ''' "&lt;b&gt;".
    ''' </summary>
    Public Function RssNext(ByRef RSS As String, ByVal tagName As String) As String
        Dim itm As String
        Try
            ' Emptying RSS when the tag name is absent is what ends the item loops in RSS_Show.
            If Not RSS.Contains(tagName) Then
                RSS = ""
                itm = ""
                Return itm
            End If
            ' Starts at "<tagName", skips past the next ">" so attributes drop out, then takes text
            ' up to "</tagName".
            RSS = Strings.Right(RSS, Len(RSS) - InStr(RSS, "<" & tagName) + 1)
            RSS = Strings.Right(RSS, Len(RSS) - RSS.IndexOf(">") - 1)
            ' With no closing tag IndexOf gives -1, Left throws, and the Catch empties both
            ' values.
            itm = Strings.Left(RSS, RSS.IndexOf("</" & tagName))
            RSS = Mid(RSS, InStr(RSS, "</" & tagName & ">") + Len(tagName) + 3)
        Catch
            RSS = ""
            itm = ""
        End Try
        Return itm
    End Function

    ''' <summary>
    ''' Same extraction as RssNext without consuming input.
    ''' </summary>
    Public Function RssGet(ByVal RSS As String, ByVal tagName As String) As String
        ' Works on its own copy, so repeated calls on one text always return the first occurrence.
        Dim itm As String
        Try
            If Not RSS.Contains(tagName) Then
                itm = ""
                Return itm
            End If
            RSS = Strings.Right(RSS, Len(RSS) - InStr(RSS, "<" & tagName) + 1)
            RSS = Strings.Right(RSS, Len(RSS) - RSS.IndexOf(">") - 1)
            itm = Strings.Left(RSS, RSS.IndexOf("</" & tagName))
        Catch
            itm = ""
        End Try
        Return itm
    End Function

    ''' <summary>
    ''' Example: "a&lt;img src=x&gt;b" with "img" gives "ab". A text without "&lt;tagName" gives -1
    ''' to Remove, which throws.
    ''' </summary>
    Public Function RssRemove(ByVal RSS As String, ByVal tagName As String) As String
        ' Removes from "<tagName" through the next ">". With tagName empty it removes the first tag
        ' of any kind. A "<" with no later ">" makes Remove throw.
        Dim itm As String = RSS.Remove(RSS.IndexOf("<" & tagName), RSS.IndexOf(">", RSS.IndexOf("<" & tagName)) - RSS.IndexOf("<" & tagName) + 1)
        Return itm
    End Function


    Public Function HTMLConvert(ByVal HTML As String) As String
        If Not HTML = "" Then
            ' Image tags are removed before entity decoding, so only literal "<img " tags are
            ' affected.
            Do While HTML.Contains("<img ")
                HTML = RssRemove(HTML, "img")
            Loop
        End If

        HTML = Replace(HTML, "<![CDATA[", "")
        HTML = Replace(HTML, "]]>", "")
        ' Raw line breaks are dropped before break and paragraph tags become CRLF, so only
        ' markup-driven breaks survive.
        HTML = Replace(HTML, vbLf, "")
        HTML = Replace(HTML, vbCr, "")
        HTML = Replace(HTML, "<br>", vbCrLf)
        HTML = Replace(HTML, "<br />", vbCrLf)
        HTML = Replace(HTML, "<br/>", vbCrLf)
        HTML = Replace(HTML, "</div>", vbCrLf)
        HTML = Replace(HTML, "<p>", vbCrLf)
        HTML = Replace(HTML, "</p>", vbCrLf + vbCrLf)
        ' Decoding "&amp;" twice turns a double-escaped "&amp;amp;" into "&"; it also runs before
        ' "&lt;", so "&amp;lt;" ends up as "<".
        HTML = Replace(HTML, "&amp;", "&")
        HTML = Replace(HTML, "&amp;", "&")
        HTML = Replace(HTML, "&lt;", "<")
        HTML = Replace(HTML, "&yen;", "\")
        HTML = Replace(HTML, "&gt;", ">")
        HTML = Replace(HTML, "&apos;", "'")
        HTML = Replace(HTML, "&rsquo;", "'")
        HTML = Replace(HTML, "&quot;", """")
        HTML = Replace(HTML, "&nbsp;", " ")
        HTML = Replace(HTML, "&ensp;", " ")
        HTML = Replace(HTML, "&emsp;", ChrW(&H2003))
        HTML = Replace(HTML, "&thinsp;", " ")
        HTML = Replace(HTML, "&hellip;", "…")
        HTML = Replace(HTML, "&middot;", "･")
        HTML = Replace(HTML, "&larr;", "←")
        HTML = Replace(HTML, "&uarr;", "↑")
        HTML = Replace(HTML, "&rarr;", "→")
        HTML = Replace(HTML, "&darr;", "↓")
        HTML = Replace(HTML, "&#8230;", "…")
        HTML = Replace(HTML, "&#8212;", "—")
        HTML = Replace(HTML, "&#160;", " ")
        HTML = Replace(HTML, "&#039;", "'")
        If Not HTML = "" Then
            ' Runs after entity decoding, so a "<" from "&lt;" is removed along with text up to
            ' the next ">"; one with no later ">" is kept.
            Do While HTML.Contains("<") AndAlso HTML.IndexOf(">", HTML.IndexOf("<")) >= 0
                HTML = RssRemove(HTML, "")
            Loop
            ' Three or more consecutive CRLFs are collapsed to two until none remain.
            Do While HTML.Contains(vbCrLf + vbCrLf + vbCrLf)
                HTML = Replace(HTML, vbCrLf + vbCrLf + vbCrLf, vbCrLf + vbCrLf)
            Loop
            Do While Mid(HTML, 1, 2) = vbCrLf
                HTML = Mid(HTML, 3)
            Loop
            ' Each pass drops a trailing CRLF and trailing spaces, so mixed endings like "x \r\n"
            ' reduce to "x".
            Do While Strings.Right(HTML, 2) = vbCrLf
                HTML = RTrim(Mid(HTML, 1, Len(HTML) - 2))
            Loop
        End If
        Return HTML
    End Function

    ''' <summary>
    ''' Appends "." if absent, pads with four zeros and keeps the first six characters, dropping a
    ''' final "."; digits are cut, not rounded. "110.123456" gives "110.12", "1.2" gives "1.2000",
    ''' "12345" gives "12345".
    ''' </summary>
    Public Function Keta(ByVal rate As String, ByVal k As Integer) As String
        If Not (rate.Contains(".")) Then
            rate = rate + "."
        End If

        rate = rate + "0000"
        rate = Strings.Left(rate, 6)

        If Strings.Right(rate, 1) = "." Then
            rate = Strings.Left(rate, 5)
        End If

        Return rate
    End Function

    ''' <summary>
    ''' Removes "%", prefixes "+" unless already negative, pads to two decimals and keeps five
    ''' characters: "0.5%" gives "+0.50", "-1.234" gives "-1.23", "12" gives "+12.0". LV_Show also
    ''' uses the result in arithmetic.
    ''' </summary>
    Public Function Change(ByVal chg As String) As String

        chg = Replace(chg, "%", "")

        If Not Strings.Left(chg, 1) = "-" Then
            chg = "+" + chg
        End If

        If Not (chg.Contains(".")) Then
            chg = chg + "."
        End If

        chg = chg + "00"
        Change = Strings.Left(chg, 5)

    End Function

    Public Function UpdateGMT(ByVal time As String) As String
        If time.Contains("PM") Then
            ' Adds 12 to a PM hour below 12: "03:15:00 PM" gives "15:15:00", "12:30:00 PM" gives
            ' "12:30:00". Input must start with a two-digit hour.
            Return CInt(Strings.Left(time, 2)) Mod 12 + 12 & Mid(time, 3, 6)
        ElseIf time.Contains("AM") And Strings.Left(time, 2) = "12" Then
            ' The midnight hour: "12:05:00 AM" gives "00:05:00".
            Return "00" & Mid(time, 3, 6)
        Else
            ' Otherwise the first eight characters are returned, so "09:30:00 AM" gives "09:30:00"
            ' and a 24-hour "09:30:00" passes unchanged.
            Return Strings.Left(time, 8)
        End If
    End Function

    Private Sub Rate_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        ' With S_ShowWay 1 the widget closes on losing focus; the tick count is stored in
        ' Main.autoHideTick first.
        If My.Settings.S_ShowWay = 1 Then
            Main.autoHideTick = Main.GetTickCount
            Main.WindowClose()
        End If
    End Sub

    Private Sub L_FeedTitle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles L_FeedTitle.Click
        Dim item As ComboItem = CB_RSS.SelectedItem
        '返答がなかったら終了
        If item.MainURL = "" Then
            Exit Sub
        End If
        If Not (item.MainURL.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse item.MainURL.StartsWith("https://", StringComparison.OrdinalIgnoreCase)) Then
            Exit Sub
        End If
        System.Diagnostics.Process.Start(item.MainURL)
    End Sub

    Private Sub LV_Main_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Main.DoubleClick
        ' Loads the chart and starts Main.T_Chart with an interval of 60000; PB_Chart_Click stops
        ' it again.
        ChartShow()
        Main.T_Chart.Interval = 60000
        Main.T_Chart.Start()
        TSSL_Status.Visible = False
        TSSL_FeedTime.Visible = False
        TSSL_Chart.Visible = True
    End Sub

    ''' <summary>
    ''' Friend, so other code can call it directly to hide the chart and stop its timer.
    ''' </summary>
    Friend Sub PB_Chart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB_Chart.Click
        Main.T_Chart.Stop()
        P_Chart.Visible = False
        TSSL_FeedTime.Visible = False
        TSSL_Status.Visible = True
        TSSL_Chart.Visible = False
    End Sub

    Private Sub LV_Main_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LV_Main.KeyUp
        Select Case e.KeyCode
            Case Keys.Enter
                If LV_Main.SelectedItems.Count = 0 Then
                    Exit Sub
                End If
                ' Enter with a selection either opens the chart through the double-click handler,
                ' passing Nothing for both arguments, or hides the open chart panel.
                If Not P_Chart.Visible Then
                    LV_Main_DoubleClick(Nothing, Nothing)
                Else
                    P_Chart.Visible = False
                    TSSL_FeedTime.Visible = False
                    TSSL_Status.Visible = True
                    TSSL_Chart.Visible = False
                End If
            Case Keys.Escape
                Main.WindowClose()
        End Select
    End Sub

    Private Sub TSSL_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSSL_Setting.Click
        Setting.Show()
        Setting.TopMost = True
        ' Setting TopMost and clearing it again brings the settings window to the front without
        ' keeping it above other windows.
        Setting.TopMost = False
    End Sub

    Private Sub Rate_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Main.WindowClose()
        ' Closing is always cancelled, so this form stays alive and Main.WindowClose decides what
        ' happens to it.
        e.Cancel = True
    End Sub
End Class
