' Validates the Site A form, converts its degree, minute and second boxes to signed decimal
' degrees, and gets the ground elevation for that point from the Google Maps elevation service. It
' then adds a row to DataGridView3 or overwrites the row at SELIndex. After the grid changes, the
' file at MathFunctions.SiteFileName is copied to a backup and rewritten as comma-separated text
' from every grid row but the last, and RebuildSitePickers is called. MathFunctions.lat1 and lon1
' and My.Settings.SiteIDcounter are shared state that this method overwrites. Validation must pass
' before any network call, grid edit or file write happens.
Imports System.Net
Imports System.IO
Imports Microsoft.Win32

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

#Region "Add or Update Site to A Database"

    ''' <summary>
    ''' Just a integer to make the function easier
    ''' </summary>
    ''' <param name="SELIndex"></param>
    ''' <param name="Message"></param>
    ''' <remarks>All localvariables are set in the UI and if SELIndex = 0 then there is no Updating and just adding new location.
    ''' If selIndex > 0 then just edits that record.
    ''' Throws a windows form error is there is no text in the sitename</remarks>
    Public Sub AddorUpdateSite_A_Database(SELIndex As Integer, Message As String)

        ' These locals first hold the form's values and are later reused to read each grid row
        ' back while the site file is written.
        Dim profileSiteName As String = ""
        Dim siteNameTitle, latdegTitle, latminTitle, lonsecTitle As String
        Dim lat As Integer
        Dim latSec, lonSec, dlat, dlon As Double
        Dim latsecTitle As String
        Dim site1ELEV As Double
        Dim alt As String
        Dim inputsValid As Boolean
        Dim SiteHemisEW1 As Char
        Dim SiteHemisNS1 As Char
        Dim site1Height As Double
        Dim eorwTitle As String
        Dim ID_counter As Integer
        Dim site1_amsl As Double
        Dim dlonTitle As String
        Dim siteIDTitle, norsTitle, londegTitle, lonminTitle, dlatTitle, towerTitle, geTitle, amslTitle As String
        Dim responseData As String
        Dim lon As Integer
        Dim latMin, lonMin As Integer
        Dim SelectedRow As Integer
        ' inputsValid gathers every check below, so each empty or non-numeric box shows its own message,
        ' and nothing is added or saved unless all checks pass.
        inputsValid = True

        ' Only an exactly empty name is rejected, so a name made of spaces passes.
        If Sitename1.Text <> "" Then
            profileSiteName = Sitename1.Text
        Else
            MessageBox.Show("Please Name your Site")
            inputsValid = False
        End If

        ' IsNumeric rejects empty boxes. A fractional entry still passes, and assigning it to an
        ' Integer rounds it, so 40.7 is kept as 41 in the degree column while the decimal latitude
        ' below is computed from the unrounded box text.
        If IsNumeric(Lat1deg.Text) Then
            lat = Lat1deg.Text
        Else
            MessageBox.Show("Site A latitude Deg box needs a value")
            inputsValid = False
        End If
        If IsNumeric(Lat1Min.Text) Then
            latMin = Lat1Min.Text
        Else
            MessageBox.Show("Site A latitude Min box needs a value")
            inputsValid = False
        End If
        If IsNumeric(lat1sec.Text) Then
            latSec = lat1sec.Text
        Else
            MessageBox.Show("Site A latitude Sec box needs a value")
            inputsValid = False
        End If
        If IsNumeric(lon1deg.Text) Then
            lon = lon1deg.Text
        Else
            MessageBox.Show("Site A longitude Deg box needs a value")
            inputsValid = False
        End If
        If IsNumeric(lon1min.Text) Then
            lonMin = lon1min.Text
        Else
            MessageBox.Show("Site A longitude Min box needs a value")
            inputsValid = False
        End If
        If IsNumeric(lon1sec.Text) Then
            lonSec = lon1sec.Text
        Else
            MessageBox.Show("Site A longitude Sec box needs a value")
            inputsValid = False
        End If
        If IsNumeric(site1TH.Text) Then
            site1Height = site1TH.Text
        Else
            MessageBox.Show("Site A Tower Height box needs a value")
            inputsValid = False
        End If
        ' Any text other than "North (+)", including the "N or S" placeholder, is taken as South
        ' here, and the placeholder itself is rejected by the check further down.
        If Site1NorS.Text = "North (+)" Then
            SiteHemisNS1 = "N"
        Else
            dlat = dlat * -1
            SiteHemisNS1 = "S"
        End If
        If Site1EorW.Text = "East (+)" Then
            SiteHemisEW1 = "E"
        Else
            dlon = dlon * -1
            SiteHemisEW1 = "W"
        End If
        If Site1NorS.Text = "N or S" Then
            MessageBox.Show("Please Pick a North or South Hemisphere")
            inputsValid = False
        End If
        If Site1EorW.Text = "E or W" Then
            MessageBox.Show("Please Pick a East or West Hemisphere")
            inputsValid = False
        End If
        If inputsValid = False Then Exit Sub
        ' For example, 40 degrees 30 minutes 36 seconds gives 40 + 30/60 + 36/3600 = 40.51, and a
        ' South (-) choice then makes it -40.51.
        MathFunctions.lat1 = CDbl(Lat1deg.Text) + CDbl(Lat1Min.Text) / 60 + CDbl(lat1sec.Text) / 3600

        If Site1NorS.Text = "South (-)" Then
            MathFunctions.lat1 = MathFunctions.lat1 * -1
        End If
        ' dlat is read back from the rounded text, so the request URL and the grid get the same
        ' six-decimal value that the box shows.
        lat1dec.Text = CStr(Math.Round(MathFunctions.lat1, 6))
        dlat = CDbl(lat1dec.Text)

        MathFunctions.lon1 = CDbl(lon1deg.Text) + CDbl(lon1min.Text) / 60 + CDbl(lon1sec.Text) / 3600

        If Site1EorW.Text = "West (-)" Then
            MathFunctions.lon1 = MathFunctions.lon1 * -1
        End If
        lon1dec.Text = CStr(Math.Round(MathFunctions.lon1, 6))
        dlon = CDbl(lon1dec.Text)

        'Get Site A Elevation from Google Maps. 

        Dim url As String
        url = "http://maps.googleapis.com/maps/api/elevation/xml?locations="
        ' InvariantCulture keeps a dot as the decimal separator, because a comma would be read as
        ' the separator between latitude and longitude, as in locations=-40.51,174.9.
        url = url & dlat.ToString(CultureInfo.InvariantCulture) & "," & dlon.ToString(CultureInfo.InvariantCulture)
        Dim request As WebRequest = WebRequest.Create(url)
        ' A failed request throws here, outside any Try, before any grid row or file has been
        ' changed.
        Dim response As WebResponse = request.GetResponse()
        Dim sr As StreamReader = New StreamReader(response.GetResponseStream())
        responseData = sr.ReadToEnd()
        sr.Close()
        responseData = responseData.Replace("</ElevationResponse>", "")
        Dim responsesplit() As Object
        ' Splitting on '>' leaves the elevation number at the start of a piece that ends in
        ' "</elevation", such as "1608.637</elevation".
        responsesplit = Split(responseData, ">")

        For x As Integer = 0 To responsesplit.Length - 1
            responseData = responsesplit(x).ToString()
            responsesplit(x) = responseData.Trim()
            alt = responsesplit(x)
            If alt.Contains("</elevation") Then
                ' Only the first eight characters are parsed, so "1608.637</elevation" yields
                ' 1608.637. If no piece matches, site1ELEV stays 0, and if several pieces match,
                ' the last one wins.
                site1ELEV = Double.Parse(Strings.Left(responsesplit(x), 8), CultureInfo.InvariantCulture)
            End If
        Next
        site1ge.Text = CStr(Math.Round(site1ELEV, 2))

        ' This is always True here, because invalid input has already left the method.
        If inputsValid = True Then

            ' The next ID is the saved counter plus one. The counter is stored on an add and on an
            ' update alike, so the row written here and the next site added never share an ID.
            ID_counter = My.Settings.SiteIDcounter + 1
            ' A SELIndex of 0 means a new row is added, and any other value is the index of the
            ' grid row to overwrite.
            If SELIndex = 0 Then
                My.Settings.SiteIDcounter = ID_counter

                ' The values are passed in the grid's column order, which is the same 15-field
                ' order the file uses.
                DataGridView3.Rows.Add(ID_counter, profileSiteName, lat, latMin, latSec, SiteHemisNS1, lon, lonMin, lonSec, SiteHemisEW1, dlat, dlon, site1Height, site1ELEV, site1_amsl)
            Else
                My.Settings.SiteIDcounter = ID_counter
                SelectedRow = SELIndex
                ' If a column name or the row index is not found, the error is shown and the save
                ' below still runs with the grid as it stands.
                Try
                    ' The edited row gets the newly issued ID, not the one it had before.
                    DataGridView3.Item("SiteID", SelectedRow).Value = ID_counter
                    DataGridView3.Item("SiteName", SelectedRow).Value = profileSiteName
                    DataGridView3.Item("LatDeg", SelectedRow).Value = lat
                    DataGridView3.Item("LatMin", SelectedRow).Value = latMin
                    DataGridView3.Item("LatSec", SelectedRow).Value = latSec
                    DataGridView3.Item("NorS", SelectedRow).Value = SiteHemisNS1
                    DataGridView3.Item("LonDeg", SelectedRow).Value = lon
                    DataGridView3.Item("LonMin", SelectedRow).Value = lonMin
                    DataGridView3.Item("LonSec", SelectedRow).Value = lonSec
                    DataGridView3.Item("EorW", SelectedRow).Value = SiteHemisEW1
                    DataGridView3.Item("Dlat", SelectedRow).Value = dlat
                    DataGridView3.Item("Dlon", SelectedRow).Value = dlon
                    DataGridView3.Item("TowerHeight", SelectedRow).Value = site1Height
                    DataGridView3.Item("GE", SelectedRow).Value = site1ELEV
                    ' site1_amsl is never assigned in this method, so this column always gets 0.
                    DataGridView3.Item("AMSL_", SelectedRow).Value = site1_amsl

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try

            End If

            SelectedRow = 0

            'Make a backup file of the Sitedata file just in case

            Dim SiteFileVersion As String
            ' A site file named Sites.csv gives Sites_Backup.csv in the same folder.
            SiteFileVersion = Path.ChangeExtension(MathFunctions.SiteFileName, Nothing) & "_Backup" & Path.GetExtension(MathFunctions.SiteFileName)
            Dim writeSites As IO.StreamWriter = Nothing
            Try
                ' An existing backup is deleted first because File.Copy without overwrite throws
                ' when the target already exists. It is kept when there is no site file to copy.
                If File.Exists(SiteFileVersion) AndAlso File.Exists(MathFunctions.SiteFileName) Then
                    File.Delete(SiteFileVersion)
                    File.Copy(MathFunctions.SiteFileName, SiteFileVersion)
                Else
                    ' When the site file itself is missing, this Copy throws, so the Catch shows
                    ' the error, the file is not rewritten and Message is not shown.
                    File.Copy(MathFunctions.SiteFileName, SiteFileVersion)
                End If


                ' The file is deleted and written afresh, so the grid becomes its whole content.
                If (File.Exists(MathFunctions.SiteFileName)) Then
                    File.Delete(MathFunctions.SiteFileName)
                    writeSites = New IO.StreamWriter(MathFunctions.SiteFileName)

                    ' The header titles are taken by position, from 0 to 14, so the column order
                    ' in the grid sets the field order in the file.
                    siteIDTitle = DataGridView3.Columns(0).HeaderText
                    siteNameTitle = DataGridView3.Columns(1).HeaderText
                    latdegTitle = DataGridView3.Columns(2).HeaderText
                    latminTitle = DataGridView3.Columns(3).HeaderText
                    latsecTitle = DataGridView3.Columns(4).HeaderText
                    norsTitle = DataGridView3.Columns(5).HeaderText
                    londegTitle = DataGridView3.Columns(6).HeaderText
                    lonminTitle = DataGridView3.Columns(7).HeaderText
                    lonsecTitle = DataGridView3.Columns(8).HeaderText
                    eorwTitle = DataGridView3.Columns(9).HeaderText
                    dlatTitle = DataGridView3.Columns(10).HeaderText
                    dlonTitle = DataGridView3.Columns(11).HeaderText
                    towerTitle = DataGridView3.Columns(12).HeaderText
                    geTitle = DataGridView3.Columns(13).HeaderText
                    amslTitle = DataGridView3.Columns(14).HeaderText
                    Dim Sitecolumntitles As String = siteIDTitle & "," & siteNameTitle & "," & latdegTitle & "," & latminTitle & "," & _
                    latsecTitle & "," & _
                    norsTitle & "," & londegTitle & "," & lonminTitle & "," & lonsecTitle & "," & _
                    eorwTitle & "," & _
                    dlatTitle & "," & dlonTitle & "," & _
                    towerTitle & "," & _
                    geTitle & "," & amslTitle

                    writeSites.WriteLine(Sitecolumntitles)
                    ' RowCount - 2 stops one short of the last grid row, so with 4 rows only
                    ' indices 0 to 2 are written.
                    For l As Integer = 0 To DataGridView3.RowCount - 2

                        '  Extract the data from the grid

                        ID_counter = DataGridView3.Item(0, l).Value
                        profileSiteName = DataGridView3.Item(1, l).Value
                        lat = DataGridView3.Item(2, l).Value
                        latMin = DataGridView3.Item(3, l).Value
                        latSec = DataGridView3.Item(4, l).Value
                        SiteHemisNS1 = DataGridView3.Item(5, l).Value
                        lon = DataGridView3.Item(6, l).Value
                        lonMin = DataGridView3.Item(7, l).Value
                        lonSec = DataGridView3.Item(8, l).Value
                        SiteHemisEW1 = DataGridView3.Item(9, l).Value
                        dlat = DataGridView3.Item(10, l).Value
                        dlon = DataGridView3.Item(11, l).Value
                        site1Height = DataGridView3.Item(12, l).Value
                        site1ELEV = DataGridView3.Item(13, l).Value
                        site1_amsl = DataGridView3.Item(14, l).Value

                        ' Each row uses the same 15-field order as the header line. The name and the
                        ' decimal numbers go through CsvField, so a comma in them stays in its field.
                        Dim siteData As String = ID_counter & "," & CsvField(profileSiteName) & "," & lat & "," & latMin & "," & CsvField(latSec) & "," & _
                        SiteHemisNS1 & "," & _
                        lon & "," & lonMin & "," & _
                        CsvField(lonSec) & "," & _
                        SiteHemisEW1 & "," & _
                        CsvField(dlat) & "," & CsvField(dlon) & "," & _
                        CsvField(site1Height) & "," & _
                        CsvField(site1ELEV) & "," & CsvField(site1_amsl)

                        writeSites.WriteLine(siteData)


                    Next
                    writeSites.Close()
                End If
                ' This is reached only when the backup copy and the rewrite finished without an
                ' exception.
                MessageBox.Show(Message)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                ' This closes the writer on the error path too, so the site file is not left open
                ' after an exception.
                If writeSites IsNot Nothing Then writeSites.Close()
            End Try

            ' This runs whether or not the save succeeded, as long as the inputs were valid.
            RebuildSitePickers()

        End If
    End Sub
#End Region

End Class
