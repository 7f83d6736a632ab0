' Computes and plots three descent curves between a start and an end point: a straight line, a
' parabola and a curve evolved by the native evoDll library. berechneUndZeichneGeradeUndParabel
' builds the line and parabola tables through tabelleAnlegen, which adds the columns and seed
' rows, and berechneWerte, which fills segment lengths, speeds from sqrt(2·9.81·drop), mean
' speeds, segment times and the totals. Checking StartStop runs DoEvolution. It seeds the
' brachistochrone table from the line and passes the interior heights to the library. For each
' generation it fetches lamda offspring, times each with berechneWerte, keeps the fastest and
' reports its number back. The stopFlag and restart fields coordinate stop and restart between the
' StartStop handler, the table builders and the generation loop, and the Application.DoEvents
' calls inside long loops let a Stop click run while they are working.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.IO
Imports System.Text


Public Class Form1

    ''' <summary>
    ''' Used as the suffix of the default file name "chart_N" and raised only after the save dialog
    ''' returns OK.
    ''' </summary>
    Dim chartsSaved As Integer = 0 'Zählt, wieviele Screenshots des Programms bereits erstellt
    ''' <summary>
    ''' Suffix of the default export file name; it is raised whenever the export dialog returns OK,
    ''' even if writing then fails.
    ''' </summary>
    Dim chartsExported As Integer = 0 'Zählt, wieviele Exporationen des Programms bereits erstellt
    Dim zufallsgenerator As New Random
    ''' <summary>
    ''' Overwritten at the start of each DoEvolution by get_AnzahlMaxNachkommen; it sizes the
    ''' offspring array and the per-generation table array.
    ''' </summary>
    Dim lamda As Long = 9 'Anzahl der Nachkommen in einem Teilabschnitt (Zeitschrittlängen)
    ''' <summary>
    ''' Count of lowest-time offspring numbers copied into besteNachkommen and passed to
    ''' set_BesteNachkommen; it must not exceed lamda because that many rows are read from the
    ''' sorted overview table.
    ''' </summary>
    Dim anzahlMaximaleBesteNachkommen As Integer = 1 'Anzahl aller Besten Nachkommen
    ''' <summary>
    ''' Upper bound of an inclusive For loop, so a run has at most durchläufe + 1 generations unless
    ''' the stall check or a stop ends it sooner.
    ''' </summary>
    Dim durchläufe As Long = 1000000 'Anzahl der maximalen Durchläufe
    ''' <summary>
    ''' Set to True by the Stop branch of StartStop_CheckedChanged and polled after each DoEvents in
    ''' the long loops; DoEvolution sets it back to False when it acts on it.
    ''' </summary>
    Dim stopFlag As Boolean = False 'Umschaltzustand für Stop und Start
    ''' <summary>
    ''' Starts False, so the first run uses the tableGerade built earlier by
    ''' berechneUndZeichneGeradeUndParabel. Each end or stop sets it True, so the next Start clears
    ''' the chart and rebuilds the line and the parabola first.
    ''' </summary>
    Dim restart As Boolean = False 'Umschaltzustand für STartWerte beim ersten durchlauf
    ''' <summary>
    ''' Holds the chart area's CursorX, which Form1_Load styles through this reference.
    ''' </summary>
    Dim mouseCursor As System.Windows.Forms.DataVisualization.Charting.Cursor

    'Methoden für Verbindung zu VB6 Biblio
    Public Declare Function get_DllVersion Lib "evoDll.dll" () As String
    ''' <summary>
    ''' All five numeric arrays and paramName are passed along with the common length anz;
    ''' setzeStartwerte builds them all with the same length and treats a return of 0 as a refusal.
    ''' </summary>
    Public Declare Function set_StartWerte Lib "evoDll.dll" Alias "set_Startwerte" (ByVal start As Double(), ByVal uG As Double(), ByVal oG As Double(), ByVal stepwidth As Double(), ByVal sw As Double(), ByVal paramName As String(), ByVal anz As Long) As Integer
    ''' <summary>
    ''' Receives the first element of an offspring's y array ByRef plus the offspring number;
    ''' DoEvolution then reads the whole array and treats a return of 0 as failure.
    ''' </summary>
    Public Declare Function get_Nachkommen_y Lib "evoDll.dll" (ByRef y As Double, ByVal nachkommenNummer As Long) As Integer
    Public Declare Function get_AnzahlMaxNachkommen Lib "evoDll.dll" Alias "get_AnzahlMaximaleNachkommen" () As Integer 'Anzahl der Nachkommen pro Zeiteinheit
    ''' <summary>
    ''' Receives the numbers of the fastest offspring of the finished generation, with their count.
    ''' </summary>
    Public Declare Function set_BesteNachkommen Lib "evoDll.dll" (ByVal besteNachkommen As Integer(), ByVal anzahl As Integer) As Long
    ''' <summary>
    ''' Called when a run ends or is stopped, and when the form closes for the reasons listed in
    ''' Form1_FormClosed.
    ''' </summary>
    Public Declare Sub freeDll Lib "evoDll.dll" ()

    ''' <summary>
    ''' Its value is shown in TextBox1_GenerationNumber at the start of each generation.
    ''' </summary>
    Public Declare Function get_GenerationNummer Lib "evoDll.dll" () As Long
    Private Declare Sub Sleep Lib "kernel32" (ByVal dwMilliseconds As Long)

    'Definitionen für die Datenhaltung & Kurvenzug im Diagramm

    Public tableBrachistochrone As DataTable
    ''' <summary>
    ''' Every curve table has eight Double columns in this order: x, y, segment length, momentary
    ''' speed, mean speed, segment time, total time and total length; the two totals are set only on
    ''' the last row.
    ''' </summary>
    Public tableGerade As DataTable
    ''' <summary>
    ''' Built from tableGerade's x positions, so it can only be built after the line has been
    ''' recomputed.
    ''' </summary>
    Public tableParabel As DataTable
    ''' <summary>
    ''' One table per offspring of the current generation, replaced at the start of each generation.
    ''' </summary>
    Dim tableNachkommen As DataTable()
    ''' <summary>
    ''' Pairs of offspring number and total time for one generation; after sorting by time, row 0
    ''' holds the fastest offspring.
    ''' </summary>
    Dim tableÜbersichtNachkommen As DataTable

    'Variablen aus Bahngeometrie
    Public newUntereGrenzen As Double = -0.25
    ''' <summary>
    ''' The lower and upper bounds are passed to the library for every interior height, and the
    ''' lower bound is also used as the Y axis minimum.
    ''' </summary>
    Public newObereGrenzen As Double = 0.75
    ''' <summary>
    ''' Passed as the std value of every parameter by way of stepwhith.
    ''' </summary>
    Public newStepwhith As Double = 0.00001
    ''' <summary>
    ''' Together with the three fields below it, this sets the line's endpoints; the defaults run
    ''' from (0, 0.75) to (2, 0.25).
    ''' </summary>
    Public newXPosGeradeStart As Double = 0.0 'in [m]
    Public newXPosGeradeEnd As Double = 2.0 'in [m]
    Public newYPosGeradeStart As Double = (3 / 4) 'in [m]
    Public newYPosGeradeEnd As Double = 0.25 'in [m]

    Dim nachkommen As Integer = 10 'Anzahl der Teilabschnitte (Gesamtlänge 1000)
    ''' <summary>
    ''' These chart bounds are used only by Form1_Load; tabelleAnlegen replaces the axis limits with
    ''' values taken from the geometry fields.
    ''' </summary>
    Dim chartXMax As Double = 2
    Dim chartXMin As Double = 0
    Dim chartYMax As Double = 0.75
    Dim chartYMin As Double = 0
    Public untereGrenzen As Double = -0.25
    Public obereGrenzen As Double = (3 / 4)
    ''' <summary>
    ''' Passed by setzeStartwerte as the std entry of each parameter, with sw as its sw entry.
    ''' </summary>
    Public stepwhith As Double = 0.00001
    Public sw As Double = 1

    Public xPosGerade As Double() = {0, chartXMax}
    Public yPosGerade As Double() = {chartYMax, 0.25}

    ''' <summary>
    ''' Application.Exit raises FormClosed with CloseReason.ApplicationExitCall, so freeDll still
    ''' runs.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click 'in der Form 1 das Formular verlassen
        Application.Exit()
    End Sub

    ''' <summary>
    ''' tableBrachistochrone is assigned only in DoEvolution, so printing, saving, exporting and
    ''' showing values are all refused until a run has been started.
    ''' </summary>
    Private Sub DruckenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DruckenToolStripMenuItem.Click

        If (tableBrachistochrone Is Nothing) Then
            Fehlermeldung(My.Resources.Resource_form1.errorMessage_Chart_empty)
        Else
            ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_chart_print
            ' PrintPreview is modal, so the status text is cleared only after the preview closes.
            Chart1.Printing.PrintPreview()  'das Diagramm drucken
            ToolStripStatusLabel1.Text = " "
        End If

    End Sub


    ''' <summary>
    ''' Saves the chart as an image in the format picked in the dialog, then raises chartsSaved for
    ''' the next default name.
    ''' </summary>
    Private Sub SpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeichernToolStripMenuItem.Click
        If (tableBrachistochrone Is Nothing) Then
            Fehlermeldung(My.Resources.Resource_form1.errorMessage_Chart_empty)
        Else
            Dim file As New SaveFileDialog()
            Dim username As String = ""
            Dim datei As String = ""
            ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_chart_save
            username = Environ("USERNAME")
            ' The start folder is built from a resource prefix, the USERNAME environment variable
            ' and a Desktop subfolder.
            file.InitialDirectory = My.Resources.Resource_form1.save_initialDirectory + username + "\Desktop\"

            file.Filter = My.Resources.Resource_form1.save_fileFilter_chart
            ' Preselects the second filter entry, which the switch below maps to JPEG. The mapping
            ' assumes the resource filter lists five entries in the order TIFF, JPEG, BMP, GIF,
            ' PNG.
            file.FilterIndex = 2
            file.SupportMultiDottedExtensions = True
            file.AddExtension = False 'die Dateiendung wird unten angehängt
            file.FileName = "chart_" + chartsSaved.ToString

            If DialogResult.OK = file.ShowDialog() Then

                ' Dateityp auswerten und die dateiendungen anhängen
                Select Case file.FilterIndex
                    ' The extension is appended to whatever name was entered. With JPEG selected,
                    ' a name "a" becomes "a.jpeg". If the index is outside 1 to 5, datei stays
                    ' empty and the second switch saves nothing.
                    Case 1
                        datei = file.FileName & ".tiff"
                    Case 2
                        datei = file.FileName & ".jpeg"
                    Case 3
                        datei = file.FileName & ".bmp"
                    Case 4
                        datei = file.FileName & ".gif"
                    Case 5
                        datei = file.FileName & ".png"
                End Select

                ' This switch must stay in step with the one above so that the written format
                ' matches the appended extension.
                Select Case file.FilterIndex
                    Case 1
                        Chart1.SaveImage(datei, ChartImageFormat.Tiff)
                    Case 2
                        Chart1.SaveImage(datei, ChartImageFormat.Jpeg)
                    Case 3
                        Chart1.SaveImage(datei, ChartImageFormat.Bmp)
                    Case 4
                        Chart1.SaveImage(datei, ChartImageFormat.Gif)
                    Case 5
                        Chart1.SaveImage(datei, ChartImageFormat.Png)
                End Select

                ToolStripStatusLabel1.Text = " "
                chartsSaved += 1
            End If
        End If

    End Sub


    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        Dim frmDialog As New AboutDialog

        ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_about

        frmDialog.ShowDialog()

        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Opens the fixed web address. Under Unix (Mono) it goes through xdg-open, and elsewhere it is
    ''' handed to Process.Start directly.
    ''' </summary>
    Private Sub BravotoToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BravotoToolStripMenuItem.Click 'Öffnet die Standartinternetseite
        Dim url = "http://www.softwarehaus.example"
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            System.Diagnostics.Process.Start("xdg-open", url) 'Mono öffnet Webadressen nicht selbst
        Else
            System.Diagnostics.Process.Start(url) 'Öffnen der Webseite in Standartbrowser
        End If
    End Sub

    Private Sub LicenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LicenseToolStripMenuItem.Click
        Dim lic As New Form_License
        lic.Show()
    End Sub

    ''' <summary>
    ''' Handles both SelectedIndexChanged and SelectionChangeCommitted, so a user pick runs it
    ''' twice; the second run sets the same types again. Series 0 is the line, series 1 the parabola
    ''' and series 2 the evolved curve.
    ''' </summary>
    Private Sub setChartType(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDiagrammtyp.SelectedIndexChanged, cbDiagrammtyp.SelectionChangeCommitted 'das Diagrammtypmenü

        Select Case cbDiagrammtyp.SelectedIndex
            Case 0 'Linie

                Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Line
                Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Line
                Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Line
            Case 1 'Spline

                Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Spline
                Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Spline
                Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Spline
            Case 2 'Area

                Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.Area
                Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.Area
                Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.Area
            Case 3 'Spline Area

                Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
                Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
                Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
        End Select

        Chart1.Invalidate()


    End Sub

    ''' <summary>
    ''' Value labels are allowed only below 20 support points so that dense curves are not covered
    ''' in text.
    ''' </summary>
    Private Sub showValuesInChart(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckStateChanged
        'Punktewerte im Diagramm anzeigen 
        If CheckBox1.CheckState = CheckState.Checked Then


            'Zusätzlicher check auf die anzahl im chart zu große anzahl nicht zu übertragen. benutzerdef. limit von 20 Werten pro Kurve.
            If nud_Stuetzstellen.Value < 20 Then
                Chart1.Series(1).IsValueShownAsLabel = True
                Chart1.Series(0).IsValueShownAsLabel = True
                Chart1.Series(2).IsValueShownAsLabel = True
            Else
                ' Unchecking here raises CheckStateChanged again, and that nested call takes the
                ' Else branch and turns the labels off on all three series.
                CheckBox1.CheckState = CheckState.Unchecked
                MessageBox.Show(My.Resources.Resource_form1.erroroMessage_toMuchValues, My.Resources.Resource_form1.errorMessage_form_title, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.ServiceNotification, False)
            End If

        Else
            Chart1.Series(1).IsValueShownAsLabel = False
            Chart1.Series(2).IsValueShownAsLabel = False
            Chart1.Series(0).IsValueShownAsLabel = False
        End If

        Me.Chart1.Invalidate()
    End Sub

    ''' <summary>
    ''' Turns the chart area's 3D view on with a start tilt of 40 and a rotation of 20, or turns it
    ''' off, and shows or hides the rotate buttons to match.
    ''' </summary>
    Private Sub show3Dchart(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckStateChanged 'die 3D-Anichten rotieren lassen
        If CheckBox2.CheckState = CheckState.Checked Then


            Chart1.ChartAreas(0).Area3DStyle.Enable3D = True
            Chart1.ChartAreas(0).Area3DStyle.IsRightAngleAxes = False
            Chart1.ChartAreas(0).Area3DStyle.Inclination = 40
            Chart1.ChartAreas(0).Area3DStyle.Rotation = 20
            Chart1.ChartAreas(0).Area3DStyle.LightStyle = LightStyle.Realistic

            ' Assigning the string sets the series' custom properties from it; the same key is set
            ' back to false when 3D is turned off.
            Chart1.Series(1).CustomProperties = "ShowMarkerLines = true"
            Chart1.Series(0).CustomProperties = "ShowMarkerLines = true"
            Chart1.Series(2).CustomProperties = "ShowMarkerLines = true"

            ' The rotate buttons are visible only while the 3D view is on.
            setChartRotateEnable(True)

        Else
            Chart1.ChartAreas(0).Area3DStyle.Enable3D = False

            Chart1.Series(1).CustomProperties = "ShowMarkerLines = false"
            Chart1.Series(0).CustomProperties = "ShowMarkerLines = false"
            Chart1.Series(2).CustomProperties = "ShowMarkerLines = false"

            setChartRotateEnable(False)

        End If
    End Sub

    ''' <summary>
    ''' Order matters: the line must be built and recomputed first, because building the parabola
    ''' reads tableGerade's rows for its x positions and end heights. Series 0 and 2 both get the
    ''' line, and series 2 is later replaced by the evolved curve.
    ''' </summary>
    Private Sub berechneUndZeichneGeradeUndParabel()
        'berechnet die 2 Anfangswerte für den Brachistochrone-Algorithmus
        Dim endzeit As Double = 0.0

        tableGerade = New DataTable(My.Resources.Resource_form1.table_gerade_title)
        tabelleAnlegen(tableGerade)
        endzeit = berechneWerte(tableGerade)
        ' Checked after berechneWerte because a stop makes it return early with a time of 0 and
        ' leaves the line only partly filled.
        If (stopFlag) Then Exit Sub
        zeichneKurve(tableGerade, 0)
        zeichneKurve(tableGerade, 2)

        ' The brachistochrone box starts with the line's time as the reference that a run is
        ' expected to beat.
        TextBox1_gerade.Text = endzeit.ToString
        TextBox1_brachystochrone.Text = endzeit.ToString


        tableParabel = New DataTable(My.Resources.Resource_form1.table_parabel_title)
        tabelleAnlegen(tableParabel)
        ' Checked before timing because a stop ends tabelleAnlegen partway and leaves the parabola
        ' with only some of its rows.
        If (stopFlag) Then Exit Sub
        endzeit = berechneWerte(tableParabel)
        zeichneKurve(tableParabel, 1)

        TextBox1_parabel.Text = endzeit


    End Sub

    ''' <summary>
    ''' Fades the form in, restores the Start state of the toggle, and sets the series styles, axis
    ''' ranges and cursor look.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' The fade is a busy loop of about 500 ms. Finally makes the form fully opaque even if
            ' the fade throws, because Form.Opacity clamps values above 1.
            SetFormOpacity(Me, 500)
        Catch ex As Exception

        Finally
            Me.Opacity = 100.0
        End Try

        Me.StartStop.Text = "Start"
        Me.StartStop.CheckState = CheckState.Unchecked

        'self
        Me.Chart1.Series(1).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
        Me.Chart1.Series(0).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
        Me.Chart1.Series(2).ChartType = DataVisualization.Charting.SeriesChartType.SplineArea
        ' Setting the index raises setChartType, which applies SplineArea to the three series
        ' again.
        Me.cbDiagrammtyp.SelectedIndex = 3 'Area-SplineArea

        'self
        Me.Chart1.ChartAreas(0).AxisX.Maximum = chartXMax + 0.2
        Me.Chart1.ChartAreas(0).AxisX.Minimum = chartXMin
        Me.Chart1.ChartAreas(0).AxisY.Maximum = chartYMax + 0.2
        Me.Chart1.ChartAreas(0).AxisY.Minimum = chartYMin - 0.25
        Me.Chart1.ChartAreas(0).AxisY.Interval = 0.25
        Me.Chart1.ChartAreas(0).AxisX.Interval = 0.25
        Me.Chart1.ChartAreas(0).AxisY.IntervalOffset = 0
        ' An alpha of 120 out of 255 keeps overlapping area fills partly see-through.
        Me.Chart1.Series(1).Color = Color.FromArgb(120, Color.Green)
        Me.Chart1.Series(0).Color = Color.FromArgb(120, Color.Orange)
        Me.Chart1.Series(2).Color = Color.FromArgb(120, Color.Blue)

        'self
        Me.Chart1.Series(1).BackSecondaryColor = Color.LightGreen
        Me.Chart1.Series(0).BackSecondaryColor = Color.LightYellow
        Me.Chart1.Series(2).BackSecondaryColor = Color.LightBlue

        'self
        Me.Chart1.Series(1).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
        Me.Chart1.Series(0).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
        Me.Chart1.Series(2).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom


        'Mouse

        mouseCursor = Chart1.ChartAreas(0).CursorX
        mouseCursor.LineWidth = 2
        mouseCursor.LineDashStyle = DataVisualization.Charting.ChartDashStyle.DashDot
        mouseCursor.LineColor = Color.Red
        mouseCursor.SelectionColor = Color.Yellow

        ' mouseCursor refers to this same CursorX, so this repeats the selection color set just
        ' above.
        Chart1.ChartAreas(0).CursorX.SelectionColor = Color.Yellow
    End Sub


    ''' <summary>
    ''' Shows a modal error box with the shared title from the resources.
    ''' </summary>
    Public Sub Fehlermeldung(ByRef fehler As String) 'Beschriebene Fehlermeldung
        MessageBox.Show(fehler, My.Resources.Resource_form1.errorMessage_form_title, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

    End Sub

    Public Sub set_StatusLabel(ByVal text As String) 'Ändern des Labeltextes der Statusbar
        ToolStripStatusLabel1.Text = text
    End Sub

    ''' <summary>
    ''' 8 columns give 7. Callers use it as an inclusive For bound.
    ''' </summary>
    Private Function lastColumnIndex(ByRef dt As DataTable) As Integer 'Methode für den Datenexport array für Spalten 


        Return dt.Columns.Count - 1
    End Function

    ''' <summary>
    ''' Busy-waits without pumping messages and sets the opacity to the elapsed share of WaitFor.
    ''' With WaitFor 500, after 250 ms the form is at 0.5, and it ends at exactly 1. Refresh paints
    ''' the form once before the loop.
    ''' </summary>
    Public Sub SetFormOpacity(ByRef frm As Form, Optional ByVal WaitFor As Integer = 4000) 'Formular langsam einblenden
        Dim startZeit, vergangen As Integer
        startZeit = Environment.TickCount
        frm.Refresh()
        Do
            vergangen = Environment.TickCount - startZeit
            frm.Opacity = vergangen / WaitFor
        Loop While vergangen < WaitFor
        frm.Opacity = 1
    End Sub

    ''' <summary>
    ''' Only the listed close reasons release the library; other close reasons leave it loaded.
    ''' </summary>
    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed 'Entladen der Dll als Form1 aus dem Speicher entfernt

        Select Case e.CloseReason
            Case CloseReason.ApplicationExitCall, CloseReason.TaskManagerClosing, CloseReason.UserClosing, CloseReason.WindowsShutDown


                freeDll()

        End Select


    End Sub

    ''' <summary>
    ''' Appends the rows' x and y values to a series without clearing it, so callers clear the
    ''' series first when they replace a curve.
    ''' </summary>
    Private Sub zeichneKurve(ByRef table As DataTable, ByVal serie As Integer)
        Dim j As Integer = 0
        For j = 0 To table.Rows.Count - 1

            Chart1.Series(serie).Points.AddXY(table.Rows(j)(0), table.Rows(j)(1))

        Next
        ' Update repaints right away. This is needed because the callers run inside loops where
        ' messages are pumped only at their DoEvents calls.
        Chart1.Update()

    End Sub

    ''' <summary>
    ''' Picks the layout by comparing references against tableGerade, tableParabel and
    ''' tableBrachistochrone, and picks offspring tables by a name containing "Nachkommen". Callers
    ''' must assign the new table to the matching field before calling.
    ''' </summary>
    Private Sub tabelleAnlegen(ByRef table As DataTable)
        Dim i As Integer = 0
        Dim table_newRow As DataRow

        If table.Equals(tableGerade) Then

            '######## spalten hinzufügen ########
            table.Columns.Add(My.Resources.Resource_form1.table_gerade_x, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_gerade_y, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_gerade_deltaS, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_gerade_vMomentan, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_gerade_vMittel, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_gerade_deltaT, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_gerade_gesZeit, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.tableGerade_strecke, GetType(Double))


            '########new row named table ########
            table_newRow = table.NewRow

            ' The line starts with only its two endpoints; berechneWerte later inserts the
            ' interior points and sorts the rows by x.
            Dim table_newRow_2 As DataRow = table.NewRow

            table_newRow(0) = newXPosGeradeStart  'new xValues
            table_newRow(1) = newYPosGeradeStart  'new yVales


            table_newRow_2(0) = newXPosGeradeEnd
            table_newRow_2(1) = newYPosGeradeEnd

            ' With the defaults the axes become X 0 to 2.25 and Y −0.25 to 1.0, so curves that dip
            ' below the end height stay visible down to the lower bound.
            Me.Chart1.ChartAreas(0).AxisX.Maximum = newXPosGeradeEnd + 0.25
            Me.Chart1.ChartAreas(0).AxisY.Maximum = newYPosGeradeStart + 0.25
            Me.Chart1.ChartAreas(0).AxisX.Minimum = newXPosGeradeStart
            Me.Chart1.ChartAreas(0).AxisY.Minimum = newUntereGrenzen
            Me.Chart1.ChartAreas(0).AxisY.Interval = 0.25
            Me.Chart1.ChartAreas(0).AxisX.Interval = 0.25
            Me.Chart1.ChartAreas(0).AxisY.IntervalOffset = 0
            Me.Chart1.ChartAreas(0).AxisX.IntervalOffset = 0

            ' Enables X-range selection with the mouse on the chart.
            setChartZoomEnabled()

            'self
            '########
            table.Rows.Add(table_newRow)
            table.Rows.Add(table_newRow_2)


        ElseIf table.Equals(tableParabel) Then


            '######## spalten hinzufügen ########
            table.Columns.Add(My.Resources.Resource_form1.table_parabel_x, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_parabel_y, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_parabel_deltaS, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_parabel_vMomentan, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_parabel_vMittel, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_parabel_deltaT, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_parabel_gesZeit, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.tableParabel_strecke, GetType(Double))

            ' #########

            Dim a As Double
            ' Gives a = (y0 − yN) / xN². With the defaults, a = (0.75 − 0.25) / 2² = 0.125. The
            ' parabola y = a(x − xN)² + yN has its vertex at the end point and gives y0 at x = 0.
            a = (tableGerade.Rows(0)(1) - (tableGerade.Rows(tableGerade.Rows.Count - 1)(1))) / (tableGerade.Rows(tableGerade.Rows.Count - 1)(0) ^ 2)


            ' Runs from 0 to Stuetzstellen + 1, the row count of the recomputed line. For example,
            ' 9 support points give rows 0 to 10, which is 11 rows, so the line must already be
            ' expanded and sorted.
            For i = 0 To nud_Stuetzstellen.Value + 1 Step 1
                ' DoEvents lets a Stop click run. After a stop the table is left with only the
                ' rows added so far.
                Application.DoEvents()
                If (stopFlag) Then
                    Exit Sub
                End If
                '#########  refresh variable  ########
                table_newRow = table.NewRow

                '######## setting values  ################
                table_newRow(0) = tableGerade.Rows(i)(0) 'xValues
                ' With the defaults, the point at x = 1 gives 0.125 · (1 − 2)² + 0.25 = 0.375.
                table_newRow(1) = a * (tableGerade.Rows(i)(0) - tableGerade.Rows(tableGerade.Rows.Count - 1)(0)) ^ 2 + tableGerade.Rows(tableGerade.Rows.Count - 1)(1) 'yVales

                '########  import to table valus ########
                table.Rows.Add(table_newRow)
            Next


        ElseIf table.Equals(tableBrachistochrone) Then

            '######## spalten hinzufügen ########
            table.Columns.Add(My.Resources.Resource_form1.table_brachysto_x, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_brachysto_y, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_brachysto_deltaS, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_brachysto_vMomentan, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_brachysto_vMittel, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_brachysto_deltaT, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.table_brachysto_gesZeit, GetType(Double))
            table.Columns.Add(My.Resources.Resource_form1.tableBrachystochrone_strecke, GetType(Double))

            ' Copies every point of the line, so the evolution starts from the straight line;
            ' setzeStartwerte reads the interior heights as start values.
            For i = 0 To tableGerade.Rows.Count - 1 Step 1
                Application.DoEvents()
                If (stopFlag) Then
                    Exit Sub
                End If
                '#########  refresh variable  ########
                table_newRow = table.NewRow

                ' there no y value, because it initial set to dll
                table_newRow(1) = tableGerade.Rows(i)(1)
                '######## Werte setzen  ################
                table_newRow(0) = tableGerade.Rows(i)(0)

                '########  werte in die tabelle übergeben ########
                table.Rows.Add(table_newRow)

            Next

        ElseIf table.TableName.Contains("Nachkommen") Then
            '######## spalten hinzufügen ########
            table.Columns.Add("x", GetType(Double))
            ' Offspring tables start with only the start point. DoEvolution adds the interior
            ' points and berechneWerte appends the end point.
            table.Columns.Add("y", GetType(Double))
            table.Columns.Add("delta_s", GetType(Double))
            table.Columns.Add("v_momentan", GetType(Double))
            table.Columns.Add("v_mittel", GetType(Double))
            table.Columns.Add("Delta_t", GetType(Double))
            table.Columns.Add("Gesamtzeit", GetType(Double))
            table.Columns.Add("Gesamtstrecke", GetType(Double))


            '########new row named table ########
            table_newRow = table.NewRow

            table_newRow(0) = tableGerade.Rows(0)(0)  'xValues
            table_newRow(1) = tableGerade.Rows(0)(1)  'yVales

            '########
            table.Rows.Add(table_newRow)


        End If
    End Sub

    ''' <summary>
    ''' Fills the derived columns of a line, parabola or offspring table and returns its total time
    ''' rounded to 8 decimals. For each segment, the length comes from Pythagoras, the speed at each
    ''' point from v = sqrt(2·9.81·drop below row 0), and the time is the length divided by the mean
    ''' of the two endpoint speeds. With 9 support points on the default line, the first segment is
    ''' 0.2062 m long, its end speed is 0.9905 m/s and its time is 0.4163 s.
    ''' </summary>
    Private Function berechneWerte(ByRef table As DataTable) As Double 'Berechnen von Zeit und Wegstrecke

        Dim deltaY, deltaX, x, y, sumDeltaS, sumDeltaT As Double
        Dim i As Integer
        Dim dr As DataRow
        sumDeltaT = 0.0
        sumDeltaS = 0.0

        If table.Equals(tableGerade) Then

            Dim dv As DataView = tableGerade.DefaultView

            'Calc X - Schrittweite
            Dim stp2 As Double = (tableGerade.Rows(1)(0) - tableGerade.Rows(0)(0)) / (nud_Stuetzstellen.Value + 1)

            'Calc Y - Schrittweite
            Dim stp3 As Double = (tableGerade.Rows(0)(1) - tableGerade.Rows(1)(1)) / (nud_Stuetzstellen.Value + 1)

            ' Valid only on the fresh two-row table. With 9 support points, the x step is 2/10 =
            ' 0.2 and the y step is 0.5/10 = 0.05, and the new rows are appended after the end
            ' point.
            For i = 1 To nud_Stuetzstellen.Value Step +1
                Application.DoEvents()
                If (stopFlag) Then
                    ' On a stop the function returns the Double default 0, and the caller checks
                    ' stopFlag before using it.
                    Exit Function
                End If

                x = tableGerade.Rows(0)(0) + (stp2 * i)
                y = tableGerade.Rows(0)(1) - (stp3 * i)
                dr = tableGerade.NewRow
                dr(0) = x
                dr(1) = y
                tableGerade.Rows.Add(dr)
            Next

            'New Entry is last Y Position

            ToolStripProgressBar1.Value = 10
            ' Sorting by x moves the appended interior rows between the start and the end point.
            ' ToTable with distinct True also drops any exact duplicate rows.
            dv.Sort = My.Resources.Resource_form1.table_gerade_x
            ' Replaces the field with the sorted copy, so the code below and all later readers of
            ' tableGerade see the ordered rows.
            Me.tableGerade = dv.ToTable(My.Resources.Resource_form1.table_gerade_title, True, {My.Resources.Resource_form1.table_gerade_x, My.Resources.Resource_form1.table_gerade_y, My.Resources.Resource_form1.table_gerade_deltaS, My.Resources.Resource_form1.table_gerade_vMomentan, My.Resources.Resource_form1.table_gerade_vMittel, My.Resources.Resource_form1.table_gerade_deltaT, My.Resources.Resource_form1.table_gerade_gesZeit, My.Resources.Resource_form1.tableGerade_strecke})

            ' First pass: segment length and momentary speed go into the later row of each pair. A
            ' point at or above the start height gives a drop of zero or less, and Math.Sqrt of a
            ' negative value is NaN.
            For i = 0 To tableGerade.Rows.Count - 2 Step 1

                deltaY = tableGerade.Rows(i)(1) - tableGerade.Rows(i + 1)(1)
                deltaX = tableGerade.Rows(i + 1)(0) - tableGerade.Rows(i)(0)

                tableGerade.Rows(i + 1)(2) = (Math.Sqrt(deltaX ^ 2 + deltaY ^ 2))
                tableGerade.Rows(i + 1)(3) = (Math.Sqrt(2 * 9.81 * (tableGerade.Rows(0)(1) - tableGerade.Rows(i + 1)(1))))

                sumDeltaS += tableGerade.Rows(i + 1)(2)

            Next
            ' The total length is stored only in the last row; the other rows keep DBNull in this
            ' column.
            tableGerade.Rows(tableGerade.Rows.Count - 1)(7) = sumDeltaS

            ' Second pass: row 0 gets zeros, so its time adds nothing. Each later segment uses the
            ' mean of its two endpoint speeds, so the first segment is timed at half its end
            ' speed. A zero mean speed makes the time infinite or NaN, and that carries into the
            ' sum.
            For i = 0 To tableGerade.Rows.Count - 1 Step 1

                If i = 0 Then
                    tableGerade.Rows(i)(2) = (0)
                    tableGerade.Rows(i)(3) = (0)
                    tableGerade.Rows(i)(4) = (0)
                    tableGerade.Rows(i)(5) = (0)


                Else

                    tableGerade.Rows(i)(4) = ((tableGerade.Rows(i - 1)(3) + tableGerade.Rows(i)(3)) / 2) 'average speed
                    tableGerade.Rows(i)(5) = (tableGerade.Rows(i)(2) / tableGerade.Rows(i)(4)) 'time between two points


                End If
                sumDeltaT += tableGerade.Rows(i)(5)

            Next
            tableGerade.Rows(tableGerade.Rows.Count - 1)(6) = sumDeltaT 'gesamtzeit


        ElseIf table.Equals(tableParabel) Then
            'Rechene mittels A*(t1-t0) + t0 = a und a*(t2-t0) + t0 = a --> A=(y0-yN)/xN²±..

            For i = 0 To tableParabel.Rows.Count - 2 Step 1

                deltaY = tableParabel.Rows(i)(1) - tableParabel.Rows(i + 1)(1)
                deltaX = tableParabel.Rows(i + 1)(0) - tableParabel.Rows(i)(0)

                tableParabel.Rows(i + 1)(2) = (Math.Sqrt(deltaX ^ 2 + deltaY ^ 2))
                tableParabel.Rows(i + 1)(3) = (Math.Sqrt(2 * 9.81 * (tableParabel.Rows(0)(1) - tableParabel.Rows(i + 1)(1))))

                sumDeltaS += tableParabel.Rows(i + 1)(2)
            Next
            tableParabel.Rows(tableParabel.Rows.Count - 1)(7) = sumDeltaS
            sumDeltaT = 0.0

            For i = 0 To tableParabel.Rows.Count - 1 Step 1

                If i = 0 Then
                    tableParabel.Rows(i)(2) = (0)
                    tableParabel.Rows(i)(3) = (0)
                    tableParabel.Rows(i)(4) = (0)
                    tableParabel.Rows(i)(5) = (0)


                Else

                    tableParabel.Rows(i)(4) = ((tableParabel.Rows(i - 1)(3) + tableParabel.Rows(i)(3)) / 2) 'average speed
                    tableParabel.Rows(i)(5) = (tableParabel.Rows(i)(2) / tableParabel.Rows(i)(4)) 'time between two points

                End If
                sumDeltaT += tableParabel.Rows(i)(5)

            Next
            tableParabel.Rows(tableParabel.Rows.Count - 1)(6) = sumDeltaT

        ElseIf table.TableName.Contains("Nachkommen") Then
            '########new row named table ########
            dr = table.NewRow
            ' Appends the line's end point, so every offspring curve ends where the line ends. The
            ' interior rows were added by DoEvolution before this call.
            dr(0) = tableGerade.Rows(tableGerade.Rows.Count - 1)(0)  'xValues
            dr(1) = tableGerade.Rows(tableGerade.Rows.Count - 1)(1)  'yVales
            table.Rows.Add(dr)
            sumDeltaS = 0.0

            'self
            For i = 0 To table.Rows.Count - 2 Step 1


                'self after Long caused error && without new Datarow here in this Call
                deltaY = table.Rows(i)(1) - table.Rows(i + 1)(1)
                deltaX = table.Rows(i + 1)(0) - table.Rows(i)(0)

                table.Rows(i + 1)(2) = (Math.Sqrt(deltaX ^ 2 + deltaY ^ 2))
                table.Rows(i + 1)(3) = (Math.Sqrt(2 * 9.81 * (table.Rows(0)(1) - table.Rows(i + 1)(1))))

                sumDeltaS += table.Rows(i + 1)(2)
            Next
            table.Rows(table.Rows.Count - 1)(7) = sumDeltaS
            sumDeltaT = 0.0

            For i = 0 To table.Rows.Count - 1 Step 1

                If i = 0 Then
                    table.Rows(i)(2) = (0)
                    table.Rows(i)(3) = (0)
                    table.Rows(i)(4) = (0)
                    table.Rows(i)(5) = (0)


                Else

                    table.Rows(i)(4) = ((table.Rows(i - 1)(3) + table.Rows(i)(3)) / 2) 'average speed
                    table.Rows(i)(5) = (table.Rows(i)(2) / table.Rows(i)(4)) 'time between two points

                End If
                sumDeltaT += table.Rows(i)(5)

            Next
            table.Rows(table.Rows.Count - 1)(6) = sumDeltaT

        End If


        ' Each branch returns its own table's total time; a table that matches no branch returns
        ' 0.
        Return Math.Round(sumDeltaT, 8)

    End Function


    ''' <summary>
    ''' Sends the interior heights of the brachistochrone table, rows 1 to Count − 2, as the
    ''' library's start values. For example, 11 rows give 9 values, each with the same bounds, step
    ''' width and sw. Returns the value count, or the Integer default 0 if the library refuses or
    ''' throws.
    ''' </summary>
    Private Function setzeStartwerte() As Integer

        Dim counter, result As Integer
        Dim oG(0 To tableBrachistochrone.Rows.Count - 3) As Double
        Dim y(0 To oG.Length - 1) As Double 'y-Wert der brachistochrone
        Dim uG(0 To oG.Length - 1) As Double
        Dim std(0 To oG.Length - 1) As Double
        Dim swWerte(0 To oG.Length - 1) As Double
        Dim paramName(0 To oG.Length - 1) As String


        For counter = 0 To tableBrachistochrone.Rows.Count - 3 Step 1


            y(counter) = tableBrachistochrone.Rows(counter + 1)(1)
            oG(counter) = newObereGrenzen
            uG(counter) = newUntereGrenzen
            std(counter) = stepwhith
            swWerte(counter) = sw
            ' Each parameter is named after the y column followed by its index, for example the y
            ' column name plus "0", "1" and so on.
            paramName(counter) = tableBrachistochrone.Columns(1).ColumnName + counter.ToString

        Next

        ' Reuses counter as the array length that is passed to the library and returned to
        ' DoEvolution.
        counter = y.Length


        Try
            result = set_StartWerte(y, uG, oG, std, swWerte, paramName, counter)
            If (result = 0) Then
                Fehlermeldung(My.Resources.Resource_form1.errorMessage_Startwerte)
                Exit Function
            End If

        Catch ex As Exception
            Fehlermeldung(My.Resources.Resource_form1.errorMessage_Startwerte + ex.Message)
            Exit Function

        End Try

        Return counter

    End Function

    ''' <summary>
    ''' Shows or hides the label and the four rotate buttons together.
    ''' </summary>
    Private Sub setChartRotateEnable(ByVal bool As Boolean)
        If bool = True Then

            Label4_rotate.Visible = True
            Button1_rotate_left.Visible = True
            Button2_rotate_right.Visible = True
            Button2_rotate_down.Visible = True
            Button1_rotate_up.Visible = True
        Else
            Label4_rotate.Visible = False
            Button1_rotate_left.Visible = False
            Button2_rotate_right.Visible = False
            Button2_rotate_down.Visible = False
            Button1_rotate_up.Visible = False
        End If
    End Sub

    Private Sub setChartZoomEnabled()
        'self
        Me.Chart1.ChartAreas(0).CursorX.IsUserSelectionEnabled = True
    End Sub

    'self
    Private Sub showChartValuesAsTable()

        ' Opens the value table form without an owner or modal wait, so more than one can be open
        ' at once.
        Dim chartValues As New FormChartValuesAsTable
        chartValues.Show()
    End Sub

    Private Sub ShowValuesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ShowValuesToolStripMenuItem.Click
        If (tableBrachistochrone Is Nothing) Then
            Fehlermeldung(My.Resources.Resource_form1.errorMessage_Chart_empty)
        Else
            showChartValuesAsTable()
        End If
    End Sub

    ''' <summary>
    ''' Writes the parabola, line and brachistochrone tables in that order to one UTF-16 text file,
    ''' replacing any existing file. Each table gets a title line, a header line and one line per
    ''' row with cells separated by " ; ", followed by two blank lines.
    ''' </summary>
    Public Sub ExportierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportierenToolStripMenuItem.Click
        If (tableBrachistochrone Is Nothing) Then
            Fehlermeldung(My.Resources.Resource_form1.errorMessage_Chart_empty)
        Else

            ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_chart_export_prepare
            Dim counter As Integer = 0
            Dim file As New SaveFileDialog()
            Dim username As String = ""
            Dim trennzeichen As String = " ; "
            Dim datei As String

            username = Environ("USERNAME")
            file.InitialDirectory = My.Resources.Resource_form1.save_initialDirectory + username + "\Desktop\"
            file.Filter = My.Resources.Resource_form1.save_fileFilter_chartValues
            file.FileName = "chart_" + chartsExported.ToString

            If DialogResult.OK = file.ShowDialog() Then

                datei = file.FileName
                Dim tableArray As DataTable()
                ' An upper bound of 2 gives three elements, one for each table written below.
                tableArray = New DataTable(2) {}

                tableArray(0) = tableParabel
                tableArray(1) = tableGerade
                tableArray(2) = tableBrachistochrone

                'save
                Dim success_save As Boolean = False


                Try
                    Using output As System.IO.StreamWriter = New StreamWriter(datei, False, Encoding.Unicode)

                        '##### write Table begin With headerlines #####
                        ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_chart_export
                        counter = 0
                        Dim itable As DataTable
                        Dim index As Integer
                        Dim rec As DataRow
                        Dim index1 As Integer
                        ' Do ... Loop Until counter > 2 handles counters 0, 1 and 2, one for each
                        ' table.
                        Do
                            itable = tableArray(counter)

                            ' The column count for every table is taken from tableGerade, so all
                            ' three tables must keep the same eight-column layout.
                            output.WriteLine(My.Resources.Resource_form1.save_Table_title & " " & itable.TableName & ":")

                            ' Durchlauf 1x Eine Spaltenüberschrift
                            For index = 0 To lastColumnIndex(tableGerade)
                                ' Schreibt Spaltenüberschriften
                                output.Write(itable.Columns(index))

                                If index < lastColumnIndex(tableGerade) Then
                                    output.Write(trennzeichen)
                                End If
                            Next

                            ' beendet Überschriftenkopfzeile
                            output.Write(output.NewLine)

                            ' Durchlaufe alle Datenzeilen
                            For Each rec In itable.Rows


                                ' Durchlaufe alle Spalten mit Datenzellen
                                For index1 = 0 To lastColumnIndex(tableGerade)
                                    ' Schreibt in Zellen nur wenn Daten vorhanden
                                    If Not Convert.IsDBNull(rec(index1)) Then
                                        ' DBNull cells are written as empty text, so in most rows
                                        ' the two total columns show up as blank fields between
                                        ' separators.
                                        output.Write(rec(index1).ToString())
                                    End If

                                    ' Separators go only between cells, so a line of eight cells
                                    ' has seven separators.
                                    If index1 < lastColumnIndex(tableGerade) Then
                                        output.Write(trennzeichen)
                                    End If
                                Next
                                ' schließt jede Datenzeile ab
                                output.Write(output.NewLine)

                            Next
                            output.Write(output.NewLine)
                            output.Write(output.NewLine)


                            counter += 1

                        Loop Until counter > 2

                    End Using
                    ' stellt fest ob Datei existiert
                    If (System.IO.File.Exists(datei)) Then

                        ' Counts as success only if the file exists after the writer is closed; if
                        ' an exception was caught, success stays False and the generic export
                        ' error follows the first message.
                        success_save = True
                    End If

                Catch ex As IOException
                    MessageBox.Show(ex.Message, "Info - IOException")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Info - Exception")
                End Try


                ' Fehlermeldung wenn Speichervorgang Fehlerhaft ist
                If success_save = False Then
                    Fehlermeldung(My.Resources.Resource_form1.errorMessage_Chart_export)
                End If
                ' Raised after every confirmed dialog, whether or not the write worked.
                chartsExported += 1
                ToolStripStatusLabel1.Text = ""

            End If
        End If

    End Sub

    ''' <summary>
    ''' Sets a tooltip text for the chart element under the mouse; element types not listed get no
    ''' text from here.
    ''' </summary>
    Private Sub Chart1_GetToolTipText(ByVal sender As Object, ByVal e As System.Windows.Forms.DataVisualization.Charting.ToolTipEventArgs) Handles Chart1.GetToolTipText
        'ToolTips auf alle Diagrammobjekte
        Select Case e.HitTestResult.ChartElementType

            Case ChartElementType.Axis
                e.Text = e.HitTestResult.Axis.Name

            Case ChartElementType.ScrollBarLargeDecrement
                e.Text = "A scrollbar large decrement button"

            Case ChartElementType.ScrollBarLargeIncrement
                e.Text = "A scrollbar large increment button"

            Case ChartElementType.ScrollBarSmallDecrement
                e.Text = "A scrollbar small decrement button"

            Case ChartElementType.ScrollBarSmallIncrement
                e.Text = "A scrollbar small increment button"

            Case ChartElementType.ScrollBarThumbTracker
                e.Text = "A scrollbar tracking thumb"

            Case ChartElementType.ScrollBarZoomReset
                e.Text = "The ZoomReset button of a scrollbar"

            Case ChartElementType.DataPoint
                ' Shows the point index together with the point's own ToString value.
                e.Text = "Data Point " & e.HitTestResult.PointIndex.ToString & ", Value: " & _
                    e.HitTestResult.Series.Points(e.HitTestResult.PointIndex).ToString()

            Case ChartElementType.Gridlines
                e.Text = "Grid Lines"

            Case ChartElementType.PlottingArea
                e.Text = "Plotting Area"

            Case ChartElementType.StripLines
                e.Text = "Strip Lines"

            Case ChartElementType.TickMarks
                e.Text = "Tick Marks"

            Case ChartElementType.Title
                e.Text = "Title"

        End Select
    End Sub


    Private Sub EvolutionLibraryToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EvolutionLibraryToolStripMenuItem.Click
        'Einstellungsfenster öffnen
        Dim frm As New FormSettingsEvoLib
        ' Opens the settings form without a modal wait; the Bahngeometrie menu opens the same form
        ' modally.
        frm.Show()
    End Sub

    ''' <summary>
    ''' Rotates in steps of 10 and wraps at the top of the range: from 180 the rotation is set to
    ''' −180 and then becomes −170.
    ''' </summary>
    Private Sub Button1_rotate_left_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1_rotate_left.Click

        If Chart1.ChartAreas(0).Area3DStyle.Rotation < 180 Then
            Chart1.ChartAreas(0).Area3DStyle.Rotation += 10
        Else
            Chart1.ChartAreas(0).Area3DStyle.Rotation = -180
            Chart1.ChartAreas(0).Area3DStyle.Rotation += 10
        End If
    End Sub

    ''' <summary>
    ''' Rotates in steps of −10 and wraps at the bottom of the range: from −180 the rotation is set
    ''' to 180 and then becomes 170.
    ''' </summary>
    Private Sub Button2_rotate_right_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2_rotate_right.Click

        If Chart1.ChartAreas(0).Area3DStyle.Rotation > -180 Then
            Chart1.ChartAreas(0).Area3DStyle.Rotation -= 10
        Else
            Chart1.ChartAreas(0).Area3DStyle.Rotation = 180
            Chart1.ChartAreas(0).Area3DStyle.Rotation -= 10
        End If
    End Sub

    ''' <summary>
    ''' Tilts up in steps of 10 and wraps: from 90 the tilt is set to −90 and then becomes −80.
    ''' </summary>
    Private Sub Button1_rotate_up_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1_rotate_up.Click

        If Chart1.ChartAreas(0).Area3DStyle.Inclination < 90 Then
            Chart1.ChartAreas(0).Area3DStyle.Inclination += 10
        Else
            Chart1.ChartAreas(0).Area3DStyle.Inclination = -90
            Chart1.ChartAreas(0).Area3DStyle.Inclination += 10
        End If
    End Sub

    ''' <summary>
    ''' Tilts down in steps of 10 and wraps: from −90 the tilt is set to 90 and then becomes 80.
    ''' </summary>
    Private Sub Button2_rotate_down_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2_rotate_down.Click

        If Chart1.ChartAreas(0).Area3DStyle.Inclination > -90 Then
            Chart1.ChartAreas(0).Area3DStyle.Inclination -= 10
        Else
            Chart1.ChartAreas(0).Area3DStyle.Inclination = 90
            Chart1.ChartAreas(0).Area3DStyle.Inclination -= 10
        End If
    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub Chart1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.Click

    End Sub

    Private Sub TextBox1_gerade_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_gerade.TextChanged

    End Sub


    Private Sub TextBox1_brachystochrone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1_brachystochrone.TextChanged

    End Sub

    ''' <summary>
    ''' CheckBox2's 3D switching happens in show3Dchart, which handles CheckStateChanged.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub Label4_brachystochrone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4_brachystochrone.Click

    End Sub


    ''' <summary>
    ''' Checking runs the whole evolution synchronously inside this handler. A click during the run
    ''' re-enters the handler through DoEvents and takes the Stop branch.
    ''' </summary>
    Private Sub StartStop_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartStop.CheckedChanged


        If (StartStop.Checked = True) Then

            DoEvolution()

        Else
            ' Restores the idle UI state and releases the library.
            freeDll()
            MenuStrip1.Enabled = True
            StartStop.CheckState = CheckState.Unchecked
            StartStop.Text = "Start"
            nud_Stuetzstellen.Enabled = True
            UseWaitCursor = False

            ' A stop clicked while a table is being built aborts that build and every later one;
            ' the table builders leave stopFlag set, and DoEvolution clears it when it ends the run.
            stopFlag = True
            restart = True
            ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_work_interruped

            'Routine fertig
            ToolStripProgressBar1.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Runs the evolution. It seeds the brachistochrone table and the start values, then for each
    ''' generation fetches and times lamda offspring, keeps the fastest curve found so far, and
    ''' reports the generation's fastest offspring to the library. It ends on a stop, a library
    ''' error, the generation limit or a stalled best time.
    ''' </summary>
    Private Sub DoEvolution()
        'von  evolution in vb6 umsetzen
        lamda = get_AnzahlMaxNachkommen()
        'nun randomzahlen zuweisen setStartWerte()
        Dim anzahlWerte As Integer
        Dim result As Long = 0
        Dim nummer As Integer = 0
        'das array aller nachkommen
        Dim besteNachkommen As Integer()
        ' INDIV values are used here only through their Q, std, w and y members.
        Dim nachkommens As INDIV()
        'number of attributes in DATENTYP IndivDataTyp is 2 because Q have to add. don't set attributes each time if dll memory is free 
        Dim tableRow_neu, tableBrachystochrone_neu, tableRow_neuNachkommen As DataRow
        Dim durchlauf As Long
        Dim endZeit As Double = 0
        ' Stall limit. The loop ends at the tenth generation whose best time equals that of the
        ' generation before. The counter is never reset, so these need not be consecutive
        ' generations.
        Dim zähler As Integer = 10
        Dim endZeit_alt As Double = 0.0
        Dim generation_counter As Integer = 0

        StartStop.Text = "Stop"
        TextBox1_GenerationNumber.Text = ""
        ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_work_started

        ' The menu and the support-point control stay disabled while a run is active, so the
        ' tables cannot be rebuilt under it.
        MenuStrip1.Enabled = False
        nud_Stuetzstellen.Enabled = False
        UseWaitCursor = True
        'IMPORTANT: MENU uncheck by 25 Nachkommen because memory consuption to high => Memory exception
        If (nud_Stuetzstellen.Value > 25) Then
            ' Above 25 support points the value labels are turned off; the state change runs
            ' showValuesInChart, which clears the labels on all three series.
            CheckBox1.CheckState = CheckState.Unchecked
        End If


        ' Set after each earlier run; it clears all three series and rebuilds the line and the
        ' parabola before this run starts.
        If (restart = True) Then

            restart = False

            'Punkte aus Diagramm löschen   
            Chart1.Series(0).Points.Clear()
            Chart1.Series(1).Points.Clear()
            Chart1.Series(2).Points.Clear()
            Chart1.Update()
            berechneUndZeichneGeradeUndParabel()
        End If


        ' The brachistochrone table is first filled with the straight line's points so
        ' setzeStartwerte can read them. The Clear after it then drops those rows but keeps the
        ' columns, so this order must stay.
        tableBrachistochrone = New DataTable(My.Resources.Resource_form1.table_brachysto_title)
        tabelleAnlegen(tableBrachistochrone)
        ' A stop during the table build ends the run here, with stopFlag cleared for the next
        ' start.
        If (stopFlag) Then
            stopFlag = False
            Exit Sub
        End If

        'self setStartWerte includes start value on which you iterate
        anzahlWerte = setzeStartwerte()
        ' 0 means the library refused the start values: the run ends as a stop ends it.
        If anzahlWerte = 0 Then
            StartStop.CheckState = CheckState.Unchecked
            stopFlag = False
            Exit Sub
        End If

        ' Holds the numbers of the fastest offspring of each generation, with
        ' anzahlMaximaleBesteNachkommen entries.
        besteNachkommen = New Integer(anzahlMaximaleBesteNachkommen - 1) {}
        tableBrachistochrone.Clear()
        ' One INDIV per offspring, with lamda entries; each one's arrays are sized inside the
        ' loop.
        nachkommens = New INDIV(lamda - 1) {}


        'Punktecounter für Diagramm
        Dim testborderValue As Long = 5
        'set nachkommen today, tomorrow and after tomorrow

        For durchlauf = 0 To durchläufe

            ' Any exception while fetching or timing offspring ends the run with the library error
            ' message.
            Try

                Dim v1 As Integer = 0
                Dim v As Integer = 0
                'lamda the member number of today, tomorrow, after tomorrow
                tableNachkommen = New DataTable(lamda - 1) {}
                'tableÜbersichtNachkommen nummer, nachkommenzeit
                tableÜbersichtNachkommen = New DataTable("Nachkommen Übersicht")
                ' The overview table is rebuilt for each generation and filled with one row per
                ' offspring.
                tableÜbersichtNachkommen.Columns.Add("Nummer", GetType(Integer))
                tableÜbersichtNachkommen.Columns.Add("Zeit", GetType(Double))
                TextBox1_GenerationNumber.Text = get_GenerationNummer()

                For nummer = 0 To lamda - 1

                    Application.DoEvents()
                    ' Polled before each offspring so that a Stop click takes effect within the
                    ' current generation.
                    If (stopFlag) Then
                        stopFlag = False
                        Exit Sub
                    End If
                    '#############   get all nachkommen #########################
                    'tableÜbersichtNachkommen Nummer, Nachkommenzeit
                    tableRow_neu = tableÜbersichtNachkommen.NewRow()
                    tableRow_neu(0) = nummer 'nachkommennummer


                    'new datatable for next nachkomme
                    tableNachkommen(nummer) = New DataTable("Nachkommen " + nummer.ToString)
                    ' tabelleAnlegen recognizes the table by its "Nachkommen" name and gives it
                    ' the eight columns plus the start row.
                    tabelleAnlegen(tableNachkommen(nummer))

                    'space for nachkomme
                    nachkommens(nummer).Q = 0.0
                    ' size double because value array double
                    ReDim nachkommens(nummer).std(anzahlWerte - 1)
                    ' Each array gets one element per interior point, the count returned by
                    ' setzeStartwerte; y must be sized before its first element is passed to
                    ' get_Nachkommen_y.
                    ReDim nachkommens(nummer).w(anzahlWerte - 1)
                    'eine zeile der traingulierungsmatrix in einem Indivduenarray abgelegt
                    ReDim nachkommens(nummer).y(anzahlWerte - 1)

                    'get one nachkome
                    result = get_Nachkommen_y(nachkommens(nummer).y(0), nummer)



                    'random value check
                    If result = 0 Then
                        ' A result of 0 from get_Nachkommen_y ends the run with this message.
                        Fehlermeldung(My.Resources.Resource_form1.errorMessage_getNachkommen_y)
                        Exit Sub
                    End If


                    'die nachkommensdaten zum y-Array speichern
                    For v = 1 To tableGerade.Rows.Count - 2 Step 1
                        'Neue Tabellenzeile innerhalb des Nachkommens (Nummer ist im for-Schleifendurchlauf)
                        tableRow_neuNachkommen = tableNachkommen(nummer).NewRow

                        'Werte einsetzen
                        tableRow_neuNachkommen(0) = tableGerade.Rows(v)(0)
                        ' y is offset by one against the line's rows because it holds only
                        ' interior heights. For example, line row 1 takes y(0) and line row 9
                        ' takes y(8).
                        tableRow_neuNachkommen(1) = nachkommens(nummer).y(v - 1)  'x-Werte + y-Werte

                        'Wert in Tabelle eintragen
                        tableNachkommen(nummer).Rows.Add(tableRow_neuNachkommen)
                    Next

                    'Werte berechnen und Dauer kumulativ addieren
                    endZeit = berechneWerte(tableNachkommen(nummer))


                    'add row to tableÜbersichtNachkommen
                    tableRow_neu(1) = endZeit
                    ' Records this offspring's total time in the overview table.
                    tableÜbersichtNachkommen.Rows.Add(tableRow_neu)
                Next

            Catch ex As Exception
                Fehlermeldung(My.Resources.Resource_form1.errorMessage_EvoDll + ex.Message)
                Exit Sub


            End Try


            '################### Bestimme Bestes Aller Nachkommen ############################

            'Array mit den Nummern der besten Nachkommen 
            'adds value tableÜbersichtNachkommen to this table

            'self
            Dim view As DataView
            view = tableÜbersichtNachkommen.DefaultView

            ' Sorting ascending by time puts the fastest offspring in row 0. Offspring numbers are
            ' unique, so ToTable with distinct True keeps every row.
            view.Sort = "Zeit"
            tableÜbersichtNachkommen = view.ToTable("Nachkommen Übersicht", True, {"Nummer", "Zeit"})

            'Schreibe alle nachkommen aus tableÜbersichtNachkommen in array besteNachkommen
            For i = 0 To anzahlMaximaleBesteNachkommen - 1
                ' Copies the numbers of the fastest offspring in time order.
                besteNachkommen(i) = tableÜbersichtNachkommen.Rows(i)(0)
            Next


            ' In the first generation the best offspring is stored unconditionally, so the
            ' comparison below has a stored time to beat.
            If durchlauf = 0 Then
                'die daten des besten nachkommen in der tabelleBrachistochrone abspeichern 
                For v1 = 0 To tableNachkommen(besteNachkommen(0)).Rows.Count - 1
                    tableBrachystochrone_neu = tableBrachistochrone.NewRow
                    tableBrachystochrone_neu(0) = tableNachkommen(besteNachkommen(0)).Rows(v1)(0)
                    tableBrachystochrone_neu(1) = tableNachkommen(besteNachkommen(0)).Rows(v1)(1)
                    tableBrachystochrone_neu(2) = tableNachkommen(besteNachkommen(0)).Rows(v1)(2)
                    tableBrachystochrone_neu(3) = tableNachkommen(besteNachkommen(0)).Rows(v1)(3)
                    tableBrachystochrone_neu(4) = tableNachkommen(besteNachkommen(0)).Rows(v1)(4)
                    tableBrachystochrone_neu(5) = tableNachkommen(besteNachkommen(0)).Rows(v1)(5)

                    tableBrachistochrone.Rows.Add(tableBrachystochrone_neu)
                Next

                'add gesamstrecke und gesamtzeit
                tableBrachistochrone.Rows(tableBrachistochrone.Rows.Count - 1)(6) = tableÜbersichtNachkommen.Rows(0)(1)
                ' Reads the total length from the best offspring's row at the same index as this
                ' table's last row, which is its own last row because both tables have the same
                ' row count.
                tableBrachistochrone.Rows(tableBrachistochrone.Rows.Count - 1)(7) = tableNachkommen(besteNachkommen(0)).Rows(tableBrachistochrone.Rows.Count - 1)(7)

            End If


            '#############################################   Lösche den Nachkommen, falls alle Daten schlechter sind 

            If (tableÜbersichtNachkommen.Rows(0)(1) < tableBrachistochrone.Rows(tableBrachistochrone.Rows.Count - 1)(6)) Then
                ' The stored curve is replaced only when the new best time is strictly lower; a
                ' tie keeps the curve already stored.
                tableBrachistochrone.Rows.Clear()
                'speichere alle Nachkommen bis zum ersten Zeitabschnitt
                For v1 = 0 To tableNachkommen(besteNachkommen(0)).Rows.Count - 1
                    tableBrachystochrone_neu = tableBrachistochrone.NewRow
                    tableBrachystochrone_neu(0) = tableNachkommen(besteNachkommen(0)).Rows(v1)(0)
                    tableBrachystochrone_neu(1) = tableNachkommen(besteNachkommen(0)).Rows(v1)(1)
                    tableBrachystochrone_neu(2) = tableNachkommen(besteNachkommen(0)).Rows(v1)(2)
                    tableBrachystochrone_neu(3) = tableNachkommen(besteNachkommen(0)).Rows(v1)(3)
                    tableBrachystochrone_neu(4) = tableNachkommen(besteNachkommen(0)).Rows(v1)(4)
                    tableBrachystochrone_neu(5) = tableNachkommen(besteNachkommen(0)).Rows(v1)(5)
                    tableBrachistochrone.Rows.Add(tableBrachystochrone_neu)
                Next

                'add gesamstrecke und gesamtzeit
                tableBrachistochrone.Rows(tableBrachistochrone.Rows.Count - 1)(6) = tableÜbersichtNachkommen.Rows(0)(1)
                tableBrachistochrone.Rows(tableBrachistochrone.Rows.Count - 1)(7) = tableNachkommen(besteNachkommen(0)).Rows(tableBrachistochrone.Rows.Count - 1)(7)

            End If

            ' Zeichne den besten Nachkommen
            If (get_GenerationNummer() Mod 1) = 0 Then

                ' Any integer Mod 1 is 0, so each generation's best offspring is redrawn, even
                ' when it is slower than the stored curve.
                Chart1.Series(2).Points.Clear()

                zeichneKurve(tableNachkommen(besteNachkommen(0)), 2)
            End If
            ' The box and the check below take the time of the best offspring, the curve just drawn.
            endZeit = tableÜbersichtNachkommen.Rows(0)(1)
            'self
            TextBox1_brachystochrone.Text = endZeit

            ' Exact equality of the Double times counts as a stall.
            If endZeit = endZeit_alt Then
                generation_counter += 1
                If generation_counter = zähler Then
                    Exit For
                End If
            End If
            endZeit_alt = endZeit

            Application.DoEvents()

            ' Polled once per generation after the display is updated.
            If (stopFlag) Then
                stopFlag = False
                Exit Sub
            End If

            ' Advances the progress bar at every fifth generation (5, 10, 15 and so on).
            If durchlauf = testborderValue Then
                testborderValue += 5
                ToolStripProgressBar1.PerformStep()
            End If

            'self experiment include proggresbar
            If ToolStripProgressBar1.Value > 95 Then
                ' Wraps the bar back to 0 so that it keeps cycling during long runs.
                ToolStripProgressBar1.Value = 0
            End If

            Try
                ' This hands back the number of this generation's fastest offspring before the
                ' next round of get_Nachkommen_y.
                set_BesteNachkommen(besteNachkommen, anzahlMaximaleBesteNachkommen)
            Catch ex As Exception
                Fehlermeldung(My.Resources.Resource_form1.errorMessage_EvoDll + ex.Message)
                Exit Sub
            End Try


        Next  '#######################################################' ende der Generationen
        ' After the loop, series 2 shows the fastest stored curve instead of the last generation's
        ' best offspring.
        Chart1.Series(2).Points.Clear()
        zeichneKurve(tableBrachistochrone, 2)

        'self
        TextBox1_brachystochrone.Text = tableBrachistochrone.Rows(tableBrachistochrone.Rows.Count - 1)(6)

        ' The bar shows 100 until the cleanup below resets it.
        ToolStripProgressBar1.Value = 100

        'free evo
        For nummer = 0 To lamda - 1 Step 1
            ' Each offspring array is shrunk to one element and the offspring array to one entry.
            ' The next run allocates new arrays with New INDIV and ReDim.
            ReDim nachkommens(nummer).std(0)
            ReDim nachkommens(nummer).w(0)
            ReDim nachkommens(nummer).y(0)
        Next

        ' Shrinks the offspring array to one entry.
        ReDim nachkommens(0)

        ToolStripProgressBar1.Value = 0

        UseWaitCursor = False
        nud_Stuetzstellen.Enabled = True
        StartStop.Text = "Start"
        ' Unchecking raises StartStop_CheckedChanged, which sets stopFlag to True, shows the
        ' interrupted status and calls freeDll. stopFlag and the status are therefore set only after
        ' this line; the other order would make the next table build stop at its first check.
        StartStop.CheckState = CheckState.Unchecked
        ToolStripStatusLabel1.Text = My.Resources.Resource_form1.toolStripLabel_work_finished

        stopFlag = False
        restart = True
        ' Re-enables the menu after the run.
        MenuStrip1.Enabled = True

        freeDll()
    End Sub

    ''' <summary>
    ''' Rebuilds and redraws the line and the parabola for the new support-point count. The control
    ''' is disabled meanwhile so that its own events cannot start a second rebuild through DoEvents.
    ''' </summary>
    Private Sub nud_Stuetzstellen_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nud_Stuetzstellen.ValueChanged
        nud_Stuetzstellen.Enabled = False
        'Punkte aus Diagramm löschen   
        Chart1.Series(0).Points.Clear()
        Chart1.Series(1).Points.Clear()
        Chart1.Series(2).Points.Clear()
        Chart1.Update()
        berechneUndZeichneGeradeUndParabel()
        nud_Stuetzstellen.Enabled = True

    End Sub

    ''' <summary>
    ''' Opens the settings form modally, then rebuilds and redraws the line and the parabola, so the
    ''' geometry fields in effect after the dialog closes are used.
    ''' </summary>
    Private Sub BahngeometrieToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BahngeometrieToolStripMenuItem.Click
        'Einstellungsfenster öffnen
        Dim frm As New FormSettingsEvoLib
        frm.ShowDialog()

        'Punkte aus Diagramm löschen   
        Chart1.Series(0).Points.Clear()
        Chart1.Series(1).Points.Clear()
        Chart1.Series(2).Points.Clear()
        Chart1.Update()
        berechneUndZeichneGeradeUndParabel()

    End Sub

End Class
