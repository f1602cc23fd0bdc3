Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Threading
Imports Settings = Path_Profile_Tool.My.MySettings
Imports Stand_in = GoogleMaps.Program

''' <summary>
''' Drives the site boxes and the site grid (DataGridView3) on the main window. The tests check the
''' grid, the site file behind it, its backup and the two site pickers. Each Ui.Start without a
''' folder uses a fresh temporary folder, where the site file begins with only its header.
''' </summary>
Public Class SiteTests

    ''' <summary>Types a site into the Site A boxes: 45° N and the given longitude West.</summary>
    Private Shared Sub TypeSiteA(name As String, lonMin As Integer, towerHeight As String)
        Dim w As MainWindow = Ui.Window
        w.Sitename1.Text = name
        w.Lat1deg.Text = "45" : w.Lat1Min.Text = "0" : w.lat1sec.Text = "0" : w.Site1NorS.Text = "North (+)"
        ' lonMin is an Integer assigned to Text, so it appears as a whole number. Alpha, with 0,
        ' is 75° 0' W, which is -75.
        w.lon1deg.Text = "75" : w.lon1min.Text = lonMin : w.lon1sec.Text = "0" : w.Site1EorW.Text = "West (-)"
        w.site1TH.Text = towerHeight
    End Sub

    Private Shared Sub TypeSiteB(name As String, lonMin As Integer, towerHeight As String)
        Dim w As MainWindow = Ui.Window
        w.sitename2.Text = name
        w.lat2deg.Text = "45" : w.lat2min.Text = "0" : w.lat2sec.Text = "0" : w.Site2NorS.Text = "North (+)"
        ' Site B's longitude is 74° and lonMin minutes West, so Bravo's 57 gives 74° 57' W, which
        ' is -74.95.
        w.lon2deg.Text = "74" : w.lon2min.Text = lonMin : w.lon2sec.Text = "0" : w.Site2EorW.Text = "West (-)"
        w.site2TH.Text = towerHeight
    End Sub

    ''' <summary>Starts the program and adds Alpha (site A, on the hill's top) and Bravo (site B, 3' east of it).</summary>
    Friend Shared Function AddAlphaAndBravo() As List(Of String)
        ' Alpha goes in through the Site A boxes and Bravo through the Site B boxes, so both add
        ' buttons are used. The messages from both adds are returned together.
        Ui.Start()
        TypeSiteA("Alpha", 0, "30")
        Dim messages = Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.SiteAaddtodatabase))
        TypeSiteB("Bravo", 57, "40")
        messages.AddRange(Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.SiteBAddtoDatabase)))
        Return messages
    End Function

    Private Shared Function SiteRows() As List(Of String)
        ' Each stored grid row is joined into one comma-separated string, in the same form as the
        ' file's lines.
        Return Ui.Window.DataGridView3.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).
            Select(Function(r) String.Join(",", r.Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value))).ToList()
    End Function

    Private Shared Function SiteFile() As String()
        Return File.ReadAllLines(MathFunctions.SiteFileName)
    End Function

    Private Const Header As String = "SiteID,SiteName,LatDeg,LatMin,LatSec,NorS,LonDeg,LonMin,LonSec,EorW,Dlat,Dlon,Tower Height,GE,AMSL"

    <Fact>
    Sub AddSiteAAndSiteB()
        Ui.Run(Sub()
                   ' The counter is read before the adds, and the first site gets the next value.
                   ' So IDs come from the settings counter.
                   Dim firstID As Integer = Settings.Default.SiteIDcounter + 1
                   Assert.Equal({"Site Added to Database", "Site Added to Database"}, AddAlphaAndBravo())
                   ' After the position fields and the tower height, the GE column holds 400 for
                   ' Alpha on the hill's top and 100 for Bravo, and AMSL holds 0.
                   Dim alpha As String = firstID & ",Alpha,45,0,0,N,75,0,0,W,45,-75,30,400,0"
                   Dim bravo As String = firstID + 1 & ",Bravo,45,0,0,N,74,57,0,W,45,-74.95,40,100,0"
                   Assert.Equal({alpha, bravo}, SiteRows())
                   Assert.Equal({Header, alpha, bravo}, SiteFile())
                   ' The backup holds the file as it was before the latest add: the header and
                   ' Alpha only.
                   Assert.Equal({Header, alpha}, File.ReadAllLines(MathFunctions.SiteFileName.Replace(".csv", "_Backup.csv")))
                   Assert.Equal({"Alpha", "Bravo"}, Ui.Window.Sitename1.Items.Cast(Of String))
                   Assert.Equal({"Alpha", "Bravo"}, Ui.Window.sitename2.Items.Cast(Of String))
               End Sub)
    End Sub

    <Fact>
    Sub AnEmptyBoxShowsItsMessageAndAddsNothing()
        Ui.Run(Sub()
                   Ui.Start()
                   ' The count of requested URLs is taken after start-up, so only the refused adds
                   ' are measured.
                   Dim asked As Integer = Ui.Urls.Count
                   TypeSiteA("Alpha", 0, "30")
                   ' A malformed number is reported in the same way as an empty box, naming the
                   ' box.
                   Ui.Window.lon1sec.Text = "0..5"
                   Assert.Equal({"Site A longitude Sec box needs a value"}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.SiteAaddtodatabase)))
                   TypeSiteB("Charlie", 57, "40")
                   Ui.Window.lat2deg.Text = ""
                   Assert.Equal({"Site B latitude Deg box needs a value"}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.SiteBAddtoDatabase)))
                   ' Neither refused add requested anything over the web.
                   Assert.Equal(asked, Ui.Urls.Count)
                   Assert.Empty(SiteRows())
                   Assert.Equal({Header}, SiteFile())
               End Sub)
    End Sub

    <Fact>
    Sub UpdateSiteAAndSiteB()
        Ui.Run(Sub()
                   AddAlphaAndBravo()
                   Dim w As MainWindow = Ui.Window
                   ' Picking Bravo (index 1) fills the Site A boxes, so this update changes
                   ' Bravo's tower height, field 12.
                   w.Sitename1.SelectedIndex = 1
                   w.site1TH.Text = "55"
                   Assert.Equal({"Site Updated"}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(w.SiteAupdate)))
                   Assert.Equal("55", SiteRows()(1).Split(","c)(12))
                   Assert.Equal("55", SiteFile()(2).Split(","c)(12))
                   w.sitename2.SelectedIndex = 1
                   ' The name typed over the picked one replaces the stored name of the picked
                   ' row, in both the grid and the file.
                   w.sitename2.Text = "Bravo 2"
                   Assert.Equal({"Site Updated"}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(w.SiteBupdate)))
                   Assert.Equal("Bravo 2", SiteRows()(1).Split(","c)(1))
                   Assert.Equal("Bravo 2", SiteFile()(2).Split(","c)(1))
                   ' A site added after the updates gets an ID of its own.
                   TypeSiteA("Charlie", 3, "20")
                   Ui.Answer(DialogResult.OK, Sub() Ui.Click(w.SiteAaddtodatabase))
                   ' Three distinct IDs show that the updates did not set the counter back.
                   Assert.Equal(3, SiteRows().Select(Function(r) r.Split(","c)(0)).Distinct().Count())
               End Sub)
    End Sub

    <Fact>
    Sub DeleteSiteAfterYesOnly()
        Ui.Run(Sub()
                   AddAlphaAndBravo()
                   Dim w As MainWindow = Ui.Window
                   TypeSiteA("Delta", 1, "20")
                   Ui.Answer(DialogResult.OK, Sub() Ui.Click(w.SiteAaddtodatabase))
                   Dim before = SiteRows()
                   ' With the blank new row current, Delete asks nothing and removes nothing.
                   w.DataGridView3.CurrentCell = w.DataGridView3(0, w.DataGridView3.NewRowIndex)
                   Assert.Empty(Ui.Answer(DialogResult.Yes, Sub() Ui.Click(w.DeleteSite)))
                   Assert.Equal(before, SiteRows())
                   w.DataGridView3.CurrentCell = w.DataGridView3(0, 0)
                   Ui.Answer(DialogResult.No, Sub() Ui.Click(w.DeleteSite))
                   Assert.Equal(before, SiteRows())
                   ' The file holds the header plus three sites.
                   Assert.Equal(4, SiteFile().Length)
                   Ui.Answer(DialogResult.Yes, Sub() Ui.Click(w.DeleteSite))
                   ' Yes removes Alpha, the first row, from both the grid and the file.
                   Assert.Equal(before.Skip(1), SiteRows())
                   Assert.Equal({Header}.Concat(before.Skip(1)), SiteFile())
                   ' The pickers follow the grid: the second name is Delta's row, on either side.
                   Assert.Equal({"Bravo", "Delta"}, w.Sitename1.Items.Cast(Of String))
                   Assert.Equal({"Bravo", "Delta"}, w.sitename2.Items.Cast(Of String))
                   w.Sitename1.SelectedIndex = 1
                   w.sitename2.SelectedIndex = 1
                   ' Delta is 75° 1' W, and both pickers, rebuilt from the grid, show it at index
                   ' 1.
                   Assert.Equal({"75", "1", "75", "1"}, {w.lon1deg.Text, w.lon1min.Text, w.lon2deg.Text, w.lon2min.Text})
                   ' A degree cell typed as text fails the rewrite: its message shows, and the site file
                   ' is closed with the rows before it.
                   w.DataGridView3.Item("LatDeg", 1).Value = "4x"
                   w.DataGridView3.CurrentCell = w.DataGridView3(0, 0)
                   Dim said = Ui.Answer(DialogResult.Yes, Sub() Ui.Click(w.DeleteSite))
                   ' Three messages come up: the question, then two more, and the last is not the
                   ' usual confirmation.
                   Assert.Equal(3, said.Count)
                   Assert.NotEqual("Site Deleted", said(2))
                   Assert.Equal({Header}, SiteFile())
               End Sub)
    End Sub

    <Fact>
    Sub PickingASiteFillsItsBoxes()
        Ui.Run(Sub()
                   AddAlphaAndBravo()
                   Dim w As MainWindow = Ui.Window
                   ' AMSL is changed in the grid only. Picking reads the grid, so the box shows
                   ' 140 rather than the 0 stored in the file.
                   w.DataGridView3.Item("AMSL_", 1).Value = 140
                   w.Sitename1.SelectedIndex = 1
                   Assert.Equal({"45", "0", "0", "North (+)", "74", "57", "0", "West (-)", "45", "-74.95", "40", "100", "140"},
                                {w.Lat1deg, w.Lat1Min, w.lat1sec, w.Site1NorS, w.lon1deg, w.lon1min, w.lon1sec, w.Site1EorW, w.lat1dec, w.lon1dec, w.site1TH, w.site1ge, w.site1AMSL}.Select(Function(c) c.Text))
                   ' Picking works the same way on the B side, with Alpha at index 0.
                   w.sitename2.SelectedIndex = 0
                   Assert.Equal({"45", "0", "0", "North (+)", "75", "0", "0", "West (-)", "45", "-75", "30", "400", "0"},
                                {w.lat2deg, w.lat2min, w.lat2sec, w.Site2NorS, w.lon2deg, w.lon2min, w.lon2sec, w.Site2EorW, w.lat2dec, w.lon2dec, w.site2TH, w.site2ge, w.site2AMSL}.Select(Function(c) c.Text))
               End Sub)
    End Sub

    <Fact>
    Sub ADecimalCommaCultureAsksForAndKeepsTheSameSite()
        Ui.Run(Sub()
                   Ui.Start()
                   Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
                   ' German formatting writes decimals with a comma. The typed 30.5 and the 42''
                   ' must still produce a point in the request URL.
                   Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
                   Try
                       TypeSiteA("Alpha", 0, "30.5")
                       Ui.Window.lon1sec.Text = "42"
                       Assert.Equal({"Site Added to Database"}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.SiteAaddtodatabase)))
                       ' 75° 0' 42'' W is 75 + 42/3600 = 75.011667, sent with a point and a minus
                       ' sign.
                       Assert.EndsWith("locations=45,-75.011667", Ui.Urls.Last())
                       ' The expected value is GoogleMaps.Program.Elevation for the same point,
                       ' formatted with seven places in the invariant culture. Its first eight
                       ' characters are compared as a number with field 13 of the new row.
                       Dim ground As String = Stand_in.Elevation(45, -75.011667).ToString("0.0000000", CultureInfo.InvariantCulture)
                       Dim added = Ui.Window.DataGridView3.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)).ToList()
                       Assert.Equal(Double.Parse(Left(ground, 8), CultureInfo.InvariantCulture), CDbl(added(13)))
                       ' Reloading from the same folder under the same culture gives back
                       ' identical text in every cell.
                       Ui.Start(Path.GetDirectoryName(MathFunctions.SiteFileName))
                       Assert.Equal(added, Ui.Window.DataGridView3.Rows(0).Cells.Cast(Of DataGridViewCell).Select(Function(c) CStr(c.Value)))
                   Finally
                       ' The culture is restored because Ui.Run runs every test on one shared
                       ' thread.
                       Thread.CurrentThread.CurrentCulture = culture
                   End Try
               End Sub)
    End Sub

    <Fact>
    Sub DecimalAndDegreeBoxesKeepInStep()
        Ui.Run(Sub()
                   Ui.Start()
                   Dim w As MainWindow = Ui.Window
                   w.lat1dec.Text = "-33.8568"
                   ' -33.8568 splits into 33°, then 0.8568 × 60 = 51.408, giving 51', then 0.408 ×
                   ' 60 = 24.48''. The minus sign becomes South.
                   Assert.Equal({"33", "51", "24.48", "South (-)"}, {w.Lat1deg.Text, w.Lat1Min.Text, w.lat1sec.Text, w.Site1NorS.Text})
                   w.lon2dec.Text = "151.2153"
                   ' 151.2153 gives 0.2153 × 60 = 12.918, so 12', then 0.918 × 60 = 55.08''. The
                   ' positive sign becomes East.
                   Assert.Equal({"151", "12", "55.08", "East (+)"}, {w.lon2deg.Text, w.lon2min.Text, w.lon2sec.Text, w.Site2EorW.Text})
                   Dim letter As New KeyPressEventArgs("a"c)
                   Assert.Equal({"Please enter numbers only"}, Ui.Answer(DialogResult.OK, Sub() Ui.Raise(w.Lat1deg, "OnKeyPress", letter)))
                   ' A letter is refused: the key is marked handled and a message is shown.
                   Assert.True(letter.Handled)
                   Dim point As New KeyPressEventArgs("."c)
                   Assert.Empty(Ui.Answer(DialogResult.OK, Sub() Ui.Raise(w.lat1sec, "OnKeyPress", point)))
                   ' A decimal point is accepted in the seconds box without any message.
                   Assert.False(point.Handled)
               End Sub)
    End Sub

    <Fact>
    Sub ClickOnASiteRowShowsItsMap()
        Ui.Run(Sub()
                   AddAlphaAndBravo()
                   Dim w As MainWindow = Ui.Window
                   w.RBsitemapRoadmap.Checked = True
                   w.PictureBox4.Image = Nothing
                   Dim asked As Integer = Ui.Urls.Count
                   ' Row 2 is the blank new row. Clicking it neither requests a map nor sets the
                   ' picture.
                   w.DataGridView3.CurrentCell = w.DataGridView3(0, 2)
                   Ui.Raise(w.DataGridView3, "OnCellClick", New DataGridViewCellEventArgs(0, 2))
                   Assert.Equal(asked, Ui.Urls.Count)
                   Assert.Null(w.PictureBox4.Image)
                   w.DataGridView3.CurrentCell = w.DataGridView3(0, 1)
                   Ui.Raise(w.DataGridView3, "OnCellClick", New DataGridViewCellEventArgs(0, 1))
                   ' Bravo's row requests a static map centred on its decimal position, with the
                   ' chosen map type last.
                   Assert.StartsWith("http://maps.googleapis.com/maps/api/staticmap?center=45,-74.95&", Ui.Urls.Last())
                   Assert.EndsWith("&maptype=roadmap", Ui.Urls.Last())
                   Assert.NotNull(w.PictureBox4.Image)
                   ' With the map service out of reach, the click shows why and keeps the last map.
                   Dim shown As Drawing.Image = w.PictureBox4.Image
                   ' A listener that is opened and then stopped leaves a loopback port with
                   ' nothing on it. Sending requests there makes the map request fail.
                   Dim closed As New Sockets.TcpListener(IPAddress.Loopback, 0)
                   closed.Start()
                   ' This replaces Ui's recording proxy for the rest of the test. The next
                   ' Ui.Start sets the recording proxy again.
                   WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(closed.LocalEndpoint, IPEndPoint).Port)
                   closed.Stop()
                   Assert.Single(Ui.Answer(DialogResult.OK, Sub() Ui.Raise(w.DataGridView3, "OnCellClick", New DataGridViewCellEventArgs(0, 1))))
                   ' The same Image object is still shown after the failure.
                   Assert.Same(shown, w.PictureBox4.Image)
               End Sub)
    End Sub

End Class
