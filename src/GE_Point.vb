''' <summary>
''' Holds one sampled path profile as parallel arrays indexed by point, plus scalar count, height
''' and distance values; DoWeHaveAPath reads every listed array at the same index.
''' </summary>
Public Structure GE_Point
    Public lat_array() As Double
    Public lon_array() As Double
    Public distance() As Integer
    Public GE() As Integer
    Public GE_Error() As Integer
    Public FresnelZone() As Integer
    Public FresnelZone60() As Integer
    Public Groundswell() As Integer
    Public path() As Integer
    ''' <summary>
    ''' Each array it reads must hold at least NumberOfDatapoints - 1 entries, because the checks go
    ''' up to index NumberOfDatapoints - 2.
    ''' </summary>
    Public NumberOfDatapoints As Integer
    Public MinHeight As Integer
    Public MaxHeight As Integer
    Public towerheightA As Integer
    Public towerheightb As Integer
    Public PathDistanceM As Integer
    Public Workingdatapoint As Integer

End Structure
