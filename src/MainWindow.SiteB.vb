Imports System.Net
Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    Public Sub AddorUpdateSite_B_Database(ByVal SELIndex As Integer, ByVal Message As String)
        Dim lat2 As Double
        Dim lon2 As Double
        Dim site2deg As Integer
        Dim site2min As Integer
        Dim site2sec As Double
        Dim site2ew As Char
        Dim site2lon As Integer
        Dim site2lonmin As Integer
        Dim site2lonsec As Double
        Dim site2_amsl As Double
        Dim site2Height As Double
        Dim site2Elev As Double
        Dim file As IO.StreamReader
        Dim site2ns As Char
        ' True means every input passed so far. Each failed check clears it and still lets the
        ' remaining checks show their messages. After the hemisphere checks the method stops if it
        ' is cleared, so nothing is converted, looked up, added or saved.
        Dim inputsValid As Boolean = True
        Dim url As String
        Dim site2 As String = ""
        Dim Site2ID As Integer
        Dim sitesarray() As Object
        'getting the site value.
        If sitename2.Text <> "" Then
            site2 = sitename2.Text
        Else
            MessageBox.Show("Please Name your Site")
            inputsValid = False
        End If

        'getting the site2 degree entered value
        If IsNumeric(lat2deg.Text) Then
            site2deg = lat2deg.Text
        Else
            MessageBox.Show("Site B latitude Deg box needs a value")
            inputsValid = False
        End If

        'getting the site2 min 
        If IsNumeric(lat2min.Text) Then
            site2min = lat2min.Text
        Else
            MessageBox.Show("Site B latitude Min box needs a value")
            inputsValid = False
        End If

        'getting the site2 sec
        If IsNumeric(lat2sec.Text) Then
            site2sec = lat2sec.Text
        Else
            MessageBox.Show("Site B latitude Sec box needs a value")
            inputsValid = False
        End If

        If IsNumeric(lon2deg.Text) Then
            site2lon = lon2deg.Text
        Else
            MessageBox.Show("Site B longitude Deg box needs a value")
            inputsValid = False
        End If

        'getting the site2 min 
        If IsNumeric(lon2min.Text) Then
            site2lonmin = lon2min.Text
        Else
            MessageBox.Show("Site B longitude Min box needs a value")
            inputsValid = False
        End If

        'getting the site2 sec
        If IsNumeric(lon2sec.Text) Then
            site2lonsec = lon2sec.Text
        Else
            MessageBox.Show("Site B longitude Sec box needs a value")
            inputsValid = False
        End If
        If IsNumeric(site2TH.Text) Then
            site2Height = site2TH.Text
        Else
            MessageBox.Show("Site B Tower Height box needs a value")
            inputsValid = False
        End If


        'finding the site 2 north south hemisphere.
        If Site2NorS.Text = "North (+)" Then
            site2ns = "N"
        Else
            lat2 = lat2 * -1
            site2ns = "S"
        End If

        ''finding the site 2 east west greenwich.
        If Site2EorW.Text = "East (+)" Then
            'site 2 is east of greenwich
            site2ew = "E"
        Else
            lon2 = lon2 * -1
            site2ew = "W"
        End If


        ' The placeholder text fell into the Else branches above and was recorded as S or W.
        ' Clearing the flag keeps that guess out of the grid and file.
        If Site2NorS.Text = "N or S" Then
            MessageBox.Show("Please Pick a North or South Hemisphere")
            inputsValid = False
        End If
        If Site2EorW.Text = "E or W" Then
            MessageBox.Show("Please Pick a East or West Hemisphere")
            inputsValid = False
        End If
        If inputsValid = False Then Exit Sub

        ''calculating the decimals for each lat and lon
        MathFunctions.lat2 = lat2deg.Text + lat2min.Text / 60 + lat2sec.Text / 3600
        ''if we have a picky customer here.
        If Site2NorS.Text = "South (-)" Then
            ' Worked example: 45° 30' 36" = 45 + 30/60 + 36/3600 = 45.51, and South makes it
            ' -45.51.
            MathFunctions.lat2 = MathFunctions.lat2 * -1

        End If
        ' Rounded to 6 decimal places, about 0.1 m of latitude. The value is read back from the
        ' text box so the grid, the lookup URL and the CSV all use the rounded figure.
        lat2dec.Text = Math.Round(MathFunctions.lat2, 6)
        lat2 = lat2dec.Text

        MathFunctions.lon2 = lon2deg.Text + lon2min.Text / 60 + lon2sec.Text / 3600
        If Site2EorW.Text = "West (-)" Then
            MathFunctions.lon2 = MathFunctions.lon2 * -1

        End If
        lon2dec.Text = Math.Round(MathFunctions.lon2, 6)
        lon2 = lon2dec.Text


        'grabbing the GE for site 2
        url = "http://maps.googleapis.com/maps/api/elevation/xml?locations="
        url = url & lat2.ToString(CultureInfo.InvariantCulture) & "," & lon2.ToString(CultureInfo.InvariantCulture)
        Dim request As WebRequest = System.Net.WebRequest.Create(url)
        ' The request is synchronous and blocks the form until the service replies. A failure
        ' throws out of this method before anything is saved.
        Dim response As WebResponse = request.GetResponse()
        file = New IO.StreamReader(response.GetResponseStream())
        Dim googleinfo As String
        googleinfo = file.ReadToEnd()
        file.Close()
        ' The closing root tag is removed so that splitting on ">" leaves each value at the start
        ' of a piece, followed by its own closing tag.
        googleinfo = googleinfo.Replace("</ElevationResponse>", "")
        sitesarray = Split(googleinfo, ">")
        For index As Integer = 0 To sitesarray.Length - 1 Step 1
            googleinfo = sitesarray(index).ToString()
            sitesarray(index) = googleinfo.Trim()
            Dim currentstring As String = sitesarray(index)
            If currentstring.Contains("</elevation") Then
                ' Each piece is trimmed and the one holding "</elevation" starts with the
                ' elevation value, of which only the first 8 characters are kept. For example,
                ' "1608.637817</elevation" gives 1608.637. If several pieces match, the last one
                ' wins; if none does, the elevation stays 0.
                site2Elev = Double.Parse(Strings.Left(sitesarray(index), 8), CultureInfo.InvariantCulture)
            End If
        Next
        ' Only the displayed value is rounded to 2 places. The grid and CSV receive the unrounded
        ' 8-character value.
        site2ge.Text = Math.Round(site2Elev, 2)

        Dim streamWriter As System.IO.StreamWriter = Nothing
        ''if the positive flag is still raised,
        If inputsValid Then

            ' The new ID is the counter plus one. Both the add and the overwrite store it back into
            ' SiteIDcounter, so no two rows get the same ID.
            Site2ID = My.Settings.SiteIDcounter + 1
            ' An index of 0 means add a new row, and any other value overwrites that row. Row 0
            ' can therefore never be overwritten through this method.
            If SELIndex = 0 Then
                ''we need to set the siteID settings to the current counter
                ''not oursite ID, the counter
                My.Settings.SiteIDcounter = Site2ID
                'Otherwise, if this is our first time running the program, write it to the site data greed
                With Me.DataGridView3.Rows
                    ' The argument order must match grid columns 0 to 14, because the CSV writer
                    ' below reads these cells back by index.
                    .Add(Site2ID, site2, site2deg, site2min, site2sec, site2ns, site2lon,
                         site2lonmin, site2lonsec, site2ew, lat2, lon2, site2Height, site2Elev, site2_amsl)

                End With
            Else
                'Otherwise, the site exists. SO overwrite.
                My.Settings.SiteIDcounter = Site2ID
                Dim ndx As Integer = SELIndex
                ' An unknown column name or an out-of-range index is reported here, and the file
                ' is still rewritten afterwards.
                Try
                    With DataGridView3

                        ''set siteid numeric counter
                        .Item("SiteID", ndx).Value = Site2ID
                        ''set sitename location 2
                        .Item("SiteName", ndx).Value = site2
                        ''set lat degree location 2
                        .Item("LatDeg", ndx).Value = site2deg
                        ''set lat minutes location 2
                        .Item("LatMin", ndx).Value = site2min
                        ''set lat seconds location 2
                        .Item("LatSec", ndx).Value = site2sec
                        ''set NorS hemisphere for location 2 to the datagridview
                        .Item("NorS", ndx).Value = site2ns
                        ''set lon degree location 2
                        .Item("LonDeg", ndx).Value = site2lon
                        ''set lon min location 2
                        .Item("LonMin", ndx).Value = site2lonmin
                        ''set lon sec location 2
                        .Item("LonSec", ndx).Value = site2lonsec
                        ''set EorW hemisphere for location 2 to the datagridview
                        .Item("EorW", ndx).Value = site2ew
                        ''set decimal lat location 2
                        .Item("Dlat", ndx).Value = lat2
                        ''set decimal lon location 2
                        .Item("Dlon", ndx).Value = lon2
                        ''set tower height for location 2 to the datagridview
                        .Item("TowerHeight", ndx).Value = site2Height
                        ''set ge for location 2
                        .Item("GE", ndx).Value = site2Elev
                        ''set AMSL for location 2
                        .Item("AMSL_", ndx).Value = site2_amsl


                    End With
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try


            End If

            ''DATABASING
            Dim k2 As Integer = 0
            ' The backup name is the site file name with ".csv" replaced, so Sites.csv becomes
            ' Sites_Backup.csv.
            Dim backupfile As String
            ''every time we write to the SiteLoc CSV, we 
            ''make a backup copy.
            backupfile = IO.Path.ChangeExtension(SiteFileName, Nothing) & "_Backup" & IO.Path.GetExtension(SiteFileName)

            Try
                ' File.Copy without its overwrite argument throws if the target exists, which is
                ' why the old backup is deleted first. If SiteFileName itself is missing, the old
                ' backup is kept, the copy throws, the Catch below reports it, and no CSV is written.
                If System.IO.File.Exists(backupfile) = True AndAlso System.IO.File.Exists(SiteFileName) Then
                    ' We found an existing copy... delete and then update the backup copy
                    System.IO.File.Delete(backupfile)
                    System.IO.File.Copy(SiteFileName, backupfile)
                Else
                    ' There is no existing backup copy of the Default file... create it!
                    System.IO.File.Copy(SiteFileName, backupfile)
                End If
                If System.IO.File.Exists(SiteFileName) Then
                    ' From here until the writer finishes, the backup made above is the only full
                    ' copy of the site list.
                    System.IO.File.Delete(SiteFileName)
                    streamWriter = New System.IO.StreamWriter(SiteFileName)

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
                    Dim ColumnGE As String
                    Dim ColumnHT As String
                    Dim ColumnAMSL_ As String

                    ''capturing all the columns with Headertext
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

                    ' The header uses each column's HeaderText in index order 0 to 14, the same
                    ' indices the data rows use, so the labels stay aligned with the values.
                    Dim SiteNamesHeader As String = Columnsiteid & "," & Columnlocationname & "," & Columnlatdeg & "," & Columnlatmin & "," & Columnlatsec & "," &
                        ColumnNS & "," & Columnlondeg & "," & Columnlonmin & "," & Columnlonsec & "," &
                        ColumnEW & "," & Columndlat & "," & Columndlon & "," & ColumnHT & "," &
                        ColumnGE & "," & ColumnAMSL_
                    streamWriter.WriteLine(SiteNamesHeader)
                    ''cycle through the datagridview and read the values of every column.
                    For k2 = 0 To DataGridView3.RowCount - 2
                        ' The row's cells are read back into the same typed locals used for input.
                        ' A cell that cannot convert, such as an empty one, jumps to the Catch
                        ' below, and the backup then holds the previous file.
                        Site2ID = DataGridView3.Item(0, k2).Value
                        site2 = DataGridView3.Item(1, k2).Value
                        site2deg = DataGridView3.Item(2, k2).Value
                        site2min = DataGridView3.Item(3, k2).Value
                        site2sec = DataGridView3.Item(4, k2).Value
                        site2ns = DataGridView3.Item(5, k2).Value
                        site2lon = DataGridView3.Item(6, k2).Value
                        site2lonmin = DataGridView3.Item(7, k2).Value
                        site2lonsec = DataGridView3.Item(8, k2).Value
                        site2ew = DataGridView3.Item(9, k2).Value
                        lat2 = DataGridView3.Item(10, k2).Value
                        lon2 = DataGridView3.Item(11, k2).Value
                        site2Height = DataGridView3.Item(12, k2).Value
                        site2Elev = DataGridView3.Item(13, k2).Value
                        site2_amsl = DataGridView3.Item(14, k2).Value

                        Dim Site2Data As String = Site2ID & "," & CsvField(site2) & "," & site2deg & "," & site2min & "," & CsvField(site2sec) & "," &
                        site2ns & "," & site2lon & "," & site2lonmin & "," & CsvField(site2lonsec) & "," &
                        site2ew & "," & CsvField(lat2) & "," & CsvField(lon2) & "," & CsvField(site2Height) & "," &
                        CsvField(site2Elev) & "," & CsvField(site2_amsl)
                        streamWriter.WriteLine(Site2Data)
                    Next
                    streamWriter.Close()
                End If
                ' This is reached only after the backup copy and the rewrite both succeed.
                MessageBox.Show(Message)
            Catch ex As Exception

                MessageBox.Show(ex.Message)
            Finally
                If streamWriter IsNot Nothing Then streamWriter.Close()
            End Try


            RebuildSitePickers()

        End If


    End Sub

    ''' <summary>
    ''' Both lists are rebuilt in grid row order, skipping only the trailing new row, so a list
    ''' index equals the grid row index. Sitename1_SelectedIndexChanged depends on that match.
    ''' </summary>
    Private Sub RebuildSitePickers()
        Sitename1.Items.Clear()
        sitename2.Items.Clear()
        For index As Integer = 0 To DataGridView3.Rows.Count - 1 Step 1
            If Not DataGridView3.Rows(index).IsNewRow Then
                Sitename1.Items.Add(DataGridView3.Item("SiteName", index).Value)
                sitename2.Items.Add(DataGridView3.Item("SiteName", index).Value)
            End If
        Next
    End Sub

    Private Sub Lat1deg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Lat1deg.KeyPress
        ' Enter (13) and Backspace (8) pass through. Any other key must be a digit, so the degree
        ' and minute boxes, which are read into Integer, never receive a decimal point.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub Lat1min_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Lat1Min.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub Lat1sec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lat1sec.KeyPress
        ' Seconds also accept ".", because they are read into a Double.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> "." Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub lon1deg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lon1deg.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub lon1min_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lon1min.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub lon1sec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lon1sec.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> "." Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub site1TH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles site1TH.KeyPress
        ' Tower height accepts "." as well, because it is read into a Double.
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> "." Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub Lat2deg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lat2deg.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub Lat2min_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lat2min.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub Lat2sec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lat2sec.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> "." Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub lon2deg_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lon2deg.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub lon2min_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lon2min.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub
    Private Sub lon2sec_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lon2sec.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> "." Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub

    Private Sub site2TH_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles site2TH.KeyPress
        If Asc(e.KeyChar) <> 13 AndAlso Asc(e.KeyChar) <> 8 AndAlso Not IsNumeric(e.KeyChar) AndAlso e.KeyChar <> "." Then
            MessageBox.Show("Please enter numbers only")
            e.Handled = True
        End If
    End Sub





    'this is what happens when we select into the listbox.
    Private Sub Sitename1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sitename1.SelectedIndexChanged
        Dim nsstring As String
        Dim ewstring As String
        Dim index As Integer
        ' SelectedIndex is used directly as the grid row index. This relies on the list order
        ' built in RebuildSitePickers. With no selection (-1) the boxes are left as they are.
        index = Sitename1.SelectedIndex
        If index = -1 Then Exit Sub


        'these bad boys will be outputed through a lookup of the datatable.
        '   Integer
        Lat1deg.Text = DataGridView3.Item("LatDeg", index).Value
        Lat1Min.Text = DataGridView3.Item("LatMin", index).Value

        '   Double
        lat1sec.Text = DataGridView3.Item("LatSec", index).Value
        '   Character

        nsstring = DataGridView3.Item("NorS", index).Value
        ' Any value other than "N" is shown as South.
        If nsstring = "N" Then
            Site1NorS.Text = "North (+)"
        Else
            Site1NorS.Text = "South (-)"

        End If


        '   Integer
        lon1deg.Text = DataGridView3.Item("LonDeg", index).Value
        lon1min.Text = DataGridView3.Item("LonMin", index).Value

        '   Double
        lon1sec.Text = DataGridView3.Item("LonSec", index).Value

        '   Character
        ewstring = DataGridView3.Item("EorW", index).Value
        ' Any value other than "E" is shown as West.
        If ewstring = "E" Then
            Site1EorW.Text = "East (+)"
        Else
            Site1EorW.Text = "West (-)"
        End If

        '  double lat
        lat1dec.Text = DataGridView3.Item("Dlat", index).Value
        lon1dec.Text = DataGridView3.Item("Dlon", index).Value
        site1TH.Text = DataGridView3.Item("TowerHeight", index).Value

        site1ge.Text = DataGridView3.Item("GE", index).Value
        site1AMSL.Text = DataGridView3.Item("AMSL_", index).Value
        ''calculating the decimals for each lat and lon
        lat1 = Lat1deg.Text + Lat1Min.Text / 60 + lat1sec.Text / 3600
        ''if we have a picky customer here.
        If Site1NorS.Text = "South (-)" Then
            ' The sign follows the hemisphere box that was just set from the row, so the stored
            ' hemisphere decides the sign.
            lat1 = lat1 * -1
        End If
        lon1 = lon1deg.Text + lon1min.Text / 60 + lon1sec.Text / 3600
        If Site1EorW.Text = "West (-)" Then
            lon1 = lon1 * -1
        End If
        ' This uses the same 6-place rounding as Site B, so a site loaded here shows the decimals
        ' it was saved with.
        lat1 = Math.Round(lat1, 6)
        lon1 = Math.Round(lon1, 6)

        lat1dec.Text = lat1
        lon1dec.Text = lon1

    End Sub



End Class
