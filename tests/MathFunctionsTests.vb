''' <summary>
''' Checks the geometry routines in MathFunctions: great-circle distance and bearing, the points
''' laid along a path, earth bulge, line of sight with Fresnel zones, and the ground's minimum and
''' maximum. Angles go in as radians through Rad. Tests that need a path build it in the shared
''' MathFunctions.GoogleData, which Ui.Run replaces before each test. FlatPath starts the program
''' first, and the Fresnel test reads its radius back from a main window box.
''' </summary>
Public Class MathFunctionsTests

    Private Shared Function Rad(degrees As Double) As Double
        Return degrees * Math.PI / 180
    End Function

    ''' <summary>The bearing from true north that Button1_Click shows for B seen from A.</summary>
    Private Shared Function ShownBearing(latA As Double, lonA As Double, latB As Double, lonB As Double) As Double
        ' The radian bearing is converted to degrees and subtracted from 360. The asserts show
        ' this gives compass bearings, so due north comes out as 360 rather than 0.
        Return 360 - MathFunctions.radtodeg(MathFunctions.gcbearing(Rad(latA), Rad(lonA), Rad(latB), Rad(lonB)))
    End Function

    ''' <summary>A straight path from 45 N 75 W, heading north, over flat ground at 100 m.</summary>
    Private Shared Sub FlatPath(lengthM As Double)
        Ui.Start()
        ' The course is due north, from 45 N to 46 N along 75 W. B's coordinates go in as zeros.
        Dim course As Double = MathFunctions.gcbearing(Rad(45), Rad(-75), Rad(46), Rad(-75))
        MathFunctions.Create_GE_Points(MathFunctions.GoogleData, lengthM, Rad(45), Rad(-75), 0, 0, course)
        ' There is one point per 30 m, rounded: 30000 m gives 1000 points, 10000 m gives 333 (from
        ' 333.3), and 3000 m gives 100.
        MathFunctions.GoogleData.NumberOfDatapoints = Math.Round(lengthM / 30)
        ' The loop is inclusive, so it also sets point NumberOfDatapoints, the extra point that
        ' lies past B.
        For i As Integer = 0 To MathFunctions.GoogleData.NumberOfDatapoints
            MathFunctions.GoogleData.GE(i) = 100
        Next
    End Sub

    <Fact>
    Sub DistanceOfOneDegreeOnTheEquator()
        ' One degree of longitude on the equator is 2πR/360. With R = 6 378 137 m that is
        ' 111319.49 m, checked to two decimals.
        Assert.Equal(111319.49, MathFunctions.Distance_meters(0, 0, 0, Rad(1)), 2)
    End Sub

    <Fact>
    Sub ShownBearingIsFromTrueNorth()
        ' The third argument is decimal places, so the due-east check allows rounding while the
        ' due-north check holds to six places.
        Assert.Equal(90, ShownBearing(45, -75, 45, -74.9), 0)
        Assert.Equal(360, ShownBearing(45, -75, 45.1, -75), 6)
        ' A point equally south and west of A on the equator gives 225.
        Assert.Equal(225, ShownBearing(0, 0, -0.1, -0.1), 2)
    End Sub

    <Fact>
    Sub PointsRunFromAToBWithOneMorePastB()
        Ui.Run(Sub()
                   Ui.Start()
                   Dim a = (lat:=45.0, lon:=-75.05)
                   Dim b = (lat:=45.02, lon:=-74.95)
                   Dim length As Double = MathFunctions.Distance_meters(Rad(a.lat), Rad(a.lon), Rad(b.lat), Rad(b.lon))
                   Dim course As Double = MathFunctions.gcbearing(Rad(a.lat), Rad(a.lon), Rad(b.lat), Rad(b.lon))
                   MathFunctions.Create_GE_Points(MathFunctions.GoogleData, length, Rad(a.lat), Rad(a.lon), Rad(b.lat), Rad(b.lon), course)
                   Dim points = MathFunctions.GoogleData
                   ' n is the point count for the path's length. The asserts place A at point 0, B
                   ' at point n - 1, and one more point at n beyond B.
                   Dim n As Integer = Math.Round(length / 30)
                   Assert.Equal(a.lat, points.lat_array(0), 6)
                   Assert.Equal(a.lon, points.lon_array(0), 6)
                   Assert.Equal(b.lat, points.lat_array(n - 1), 6)
                   Assert.Equal(b.lon, points.lon_array(n - 1), 6)
                   ' B's stored distance equals the path length rounded to whole metres.
                   Assert.Equal(Math.Round(length), points.distance(n - 1))
                   Assert.True(points.distance(n) > points.distance(n - 1))
                   ' The extra point keeps the course, and since B lies east of A, that point is
                   ' further east still.
                   Assert.True(points.lon_array(n) > b.lon)
               End Sub)
    End Sub

    <Fact>
    Sub EarthBulgeAtMidPath()
        Ui.Run(Sub()
                   FlatPath(30000)
                   MathFunctions.Earth_Curve()
                   Dim points = MathFunctions.GoogleData
                   ' Point 500 of 1000 is 15 015 m from A: 15015 × 14985 / (2 × 8 504 000) = 13.2 m
                   Assert.Equal(113, points.Groundswell(500))
                   ' Point 999 is B: 30000/999 m per step puts point 500 at 15 015 m and point 999
                   ' at 30 000 m. So both ends show no bulge over the flat 100 m.
                   Assert.Equal(100, points.Groundswell(0))
                   Assert.Equal(100, points.Groundswell(999))
               End Sub)
    End Sub

    <Fact>
    Sub LineOfSightAndFresnelZonesForTenKilometresAtTenGigahertz()
        Ui.Run(Sub()
                   FlatPath(10000)
                   MathFunctions.GoogleData.towerheightA = 30
                   MathFunctions.GoogleData.towerheightb = 50
                   MathFunctions.PathEquiment.TXFreq = 10
                   MathFunctions.Radio_link(MathFunctions.GoogleData)
                   MathFunctions.Fresnel_Zone()
                   MathFunctions.Fresnel_Zone60()
                   Dim points = MathFunctions.GoogleData
                   ' Line of sight runs from ground plus tower at each end: 100 + 30 = 130 at A,
                   ' and 100 + 50 = 150 at point 332, which is B (333 points, 0 to 332).
                   Assert.Equal(130, points.path(0))
                   Assert.Equal(150, points.path(332))
                   ' Point 166 is mid-path: line of sight 140 m, radius 17.32 × √(5 × 5 / (10 × 10)) = 8.66 m
                   Assert.Equal(140, points.path(166))
                   Assert.Equal("8.66", Ui.Window.FresnelZone.Text)
                   ' FresnelZone holds the lower edge rounded: 140 − 8.66 = 131.34, which gives
                   ' 131. FresnelZone60 uses 60 % of the radius: 140 − 5.196 = 134.8, which gives
                   ' 135. At A the radius is 0, which leaves 130.
                   Assert.Equal(131, points.FresnelZone(166))
                   Assert.Equal(135, points.FresnelZone60(166))
                   Assert.Equal(130, points.FresnelZone(0))
               End Sub)
    End Sub

    <Fact>
    Sub MinAndMaxOfTheGround()
        Ui.Run(Sub()
                   FlatPath(3000)
                   ' A dip and a peak inside the path set the expected minimum and maximum.
                   MathFunctions.GoogleData.GE(10) = 40
                   MathFunctions.GoogleData.GE(50) = 250
                   ' Point 100 is the one past B (3000 m gives points 0 to 99 and 100): not part of the ground.
                   MathFunctions.GoogleData.GE(100) = 10
                   MathFunctions.Min_Max(MathFunctions.GoogleData)
                   Assert.Equal(40, MathFunctions.GoogleData.MinHeight)
                   Assert.Equal(250, MathFunctions.GoogleData.MaxHeight)
               End Sub)
    End Sub

End Class
