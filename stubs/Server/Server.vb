' Stand-in for every server CheckFX calls: the licence server (User.php, which always refuses),
' the instrument master list, the quotes, the PR feed, the news feeds, the favicon service, the
' chart renderer and the update text. CheckFX reaches it as its HTTP proxy (http_proxy), so the
' addresses in its code stay as they are; it answers by the host and path of the request, from
' the files of the data folder, read again on every request.
' Usage: Server.exe PORT DATAFOLDER   (listens on 127.0.0.1 only)
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Server
    Private data As String

    Sub Main(ByVal args As String())
        data = Path.GetFullPath(args(1))
        Dim listener As New TcpListener(IPAddress.Loopback, CInt(args(0)))
        listener.Start()
        Console.WriteLine("stub server on 127.0.0.1:" & args(0) & ", data " & data)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Threading.ThreadPool.QueueUserWorkItem(Sub() Serve(client))
        Loop
    End Sub

    Private Sub Serve(ByVal client As TcpClient)
        Using client
            Dim stream As NetworkStream = client.GetStream()
            Dim head As String = ReadHead(stream)
            Dim lines As String() = head.Split(New String() {vbCrLf}, StringSplitOptions.None)
            Dim first As String() = lines(0).Split(" "c)
            If first.Length < 3 Then Return
            Dim length As Integer = 0
            For Each line As String In lines
                If line.StartsWith("Content-Length:", StringComparison.OrdinalIgnoreCase) Then length = CInt(line.Substring(15).Trim())
            Next
            Dim body(length - 1) As Byte
            Dim read As Integer = 0
            While read < length
                read += stream.Read(body, read, length - read)
            End While
            Dim status As String = "200 OK"
            Dim type As String = "text/plain; charset=utf-8"
            Dim answer As Byte()
            Try
                answer = Route(New Uri(first(1)), Encoding.UTF8.GetString(body), type)
            Catch ex As IOException When TypeOf ex Is FileNotFoundException OrElse TypeOf ex Is DirectoryNotFoundException
                status = "404 Not Found"
                answer = Encoding.UTF8.GetBytes("not found")
            End Try
            Dim header As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: " & type & vbCrLf & _
                "Content-Length: " & answer.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf)
            stream.Write(header, 0, header.Length)
            stream.Write(answer, 0, answer.Length)
        End Using
    End Sub

    ' Reads the request line and headers, up to the blank line.
    Private Function ReadHead(ByVal stream As NetworkStream) As String
        Dim head As New StringBuilder
        Do
            Dim b As Integer = stream.ReadByte()
            If b < 0 Then Exit Do
            head.Append(ChrW(b))
        Loop Until head.Length >= 4 AndAlso head.ToString(head.Length - 4, 4) = vbCrLf & vbCrLf
        Return head.ToString()
    End Function

    Private Function Route(ByVal url As Uri, ByVal form As String, ByRef type As String) As Byte()
        Dim query = Web.HttpUtility.ParseQueryString(url.Query)
        Select Case url.Host & url.AbsolutePath
            Case "fxrates.example/php/User.php"
                Return Encoding.UTF8.GetBytes(Licence(Web.HttpUtility.ParseQueryString(form)))
            Case "fxrates.example/PairList/pair.csv"
                Return Encoding.UTF8.GetBytes(String.Join(vbCrLf, DataLines("pair.csv")))
            Case "fxrates.example/php/RateGet.php", "fxrates.example/php/rate.txt"
                Return Encoding.UTF8.GetBytes(Quotes())
            Case "fxrates.example/feed/"
                type = "application/rss+xml; charset=utf-8"
                Return File.ReadAllBytes(Path.Combine(data, "pr.xml"))
            Case "favicon.hatena.ne.jp/"
                type = "image/png"
                Return File.ReadAllBytes(Path.Combine(data, "favicon.png"))
            Case "fxvendor.example/checkfx/download/version.txt"
                Return File.ReadAllBytes(Path.Combine(data, "version.txt"))
        End Select
        If query("width") IsNot Nothing AndAlso query("height") IsNot Nothing Then
            type = "image/png"
            Return Chart(CInt(query("width")), CInt(query("height")))
        End If
        ' Any other address is a news feed, kept as feeds/HOST/PATH.
        type = "application/rss+xml; charset=utf-8"
        Return File.ReadAllBytes(Path.Combine(data, "feeds", url.Host & url.AbsolutePath))
    End Function

    ' The licence server of this stand-in refuses every account: a trial began more than a week
    ' ago, and a registered account is not confirmed with "OK" and its password.
    Private Function Licence(ByVal form As Specialized.NameValueCollection) As String
        If form("CF_Pass") = "Try" Then Return Now.AddDays(-8).ToString("yyyy/MM/dd HH:mm:ss")
        Return "NG"
    End Function

    ' quotes.csv: code,bid,ask,high,low,open a line. The answer is the script the rate page
    ' sends: records joined by "#", fields base,quote,bid,ask,high,low,open,change%.
    Private Function Quotes() As String
        Dim records As New List(Of String)
        For Each line As String In DataLines("quotes.csv")
            Dim f As String() = line.Split(","c)
            Dim bid As Double = Double.Parse(f(1), Globalization.CultureInfo.InvariantCulture)
            Dim open As Double = Double.Parse(f(5), Globalization.CultureInfo.InvariantCulture)
            Dim change As String = ((bid - open) / open * 100).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
            records.Add(f(0).Replace("/", ",") & "," & f(1) & "," & f(2) & "," & f(3) & "," & f(4) & "," & f(5) & "," & change & "%")
        Next
        Return "var rateRes = """ & String.Join("#", records) & """;var dailyRes = """";"
    End Function

    Private Function DataLines(ByVal name As String) As String()
        Return File.ReadAllLines(Path.Combine(data, name)).Where(Function(l) l.Trim() <> "").ToArray()
    End Function

    ' The chart renderer is not rebuilt: a blank PNG of the size asked for.
    Private Function Chart(ByVal width As Integer, ByVal height As Integer) As Byte()
        Using picture As New Drawing.Bitmap(width, height), g As Drawing.Graphics = Drawing.Graphics.FromImage(picture), png As New MemoryStream
            g.Clear(Drawing.Color.White)
            picture.Save(png, Drawing.Imaging.ImageFormat.Png)
            Return png.ToArray()
        End Using
    End Function
End Module
