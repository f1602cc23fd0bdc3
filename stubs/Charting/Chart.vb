' Stand-in for the chart renderer (System.Windows.Forms.DataVisualization), which Mono does not
' implement. It keeps the areas, legends, series and points that the program gives it, so the
' program runs and its series can be read back; it draws nothing.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point
        FastLine
        Line
        Column
        Area
    End Enum

    Public Enum ChartDashStyle
        NotSet
        Dash
        DashDot
        DashDotDot
        Dot
        Solid
    End Enum

    Public Enum MarkerStyle
        None
        Square
        Circle
        Diamond
    End Enum

    Public Enum Docking
        Top
        Right
        Bottom
        Left
    End Enum

    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        ''' <summary>
        ''' Plain lists, so items are found by index only; the library's collections also take a
        ''' name.
        ''' </summary>
        Public ReadOnly Property ChartAreas As New List(Of ChartArea)
        Public ReadOnly Property Legends As New List(Of Legend)
        Public ReadOnly Property Series As New List(Of Series)
        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class ChartArea
        Public Property Name As String
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property AxisY2 As New Axis
    End Class

    Public Class Axis
        Public Property Minimum As Double = Double.NaN
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double
        Public Property Title As String = ""
        Public Property TitleFont As Font
        Public Property Enabled As AxisEnabled
        Public ReadOnly Property MajorGrid As New Grid
        Public ReadOnly Property ScaleView As New AxisScaleView
    End Class

    Public Class Grid
        Public Property Interval As Double
    End Class

    Public Class AxisScaleView
        ''' <summary>
        ''' Settable here, and Zoom just stores both ends; in the library these two are read-only.
        ''' </summary>
        Public Property ViewMinimum As Double = Double.NaN
        Public Property ViewMaximum As Double = Double.NaN

        Public Sub Zoom(viewStart As Double, viewEnd As Double)
            ViewMinimum = viewStart
            ViewMaximum = viewEnd
        End Sub
    End Class

    Public Class Legend
        Public Property Name As String
        Public Property AutoFitMinFontSize As Integer
        Public Property Docking As Docking
    End Class

    Public Class Series
        Public Property Name As String
        Public Property ChartArea As String
        Public Property Legend As String
        Public Property ChartType As SeriesChartType = SeriesChartType.Column
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle = ChartDashStyle.Solid
        Public ReadOnly Property Points As New DataPointCollection
    End Class

    Public Class DataPointCollection
        Inherits List(Of DataPoint)

        Public Function AddXY(xValue As Double, yValue As Double) As Integer
            Add(New DataPoint With {.X = xValue, .Y = yValue})
            Return Count - 1
        End Function
    End Class

    ''' <summary>
    ''' One X and one Y here; the library's DataPoint keeps XValue and an array YValues.
    ''' </summary>
    Public Class DataPoint
        Public Property X As Double
        Public Property Y As Double
        Public Property MarkerStyle As MarkerStyle
        Public Property MarkerSize As Integer = 5
    End Class

End Namespace
