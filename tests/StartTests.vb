Imports System.IO
Imports System.Windows.Forms.DataVisualization.Charting

Public Class StartTests

    <Fact>
    Sub StartMakesTheMainWindowAndExpires()
        Ui.Run(Sub()
                   Dim window As New MainWindow
                   Assert.NotNull(window.Icon)
                   Assert.NotNull(window.PictureBox1.BackgroundImage)
                   Assert.Equal(6, window.Chart1.Series.Count)
                   Assert.Equal(6, window.Chart2.Series.Count)
                   ' Each dialog raised during load is answered with Cancel, and the shown texts
                   ' are collected so the test can look for the one that begins with the expiry
                   ' phrase.
                   Dim messages = Ui.Answer(DialogResult.Cancel, Sub() Ui.Raise(window, "OnLoad", EventArgs.Empty))
                   Assert.Contains(messages, Function(m) m.StartsWith("This software has expired"))
                   Assert.True(window.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub StartLoadsTheSiteFileIntoTheGridAndBothPickers()
        Ui.Run(Sub()
                   Dim folder As String = Ui.NewFolder()
                   ' Dlon matches the degree and minute fields: 75°3' W is -(75 + 3/60) = -75.05,
                   ' and 74°57' W is -74.95.
                   File.WriteAllLines(Path.Combine(folder, "radiolinkdatabase.csv"), {
                       "SiteID,SiteName,LatDeg,LatMin,LatSec,NorS,LonDeg,LonMin,LonSec,EorW,Dlat,Dlon,Tower Height,GE,AMSL",
                       "1,North,45,0,0,N,75,3,0,W,45,-75.05,30,100,0",
                       "2,South,45,0,0,N,74,57,0,W,45,-74.95,40,100,0"})
                   Ui.Start(folder)
                   Dim loaded As MainWindow = Ui.Window
                   ' The grid's blank new-row placeholder is left out, so only the two data rows
                   ' are counted.
                   Assert.Equal(2, loaded.DataGridView3.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
                   ' The cell is compared as a string, so it must hold the text exactly as written
                   ' in the file.
                   Assert.Equal("-74.95", loaded.DataGridView3.Item("Dlon", 1).Value)
                   Assert.Equal({"North", "South"}, loaded.Sitename1.Items.Cast(Of String))
                   Assert.Equal({"North", "South"}, loaded.sitename2.Items.Cast(Of String))
               End Sub)
    End Sub

End Class
