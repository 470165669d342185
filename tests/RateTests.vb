Imports CheckFX.My

Public Class RateTests
    Private ReadOnly main As CheckFX.Main
    Private ReadOnly rate As CheckFX.Rate

    Public Sub New()
        PastTheCheck()
        main = [Get](Function() MyProject.Forms.Main)
        rate = [Get](Function() MyProject.Forms.Rate)
    End Sub

    Private Sub TrayClick()
        Raise(main.TaskMenu, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
    End Sub

    Private Function Row(ByVal i As Integer) As ListViewItem
        Return [Get](Function() rate.LV_Main.Items(i))
    End Function

    ' A tray click shows the rate window, the next hides it and keeps the column layout.
    <Fact>
    Public Sub TrayClickShowsRateAndTheNextHidesItKeepingColumns()
        Run(Sub() main.autoHideTick = 0)
        TrayClick()
        Assert.True([Get](Function() rate.Visible AndAlso rate.TopMost AndAlso main.T_Rate.Enabled))
        Assert.Equal(Resources.CUBE_Goldenrod.ToBitmap().GetPixel(8, 8), [Get](Function() main.TaskMenu.Icon.ToBitmap().GetPixel(8, 8)))
        Run(Sub()
                rate.LV_Main.Columns(1).Width = 77
                rate.LV_Main.Columns(5).DisplayIndex = 6
            End Sub)
        TrayClick()
        Assert.False([Get](Function() rate.Visible OrElse main.T_Rate.Enabled))
        Assert.Equal("77", Split(MySettings.Default.S_RateWidth, ",")(1))
        Assert.Equal("6", Split(MySettings.Default.S_RateDisplayIndex, ",")(5))
    End Sub

    ' The close button and Esc hide the window; losing focus hides it in auto-hide mode,
    ' and a tray click within 200 ms of that (the same click) does not reopen it.
    <Fact>
    Public Sub CloseEscapeAndDeactivationHideTheWindow()
        Run(Sub()
                rate.Visible = True
                rate.Close()
            End Sub)
        Assert.False([Get](Function() rate.Visible OrElse rate.IsDisposed))
        Run(Sub() rate.Visible = True)
        Raise(rate.LV_Main, "OnKeyUp", New KeyEventArgs(Keys.Escape))
        Assert.False([Get](Function() rate.Visible))
        Run(Sub() rate.Visible = True)
        Raise(rate, "OnDeactivate", EventArgs.Empty)
        Assert.False([Get](Function() rate.Visible))
        Assert.True([Get](Function() main.autoHideTick) > 0)
        TrayClick()
        Assert.False([Get](Function() rate.Visible))
    End Sub

    ' The quotes fill the shown rows; a rise and a fall colour them, a missing record
    ' greys its row.
    <Fact>
    Public Sub RatesFillRowsAndColourChanges()
        Run(Sub() main.BGW_Rate.RunWorkerAsync())
        WaitFor(Function() Row(0).SubItems(1).Text <> "-")
        Assert.Equal({"151.23", "151.26", "151.80", "150.90", "+0.15%", "151.00"}, _
                     Row(0).SubItems.Cast(Of ListViewItem.ListViewSubItem)().Skip(1).Select(Function(s) s.Text))
        Assert.StartsWith("Rate date : ", [Get](Function() rate.TSSL_Status.Text))
        WithData("quotes.csv", "USD/JPY,151.50,151.53,151.80,150.90,151.00" & vbLf & "EUR/USD,1.0800,1.0802,1.0890,1.0790,1.0840", _
                 Sub()
                     Run(Sub() main.BGW_Rate.RunWorkerAsync())
                     WaitFor(Function() Row(0).SubItems(1).Text = "151.50")
                 End Sub)
        Assert.Equal({Color.Blue, Color.White, Color.Red, Color.White}, {Row(0).ForeColor, Row(0).BackColor, Row(1).ForeColor, Row(1).BackColor})
        Assert.Equal(Color.Gray, Row(2).ForeColor)
    End Sub

    ' Without an answer from the server the status says so.
    <Fact>
    Public Sub UnreachableRateServerShowsNotConnected()
        WithoutServer(Sub()
                          Run(Sub() main.BGW_Rate.RunWorkerAsync())
                          WaitFor(Function() Not main.BGW_Rate.IsBusy)
                      End Sub)
        Assert.Equal("Not Connected", [Get](Function() rate.TSSL_Status.Text))
    End Sub

    ' A double-click on a row loads its chart at the panel's size; a click closes it.
    <Fact>
    Public Sub DoubleClickShowsTheChartOfTheRowAndAClickClosesIt()
        Run(Sub()
                rate.Visible = True
                rate.LV_Main.Items(1).Selected = True
            End Sub)
        Raise(rate.LV_Main, "OnDoubleClick", EventArgs.Empty)
        WaitFor(Function() rate.TSSL_Chart.Text <> "Chart date : ")
        Assert.True([Get](Function() rate.P_Chart.Visible AndAlso rate.TSSL_Chart.Visible AndAlso main.T_Chart.Enabled))
        Assert.Equal([Get](Function() New Size(rate.PB_Chart.Width, rate.PB_Chart.Height - 15)), [Get](Function() rate.PB_Chart.Image.Size))
        Assert.StartsWith("http://chart.fxrates.example/chart.php?pair=EURUSD&width=", [Get](Function() rate.PB_Chart.ImageLocation))
        Raise(rate.PB_Chart, "OnClick", EventArgs.Empty)
        Assert.False([Get](Function() rate.P_Chart.Visible OrElse main.T_Chart.Enabled))

        ' A Settings OK that changes the shown pairs drops the chart's row, so it closes the chart.
        Raise(rate.LV_Main, "OnDoubleClick", EventArgs.Empty)
        Assert.True([Get](Function() main.T_Chart.Enabled))
        Dim setting As CheckFX.Setting = [Get](Function() MyProject.Forms.Setting)
        Run(Sub()
                setting.Show()
                setting.LB_NoCurrencies.SelectedIndex = 0
                setting.BT_Add.PerformClick()
                setting.BT_OK.PerformClick()
            End Sub)
        Assert.False([Get](Function() rate.P_Chart.Visible OrElse main.T_Chart.Enabled))
        Assert.Equal(5, [Get](Function() rate.LV_Main.Items.Count))
    End Sub

    ' The number rules the rows rest on: five significant places, and a signed change.
    <Fact>
    Public Sub KetaAndChangeFormatQuotes()
        Assert.Equal({"1.2000", "110.50", "12345", "0.0001"}, {"1.2", "110.5", "12345", "0.00012"}.Select(Function(r) rate.Keta(r, 5)))
        Assert.Equal({"+0.50", "-1.23", "+2.00"}, {"0.5%", "-1.234", "2"}.Select(Function(c) rate.Change(c)))
    End Sub
End Class
