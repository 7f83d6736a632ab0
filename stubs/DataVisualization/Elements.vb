' Stand-in for System.Windows.Forms.DataVisualization: the chart's parts keep what they are given;
' Chart draws the axes' ranges and titles, the series and the legend.

Public Class ChartArea
    Public Property Name As String
    Public Property BackColor As Color = Color.White
    Public Property BackGradientStyle As GradientStyle
    Public Property BorderDashStyle As ChartDashStyle
    Public Property ShadowOffset As Integer
    Public ReadOnly Property AxisX As New Axis
    Public ReadOnly Property AxisY As New Axis
    Public ReadOnly Property Area3DStyle As New ChartArea3DStyle
    Public ReadOnly Property CursorX As New Cursor
End Class

Public Class Axis
    Public Property Name As String
    Public Property Title As String = ""
    Public Property ToolTip As String
    ''' <summary>
    ''' Minimum and Maximum start at 0 and 1 here, and the chart plots only that range. In the
    ''' library both default to Double.NaN, and the axis then takes its range from the data.
    ''' </summary>
    Public Property Minimum As Double = 0
    Public Property Maximum As Double = 1
    Public Property Interval As Double
    Public Property IntervalOffset As Double
    Public Property IntervalType As DateTimeIntervalType
    Public Property IntervalOffsetType As DateTimeIntervalType
    Public Property IsStartedFromZero As Boolean = True
    Public Property TextOrientation As TextOrientation
    Public ReadOnly Property ScaleBreakStyle As New AxisScaleBreakStyle
    Public ReadOnly Property ScaleView As New AxisScaleView
End Class

Public Class AxisScaleBreakStyle
    Public Property StartFromZero As StartFromZero
End Class

Public Class AxisScaleView
    Public Property Position As Double
End Class

Public Class ChartArea3DStyle
    Public Property Enable3D As Boolean
    Public Property Inclination As Integer
    Public Property Rotation As Integer
    Public Property IsClustered As Boolean
    Public Property IsRightAngleAxes As Boolean = True
    Public Property LightStyle As LightStyle
    Public Property Perspective As Integer
    Public Property PointDepth As Integer
    Public Property PointGapDepth As Integer
    Public Property WallWidth As Integer
End Class

Public Class Cursor
    Public Property Interval As Double
    Public Property LineWidth As Integer
    Public Property LineDashStyle As ChartDashStyle
    Public Property LineColor As Color
    Public Property SelectionColor As Color
    Public Property IsUserSelectionEnabled As Boolean
End Class

Public Class BorderSkin
    Public Property BorderWidth As Integer
    Public Property PageColor As Color
    Public Property SkinStyle As BorderSkinStyle
End Class

Public Class Legend
    Public Property Name As String
    Public Property Title As String = ""
    Public Property BackColor As Color = Color.White
    Public Property BackGradientStyle As GradientStyle
    Public Property DockedToChartArea As String
    Public Property ShadowOffset As Integer
    Public Property TableStyle As LegendTableStyle
    Public Property TitleSeparator As LegendSeparatorStyle
End Class

Public Class Series
    Public Property Name As String
    Public Property ChartArea As String
    Public Property Legend As String
    Public Property ChartType As SeriesChartType
    ''' <summary>
    ''' Series are black until a color is set. In the library Color defaults to Color.Empty, and the
    ''' chart picks each series' color from its palette.
    ''' </summary>
    Public Property Color As Color = Color.Black
    Public Property BorderWidth As Integer = 1
    Public Property LabelFormat As String = ""
    Public Property IsValueShownAsLabel As Boolean
    Public Property CustomProperties As String
    Public Property BackSecondaryColor As Color
    Public Property BackGradientStyle As GradientStyle
    Public ReadOnly Property Points As New DataPointCollection
End Class

Public Class DataPoint
    Public Property XValue As Double
    ''' <summary>
    ''' A point holds one Y value here. The library's DataPoint keeps them in YValues, an array, so
    ''' one point can carry several.
    ''' </summary>
    Public Property YValue As Double

    Public Overrides Function ToString() As String
        Return "{X=" & XValue & ", Y=" & YValue & "}"
    End Function
End Class

''' <summary>Repaints the chart that holds the series whenever points are added or cleared.</summary>
Public Class DataPointCollection
    Inherits Collection(Of DataPoint)
    Friend Chart As Chart

    Public Sub AddXY(ByVal xValue As Object, ByVal yValue As Object)
        Add(New DataPoint With {.XValue = Convert.ToDouble(xValue), .YValue = Convert.ToDouble(yValue)})
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As DataPoint)
        MyBase.InsertItem(index, item)
        Chart?.Invalidate()
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        Chart?.Invalidate()
    End Sub
End Class

Public Class SeriesCollection
    Inherits Collection(Of Series)
    Friend Chart As Chart

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As Series)
        item.Points.Chart = Chart
        MyBase.InsertItem(index, item)
    End Sub
End Class

Public Class HitTestResult
    Public Property ChartElementType As ChartElementType
    Public Property Series As Series
    Public Property PointIndex As Integer = -1
    Public Property Axis As Axis
End Class

Public Class ToolTipEventArgs
    Inherits EventArgs
    Public Property Text As String = ""
    Public Property HitTestResult As HitTestResult
End Class

''' <summary>Print preview of what the chart draws, on one page.</summary>
Public Class PrintingManager
    Private ReadOnly chart As Chart

    Friend Sub New(ByVal chart As Chart)
        Me.chart = chart
    End Sub

    Public Sub PrintPreview()
        Using doc As New Printing.PrintDocument(), dialog As New PrintPreviewDialog()
            AddHandler doc.PrintPage, Sub(sender, e) chart.Draw(e.Graphics, e.MarginBounds)
            dialog.Document = doc
            dialog.ShowDialog()
        End Using
    End Sub
End Class
