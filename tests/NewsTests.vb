Imports CheckFX.My

Public Class NewsTests
    Private ReadOnly main As CheckFX.Main
    Private ReadOnly rate As CheckFX.Rate

    Public Sub New()
        PastTheCheck("ja")
        main = [Get](Function() MyProject.Forms.Main)
        rate = [Get](Function() MyProject.Forms.Rate)
    End Sub

    Private Sub Fetch()
        Run(Sub() main.BGW_PR.RunWorkerAsync())
        WaitFor(Function() Not main.BGW_PR.IsBusy)
        Run(Sub() main.BGW_RSS.RunWorkerAsync())
        WaitFor(Function() Not main.BGW_RSS.IsBusy)
    End Sub

    Private Function Entries() As String()
        Return [Get](Function() rate.CB_RSS.Items.Cast(Of Object)().Select(Function(i) i.ToString()).ToArray())
    End Function

    Private Shared Function Entry(ByVal pubDate As String, ByVal title As String) As String
        Return Format(CDate(pubDate), "HH:mm") & " - " & title
    End Function

    ''' <summary>
    ''' The exception a click ends in. Mono 6.8 never runs the opener of a link (README), so a link
    ''' that reaches Process.Start ends in a Win32Exception; one that is refused ends in none.
    ''' </summary>
    Private Shared Function ClickError(ByVal target As Object) As Exception
        Dim ex As Exception = Record.Exception(Sub() Raise(target, "OnClick", EventArgs.Empty))
        While ex IsNot Nothing AndAlso ex.InnerException IsNot Nothing
            ex = ex.InnerException
        End While
        Return ex
    End Function

    ' The feed and the PR feed fill the combo newest first, without the ad and without the
    ' PR item of the other language; an unchanged feed leaves the list and the selection alone.
    <Fact>
    Public Sub FeedsFillTheComboNewestFirstAndAnUnchangedFeedKeepsTheSelection()
        Fetch()
        Assert.Equal({Entry("Mon, 14 Dec 2026 13:00:00 +0900", "ドル円、151円台前半で推移"), _
                      Entry("Mon, 14 Dec 2026 12:30:00 +0900", "週末のメンテナンスのお知らせ"), _
                      Entry("Mon, 14 Dec 2026 12:00:00 +0900", "ユーロ、対円で上昇"), _
                      Entry("Mon, 14 Dec 2026 11:00:00 +0900", "日経平均、続落")}, Entries())
        Assert.Equal("為替ニュース", [Get](Function() rate.L_FeedTitle.Text))
        Assert.Equal("東京市場のドル円は151円台前半で小動き。", [Get](Function() rate.TB_RSS.Text))
        Run(Sub() rate.CB_RSS.SelectedIndex = 2)
        Run(Sub() main.BGW_RSS.RunWorkerAsync())
        WaitFor(Function() Not main.BGW_RSS.IsBusy)
        Assert.Equal(4, Entries().Length)
        Assert.Equal(2, [Get](Function() rate.CB_RSS.SelectedIndex))
    End Sub

    ' A PR timer tick while the PR feed is still being fetched leaves that fetch alone.
    <Fact>
    Public Sub PrTickWhileThePrFeedIsFetchedWaitsForIt()
        Assert.Null(Record.Exception(Sub() Run(Sub()
                                                    main.BGW_PR.RunWorkerAsync()
                                                    Raise(main.T_PR, "OnTick", EventArgs.Empty)
                                                End Sub)))
        WaitFor(Function() Not main.BGW_PR.IsBusy)
    End Sub

    ' An English UI takes the English PR item and leaves the Japanese one out.
    <Fact>
    Public Sub EnglishUiTakesThePrItemOfItsLanguage()
        PastTheCheck("en")
        Fetch()
        Assert.Contains(Entry("Mon, 14 Dec 2026 12:20:00 +0900", "Weekend maintenance"), Entries())
        Assert.DoesNotContain(Entries(), Function(e) e.Contains("メンテナンス") OrElse e.Contains("口座開設"))
    End Sub

    ' Choosing an entry shows it; its links go to Process.Start; the panel closes and
    ' Enter toggles it; a balloon click shows the newest entry.
    <Fact>
    Public Sub ChosenEntryShowsItsTextAndHandsItsLinksToProcessStart()
        Fetch()
        Run(Sub()
                MySettings.Default.S_ShowWay = 0
                rate.Visible = True
                rate.CB_RSS.SelectedIndex = 1
            End Sub)
        Raise(rate.CB_RSS, "OnSelectionChangeCommitted", EventArgs.Empty)
        Assert.Equal({"CheckFX!", "土曜日の早朝にレート配信を一時停止します。", "True", "True"}, _
                     [Get](Function() {rate.L_FeedTitle.Text, rate.TB_RSS.Text, rate.P_RSS.Visible.ToString(), rate.PB_CheckFX.Visible.ToString()}))
        Assert.Equal("Publication date : " & CDate("Mon, 14 Dec 2026 12:30:00 +0900"), [Get](Function() rate.TSSL_FeedTime.Text))
        Assert.IsType(Of ComponentModel.Win32Exception)(ClickError(rate.PB_BRZ))
        Assert.IsType(Of ComponentModel.Win32Exception)(ClickError(rate.L_FeedTitle))

        Raise(rate.PB_Close, "OnClick", EventArgs.Empty)
        Assert.False([Get](Function() rate.P_RSS.Visible))
        Raise(rate.CB_RSS, "OnKeyUp", New KeyEventArgs(Keys.Enter))
        Assert.True([Get](Function() rate.P_RSS.Visible))

        Raise(main.TaskMenu, "OnBalloonTipClicked", EventArgs.Empty)
        Assert.Equal({"0", "為替ニュース", "True"}, [Get](Function() {rate.CB_RSS.SelectedIndex.ToString(), rate.L_FeedTitle.Text, rate.Visible.ToString()}))
    End Sub

    ' Only http and https links reach Process.Start.
    <Fact>
    Public Sub LinkThatIsNotHttpIsNotOpened()
        Run(Sub()
                rate.CB_RSS.Items.Add(New CheckFX.ComboItem("t", "file:///etc/passwd", "b", Now, "f", "javascript:alert(1)"))
                rate.CB_RSS.SelectedIndex = 0
            End Sub)
        Assert.Null(ClickError(rate.PB_BRZ))
        Assert.Null(ClickError(rate.L_FeedTitle))
    End Sub

    ' The feed reading rules: items are taken in turn, markup and entities become plain text.
    <Fact>
    Public Sub RssItemsAreWalkedAndMarkupBecomesText()
        Dim feed As String = "<rss><items>x</items><item><title>A</title></item><item><title>B</title></item></rss>"
        rate.RssNext(feed, "items")
        Assert.Equal({"A", "B", ""}, {1, 2, 3}.Select(Function(i) rate.RssGet(rate.RssNext(feed, "item"), "title")))
        Assert.Equal("", feed)
        Assert.Equal("a &" & vbCrLf & "b ""c""" & vbCrLf & vbCrLf & "d…", _
                     rate.HTMLConvert("<![CDATA[<p>a &amp;<img src=""x"">" & vbLf & "<br>b &quot;c&quot;</p><div>d&hellip;</div>]]>"))
        Assert.Equal("1 < 2", rate.HTMLConvert("1 &lt; 2"))
    End Sub
End Class
