' Stand-in for the public station directory and for the maker's update server, which can't be
' reached here. On 127.0.0.1 it serves, from stations.txt and update.txt beside it:
'   /legacy/stationsearch?search=TEXT&limit=N  stations whose name or genre holds TEXT (XML)
'   /legacy/Top500?limit=N                     stations, most listeners first (XML)
'   /sbin/tunein-station.m3u?id=ID             the station's playlist
'   /update.txt                                the update file
' On start it points ExploRadio's settings "directory" and "update" at itself.
Imports System.Net

''' <summary>
''' Requests are answered one at a time on a background thread, which rereads stations.txt each
''' time, so edits show at once. An unknown path, an unknown station id or any error while answering
''' gives an empty body with status 404. A missing or non-positive limit means no limit.
''' </summary>
Public Module Program

    Sub Main(ByVal args() As String)
        Dim port As Integer = If(args.Length > 0, CInt(args(0)), 8089)
        Run(port)
        Console.WriteLine("Directory stand-in at http://127.0.0.1:" & port)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

    Public Sub Run(ByVal port As Integer)
        Dim url As String = "http://127.0.0.1:" & port
        Dim listener As New HttpListener
        listener.Prefixes.Add(url & "/")
        listener.Start()
        Dim t As New Threading.Thread(Sub() Serve(listener)) With {.IsBackground = True}
        t.Start()
        SaveSetting("ExploRadio", "Settings", "directory", url)
        SaveSetting("ExploRadio", "Settings", "update", url & "/update.txt")
    End Sub

    Sub Serve(ByVal listener As HttpListener)
        Do
            Dim c As HttpListenerContext = listener.GetContext()
            Dim body As String = Nothing
            Try
                body = Answer(c.Request.Url.AbsolutePath, c.Request.QueryString)
            Catch ex As Exception
                Console.WriteLine(ex.Message)
            End Try
            If body Is Nothing Then c.Response.StatusCode = 404
            Dim b() As Byte = Text.Encoding.UTF8.GetBytes(If(body, ""))
            c.Response.OutputStream.Write(b, 0, b.Length)
            c.Response.Close()
        Loop
    End Sub

    ' A station line: id|name|genre|bitrate|listeners|current title|stream address.
    Function Answer(ByVal path As String, ByVal q As Specialized.NameValueCollection) As String
        Dim here As String = AppDomain.CurrentDomain.BaseDirectory
        Dim stations = IO.File.ReadAllLines(IO.Path.Combine(here, "stations.txt")).
            Where(Function(l) l.Trim() <> "").Select(Function(l) l.Split("|"c))
        Dim limit As Integer = If(Val(q("limit")) > 0, Val(q("limit")), Integer.MaxValue)
        Select Case path
            Case "/legacy/stationsearch"
                Dim s As String = If(q("search"), "")
                Return StationList(stations.Where(Function(f) InStr(f(1), s, CompareMethod.Text) > 0 Or InStr(f(2), s, CompareMethod.Text) > 0).Take(limit))
            Case "/legacy/Top500"
                Return StationList(stations.OrderByDescending(Function(f) CInt(f(4))).Take(limit))
            Case "/sbin/tunein-station.m3u"
                Dim st = stations.FirstOrDefault(Function(f) f(0) = q("id"))
                If st Is Nothing Then Return Nothing
                Return "#EXTM3U" & vbLf & "#EXTINF:-1," & st(1) & vbLf & st(6) & vbLf
            Case "/update.txt"
                Return IO.File.ReadAllText(IO.Path.Combine(here, "update.txt"))
        End Select
        Return Nothing
    End Function

    Function StationList(ByVal stations As IEnumerable(Of String())) As String
        Return <stationlist>
                   <tunein base-m3u="/sbin/tunein-station.m3u"/>
                   <%= From f In stations Select <station name=<%= f(1) %> id=<%= f(0) %> br=<%= f(3) %> genre=<%= f(2) %> ct=<%= f(5) %> lc=<%= f(4) %>/> %>
               </stationlist>.ToString()
    End Function

End Module
