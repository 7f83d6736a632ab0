''' <summary>
''' Runs the evolution on the main window and checks what a finished run leaves behind. Setting
''' StartStop.Checked starts a run and returns only once the run has ended, so the assertions can
''' follow directly. One test watches the result box during a full run. The other stops a long run
''' from a timer and then completes a shorter one, which shows that a stopped run leaves the form
''' ready to start again.
''' </summary>
Public Class RunTests

    ''' <summary>The evolved curve runs from the line's start to its end, inside the bounds, faster than the parabola.</summary>
    Private Shared Sub AssertFinishedRun(ByVal form As Global.Brachystochrone.Form1)
        Assert.Equal(Resource_form1.toolStripLabel_work_finished, form.ToolStripStatusLabel1.Text)
        Assert.False(form.StartStop.Checked)
        Assert.True(form.MenuStrip1.Enabled)
        Dim curve As DataTable = form.tableBrachistochrone, line As DataTable = form.tableGerade
        Assert.Equal(line.Rows.Count, curve.Rows.Count)
        ' Series 2 carries the evolved curve, one chart point per table row.
        Assert.Equal(curve.Rows.Count, form.Chart1.Series(2).Points.Count)
        ' Columns 0 and 1 of the first and last rows must equal the line's, so the curve keeps
        ' both end points of the line.
        For Each i As Integer In {0, 1}
            Assert.Equal(line.Rows(0)(i), curve.Rows(0)(i))
            Assert.Equal(line.Rows(line.Rows.Count - 1)(i), curve.Rows(curve.Rows.Count - 1)(i))
        Next
        For Each row As DataRow In curve.Rows
            Assert.InRange(CDbl(row(1)), form.newUntereGrenzen, form.newObereGrenzen)
        Next
        ' Column 6 of the last row holds the curve's total time. It must beat the parabola's time
        ' shown in its box, and the box must show it exactly as CStr prints it.
        Dim time As Double = CDbl(curve.Rows(curve.Rows.Count - 1)(6))
        Assert.True(time < CDbl(form.TextBox1_parabel.Text), "evolved " & time & ", parabola " & form.TextBox1_parabel.Text)
        Assert.Equal(CStr(time), form.TextBox1_brachystochrone.Text)
        Assert.True(CLng(form.TextBox1_GenerationNumber.Text) > 1)
    End Sub

    <Fact>
    Public Sub StartRunsTheEvolutionUntilItSettles()
        Dim form = StartForm1()
        Try
            ' whenever a generation brings a faster curve, the box shows that curve's time
            Dim kept As Object = Nothing, missed As New List(Of String)
            AddHandler form.TextBox1_brachystochrone.TextChanged,
                Sub()
                    Dim best As Object = form.tableBrachistochrone.Rows(form.tableBrachistochrone.Rows.Count - 1)(6)
                    ' Compares each change of the box with the last row's time. Whenever that time
                    ' differs from the one seen at the previous change, the box must already show
                    ' it.
                    If Not best.Equals(kept) AndAlso form.TextBox1_brachystochrone.Text <> CStr(best) Then missed.Add(form.TextBox1_brachystochrone.Text & " <> " & CStr(best))
                    kept = best
                End Sub
            form.StartStop.Checked = True
            Assert.Empty(missed)
            AssertFinishedRun(form)
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub StopEndsTheRunAndALaterStartCompletes()
        Dim form = StartForm1()
        Try
            ' Twenty support points make the run long enough that the timer, which can only fire
            ' while the run pumps messages, stops it after 500 ms and before generation 1000.
            form.nud_Stuetzstellen.Value = 20
            Using timer As New Timer With {.Interval = 500}
                AddHandler timer.Tick, Sub()
                                           ' The timer stops itself first, so it clears StartStop
                                           ' only once.
                                           timer.Stop()
                                           form.StartStop.Checked = False
                                       End Sub
                timer.Start()
                form.StartStop.Checked = True
            End Using
            Assert.Equal(Resource_form1.toolStripLabel_work_interruped, form.ToolStripStatusLabel1.Text)
            Assert.Equal("Start", form.StartStop.Text)
            Assert.True(form.MenuStrip1.Enabled)
            Assert.True(CLng(form.TextBox1_GenerationNumber.Text) < 1000)

            form.nud_Stuetzstellen.Value = 5
            form.StartStop.Checked = True
            AssertFinishedRun(form)
        Finally
            CloseForm1()
        End Try
    End Sub

End Class
