''' <summary>
''' Path geometry and clearance: the two sites, the sample points between them and the heights
''' that the charts and DoWeHaveAPath compare. Angles are in radians unless a name says degrees.
''' </summary>
Module MathFunctions
    Public lat1, lon1, lat2, lon2 As Double
    Public rlat1, rlon1, rlat2, rlon2 As Double
    Public pi As Double
    Public PathDistanceM As Double
    Public GoogleData As GE_Point
    Public PathEquiment As SiteEquiment
    Public SiteFileName As String
    Public PathDatabaseName As String
    Public rAzimuth_TN_From_AtoB, Azimuth_TN_From_AtoB As Double
    Public rAzimuth_TN_From_BtoA, Azimuth_TN_From_BtoA As Double

    Const EarthRadiusM As Double = 6378137
    ' k = 4/3 effective earth radius in metres
    Const EffectiveEarthRadiusM As Double = 8504000

    ''' <summary>Great-circle (haversine) distance in metres.</summary>
    Public Function Distance_meters(lat1 As Double, lon1 As Double, lat2 As Double, lon2 As Double) As Double
        Dim a As Double = Math.Sin((lat2 - lat1) / 2) ^ 2 + Math.Cos(lat1) * Math.Cos(lat2) * Math.Sin((lon2 - lon1) / 2) ^ 2
        Return 2 * EarthRadiusM * Math.Asin(Math.Sqrt(a))
    End Function

    ''' <summary>
    ''' Course from the first point to the second in 0..2π, measured with west-positive longitude,
    ''' so for east-positive input it is 2π less the bearing from true north.
    ''' </summary>
    Public Function gcbearing(lat1 As Double, lon1 As Double, lat2 As Double, lon2 As Double) As Double
        Dim tc As Double = Math.Atan2(Math.Sin(lon1 - lon2) * Math.Cos(lat2), Math.Cos(lat1) * Math.Sin(lat2) - Math.Sin(lat1) * Math.Cos(lat2) * Math.Cos(lon1 - lon2))
        Return tc - 2 * Math.PI * Math.Floor(tc / (2 * Math.PI))
    End Function

    Public Function radtodeg(r As Double) As Double
        Return r * 180 / Math.PI
    End Function

    ''' <summary>
    ''' Fills points 0 to N (N = PathDistanceM / 30, rounded) along the great circle from A on the
    ''' course rAzimuth: N − 1 equal steps reach B at point N − 1, and point N is one step past B.
    ''' </summary>
    Public Sub Create_GE_Points(ByRef G_P As GE_Point, PathDistanceM As Double, rlat1 As Double, rlon1 As Double, rlat2 As Double, rlon2 As Double, rAzimuth As Double)
        Dim N As Integer = Math.Round(PathDistanceM / 30)
        Dim stepM As Double = PathDistanceM / Math.Max(N - 1, 1)
        For i As Integer = 0 To N
            Dim d As Double = i * stepM / EarthRadiusM
            Dim lat As Double = Math.Asin(Math.Sin(rlat1) * Math.Cos(d) + Math.Cos(rlat1) * Math.Sin(d) * Math.Cos(rAzimuth))
            Dim dlon As Double = Math.Atan2(Math.Sin(rAzimuth) * Math.Sin(d) * Math.Cos(rlat1), Math.Cos(d) - Math.Sin(rlat1) * Math.Sin(lat))
            G_P.lat_array(i) = radtodeg(lat)
            G_P.lon_array(i) = radtodeg(rlon1 - dlon)
            G_P.distance(i) = Math.Round(i * stepM)
        Next
    End Sub

    ''' <summary>Ground raised by the earth bulge d1·d2 / 2R for k = 4/3.</summary>
    Public Sub Earth_Curve()
        Dim last As Integer = GoogleData.NumberOfDatapoints - 1
        For i As Integer = 0 To last
            Dim d1 As Double = GoogleData.distance(i)
            Dim d2 As Double = GoogleData.distance(last) - d1
            GoogleData.Groundswell(i) = GoogleData.GE(i) + d1 * d2 / (2 * EffectiveEarthRadiusM)
        Next
    End Sub

    ''' <summary>Straight line of sight from antenna A to antenna B.</summary>
    Public Sub Radio_link(ByRef G_P As GE_Point)
        Dim last As Integer = G_P.NumberOfDatapoints - 1
        Dim heightA As Double = G_P.GE(0) + G_P.towerheightA
        Dim heightB As Double = G_P.GE(last) + G_P.towerheightb
        For i As Integer = 0 To last
            G_P.path(i) = heightA + (heightB - heightA) * G_P.distance(i) / G_P.distance(last)
        Next
    End Sub

    Public Sub Min_Max(ByRef G_P As GE_Point)
        G_P.MinHeight = G_P.GE(0)
        G_P.MaxHeight = G_P.GE(0)
        For i As Integer = 1 To G_P.NumberOfDatapoints - 1
            G_P.MinHeight = Math.Min(G_P.MinHeight, G_P.GE(i))
            G_P.MaxHeight = Math.Max(G_P.MaxHeight, G_P.GE(i))
        Next
    End Sub

    ''' <summary>First Fresnel zone radius in metres at point i: 17.32·√(d1·d2 / (f·D)), km and GHz.</summary>
    Private Function FresnelRadius(i As Integer) As Double
        Dim D As Double = GoogleData.distance(GoogleData.NumberOfDatapoints - 1) / 1000
        Dim d1 As Double = GoogleData.distance(i) / 1000
        Return 17.32 * Math.Sqrt(d1 * (D - d1) / (PathEquiment.TXFreq * D))
    End Function

    ''' <summary>Lower edge of the first Fresnel zone; its largest radius goes into MainWindow.FresnelZone.</summary>
    Public Sub Fresnel_Zone()
        Dim maxRadius As Double = 0
        For i As Integer = 0 To GoogleData.NumberOfDatapoints - 1
            Dim r As Double = FresnelRadius(i)
            GoogleData.FresnelZone(i) = GoogleData.path(i) - r
            maxRadius = Math.Max(maxRadius, r)
        Next
        MainWindow.FresnelZone.Text = Math.Round(maxRadius, 2)
    End Sub

    Public Sub Fresnel_Zone60()
        For i As Integer = 0 To GoogleData.NumberOfDatapoints - 1
            GoogleData.FresnelZone60(i) = GoogleData.path(i) - 0.6 * FresnelRadius(i)
        Next
    End Sub

End Module
