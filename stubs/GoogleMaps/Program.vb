' Stand-in for Google's elevation and static map web services, for a machine that cannot reach
' them. Run it as a web proxy on this machine (http_proxy=http://127.0.0.1:PORT): the program's
' own URLs reach it unchanged.
'
' /maps/api/elevation/xml?locations=lat,lng|...  Elevations come from a terrain of its own: a
'   plain at 100 m with one round hill centred at 45.0 N, 75.0 W, 300·exp(−(r / 1000 m)²) metres
'   above the plain, r the distance from the centre. Resolution is 19.0879040 m within 3 km of
'   the centre and 4.7719760 m elsewhere.
' /maps/api/staticmap?...size=WxH  A plain PNG of that size (640x640 if none is asked): a
'   stand-in for the map renderer, which is not rebuilt.
' Anything else gets 404.
Imports System.Drawing
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Module Program
    Const EarthRadiusM As Double = 6378137
    Const HillLat As Double = 45.0
    Const HillLon As Double = -75.0

    Sub Main(args As String())
        Dim listener As New TcpListener(IPAddress.Loopback, Integer.Parse(args(0)))
        listener.Start()
        Console.WriteLine("listening on 127.0.0.1:" & args(0))
        Do
            Using client As TcpClient = listener.AcceptTcpClient()
                Try
                    Answer(client.GetStream())
                Catch ex As IOException
                    Console.WriteLine("connection lost: " & ex.Message)
                End Try
            End Using
        Loop
    End Sub

    Private Sub Answer(stream As NetworkStream)
        Dim reader As New StreamReader(stream, Encoding.ASCII)
        Dim request As String() = If(reader.ReadLine(), "").Split(" "c)
        If request.Length < 2 Then Return
        Do While reader.ReadLine() <> ""
        Loop
        Dim url As New Uri(request(1), UriKind.RelativeOrAbsolute)
        If Not url.IsAbsoluteUri Then url = New Uri(New Uri("http://localhost"), url)
        Dim query As String = Uri.UnescapeDataString(url.Query.TrimStart("?"c))
        Console.WriteLine(url.AbsolutePath & "?" & query)
        Dim status As String = "200 OK"
        Dim contentType As String = "text/xml"
        Dim body As Byte()
        Select Case url.AbsolutePath
            Case "/maps/api/elevation/xml"
                body = Encoding.UTF8.GetBytes(ElevationXml(Parameter(query, "locations")))
            Case "/maps/api/staticmap"
                contentType = "image/png"
                body = MapImage(Parameter(query, "size"))
            Case Else
                status = "404 Not Found"
                contentType = "text/plain"
                body = Encoding.ASCII.GetBytes("not found")
        End Select
        ' The body ends where the connection closes.
        Dim head As Byte() = Encoding.ASCII.GetBytes("HTTP/1.1 " & status & vbCrLf & "Content-Type: " & contentType & vbCrLf &
            "Connection: close" & vbCrLf & vbCrLf)
        stream.Write(head, 0, head.Length)
        stream.Write(body, 0, body.Length)
    End Sub

    ''' <summary>The value of one query parameter, trimmed; "" when it is absent.</summary>
    Private Function Parameter(query As String, name As String) As String
        For Each pair As String In query.Split("&"c)
            Dim parts As String() = pair.Split(New Char() {"="c}, 2)
            If parts.Length = 2 AndAlso parts(0).Trim() = name Then Return parts(1).Trim()
        Next
        Return ""
    End Function

    Private Function Number(value As Double) As String
        Return value.ToString("0.0000000", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Distance in metres from the hill's centre (haversine).</summary>
    Function DistanceFromHill(lat As Double, lon As Double) As Double
        Dim rad As Double = Math.PI / 180
        Dim a As Double = Math.Sin((lat - HillLat) * rad / 2) ^ 2 + Math.Cos(lat * rad) * Math.Cos(HillLat * rad) * Math.Sin((lon - HillLon) * rad / 2) ^ 2
        Return 2 * EarthRadiusM * Math.Asin(Math.Sqrt(a))
    End Function

    Function Elevation(lat As Double, lon As Double) As Double
        Return 100 + 300 * Math.Exp(-(DistanceFromHill(lat, lon) / 1000) ^ 2)
    End Function

    Private Function ElevationXml(locations As String) As String
        Dim xml As New StringBuilder()
        xml.AppendLine("<?xml version=""1.0"" encoding=""UTF-8""?>")
        xml.AppendLine("<ElevationResponse>")
        xml.AppendLine(" <status>OK</status>")
        For Each location As String In locations.Split("|"c)
            Dim parts As String() = location.Split(","c)
            Dim lat As Double = Double.Parse(parts(0), CultureInfo.InvariantCulture)
            Dim lon As Double = Double.Parse(parts(1), CultureInfo.InvariantCulture)
            Dim resolution As Double = If(DistanceFromHill(lat, lon) <= 3000, 19.087904, 4.771976)
            xml.AppendLine(" <result>")
            xml.AppendLine("  <location>")
            xml.AppendLine("   <lat>" & Number(lat) & "</lat>")
            xml.AppendLine("   <lng>" & Number(lon) & "</lng>")
            xml.AppendLine("  </location>")
            xml.AppendLine("  <elevation>" & Number(Elevation(lat, lon)) & "</elevation>")
            xml.AppendLine("  <resolution>" & Number(resolution) & "</resolution>")
            xml.AppendLine(" </result>")
        Next
        xml.AppendLine("</ElevationResponse>")
        Return xml.ToString()
    End Function

    Private Function MapImage(size As String) As Byte()
        Dim width As Integer = 640
        Dim height As Integer = 640
        Dim parts As String() = size.Split("x"c)
        If parts.Length = 2 Then
            Integer.TryParse(parts(0), width)
            Integer.TryParse(parts(1), height)
        End If
        Using map As New Bitmap(width, height), g As Graphics = Graphics.FromImage(map), png As New MemoryStream()
            g.Clear(Color.LightSteelBlue)
            map.Save(png, Imaging.ImageFormat.Png)
            Return png.ToArray()
        End Using
    End Function
End Module
