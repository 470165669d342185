Imports CheckFX.My

Public Class StartTests
    ' A registered account goes to the licence server at start, which refuses it: the
    ' program says so and closes.
    <Fact>
    Public Sub RegisteredAccountIsRefusedAndTheProgramCloses()
        Dim main As CheckFX.Main = Nothing
        Run(Sub()
                MySettings.Default.Reset()
                main = MyProject.Forms.Main
                MySettings.Default.S_User = main.angou("taro")
                MySettings.Default.S_Pass = main.angou("パス")
                MySettings.Default.S_UpGrade = False
                MySettings.Default.Save()
            End Sub)
        Assert.StartsWith("アカウントが無効です。", Answer(Sub() main.Show()))
        WaitFor(Function() main.IsDisposed)
        Assert.Equal("パス", [Get](Function() main.fukugou(MySettings.Default.S_Pass)))
    End Sub
End Class
