''' <summary>
''' Edits the radio and antenna values in PathEquiment. Save keeps them in My.Settings, where
''' Form1_Load reads them at the next start.
''' </summary>
Public Class EquipmentTab

    ''' <summary>
    ''' Fills every control from the current PathEquiment values, so opening the editor, including
    ''' when Button1_Click shows it after finding a required value of 0, displays what the next
    ''' calculation would use.
    ''' </summary>
    Private Sub EquipmentTab_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        RadioEquiment.Text = PathEquiment.RadioEquiment
        Manufacture.Text = PathEquiment.Manufacture
        Model.Text = PathEquiment.Model
        TXChannel.Text = PathEquiment.TXChannel
        RXChannel.Text = PathEquiment.RXChannel
        ' Button1_Click multiplies TXFreq by 1000 to get MHz for the loss formula, so this box
        ' holds GHz: 10 here means 10 000 MHz.
        TXFreq.Text = PathEquiment.TXFreq
        RXFreq.Text = PathEquiment.RXFreq
        Bandwidth.Text = PathEquiment.Bandwidth
        DuplexSpacing.Text = PathEquiment.DuplexSpacing
        TXModulation.Text = PathEquiment.TXModulation
        ' Button1_Click subtracts this value from the received level to give the link margin.
        RXSensitivity.Text = PathEquiment.RXSensitivity
        Fademargin.Text = PathEquiment.Fademargin
        TargetRSL.Text = PathEquiment.targetRSL
        Capacity.Text = PathEquiment.Capacity
        ' The two polarisation flags and ATPC are Booleans mapped straight to Checked states.
        PolarH.Checked = PathEquiment.PolarH
        PolarV.Checked = PathEquiment.PolarV
        ATPC.Checked = PathEquiment.ATPC
        TXPowerA.Text = PathEquiment.TXPowerA
        AntGainA.Text = PathEquiment.AntGainA
        AntTypeA.Text = PathEquiment.AntTypeA
        AntSizeA.Text = PathEquiment.AntSizeA
        CablelossA.Text = PathEquiment.CablelossA
        ' RC_A is the height Button1_Click adds to site A's ground elevation to get its AMSL, and
        ' RC_B does the same for site B.
        RC_A.Text = PathEquiment.RC_A
        TXPowerB.Text = PathEquiment.TXPowerB
        AntGainB.Text = PathEquiment.AntGainB
        AntTypeB.Text = PathEquiment.AntTypeB
        AntSizeB.Text = PathEquiment.AntSizeB
        CablelossB.Text = PathEquiment.CablelossB
        RC_B.Text = PathEquiment.RC_B
    End Sub

    ''' <summary>
    ''' Validates the number boxes, copies every control into PathEquiment so the running session
    ''' uses the new values at once, then mirrors PathEquiment into My.Settings and closes.
    ''' </summary>
    Private Sub SaveButton_Click(sender As Object, e As EventArgs) Handles SaveButton.Click
        ' Every number box is checked before anything is stored, so one bad box saves nothing.
        For Each box As TextBox In {TXChannel, RXChannel, TXFreq, RXFreq, Bandwidth, DuplexSpacing, RXSensitivity, Fademargin, TargetRSL, Capacity,
                                    TXPowerA, AntGainA, AntSizeA, CablelossA, RC_A, TXPowerB, AntGainB, AntSizeB, CablelossB, RC_B}
            ' IsNumeric rejects empty text, so each listed box needs a value: "12.5" passes, while
            ' "" or "12 dB" stops the save. The equipment name, manufacturer, model, modulation
            ' and antenna types are free text and are not checked.
            If Not IsNumeric(box.Text) Then
                ' Each checked box needs a label on the form named after it plus "Label", whose
                ' text names the field in the message.
                MessageBox.Show(Controls(box.Name & "Label").Text & " must be a number")
                ' Leaving here keeps the form open with nothing changed, so the user can correct
                ' the box.
                Exit Sub
            End If
        Next

        PathEquiment.RadioEquiment = RadioEquiment.Text
        PathEquiment.Manufacture = Manufacture.Text
        PathEquiment.Model = Model.Text
        PathEquiment.TXChannel = TXChannel.Text
        PathEquiment.RXChannel = RXChannel.Text
        PathEquiment.TXFreq = TXFreq.Text
        PathEquiment.RXFreq = RXFreq.Text
        PathEquiment.Bandwidth = Bandwidth.Text
        PathEquiment.DuplexSpacing = DuplexSpacing.Text
        PathEquiment.TXModulation = TXModulation.Text
        PathEquiment.RXSensitivity = RXSensitivity.Text
        PathEquiment.Fademargin = Fademargin.Text
        PathEquiment.targetRSL = TargetRSL.Text
        PathEquiment.Capacity = Capacity.Text
        PathEquiment.PolarH = PolarH.Checked
        PathEquiment.PolarV = PolarV.Checked
        PathEquiment.ATPC = ATPC.Checked
        PathEquiment.TXPowerA = TXPowerA.Text
        PathEquiment.AntGainA = AntGainA.Text
        PathEquiment.AntTypeA = AntTypeA.Text
        PathEquiment.AntSizeA = AntSizeA.Text
        PathEquiment.CablelossA = CablelossA.Text
        PathEquiment.RC_A = RC_A.Text
        PathEquiment.TXPowerB = TXPowerB.Text
        PathEquiment.AntGainB = AntGainB.Text
        PathEquiment.AntTypeB = AntTypeB.Text
        PathEquiment.AntSizeB = AntSizeB.Text
        PathEquiment.CablelossB = CablelossB.Text
        PathEquiment.RC_B = RC_B.Text

        ' The same setting names that Form1_Load reads back.
        My.Settings.RadioEquiment = PathEquiment.RadioEquiment
        My.Settings.Manufacture = PathEquiment.Manufacture
        My.Settings.Model = PathEquiment.Model
        ' Several setting names differ from the PathEquiment names, such as TXChannel stored as
        ' TXChann and CablelossA as AcableConnLoss, so this list alone fixes the mapping.
        My.Settings.TXChann = PathEquiment.TXChannel
        My.Settings.RXChann = PathEquiment.RXChannel
        My.Settings.TXFreq = PathEquiment.TXFreq
        My.Settings.RXFreq = PathEquiment.RXFreq
        My.Settings.Bandwidth = PathEquiment.Bandwidth
        My.Settings.DuplexSpacing = PathEquiment.DuplexSpacing
        My.Settings.TXMod = PathEquiment.TXModulation
        My.Settings.RXSen = PathEquiment.RXSensitivity
        My.Settings.FadMargin = PathEquiment.Fademargin
        My.Settings.PolarH = PathEquiment.PolarH
        My.Settings.PolarV = PathEquiment.PolarV
        My.Settings.ATPC = PathEquiment.ATPC
        My.Settings.TargetRSL = PathEquiment.targetRSL
        My.Settings.AcableConnLoss = PathEquiment.CablelossA
        My.Settings.ATXPower = PathEquiment.TXPowerA
        My.Settings.AANTGain = PathEquiment.AntGainA
        My.Settings.AAntType = PathEquiment.AntTypeA
        My.Settings.AAntSize = PathEquiment.AntSizeA
        My.Settings.ARC = PathEquiment.RC_A
        My.Settings.BcableConnLoss = PathEquiment.CablelossB
        My.Settings.BTXPower = PathEquiment.TXPowerB
        My.Settings.BANTGain = PathEquiment.AntGainB
        My.Settings.BAntType = PathEquiment.AntTypeB
        My.Settings.BAntSize = PathEquiment.AntSizeB
        My.Settings.Capacity = PathEquiment.Capacity
        My.Settings.BRC = PathEquiment.RC_B
        ' Save runs only after every setting above is assigned, so all the values are stored
        ' together before the form closes.
        My.Settings.Save()
        Me.Close()
    End Sub

End Class
