<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EquipmentTab
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadioEquimentLabel = New System.Windows.Forms.Label()
        Me.RadioEquiment = New System.Windows.Forms.TextBox()
        Me.ManufactureLabel = New System.Windows.Forms.Label()
        Me.Manufacture = New System.Windows.Forms.TextBox()
        Me.ModelLabel = New System.Windows.Forms.Label()
        Me.Model = New System.Windows.Forms.TextBox()
        Me.TXChannelLabel = New System.Windows.Forms.Label()
        Me.TXChannel = New System.Windows.Forms.TextBox()
        Me.RXChannelLabel = New System.Windows.Forms.Label()
        Me.RXChannel = New System.Windows.Forms.TextBox()
        Me.TXFreqLabel = New System.Windows.Forms.Label()
        Me.TXFreq = New System.Windows.Forms.TextBox()
        Me.RXFreqLabel = New System.Windows.Forms.Label()
        Me.RXFreq = New System.Windows.Forms.TextBox()
        Me.BandwidthLabel = New System.Windows.Forms.Label()
        Me.Bandwidth = New System.Windows.Forms.TextBox()
        Me.DuplexSpacingLabel = New System.Windows.Forms.Label()
        Me.DuplexSpacing = New System.Windows.Forms.TextBox()
        Me.TXModulationLabel = New System.Windows.Forms.Label()
        Me.TXModulation = New System.Windows.Forms.TextBox()
        Me.RXSensitivityLabel = New System.Windows.Forms.Label()
        Me.RXSensitivity = New System.Windows.Forms.TextBox()
        Me.FademarginLabel = New System.Windows.Forms.Label()
        Me.Fademargin = New System.Windows.Forms.TextBox()
        Me.TargetRSLLabel = New System.Windows.Forms.Label()
        Me.TargetRSL = New System.Windows.Forms.TextBox()
        Me.CapacityLabel = New System.Windows.Forms.Label()
        Me.Capacity = New System.Windows.Forms.TextBox()
        Me.TXPowerALabel = New System.Windows.Forms.Label()
        Me.TXPowerA = New System.Windows.Forms.TextBox()
        Me.AntGainALabel = New System.Windows.Forms.Label()
        Me.AntGainA = New System.Windows.Forms.TextBox()
        Me.AntTypeALabel = New System.Windows.Forms.Label()
        Me.AntTypeA = New System.Windows.Forms.TextBox()
        Me.AntSizeALabel = New System.Windows.Forms.Label()
        Me.AntSizeA = New System.Windows.Forms.TextBox()
        Me.CablelossALabel = New System.Windows.Forms.Label()
        Me.CablelossA = New System.Windows.Forms.TextBox()
        Me.RC_ALabel = New System.Windows.Forms.Label()
        Me.RC_A = New System.Windows.Forms.TextBox()
        Me.TXPowerBLabel = New System.Windows.Forms.Label()
        Me.TXPowerB = New System.Windows.Forms.TextBox()
        Me.AntGainBLabel = New System.Windows.Forms.Label()
        Me.AntGainB = New System.Windows.Forms.TextBox()
        Me.AntTypeBLabel = New System.Windows.Forms.Label()
        Me.AntTypeB = New System.Windows.Forms.TextBox()
        Me.AntSizeBLabel = New System.Windows.Forms.Label()
        Me.AntSizeB = New System.Windows.Forms.TextBox()
        Me.CablelossBLabel = New System.Windows.Forms.Label()
        Me.CablelossB = New System.Windows.Forms.TextBox()
        Me.RC_BLabel = New System.Windows.Forms.Label()
        Me.RC_B = New System.Windows.Forms.TextBox()
        Me.PolarH = New System.Windows.Forms.CheckBox()
        Me.PolarV = New System.Windows.Forms.CheckBox()
        Me.ATPC = New System.Windows.Forms.CheckBox()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RadioEquimentLabel
        '
        Me.RadioEquimentLabel.AutoSize = True
        Me.RadioEquimentLabel.Location = New System.Drawing.Point(12, 23)
        Me.RadioEquimentLabel.Name = "RadioEquimentLabel"
        Me.RadioEquimentLabel.Text = "Radio Equipment"
        '
        'RadioEquiment
        '
        Me.RadioEquiment.BackColor = System.Drawing.Color.Yellow
        Me.RadioEquiment.Location = New System.Drawing.Point(232, 20)
        Me.RadioEquiment.Name = "RadioEquiment"
        Me.RadioEquiment.Size = New System.Drawing.Size(120, 22)
        Me.RadioEquiment.TabIndex = 0
        '
        'ManufactureLabel
        '
        Me.ManufactureLabel.AutoSize = True
        Me.ManufactureLabel.Location = New System.Drawing.Point(12, 53)
        Me.ManufactureLabel.Name = "ManufactureLabel"
        Me.ManufactureLabel.Text = "Manufacture"
        '
        'Manufacture
        '
        Me.Manufacture.Location = New System.Drawing.Point(232, 50)
        Me.Manufacture.Name = "Manufacture"
        Me.Manufacture.Size = New System.Drawing.Size(120, 22)
        Me.Manufacture.TabIndex = 1
        '
        'ModelLabel
        '
        Me.ModelLabel.AutoSize = True
        Me.ModelLabel.Location = New System.Drawing.Point(12, 83)
        Me.ModelLabel.Name = "ModelLabel"
        Me.ModelLabel.Text = "Model"
        '
        'Model
        '
        Me.Model.Location = New System.Drawing.Point(232, 80)
        Me.Model.Name = "Model"
        Me.Model.Size = New System.Drawing.Size(120, 22)
        Me.Model.TabIndex = 2
        '
        'TXChannelLabel
        '
        Me.TXChannelLabel.AutoSize = True
        Me.TXChannelLabel.Location = New System.Drawing.Point(12, 113)
        Me.TXChannelLabel.Name = "TXChannelLabel"
        Me.TXChannelLabel.Text = "TX Channel"
        '
        'TXChannel
        '
        Me.TXChannel.Location = New System.Drawing.Point(232, 110)
        Me.TXChannel.Name = "TXChannel"
        Me.TXChannel.Size = New System.Drawing.Size(120, 22)
        Me.TXChannel.TabIndex = 3
        '
        'RXChannelLabel
        '
        Me.RXChannelLabel.AutoSize = True
        Me.RXChannelLabel.Location = New System.Drawing.Point(12, 143)
        Me.RXChannelLabel.Name = "RXChannelLabel"
        Me.RXChannelLabel.Text = "RX Channel"
        '
        'RXChannel
        '
        Me.RXChannel.Location = New System.Drawing.Point(232, 140)
        Me.RXChannel.Name = "RXChannel"
        Me.RXChannel.Size = New System.Drawing.Size(120, 22)
        Me.RXChannel.TabIndex = 4
        '
        'TXFreqLabel
        '
        Me.TXFreqLabel.AutoSize = True
        Me.TXFreqLabel.Location = New System.Drawing.Point(12, 173)
        Me.TXFreqLabel.Name = "TXFreqLabel"
        Me.TXFreqLabel.Text = "TX Frequency GHz"
        '
        'TXFreq
        '
        Me.TXFreq.BackColor = System.Drawing.Color.Yellow
        Me.TXFreq.Location = New System.Drawing.Point(232, 170)
        Me.TXFreq.Name = "TXFreq"
        Me.TXFreq.Size = New System.Drawing.Size(120, 22)
        Me.TXFreq.TabIndex = 5
        '
        'RXFreqLabel
        '
        Me.RXFreqLabel.AutoSize = True
        Me.RXFreqLabel.Location = New System.Drawing.Point(12, 203)
        Me.RXFreqLabel.Name = "RXFreqLabel"
        Me.RXFreqLabel.Text = "RX Frequency GHz"
        '
        'RXFreq
        '
        Me.RXFreq.Location = New System.Drawing.Point(232, 200)
        Me.RXFreq.Name = "RXFreq"
        Me.RXFreq.Size = New System.Drawing.Size(120, 22)
        Me.RXFreq.TabIndex = 6
        '
        'BandwidthLabel
        '
        Me.BandwidthLabel.AutoSize = True
        Me.BandwidthLabel.Location = New System.Drawing.Point(12, 233)
        Me.BandwidthLabel.Name = "BandwidthLabel"
        Me.BandwidthLabel.Text = "Bandwidth"
        '
        'Bandwidth
        '
        Me.Bandwidth.Location = New System.Drawing.Point(232, 230)
        Me.Bandwidth.Name = "Bandwidth"
        Me.Bandwidth.Size = New System.Drawing.Size(120, 22)
        Me.Bandwidth.TabIndex = 7
        '
        'DuplexSpacingLabel
        '
        Me.DuplexSpacingLabel.AutoSize = True
        Me.DuplexSpacingLabel.Location = New System.Drawing.Point(12, 263)
        Me.DuplexSpacingLabel.Name = "DuplexSpacingLabel"
        Me.DuplexSpacingLabel.Text = "Duplex Spacing"
        '
        'DuplexSpacing
        '
        Me.DuplexSpacing.Location = New System.Drawing.Point(232, 260)
        Me.DuplexSpacing.Name = "DuplexSpacing"
        Me.DuplexSpacing.Size = New System.Drawing.Size(120, 22)
        Me.DuplexSpacing.TabIndex = 8
        '
        'TXModulationLabel
        '
        Me.TXModulationLabel.AutoSize = True
        Me.TXModulationLabel.Location = New System.Drawing.Point(12, 293)
        Me.TXModulationLabel.Name = "TXModulationLabel"
        Me.TXModulationLabel.Text = "Modulation"
        '
        'TXModulation
        '
        Me.TXModulation.Location = New System.Drawing.Point(232, 290)
        Me.TXModulation.Name = "TXModulation"
        Me.TXModulation.Size = New System.Drawing.Size(120, 22)
        Me.TXModulation.TabIndex = 9
        '
        'RXSensitivityLabel
        '
        Me.RXSensitivityLabel.AutoSize = True
        Me.RXSensitivityLabel.Location = New System.Drawing.Point(12, 323)
        Me.RXSensitivityLabel.Name = "RXSensitivityLabel"
        Me.RXSensitivityLabel.Text = "RX Sensitivity dBm"
        '
        'RXSensitivity
        '
        Me.RXSensitivity.Location = New System.Drawing.Point(232, 320)
        Me.RXSensitivity.Name = "RXSensitivity"
        Me.RXSensitivity.Size = New System.Drawing.Size(120, 22)
        Me.RXSensitivity.TabIndex = 10
        '
        'FademarginLabel
        '
        Me.FademarginLabel.AutoSize = True
        Me.FademarginLabel.Location = New System.Drawing.Point(12, 353)
        Me.FademarginLabel.Name = "FademarginLabel"
        Me.FademarginLabel.Text = "Fade Margin"
        '
        'Fademargin
        '
        Me.Fademargin.Location = New System.Drawing.Point(232, 350)
        Me.Fademargin.Name = "Fademargin"
        Me.Fademargin.Size = New System.Drawing.Size(120, 22)
        Me.Fademargin.TabIndex = 11
        '
        'TargetRSLLabel
        '
        Me.TargetRSLLabel.AutoSize = True
        Me.TargetRSLLabel.Location = New System.Drawing.Point(12, 383)
        Me.TargetRSLLabel.Name = "TargetRSLLabel"
        Me.TargetRSLLabel.Text = "Target RSL"
        '
        'TargetRSL
        '
        Me.TargetRSL.Location = New System.Drawing.Point(232, 380)
        Me.TargetRSL.Name = "TargetRSL"
        Me.TargetRSL.Size = New System.Drawing.Size(120, 22)
        Me.TargetRSL.TabIndex = 12
        '
        'CapacityLabel
        '
        Me.CapacityLabel.AutoSize = True
        Me.CapacityLabel.Location = New System.Drawing.Point(12, 413)
        Me.CapacityLabel.Name = "CapacityLabel"
        Me.CapacityLabel.Text = "Capacity"
        '
        'Capacity
        '
        Me.Capacity.Location = New System.Drawing.Point(232, 410)
        Me.Capacity.Name = "Capacity"
        Me.Capacity.Size = New System.Drawing.Size(120, 22)
        Me.Capacity.TabIndex = 13
        '
        'TXPowerALabel
        '
        Me.TXPowerALabel.AutoSize = True
        Me.TXPowerALabel.Location = New System.Drawing.Point(400, 23)
        Me.TXPowerALabel.Name = "TXPowerALabel"
        Me.TXPowerALabel.Text = "Radio A TX Power dBm"
        '
        'TXPowerA
        '
        Me.TXPowerA.BackColor = System.Drawing.Color.Yellow
        Me.TXPowerA.Location = New System.Drawing.Point(730, 20)
        Me.TXPowerA.Name = "TXPowerA"
        Me.TXPowerA.Size = New System.Drawing.Size(120, 22)
        Me.TXPowerA.TabIndex = 14
        '
        'AntGainALabel
        '
        Me.AntGainALabel.AutoSize = True
        Me.AntGainALabel.Location = New System.Drawing.Point(400, 53)
        Me.AntGainALabel.Name = "AntGainALabel"
        Me.AntGainALabel.Text = "Radio A Antenna Gain dBi"
        '
        'AntGainA
        '
        Me.AntGainA.BackColor = System.Drawing.Color.Yellow
        Me.AntGainA.Location = New System.Drawing.Point(730, 50)
        Me.AntGainA.Name = "AntGainA"
        Me.AntGainA.Size = New System.Drawing.Size(120, 22)
        Me.AntGainA.TabIndex = 15
        '
        'AntTypeALabel
        '
        Me.AntTypeALabel.AutoSize = True
        Me.AntTypeALabel.Location = New System.Drawing.Point(400, 83)
        Me.AntTypeALabel.Name = "AntTypeALabel"
        Me.AntTypeALabel.Text = "Radio A Antenna Type"
        '
        'AntTypeA
        '
        Me.AntTypeA.Location = New System.Drawing.Point(730, 80)
        Me.AntTypeA.Name = "AntTypeA"
        Me.AntTypeA.Size = New System.Drawing.Size(120, 22)
        Me.AntTypeA.TabIndex = 16
        '
        'AntSizeALabel
        '
        Me.AntSizeALabel.AutoSize = True
        Me.AntSizeALabel.Location = New System.Drawing.Point(400, 113)
        Me.AntSizeALabel.Name = "AntSizeALabel"
        Me.AntSizeALabel.Text = "Radio A Antenna Size"
        '
        'AntSizeA
        '
        Me.AntSizeA.Location = New System.Drawing.Point(730, 110)
        Me.AntSizeA.Name = "AntSizeA"
        Me.AntSizeA.Size = New System.Drawing.Size(120, 22)
        Me.AntSizeA.TabIndex = 17
        '
        'CablelossALabel
        '
        Me.CablelossALabel.AutoSize = True
        Me.CablelossALabel.Location = New System.Drawing.Point(400, 143)
        Me.CablelossALabel.Name = "CablelossALabel"
        Me.CablelossALabel.Text = "Radio A Cable and Connector Loss dB"
        '
        'CablelossA
        '
        Me.CablelossA.Location = New System.Drawing.Point(730, 140)
        Me.CablelossA.Name = "CablelossA"
        Me.CablelossA.Size = New System.Drawing.Size(120, 22)
        Me.CablelossA.TabIndex = 18
        '
        'RC_ALabel
        '
        Me.RC_ALabel.AutoSize = True
        Me.RC_ALabel.Location = New System.Drawing.Point(400, 173)
        Me.RC_ALabel.Name = "RC_ALabel"
        Me.RC_ALabel.Text = "Radio A Antenna RC above Ground Meters"
        '
        'RC_A
        '
        Me.RC_A.BackColor = System.Drawing.Color.Yellow
        Me.RC_A.Location = New System.Drawing.Point(730, 170)
        Me.RC_A.Name = "RC_A"
        Me.RC_A.Size = New System.Drawing.Size(120, 22)
        Me.RC_A.TabIndex = 19
        '
        'TXPowerBLabel
        '
        Me.TXPowerBLabel.AutoSize = True
        Me.TXPowerBLabel.Location = New System.Drawing.Point(400, 233)
        Me.TXPowerBLabel.Name = "TXPowerBLabel"
        Me.TXPowerBLabel.Text = "Radio B TX Power dBm"
        '
        'TXPowerB
        '
        Me.TXPowerB.BackColor = System.Drawing.Color.Yellow
        Me.TXPowerB.Location = New System.Drawing.Point(730, 230)
        Me.TXPowerB.Name = "TXPowerB"
        Me.TXPowerB.Size = New System.Drawing.Size(120, 22)
        Me.TXPowerB.TabIndex = 20
        '
        'AntGainBLabel
        '
        Me.AntGainBLabel.AutoSize = True
        Me.AntGainBLabel.Location = New System.Drawing.Point(400, 263)
        Me.AntGainBLabel.Name = "AntGainBLabel"
        Me.AntGainBLabel.Text = "Radio B Antenna Gain dBi"
        '
        'AntGainB
        '
        Me.AntGainB.BackColor = System.Drawing.Color.Yellow
        Me.AntGainB.Location = New System.Drawing.Point(730, 260)
        Me.AntGainB.Name = "AntGainB"
        Me.AntGainB.Size = New System.Drawing.Size(120, 22)
        Me.AntGainB.TabIndex = 21
        '
        'AntTypeBLabel
        '
        Me.AntTypeBLabel.AutoSize = True
        Me.AntTypeBLabel.Location = New System.Drawing.Point(400, 293)
        Me.AntTypeBLabel.Name = "AntTypeBLabel"
        Me.AntTypeBLabel.Text = "Radio B Antenna Type"
        '
        'AntTypeB
        '
        Me.AntTypeB.Location = New System.Drawing.Point(730, 290)
        Me.AntTypeB.Name = "AntTypeB"
        Me.AntTypeB.Size = New System.Drawing.Size(120, 22)
        Me.AntTypeB.TabIndex = 22
        '
        'AntSizeBLabel
        '
        Me.AntSizeBLabel.AutoSize = True
        Me.AntSizeBLabel.Location = New System.Drawing.Point(400, 323)
        Me.AntSizeBLabel.Name = "AntSizeBLabel"
        Me.AntSizeBLabel.Text = "Radio B Antenna Size"
        '
        'AntSizeB
        '
        Me.AntSizeB.Location = New System.Drawing.Point(730, 320)
        Me.AntSizeB.Name = "AntSizeB"
        Me.AntSizeB.Size = New System.Drawing.Size(120, 22)
        Me.AntSizeB.TabIndex = 23
        '
        'CablelossBLabel
        '
        Me.CablelossBLabel.AutoSize = True
        Me.CablelossBLabel.Location = New System.Drawing.Point(400, 353)
        Me.CablelossBLabel.Name = "CablelossBLabel"
        Me.CablelossBLabel.Text = "Radio B Cable and Connector Loss dB"
        '
        'CablelossB
        '
        Me.CablelossB.Location = New System.Drawing.Point(730, 350)
        Me.CablelossB.Name = "CablelossB"
        Me.CablelossB.Size = New System.Drawing.Size(120, 22)
        Me.CablelossB.TabIndex = 24
        '
        'RC_BLabel
        '
        Me.RC_BLabel.AutoSize = True
        Me.RC_BLabel.Location = New System.Drawing.Point(400, 383)
        Me.RC_BLabel.Name = "RC_BLabel"
        Me.RC_BLabel.Text = "Radio B Antenna RC above Ground Meters"
        '
        'RC_B
        '
        Me.RC_B.BackColor = System.Drawing.Color.Yellow
        Me.RC_B.Location = New System.Drawing.Point(730, 380)
        Me.RC_B.Name = "RC_B"
        Me.RC_B.Size = New System.Drawing.Size(120, 22)
        Me.RC_B.TabIndex = 25
        '
        'PolarH
        '
        Me.PolarH.AutoSize = True
        Me.PolarH.Location = New System.Drawing.Point(12, 440)
        Me.PolarH.Name = "PolarH"
        Me.PolarH.Text = "Polarization H"
        Me.PolarH.TabIndex = 26
        Me.PolarH.UseVisualStyleBackColor = True
        '
        'PolarV
        '
        Me.PolarV.AutoSize = True
        Me.PolarV.Location = New System.Drawing.Point(12, 466)
        Me.PolarV.Name = "PolarV"
        Me.PolarV.Text = "Polarization V"
        Me.PolarV.TabIndex = 27
        Me.PolarV.UseVisualStyleBackColor = True
        '
        'ATPC
        '
        Me.ATPC.AutoSize = True
        Me.ATPC.Location = New System.Drawing.Point(12, 492)
        Me.ATPC.Name = "ATPC"
        Me.ATPC.Text = "ATPC"
        Me.ATPC.TabIndex = 28
        Me.ATPC.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(750, 510)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(100, 30)
        Me.SaveButton.TabIndex = 29
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'EquipmentTab
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 560)
        Me.Controls.Add(Me.RadioEquimentLabel)
        Me.Controls.Add(Me.RadioEquiment)
        Me.Controls.Add(Me.ManufactureLabel)
        Me.Controls.Add(Me.Manufacture)
        Me.Controls.Add(Me.ModelLabel)
        Me.Controls.Add(Me.Model)
        Me.Controls.Add(Me.TXChannelLabel)
        Me.Controls.Add(Me.TXChannel)
        Me.Controls.Add(Me.RXChannelLabel)
        Me.Controls.Add(Me.RXChannel)
        Me.Controls.Add(Me.TXFreqLabel)
        Me.Controls.Add(Me.TXFreq)
        Me.Controls.Add(Me.RXFreqLabel)
        Me.Controls.Add(Me.RXFreq)
        Me.Controls.Add(Me.BandwidthLabel)
        Me.Controls.Add(Me.Bandwidth)
        Me.Controls.Add(Me.DuplexSpacingLabel)
        Me.Controls.Add(Me.DuplexSpacing)
        Me.Controls.Add(Me.TXModulationLabel)
        Me.Controls.Add(Me.TXModulation)
        Me.Controls.Add(Me.RXSensitivityLabel)
        Me.Controls.Add(Me.RXSensitivity)
        Me.Controls.Add(Me.FademarginLabel)
        Me.Controls.Add(Me.Fademargin)
        Me.Controls.Add(Me.TargetRSLLabel)
        Me.Controls.Add(Me.TargetRSL)
        Me.Controls.Add(Me.CapacityLabel)
        Me.Controls.Add(Me.Capacity)
        Me.Controls.Add(Me.TXPowerALabel)
        Me.Controls.Add(Me.TXPowerA)
        Me.Controls.Add(Me.AntGainALabel)
        Me.Controls.Add(Me.AntGainA)
        Me.Controls.Add(Me.AntTypeALabel)
        Me.Controls.Add(Me.AntTypeA)
        Me.Controls.Add(Me.AntSizeALabel)
        Me.Controls.Add(Me.AntSizeA)
        Me.Controls.Add(Me.CablelossALabel)
        Me.Controls.Add(Me.CablelossA)
        Me.Controls.Add(Me.RC_ALabel)
        Me.Controls.Add(Me.RC_A)
        Me.Controls.Add(Me.TXPowerBLabel)
        Me.Controls.Add(Me.TXPowerB)
        Me.Controls.Add(Me.AntGainBLabel)
        Me.Controls.Add(Me.AntGainB)
        Me.Controls.Add(Me.AntTypeBLabel)
        Me.Controls.Add(Me.AntTypeB)
        Me.Controls.Add(Me.AntSizeBLabel)
        Me.Controls.Add(Me.AntSizeB)
        Me.Controls.Add(Me.CablelossBLabel)
        Me.Controls.Add(Me.CablelossB)
        Me.Controls.Add(Me.RC_BLabel)
        Me.Controls.Add(Me.RC_B)
        Me.Controls.Add(Me.PolarH)
        Me.Controls.Add(Me.PolarV)
        Me.Controls.Add(Me.ATPC)
        Me.Controls.Add(Me.SaveButton)
        Me.Name = "EquipmentTab"
        Me.Text = "Radio and Antenna Equipment"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadioEquimentLabel As System.Windows.Forms.Label
    Friend WithEvents RadioEquiment As System.Windows.Forms.TextBox
    Friend WithEvents ManufactureLabel As System.Windows.Forms.Label
    Friend WithEvents Manufacture As System.Windows.Forms.TextBox
    Friend WithEvents ModelLabel As System.Windows.Forms.Label
    Friend WithEvents Model As System.Windows.Forms.TextBox
    Friend WithEvents TXChannelLabel As System.Windows.Forms.Label
    Friend WithEvents TXChannel As System.Windows.Forms.TextBox
    Friend WithEvents RXChannelLabel As System.Windows.Forms.Label
    Friend WithEvents RXChannel As System.Windows.Forms.TextBox
    Friend WithEvents TXFreqLabel As System.Windows.Forms.Label
    Friend WithEvents TXFreq As System.Windows.Forms.TextBox
    Friend WithEvents RXFreqLabel As System.Windows.Forms.Label
    Friend WithEvents RXFreq As System.Windows.Forms.TextBox
    Friend WithEvents BandwidthLabel As System.Windows.Forms.Label
    Friend WithEvents Bandwidth As System.Windows.Forms.TextBox
    Friend WithEvents DuplexSpacingLabel As System.Windows.Forms.Label
    Friend WithEvents DuplexSpacing As System.Windows.Forms.TextBox
    Friend WithEvents TXModulationLabel As System.Windows.Forms.Label
    Friend WithEvents TXModulation As System.Windows.Forms.TextBox
    Friend WithEvents RXSensitivityLabel As System.Windows.Forms.Label
    Friend WithEvents RXSensitivity As System.Windows.Forms.TextBox
    Friend WithEvents FademarginLabel As System.Windows.Forms.Label
    Friend WithEvents Fademargin As System.Windows.Forms.TextBox
    Friend WithEvents TargetRSLLabel As System.Windows.Forms.Label
    Friend WithEvents TargetRSL As System.Windows.Forms.TextBox
    Friend WithEvents CapacityLabel As System.Windows.Forms.Label
    Friend WithEvents Capacity As System.Windows.Forms.TextBox
    Friend WithEvents TXPowerALabel As System.Windows.Forms.Label
    Friend WithEvents TXPowerA As System.Windows.Forms.TextBox
    Friend WithEvents AntGainALabel As System.Windows.Forms.Label
    Friend WithEvents AntGainA As System.Windows.Forms.TextBox
    Friend WithEvents AntTypeALabel As System.Windows.Forms.Label
    Friend WithEvents AntTypeA As System.Windows.Forms.TextBox
    Friend WithEvents AntSizeALabel As System.Windows.Forms.Label
    Friend WithEvents AntSizeA As System.Windows.Forms.TextBox
    Friend WithEvents CablelossALabel As System.Windows.Forms.Label
    Friend WithEvents CablelossA As System.Windows.Forms.TextBox
    Friend WithEvents RC_ALabel As System.Windows.Forms.Label
    Friend WithEvents RC_A As System.Windows.Forms.TextBox
    Friend WithEvents TXPowerBLabel As System.Windows.Forms.Label
    Friend WithEvents TXPowerB As System.Windows.Forms.TextBox
    Friend WithEvents AntGainBLabel As System.Windows.Forms.Label
    Friend WithEvents AntGainB As System.Windows.Forms.TextBox
    Friend WithEvents AntTypeBLabel As System.Windows.Forms.Label
    Friend WithEvents AntTypeB As System.Windows.Forms.TextBox
    Friend WithEvents AntSizeBLabel As System.Windows.Forms.Label
    Friend WithEvents AntSizeB As System.Windows.Forms.TextBox
    Friend WithEvents CablelossBLabel As System.Windows.Forms.Label
    Friend WithEvents CablelossB As System.Windows.Forms.TextBox
    Friend WithEvents RC_BLabel As System.Windows.Forms.Label
    Friend WithEvents RC_B As System.Windows.Forms.TextBox
    Friend WithEvents PolarH As System.Windows.Forms.CheckBox
    Friend WithEvents PolarV As System.Windows.Forms.CheckBox
    Friend WithEvents ATPC As System.Windows.Forms.CheckBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
End Class
