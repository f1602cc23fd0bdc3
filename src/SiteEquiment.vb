''' <summary>
''' Groups the radio settings for a link between two ends, A and B. Some fields have no end suffix,
''' such as channels, frequencies, bandwidth and modulation. Others have an A or B copy, such as
''' transmit power, antenna gain, type and size, and cable loss. As a structure, assigning it copies
''' every field.
''' </summary>
Public Structure SiteEquiment
    Public RadioEquiment As String
    Public Manufacture As String
    Public Model As String
    Public TXChannel As Double
    Public RXChannel As Double
    Public TXFreq As Double
    Public RXFreq As Double
    Public Bandwidth As Double
    Public DuplexSpacing As Double
    Public CablelossA As Double
    Public CablelossB As Double
    Public RXSensitivity As Double
    Public Fademargin As Double
    Public PolarH As Boolean
    Public PolarV As Boolean
    Public TXModulation As String
    Public targetRSL As Integer
    Public TXPowerA As Double
    Public AntGainA As Double
    Public AntTypeA As String
    Public AntSizeA As Double
    Public RC_A As Integer
    Public TXPowerB As Double
    Public AntGainB As Double
    Public AntTypeB As String
    Public AntSizeB As Double
    Public RC_B As Integer
    Public Capacity As Integer
    Public ATPC As Boolean
End Structure
