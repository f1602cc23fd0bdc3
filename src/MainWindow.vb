' Loads the main window by finding the site and path CSV databases from user settings, asking for
' a folder when the site file is missing, copying saved radio and antenna settings into
' PathEquiment and sizing the GoogleData arrays. It then fills DataGridView3 with site rows and
' DataGridView4 with path rows, turning "T" flags into check box values. Every site name is then
' copied into both site selectors. The grids must be filled before the selectors, because the
' names are read back from DataGridView3. Errors in the settings copy, in each file read and in
' each name add are shown in a message box, and loading goes on.
Imports System
Imports System.IO
Imports System.Char
Imports System.Math
Imports System.Net.WebClient
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.TreeView


Partial Public Class MainWindow
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        SiteFileName = My.MySettings.Default.SiteFileName ' Allow user to save Site Database and Equipment Database to any location on computer
        PathDatabaseName = My.MySettings.Default.PathDatabaseName

        ' If the dialog is cancelled, both names keep their values from settings, so the file
        ' checks below fail and the "not found" messages are shown.
        If Not File.Exists(SiteFileName) Then 'If path does not exist it will ask user to select a folder
            Dim fldr As New FolderBrowserDialog
            fldr.Description = "Please select a folder to store you Site Database files"
            fldr.RootFolder = Environment.SpecialFolder.DesktopDirectory
            fldr.ShowNewFolderButton = True
            Dim diaresult = fldr.ShowDialog()
            If diaresult = DialogResult.OK Then 'This code will save the files to a selected folder
                ' The folder and file name are joined with a backslash, so choosing C:\Links gives
                ' C:\Links\radiolinkdatabase.csv. Both databases go in the same folder.
                SiteFileName = fldr.SelectedPath & "\" & "radiolinkdatabase.csv"
                PathDatabaseName = fldr.SelectedPath & "\" & "PathDatabase.csv"
                My.MySettings.Default.SiteFileName = SiteFileName
                My.MySettings.Default.PathDatabaseName = PathDatabaseName
            End If
        End If
        Try 'This code is the Radio/Antenna Equipment database
            ' If any assignment here throws, the ones after it are skipped and those PathEquiment
            ' members keep their earlier values.
            PathEquiment.RadioEquiment = My.MySettings.Default.RadioEquiment
            PathEquiment.Manufacture = My.MySettings.Default.Manufacture
            PathEquiment.Model = My.MySettings.Default.Model
            PathEquiment.TXChannel = My.MySettings.Default.TXChann
            PathEquiment.RXChannel = My.MySettings.Default.RXChann
            PathEquiment.TXFreq = My.MySettings.Default.TXFreq
            PathEquiment.RXFreq = My.MySettings.Default.RXFreq
            PathEquiment.Bandwidth = My.MySettings.Default.Bandwidth
            PathEquiment.DuplexSpacing = My.MySettings.Default.DuplexSpacing
            PathEquiment.TXModulation = My.MySettings.Default.TXMod
            PathEquiment.RXSensitivity = My.MySettings.Default.RXSen
            PathEquiment.Fademargin = My.MySettings.Default.FadMargin
            PathEquiment.PolarH = My.MySettings.Default.PolarH
            PathEquiment.PolarV = My.MySettings.Default.PolarV
            PathEquiment.ATPC = My.MySettings.Default.ATPC
            PathEquiment.targetRSL = My.MySettings.Default.TargetRSL
            PathEquiment.CablelossA = My.MySettings.Default.AcableConnLoss
            PathEquiment.TXPowerA = My.MySettings.Default.ATXPower
            PathEquiment.AntGainA = My.MySettings.Default.AANTGain
            PathEquiment.AntTypeA = My.MySettings.Default.AAntType
            PathEquiment.AntSizeA = My.MySettings.Default.AAntSize
            PathEquiment.RC_A = My.MySettings.Default.ARC
            PathEquiment.CablelossB = My.MySettings.Default.BcableConnLoss
            PathEquiment.TXPowerB = My.MySettings.Default.BTXPower
            PathEquiment.AntGainB = My.MySettings.Default.BANTGain
            PathEquiment.AntTypeB = My.MySettings.Default.BAntType
            PathEquiment.AntSizeB = My.MySettings.Default.BAntSize
            PathEquiment.Capacity = My.MySettings.Default.Capacity
            PathEquiment.RC_B = My.MySettings.Default.BRC
        Catch ex As Exception 'This code is the Radio/Antenna Equipment database
            MessageBox.Show(ex.Message)
        End Try


        'This is to kill application after expire year
        Dim result, inYear As Integer

        inYear = Year(Now)

        ' The result is the current year minus a fixed year. Any positive result shows the message
        ' and closes the form.
        result = inYear - 2014

        If result > 0 Then
            MsgBox("This software has expired please contact us at info@support.example")
            Me.Close()
        End If

        ' Each ReDim gives 1501 elements, indices 0 to 1500, and discards anything the arrays held
        ' before.
        ReDim GoogleData.lat_array(1500)
        ReDim GoogleData.lon_array(1500)
        ReDim GoogleData.distance(1500)
        ReDim GoogleData.GE(1500)
        ReDim GoogleData.GE_Error(1500)
        ReDim GoogleData.FresnelZone(1500)
        ReDim GoogleData.FresnelZone60(1500)
        ReDim GoogleData.Groundswell(1500)
        ReDim GoogleData.path(1500)

        If File.Exists(SiteFileName) Then 'This code is to import the site database
            Dim sr1 As StreamReader = Nothing
            Try
                sr1 = New StreamReader(SiteFileName)
                ' The first line is taken as the header and is never added to the grid. An empty
                ' file makes ReadLine return Nothing, so Split throws and the Catch shows the
                ' message.
                Dim siteHeader As String = sr1.ReadLine
                Dim values() As String = siteHeader.Split(New Char() {","c})
                Do While Not sr1.EndOfStream
                    Dim siteLine As String = sr1.ReadLine
                    Dim sValues() As String = CsvFields(siteLine)
                    ' Each site row must split into at least 15 fields. A shorter row throws, the
                    ' Catch below reports it, and the rows after it are not loaded, while rows
                    ' already added stay in the grid. A quoted value is one field, commas and all.
                    DataGridView3.Rows.Add(sValues(0), sValues(1), sValues(2), sValues(3), sValues(4), sValues(5), sValues(6), sValues(7), sValues(8), sValues(9), sValues(10), sValues(11), sValues(12), sValues(13), sValues(14))
                Loop

                sr1.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                If sr1 IsNot Nothing Then sr1.Close()
            End Try
        Else
            MsgBox("Site Database Not found")
        End If

        If File.Exists(PathDatabaseName) Then 'This code is to import the Path database
            Dim sr As StreamReader = Nothing
            Try
                sr = New StreamReader(PathDatabaseName)
                ' As with the site file, the header line is skipped, and an empty file throws here
                ' and is reported by the Catch.
                Dim pathLine As String = sr.ReadLine
                Dim values() As String = pathLine.Split(New Char() {","c})
                Dim PolarizationH, PolarizationV, ATPC, Interference As Boolean

                While Not sr.EndOfStream
                    pathLine = sr.ReadLine
                    ' Each path row needs at least 33 fields, indices 0 to 32. A shorter row
                    ' throws, and the rows after it are not loaded.
                    values = CsvFields(pathLine)
                    ' Only the exact text "T" sets a flag. A row starting "T," gives True, while
                    ' "t", "True" or an empty field give False.
                    If values(0) = "T" Then
                        PolarizationH = True
                    Else
                        PolarizationH = False
                    End If
                    If values(19) = "T" Then


                        PolarizationV = True

                    Else
                        PolarizationV = False
                    End If
                    If values(20) = "T" Then

                        ATPC = True

                    Else
                        ATPC = False
                    End If
                    If values(21) = "T" Then

                        Interference = True

                    Else
                        Interference = False
                    End If
                    ' The leading False fills the grid's first column unchecked. Fields 0, 19, 20
                    ' and 21 go in as booleans in their own columns, and all other fields go in as
                    ' text in file order.
                    DataGridView4.Rows.Add(False, PolarizationH, values(1), values(2), values(3), values(4), values(5), values(6), values(7), values(8), values(9), values(10), values(11), values(12), values(13), values(14), values(15), values(16), values(17), values(18), PolarizationV, ATPC, Interference, values(22), values(23), values(24), values(25), values(26), values(27), values(28), values(29), values(30), values(31), values(32))
                End While
                sr.Close()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            Finally
                If sr IsNot Nothing Then sr.Close()
            End Try
        Else
            MsgBox("Path Database Not found")
        End If
        Dim I As Integer
        ' The loop stops one short of the last grid row. With 5 rows it reads indices 0 to 3, and
        ' with 0 or 1 rows it does not run.
        For I = 0 To DataGridView3.Rows.Count - 2 'This code adds Sitename(s) from Site Database
            Try
                ' The same value goes into both lists, so the two selectors always offer the same
                ' sites in grid order. A failing row is reported and the loop moves on to the next
                ' one.
                Sitename1.Items.Add(DataGridView3.Item("SiteName", I).Value)
                sitename2.Items.Add(DataGridView3.Item("SiteName", I).Value)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Next

        pi = Math.PI
    End Sub

End Class
