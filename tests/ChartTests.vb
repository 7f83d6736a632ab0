Imports System.Reflection
Imports System.Windows.Forms.DataVisualization.Charting

''' <summary>
''' Drives the chart controls of the main window through its default instance. Each test resets that
''' instance in Finally, so the next test builds a fresh window.
''' </summary>
Public Class ChartTests

    <Fact>
    Public Sub ChartTypeSetsAllThreeSeriesInTheComboOrder()
        Dim form = StartForm1()
        Try
            ' The combo box must list exactly these four names in this order, so SelectedIndex i
            ' has to give types(i) on every series.
            Dim types As SeriesChartType() = {SeriesChartType.Line, SeriesChartType.Spline, SeriesChartType.Area, SeriesChartType.SplineArea}
            Assert.Equal(types.Select(Function(t) t.ToString()), form.cbDiagrammtyp.Items.Cast(Of String)())
            For i As Integer = 0 To 3
                ' Setting SelectedIndex raises the selection-change event at once, so the series
                ' can be checked straight after it.
                form.cbDiagrammtyp.SelectedIndex = i
                For Each series In form.Chart1.Series
                    Assert.Equal(types(i), series.ChartType)
                Next
            Next
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub ValuesInChartGoOnAndOffAndAreRefusedAtTwentySupportPoints()
        Dim form = StartForm1()
        Try
            form.CheckBox1.CheckState = CheckState.Checked
            Assert.All(form.Chart1.Series, Sub(s) Assert.True(s.IsValueShownAsLabel))
            form.CheckBox1.CheckState = CheckState.Unchecked
            Assert.All(form.Chart1.Series, Sub(s) Assert.False(s.IsValueShownAsLabel))

            ' With 20 support points, checking the box makes the form show a message box and clear
            ' the box again. WithDialogs reads the message and closes the box, which would
            ' otherwise block the test.
            form.nud_Stuetzstellen.Value = 20
            Dim text As String = Nothing
            WithDialogs(Sub() form.CheckBox1.CheckState = CheckState.Checked, Sub(box)
                                                                 text = MessageText(box)
                                                                 box.Close()
                                                             End Sub)
            Assert.Equal(Resource_form1.erroroMessage_toMuchValues, text)
            Assert.False(form.CheckBox1.Checked)
            Assert.All(form.Chart1.Series, Sub(s) Assert.False(s.IsValueShownAsLabel))
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub ThreeDViewShowsTheRotateButtonsWhichStepAndWrap()
        Dim form = StartForm1()
        Try
            Dim buttons As Control() = {form.Label4_rotate, form.Button1_rotate_left, form.Button2_rotate_right, form.Button1_rotate_up, form.Button2_rotate_down}
            Dim style = form.Chart1.ChartAreas(0).Area3DStyle
            ' Unchecking first gives a known start: if the box already had that state, no change
            ' event would fire and the buttons would keep whatever visibility they had.
            form.CheckBox2.CheckState = CheckState.Unchecked
            Assert.False(style.Enable3D)
            Assert.All(buttons, Sub(b) Assert.False(b.Visible))
            form.CheckBox2.CheckState = CheckState.Checked
            Assert.True(style.Enable3D)
            Assert.All(buttons, Sub(b) Assert.True(b.Visible))

            ' Rotation starts at 20 and each click steps it by 10, left adding and right
            ' subtracting. It wraps by 360 past ±180: 180 + 10 = 190 becomes −170, and −180 − 10 =
            ' −190 becomes 170.
            Assert.Equal(20, style.Rotation)
            form.Button1_rotate_left.PerformClick()
            Assert.Equal(30, style.Rotation)
            form.Button2_rotate_right.PerformClick()
            form.Button2_rotate_right.PerformClick()
            Assert.Equal(10, style.Rotation)
            style.Rotation = 180
            form.Button1_rotate_left.PerformClick()
            Assert.Equal(-170, style.Rotation)
            style.Rotation = -180
            form.Button2_rotate_right.PerformClick()
            Assert.Equal(170, style.Rotation)

            ' Inclination starts at 40 and also steps by 10, but wraps by 180 past ±90: 90 + 10 =
            ' 100 becomes −80, and −90 − 10 = −100 becomes 80.
            Assert.Equal(40, style.Inclination)
            form.Button1_rotate_up.PerformClick()
            Assert.Equal(50, style.Inclination)
            form.Button2_rotate_down.PerformClick()
            form.Button2_rotate_down.PerformClick()
            Assert.Equal(30, style.Inclination)
            style.Inclination = 90
            form.Button1_rotate_up.PerformClick()
            Assert.Equal(-80, style.Inclination)
            style.Inclination = -90
            form.Button2_rotate_down.PerformClick()
            Assert.Equal(80, style.Inclination)
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub ToolTipsNameTheDataPointOrThePlottingAreaUnderTheMouse()
        Dim form = StartForm1()
        Try
            Dim chart As Chart = form.Chart1
            Dim hits As New List(Of ToolTipEventArgs)
            AddHandler chart.GetToolTipText, Sub(sender, e) hits.Add(e)
            ' OnMouseMove is Protected, so it is called through reflection. Invoke dispatches to
            ' the chart's override, which hit-tests and raises GetToolTipText without a real
            ' mouse.
            Dim onMouseMove As MethodInfo = GetType(Control).GetMethod("OnMouseMove", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' HitTest accepts a point within 4 pixels in x and y. A 3-pixel grid therefore passes
            ' within reach of every plotted point inside the control.
            For x As Integer = 0 To chart.Width Step 3
                For y As Integer = 0 To chart.Height Step 3
                    onMouseMove.Invoke(chart, {New MouseEventArgs(MouseButtons.None, 0, x, y, 0)})
                Next
            Next
            ' The form's handler must name each hit point by its index and DataPoint.ToString, and
            ' must name the empty plot as Plotting Area.
            Dim points = hits.Where(Function(e) e.HitTestResult.ChartElementType = ChartElementType.DataPoint).ToList()
            Assert.NotEmpty(points)
            For Each e In points
                Dim hit = e.HitTestResult
                Assert.Equal("Data Point " & hit.PointIndex & ", Value: " & hit.Series.Points(hit.PointIndex).ToString(), e.Text)
            Next
            Assert.Contains(hits, Function(e) e.HitTestResult.ChartElementType = ChartElementType.PlottingArea AndAlso e.Text = "Plotting Area")
        Finally
            CloseForm1()
        End Try
    End Sub

End Class
