' Works out a microwave link between two sites from degree-minute-second coordinates and the
' equipment settings, and charts the ground profile between them. The button handler checks the
' input, converts it to decimal and radian coordinates, and derives distance, free-space loss and
' bearings. It then fills the shared GoogleData with path points, maps and elevations, and runs
' the curvature, Fresnel and chart routines in a fixed order before computing the received level.
' The map-type radio buttons and a grid click reuse the same GoogleData and PathDistanceM to
' redraw maps or move the chart to one point.
Imports System.Net
Imports System.IO
Imports Path_Profile_Tool.MathFunctions
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        Dim Alarm As Boolean = False
        Dim path_loss As Double
        Dim FreeSpaceLoss, FREQMHZ As Double
        Dim tempA As Double
        Dim tempB As Double
        Dim rxlevel As Double
        Dim GroundAmsl_1 As Double
        Dim GroundAmsl_2 As Double

        ' Both coordinate checks always run, so both messages can appear. A box that is empty or
        ' not a number fails its check, and any failure sets Alarm and stops all calculation.
        If IsNumeric(Lat1deg.Text) And IsNumeric(Lat1Min.Text) And IsNumeric(lat1sec.Text) And IsNumeric(lon1deg.Text) And IsNumeric(lon1min.Text) And IsNumeric(lon1sec.Text) Then
        Else
            Alarm = True
            MsgBox("Please check Site A Coordinates ")
        End If
        If IsNumeric(lat2deg.Text) And IsNumeric(lat2min.Text) And IsNumeric(lat2sec.Text) And IsNumeric(lon2deg.Text) And IsNumeric(lon2min.Text) And IsNumeric(lon2sec.Text) Then
        Else
            Alarm = True
            MsgBox("Please check Site B Coordinates ")
        End If


        ' A value of exactly 0 counts as missing, so 0 dBm power or a 0 dBi gain also fails. Cable
        ' losses and RXSensitivity are not checked and may be 0.
        If PathEquiment.RadioEquiment = "" Or _
            PathEquiment.TXFreq = 0 Or _
            PathEquiment.AntGainA = 0 Or _
            PathEquiment.RC_A = 0 Or _
            PathEquiment.TXPowerB = 0 Or _
            PathEquiment.AntGainB = 0 Or _
            PathEquiment.RC_B = 0 Or _
            PathEquiment.TXPowerA = 0 _
            Then
            MsgBox("Please Review the Equiment Window the box's in Yellow Each Box must have a Value that is not 0 ")
            Alarm = True
            EquipmentTab.Show()
        End If

        ' Alarm is the only gate, so nothing below runs when any check above failed.
        If Alarm = False Then

            'if we got here we have all the info we need 

            lat1 = Lat1deg.Text + Lat1Min.Text / 60 + lat1sec.Text / (60 * 60)
            ' Text boxes are converted to numbers implicitly. The sign comes only from the
            ' hemisphere box, so degrees are entered positive: 45° 30' 36" South gives 45 + 0.5 +
            ' 0.01 = 45.51, then -45.51.
            If Site1NorS.Text = "South (-)" Then lat1 = lat1 * -1

            lon1 = lon1deg.Text + lon1min.Text / 60 + lon1sec.Text / (60 * 60)
            If Site1EorW.Text = "West (-)" Then lon1 = lon1 * -1

            lat2 = lat2deg.Text + lat2min.Text / 60 + lat2sec.Text / (60 * 60)
            If Site2NorS.Text = "South (-)" Then lat2 = lat2 * -1

            lon2 = lon2deg.Text + lon2min.Text / 60 + lon2sec.Text / (60 * 60)
            If Site2EorW.Text = "West (-)" Then lon2 = lon2 * -1

            ' Rounding to 6 places before the radian conversion keeps the decimal values shown in
            ' the boxes the same as the ones used for distance and bearing.
            lat1 = Math.Round(lat1, 6)
            lon1 = Math.Round(lon1, 6)
            lat2 = Math.Round(lat2, 6)
            lon2 = Math.Round(lon2, 6)
            rlat1 = lat1 * pi / 180.0
            rlon1 = lon1 * pi / 180.0
            rlat2 = lat2 * pi / 180.0
            rlon2 = lon2 * pi / 180.0
            lat1dec.Text = lat1
            lon1dec.Text = lon1
            lat2dec.Text = lat2
            lon2dec.Text = lon2

            PathDistanceM = Distance_meters(rlat1, rlon1, rlat2, rlon2)

            ' Over the limit only the message appears, but the decimal coordinate boxes above have
            ' already been updated.
            If PathDistanceM > 33001 Then
                MsgBox("Maximum distance this tool will calculate is 33 KM please contact us for other options www.Solvarel-CG.net ")
            Else
                ' at this point we have the lats and longs and know the distance
                ' and are ready to build a path with ground elevation for each point along the path to add in each curve resulting in a path


                GoogleData.PathDistanceM = Math.Round(PathDistanceM)

                ' tempA keeps the distance in km for the loss formula below. Paths over 2 km are
                ' shown in km to 2 places and shorter ones in metres to 0.1, which also rounds
                ' PathDistanceM itself. GoogleData keeps its own whole-metre copy.
                tempA = PathDistanceM / 1000
                If PathDistanceM > 2000 Then
                    tempA = Math.Round(tempA, 2)
                    pathlength.Text = tempA & " KM"
                Else
                    PathDistanceM = Math.Round(PathDistanceM, 1)
                    pathlength.Text = PathDistanceM & " M"
                End If

                ' TXFreq is taken as GHz and scaled to MHz, because the free-space loss formula
                ' uses km and MHz: 10 km at 18 GHz gives 20 + 85.11 + 32.44 = 137.55 dB.
                FREQMHZ = PathEquiment.TXFreq * 1000

                path_loss = 20 * Math.Log10(tempA) + 20 * Math.Log10(FREQMHZ) + 32.44

                pathloss.Text = Math.Round(path_loss, 2)

                ' The bearing from gcbearing is converted to degrees and subtracted from 360. Each
                ' direction is computed separately because the reverse bearing on a great circle
                ' is not always the forward one plus 180.
                rAzimuth_TN_From_AtoB = gcbearing(rlat1, rlon1, rlat2, rlon2)
                Azimuth_TN_From_AtoB = 360 - radtodeg(rAzimuth_TN_From_AtoB)
                AZMAtoB.Text = Math.Round(Azimuth_TN_From_AtoB, 2)

                rAzimuth_TN_From_BtoA = gcbearing(rlat2, rlon2, rlat1, rlon1)
                Azimuth_TN_From_BtoA = 360 - radtodeg(rAzimuth_TN_From_BtoA)
                AZMBtoA.Text = Math.Round(Azimuth_TN_From_BtoA, 2)

                GoogleData.towerheightA = PathEquiment.RC_A
                GoogleData.towerheightb = PathEquiment.RC_B

                ' The path points are created first, from site A along the A-to-B bearing, because
                ' both following calls take the same GoogleData and the GE values read below come
                ' after them.
                Create_GE_Points(GoogleData, PathDistanceM, rlat1, rlon1, rlat2, rlon2, rAzimuth_TN_From_AtoB)

                Google.get_static_map(GoogleData, PathDistanceM, 1)

                Google.Request_data(GoogleData, PathDistanceM)

                Dim d2 As Double

                ' The distance is squared in km, scaled by 1000 and divided by 68032 to give
                ' metres: a 20 km path gives 400 × 1000 / 68032 = 5.88 m.
                d2 = GoogleData.PathDistanceM / 1000
                d2 = d2 * d2

                d2 = d2 * 1000 ' to get to m 

                d2 = d2 / 68032 ' 50% fresnel K 4/3 Earth Model

                MaxGroundCurve.Text = Math.Round(d2, 2)

                ' Index 0 is site A and NumberOfDatapoints - 1 is site B.
                site1ge.Text = GoogleData.GE(0)
                site2ge.Text = GoogleData.GE(GoogleData.NumberOfDatapoints - 1)

                tempA = PathEquiment.RC_A
                ' The bulge is shown only: each site's AMSL is its own ground plus its antenna
                ' height, and the tilt angles follow from those two heights.
                tempB = PathEquiment.RC_B

                A_ANT_RC.Text = PathEquiment.RC_A
                B_ANT_RC.Text = PathEquiment.RC_B

                GroundAmsl_1 = tempA + GoogleData.GE(0)
                GroundAmsl_2 = tempB + GoogleData.GE(GoogleData.NumberOfDatapoints - 1)

                site1AMSL.Text = Math.Round(GroundAmsl_1, 0)
                site2AMSL.Text = Math.Round(GroundAmsl_2, 0)

                ' Each tilt is the arctangent of the AMSL difference over the path length, in
                ' degrees. With A at 100 m, B at 150 m and 10000 m, A gets atan(0.005) = 0.29 and
                ' B gets -0.29.
                tempA = GroundAmsl_2 - GroundAmsl_1
                tempA = tempA / GoogleData.PathDistanceM
                tempA = Math.Atan(tempA) * (180 / pi)

                tempB = GroundAmsl_1 - GroundAmsl_2
                tempB = tempB / GoogleData.PathDistanceM
                tempB = Math.Atan(tempB) * (180 / pi)

                site1dt.Text = Math.Round(tempA, 2)
                site2dt.Text = Math.Round(tempB, 2)

                ' CheckedChanged fires only if the button was not already checked, so a map
                ' request follows only when another map type was selected.
                RadioButton1.Checked = True

                ' Create_Chart reads Groundswell, path, FresnelZone, FresnelZone60, GE_Error,
                ' MinHeight and MaxHeight from GoogleData, so the calls before it run first.
                Earth_Curve()

                'setup overall link
                Radio_link(GoogleData)

                Min_Max(GoogleData)

                'rem fresnal zone
                Fresnel_Zone()
                Fresnel_Zone60()

                Create_Chart(GoogleData)

                'error checking
                DoWeHaveAPath(GoogleData)

                defaultView()

                ' Only the A-to-B direction is computed: 20 dBm + 38 - 1 + 38 - 1 - 137.55 =
                ' -43.55 dBm, and with a sensitivity of -70 the margin is 26.45 dB.
                rxlevel = PathEquiment.TXPowerA + PathEquiment.AntGainA - PathEquiment.CablelossA + PathEquiment.AntGainB - PathEquiment.CablelossB
                rxlevel = rxlevel - path_loss
                unfadedRXLevel.Text = Math.Round(rxlevel, 2)
                RXThreshold.Text = Math.Round(PathEquiment.RXSensitivity, 2)
                LinkMargin.Text = Math.Round(rxlevel - PathEquiment.RXSensitivity, 2)
                SiteFreq1.Text = PathEquiment.TXFreq


            End If

        End If

    End Sub


    ''' <summary>
    ''' Each of the four handlers asks for the static map with its own map type number, 1 to 4, from
    ''' the current GoogleData and PathDistanceM. A switch raises CheckedChanged for both the
    ''' unchecked and the checked button.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Google.get_static_map(GoogleData, PathDistanceM, 1)
    End Sub

    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        Google.get_static_map(GoogleData, PathDistanceM, 2)
    End Sub

    Private Sub RadioButton3_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton3.CheckedChanged
        Google.get_static_map(GoogleData, PathDistanceM, 3)
    End Sub

    Private Sub RadioButton4_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton4.CheckedChanged
        Google.get_static_map(GoogleData, PathDistanceM, 4)
    End Sub

    ''' <summary>
    ''' Series are addressed by index 0 to 5, so the chart needs at least six. Ground elevation is
    ''' always drawn. Each other series is cleared first and refilled only when its check box is
    ''' set, so clearing a box empties that layer on the next call.
    ''' </summary>
    Private Sub Create_Chart(ByRef G_P As GE_Point)

        Chart1.Series(0).Points.Clear()
        Dim i, n As Integer

        For i = 0 To G_P.NumberOfDatapoints - 1
            Chart1.Series(0).Points.AddXY(G_P.distance(i), G_P.GE(i))
        Next
        Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Area
        Chart1.Series(0).Name = " Ground Elevation"


        ' The X axis runs over the whole path in metres with a 1000 m grid. Both Y axes share the
        ' same range, 10 m below the lowest point to 100 m above the highest.
        Chart1.ChartAreas(0).AxisX.Minimum = 0
        Chart1.ChartAreas(0).AxisX.Maximum = PathDistanceM
        Chart1.ChartAreas(0).AxisX.MajorGrid.Interval = 1000
        Chart1.ChartAreas(0).AxisX.Interval = 1000

        Chart1.ChartAreas(0).AxisY.Minimum = G_P.MinHeight - 10
        Chart1.ChartAreas(0).AxisY.Maximum = G_P.MaxHeight + 100
        Chart1.ChartAreas(0).AxisY2.Minimum = G_P.MinHeight - 10
        Chart1.ChartAreas(0).AxisY2.Maximum = G_P.MaxHeight + 100
        Chart1.ChartAreas(0).AxisY.Title = "Height In Meters"

        Chart1.ChartAreas(0).AxisY2.Enabled = DataVisualization.Charting.AxisEnabled.True
        Chart1.ChartAreas(0).AxisY2.Title = "Height In Meters"

        Chart1.ChartAreas(0).AxisX.TitleFont = New System.Drawing.Font("Verdana", 10)
        Chart1.ChartAreas(0).AxisY.TitleFont = New System.Drawing.Font("Verdana", 10)
        Chart1.ChartAreas(0).AxisY2.TitleFont = New System.Drawing.Font("Verdana", 10)
        Chart1.Series(0).Color = Color.DarkGreen

        Chart1.Series(1).Points.Clear()
        Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(1).Name = " Correction for Curvature of the Earth "
        If CBEarthCurve.Checked = True Then
            For i = 0 To G_P.NumberOfDatapoints - 1
                Chart1.Series(1).Points.AddXY(G_P.distance(i), G_P.Groundswell(i))
            Next
            Chart1.Series(1).Color = Color.LightGreen
            Chart1.Series(1).BorderWidth = 3
        Else
            Chart1.Series(1).Points.Clear()
        End If


        Chart1.Series(2).Points.Clear()
        Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
        Chart1.Series(2).Name = " Terrain Resolution Error  "
        If CBTerrainError.Checked = True Then
            For i = 0 To G_P.NumberOfDatapoints - 1
                ' n is an Integer, so the curvature plus terrain error value is rounded to whole
                ' metres before plotting.
                n = G_P.Groundswell(i) + G_P.GE_Error(i)
                Chart1.Series(2).Points.AddXY(G_P.distance(i), n)
            Next
            Chart1.Series(2).Color = Color.Red
        Else
            Chart1.Series(2).Points.Clear()
        End If

        Chart1.Series(3).Points.Clear()
        Chart1.Series(3).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(3).Name = " Fresnel Zone"
        If CBFresnelZone.Checked = True Then
            For i = 0 To G_P.NumberOfDatapoints - 1
                Chart1.Series(3).Points.AddXY(G_P.distance(i), G_P.FresnelZone(i))
            Next
            Chart1.Series(3).Color = Color.Pink
            Chart1.Series(3).BorderWidth = 3
            Chart1.Series(3).BorderDashStyle = -1
        Else
            Chart1.Series(3).Points.Clear()
        End If

        Chart1.Series(4).Points.Clear()
        Chart1.Series(4).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(4).Name = " Fresnel Zone 60% "
        If CBfresnelzone60.Checked = True Then
            For i = 0 To G_P.NumberOfDatapoints - 1
                Chart1.Series(4).Points.AddXY(G_P.distance(i), G_P.FresnelZone60(i))
            Next
            Chart1.Series(4).Color = Color.Orange
            Chart1.Series(4).BorderWidth = 3
            Chart1.Series(4).BorderDashStyle = -1
        Else
            Chart1.Series(4).Points.Clear()
        End If

        Chart1.Series(5).Points.Clear()
        Chart1.Series(5).ChartType = DataVisualization.Charting.SeriesChartType.Line
        Chart1.Series(5).Name = " Path"
        If CBPathProfile.Checked = True Then
            For i = 0 To G_P.NumberOfDatapoints - 1
                Chart1.Series(5).Points.AddXY(G_P.distance(i), G_P.path(i))
            Next

            Chart1.Series(5).Color = Color.Blue
            Chart1.Series(5).BorderWidth = 3

            ' Large diamonds on the first and last points mark site A and site B. This needs at
            ' least one data point.
            Chart1.Series(5).Points(0).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond
            Chart1.Series(5).Points(0).MarkerSize = 20
            Chart1.Series(5).Points(G_P.NumberOfDatapoints - 1).MarkerStyle = DataVisualization.Charting.MarkerStyle.Diamond
            Chart1.Series(5).Points(G_P.NumberOfDatapoints - 1).MarkerSize = 20

        Else
            Chart1.Series(5).Points.Clear()
        End If

    End Sub


    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Dim i As Integer
        Dim googlelat As String
        Dim googlelon As String
        Dim Googlestreetmap As String
        i = DataGridView1.CurrentCell.RowIndex

        ' RowIndex −1 is the header row. It and the blank new row hold no point.
        If Not e.RowIndex = -1 AndAlso Not DataGridView1.Rows(e.RowIndex).IsNewRow Then
            ' Columns 0, 1 and 2 are taken as the point id, latitude and longitude.
            GoogleData.Workingdatapoint = DataGridView1.Rows(e.RowIndex).Cells(0).Value.ToString()

            ' Formatting with the invariant culture keeps a dot as the decimal separator in the
            ' URL whatever the system locale.
            googlelat = CDbl(DataGridView1.Rows(e.RowIndex).Cells(1).Value).ToString(CultureInfo.InvariantCulture)

            googlelon = CDbl(DataGridView1.Rows(e.RowIndex).Cells(2).Value).ToString(CultureInfo.InvariantCulture)
            Dim fil As String
            ' Both images share the same centre, marker and zoom 17. They differ only in the
            ' maptype parameter added below.
            Googlestreetmap = "http://maps.googleapis.com/maps/api/staticmap?center=" & googlelat & "," & googlelon & "&size=640x640"
            Googlestreetmap = Googlestreetmap & "&markers=color:blue%7Clabel:P%7C" & googlelat & "," & googlelon
            Googlestreetmap = Googlestreetmap & "&Zoom=17"

            fil = Googlestreetmap & "&maptype=terrain"
            ' The downloads are synchronous and block the form until both images arrive. A failed
            ' request shows its message, and the chart below still moves to the point.
            Try
                PictureBox2.Image = New Bitmap(New MemoryStream(New WebClient().DownloadData(fil)))

                fil = Googlestreetmap & "&maptype=satellite"
                PictureBox3.Image = New Bitmap(New MemoryStream(New WebClient().DownloadData(fil)))
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try


            ' The chart is redrawn around the selected point even when the image downloads above
            ' failed.
            Create_Chart2(GoogleData, GoogleData.Workingdatapoint)
        End If

    End Sub

End Class
