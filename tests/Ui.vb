Imports System.Reflection
Imports System.Threading
Imports CheckFX.My

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms on one UI thread with a message loop, as the program does, and
''' drives them from the tests: calls on that thread, waits, raises control events and answers
''' the message boxes the program shows.
''' </summary>
Public Module Ui
    Private ReadOnly host As Control = StartLoop()

    Private Function StartLoop() As Control
        Dim made As Control = Nothing
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                made = New Control()
                                made.CreateControl()
                                ready.Set()
                                System.Windows.Forms.Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        Return made
    End Function

    Public Sub Run(ByVal action As Action)
        host.Invoke(action)
    End Sub

    ''' <summary>Starts the action on the UI thread without waiting for it, as for a modal dialog.</summary>
    Public Sub Post(ByVal action As Action)
        host.BeginInvoke(action)
    End Sub

    Public Function [Get](Of T)(ByVal f As Func(Of T)) As T
        Return CType(host.Invoke(f), T)
    End Function

    ''' <summary>Waits, letting the UI thread work, until the condition holds on it.</summary>
    Public Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim until As Date = Now.AddSeconds(seconds)
        While Not [Get](condition)
            If Now > until Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Thread.Sleep(50)
        End While
    End Sub

    ''' <summary>Calls a control's own (non-public) event raiser, as a user's input would.</summary>
    Public Sub Raise(ByVal target As Object, ByVal raiser As String, ByVal e As EventArgs)
        Dim t As Type = target.GetType()
        Dim m As MethodInfo = Nothing
        While m Is Nothing
            m = t.GetMethod(raiser, BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic, Nothing, New Type() {e.GetType()}, Nothing)
            t = t.BaseType
        End While
        Run(Sub() m.Invoke(target, New Object() {e}))
    End Sub

    ''' <summary>
    ''' Starts the action on the UI thread, waits for the message box it shows, closes it and
    ''' returns its text.
    ''' </summary>
    Public Function Answer(ByVal action As Action) As String
        Post(action)
        Dim box As Form = Nothing
        WaitFor(Function()
                    box = System.Windows.Forms.Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                    Return box IsNot Nothing
                End Function)
        Dim text As String = [Get](Function() CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box)))
        Run(Sub() box.Close())
        Return text
    End Function

    ''' <summary>
    ''' Fresh settings, then what Main_Load does once the licence check has passed: the master list
    ''' from the server, S_PairList built from it, the feed of the UI language and a row a shown
    ''' instrument in Rate.LV_Main, which starts hidden.
    ''' </summary>
    Public Const JaFeed As String = "http://zai.diamond.jp/list/feed/rssfxnews"
    Public Const EnFeed As String = "http://www.dailyfx.com/feeds/forex_market_news"

    Public Sub PastTheCheck(Optional ByVal language As String = "en")
        ' The UI culture flows from the caller into the UI thread's calls.
        Globalization.CultureInfo.DefaultThreadCurrentUICulture = New Globalization.CultureInfo(If(language = "ja", "ja-JP", "en-US"))
        Thread.CurrentThread.CurrentUICulture = Globalization.CultureInfo.DefaultThreadCurrentUICulture
        Run(Sub()
                ' Mono's settings provider resets only the values it has read, so they are read first.
                Dim read As String = MySettings.Default.S_PairList
                MySettings.Default.Reset()
                Dim wc As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
                MyProject.Forms.Main.TB_PairList.Text = wc.DownloadString("http://fxrates.example/PairList/pair.csv")
                MyProject.Forms.Setting.PairListFormat(language)
                MySettings.Default.S_RSSUrl = If(language = "ja", JaFeed, EnFeed)
                MyProject.Forms.Rate.Visible = False
                MyProject.Forms.Rate.CB_RSS.Items.Clear()
                ShowRows()
            End Sub)
    End Sub

    ''' <summary>The rows of Rate.LV_Main for the shown lines of S_PairList, as Main_Load adds them.</summary>
    Public Sub ShowRows()
        Dim lv As ListView = MyProject.Forms.Rate.LV_Main
        lv.Items.Clear()
        For Each line As String In Split(MySettings.Default.S_PairList, vbCrLf)
            If line.StartsWith("0") Then Exit For
            lv.Items.Add(Mid(line, InStr(line, ",") + 1)).SubItems.AddRange({"-", "-", "-", "-", "-", "-"})
        Next
    End Sub

    ''' <summary>Runs the action with the server out of reach: the proxy points at a closed port.</summary>
    Public Sub WithoutServer(ByVal action As Action)
        Dim proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("http://127.0.0.1:9")
        Try
            action()
        Finally
            Net.WebRequest.DefaultWebProxy = proxy
        End Try
    End Sub

    ''' <summary>Replaces a data file of the server stand-in for the action, then puts it back.</summary>
    Public Sub WithData(ByVal name As String, ByVal content As String, ByVal action As Action)
        Dim file As String = IO.Path.Combine(DataFolder, name)
        Dim before As String = IO.File.ReadAllText(file)
        IO.File.WriteAllText(file, content)
        Try
            action()
        Finally
            IO.File.WriteAllText(file, before)
        End Try
    End Sub

    ''' <summary>The stand-in's data folder, as stubs/run gives it.</summary>
    Public ReadOnly Property DataFolder As String
        Get
            Return Environment.GetEnvironmentVariable("STUB_DATA")
        End Get
    End Property
End Module
