Imports CheckFX.My

''' <summary>
''' Each test starts from PastTheCheck and then takes the Setting form from MyProject.Forms. The
''' test helpers move the form's work onto the UI thread and read the results back.
''' </summary>
Public Class SettingTests
    ''' <summary>
    ''' This field is not ReadOnly because the options test fetches the form from MyProject.Forms
    ''' again before opening it a second time.
    ''' </summary>
    Private setting As CheckFX.Setting

    Public Sub New()
        PastTheCheck()
        setting = [Get](Function() MyProject.Forms.Setting)
    End Sub

    Private Sub Open()
        Run(Sub() setting.Show())
    End Sub

    ''' <summary>
    ''' Reads ItemCode straight from each ListItem rather than the list box text, though ToString
    ''' gives the same code.
    ''' </summary>
    Private Function Codes(ByVal list As ListBox) As String()
        Return [Get](Function() list.Items.Cast(Of CheckFX.ListItem)().Select(Function(i) i.ItemCode).ToArray())
    End Function

    Private Sub SelectShown(ByVal code As String)
        ' Finds the row by its second column, which holds the code. First throws when the code is
        ' not shown, so a wrong expectation fails here instead of acting on another row.
        Run(Sub() setting.LV_Yes.Items.Cast(Of ListViewItem)().First(Function(i) i.SubItems(1).Text = code).Selected = True)
    End Sub

    ' The first run builds S_PairList from the master list, named in the UI language.
    <Fact>
    Public Sub FirstRunBuildsThePairListInTheUiLanguage()
        PastTheCheck("ja")
        ' S_PairList holds one instrument per vbCrLf line: a two-digit prefix, then code, comma,
        ' name. In the lines checked below, a first digit 1 means shown and 0 hidden; the second
        ' digit is the group (1 currencies, 2 commodities, 3 indices), e.g. 12XAU/USD is shown
        ' Gold.
        Dim lines As String() = Split(MySettings.Default.S_PairList, vbCrLf)
        Assert.Equal({"11USD/JPY,米ドル/円", "12XAU/USD,金", "03US30/USD,NYダウ"}, {lines(0), lines(3), lines(8)})
        Assert.Equal(9, lines.Length)
        ' A second PastTheCheck with English rebuilds the list, so the same codes now carry
        ' English names.
        PastTheCheck("en")
        Assert.StartsWith("11USD/JPY,USD/JPY" & vbCrLf & "11EUR/USD,EUR/USD", MySettings.Default.S_PairList)
        Assert.EndsWith("03US30/USD,Dow 30", MySettings.Default.S_PairList)
    End Sub

    ' Main_Load's first step on fresh settings, the upgrade and its save, then a restart: the
    ' settings still at their defaults read back as those defaults.
    <Fact>
    Public Sub UpgradeOnFreshSettingsKeepsTheDefaultsAfterARestart()
        ' Without the user.config file, the first MySettings below starts from nothing, as on a
        ' fresh install.
        IO.File.Delete(UserConfigFile())
        With New MySettings()
            .Upgrade()
            .S_UpGrade = False
            .Save()
        End With
        ' A new instance reads back only what Save wrote. Default values survive only because the
        ' SettingsSaving handler in My/Settings.vb assigns every value before saving.
        With New MySettings()
            Assert.Equal(.Properties("S_RSSUrl").DefaultValue, .S_RSSUrl)
            Assert.Equal(Color.Blue, .S_UpTextColor)
            Assert.False(.S_UpGrade)
        End With
    End Sub

    ''' <summary>The user.config that Mono's settings provider reads and writes.</summary>
    Private Shared Function UserConfigFile() As String
        ' Depends on Mono's internal settings provider type and its non-public static
        ' UserLocalFullPath property.
        Return CStr(GetType(Configuration.ApplicationSettingsBase).Assembly.GetType("System.Configuration.CustomizableFileSettingsProvider") _
            .GetProperty("UserLocalFullPath", Reflection.BindingFlags.Static Or Reflection.BindingFlags.NonPublic).GetValue(Nothing))
    End Function

    ' Shown and hidden instruments by group, new master-list instruments in a group with no
    ' hidden ones; add, up, down and remove; OK saves the list and rebuilds the rate rows.
    <Fact>
    Public Sub InstrumentsMoveBetweenListsAndOkSavesThem()
        ' Dropping both hidden currency lines leaves GBP/JPY and AUD/JPY only in the master list.
        ' The next assertions show such instruments offered as hidden, in code order.
        MySettings.Default.S_PairList = MySettings.Default.S_PairList.Replace(vbCrLf & "01GBP/JPY,GBP/JPY", "").Replace(vbCrLf & "01AUD/JPY,AUD/JPY", "")
        Open()
        Assert.Equal({"USD/JPY", "EUR/USD", "EUR/JPY", "XAU/USD"}, [Get](Function() setting.LV_Yes.Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(1).Text).ToArray()))
        Assert.Equal({"AUD/JPY", "GBP/JPY"}, Codes(setting.LB_NoCurrencies))
        Assert.Equal({"WTI/USD"}, Codes(setting.LB_NoCommodities))
        Assert.Equal({"JP225/JPY", "US30/USD"}, Codes(setting.LB_NoIndices))

        ' Trace: GBP/JPY is added after XAU/USD, and Up lifts it one place. Down on USD/JPY swaps
        ' it below EUR/USD. Removing EUR/JPY leaves EUR/USD, USD/JPY, GBP/JPY, XAU/USD.
        Run(Sub()
                setting.LB_NoCurrencies.SelectedIndex = 1
                setting.BT_Add.PerformClick()
                setting.BT_Up.PerformClick()
            End Sub)
        SelectShown("USD/JPY")
        Run(Sub() setting.BT_DW.PerformClick())
        SelectShown("EUR/JPY")
        Run(Sub() setting.BT_Del.PerformClick())
        ' The removed instrument goes back to its group's hidden list and is selected there.
        Assert.Equal("EUR/JPY", [Get](Function() CType(setting.LB_NoCurrencies.SelectedItem, CheckFX.ListItem).ItemCode))

        Run(Sub() setting.BT_OK.PerformClick())
        ' Shown lines keep the on-screen order; hidden ones follow by group.
        Assert.Equal(Join({"11EUR/USD,EUR/USD", "11USD/JPY,USD/JPY", "11GBP/JPY,GBP/JPY", "12XAU/USD,Gold", _
                           "01AUD/JPY,AUD/JPY", "01EUR/JPY,EUR/JPY", "02WTI/USD,Crude Oil", "03JP225/JPY,Nikkei 225", "03US30/USD,Dow 30"}, vbCrLf), _
                     MySettings.Default.S_PairList)
        ' The rate rows take the instrument names, not codes.
        Assert.Equal({"EUR/USD", "USD/JPY", "GBP/JPY", "Gold"}, [Get](Function() MyProject.Forms.Rate.LV_Main.Items.Cast(Of ListViewItem)().Select(Function(i) i.Text).ToArray()))
    End Sub

    ' OK with no shown instrument refuses and saves nothing.
    <Fact>
    Public Sub OkWithoutShownInstrumentsSavesNothing()
        Dim before As String = MySettings.Default.S_PairList
        Open()
        Run(Sub()
                ' Removes the first row each time until the list is empty.
                While setting.LV_Yes.Items.Count > 0
                    setting.LV_Yes.Items(0).Selected = True
                    setting.BT_Del.PerformClick()
                End While
            End Sub)
        Assert.Equal("表示ペアを選択してください。", Answer(Sub() setting.BT_OK.PerformClick()))
        Assert.Equal(before, MySettings.Default.S_PairList)
        Run(Sub() setting.Close())
    End Sub

    ' The options show the settings, and OK saves them, the new feed first in the history
    ' and the Run key; the next opening shows them; an emptied feed box turns the feeds off.
    <Fact>
    Public Sub OptionsShowAndOkSavesThem()
        Open()
        Assert.Equal({"5", "True", "100", EnFeed, "5", "True", "True"}, [Get](Function() {setting.NUD_Seconds.Value.ToString(), setting.RB_ShowClose.Checked.ToString(), _
            setting.NUD_Opacity.Value.ToString(), setting.CB_RSSUrl.Text, setting.NUD_RSSReload.Value.ToString(), setting.RB_BalloonYes.Checked.ToString(), setting.RB_RunNo.Checked.ToString()}))
        Run(Sub()
                setting.NUD_Seconds.Value = 10
                setting.RB_ShowYes.Checked = True
                setting.NUD_Opacity.Value = 80
                setting.CB_RSSUrl.Text = JaFeed
                setting.NUD_RSSReload.Value = 15
                setting.RB_BalloonNo.Checked = True
                setting.RB_RunYes.Checked = True
                setting.BT_OK.PerformClick()
            End Sub)
        With MySettings.Default
            ' RB_ShowYes saves S_ShowWay 0, and opacity 80 is stored as 0.8. The new feed is
            ' placed before the old one in the comma-joined history.
            Assert.Equal({"10", "0", "0.8", JaFeed & "," & EnFeed, "15", "False"}, _
                         {CStr(.S_RateReload), CStr(.S_ShowWay), CStr(.S_Opacity), .S_RSSUrl, CStr(.S_RSSReload), CStr(.S_BalloonShow)})
        End With
        Assert.Equal(System.Windows.Forms.Application.ExecutablePath, RunValue())

        setting = [Get](Function() MyProject.Forms.Setting)
        Open()
        Assert.True([Get](Function() setting.RB_ShowYes.Checked AndAlso setting.RB_RunYes.Checked AndAlso setting.RB_BalloonNo.Checked))
        Run(Sub()
                setting.RB_RunNo.Checked = True
                setting.CB_RSSUrl.Text = ""
                setting.BT_OK.PerformClick()
            End Sub)
        ' Choosing RB_RunNo removes the Run value rather than emptying it.
        Assert.Null(RunValue())
        Assert.False([Get](Function() MyProject.Forms.Main.T_RSS.Enabled OrElse MyProject.Forms.Rate.CB_RSS.Enabled))
    End Sub

    Private Shared Function RunValue() As Object
        Using key = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
            Return key.GetValue(System.Windows.Forms.Application.ProductName)
        End Using
    End Function

    ' A new address that does not read as a feed is refused, and Cancel saves nothing.
    <Fact>
    Public Sub FeedThatDoesNotReadAndCancelSaveNothing()
        Open()
        ' Changes NUD_Seconds too, so the final check also shows that Cancel keeps S_RateReload.
        Run(Sub()
                setting.NUD_Seconds.Value = 30
                setting.CB_RSSUrl.Text = "http://nothere.example/feed"
            End Sub)
        Assert.Equal("Feedを読み込めませんでした。", Answer(Sub() setting.BT_OK.PerformClick()))
        ' The address answers, but with the instrument master CSV, which is not RSS, so it is
        ' refused like an unreachable feed.
        Run(Sub() setting.CB_RSSUrl.Text = "http://fxrates.example/PairList/pair.csv")
        Assert.Equal("Feedを読み込めませんでした。", Answer(Sub() setting.BT_OK.PerformClick()))
        Run(Sub() setting.BT_Cancel.PerformClick())
        Assert.Equal({"5", EnFeed}, {CStr(MySettings.Default.S_RateReload), MySettings.Default.S_RSSUrl})
    End Sub
End Class
