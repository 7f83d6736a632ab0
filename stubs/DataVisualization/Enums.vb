' Stand-in for System.Windows.Forms.DataVisualization: the enumerations and values that the program uses.

Public Enum SeriesChartType
    ''' <summary>
    ''' The library's SeriesChartType has many more members, with Line not first, so these four do
    ''' not keep its numeric values.
    ''' </summary>
    Line
    Spline
    Area
    SplineArea
End Enum

Public Enum ChartImageFormat
    Jpeg
    Png
    Bmp
    Tiff
    Gif
End Enum

Public Enum ChartElementType
    [Nothing]
    Title
    PlottingArea
    Axis
    TickMarks
    Gridlines
    StripLines
    DataPoint
    ScrollBarZoomReset
    ScrollBarSmallDecrement
    ScrollBarSmallIncrement
    ScrollBarLargeDecrement
    ScrollBarLargeIncrement
    ScrollBarThumbTracker
End Enum

Public Enum GradientStyle
    None
    LeftRight
    TopBottom
    Center
    HorizontalCenter
End Enum

Public Enum BorderSkinStyle
    None
    Sunken
End Enum

Public Enum LightStyle
    None
    Realistic
End Enum

Public Enum DateTimeIntervalType
    Auto
    Number
End Enum

Public Enum StartFromZero
    Auto
    No
End Enum

Public Enum TextOrientation
    Auto
    Rotated90
End Enum

Public Enum ChartDashStyle
    NotSet
    Dash
    DashDot
End Enum

Public Enum LegendTableStyle
    Auto
    Tall
End Enum

Public Enum LegendSeparatorStyle
    None
    ThickGradientLine
End Enum
