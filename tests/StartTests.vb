''' <summary>
''' Checks that the form computes the straight line and the parabola on start-up and again when the
''' support-point count changes, comparing table rows, chart points and the times shown in the text
''' boxes. Each table holds the support points plus the start and end point.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartComputesLineAndParabolaForTenSupportPoints()
        Dim form = StartForm1()
        Try
            ' Ten support points plus start and end give twelve rows.
            Assert.Equal(12, form.tableGerade.Rows.Count)
            Assert.Equal(12, form.tableParabel.Rows.Count)
            Assert.Equal(12, form.Chart1.Series(0).Points.Count)
            Assert.Equal(12, form.Chart1.Series(1).Points.Count)
            Dim gerade As Double = CDbl(form.TextBox1_gerade.Text)
            Dim parabel As Double = CDbl(form.TextBox1_parabel.Text)
            Assert.True(parabel > 0 AndAlso parabel < gerade)
            ' Before any run the brachistochrone box shows the line's time.
            Assert.Equal(form.TextBox1_gerade.Text, form.TextBox1_brachystochrone.Text)
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub SupportPointsRebuildLineAndParabola()
        Dim form = StartForm1()
        Try
            Dim parabel As String = form.TextBox1_parabel.Text
            form.nud_Stuetzstellen.Value = 3
            Assert.Equal(5, form.tableGerade.Rows.Count)
            Assert.Equal(5, form.tableParabel.Rows.Count)
            For Each series In form.Chart1.Series
                Assert.Equal(5, series.Points.Count)
            Next
            ' the points lie evenly spaced on the line from start to end
            For i As Integer = 0 To 4
                Assert.Equal(i * 0.5, CDbl(form.tableGerade.Rows(i)(0)), 9)
                ' With end (2, 0.25) and start height 0.75, x steps by 0.5 and y falls by 0.125
                ' per row.
                Assert.Equal(0.75 - i * 0.125, CDbl(form.tableGerade.Rows(i)(1)), 9)
            Next
            Assert.NotEqual(parabel, form.TextBox1_parabel.Text)
            Assert.True(CDbl(form.TextBox1_parabel.Text) < CDbl(form.TextBox1_gerade.Text))
        Finally
            CloseForm1()
        End Try
    End Sub

End Class
