Imports Brachystochrone

Public Class SettingsTests

    ''' <summary>
    ''' Sets the three fields directly; a NumericUpDown rejects values outside its Minimum and
    ''' Maximum.
    ''' </summary>
    Private Shared Sub Enter(ByVal dialog As FormSettingsEvoLib, ByVal x As Decimal, ByVal y As Decimal, ByVal lower As Decimal)
        dialog.numUD_EndwertX.Value = x
        dialog.numUD_EndwertY.Value = y
        dialog.numUD_UntereGrenze.Value = lower
    End Sub

    <Fact>
    Public Sub EvolutionLibraryDialogWritesIntoForm1OnlyOnOK()
        Dim form = StartForm1()
        Try
            form.EvolutionLibraryToolStripMenuItem.PerformClick()
            Dim dialog = Application.OpenForms.OfType(Of FormSettingsEvoLib)().Single()
            ' The dialog opens with end point (2, 0.25) and lower bound -0.25, the same values the
            ' form holds.
            Assert.Equal({2D, 0.25D, -0.25D}, {dialog.numUD_EndwertX.Value, dialog.numUD_EndwertY.Value, dialog.numUD_UntereGrenze.Value})
            Enter(dialog, 3, 0.5D, -1)
            dialog.btCancel.PerformClick()
            ' Cancel leaves the form's fields at the defaults even though other values were typed
            ' in.
            Assert.Equal({2.0, 0.25, -0.25}, {form.newXPosGeradeEnd, form.newYPosGeradeEnd, form.newUntereGrenzen})

            form.EvolutionLibraryToolStripMenuItem.PerformClick()
            ' Looked up again since the cancelled dialog is gone; Single fails if more than one is
            ' open.
            dialog = Application.OpenForms.OfType(Of FormSettingsEvoLib)().Single()
            Enter(dialog, 3, 0.5D, -1)
            dialog.btOK.PerformClick()
            ' OK disposes the dialog and copies the entered values into the form.
            Assert.True(dialog.IsDisposed)
            Assert.Equal({3.0, 0.5, -1.0}, {form.newXPosGeradeEnd, form.newYPosGeradeEnd, form.newUntereGrenzen})
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub TrackGeometryRebuildsTheTracksAndTheNextRunUsesItsBound()
        Dim form = StartForm1()
        Try
            ' The handler runs while the modal dialog is shown and confirms end point (3, 0.1)
            ' with lower bound -0.5 via OK.
            Dim opened = WithDialogs(Sub() form.BahngeometrieToolStripMenuItem.PerformClick(),
                                     Sub(dialog)
                                         Assert.True(dialog.Modal)
                                         Enter(CType(dialog, FormSettingsEvoLib), 3, 0.1D, -0.5D)
                                         CType(dialog, FormSettingsEvoLib).btOK.PerformClick()
                                     End Sub)
            Assert.Single(opened)
            ' Both tables end at (3, 0.1), to nine decimal places.
            For Each table In {form.tableGerade, form.tableParabel}
                Assert.Equal(3.0, CDbl(table.Rows(table.Rows.Count - 1)(0)), 9)
                Assert.Equal(0.1, CDbl(table.Rows(table.Rows.Count - 1)(1)), 9)
            Next
            Assert.Equal(3, form.Chart1.Series(0).Points.Last().XValue, 9)
            ' The axis maximum of 3.25 sits 0.25 beyond the new end x of 3.
            Assert.Equal(3.25, form.Chart1.ChartAreas(0).AxisX.Maximum, 9)

            ' on this wider track the fastest curve dips below the old lower bound of -0.25
            form.StartStop.Checked = True
            Dim heights = form.tableBrachistochrone.Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(1))).ToList()
            Assert.Equal(3.0, CDbl(form.tableBrachistochrone.Rows(heights.Count - 1)(0)), 9)
            ' InRange is inclusive, so a minimum no lower than -0.5 shows the run honours the new
            ' bound.
            Assert.InRange(heights.Min(), -0.5, -0.25)
        Finally
            CloseForm1()
        End Try
    End Sub

End Class
