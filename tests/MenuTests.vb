Imports CheckFX.My

Public Class MenuTests
    Private ReadOnly main As CheckFX.Main
    Private ReadOnly rate As CheckFX.Rate

    Public Sub New()
        PastTheCheck()
        main = [Get](Function() MyProject.Forms.Main)
        rate = [Get](Function() MyProject.Forms.Rate)
    End Sub

    Private Function Checks() As Boolean()
        Raise(main.CMS_Menu, "OnOpened", EventArgs.Empty)
        Return [Get](Function() {main.TSMI_TopMostWindow.Checked, main.TSMI_AutoClose.Checked, main.TSMI_NormalWindow.Checked, main.TSMI_FeedYes.Checked, main.TSMI_FeedNo.Checked})
    End Function

    ' Opening the menu checks the current window mode and feed notification; each item
    ' saves its choice and applies the window mode.
    <Fact>
    Public Sub MenuChecksTheCurrentChoicesAndItemsSaveThem()
        Assert.Equal({False, True, False, True, False}, Checks())
        Run(Sub()
                rate.Visible = True
                main.TSMI_NormalWindow.PerformClick()
            End Sub)
        Assert.Equal(2, CInt(MySettings.Default.S_ShowWay))
        Assert.False([Get](Function() rate.TopMost))
        Run(Sub()
                main.TSMI_TopMostWindow.PerformClick()
                main.TSMI_FeedNo.PerformClick()
            End Sub)
        Assert.True([Get](Function() rate.TopMost))
        Assert.Equal({True, False, False, False, True}, Checks())
        Run(Sub()
                main.TSMI_AutoClose.PerformClick()
                main.TSMI_FeedYes.PerformClick()
            End Sub)
        Assert.Equal({False, True, False, True, False}, Checks())
        Run(Sub() rate.Visible = False)
    End Sub

    ' The automatic size fits the rate window to its columns and puts it in the corner.
    <Fact>
    Public Sub AutoSizeFitsTheColumnsAndPutsTheWindowInTheCorner()
        Run(Sub()
                MySettings.Default.S_ShowWay = 0
                rate.Visible = True
                main.TSMI_AutoSize.PerformClick()
            End Sub)
        Dim area As Rectangle = [Get](Function() Screen.GetWorkingArea(rate))
        Assert.Equal(16 + [Get](Function() rate.LV_Main.Columns.Cast(Of ColumnHeader)().Sum(Function(c) c.Width)), [Get](Function() rate.Width))
        Assert.Equal(New Point(area.Width, area.Height), [Get](Function() New Point(rate.Right, rate.Bottom)))
        Run(Sub() rate.Visible = False)
    End Sub

    ' The same version is up to date; a newer one shows its notes in the UI language;
    ' without the server it says so and the program goes on.
    <Fact>
    Public Sub UpdateCheckSaysUpToDateOrShowsTheNotesOfANewerVersion()
        Dim running As System.Version = MyProject.Application.Info.Version
        WithData("version.txt", running.Major & "." & running.Minor & vbCrLf & "-----" & vbCrLf & "CheckFX! 1.0" & vbCrLf & "-----" & vbCrLf & "ja" & vbCrLf & "-----" & vbCrLf & "zh" & vbCrLf & "-----" & vbCrLf & "en", _
                 Sub() Assert.Equal("You're up to date!", Answer(Sub() main.TSM_CheckUpdates.PerformClick())))
        Dim finished As Boolean = False
        WithoutServer(Sub() Assert.Equal("Connect failure...", Answer(Sub()
                                                                          main.TSM_CheckUpdates.PerformClick()
                                                                          finished = True
                                                                      End Sub)))
        WaitFor(Function() finished)
        Assert.False([Get](Function() main.IsDisposed))
        PastTheCheck("ja")
        Run(Sub() main.TSM_CheckUpdates.PerformClick())
        Dim notes As CheckFX.Version = [Get](Function() MyProject.Forms.Version)
        Assert.True([Get](Function() notes.Visible))
        Assert.Equal("CheckFX! 1.10" & vbCrLf & "レート表示を速くしました。" & vbCrLf, [Get](Function() notes.TB_Text.Text))
        Run(Sub() notes.Close())
    End Sub

    ' The registration dialog sends the account to the licence server, which refuses it;
    ' the dialog stays open and nothing is stored; without the server it says so; Cancel closes it.
    <Fact>
    Public Sub RegistrationIsRefusedAndStoresNothing()
        Post(Sub() main.TSMI_Regist.PerformClick())
        Dim dialog As CheckFX.Regist = Nothing
        WaitFor(Function()
                    dialog = System.Windows.Forms.Application.OpenForms.OfType(Of CheckFX.Regist)().FirstOrDefault()
                    Return dialog IsNot Nothing
                End Function)
        Run(Sub()
                dialog.TB_User.Text = "taro"
                dialog.TB_Pass.Text = "secret"
            End Sub)
        Assert.Equal("アカウントが無効です。", Answer(Sub() dialog.BT_OK.PerformClick()))
        WithoutServer(Sub() Assert.Equal("サーバーに繋がりません。", Answer(Sub() dialog.BT_OK.PerformClick())))
        Assert.True([Get](Function() dialog.Visible))
        Assert.Equal("", MySettings.Default.S_User & MySettings.Default.S_Pass)
        Run(Sub() dialog.BT_Cancel.PerformClick())
        WaitFor(Function() dialog.IsDisposed)
    End Sub

    ' Quitting closes the main form, which takes the tray icon away first.
    <Fact>
    Public Sub QuitClosesMainAndHidesTheTrayIcon()
        Dim iconShownAtClose As Boolean = True
        Run(Sub()
                Dim handle As IntPtr = main.Handle
                AddHandler main.FormClosed, Sub() iconShownAtClose = main.TaskMenu.Visible
                main.TSMI_Close.PerformClick()
            End Sub)
        Assert.True([Get](Function() main.IsDisposed))
        Assert.False(iconShownAtClose)
    End Sub
End Class
