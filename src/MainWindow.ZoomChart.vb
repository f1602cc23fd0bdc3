Imports System.IO
Imports System.Net
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

	#Region "Buttons"
	#Region "Required BUTTON load events"

	'  Button Full Form to Default View Link from Pop Out Map
	Private Sub defaultView()
		
		
		' Variables
		Dim latA As String
		Dim latB As String
		Dim lonA As String
		Dim lonB As String
		Dim StrURL As String
		
		'Retrieve Lat Lon A from Popped Form: This is the same as File New All otherwise
		latA = MathFunctions.lat1.ToString(CultureInfo.InvariantCulture)
		lonA = MathFunctions.lon1.ToString(CultureInfo.InvariantCulture)
		
		' ********Make chart form Google Data*********
		
		' **** For Point A ****
		
		' Start to build URL Point A
		StrURL = "http://maps.googleapis.com/maps/api/staticmap?center=" + latA + "," + lonA + "&size=640x640"
		
		StrURL = StrURL + "&" _
				+ "markers=color:blue%7Clabel:A%7C" + latA + "," + lonA
		StrURL = StrURL + "&Zoom=17"
		
		Dim UrlStringGoogleMap As String = ""
		'          ·═·. Add the Mapview Do you want hybrid, Terrain, street, or Satellite?

		UrlStringGoogleMap = StrURL + "&maptype=satellite"
		'            ·═·.  End Google Name: maptype     Options: hybrid, Terrain, street, or Satellite
		PictureBox2.Image = New Bitmap(New MemoryStream(New WebClient().DownloadData(UrlStringGoogleMap)))
		
		' *** For Point B ****
		
		'Retrieve Lat Lon B from Popped Form
		latB = MathFunctions.lat2.ToString(CultureInfo.InvariantCulture)
		lonB = MathFunctions.lon2.ToString(CultureInfo.InvariantCulture)
		
		' Start to build URL Point B
		StrURL = "http://maps.googleapis.com/maps/api/staticmap?center=" + latB + "," + lonB + "&size=640x640"
		
		StrURL = StrURL + "&" _
				+ "markers=color:blue%7Clabel:B%7C" + latB + "," + lonB
		StrURL = StrURL + "&Zoom=17"
		
		'          ·═·. Add the Mapview Do you want hybrid, Terrain, street, or Satellite?
		UrlStringGoogleMap = StrURL + "&maptype=satellite"
		'            ·═·.  End Google Name: maptype     Options: hybrid, Terrain, street, or Satellite
		PictureBox3.Image = New Bitmap(New MemoryStream(New WebClient().DownloadData(UrlStringGoogleMap)))
		
		
		
		Dim Point As Integer
		' Math.Round uses banker's rounding, so 101 samples give 50.5, which rounds to index 50,
		' and 11 samples give index 6. At least one sample is needed.
		Point = Math.Round(MathFunctions.GoogleData.NumberOfDatapoints / 2)
		' Workingdatapoint holds the distance in meters at the middle sample, not its index.
		' Create_Chart2 centres its zoom window on that distance.
		MathFunctions.GoogleData.Workingdatapoint = MathFunctions.GoogleData.distance(Point)
		
		
		'Call a routine to build the charts with the correct trace
		Create_Chart2(MathFunctions.GoogleData, MathFunctions.GoogleData.Workingdatapoint)
		
		
	End Sub
	
	
	
	
	
	
	' =====================================================================================
	' =====================================================================================
	' Create_Chart2 used to display chart data in form 2.  Data from GoogleData
	Private Sub Create_Chart2(ByRef G_P As GE_Point, ByVal point As Integer)
		
		'**********************************************
		' "Groundswell" is distance adjusted for the curvature of the earth.  Makes the ground look like a round swell.


		Dim t As Integer
		
		' Each series is cleared before it is filled, so redrawing replaces the points rather than
		' appending to them.
		Chart2.Series(0).Points.Clear()
		For t = 0 To G_P.NumberOfDatapoints - 1
			' The ground series is always drawn. Series 1 to 5 are filled only when their check
			' box is ticked.
			Chart2.Series(0).Points.AddXY(G_P.distance(t), G_P.GE(t))
		Next
		
		Chart2.Series(0).ChartType = SeriesChartType.Area
		
		Chart2.Series(0).Name = " Ground Elevation"
		'.
		'**************************
		' dual axis
		
		Chart2.ChartAreas(0).AxisX.Minimum = 0
		' The X axis ends at PathDistanceM, so the distance samples are expected to run from 0 to
		' that length.
		Chart2.ChartAreas(0).AxisX.Maximum = MathFunctions.PathDistanceM
		' Grid lines and axis labels fall every 1000 meters of path.
		Chart2.ChartAreas(0).AxisX.MajorGrid.Interval = 1000 ' meters
		Chart2.ChartAreas(0).AxisX.Interval = 1000 ' meters
		
		'.
		'****************************
		
		Chart2.ChartAreas(0).AxisY.Minimum = G_P.MinHeight - 10
		' The Y and Y2 ranges are kept identical, so both side scales read the same heights. The
		' space above the highest ground leaves room for the path and Fresnel lines.
		Chart2.ChartAreas(0).AxisY.Maximum = G_P.MaxHeight + 100
		
		Chart2.ChartAreas(0).AxisY2.Minimum = G_P.MinHeight - 10
		Chart2.ChartAreas(0).AxisY2.Maximum = G_P.MaxHeight + 100
		
		Chart2.ChartAreas(0).AxisX.Title = "Distance in Meters"
		
		Chart2.ChartAreas(0).AxisY.Title = "Height In Meters"
		
		Chart2.ChartAreas(0).AxisY2.Enabled = AxisEnabled.True
		Chart2.ChartAreas(0).AxisY2.Title = "Height In Meters"
		
		Chart2.ChartAreas(0).AxisX.TitleFont = New Font("Verdana", 10)
		Chart2.ChartAreas(0).AxisY.TitleFont = New Font("Verdana", 10)
		Chart2.ChartAreas(0).AxisY2.TitleFont = New Font("Verdana", 10)
		
		
		Chart2.Series(0).Color = Color.DarkGreen
		
		
		
		Chart2.Series(1).Points.Clear()
		
		'Setup series 2 [1]
		Chart2.Series(1).ChartType = SeriesChartType.Line
		Chart2.Series(1).Name = " Correction for Curvature of the Earth "
		
		
		' An unticked box leaves its series empty, but the name is still set, so it stays in the
		' legend.
		If CB2EarthCurve.Checked Then
			For t = 0 To G_P.NumberOfDatapoints - 1
				Chart2.Series(1).Points.AddXY(G_P.distance(t), G_P.Groundswell(t))
			Next
			
			Chart2.Series(1).Color = Color.LightGreen
			Chart2.Series(1).BorderWidth = 3
			
		Else
			Chart2.Series(1).Points.Clear()
		End If
		
		
		
		Chart2.Series(2).Points.Clear()
		'Setup series 3 [2]
		Chart2.Series(2).ChartType = SeriesChartType.FastLine
		Chart2.Series(2).Name = " Terrain Resolution Error  "
		
		Dim Terrain_loss As Integer
		
		
		If CB2TerrainError.Checked Then
			For t = 0 To G_P.NumberOfDatapoints - 1
				' Terrain_loss is an Integer, so the plotted value is whole meters. It stacks the
				' error on top of the curvature-adjusted ground, not the raw elevation.
				Terrain_loss = G_P.Groundswell(t) + G_P.GE_Error(t)
				Chart2.Series(2).Points.AddXY(G_P.distance(t), Terrain_loss)
			Next
			
			Chart2.Series(2).Color = Color.Red
		Else
			Chart2.Series(2).Points.Clear()
		End If
		
		' =====================================================================
		' =========== Fresnel Zones ===============
		Chart2.Series(3).Points.Clear()
		
		'Setup series 4 [3]
		Chart2.Series(3).ChartType = SeriesChartType.Line
		Chart2.Series(3).Name = " Fresnel Zone"
		
		If CB2Fresnel.Checked Then
			For t = 0 To G_P.NumberOfDatapoints - 1
				Chart2.Series(3).Points.AddXY(G_P.distance(t), G_P.FresnelZone(t))
			Next
			Chart2.Series(3).Color = Color.Pink
			Chart2.Series(3).BorderWidth = 3
			Chart2.Series(3).BorderDashStyle = -1
		Else
			Chart2.Series(3).Points.Clear()
		End If
		
		
		'Setup series 5 [4]
		Chart2.Series(4).Points.Clear()
		Chart2.Series(4).ChartType = SeriesChartType.Line
		Chart2.Series(4).Name = " Fresnel Zone 60% "
		
		If CB2Fresnel60.Checked Then
			For t = 0 To G_P.NumberOfDatapoints - 1
				Chart2.Series(4).Points.AddXY(G_P.distance(t), G_P.FresnelZone60(t))
			Next
			Chart2.Series(4).Color = Color.Orange
			Chart2.Series(4).BorderWidth = 3
			Chart2.Series(4).BorderDashStyle = -1
		Else
			Chart2.Series(4).Points.Clear()
		End If
		
		
		Chart2.Series(5).Points.Clear()
		'Setup series 6 [5]
		Chart2.Series(5).ChartType = SeriesChartType.Line
		Chart2.Series(5).Name = " Path"
		
		If CB2Path.Checked Then     ' distance in meters
			For t = 0 To G_P.NumberOfDatapoints - 1
				Chart2.Series(5).Points.AddXY(G_P.distance(t), G_P.path(t))
			Next
			Chart2.Series(5).Color = Color.Blue
			Chart2.Series(5).BorderWidth = 3
			' Points(0) and Points(N-1) exist only because the loop above has just added N points.
			' They mark the two end sites with diamonds.
			Chart2.Series(5).Points(0).MarkerStyle = MarkerStyle.Diamond
			Chart2.Series(5).Points(0).MarkerSize = 20
			Chart2.Series(5).Points(G_P.NumberOfDatapoints - 1).MarkerStyle = MarkerStyle.Diamond
			Chart2.Series(5).Points(G_P.NumberOfDatapoints - 1).MarkerSize = 20
		Else
			Chart2.Series(5).Points.Clear()
		End If
		
		Dim zoom As Integer         ' Adjust the zoom horizontal X axis
		Dim zoomStart As Integer
		Dim zoomEnd As Integer
		zoom = 500
		' The zoom window is point ± 500 meters of X, so a point of 2500 shows 2000 to 3000. A
		' point under 500 gives a negative start.
		zoomStart = point - zoom
		zoomEnd = point + zoom
		Chart2.ChartAreas(0).AxisX.ScaleView.Zoom(zoomStart, zoomEnd)
		' End zoom *****************************
		
		
		
	End Sub
	
	Private Sub SiteAaddtodatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SiteAaddtodatabase.Click
		
		'Add a site to the database to make a repeater
		'Build the databases
		AddorUpdateSite_A_Database(0, "Site Added to Database")
		
	End Sub
	
	Private Sub SiteBAddtoDatabase_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SiteBAddtoDatabase.Click
		AddorUpdateSite_B_Database(0, "Site Added to Database")
	End Sub
	
	
	#End Region
	#End Region

End Class
