''' <summary>
''' Form that fills a GE_Point with elevations in 45-point requests and loads a static map of the
''' path into MainWindow.
''' </summary>
Public Class Google

    Private Sub Google_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub



    '**************************************************************************
    'Purpose is to break the path into segments of 44 samples
    'and then get the google elevation data in XML format

    'Then we need to go through the data line by line to
    'Check for 2 things within the XML file sent by google
    '   1. the resolution is not greater than 15 because anything less
    '      than 15 means google will linearly interpolate between points
    '   2. We pull out the elevation data from the XML file

    Public Sub Request_data(ByRef G_P As GE_Point, PathDistanceM As Double)
        Dim i, j, k, m, full_segments As Integer
        Dim Array_spot As Integer = 0
        Dim Number_of_segments As Double

        Dim GoogleRequestLength As Integer
        Dim q As String
        'google elevation request in Q, storing it here

        Dim reader As System.IO.StreamReader
        Dim contents As String
        Dim sPass() As Object
        Dim expr As String


        'setting the length of the google elevation request

        'Google Data Request Section
        'Create a webrequest
        'a web request is an instant message to the google api,
        'severs asked for 44 datapoints at a time based on location,
        'that is the request



        GoogleRequestLength = 45
        ' Samples are 30 m apart and a full request carries 45 points. For example, 10000 m gives
        ' 333 points and 7.4 batches, Fix keeps 7, and the rest go in the final request.
        Number_of_segments = PathDistanceM / 30 / GoogleRequestLength

        full_segments = Fix(Number_of_segments)


        G_P.NumberOfDatapoints = Math.Round(PathDistanceM / 30)

        'see class definition for how this is disclosed

        'Goes from 0 to 44, then 45 to 87 etc....starting points

        k = 0
        m = GoogleRequestLength

        i = 0
        ' A path under 1350 m has no full batch, so the whole path is sent by the final request
        ' alone.
        Do While i < full_segments

            q = "http://maps.googleapis.com/maps/api/elevation/xml?locations="
            'this is the start of every google request


            '
            For j = k To m - 2
                ' 0 to 44, then 45 to 87
                q = q & G_P.lat_array(j).ToString(CultureInfo.InvariantCulture) & "," & G_P.lon_array(j).ToString(CultureInfo.InvariantCulture) & "|"
                'settup inital request q, uses k as starting value/loop value and M as end value

            Next

            ' After the For loop j is m - 1, one past the last value used, so this adds the
            ' batch's last point without a trailing separator. The first batch sends points 0 to
            ' 44.
            q = q & G_P.lat_array(j).ToString(CultureInfo.InvariantCulture) & "," & G_P.lon_array(j).ToString(CultureInfo.InvariantCulture)
            'need to do this because the for statement will be filled
            ' i (from before) will equal q, so there needs to be an exception for this


            'Initiate the web request to google elevation api
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(q)
            ' A failed request throws here and ends the method, and values from earlier batches
            ' stay in G_P.
            Dim response As System.Net.WebResponse = request.GetResponse()
            reader = New System.IO.StreamReader(response.GetResponseStream())
            contents = reader.ReadToEnd()
            reader.Close()

            'google requ qest has started and this section signifies that we have recieved data back and put it into contents


            'Getting to the data we need
            'Note- contents is what comes back from google, it appears to be in XML form
            'must remove the element </ElevationResponse>
            'because the junk at the end of the line at </ElevationResponse> messes with the strings
            'so it is easier to delete it
            contents = contents.Replace("</ElevationResponse>", "")
            ' Splitting on ">" leaves each value followed by its closing tag, e.g.
            ' "152.7032470</elevation". Left then keeps "152.7032", so a value shorter than 8
            ' characters would carry tag text with it.
            sPass = Split(contents, ">")


            'Looks for and assigns Elevation to array 'GE
            'This statement has to remove the newline character index from line in the google XML
            'If <elevation>90</elevation> works, <elevation>90/elevation>(newline character)
            'the newline character breaks the string comparison if/then statement with elevation



            For m = 0 To sPass.Length - 1
                contents = sPass(m).ToString()
                sPass(m) = contents.Trim()
                expr = sPass(m)


                If expr.Contains("</elevation") Then
                    G_P.GE(Array_spot) = Double.Parse(Strings.Left(sPass(m), 8), CultureInfo.InvariantCulture)
                    Array_spot = Array_spot + 1
                End If


                If expr.Contains("</resolution") Then
                    Dim resolution As Integer
                    ' The 8-character prefix is read with "." as its decimal point, whatever the
                    ' culture, and rounded to Integer, so a non-numeric prefix throws. Any
                    ' resolution above 11 is stored as 15.
                    resolution = Double.Parse(Strings.Left(sPass(m), 8), CultureInfo.InvariantCulture)

                    If resolution > 11 Then
                        G_P.GE_Error(Array_spot - 1) = 15
                    Else : G_P.GE_Error(Array_spot - 1) = resolution
                    End If

                End If

            Next m

            i = i + 1

            'Shifts both starting point and ending point up by the amount dictated in the Request_length
            k = j + 1
            ' m was reused as the parse loop counter, so it must be reset here, after that loop,
            ' before the next batch.
            m = j + GoogleRequestLength - 1

            ''----------------

        Loop

        'This is for getting the data for the last segment of the path that is cut off (since
        ' i set the full_segments of the path to be a bit less than it should be )

        q = "http://maps.googleapis.com/maps/api/elevation/xml?locations="

        For j = k To G_P.NumberOfDatapoints - 1
            ' from the first point no batch has sent, to the last

            q = q & G_P.lat_array(j).ToString(CultureInfo.InvariantCulture) & "," & G_P.lon_array(j).ToString(CultureInfo.InvariantCulture) & "|" & ""
        Next

        ' j is now NumberOfDatapoints, so lat_array and lon_array need NumberOfDatapoints + 1
        ' entries.
        q = q & G_P.lat_array(j).ToString(CultureInfo.InvariantCulture) & "," & G_P.lon_array(j).ToString(CultureInfo.InvariantCulture)

        'getting google to return elevations
        Dim request2 As System.Net.WebRequest = System.Net.WebRequest.Create(q)
        Dim response2 As System.Net.WebResponse = request2.GetResponse()
        reader = New System.IO.StreamReader(response2.GetResponseStream())
        contents = reader.ReadToEnd()
        reader.Close()
        contents = contents.Replace("</ElevationResponse>", "")
        sPass = Split(contents, ">")

        For m = 0 To sPass.Length - 1
            contents = sPass(m).ToString()
            sPass(m) = contents.Trim()
            expr = sPass(m)

            If expr.Contains("</elevation") Then
                G_P.GE(Array_spot) = Double.Parse(Strings.Left(sPass(m), 8), CultureInfo.InvariantCulture)
                Array_spot = Array_spot + 1
            End If


            If expr.Contains("</resolution") Then
                Dim resolution As Integer
                resolution = Double.Parse(Strings.Left(sPass(m), 8), CultureInfo.InvariantCulture)

                If resolution > 11 Then
                    G_P.GE_Error(Array_spot - 1) = 15
                Else : G_P.GE_Error(Array_spot - 1) = resolution
                End If

            End If

        Next m


    End Sub

    Public Sub get_static_map(ByRef G_P As GE_Point, Distance_meters As Double, ByVal maptype As Integer)
        Dim Google_map_URL As String
        Dim Middle As Integer
        Dim GoogleMapUrlFinal As String = ""

        ' Assigning to an Integer rounds, so 10000 m gives 166.67 and index 167, the sample
        ' nearest the midpoint.
        Middle = Distance_meters / 30 / 2

        Google_map_URL = "http://maps.googleapis.com/maps/api/staticmap?center=" & G_P.lat_array(Middle).ToString(CultureInfo.InvariantCulture) & "," & G_P.lon_array(Middle).ToString(CultureInfo.InvariantCulture) & "&size=640x640"


        Google_map_URL = Google_map_URL & "&markers=color:blue%7Clabel:A%7C" & lat1.ToString(CultureInfo.InvariantCulture) & "," & lon1.ToString(CultureInfo.InvariantCulture)
        Google_map_URL = Google_map_URL & "&markers=color:blue%7Clabel:B%7C" & lat2.ToString(CultureInfo.InvariantCulture) & "," & lon2.ToString(CultureInfo.InvariantCulture)

        ' One Zoom value a path, the closest for the shortest: under 2000 m gets Zoom=17, each
        ' further 2000 m one step less, and 18000 m or more Zoom=8.
        If Distance_meters < 2000 Then
            Google_map_URL = Google_map_URL & "&Zoom=17"
        ElseIf Distance_meters < 4000 Then
            Google_map_URL = Google_map_URL & "&Zoom=16"
        ElseIf Distance_meters < 6000 Then
            Google_map_URL = Google_map_URL & "&Zoom=15"
        ElseIf Distance_meters < 8000 Then
            Google_map_URL = Google_map_URL & "&Zoom=14"
        ElseIf Distance_meters < 10000 Then
            Google_map_URL = Google_map_URL & "&Zoom=13"
        ElseIf Distance_meters < 12000 Then
            Google_map_URL = Google_map_URL & "&Zoom=12"
        ElseIf Distance_meters < 14000 Then
            Google_map_URL = Google_map_URL & "&Zoom=11"
        ElseIf Distance_meters < 16000 Then
            Google_map_URL = Google_map_URL & "&Zoom=10"
        ElseIf Distance_meters < 18000 Then
            Google_map_URL = Google_map_URL & "&Zoom=9"
        Else
            Google_map_URL = Google_map_URL & "&Zoom=8"
        End If


        Google_map_URL = Google_map_URL & "&path=color:0x0000ff|weight:5|" & lat1.ToString(CultureInfo.InvariantCulture) & "," & lon1.ToString(CultureInfo.InvariantCulture) & "|" & lat2.ToString(CultureInfo.InvariantCulture) & "," & lon2.ToString(CultureInfo.InvariantCulture)

        ' Any maptype outside 1 to 4 leaves GoogleMapUrlFinal empty, and that empty URL is what
        ' gets downloaded.
        If maptype = 1 Then GoogleMapUrlFinal = Google_map_URL & "&maptype=terrain"
        If maptype = 2 Then GoogleMapUrlFinal = Google_map_URL & "&maptype=roadmap"
        If maptype = 3 Then GoogleMapUrlFinal = Google_map_URL & "&maptype=satellite"
        If maptype = 4 Then GoogleMapUrlFinal = Google_map_URL & "&maptype=hybrid"

        Google_map_URL = GoogleMapUrlFinal

        ' The MemoryStream is not disposed, since a Bitmap built from a stream needs that stream
        ' open for its lifetime.
        MainWindow.PictureBox1.Image = New Bitmap(New System.IO.MemoryStream(New System.Net.WebClient().DownloadData(Google_map_URL)))

    End Sub

End Class
