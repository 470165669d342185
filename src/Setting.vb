' Runs the settings dialog, which loads the quote pairs, refresh intervals, fonts, colours, feed
' history and start-up option from My.Settings into its controls. The user moves pairs between
' three hidden per-group lists and an ordered shown list, LV_Yes. On OK the form test-reads a
' newly entered feed, writes everything back to My.Settings and pushes the changes into Rate and
' Main, restarting their timers and workers. Load, BT_OK_Click and PairListFormat share one
' pair-list text format: a shown flag, a group digit, the code, a comma, then the name. The
' selection handlers allow at most one selection at a time across the lists and LV_Yes.
Imports Microsoft.Win32
Imports System.Net

Public Class Setting

    Private Sub Setting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Each saved line is parsed by position. For "11ABC,Foo" the comma is at 6, so the code is
        ' Mid(line, 3, 3) = "ABC" and the name is Mid(line, 7) = "Foo". An empty setting splits to
        ' one empty line, which matches neither flag and is skipped.
        Dim savedLines() As String = Split(My.Settings.S_PairList, vbCrLf)
        ' This counter is Byte, so the saved list and the master list must stay at or below 256 entries.
        Dim i As Byte
        Dim shownFlag As String
        For i = 0 To savedLines.Count - 1
            ' Flag "0" sends the pair to the hidden list of its group (1 currencies, 2
            ' commodities, 3 indices). Flag "1" appends it to LV_Yes, so the saved order becomes
            ' the display order.
            shownFlag = Mid(savedLines(i), 1, 1)
            If shownFlag = "0" Then
                Select Case Mid(savedLines(i), 2, 1)
                    Case 1
                        LB_NoCurrencies.Items.Add(New ListItem(Mid(savedLines(i), InStr(savedLines(i), ",") + 1), Mid(savedLines(i), 3, InStr(savedLines(i), ",") - 3)))
                    Case 2
                        LB_NoCommodities.Items.Add(New ListItem(Mid(savedLines(i), InStr(savedLines(i), ",") + 1), Mid(savedLines(i), 3, InStr(savedLines(i), ",") - 3)))
                    Case 3
                        LB_NoIndices.Items.Add(New ListItem(Mid(savedLines(i), InStr(savedLines(i), ",") + 1), Mid(savedLines(i), 3, InStr(savedLines(i), ",") - 3)))
                End Select
            ElseIf shownFlag = "1" Then
                ' LV_Yes columns are name, code and group digit. The other handlers read the code
                ' from SubItems(1) and the group from SubItems(2).
                LV_Yes.Items.Add(New ListViewItem(New String() {Mid(savedLines(i), InStr(savedLines(i), ",") + 1), Mid(savedLines(i), 3, InStr(savedLines(i), ",") - 3), Mid(savedLines(i), 2, 1)}))
            End If
        Next

        ' Master lines are comma-separated, with field 1 the group, field 2 the code, field 6 the
        ' name for a "ja" UI culture and field 7 the name for any other culture. Any master pair
        ' not yet in the saved list is added as hidden, so new pairs appear without being shown.
        Dim masterLines() As String = Split(Main.TB_PairList.Text, vbCrLf)
        Dim fields() As String
        Dim h As Integer
        Dim j As Integer
        Dim found As Boolean
        For i = 0 To masterLines.Count - 1

            fields = Split(masterLines(i), ",")
            ' found must be reset for each line, because the same flag is reused by the
            ' shown-list check and the hidden-list check.
            found = False
            ' The shown list is matched by code alone, across all groups.
            For h = 0 To LV_Yes.Items.Count - 1
                If LV_Yes.Items.Item(h).SubItems(1).Text = fields(2) Then
                    found = True
                    Exit For
                End If
            Next
            If found = True Then
                Continue For
            End If

            ' Each case first checks only its own group's hidden list, so a pair loaded from the
            ' saved list is not added twice.
            Select Case fields(1)
                Case "1"
                    For j = 0 To LB_NoCurrencies.Items.Count - 1
                        If CType(LB_NoCurrencies.Items(j), ListItem).ItemCode = fields(2) Then
                            found = True
                            Exit For
                        End If
                    Next
                    If found = True Then
                        Continue For
                    End If
                    ' Only the first two letters of the culture name are compared, so "ja-JP"
                    ' selects field 6 and "en-US" selects field 7.
                    If Mid(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "ja" Then
                        LB_NoCurrencies.Items.Add(New ListItem(fields(6), fields(2)))
                    Else
                        LB_NoCurrencies.Items.Add(New ListItem(fields(7), fields(2)))
                    End If
                Case "2"
                    For j = 0 To LB_NoCommodities.Items.Count - 1
                        If CType(LB_NoCommodities.Items(j), ListItem).ItemCode = fields(2) Then
                            found = True
                            Exit For
                        End If
                    Next
                    If found = True Then
                        Continue For
                    End If
                    If Mid(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "ja" Then
                        LB_NoCommodities.Items.Add(New ListItem(fields(6), fields(2)))
                    Else
                        LB_NoCommodities.Items.Add(New ListItem(fields(7), fields(2)))
                    End If
                Case "3"
                    For j = 0 To LB_NoIndices.Items.Count - 1
                        If CType(LB_NoIndices.Items(j), ListItem).ItemCode = fields(2) Then
                            found = True
                            Exit For
                        End If
                    Next
                    If found = True Then
                        Continue For
                    End If
                    If Mid(System.Threading.Thread.CurrentThread.CurrentUICulture.Name, 1, 2) = "ja" Then
                        LB_NoIndices.Items.Add(New ListItem(fields(6), fields(2)))
                    Else
                        LB_NoIndices.Items.Add(New ListItem(fields(7), fields(2)))
                    End If
            End Select
        Next


        ' S_ShowWay 0, 1 and 2 map to the three show-mode radio buttons. Any other value leaves
        ' all three as the designer set them.
        NUD_Seconds.Value = My.Settings.S_RateReload
        Select Case My.Settings.S_ShowWay
            Case 0
                RB_ShowYes.Checked = True
            Case 1
                RB_ShowClose.Checked = True
            Case 2
                RB_ShowNo.Checked = True
        End Select
        ' Opacity is stored as a fraction and shown as a percentage, so 0.85 displays as 85.
        ' BT_OK_Click divides by 100 again.
        NUD_Opacity.Value = My.Settings.S_Opacity * 100


        FontDialog.Font = My.Settings.S_DefaultFont
        ' The summary text is built as "Name, 12pt[, Bold][, Italic]" from the rounded point size.
        ' The three font buttons rebuild it the same way.
        TB_Font.Text = My.Settings.S_DefaultFont.Name & ", " & Math.Round(My.Settings.S_DefaultFont.SizeInPoints) & "pt"
        If My.Settings.S_DefaultFont.Bold Then
            TB_Font.Text &= ", Bold"
        End If
        If My.Settings.S_DefaultFont.Italic Then
            TB_Font.Text &= ", Italic"
        End If
        RateFontDialog.Font = My.Settings.S_RateFont
        TB_RateFont.Text = My.Settings.S_RateFont.Name & ", " & Math.Round(My.Settings.S_RateFont.SizeInPoints) & "pt"
        If My.Settings.S_RateFont.Bold Then
            TB_RateFont.Text &= ", Bold"
        End If
        If My.Settings.S_RateFont.Italic Then
            TB_RateFont.Text &= ", Italic"
        End If
        RSSFontDialog.Font = My.Settings.S_RSSFont
        TB_RSSFont.Text = My.Settings.S_RSSFont.Name & ", " & Math.Round(My.Settings.S_RSSFont.SizeInPoints) & "pt"
        If My.Settings.S_RSSFont.Bold Then
            TB_RSSFont.Text &= ", Bold"
        End If
        If My.Settings.S_RSSFont.Italic Then
            TB_RSSFont.Text &= ", Italic"
        End If

        ' Each colour is held in a text box's BackColor, and BT_OK_Click saves it from there.
        TB_UpText.BackColor = My.Settings.S_UpTextColor
        TB_UpBack.BackColor = My.Settings.S_UpBackColor
        TB_DownText.BackColor = My.Settings.S_DownTextColor
        TB_DownBack.BackColor = My.Settings.S_DownBackColor

        ' S_RSSUrl is a comma-joined history with the current feed first. Empty entries are left
        ' out of the drop-down. urls(0) always exists, because Split of an empty string returns
        ' one empty element.
        Dim urls() As String = Split(My.Settings.S_RSSUrl, ",")

        ' The drop-down gets every non-empty history entry, but the edit text is set to urls(0)
        ' even when it is empty, which clears the feed.
        For n As Integer = 0 To urls.Count - 1
            If Not urls(n) = "" Then
                CB_RSSUrl.Items.Add(urls(n))
            End If
        Next

        CB_RSSUrl.Text = urls(0)

        NUD_RSSReload.Value = My.Settings.S_RSSReload
        RB_BalloonYes.Checked = My.Settings.S_BalloonShow

        ' The per-user Run key is opened writable. Any non-empty value under the product name
        ' counts as start-up enabled.
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                "Software\Microsoft\Windows\CurrentVersion\Run", True)

        If Not RegKey.GetValue(Application.ProductName) = "" Then
            RB_RunYes.Checked = True
        Else
            RB_RunNo.Checked = True
        End If
        RegKey.Close()

        ' Setting index 0 raises CB_Group_SelectedIndexChanged, which shows the currency list and
        ' hides the other two.
        CB_Group.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The CB_Group index picks the visible hidden list, and the group digit stored in LV_Yes is
    ''' that index plus one. Without a selection in that list nothing happens.
    ''' </summary>
    Private Sub BT_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Add.Click

        Dim currencyItem As ListItem
        Dim commodityItem As ListItem
        Dim indexItem As ListItem

        Select Case CB_Group.SelectedIndex
            Case 0
                If LB_NoCurrencies.SelectedIndex = -1 Then
                    Exit Sub
                End If
                currencyItem = LB_NoCurrencies.SelectedItem
                ' The new row goes to the end of LV_Yes and its source entry is removed, so a pair
                ' is never in both places.
                LV_Yes.Items.Add(New ListViewItem(New String() {currencyItem.ItemName, currencyItem.ItemCode, 1}))
                LB_NoCurrencies.Items.RemoveAt(LB_NoCurrencies.SelectedIndex)
            Case 1
                If LB_NoCommodities.SelectedIndex = -1 Then
                    Exit Sub
                End If
                commodityItem = LB_NoCommodities.SelectedItem
                LV_Yes.Items.Add(New ListViewItem(New String() {commodityItem.ItemName, commodityItem.ItemCode, 2}))
                LB_NoCommodities.Items.RemoveAt(LB_NoCommodities.SelectedIndex)
            Case 2
                If LB_NoIndices.SelectedIndex = -1 Then
                    Exit Sub
                End If
                indexItem = LB_NoIndices.SelectedItem
                LV_Yes.Items.Add(New ListViewItem(New String() {indexItem.ItemName, indexItem.ItemCode, 3}))
                LB_NoIndices.Items.RemoveAt(LB_NoIndices.SelectedIndex)
        End Select

        ' Selecting, focusing and scrolling to the new last row lets Up and Down act on it at
        ' once.
        LV_Yes.Items(LV_Yes.Items.Count - 1).Selected = True
        LV_Yes.Items(LV_Yes.Items.Count - 1).Focused = True
        LV_Yes.Items(LV_Yes.Items.Count - 1).EnsureVisible()
        LV_Yes.Focus()

    End Sub
    ''' <summary>
    ''' Reverses BT_Add_Click for the first selected row: the row leaves LV_Yes and returns to the
    ''' end of its group's hidden list.
    ''' </summary>
    Private Sub BT_Del_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Del.Click

        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Dim removed As ListViewItem
        ' The row object is kept after Remove so its three columns can still be read.
        removed = LV_Yes.SelectedItems(0)
        LV_Yes.SelectedItems(0).Remove()
        ' The group digit gives the list index, for example "2" gives 1 for commodities. The group
        ' is switched before the item is added because the group change clears every list box
        ' selection; done afterwards, that would undo the selection made below.
        CB_Group.SelectedIndex = removed.SubItems(2).Text - 1
        Select Case removed.SubItems(2).Text
            Case 1
                LB_NoCurrencies.Items.Add(New ListItem(removed.SubItems(0).Text, removed.SubItems(1).Text))
                LB_NoCurrencies.Text = removed.SubItems(1).Text
            Case 2
                LB_NoCommodities.Items.Add(New ListItem(removed.SubItems(0).Text, removed.SubItems(1).Text))
                LB_NoCommodities.Text = removed.SubItems(1).Text
            Case 3
                LB_NoIndices.Items.Add(New ListItem(removed.SubItems(0).Text, removed.SubItems(1).Text))
                LB_NoIndices.Text = removed.SubItems(1).Text
        End Select

    End Sub
    ''' <summary>
    ''' Moves the selected row one place up by removing it and inserting it again at index minus
    ''' one. At the top it only refocuses the list.
    ''' </summary>
    Private Sub BT_Up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Up.Click

        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If LV_Yes.SelectedItems(0).Index = 0 Then
            LV_Yes.Focus()
            Exit Sub
        End If

        ' The target index is taken before Remove, which shifts the indices of the rows after it.
        Dim newIndex As Integer = LV_Yes.SelectedItems(0).Index - 1
        Dim moved As ListViewItem = LV_Yes.SelectedItems(0)


        LV_Yes.Items.Remove(moved)
        LV_Yes.Items.Insert(newIndex, moved)

        LV_Yes.Items(newIndex).Selected = True
        LV_Yes.Items(newIndex).Focused = True
        LV_Yes.Items(newIndex).EnsureVisible()
        LV_Yes.Focus()

    End Sub
    ''' <summary>
    ''' Mirror of BT_Up_Click. The last row stays where it is, and any other row is reinserted one
    ''' place lower.
    ''' </summary>
    Private Sub BT_DW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_DW.Click

        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        If LV_Yes.SelectedItems(0).Index = LV_Yes.Items.Count - 1 Then
            LV_Yes.Focus()
            Exit Sub
        End If

        Dim newIndex As Integer = LV_Yes.SelectedItems(0).Index + 1
        Dim moved As ListViewItem = LV_Yes.SelectedItems(0)


        LV_Yes.Items.Remove(moved)
        LV_Yes.Items.Insert(newIndex, moved)

        LV_Yes.Items(newIndex).Selected = True
        LV_Yes.Items(newIndex).Focused = True
        LV_Yes.Items(newIndex).EnsureVisible()
        LV_Yes.Focus()

    End Sub

    ''' <summary>
    ''' Validates, saves and applies the settings. An empty shown list or an unreadable new feed
    ''' stops it before anything is written, leaving the form open.
    ''' </summary>
    Private Sub BT_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BT_OK.Click

        If LV_Yes.Items.Count = 0 Then
            MsgBox("表示ペアを選択してください。", MsgBoxStyle.Critical)
            Exit Sub
        End If

        Dim i As Integer
        ' The feed is tested only when the text is non-empty and differs from the current feed,
        ' which is the first entry of the saved history.
        Dim RSS() As String = Split(My.Settings.S_RSSUrl, ",")
        If CB_RSSUrl.Text <> "" And RSS(0) <> CB_RSSUrl.Text Then


            Try
                Dim webReq As HttpWebRequest = _
                    CType(WebRequest.Create(CB_RSSUrl.Text), HttpWebRequest)

                ' The request times out after 4000 ms, and the body is decoded as UTF-8 whatever
                ' the response declares.
                webReq.Timeout = 4000

                Dim webRes As HttpWebResponse = CType(webReq.GetResponse(), HttpWebResponse)

                Dim encode As System.Text.Encoding = System.Text.Encoding.GetEncoding("UTF-8")
                Dim resStream As System.IO.Stream = webRes.GetResponseStream()
                Dim sr As New System.IO.StreamReader(resStream, encode)
                Dim result As String = sr.ReadToEnd()
                sr.Close()

                Dim feedTitle As String = ""
                Dim item As String = ""

                Dim Title As String = ""
                Dim Link As String = ""
                Dim Desc As String = ""
                Dim Day As Date

                ' The parsed titles, links, descriptions and dates are discarded. The pass exists
                ' so that any failure while fetching or parsing lands in the Catch and rejects the
                ' URL.
                feedTitle = Rate.RssGet(result, "title")
                If InStr(result, "items") Then
                    Rate.RssNext(result, "items")
                End If
                ' At most 100 items are read. After the first pass the loop ends once result is
                ' empty.
                For i = 1 To 100
                    item = Rate.RssNext(result, "item")
                    If i > 1 And result = "" Then
                        Exit For
                    End If
                    Title = Rate.RssGet(item, "title")
                    Link = Rate.RssGet(item, "link")
                    Desc = Rate.RssGet(item, "description")
                    ' An item's date is taken from pubDate, dc:date or updated, in that order.
                    ' With none of these tags, assigning "error" to a Date fails conversion, so
                    ' the Catch rejects the feed.
                    If item.Contains("pubDate") Then
                        Day = Rate.RssGet(item, "pubDate")
                    ElseIf item.Contains("dc:date") Then
                        Day = Rate.RssGet(item, "dc:date")
                    ElseIf item.Contains("updated") Then
                        Day = Rate.RssGet(item, "updated")
                    Else
                        Day = "error"
                    End If

                Next


            Catch
                ' Switches to tab 2 and selects the URL text so the user can correct it. Nothing
                ' has been saved at this point.
                MsgBox("Feedを読み込めませんでした。", MsgBoxStyle.OkOnly)
                TAB_Main.SelectedIndex = 2
                CB_RSSUrl.SelectAll()
                CB_RSSUrl.Focus()
                Exit Sub
            End Try
        End If

        ' The form is hidden before the slower saving and network work, and is closed at the end.
        Visible = False

        My.Settings.S_RateReload = NUD_Seconds.Value
        My.Settings.S_Opacity = NUD_Opacity.Value / 100

        If RB_ShowYes.Checked Then
            My.Settings.S_ShowWay = 0
        ElseIf RB_ShowClose.Checked Then
            My.Settings.S_ShowWay = 1
        Else
            My.Settings.S_ShowWay = 2
        End If

        ' With start-up enabled, the executable path is written under the product name. Otherwise
        ' an existing value is deleted, and an absent one is left alone.
        Dim RegKey As Microsoft.Win32.RegistryKey
        RegKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey( _
                "Software\Microsoft\Windows\CurrentVersion\Run", True)

        If RB_RunYes.Checked Then
            RegKey.SetValue(Application.ProductName, Application.ExecutablePath)
        ElseIf Not RegKey.GetValue(Application.ProductName) = "" Then
            RegKey.DeleteValue(Application.ProductName)
        End If

        RegKey.Close()

        ' Rebuilds the pair list in the format Load parses. Shown rows come first in LV_Yes order,
        ' e.g. "11ABC,Foo", then hidden currencies, commodities and indices, e.g. "02XYZ,Bar".
        ' Each entry is prefixed with a line break.
        Dim pairList As String = ""
        For i = 0 To LV_Yes.Items.Count - 1
            pairList &= vbCrLf & "1" & LV_Yes.Items(i).SubItems(2).Text & LV_Yes.Items(i).SubItems(1).Text & "," & LV_Yes.Items(i).Text
        Next

        For i = 0 To LB_NoCurrencies.Items.Count - 1
            Dim hidden As ListItem = LB_NoCurrencies.Items(i)
            pairList &= vbCrLf & "01" & hidden.ItemCode & "," & hidden.ItemName
        Next
        For i = 0 To LB_NoCommodities.Items.Count - 1
            Dim hidden As ListItem = LB_NoCommodities.Items(i)
            pairList &= vbCrLf & "02" & hidden.ItemCode & "," & hidden.ItemName
        Next
        For i = 0 To LB_NoIndices.Items.Count - 1
            Dim hidden As ListItem = LB_NoIndices.Items(i)
            pairList &= vbCrLf & "03" & hidden.ItemCode & "," & hidden.ItemName
        Next

        ' Strips the leading line break added by the first entry, so Load does not see an empty
        ' first line.
        While Mid(pairList, 1, 2) = vbCrLf
            pairList = Trim(Mid(pairList, 3))
        End While

        ' Rate's list is rebuilt only when the pair list has changed, so an unchanged list keeps
        ' its displayed rates.
        If My.Settings.S_PairList <> pairList Then

            ' The open chart rests on the selected row, so it closes with the old rows.
            Rate.PB_Chart_Click(Nothing, Nothing)
            Rate.LV_Main.Items.Clear()
            For i = 0 To LV_Yes.Items.Count - 1
                Rate.LV_Main.Items.Add(LV_Yes.Items(i).SubItems(0).Text)
                ' Each new row gets six "-" placeholders for its rate columns until fresh data
                ' arrives.
                Rate.LV_Main.Items(i).SubItems.AddRange(New String() {"-", "-", "-", "-", "-", "-"})
            Next

            My.Settings.S_PairList = pairList

        End If

        My.Settings.S_DefaultFont = FontDialog.Font
        My.Settings.S_RateFont = RateFontDialog.Font
        My.Settings.S_RSSFont = RSSFontDialog.Font

        ' The feed history is rebuilt with the current text first, then the other drop-down
        ' entries. For example, text "b" with items {a, b} gives "b,a". Load treats the first
        ' entry as the current feed.
        Dim history As String = CB_RSSUrl.Text
        For i = 0 To CB_RSSUrl.Items.Count - 1
            If Not CB_RSSUrl.Text = CB_RSSUrl.Items(i).ToString Then
                history &= "," & CB_RSSUrl.Items(i).ToString
            End If
        Next

        My.Settings.S_RSSUrl = history
        My.Settings.S_RSSReload = NUD_RSSReload.Value

        My.Settings.S_UpTextColor = TB_UpText.BackColor
        My.Settings.S_UpBackColor = TB_UpBack.BackColor
        My.Settings.S_DownTextColor = TB_DownText.BackColor
        My.Settings.S_DownBackColor = TB_DownBack.BackColor

        My.Settings.S_BalloonShow = RB_BalloonYes.Checked

        ' Save persists every assignment made above in one write.
        My.Settings.Save()


        ' Clears Rate's feed entries and resets its status strip to show only the status label
        ' until the workers refresh them.
        If Rate.CB_RSS.Items.Count > 1 Then
            Rate.CB_RSS.Items.Clear()
        End If
        Rate.P_RSS.Visible = False
        Rate.TSSL_FeedTime.Visible = False
        Rate.TSSL_Status.Visible = True
        Rate.TSSL_Chart.Visible = False

        ' The 100 ms interval makes the next rate refresh happen almost at once. The worker starts
        ' now only if it is idle, to avoid starting it twice.
        Main.T_Rate.Interval = 100
        If Not Main.BGW_Rate.IsBusy Then
            Main.BGW_Rate.RunWorkerAsync()
        End If

        ' An empty feed URL disables the feed drop-down and stops its timer. Otherwise the feed
        ' timer restarts at 100 ms and the feed worker starts if it is idle.
        If CB_RSSUrl.Text = "" Then
            Rate.CB_RSS.Items.Clear()
            Rate.CB_RSS.Enabled = False
            Main.T_RSS.Stop()
        Else
            Rate.CB_RSS.Enabled = True
            Main.T_RSS.Interval = 100
            Main.T_RSS.Start()
            If Not Main.BGW_RSS.IsBusy Then
                Main.BGW_RSS.RunWorkerAsync()
            End If
        End If
        ' The saved history is read back so the icon follows the feed that was just stored.
        Dim RSSUrl() As String = Split(My.Settings.S_RSSUrl, ",")
        If RSSUrl(0) <> "" Then

            ' The feed's icon is requested from an external favicon service with a 3000 ms
            ' timeout.
            Dim request As HttpWebRequest = _
                WebRequest.Create("http://favicon.hatena.ne.jp/?url=" & RSSUrl(0))

            Dim response As HttpWebResponse = Nothing

            request.Timeout = 3000

            Try

                response = DirectCast(request.GetResponse(), HttpWebResponse)

                Dim resStream As System.IO.Stream = response.GetResponseStream()

                Dim picture As Image
                Using resStream
                    ' The image is copied into a new Bitmap because GDI+ needs the source stream
                    ' for the image's whole life, and Using closes that stream.
                    picture = New Bitmap(Image.FromStream(resStream))
                End Using

                Rate.PB_Favicon.Image = picture

            Catch ex As Exception

                ' Any failure, whether network or image decoding, falls back to the noicon
                ' resource instead of raising an error.
                Rate.PB_Favicon.Image = My.Resources.noicon

            Finally

                ' The response is closed on both paths. It stays Nothing if GetResponse threw.
                If Not response Is Nothing Then
                    response.Close()
                End If

            End Try

        End If

        Rate.TSSL_FeedTime.Font = FontDialog.Font
        Rate.TSSL_Status.Font = FontDialog.Font
        Rate.TSSL_Chart.Font = FontDialog.Font

        ' The status icon size follows the default font: under 10pt gives 16x16, and 10pt up to
        ' 27pt gives the size plus 6 (12pt gives 18x18). Anything larger gives 32x32.
        If FontDialog.Font.SizeInPoints < 10 Then
            Rate.SS_Status.ImageScalingSize = New Size(16, 16)
        ElseIf FontDialog.Font.SizeInPoints < 27 Then
            Rate.SS_Status.ImageScalingSize = New Size(FontDialog.Font.SizeInPoints + 6, FontDialog.Font.SizeInPoints + 6)
        Else
            Rate.SS_Status.ImageScalingSize = New Size(32, 32)
        End If
        Rate.TSSL_Setting.Image = My.Resources.gear32
        Rate.ReView()

        Rate.LV_Main.Scrollable = True
        Rate.LV_Main.Scrollable = False


        ' Rate is raised only if it is already showing. It stays topmost for show modes 0 and 1,
        ' and mode 2 clears it before activation.
        If Rate.Visible Then
            Rate.TopMost = True
            If My.Settings.S_ShowWay = 2 Then
                Rate.TopMost = False
            End If
            Rate.Activate()
        End If

        Close()


    End Sub

    ''' <summary>
    ''' Closes without writing anything. Font dialogs, colour boxes and list changes are simply
    ''' dropped.
    ''' </summary>
    Private Sub BT_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BT_Cancel.Click
        Close()
    End Sub
    ''' <summary>
    ''' The chosen font is held only by the dialog until BT_OK_Click copies it to My.Settings, and a
    ''' cancelled dialog changes nothing.
    ''' </summary>
    Private Sub B_Font_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_Font.Click
        Dim DR As DialogResult
        DR = FontDialog.ShowDialog()
        If DR = System.Windows.Forms.DialogResult.OK Then
            TB_Font.Text = FontDialog.Font.Name & ", " & Math.Round(FontDialog.Font.SizeInPoints) & "pt"
            If FontDialog.Font.Bold Then
                TB_Font.Text &= ", Bold"
            End If
            If FontDialog.Font.Italic Then
                TB_Font.Text &= ", Italic"
            End If
        End If
    End Sub
    Private Sub B_RateFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_RateFont.Click
        Dim DR As DialogResult
        DR = RateFontDialog.ShowDialog()
        If DR = System.Windows.Forms.DialogResult.OK Then
            TB_RateFont.Text = RateFontDialog.Font.Name & ", " & Math.Round(RateFontDialog.Font.SizeInPoints) & "pt"
            If RateFontDialog.Font.Bold Then
                TB_RateFont.Text &= ", Bold"
            End If
            If RateFontDialog.Font.Italic Then
                TB_RateFont.Text &= ", Italic"
            End If
        End If
    End Sub
    Private Sub B_RSSFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_RSSFont.Click
        Dim DR As DialogResult
        DR = RSSFontDialog.ShowDialog()
        If DR = System.Windows.Forms.DialogResult.OK Then
            TB_RSSFont.Text = RSSFontDialog.Font.Name & ", " & Math.Round(RSSFontDialog.Font.SizeInPoints) & "pt"
            If RSSFontDialog.Font.Bold Then
                TB_RSSFont.Text &= ", Bold"
            End If
            If RSSFontDialog.Font.Italic Then
                TB_RSSFont.Text &= ", Italic"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows only the hidden list for the chosen group and clears every selection, including the
    ''' LV_Yes row, so BT_Add_Click acts on a fresh pick.
    ''' </summary>
    Private Sub CB_Group_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CB_Group.SelectedIndexChanged
        Select Case CB_Group.SelectedIndex
            Case 0
                LB_NoCurrencies.Visible = True
                LB_NoCommodities.Visible = False
                LB_NoIndices.Visible = False
            Case 1
                LB_NoCurrencies.Visible = False
                LB_NoCommodities.Visible = True
                LB_NoIndices.Visible = False
            Case 2
                LB_NoCurrencies.Visible = False
                LB_NoCommodities.Visible = False
                LB_NoIndices.Visible = True
        End Select
        LB_NoCurrencies.ClearSelected()
        LB_NoCommodities.ClearSelected()
        LB_NoIndices.ClearSelected()

        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        LV_Yes.SelectedItems(0).Selected = False
    End Sub


    Private Sub LV_Yes_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles LV_Yes.ColumnWidthChanging
        ' Column 2 holds the group digit. Cancelling any resize keeps it at zero width and out of
        ' view.
        If e.ColumnIndex = 2 Then
            e.NewWidth = 0
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Picking a hidden currency deselects the LV_Yes row, so only one side has a selection.
    ''' </summary>
    Private Sub LB_NoCurrencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_NoCurrencies.SelectedIndexChanged
        ' An index of -1 comes from ClearSelected in LV_Yes_SelectedIndexChanged. Returning here
        ' keeps that call from deselecting the row the user just chose.
        If LB_NoCurrencies.SelectedIndex = -1 Then
            Exit Sub
        End If
        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        LV_Yes.SelectedItems(0).Selected = False
    End Sub

    Private Sub LB_NoCommodities_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_NoCommodities.SelectedIndexChanged
        If LB_NoCommodities.SelectedIndex = -1 Then
            Exit Sub
        End If
        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        LV_Yes.SelectedItems(0).Selected = False
    End Sub
    Private Sub LB_NoIndices_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LB_NoIndices.SelectedIndexChanged
        If LB_NoIndices.SelectedIndex = -1 Then
            Exit Sub
        End If
        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        LV_Yes.SelectedItems(0).Selected = False
    End Sub

    ''' <summary>
    ''' Selecting a row clears the three hidden lists.
    ''' </summary>
    Private Sub LV_Yes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV_Yes.SelectedIndexChanged
        ' Deselection events, including those raised by the list box handlers, must not clear the
        ' item just picked in a list.
        If LV_Yes.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        LB_NoCurrencies.ClearSelected()
        LB_NoCommodities.ClearSelected()
        LB_NoIndices.ClearSelected()
    End Sub


    ''' <summary>
    ''' Each colour button offers the current colour and the saved colour as custom swatches, so the
    ''' saved value can be picked again.
    ''' </summary>
    Private Sub B_UpText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_UpTextColor.Click
        TB_UpText.BackColor = ColorChange(TB_UpText.BackColor, TB_UpText.BackColor, My.Settings.S_UpTextColor)
    End Sub
    Private Sub B_UpBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_UpBack.Click
        TB_UpBack.BackColor = ColorChange(TB_UpBack.BackColor, TB_UpBack.BackColor, My.Settings.S_UpBackColor)
    End Sub
    Private Sub B_DownText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_DownText.Click
        TB_DownText.BackColor = ColorChange(TB_DownText.BackColor, TB_DownText.BackColor, My.Settings.S_DownTextColor)
    End Sub
    Private Sub B_DownBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles B_DownBack.Click
        TB_DownBack.BackColor = ColorChange(TB_DownBack.BackColor, TB_DownBack.BackColor, My.Settings.S_DownBackColor)
    End Sub

    ''' <summary>
    ''' Opens the colour dialog on BC with C1 and C2 as custom colours, converted to Win32 colour
    ''' values. It returns the picked colour on OK and BC otherwise.
    ''' </summary>
    Private Function ColorChange(ByVal BC As Color, ByVal C1 As Color, ByVal C2 As Color) As Color
        ColorDialog.Color = BC
        ColorDialog.CustomColors = New Integer() {System.Drawing.ColorTranslator.ToWin32(C1), _
                                                System.Drawing.ColorTranslator.ToWin32(C2)}
        If ColorDialog.ShowDialog = DialogResult.OK Then
            ColorChange = ColorDialog.Color
        Else
            ColorChange = BC
        End If
    End Function

    ''' <summary>
    ''' Rewrites S_PairList from the master list, with names in the language given by language. For
    ''' example, the fields "1,1,ABC,…,JaName,EnName" become "11ABC,EnName". The last two characters
    ''' removed are the trailing line break.
    ''' </summary>
    Sub PairListFormat(ByVal language As String)
        ' Field 0 of each master line becomes the shown flag, so the master list decides which
        ' pairs show. Any order or visibility set in the form is replaced.
        Dim masterLines() As String = Split(Main.TB_PairList.Text, vbNewLine)
        Dim pairList As String = ""
        Dim i As Integer
        ' Any language other than "ja", including an empty one, takes the name from field 7.
        If language = "ja" Then
            For i = 0 To masterLines.Count - 1
                Dim fields() As String = Split(masterLines(i), ",")
                pairList &= fields(0) & fields(1) & fields(2) & "," & fields(6) & vbNewLine
            Next
        Else
            For i = 0 To masterLines.Count - 1
                Dim fields() As String = Split(masterLines(i), ",")
                pairList &= fields(0) & fields(1) & fields(2) & "," & fields(7) & vbNewLine
            Next
        End If

        pairList = Mid(pairList, 1, Len(pairList) - 2)
        My.Settings.S_PairList = pairList
    End Sub

End Class
