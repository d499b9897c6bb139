' Stand-in for the chart control's enumerations (System.Windows.Forms.DataVisualization.Charting):
' the project's own replacement, with only the values its callers use.

''' <summary>Whether an axis is shown: always, never, or when a series uses it.</summary>
Public Enum AxisEnabled
    Auto
    [True]
    [False]
End Enum

''' <summary>Primary (left/bottom) or secondary (right/top) axis of a series.</summary>
Public Enum AxisType
    Primary
    Secondary
End Enum

''' <summary>Unit of an interval; accepted, intervals are plain numbers here.</summary>
Public Enum DateTimeIntervalType
    Auto
    Number
End Enum

''' <summary>Dash style of grid and axis lines.</summary>
Public Enum ChartDashStyle
    Solid
    Dash
End Enum

''' <summary>Colour palette of the chart; accepted, series carry their own colours.</summary>
Public Enum ChartColorPalette
    None
End Enum

''' <summary>How a series is drawn: joined by lines, or as separate points.</summary>
Public Enum SeriesChartType
    Line
    FastLine
    Point
    FastPoint
End Enum

''' <summary>Marker drawn at each point of a series.</summary>
Public Enum MarkerStyle
    None
    Circle
End Enum

''' <summary>Type of the X or Y values of a series; DateTime makes a time axis.</summary>
Public Enum ChartValueType
    Auto
    [Double]
    [Single]
    Int32
    DateTime
End Enum

''' <summary>Orientation of an axis title.</summary>
Public Enum TextOrientation
    Auto
    Rotated270
End Enum
