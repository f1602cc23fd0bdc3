Imports System.IO

''' <summary>
''' Drives the main window's path grid (DataGridView4) and the path file behind it through the main
''' window's buttons. Every modal message is answered and recorded by Ui.Answer.
''' </summary>
Public Class PathTests

    Private Shared Sub SetEquipment()
        ' Every field gets a distinct value, so the order of the fields in the written path line
        ' can be checked one by one.
        MathFunctions.PathEquiment = New SiteEquiment With {.RadioEquiment = "Test radio", .Manufacture = "Maker", .Model = "M1",
            .TXChannel = 3, .RXChannel = 4, .TXFreq = 23.1, .RXFreq = 24.3, .Bandwidth = 28, .DuplexSpacing = 1.2, .TXModulation = "QAM16",
            .RXSensitivity = -80, .Fademargin = 30, .PolarH = True, .PolarV = False, .ATPC = True, .targetRSL = -45,
            .TXPowerA = 20, .AntGainA = 38.5, .AntTypeA = "Dish", .AntSizeA = 0.6, .CablelossA = 1.5, .RC_A = 30,
            .TXPowerB = 21, .AntGainB = 39.5, .AntTypeB = "Horn", .AntSizeB = 0.3, .CablelossB = 2.5, .RC_B = 40, .Capacity = 100}
    End Sub

    ''' <summary>Adds Alpha and Bravo to the site database, then the path between them.</summary>
    Private Shared Function AddPath() As List(Of String)
        ' The sites go in first. AddPathWithoutTheSitesAddsNothing shows that AddPath refuses
        ' names missing from the site database.
        SiteTests.AddAlphaAndBravo()
        SetEquipment()
        Ui.Window.Sitename1.Text = "Alpha"
        Ui.Window.sitename2.Text = "Bravo"
        Return Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.AddPath))
    End Function

    Private Shared Function PathRows() As List(Of DataGridViewRow)
        ' The grid's blank new row is left out, so counts and Single see only stored paths.
        Return Ui.Window.DataGridView4.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToList()
    End Function

    Private Shared Function PathFile() As String()
        Return File.ReadAllLines(MathFunctions.PathDatabaseName)
    End Function

    <Fact>
    Sub AddPathStoresBothSitesAndTheEquipment()
        Ui.Run(Sub()
                   Assert.Equal({"Path Added to Database"}, AddPath())
                   Dim row As DataGridViewRow = PathRows().Single()
                   ' Alpha is the first site row, and Bravo's ID is one higher because it was
                   ' added next.
                   Dim alphaID As Integer = Ui.Window.DataGridView3.Item("SiteID", 0).Value
                   ' The three T/F fields are PolarH, PolarV and ATPC, in that order. The
                   ' frequencies come before the channels, and Capacity (100) is not among the
                   ' written fields.
                   Dim line As String = "F," & alphaID & ",Alpha,30," & alphaID + 1 & ",Bravo,40,Test radio,Maker,M1,23.1,24.3,3,4,28,QAM16,1.2,-80,30,T,F,T,-45,20,38.5,Dish,0.6,1.5,21,39.5,Horn,0.3,2.5"
                   ' The header is the grid's column titles without the first column, so a file
                   ' line has one field fewer than the grid has columns.
                   Dim header As String = String.Join(",", Ui.Window.DataGridView4.Columns.Cast(Of DataGridViewColumn).Skip(1).Select(Function(c) c.HeaderText))
                   Assert.Equal({header, line}, PathFile())
                   Assert.Equal("Bravo", row.Cells("SiteBName").Value)
                   Assert.Equal(True, row.Cells("ATPC").Value)
               End Sub)
    End Sub

    <Fact>
    Sub ASecondPathKeepsTheFirstInAnUpperCaseFile()
        Ui.Run(Sub()
                   SiteTests.AddAlphaAndBravo()
                   SetEquipment()
                   ' The database name is switched to a .CSV extension, and the backup name is
                   ' expected to keep the upper-case extension.
                   MathFunctions.PathDatabaseName = Path.ChangeExtension(MathFunctions.PathDatabaseName, ".CSV")
                   Ui.Window.Sitename1.Text = "Alpha"
                   Ui.Window.sitename2.Text = "Bravo"
                   For Each count As Integer In {1, 2}
                       Assert.Equal({"Path Added to Database"}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.AddPath)))
                       ' Each add appends one line after the header.
                       Assert.Equal(1 + count, PathFile().Length)
                   Next
                   ' After the second add, the backup has two lines, the count the path file had
                   ' after the first add.
                   Assert.Equal(2, File.ReadAllLines(Path.ChangeExtension(MathFunctions.PathDatabaseName, Nothing) & "_Backup.CSV").Length)
               End Sub)
    End Sub

    <Fact>
    Sub AddPathWithoutTheSitesAddsNothing()
        Ui.Run(Sub()
                   Ui.Start()
                   SetEquipment()
                   Ui.Window.Sitename1.Text = "Alpha"
                   Ui.Window.sitename2.Text = "Bravo"
                   ' The message text, including its leading and trailing spaces, is the only one
                   ' shown.
                   Assert.Equal({" Please make sure you have added both sites to the Site Database "}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.AddPath)))
                   Assert.Empty(PathRows())
                   ' A refused add does not create the path file at all.
                   Assert.False(File.Exists(MathFunctions.PathDatabaseName))
               End Sub)
    End Sub

    <Fact>
    Sub UpdateAndDeleteAfterYesOnly()
        Ui.Run(Sub()
                   AddPath()
                   Dim w As MainWindow = Ui.Window
                   Dim added = PathFile()
                   ' Row 0 is made current before Update and Delete are clicked.
                   w.DataGridView4.CurrentCell = w.DataGridView4(2, 0)
                   w.DataGridView4.Item("Model", 0).Value = "M2"
                   ' Answering No leaves the file unchanged even though the grid cell already
                   ' holds M2.
                   Ui.Answer(DialogResult.No, Sub() Ui.Click(w.Update))
                   Assert.Equal(added, PathFile())
                   ' Yes brings a second message confirming the write. The stored line then
                   ' differs from the added one only in the model field.
                   Assert.Equal({"Do you wish to Commit the Changes to the Path Database?", "Path Updated"}, Ui.Answer(DialogResult.Yes, Sub() Ui.Click(w.Update)))
                   Assert.Equal(added(1).Replace(",M1,", ",M2,"), PathFile()(1))
                   ' Delete asks the same question: No keeps both the row and the file line.
                   Ui.Answer(DialogResult.No, Sub() Ui.Click(w.Delete))
                   Assert.Single(PathRows())
                   Assert.Equal(2, PathFile().Length)
                   ' Yes removes the row and leaves the file with its header only.
                   Ui.Answer(DialogResult.Yes, Sub() Ui.Click(w.Delete))
                   Assert.Empty(PathRows())
                   Assert.Equal({added(0)}, PathFile())
                   ' Only the blank new row is left, and it is current: nothing is asked.
                   w.DataGridView4.CurrentCell = w.DataGridView4(2, 0)
                   Assert.Empty(Ui.Answer(DialogResult.Yes, Sub() Ui.Click(w.Delete)))
                   Assert.Equal({added(0)}, PathFile())
               End Sub)
    End Sub

    <Fact>
    Sub StartLoadsBackTheWrittenPathFile()
        Ui.Run(Sub()
                   AddPath()
                   ' A model name with a comma stays one field.
                   Ui.Window.DataGridView4.Item("Model", 0).Value = "M1, rev 2"
                   ' A cell in the edited row is made current before Update rewrites the file.
                   Ui.Window.DataGridView4.CurrentCell = Ui.Window.DataGridView4(2, 0)
                   Ui.Answer(DialogResult.Yes, Sub() Ui.Click(Ui.Window.Update))
                   Dim written = PathRows().Single().Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToList()
                   ' Starting again in the same folder reloads the grid from the file just
                   ' written.
                   Ui.Start(Path.GetDirectoryName(MathFunctions.PathDatabaseName))
                   Dim loaded = PathRows().Single().Cells.Cast(Of DataGridViewCell).Select(Function(c) c.Value).ToList()
                   ' Check-box columns are compared as truth values and the others as text, so a
                   ' value read back as text still matches the value that was written.
                   For column As Integer = 2 To 33
                       If TypeOf Ui.Window.DataGridView4.Columns(column) Is DataGridViewCheckBoxColumn Then
                           Assert.Equal(written(column) = True, loaded(column) = True)
                       Else
                           Assert.Equal(CStr(written(column)), CStr(loaded(column)))
                       End If
                   Next
               End Sub)
    End Sub

    <Fact>
    Sub OKTakesTheClickedPathBackForAnalysis()
        Ui.Run(Sub()
                   AddPath()
                   Dim w As MainWindow = Ui.Window
                   w.TabControl1.SelectedTab = w.TabPage3
                   ' Row 1 is the blank new row. OK refuses it with a prompt and leaves the path
                   ' tab shown.
                   w.DataGridView4.CurrentCell = w.DataGridView4(2, 1)
                   Assert.Equal({"Please select the path to use"}, Ui.Answer(DialogResult.OK, Sub() Ui.Click(w.OK)))
                   Assert.Same(w.TabPage3, w.TabControl1.SelectedTab)
                   ' The record is replaced with only Capacity set. The comparison afterwards
                   ' expects every stored equipment field to be filled in by OK while Capacity
                   ' stays 77.
                   MathFunctions.PathEquiment = New SiteEquiment With {.Capacity = 77}
                   w.DataGridView4.CurrentCell = w.DataGridView4(2, 0)
                   Ui.Click(w.OK)
                   Dim taken As SiteEquiment = MathFunctions.PathEquiment
                   SetEquipment()
                   MathFunctions.PathEquiment.Capacity = 77
                   Assert.Equal(MathFunctions.PathEquiment, taken)
                   Assert.Equal({"Alpha", "Bravo"}, {w.Sitename1.SelectedItem, w.sitename2.SelectedItem})
                   ' The site longitudes come back as decimal degrees.
                   Assert.Equal({"-75", "-74.95"}, {w.lon1dec.Text, w.lon2dec.Text})
                   ' A successful OK switches to the first tab.
                   Assert.Same(w.TabPage1, w.TabControl1.SelectedTab)
                   MathFunctions.PathEquiment = taken
                   ' Button1 then works out the path with no messages. 3' of longitude at 45° N is
                   ' 0.05 × 111319 × cos 45° ≈ 3935 m, shown as 3.94 KM.
                   Assert.Empty(Ui.Answer(DialogResult.OK, Sub() Ui.Click(w.Button1)))
                   Assert.Equal("3.94 KM", w.pathlength.Text)
                   ' Once Bravo is deleted, OK leaves site B unpicked, with a site picked there before.
                   w.DataGridView3.CurrentCell = w.DataGridView3(0, 1)
                   Ui.Answer(DialogResult.Yes, Sub() Ui.Click(w.DeleteSite))
                   w.sitename2.SelectedIndex = 0
                   Ui.Click(w.OK)
                   ' Alpha stays picked on side A, while side B is cleared to -1 even though index
                   ' 0 had just been picked.
                   Assert.Equal({0, -1}, {w.Sitename1.SelectedIndex, w.sitename2.SelectedIndex})
               End Sub)
    End Sub

    <Fact>
    Sub MapButtonSaysItIsStillBeingWorkedOn()
        Ui.Run(Sub()
                   Ui.Start()
                   ' The Map button shows a single message, checked only by its start.
                   Dim messages = Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.Map))
                   Assert.Single(messages)
                   Assert.StartsWith("Still working on this detail", messages(0))
               End Sub)
    End Sub

    <Fact>
    Sub HelpAboutShowsTheAboutBox()
        Ui.Run(Sub()
                   Ui.Start()
                   ' The About box opens modally, so Ui.Answer records its window title.
                   Dim shown = Ui.Answer(DialogResult.OK, Sub() Ui.Click(Ui.Window.AboutToolStripMenuItem))
                   Dim about As AboutBox1 = Path_Profile_Tool.My.MyProject.Forms.AboutBox1
                   Assert.Equal({"About PathProfileTool"}, shown)
                   Assert.Equal("PathProfileTool", about.LabelProductName.Text)
                   ' The version label shows the main program assembly's version.
                   Assert.Equal("Version " & GetType(MainWindow).Assembly.GetName().Version.ToString(), about.LabelVersion.Text)
               End Sub)
    End Sub

End Class
