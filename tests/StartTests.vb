Public Class StartTests

    <Fact>
    Public Sub StartComputesLineAndParabolaForTenSupportPoints()
        Dim form = StartForm1()
        Try
            Assert.Equal(12, form.tableGerade.Rows.Count)
            Assert.Equal(12, form.tableParabel.Rows.Count)
            Assert.Equal(12, form.Chart1.Series(0).Points.Count)
            Assert.Equal(12, form.Chart1.Series(1).Points.Count)
            Dim gerade As Double = CDbl(form.TextBox1_gerade.Text)
            Dim parabel As Double = CDbl(form.TextBox1_parabel.Text)
            Assert.True(parabel > 0 AndAlso parabel < gerade)
            Assert.Equal(form.TextBox1_gerade.Text, form.TextBox1_brachystochrone.Text)
        Finally
            CloseForm1()
        End Try
    End Sub

End Class
