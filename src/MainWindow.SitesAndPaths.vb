' Handles the site and path tabs of the main form. Choosing site B fills its coordinate boxes from
' the site grid, the decimal latitude and longitude boxes keep their degree, minute and second
' boxes in step, and the chart option boxes redraw the profile charts. Sites live in DataGridView3
' and paths in DataGridView4. Deleting a site rewrites the site CSV from the grid after taking a
' backup, and adding, deleting or updating a path saves through writePathFile. Path equipment
' passes through the shared PathEquiment object: AddPath copies it into a new path row and
' OK_Click copies a chosen row back into it.
Imports System.IO
Imports System.Net

Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads site B's fields from the DataGridView3 row with the same index as the picker, so the
    ''' picker items must stay in the same order as the grid rows. It also sets the form-level lat2
    ''' and lon2.
    ''' </summary>
    Private Sub sitename2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles sitename2.SelectedIndexChanged
        Dim Rowsel As Integer
        Dim NorS As String
        Dim EorW As String


        Rowsel = sitename2.SelectedIndex
        ' Index -1 means no selection, which also happens when OK_Click looks up a site name that
        ' is not in the picker.
        If Rowsel = -1 Then Exit Sub

        lat2deg.Text = DataGridView3.Item("LatDeg", Rowsel).Value
        lat2min.Text = DataGridView3.Item("LatMin", Rowsel).Value
        lat2sec.Text = DataGridView3.Item("LatSec", Rowsel).Value


        NorS = DataGridView3.Item("NorS", Rowsel).Value

        If NorS = "N" Then
            Site2NorS.Text = "North (+)"
        Else
            Site2NorS.Text = "South (-)"
        End If

        lon2deg.Text = DataGridView3.Item("LonDeg", Rowsel).Value
        lon2min.Text = DataGridView3.Item("LonMin", Rowsel).Value
        lon2sec.Text = DataGridView3.Item("LonSec", Rowsel).Value


        EorW = DataGridView3.Item("EorW", Rowsel).Value

        If EorW = "E" Then
            Site2EorW.Text = "East (+)"
        Else
            Site2EorW.Text = "West (-)"
        End If

        ' Setting lat2dec.Text or lon2dec.Text raises their TextChanged handlers whenever the text
        ' changes. Those handlers rewrite the degree, minute and second boxes and the hemisphere
        ' selection from the decimal value, so the lines below read what the handlers derived from
        ' Dlat and Dlon.
        lat2dec.Text = DataGridView3.Item("Dlat", Rowsel).Value
        lon2dec.Text = DataGridView3.Item("Dlon", Rowsel).Value
        site2TH.Text = DataGridView3.Item("TowerHeight", Rowsel).Value
        site2ge.Text = DataGridView3.Item("GE", Rowsel).Value
        site2AMSL.Text = DataGridView3.Item("AMSL_", Rowsel).Value

        ' Degrees plus minutes/60 plus seconds/3600, negated for South or West. For example,
        ' 51°7'24.44" gives 51 + 0.1166667 + 0.0067889 = 51.1234556, which rounds to 51.123456.
        lat2 = CDbl(lat2deg.Text) + (CDbl(lat2min.Text) / 60) + (CDbl(lat2sec.Text) / 3600)
        If Site2NorS.Text = "South (-)" Then lat2 = lat2 * -1
        lon2 = CDbl(lon2deg.Text) + (CDbl(lon2min.Text) / 60) + (CDbl(lon2sec.Text) / 3600)
        If Site2EorW.Text = "West (-)" Then lon2 = lon2 * -1
        lat2 = Math.Round(lat2, 6)
        lon2 = Math.Round(lon2, 6)

        ' Writing the rounded value back raises lat2dec_TextChanged again, which recomputes the
        ' DMS boxes from the six-place value.
        lat2dec.Text = lat2
        lon2dec.Text = lon2
    End Sub

    ''' <summary>
    ''' Each chart option box redraws the first chart, but only once GoogleData holds a path with a
    ''' nonzero distance, so no chart is drawn before a profile exists.
    ''' </summary>
    Private Sub CBTerrainError_CheckedChanged(sender As Object, e As EventArgs) Handles CBTerrainError.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart(GoogleData)
    End Sub

    Private Sub CBEarthCurve_CheckedChanged(sender As Object, e As EventArgs) Handles CBEarthCurve.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart(GoogleData)
    End Sub

    Private Sub CBFresnelZone_CheckedChanged(sender As Object, e As EventArgs) Handles CBFresnelZone.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart(GoogleData)
    End Sub

    Private Sub CBPathProfile_CheckedChanged(sender As Object, e As EventArgs) Handles CBPathProfile.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart(GoogleData)
    End Sub
    Private Sub CBfresnelzone60_CheckedChanged(sender As Object, e As EventArgs) Handles CBfresnelzone60.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart(GoogleData)
    End Sub

    ''' <summary>
    ''' These boxes drive the second chart instead, which also takes GoogleData.Workingdatapoint.
    ''' The same nonzero path distance guard applies.
    ''' </summary>
    Private Sub CB2EarthCurve_CheckedChanged(sender As Object, e As EventArgs) Handles CB2EarthCurve.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart2(GoogleData, GoogleData.Workingdatapoint)
    End Sub

    Private Sub CB2TerrainError_CheckedChanged(sender As Object, e As EventArgs) Handles CB2TerrainError.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart2(GoogleData, GoogleData.Workingdatapoint)
    End Sub

    Private Sub CB2Fresnel_CheckedChanged(sender As Object, e As EventArgs) Handles CB2Fresnel.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart2(GoogleData, GoogleData.Workingdatapoint)
    End Sub

    Private Sub CB2Fresnel60_CheckedChanged(sender As Object, e As EventArgs) Handles CB2Fresnel60.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart2(GoogleData, GoogleData.Workingdatapoint)
    End Sub

    Private Sub CB2Path_CheckedChanged(sender As Object, e As EventArgs) Handles CB2Path.CheckedChanged
        If GoogleData.PathDistanceM > 0 Then Create_Chart2(GoogleData, GoogleData.Workingdatapoint)
    End Sub

    Private Sub AEquimentbutton_Click(sender As Object, e As EventArgs) Handles AEquimentbutton.Click
        EquipmentTab.Show()
    End Sub

    Private Sub SiteAupdate_Click(sender As Object, e As EventArgs) Handles SiteAupdate.Click


        ' The picker's SelectedIndex is passed as the row to update, which relies on picker order
        ' matching the grid row order.
        AddorUpdateSite_A_Database(Sitename1.SelectedIndex, "Site Updated")


    End Sub

    Private Sub SiteBupdate_Click(sender As Object, e As EventArgs) Handles SiteBupdate.Click
        AddorUpdateSite_B_Database(sitename2.SelectedIndex, "Site Updated")
    End Sub

    ''' <summary>
    ''' Shows a map centred on the clicked site row in PictureBox4, using the Google Static Maps
    ''' service.
    ''' </summary>
    Private Sub DataGridView3_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        Dim googleMapsAPIStr As String
        Dim Lat As String
        Dim Lon As String

        Dim RowSel As Integer
        Dim strmaptype As String
        Dim strsize As String
        Dim strmarker As String

        RowSel = DataGridView3.CurrentCell.RowIndex

        ' Clicks on the column header report row -1 and load no map, nor do clicks on the blank new row.
        If e.RowIndex <> -1 AndAlso Not DataGridView3.Rows(e.RowIndex).IsNewRow Then ' Header row is -1



            ' Cells 10 and 11 are the decimal latitude and longitude columns, the same order the
            ' site file writer uses. The invariant culture keeps a '.' decimal separator in the
            ' URL whatever the user's locale is.
            Lat = CDbl(DataGridView3.Rows(e.RowIndex).Cells(10).Value).ToString(CultureInfo.InvariantCulture)
            Lon = CDbl(DataGridView3.Rows(e.RowIndex).Cells(11).Value).ToString(CultureInfo.InvariantCulture)


            googleMapsAPIStr = "http://maps.googleapis.com/maps/api/staticmap?center=" & Lat & "," & Lon & "&size=640x640"


            ' %7C is the URL-encoded '|' that separates the marker's style, label and location.
            googleMapsAPIStr = googleMapsAPIStr & "&markers=color:blue%7Clabel:*%7C" & Lat & "," & Lon


            googleMapsAPIStr = googleMapsAPIStr & "&Zoom=17"


            ' When none of the satellite, hybrid or roadmap buttons is checked, the map falls back
            ' to terrain.
            If RBsitemapSat.Checked Then

                strmaptype = googleMapsAPIStr & "&maptype=satellite"
            ElseIf RBsitemapHybrid.Checked Then

                strmaptype = googleMapsAPIStr & "&maptype=hybrid"
            ElseIf RBsitemapRoadmap.Checked Then

                strmaptype = googleMapsAPIStr & "&maptype=roadmap"

            Else


                strmaptype = googleMapsAPIStr & "&maptype=terrain"
            End If

            ' The download runs on the UI thread, so the form does not respond until the image
            ' arrives. A failed download shows its message and leaves the last map.
            Try
                PictureBox4.Image = New System.Drawing.Bitmap(New MemoryStream(New WebClient().DownloadData(strmaptype)))
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Removes the current site row from DataGridView3 and then rebuilds the whole site CSV from
    ''' the grid. The old file is kept as a backup first.
    ''' </summary>
    Private Sub DeleteSite_Click(sender As Object, e As EventArgs) Handles DeleteSite.Click
        Dim RowSel As Integer


        ' Requires a real current row. Neither no row nor the blank new row can be deleted.
        If DataGridView3.CurrentRow IsNot Nothing AndAlso DataGridView3.CurrentRow.Index >= 0 AndAlso Not DataGridView3.CurrentRow.IsNewRow Then

            RowSel = DataGridView3.CurrentRow.Index
            Dim result As DialogResult
            result = MessageBox.Show("Do you wish to Delete the currently selected site?",
                     "Delete Site", System.Windows.Forms.MessageBoxButtons.YesNo)

            If result = DialogResult.Yes Then
                MsgBox("index = " + CStr(DataGridView3.CurrentRow.Index))
                ' The row leaves the grid before the file is written, so the rewritten file never
                ' contains it.
                DataGridView3.Rows.Remove(DataGridView3.Rows(RowSel))

                Dim csvfilenamebackup As String
                Dim SitesFile As System.IO.StreamWriter = Nothing

                ' Inserts _Backup before the extension, so for example sites.csv becomes
                ' sites_Backup.csv.
                csvfilenamebackup = Path.ChangeExtension(SiteFileName, Nothing) & "_Backup" & Path.GetExtension(SiteFileName)
                Try
                    ' File.Copy without the overwrite flag throws if the target exists, so any old
                    ' backup is deleted first, unless there is no site file to copy over it.
                    If System.IO.File.Exists(csvfilenamebackup) AndAlso System.IO.File.Exists(SiteFileName) Then
                        System.IO.File.Delete(csvfilenamebackup)
                        System.IO.File.Copy(SiteFileName, csvfilenamebackup)
                    Else
                        ' This branch also runs when the backup exists but the site file does not.
                        ' File.Copy then throws, and the catch shows the message.
                        System.IO.File.Copy(SiteFileName, csvfilenamebackup)
                    End If

                    ' The old file is deleted and recreated rather than appended to. The backup
                    ' taken above keeps the previous contents if writing the rows fails partway.
                    If System.IO.File.Exists(SiteFileName) Then
                        System.IO.File.Delete(SiteFileName)

                        SitesFile = New System.IO.StreamWriter(SiteFileName)


                        Dim Columnsiteid As String
                        Dim Columnlocationname As String
                        Dim Columnlatdeg As String
                        Dim Columnlatmin As String
                        Dim Columnlatsec As String
                        Dim ColumnNS As String
                        Dim Columnlondeg As String
                        Dim Columnlonmin As String
                        Dim Columnlonsec As String
                        Dim ColumnEW As String
                        Dim Columndlat As String
                        Dim Columndlon As String
                        Dim ColumnHT As String
                        Dim ColumnGE As String
                        Dim ColumnAMSL_ As String

                        ' The header line reuses the grid's column header texts in column order 0
                        ' to 14, so the columns must stay in this order for the file layout to
                        ' hold.
                        Columnsiteid = DataGridView3.Columns(0).HeaderText
                        Columnlocationname = DataGridView3.Columns(1).HeaderText
                        Columnlatdeg = DataGridView3.Columns(2).HeaderText
                        Columnlatmin = DataGridView3.Columns(3).HeaderText
                        Columnlatsec = DataGridView3.Columns(4).HeaderText
                        ColumnNS = DataGridView3.Columns(5).HeaderText
                        Columnlondeg = DataGridView3.Columns(6).HeaderText
                        Columnlonmin = DataGridView3.Columns(7).HeaderText
                        Columnlonsec = DataGridView3.Columns(8).HeaderText
                        ColumnEW = DataGridView3.Columns(9).HeaderText
                        Columndlat = DataGridView3.Columns(10).HeaderText
                        Columndlon = DataGridView3.Columns(11).HeaderText
                        ColumnHT = DataGridView3.Columns(12).HeaderText
                        ColumnGE = DataGridView3.Columns(13).HeaderText
                        ColumnAMSL_ = DataGridView3.Columns(14).HeaderText
                        Dim siteLine As String = Columnsiteid + "," + Columnlocationname + "," + Columnlatdeg + "," + Columnlatmin + "," + Columnlatsec + "," + ColumnNS + "," + Columnlondeg + "," + Columnlonmin + "," + Columnlonsec + "," + ColumnEW + "," + Columndlat + "," + Columndlon + "," + ColumnHT + "," + ColumnGE + "," + ColumnAMSL_
                        SitesFile.WriteLine(siteLine)


                        ' Stops at RowCount - 2, which leaves out the last grid row, the blank new
                        ' row.
                        For J = 0 To DataGridView3.RowCount - 2


                            Dim tmpsiteid As Integer
                            Dim tmpsitename As String
                            Dim tmpdeg As Integer
                            Dim tmpmin As Integer
                            Dim tmpsec As Double
                            Dim tmpNS As Char
                            Dim tmplondeg As Integer
                            Dim tmplonmin As Integer
                            Dim tmplonsec As Double
                            Dim tmpEW As Char
                            Dim tmpdec_lat As Double
                            Dim tmpdec_lon As Double
                            Dim tmpth As Double
                            Dim tmpge As Double
                            Dim tmpamsl As Double

                            ' Each cell value is converted to the typed local by assignment. A
                            ' cell that cannot convert throws, and the catch below reports the
                            ' error.
                            tmpsiteid = DataGridView3.Item(0, J).Value
                            tmpsitename = DataGridView3.Item(1, J).Value
                            tmpdeg = DataGridView3.Item(2, J).Value
                            tmpmin = DataGridView3.Item(3, J).Value
                            tmpsec = DataGridView3.Item(4, J).Value
                            tmpNS = DataGridView3.Item(5, J).Value
                            tmplondeg = DataGridView3.Item(6, J).Value
                            tmplonmin = DataGridView3.Item(7, J).Value
                            tmplonsec = DataGridView3.Item(8, J).Value
                            tmpEW = DataGridView3.Item(9, J).Value
                            tmpdec_lat = DataGridView3.Item(10, J).Value
                            tmpdec_lon = DataGridView3.Item(11, J).Value
                            tmpth = DataGridView3.Item(12, J).Value
                            tmpge = DataGridView3.Item(13, J).Value
                            tmpamsl = DataGridView3.Item(14, J).Value

                            siteLine = tmpsiteid & "," & CsvField(tmpsitename) & "," & tmpdeg & "," & tmpmin & "," & CsvField(tmpsec) & "," & tmpNS & "," & tmplondeg & "," & tmplonmin & "," & CsvField(tmplonsec) & "," & tmpEW & "," & CsvField(tmpdec_lat) & "," & CsvField(tmpdec_lon) & "," & CsvField(tmpth) & "," & CsvField(tmpge) & "," & CsvField(tmpamsl)
                            SitesFile.WriteLine(siteLine)

                        Next


                        SitesFile.Close()
                    End If
                    MessageBox.Show("Site Deleted")
                Catch ex As Exception

                    MessageBox.Show(ex.Message)
                Finally
                    ' The writer is closed on every exit, including an exception thrown while
                    ' writing.
                    If SitesFile IsNot Nothing Then SitesFile.Close()
                End Try
                ' Runs whether or not the file rewrite succeeded, because the grid row is already
                ' gone by this point.
                RebuildSitePickers()
            End If


        End If

    End Sub


    ''' <summary>
    ''' Adds a path row to DataGridView4 only when both picker texts match a site name in
    ''' DataGridView3. The new row takes its equipment values from PathEquiment.
    ''' </summary>
    Private Sub AddPath_Click(sender As Object, e As EventArgs) Handles AddPath.Click
        ' Need to check both Sites are added so look up the SitesIds from the grid
        Dim i As Integer = 0

        Dim sitea As Boolean = False
        Dim siteb As Boolean = False
        Dim siteaid As Integer
        Dim siteAname As String = ""
        Dim sitebid As Integer
        Dim siteBname As String = ""

        ' Linear search that stops at the first row whose SiteName equals the picker text, so with
        ' duplicate names the first row wins. An empty picker text never matches.
        While i < DataGridView3.RowCount And sitea = False  ' Until sitea has been found

            If Sitename1.Text = DataGridView3.Item("SiteName", i).Value And Sitename1.Text <> "" Then
                sitea = True
                siteaid = DataGridView3.Item("SiteID", i).Value
                siteAname = DataGridView3.Item("SiteName", i).Value
            End If

            i = i + 1
        End While

        i = 0
        While i < DataGridView3.RowCount And siteb = False  ' Until siteb has been found

            If sitename2.Text = DataGridView3.Item("SiteName", i).Value And sitename2.Text <> "" Then
                siteb = True
                sitebid = DataGridView3.Item("SiteID", i).Value
                siteBname = DataGridView3.Item("SiteName", i).Value
            End If

            i = i + 1
        End While

        If sitea = True And siteb = True Then
            Dim rownum As Integer
            ' RowCount - 1 is the index of the blank new row. Rows.Add inserts the new row at that
            ' index, just above the blank row, so rownum addresses the added row.
            rownum = DataGridView4.RowCount - 1
            Try
                DataGridView4.Rows.Add()

                DataGridView4.Item("SiteIDA", rownum).Value = siteaid
                DataGridView4.Item("SiteAName", rownum).Value = siteAname
                DataGridView4.Item("RCA", rownum).Value = PathEquiment.RC_A
                DataGridView4.Item("SiteidB", rownum).Value = sitebid
                DataGridView4.Item("SiteBName", rownum).Value = siteBname
                DataGridView4.Item("RCB", rownum).Value = PathEquiment.RC_B
                DataGridView4.Item("RadioType", rownum).Value = PathEquiment.RadioEquiment
                DataGridView4.Item("Manufacture", rownum).Value = PathEquiment.Manufacture
                DataGridView4.Item("Model", rownum).Value = PathEquiment.Model
                DataGridView4.Item("TXFreq", rownum).Value = PathEquiment.TXFreq
                DataGridView4.Item("RXFreq", rownum).Value = PathEquiment.RXFreq
                DataGridView4.Item("TXChannel", rownum).Value = PathEquiment.TXChannel
                DataGridView4.Item("RXChannel", rownum).Value = PathEquiment.RXChannel
                DataGridView4.Item("Bandwidth", rownum).Value = PathEquiment.Bandwidth
                DataGridView4.Item("ModulationType", rownum).Value = PathEquiment.TXModulation
                DataGridView4.Item("DuplexSpacing", rownum).Value = PathEquiment.DuplexSpacing
                DataGridView4.Item("ReceiverSensitivity", rownum).Value = PathEquiment.RXSensitivity
                DataGridView4.Item("FadeMargin", rownum).Value = PathEquiment.Fademargin
                ' The polarisation and ATPC cells are only ever set to True here. When a flag is
                ' False, the cell keeps the new row's default value.
                If PathEquiment.PolarH = True Then DataGridView4.Item("PolH", rownum).Value = True
                If PathEquiment.PolarV = True Then DataGridView4.Item("PolV", rownum).Value = True
                If PathEquiment.ATPC = True Then DataGridView4.Item("ATPC", rownum).Value = True
                DataGridView4.Item("TargetRSL", rownum).Value = PathEquiment.targetRSL
                DataGridView4.Item("RadioATXpower", rownum).Value = PathEquiment.TXPowerA
                DataGridView4.Item("RadioAAntGain", rownum).Value = PathEquiment.AntGainA
                DataGridView4.Item("RadioAAntType", rownum).Value = PathEquiment.AntTypeA
                DataGridView4.Item("RadioAAntSize", rownum).Value = PathEquiment.AntSizeA
                DataGridView4.Item("RadioACableLoss", rownum).Value = PathEquiment.CablelossA
                DataGridView4.Item("RadioBTXPower", rownum).Value = PathEquiment.TXPowerB
                DataGridView4.Item("RadioBAntGain", rownum).Value = PathEquiment.AntGainB
                DataGridView4.Item("RadioBAntType", rownum).Value = PathEquiment.AntTypeB
                DataGridView4.Item("RadioBAntSize", rownum).Value = PathEquiment.AntSizeB
                DataGridView4.Item("RadioBCableLoss", rownum).Value = PathEquiment.CablelossB

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
            ' Saves after the Try block, so it still runs if filling a cell threw; the cells
            ' filled before the error are kept.
            writePathFile("Path Added to Database")
        Else

            MsgBox(" Please make sure you have added both sites to the Site Database ")

        End If

    End Sub

    ''' <summary>
    ''' Removes the current path row after confirmation and then rewrites the path store so the
    ''' removal is saved.
    ''' </summary>
    Private Sub Delete_Click(sender As Object, e As EventArgs) Handles Delete.Click
        Dim RowSel As Integer

        If DataGridView4.CurrentRow IsNot Nothing AndAlso DataGridView4.CurrentRow.Index >= 0 AndAlso Not DataGridView4.CurrentRow.IsNewRow Then

            RowSel = DataGridView4.CurrentRow.Index
            Dim result As DialogResult

            result = MessageBox.Show("Do you wish to Delete the currently selected Path?",
                    "Delete Path", System.Windows.Forms.MessageBoxButtons.YesNo)

            If result = DialogResult.Yes Then

                DataGridView4.Rows.Remove(DataGridView4.Rows(RowSel))
                writePathFile("Path Removed from Database")

            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits made directly in DataGridView4 are already in the grid, so committing them only needs
    ''' writePathFile after confirmation.
    ''' </summary>
    Private Sub Update_Click(sender As Object, e As EventArgs) Handles Update.Click
        Dim RowSel As Integer

        If DataGridView4.CurrentRow.Index >= 0 Then

            RowSel = DataGridView4.CurrentRow.Index
            Dim result As DialogResult

            result = MessageBox.Show("Do you wish to Commit the Changes to the Path Database?",
                    "Update Path", System.Windows.Forms.MessageBoxButtons.YesNo)

            If result = DialogResult.Yes Then
                writePathFile("Path Updated")


            End If
        End If
    End Sub

    Private Sub Map_Click(sender As Object, e As EventArgs) Handles Map.Click
        MsgBox("Still working on this detail not sure if it will call google earth or google maps or mapinfo or export a KML file ")
    End Sub

    ''' <summary>
    ''' Takes the path row the user clicked back to the Main Window tab: its two sites are picked as
    ''' a user would pick them, and its equipment goes into PathEquiment (Capacity, which the grid
    ''' has not, stays).
    ''' </summary>
    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Dim row As DataGridViewRow = DataGridView4.CurrentRow
        If row Is Nothing OrElse row.IsNewRow Then
            MsgBox("Please select the path to use")
            Exit Sub
        End If
        ' IndexOf returns -1 when the name is not in the picker, which clears the selection.
        ' Setting sitename2's index raises sitename2_SelectedIndexChanged, which fills site B's
        ' coordinates.
        Sitename1.SelectedIndex = Sitename1.Items.IndexOf(row.Cells("SiteAName").Value)
        sitename2.SelectedIndex = sitename2.Items.IndexOf(row.Cells("SiteBName").Value)
        PathEquiment.RC_A = row.Cells("RCA").Value
        PathEquiment.RC_B = row.Cells("RCB").Value
        PathEquiment.RadioEquiment = row.Cells("RadioType").Value
        PathEquiment.Manufacture = row.Cells("Manufacture").Value
        PathEquiment.Model = row.Cells("Model").Value
        PathEquiment.TXFreq = row.Cells("TXFreq").Value
        PathEquiment.RXFreq = row.Cells("RXFreq").Value
        PathEquiment.TXChannel = row.Cells("TXChannel").Value
        PathEquiment.RXChannel = row.Cells("RXChannel").Value
        PathEquiment.Bandwidth = row.Cells("Bandwidth").Value
        PathEquiment.TXModulation = row.Cells("ModulationType").Value
        PathEquiment.DuplexSpacing = row.Cells("DuplexSpacing").Value
        PathEquiment.RXSensitivity = row.Cells("ReceiverSensitivity").Value
        PathEquiment.Fademargin = row.Cells("FadeMargin").Value
        ' Comparing the cell with True turns an empty or unchecked cell into False rather than
        ' leaving Nothing.
        PathEquiment.PolarH = row.Cells("PolH").Value = True
        PathEquiment.PolarV = row.Cells("PolV").Value = True
        PathEquiment.ATPC = row.Cells("ATPC").Value = True
        PathEquiment.targetRSL = row.Cells("TargetRSL").Value
        PathEquiment.TXPowerA = row.Cells("RadioATXpower").Value
        PathEquiment.AntGainA = row.Cells("RadioAAntGain").Value
        PathEquiment.AntTypeA = row.Cells("RadioAAntType").Value
        PathEquiment.AntSizeA = row.Cells("RadioAAntSize").Value
        PathEquiment.CablelossA = row.Cells("RadioACableLoss").Value
        PathEquiment.TXPowerB = row.Cells("RadioBTXPower").Value
        PathEquiment.AntGainB = row.Cells("RadioBAntGain").Value
        PathEquiment.AntTypeB = row.Cells("RadioBAntType").Value
        PathEquiment.AntSizeB = row.Cells("RadioBAntSize").Value
        PathEquiment.CablelossB = row.Cells("RadioBCableLoss").Value
        ' Switches to the main tab so that the chosen sites and equipment are in view.
        TabControl1.SelectedTab = TabPage1
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.ShowDialog()
    End Sub


    ''' <summary>
    ''' Splits a typed decimal latitude into hemisphere, degrees, whole minutes and seconds. For
    ''' example, -33.8675 selects index 1, then gives 33°, 0.8675 × 60 = 52.05 so 52', and 0.05 × 60
    ''' = 3.0".
    ''' </summary>
    Private Sub lat1dec_TextChanged(sender As Object, e As EventArgs) Handles lat1dec.TextChanged

        Dim dec_latorlon As Double
        Dim deg As Integer
        Dim min As Double
        Dim sec As Double

        ' Text that does not parse, such as a lone '-' while the user is still typing, leaves the
        ' other boxes unchanged.
        If Not Double.TryParse(lat1dec.Text, dec_latorlon) Then Exit Sub

        ' Only values above zero select index 0. Zero and negative values select index 1 and
        ' continue as their absolute value, so Int below works on a non-negative number.
        If dec_latorlon > 0 Then
            Site1NorS.SelectedIndex = 0
        Else
            Site1NorS.SelectedIndex = 1
            dec_latorlon = Math.Abs(dec_latorlon)
        End If
        deg = Int(dec_latorlon)
        min = dec_latorlon - deg
        min = min * 60
        sec = min - Int(min)
        sec = sec * 60
        Lat1deg.Text = deg
        Lat1Min.Text = Int(min)
        ' Seconds are rounded to two places, so converting back gives a value that can differ
        ' slightly from the typed decimal.
        lat1sec.Text = Math.Round(sec, 2)


    End Sub
    ''' <summary>
    ''' Same conversion as lat1dec_TextChanged, applied to site A's longitude, with index 0 for
    ''' values above zero and index 1 for all others.
    ''' </summary>
    Private Sub lon1dec_TextChanged(sender As Object, e As EventArgs) Handles lon1dec.TextChanged

        Dim dec_latorlon As Double
        Dim deg As Integer
        Dim min As Double
        Dim sec As Double

        If Not Double.TryParse(lon1dec.Text, dec_latorlon) Then Exit Sub
        If dec_latorlon > 0 Then
            Site1EorW.SelectedIndex = 0
        Else
            Site1EorW.SelectedIndex = 1
            dec_latorlon = Math.Abs(dec_latorlon)
        End If
        deg = Int(dec_latorlon)
        min = dec_latorlon - deg
        min = min * 60
        sec = min - Int(min)
        sec = sec * 60
        lon1deg.Text = deg
        lon1min.Text = Int(min)
        lon1sec.Text = Math.Round(sec, 2)
    End Sub

    ''' <summary>
    ''' Same conversion for site B's latitude. This also runs when sitename2_SelectedIndexChanged
    ''' writes lat2dec, and it rewrites the boxes that handler reads next.
    ''' </summary>
    Private Sub lat2dec_TextChanged(sender As Object, e As EventArgs) Handles lat2dec.TextChanged
        Dim dec_latorlon As Double
        Dim deg As Integer
        Dim min As Double
        Dim sec As Double

        If Not Double.TryParse(lat2dec.Text, dec_latorlon) Then Exit Sub
        If dec_latorlon > 0 Then
            Site2NorS.SelectedIndex = 0
        Else
            Site2NorS.SelectedIndex = 1
            dec_latorlon = Math.Abs(dec_latorlon)
        End If
        deg = Int(dec_latorlon)
        min = dec_latorlon - deg
        min = min * 60
        sec = min - Int(min)
        sec = sec * 60
        lat2deg.Text = deg
        lat2min.Text = Int(min)
        lat2sec.Text = Math.Round(sec, 2)
    End Sub

    ''' <summary>
    ''' Same conversion for site B's longitude. It is raised in the same way by
    ''' sitename2_SelectedIndexChanged writing lon2dec.
    ''' </summary>
    Private Sub lon2dec_TextChanged(sender As Object, e As EventArgs) Handles lon2dec.TextChanged

        Dim dec_latorlon As Double
        Dim deg As Integer
        Dim min As Double
        Dim sec As Double

        If Not Double.TryParse(lon2dec.Text, dec_latorlon) Then Exit Sub
        If dec_latorlon > 0 Then
            Site2EorW.SelectedIndex = 0
        Else
            Site2EorW.SelectedIndex = 1
            dec_latorlon = Math.Abs(dec_latorlon)
        End If
        deg = Int(dec_latorlon)
        min = dec_latorlon - deg
        min = min * 60
        sec = min - Int(min)
        sec = sec * 60
        lon2deg.Text = deg
        lon2min.Text = Int(min)
        lon2sec.Text = Math.Round(sec, 2)

    End Sub


End Class
