Imports Settings = Path_Profile_Tool.My.MySettings

''' <summary>
''' Checks the equipment window's Save button against the program's shared equipment record,
''' MathFunctions.PathEquiment, and against the saved settings. Each test runs inside Ui.Run on the
''' single UI thread, after Ui.Start has made a fresh main window. The window is opened by clicking
''' the main window's button and is then reached as the default form instance, so the boxes typed
''' into are the ones Save reads. One test covers a full save, which also closes the window. The
''' other shows that one non-numeric box stops every value from being stored, even the valid ones.
''' </summary>
Public Class EquipmentTabTests

    ''' <summary>Opens the equipment window from the main window's Equipment Tab button.</summary>
    Private Shared Function OpenEquipment() As EquipmentTab
        Ui.Click(Ui.Window.AEquimentbutton)
        Return Path_Profile_Tool.My.MyProject.Forms.EquipmentTab
    End Function

    <Fact>
    Sub SaveStoresTheTypedValuesInPathEquimentAndTheSettings()
        Ui.Run(Sub()
                   Ui.Start()
                   ' The record is set before the window opens, and the next assert shows the
                   ' window fills its boxes from the record when it opens.
                   MathFunctions.PathEquiment.TXFreq = 7.5
                   Dim window As EquipmentTab = OpenEquipment()
                   Assert.Equal("7.5", window.TXFreq.Text)
                   window.RadioEquiment.Text = "Link 23"
                   window.TXFreq.Text = "23.1"
                   window.RC_B.Text = "45"
                   window.AntTypeA.Text = "Dish"
                   window.ATPC.Checked = True
                   ' Save converts the numeric boxes, so 23.1 and 45 come back as numbers. The
                   ' same values also land in settings whose names differ from the record's: RC_B
                   ' goes to BRC and AntTypeA goes to AAntType.
                   Ui.Click(window.SaveButton)
                   Assert.Equal("Link 23", MathFunctions.PathEquiment.RadioEquiment)
                   Assert.Equal(23.1, MathFunctions.PathEquiment.TXFreq)
                   Assert.Equal(45, MathFunctions.PathEquiment.RC_B)
                   Assert.Equal("Dish", MathFunctions.PathEquiment.AntTypeA)
                   Assert.True(MathFunctions.PathEquiment.ATPC)
                   Assert.Equal(23.1, Settings.Default.TXFreq)
                   Assert.Equal(45, Settings.Default.BRC)
                   Assert.Equal("Dish", Settings.Default.AAntType)
                   Assert.True(Settings.Default.ATPC)
                   Assert.True(window.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Sub ANonNumberSavesNothing()
        Ui.Run(Sub()
                   Ui.Start()
                   MathFunctions.PathEquiment.TXPowerA = 20
                   Settings.Default.ATXPower = 20
                   Dim window As EquipmentTab = OpenEquipment()
                   ' TXPowerA gets a valid new value, so the test can show that this value is also
                   ' held back when another box fails.
                   window.TXPowerA.Text = "30"
                   window.AntGainB.Text = "high"
                   ' The error box is answered with OK, and its text is the only message
                   ' collected.
                   Dim messages = Ui.Answer(DialogResult.OK, Sub() Ui.Click(window.SaveButton))
                   Assert.Equal({"Radio B Antenna Gain dBi must be a number"}, messages)
                   Assert.Equal(20, MathFunctions.PathEquiment.TXPowerA)
                   Assert.Equal(20, Settings.Default.ATXPower)
                   Assert.False(window.IsDisposed)
                   ' A failed save leaves the window open, so the test closes it itself.
                   window.Close()
               End Sub)
    End Sub

End Class
