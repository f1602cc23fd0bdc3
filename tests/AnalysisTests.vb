Imports System.Globalization
Imports Stand_in = GoogleMaps.Program

''' <summary>
''' The tests share MathFunctions' module state, such as GoogleData and PathEquiment, which each
''' analysis overwrites, so every test sets its own inputs inside Ui.Run before it checks anything.
''' </summary>
Public Class AnalysisTests

    ''' <summary>
    ''' Starts the program, fills the equipment as the equipment window would and types site A and
    ''' site B into the Main Window tab, each at 45° 0' 0" N and the given longitude West.
    ''' </summary>
    Private Shared Sub Prepare(lonA As (deg As Integer, min As Integer, sec As Double), lonB As (deg As Integer, min As Integer, sec As Double), rcA As Integer, rcB As Integer)
        Ui.Start()
        ' TXFreq is in GHz, as FresnelRadius reads it, and RC_A and RC_B act as antenna heights:
        ' with 300 each, site1AMSL is 100 + 300 = 400 and site2AMSL 210 + 300 = 510 in the first
        ' test.
        MathFunctions.PathEquiment = New SiteEquiment With {.RadioEquiment = "Test radio", .TXFreq = 10, .TXPowerA = 20, .TXPowerB = 20,
            .AntGainA = 35, .AntGainB = 35, .CablelossA = 2, .CablelossB = 2, .RXSensitivity = -80, .RC_A = rcA, .RC_B = rcB}
        Dim w As MainWindow = Ui.Window
        ' Both sites sit on 45° N, the parallel through the hill's centre, so an east-west pair of
        ' longitudes gives a path over or near the top.
        w.Lat1deg.Text = "45" : w.Lat1Min.Text = "0" : w.lat1sec.Text = "0" : w.Site1NorS.Text = "North (+)"
        w.lon1deg.Text = lonA.deg : w.lon1min.Text = lonA.min : w.lon1sec.Text = lonA.sec : w.Site1EorW.Text = "West (-)"
        w.lat2deg.Text = "45" : w.lat2min.Text = "0" : w.lat2sec.Text = "0" : w.Site2NorS.Text = "North (+)"
        w.lon2deg.Text = lonB.deg : w.lon2min.Text = lonB.min : w.lon2sec.Text = lonB.sec : w.Site2EorW.Text = "West (-)"
    End Sub

    ''' <summary>A: 7.1 km west of the hill; B: 1 km east of its top, 8.08 km from A.</summary>
    Private Shared Sub PrepareAcrossTheHill(rcA As Integer, rcB As Integer)
        ' 75° 5' 24" is 75.09° W, and 0.09° of longitude at 45° N is about 0.09 × 78.7 km ≈ 7.08
        ' km; 74° 59' 14.27" is 0.0127° east of 75° W, about 1.00 km, which puts B's ground at 100
        ' + 300·e^(−1) ≈ 210 m.
        Prepare((75, 5, 24), (74, 59, 14.27), rcA, rcB)
    End Sub

    ''' <summary>
    ''' Clicks Button1 and returns Ui.Answer's list, which the tests compare with message texts; an
    ''' empty list means the analysis showed no message.
    ''' </summary>
    Private Shared Function RunAnalysis() As List(Of String)
        Return Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.Button1))
    End Function

    Private Shared Function Warnings() As List(Of String)
        ' Cell 4 of each row holds the warning text, and the grid's blank row for new entries is
        ' left out, so an empty list means no warning at all.
        Return Ui.Window.DataGridView1.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells(4).Value)).ToList()
    End Function

    ''' <summary>The stand-in's ground as the program keeps it: the first 8 characters, as a whole number.</summary>
    Private Shared Function Ground(lat As Double, lon As Double) As Integer
        ' 100 + 300·e^(−1) = 210.3638… is written as "210.3638112", cut to "210.3638" and rounded
        ' by CInt to 210, the same whole metre the program shows.
        Return CInt(Left(Stand_in.Elevation(lat, lon).ToString("0.0000000", CultureInfo.InvariantCulture), 8))
    End Function

    <Fact>
    Sub RunAnalysisWorksOutThePathAndItsLinkBudget()
        Ui.Run(Sub()
                   PrepareAcrossTheHill(300, 300)
                   Dim w As MainWindow = Ui.Window
                   ' Run twice: the second run's figures, points and rows replace the first's.
                   RunAnalysis()
                   ' The second run raises no message, and its figures below must match a single
                   ' run's, so nothing from the first run may be added to them.
                   Assert.Empty(RunAnalysis())
                   ' The figures fit a budget of 20 + 35 + 35 − 2 − 2 − 130.59 = −44.59 dBm, a
                   ' margin of −44.59 + 80 = 35.41 dB, a tilt of atan(110 / 8084) ≈ 0.78° and a
                   ' mid-path bulge of 4042² / (2 × 8504000) ≈ 0.96 m.
                   Dim shown = {w.pathlength, w.pathloss, w.AZMAtoB, w.AZMBtoA, w.MaxGroundCurve, w.site1ge, w.site2ge, w.site1AMSL, w.site2AMSL,
                                w.site1dt, w.site2dt, w.unfadedRXLevel, w.RXThreshold, w.LinkMargin, w.SiteFreq1, w.FresnelZone}.Select(Function(box) box.Text)
                   ' 8084 m at 10 GHz: loss 18.15 + 80 + 32.44 dB; A's ground 100 m, B's 210 m (1 km from the hill's top).
                   ' Each AMSL is that site's ground plus its antenna height; the bulge is only shown.
                   Assert.Equal({"8.08 KM", "130.59", "89.96", "270.04", "0.96", "100", "210", "400", "510",
                                 "0.78", "-0.78", "-44.59", "-80", "35.41", "10", "7.79"}, shown)
                   ' 8084 / 30 = 269.47 rounds to 269, the N that Create_GE_Points spaces its
                   ' steps by.
                   Dim n As Integer = MathFunctions.GoogleData.NumberOfDatapoints
                   Assert.Equal(269, n)
                   ' Series 0 and 5 get one point per sample at once, while series 1 stays empty
                   ' until its box, CBEarthCurve, is ticked, as the redraw test shows.
                   Assert.Equal(n, w.Chart1.Series(0).Points.Count)
                   Assert.Equal(n, w.Chart1.Series(5).Points.Count)
                   Assert.Empty(w.Chart1.Series(1).Points)
                   Assert.Equal(n, w.Chart2.Series(0).Points.Count)
                   Assert.Equal(n, w.Chart2.Series(5).Points.Count)
                   Assert.Equal(n - 2, w.DataGridView2.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   Assert.NotNull(w.PictureBox1.Image)
                   Assert.NotNull(w.PictureBox2.Image)
                   Assert.NotNull(w.PictureBox3.Image)
                   Assert.Empty(Warnings())
               End Sub)
    End Sub

    <Fact>
    Sub LowAntennasAcrossTheHillAreBlocked()
        Ui.Run(Sub()
                   PrepareAcrossTheHill(10, 10)
                   RunAnalysis()
                   ' With 10 m antennas the sight line runs from 110 m at A to about 220 m at B,
                   ' far below the 400 m hilltop it crosses, so only blocking is reported.
                   Assert.NotEmpty(Warnings())
                   Assert.All(Warnings(), Sub(warning) Assert.Equal("Path Blocked", warning))
               End Sub)
    End Sub

    <Fact>
    Sub HarmlessMistakesStopTheAnalysis()
        Ui.Run(Sub()
                   PrepareAcrossTheHill(300, 300)
                   ' "0..5" is not a number, so the coordinate check stops the run before any path
                   ' figure is written.
                   Ui.Window.lon1sec.Text = "0..5"
                   Assert.Equal({"Please check Site A Coordinates "}, RunAnalysis())
                   Assert.Equal("", Ui.Window.pathlength.Text)

                   ' An antenna height of 0 at B fails the equipment check, which also brings up
                   ' the equipment window; it is closed so that the next case starts without it.
                   PrepareAcrossTheHill(300, 0)
                   Assert.Equal({"Please Review the Equiment Window the box's in Yellow Each Box must have a Value that is not 0 "}, RunAnalysis())
                   Assert.True(Path_Profile_Tool.My.MyProject.Forms.EquipmentTab.Visible)
                   Path_Profile_Tool.My.MyProject.Forms.EquipmentTab.Close()
                   Assert.Equal("", Ui.Window.pathlength.Text)

                   ' 26' of longitude is 0.4333°, about 34.1 km at 45° N, over the 33 km limit.
                   Prepare((75, 0, 0), (74, 34, 0), 30, 30)
                   Dim asked As Integer = Ui.Urls.Count
                   Dim messages = RunAnalysis()
                   Assert.Single(messages)
                   Assert.StartsWith("Maximum distance this tool will calculate is 33 KM", messages(0))
                   ' No URL is requested and no chart point is added, so the distance limit is
                   ' checked before the elevations are fetched.
                   Assert.Equal(asked, Ui.Urls.Count)
                   Assert.Empty(Ui.Window.Chart1.Series(0).Points)
               End Sub)
    End Sub

    <Fact>
    Sub MapTypeButtonsAndChartBoxesRedraw()
        Ui.Run(Sub()
                   PrepareAcrossTheHill(300, 300)
                   RunAnalysis()
                   Dim w As MainWindow = Ui.Window
                   For Each choice In {(w.RadioButton2, "roadmap"), (w.RadioButton3, "satellite"), (w.RadioButton4, "hybrid"), (w.RadioButton1, "terrain")}
                       Dim asked As Integer = Ui.Urls.Count
                       ' Ticking a map type alone must request a new static map that ends with
                       ' that maptype and carries exactly one Zoom.
                       choice.Item1.Checked = True
                       ' 8.08 km gets one zoom, Zoom=13.
                       Assert.Contains(Ui.Urls.Skip(asked), Function(u) u.Contains("/staticmap?") And u.EndsWith("&maptype=" & choice.Item2) And
                                           u.Split({"&Zoom="}, StringSplitOptions.None).Length = 2 And u.Contains("&Zoom=13&"))
                   Next
                   Dim n As Integer = MathFunctions.GoogleData.NumberOfDatapoints
                   ' Each tuple is a check box, the chart it drives and the series it fills:
                   ' ticking fills the series with one point per sample and unticking empties it
                   ' again.
                   For Each box In {(w.CBEarthCurve, w.Chart1, 1), (w.CBTerrainError, w.Chart1, 2), (w.CBFresnelZone, w.Chart1, 3), (w.CBfresnelzone60, w.Chart1, 4),
                                    (w.CB2EarthCurve, w.Chart2, 1), (w.CB2TerrainError, w.Chart2, 2), (w.CB2Fresnel, w.Chart2, 3), (w.CB2Fresnel60, w.Chart2, 4)}
                       box.Item1.Checked = True
                       Assert.Equal(n, box.Item2.Series(box.Item3).Points.Count)
                       box.Item1.Checked = False
                       Assert.Empty(box.Item2.Series(box.Item3).Points)
                   Next
                   ' The path profile series is filled after an analysis, so unticking its box
                   ' must clear it on both charts.
                   w.CBPathProfile.Checked = False
                   Assert.Empty(w.Chart1.Series(5).Points)
                   w.CB2Path.Checked = False
                   Assert.Empty(w.Chart2.Series(5).Points)
               End Sub)
    End Sub

    <Fact>
    Sub ClickOnAWarningShowsThatPoint()
        Ui.Run(Sub()
                   PrepareAcrossTheHill(10, 10)
                   Dim w As MainWindow = Ui.Window
                   ' Before any analysis only the blank new row is there: a click on it loads nothing.
                   w.DataGridView1.CurrentCell = w.DataGridView1(0, 0)
                   Dim asked As Integer = Ui.Urls.Count
                   ' Before the analysis the grid has only its blank row, so the click must
                   ' neither request a map nor set an image.
                   Ui.Raise(w.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                   Assert.Equal(asked, Ui.Urls.Count)
                   Assert.Null(w.PictureBox2.Image)
                   RunAnalysis()
                   Dim row As DataGridViewRow = w.DataGridView1.Rows(0)
                   w.DataGridView1.CurrentCell = row.Cells(0)
                   asked = Ui.Urls.Count
                   Ui.Raise(w.DataGridView1, "OnCellClick", New DataGridViewCellEventArgs(0, 0))
                   ' Cells 1 and 2 of a warning row give the point's latitude and longitude; two
                   ' new map requests must be centred on it.
                   Dim centre As String = "center=" & row.Cells(1).Value & "," & row.Cells(2).Value & "&"
                   Assert.Equal(2, Ui.Urls.Skip(asked).Count(Function(u) u.Contains(centre)))
                   Dim distance As Integer = row.Cells(0).Value
                   ' The close-up chart is zoomed to 500 m either side of the warning: a warning
                   ' at 3990 m gives a view from 3490 to 4490.
                   Assert.Equal(distance - 500, w.Chart2.ChartAreas(0).AxisX.ScaleView.ViewMinimum)
                   Assert.Equal(distance + 500, w.Chart2.ChartAreas(0).AxisX.ScaleView.ViewMaximum)
               End Sub)
    End Sub

    <Fact>
    Sub ElevationBatchesReachEveryPointWithItsOwnGround()
        Ui.Run(Sub()
                   Ui.Start()
                   ' From 2.1 km west of the hill's top, heading east: the paths cross it.
                   For Each length As Double In {1000, 5000}
                       ' Create_GE_Points does not read its rlat2 and rlon2 arguments, so the
                       ' zeros passed for them change nothing; the course alone sets the
                       ' direction.
                       Dim course As Double = MathFunctions.gcbearing(45 * Math.PI / 180, -75.03 * Math.PI / 180, 45 * Math.PI / 180, -74.9 * Math.PI / 180)
                       ' 1000 m gives N = 33 with steps of 1000 / 32 = 31.25 m; 5000 m gives N =
                       ' 167 with steps of 5000 / 166 ≈ 30.12 m.
                       MathFunctions.Create_GE_Points(MathFunctions.GoogleData, length, 45 * Math.PI / 180, -75.03 * Math.PI / 180, 0, 0, course)
                       Path_Profile_Tool.My.MyProject.Forms.Google.Request_data(MathFunctions.GoogleData, length)
                       Dim points = MathFunctions.GoogleData
                       ' The loop runs to NumberOfDatapoints itself, so the last checked index is
                       ' the extra point that Create_GE_Points sets one step past the end.
                       For i As Integer = 0 To points.NumberOfDatapoints
                           Assert.Equal(Ground(points.lat_array(i), points.lon_array(i)), points.GE(i))
                           ' Resolution 19.09 m within 3 km of the top is kept as 15; 4.77 m as 5.
                           Dim nearTop As Boolean = Stand_in.DistanceFromHill(points.lat_array(i), points.lon_array(i)) <= 3000
                           Assert.Equal(If(nearTop, 15, 5), points.GE_Error(i))
                       Next
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub DoWeHaveAPathListsEachKindOfWarning()
        Ui.Run(Sub()
                   Ui.Start()
                   ' The ground and its error are set at the first `run` checked points.
                   Dim listed = Function(ground As Integer, groundError As Integer, run As Integer) As List(Of String)
                                    ' Five points 30 m apart with a sight line at 100 m and a 60%
                                    ' Fresnel line at 90 m; the first Fresnel edge and the bulge
                                    ' stay at 0.
                                    Dim points As New GE_Point With {.NumberOfDatapoints = 5}
                                    ReDim points.distance(4), points.lat_array(4), points.lon_array(4), points.GE(4), points.GE_Error(4),
                                          points.FresnelZone(4), points.FresnelZone60(4), points.Groundswell(4), points.path(4)
                                    For i As Integer = 0 To 4
                                        points.distance(i) = i * 30
                                        points.path(i) = 100
                                        points.FresnelZone60(i) = 90
                                    Next
                                    ' Point 0 is never set, so its ground stays at 0 and only
                                    ' points 1 to run carry the test ground.
                                    For i As Integer = 1 To run
                                        points.GE(i) = ground
                                        points.GE_Error(i) = groundError
                                    Next
                                    PathErrorchecking.DoWeHaveAPath(points)
                                    Return Warnings()
                                End Function
                   ' 110 m ground is above the 100 m line, so it is only blocked; none of the
                   ' lower checks are added for it.
                   Assert.Equal({"Path Blocked"}, listed(110, 15, 1))
                   ' 95 m is under the line but 95 + 15 = 110 reaches over it, and 95 m and 110 m
                   ' both lie above the 90 m Fresnel line, giving three warnings.
                   Assert.Equal({"*Path Terrian Error Violation ", "*Fresnel Zone 60%", "*Fresnel Zone 60% GE Error"}, listed(95, 15, 1))
                   ' 85 + 15 = 100 only touches the sight line, which counts as clear, yet it
                   ' rises above 90 m, so only the error warning remains.
                   Assert.Equal({"*Fresnel Zone 60% GE Error"}, listed(85, 15, 1))
                   ' 85 + 5 = 90 touches the 60% line and is not flagged, so a check fires only
                   ' when a height goes strictly past its line.
                   Assert.Empty(listed(85, 5, 1))
                   ' Three points in a row that fail a check are one warning, at the first of them.
                   Assert.Equal({"Path Blocked"}, listed(110, 15, 3))
                   Assert.Equal({"*Path Terrian Error Violation ", "*Fresnel Zone 60%", "*Fresnel Zone 60% GE Error"}, listed(95, 15, 3))
               End Sub)
    End Sub

End Class
