''' <summary>
''' Checks the menu items that print, save, export and tabulate the chart. Before any run each of
''' them only reports an empty chart. After a short run they open the print preview, write image
''' files and UTF-16 text tables, or show the values window. Tests that need data start through
''' RunForm1, which finishes a three-point run and leaves an empty temporary folder. SaveAs points
''' Mono's save dialog at that folder by filling its two combo boxes and pressing Save.
''' </summary>
Public Class MenuTests

    Private Shared ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "brachystochrone-tests")

    ''' <summary>Answers a save dialog of Mono with file type index and file name, and saves.</summary>
    Private Shared Sub SaveAs(ByVal dialog As Form, ByVal index As Integer, ByVal name As String)
        Dim combos = dialog.Controls.OfType(Of ComboBox)().ToList()
        combos(0).SelectedIndex = index
        ' A full path is typed, so the file is written into folder and not into the dialog's
        ' current directory.
        combos(1).Text = Path.Combine(folder, name)
        dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "Save").PerformClick()
    End Sub

    Private Shared Function RunForm1() As Global.Brachystochrone.Form1
        Dim form = StartForm1()
        ' Three support points keep the run short and give the five rows per table that the export
        ' test expects.
        form.nud_Stuetzstellen.Value = 3
        form.StartStop.Checked = True
        ' Deleting and recreating the folder empties it, so the cancel check and the file counts
        ' see only this test's files.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(folder)
        Return form
    End Function

    <Fact>
    Public Sub ChartMenusBeforeAnyRunOnlySayTheChartIsEmpty()
        Dim form = StartForm1()
        Try
            ' Without a run, each of the four items must show exactly one message box with the
            ' empty-chart text. It must open nothing else, so that once the box is closed only the
            ' main window is left.
            For Each item In {form.DruckenToolStripMenuItem, form.SpeichernToolStripMenuItem, form.ExportierenToolStripMenuItem, form.ShowValuesToolStripMenuItem}
                Dim texts As New List(Of String)
                Dim opened = WithDialogs(Sub() item.PerformClick(), Sub(box)
                                                                        texts.Add(MessageText(box))
                                                                        box.Close()
                                                                    End Sub)
                Assert.Equal({Resource_form1.errorMessage_Chart_empty}, texts)
                Assert.Equal(1, Application.OpenForms.Count)
            Next
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub PrintShowsThePrintPreview()
        Dim form = RunForm1()
        Try
            ' With no answer, WithDialogs lists each form that opens and then closes it, so the
            ' preview does not stay open.
            Dim opened = WithDialogs(Sub() form.DruckenToolStripMenuItem.PerformClick())
            Assert.Contains(opened, Function(f) TypeOf f Is PrintPreviewDialog)
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub SaveImageWritesNothingOnCancelElseEachOfTheFiveFormatsWithItsExtension()
        Dim form = RunForm1()
        Try
            ' Type index i of the save dialog must give formats(i) and extensions(i): 0 TIFF, 1
            ' JPEG, 2 BMP, 3 GIF, 4 PNG. RawFormat checks the encoded bytes, not only the file
            ' name.
            Dim formats = {Drawing.Imaging.ImageFormat.Tiff, Drawing.Imaging.ImageFormat.Jpeg, Drawing.Imaging.ImageFormat.Bmp, Drawing.Imaging.ImageFormat.Gif, Drawing.Imaging.ImageFormat.Png}
            Dim extensions = {".tiff", ".jpeg", ".bmp", ".gif", ".png"}
            ' Closing the save dialog without an answer acts as cancel, so no file may appear.
            WithDialogs(Sub() form.SpeichernToolStripMenuItem.PerformClick())
            Assert.Empty(Directory.GetFiles(folder))
            For i As Integer = 0 To 4
                WithDialogs(Sub() form.SpeichernToolStripMenuItem.PerformClick(), Sub(dialog) SaveAs(dialog, i, "bild" & i))
                Using image As Drawing.Image = Drawing.Image.FromFile(Path.Combine(folder, "bild" & i & extensions(i)))
                    Assert.Equal(formats(i), image.RawFormat)
                    ' SaveImage renders at the control's own Width and Height, so each image has
                    ' the chart's size.
                    Assert.Equal(form.Chart1.Size, image.Size)
                End Using
            Next
            Assert.Equal(5, Directory.GetFiles(folder).Length)
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub ExportWritesParabolaLineAndCurveAsUtf16Tables()
        Dim form = RunForm1()
        Try
            WithDialogs(Sub() form.ExportierenToolStripMenuItem.PerformClick(), Sub(dialog) SaveAs(dialog, 0, "werte"))
            Dim file As String = Path.Combine(folder, "werte.txt")
            ' The bytes FF FE are the byte order mark of little-endian UTF-16, the encoding that
            ' Encoding.Unicode reads back.
            Assert.Equal({&HFF, &HFE}, IO.File.ReadAllBytes(file).Take(2).Select(Function(b) CInt(b)))
            Dim lines As String() = IO.File.ReadAllLines(file, Text.Encoding.Unicode)
            Dim tables = {form.tableParabel, form.tableGerade, form.tableBrachistochrone}
            Dim header As String = String.Join(" ; ", form.tableGerade.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            ' Each table takes 9 lines: a title, the header, 5 rows and 2 more lines, of which the
            ' first is empty. That gives 27 lines for the three tables.
            Assert.Equal(3 * (2 + 5 + 2), lines.Length)
            For t As Integer = 0 To 2
                Dim at As Integer = t * 9
                Assert.Equal(Resource_form1.save_Table_title & " " & tables(t).TableName & ":", lines(at))
                Assert.Equal(header, lines(at + 1))
                For r As Integer = 0 To 4
                    ' Fields are separated by space, semicolon, space; each row has 8 fields, and
                    ' field 1 must equal the table's own value in column 1.
                    Dim fields = lines(at + 2 + r).Split({" ; "}, StringSplitOptions.None)
                    Assert.Equal(8, fields.Length)
                    Assert.Equal(tables(t).Rows(r)(1).ToString(), fields(1))
                Next
                Assert.Equal("", lines(at + 7))
            Next
            Assert.Equal(form.tableBrachistochrone.Rows(4)(6).ToString(), lines(24).Split({" ; "}, StringSplitOptions.None)(6))
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub ValuesWindowShowsEachCurveExportsAndCloses()
        Dim form = RunForm1()
        Try
            form.ShowValuesToolStripMenuItem.PerformClick()
            Dim values = Application.OpenForms.OfType(Of Global.Brachystochrone.FormChartValuesAsTable)().Single()
            Assert.Equal({Resource_FormChartValuesAsTable.comboBox_Item1, Resource_FormChartValuesAsTable.comboBox_Item2, Resource_FormChartValuesAsTable.comboBox_Item3}, values.ComboBox1.Items.Cast(Of String)())
            ' The combo's order differs from the export order: line first, then parabola, then the
            ' evolved curve.
            Dim tables = {form.tableGerade, form.tableParabel, form.tableBrachistochrone}
            For i As Integer = 0 To 2
                values.ComboBox1.SelectedIndex = i
                Assert.Same(tables(i), values.DataGridView1.DataSource)
            Next
            WithDialogs(Sub() values.ToolStripButton2.PerformClick(), Sub(dialog) SaveAs(dialog, 0, "tabelle"))
            Assert.True(File.Exists(Path.Combine(folder, "tabelle.txt")))
            values.ToolStripButton1.PerformClick()
            ' Close on a form shown without a dialog disposes it, so the close button must leave
            ' it disposed.
            Assert.True(values.IsDisposed)
        Finally
            CloseForm1()
        End Try
    End Sub

End Class
