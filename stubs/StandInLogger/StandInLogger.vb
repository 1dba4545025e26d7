' STAND-IN: not a data logger, and not its firmware. A small console program that plays a
' logger's side of what the launcher (src/Main.vb) asks of one, so that the launcher can be run
' and checked where no logger can be had:
'  - discovery: hears the launcher's datagram on UDP port 30303 and answers, from its own address
'    to the sender's, with three lines: SPACELOGGER, its MAC, its name;
'  - at start it sends once the status that a logger sends after it takes a new address
'    (its MAC, then "DHCP/IP address changed"), so the launcher moves the IP of its row;
'  - HTTP on port 80 of its own address: GET /TIME.htm?time=yyyyMMddHHmmss sets its clock and
'    answers OK, or an error text; GET /LAUNCHER/home.htm answers a page with its name and clock.
' Usage: StandInLogger <name> <mac> <address> <broadcast address>
Imports System.Globalization
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module StandInLogger
    Private clockOffset As TimeSpan = TimeSpan.Zero

    Sub Main(ByVal args As String())
        If args.Length <> 4 Then
            Console.Error.WriteLine("usage: StandInLogger <name> <mac> <address> <broadcast address>")
            Environment.Exit(2)
        End If
        Dim name As String = args(0)
        Dim mac As String = args(1)
        Dim address As IPAddress = IPAddress.Parse(args(2))
        Dim broadcast As IPAddress = IPAddress.Parse(args(3))

        Dim http As New HttpListener()
        http.Prefixes.Add("http://" & address.ToString() & ":80/")
        http.Start()
        Dim web As New Threading.Thread(Sub() Serve(http, name))
        web.IsBackground = True
        web.Start()

        ' The launcher's own socket holds port 30303 on every address; this one shares the port on
        ' the broadcast address only, so it hears broadcasts and leaves unicast to the launcher.
        Dim ear As New UdpClient()
        ear.Client.SetSocketOption(SocketOptionLevel.Socket, SocketOptionName.ReuseAddress, True)
        ear.Client.Bind(New IPEndPoint(broadcast, 30303))
        Dim mouth As New UdpClient(New IPEndPoint(address, 0))
        mouth.EnableBroadcast = True

        Say(mouth, New IPEndPoint(broadcast, 30303), mac, "DHCP/IP address changed")
        Console.WriteLine(name & " (" & mac & ") on " & address.ToString())
        Do
            Dim sender As IPEndPoint = Nothing
            Dim msg As String = Encoding.ASCII.GetString(ear.Receive(sender))
            If msg.StartsWith("Discovery:") Then
                Console.WriteLine("discovery from " & sender.ToString())
                Say(mouth, sender, mac, name)
            End If
        Loop
    End Sub

    Private Sub Say(ByVal u As UdpClient, ByVal toEp As IPEndPoint, ByVal line2 As String, ByVal line3 As String)
        Dim b As Byte() = Encoding.ASCII.GetBytes("SPACELOGGER" & vbCrLf & line2 & vbCrLf & line3 & vbCrLf)
        u.Send(b, b.Length, toEp)
    End Sub

    Private Sub Serve(ByVal http As HttpListener, ByVal name As String)
        Do
            Dim ctx As HttpListenerContext = http.GetContext()
            Dim body As String
            Console.WriteLine("GET " & ctx.Request.RawUrl)
            Select Case ctx.Request.Url.AbsolutePath
                Case "/TIME.htm"
                    Dim value As String = ctx.Request.QueryString("time")
                    Dim t As Date
                    If value IsNot Nothing AndAlso value.Length = 14 AndAlso
                       Date.TryParseExact(value, "yyyyMMddHHmmss", CultureInfo.InvariantCulture, DateTimeStyles.None, t) Then
                        clockOffset = t - Date.UtcNow
                        body = "OK"
                    Else
                        body = "ERROR: time must be a valid date as yyyyMMddHHmmss"
                    End If
                Case "/LAUNCHER/home.htm"
                    Dim n As String = WebUtility.HtmlEncode(name)
                    body = "<html><head><title>" & n & "</title></head><body><h1>" & n & "</h1>" &
                           "<p>Clock: " & (Date.UtcNow + clockOffset).ToString("yyyy-MM-dd HH:mm:ss") & "</p></body></html>"
                    ctx.Response.ContentType = "text/html"
                Case Else
                    ctx.Response.StatusCode = 404
                    body = "Not found"
            End Select
            Dim b As Byte() = Encoding.ASCII.GetBytes(body)
            ctx.Response.ContentLength64 = b.Length
            ctx.Response.OutputStream.Write(b, 0, b.Length)
            ctx.Response.Close()
        Loop
    End Sub
End Module
