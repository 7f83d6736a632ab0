' Stand-in for the Chart control of System.Windows.Forms.DataVisualization: it keeps every property it
' is given and draws plainly the plot area of its first chart area, scaled from the axes' Minimum to
' Maximum, each series as lines, curves or filled areas, value labels and the legend. 3D, cursor,
' border skin and gradients are kept, not drawn.
Public Class Chart
    Inherits Control
    Implements System.ComponentModel.ISupportInitialize

    Private Shared ReadOnly imageFormats As ImageFormat() = {ImageFormat.Jpeg, ImageFormat.Png, ImageFormat.Bmp, ImageFormat.Tiff, ImageFormat.Gif}
    Private Const legendWidth As Integer = 130
    Private ReadOnly toolTip As New ToolTip
    Private toolTipText As String = ""

    Public ReadOnly Property ChartAreas As New List(Of ChartArea)
    Public ReadOnly Property Legends As New List(Of Legend)
    Public ReadOnly Property Series As New SeriesCollection
    Public ReadOnly Property BorderSkin As New BorderSkin
    Public ReadOnly Property Printing As PrintingManager
    Public Property BackGradientStyle As GradientStyle

    ''' <summary>Raised as the mouse moves; e.Text is shown as the tool tip.</summary>
    Public Event GetToolTipText As EventHandler(Of ToolTipEventArgs)

    Public Sub New()
        Series.Chart = Me
        Printing = New PrintingManager(Me)
        DoubleBuffered = True
        SetStyle(ControlStyles.ResizeRedraw, True)
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub

    Public Sub SaveImage(ByVal imageFileName As String, ByVal format As ChartImageFormat)
        Using image As New Bitmap(Width, Height), g As Graphics = Graphics.FromImage(image)
            Draw(g, New Rectangle(0, 0, Width, Height))
            image.Save(imageFileName, imageFormats(format))
        End Using
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Draw(e.Graphics, ClientRectangle)
        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        Dim args As New ToolTipEventArgs With {.HitTestResult = HitTest(e.X, e.Y)}
        RaiseEvent GetToolTipText(Me, args)
        If args.Text = toolTipText Then Return
        toolTipText = args.Text
        If toolTipText = "" Then toolTip.Hide(Me) Else toolTip.Show(toolTipText, Me, e.X + 12, e.Y + 16)
    End Sub

    ''' <summary>A data point within 4 pixels of (x, y), else the plotting area or nothing.</summary>
    Private Function HitTest(ByVal x As Integer, ByVal y As Integer) As HitTestResult
        Dim result As New HitTestResult
        If ChartAreas.Count = 0 Then Return result
        Dim plot As Rectangle = PlotArea(ClientRectangle)
        If plot.Contains(x, y) Then result.ChartElementType = ChartElementType.PlottingArea
        For Each s As Series In Series
            Dim pts As PointF() = ToPixels(s, ChartAreas(0), plot)
            For i As Integer = 0 To pts.Length - 1
                If Math.Abs(pts(i).X - x) <= 4 AndAlso Math.Abs(pts(i).Y - y) <= 4 Then
                    Return New HitTestResult With {.ChartElementType = ChartElementType.DataPoint, .Series = s, .PointIndex = i}
                End If
            Next
        Next
        Return result
    End Function

    Private Shared Function PlotArea(ByVal bounds As Rectangle) As Rectangle
        Return Rectangle.FromLTRB(bounds.Left + 60, bounds.Top + 15, bounds.Right - legendWidth - 15, bounds.Bottom - 45)
    End Function

    Private Shared Function ToPixels(ByVal s As Series, ByVal area As ChartArea, ByVal plot As Rectangle) As PointF()
        Dim x As Axis = area.AxisX, y As Axis = area.AxisY
        ' In the library, an axis whose Minimum and Maximum are left unset scales itself to the
        ' data. Here the fixed range from Axis is always used, and a range that is empty or
        ' reversed plots nothing.
        If x.Maximum <= x.Minimum OrElse y.Maximum <= y.Minimum Then Return {}
        Return s.Points.Select(Function(p) New PointF(CSng(plot.Left + (p.XValue - x.Minimum) / (x.Maximum - x.Minimum) * plot.Width),
                                                      CSng(plot.Bottom - (p.YValue - y.Minimum) / (y.Maximum - y.Minimum) * plot.Height))).ToArray()
    End Function

    Friend Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle)
        Using back As New SolidBrush(BackColor)
            g.FillRectangle(back, bounds)
        End Using
        Dim plot As Rectangle = PlotArea(bounds)
        If ChartAreas.Count = 0 OrElse plot.Width <= 0 OrElse plot.Height <= 0 Then Return
        ' Only the first chart area is drawn, and every series is plotted in it whatever its
        ' ChartArea name says. The library lays out every area in ChartAreas and puts each series
        ' in the area it names.
        Dim area As ChartArea = ChartAreas(0)
        Using areaBrush As New SolidBrush(area.BackColor)
            g.FillRectangle(areaBrush, plot)
        End Using
        g.DrawRectangle(Pens.DimGray, plot)
        DrawAxes(g, area, plot)

        g.SetClip(plot)
        For Each s As Series In Series
            DrawSeries(g, s, area, plot)
        Next
        g.ResetClip()

        Dim top As Integer = plot.Top
        If Legends.Count > 0 Then
            Using bold As New Font(Font, FontStyle.Bold)
                g.DrawString(Legends(0).Title, bold, Brushes.Black, plot.Right + 15, top)
            End Using
            top += 22
        End If
        For Each s As Series In Series
            Using brush As New SolidBrush(s.Color)
                g.FillRectangle(brush, plot.Right + 15, top + 2, 12, 12)
            End Using
            g.DrawString(s.Name, Font, Brushes.Black, plot.Right + 32, top)
            top += 20
        Next
    End Sub

    Private Sub DrawAxes(ByVal g As Graphics, ByVal area As ChartArea, ByVal plot As Rectangle)
        Dim right As New StringFormat With {.Alignment = StringAlignment.Far}
        Dim center As New StringFormat With {.Alignment = StringAlignment.Center}
        g.DrawString(area.AxisX.Minimum.ToString("0.##"), Font, Brushes.Black, plot.Left, plot.Bottom + 3, center)
        g.DrawString(area.AxisX.Maximum.ToString("0.##"), Font, Brushes.Black, plot.Right, plot.Bottom + 3, center)
        g.DrawString(area.AxisX.Title, Font, Brushes.Black, plot.Left + plot.Width / 2.0F, plot.Bottom + 22, center)
        g.DrawString(area.AxisY.Minimum.ToString("0.##"), Font, Brushes.Black, plot.Left - 3, plot.Bottom - 7, right)
        g.DrawString(area.AxisY.Maximum.ToString("0.##"), Font, Brushes.Black, plot.Left - 3, plot.Top - 7, right)
        Dim state As GraphicsState = g.Save()
        g.TranslateTransform(plot.Left - 50, plot.Top + plot.Height / 2.0F)
        g.RotateTransform(-90)
        g.DrawString(area.AxisY.Title, Font, Brushes.Black, 0, 0, center)
        g.Restore(state)
    End Sub

    Private Sub DrawSeries(ByVal g As Graphics, ByVal s As Series, ByVal area As ChartArea, ByVal plot As Rectangle)
        Dim pts As PointF() = ToPixels(s, area, plot)
        If pts.Length < 2 Then Return
        Dim spline As Boolean = s.ChartType = SeriesChartType.Spline OrElse s.ChartType = SeriesChartType.SplineArea
        If s.ChartType = SeriesChartType.Area OrElse s.ChartType = SeriesChartType.SplineArea Then
            ' filled down to the x axis: y = 0, or the nearer edge where 0 lies outside the range
            Dim y As Axis = area.AxisY
            Dim baseY As Single = CSng(plot.Bottom - (Math.Min(Math.Max(0, y.Minimum), y.Maximum) - y.Minimum) / (y.Maximum - y.Minimum) * plot.Height)
            Using path As New GraphicsPath(), brush As New SolidBrush(s.Color)
                If spline Then path.AddCurve(pts) Else path.AddLines(pts)
                path.AddLine(pts(pts.Length - 1).X, baseY, pts(0).X, baseY)
                path.CloseFigure()
                g.FillPath(brush, path)
            End Using
        End If
        Using pen As New Pen(s.Color, s.BorderWidth)
            If spline Then g.DrawCurve(pen, pts) Else g.DrawLines(pen, pts)
        End Using
        If s.IsValueShownAsLabel Then
            For i As Integer = 0 To pts.Length - 1
                g.DrawString(s.Points(i).YValue.ToString(s.LabelFormat), Font, Brushes.Black, pts(i).X, pts(i).Y - 16)
            Next
        End If
    End Sub

End Class
