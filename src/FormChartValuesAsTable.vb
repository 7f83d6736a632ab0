''' <summary>
''' Shows one of three Form1 data tables in a grid, picked from a combo box, and can start Form1's
''' export. Load fills the tooltips and combo items from resources, then selects the first item,
''' which binds the grid before the form fades in. The combo's index decides which Form1 table is
''' bound, and the export button forwards to Form1's export menu item. SetFormOpacity fades a form
''' in by polling Environment.TickCount in a busy loop.
''' </summary>
Public Class FormChartValuesAsTable

    Private Sub FormChartValuesAsTable_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'ToolStrip
        ToolStripButton1.ToolTipText = My.Resources.Resource_FormChartValuesAsTable.toolTip_Close_Button
        ToolStripButton2.ToolTipText = My.Resources.Resource_FormChartValuesAsTable.toolTip_Export_Button

        'ComboBox
        ComboBox1.Items.Add(My.Resources.Resource_FormChartValuesAsTable.comboBox_Item1)
        ComboBox1.Items.Add(My.Resources.Resource_FormChartValuesAsTable.comboBox_Item2)
        ComboBox1.Items.Add(My.Resources.Resource_FormChartValuesAsTable.comboBox_Item3)
        ' Setting the index here raises SelectedIndexChanged, so the grid shows Form1.tableGerade
        ' as soon as the form loads.
        ComboBox1.SelectedIndex = 0

        Try
            ' With WaitFor 350 the form fades in over about 350 ms, and the Finally leaves it
            ' visible even if the fade throws.
            SetFormOpacity(Me, 350)
        Catch ex As Exception

        Finally
            Me.Opacity = 100
        End Try
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Dim myCombox As ComboBox = CType(sender, ComboBox)

        ' The item order set in Load maps index 0, 1 and 2 to the three Form1 tables; any other
        ' index leaves the current DataSource in place.
        If myCombox.SelectedIndex = 0 Then
            DataGridView1.DataSource = Form1.tableGerade
        ElseIf myCombox.SelectedIndex = 1 Then
            DataGridView1.DataSource = Form1.tableParabel
        ElseIf myCombox.SelectedIndex = 2 Then
            DataGridView1.DataSource = Form1.tableBrachistochrone
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Export runs the handler behind Form1's menu item, so both ways of exporting behave the
        ' same.
        Form1.ExportierenToolStripMenuItem.PerformClick()
    End Sub

    Public Sub SetFormOpacity(ByRef frm As Form, Optional ByVal WaitFor As Integer = 4000)
        Dim diffTicks As Integer
        Dim startTicks As Integer = Environment.TickCount
        frm.Refresh()

        Do
            diffTicks = Environment.TickCount - startTicks
            ' Division with / gives a Double, so after 175 of 350 ticks Opacity is 0.5; the loop
            ' keeps the UI thread busy until WaitFor ms have passed.
            frm.Opacity = diffTicks / WaitFor
        Loop While diffTicks < WaitFor

        frm.Opacity = 1
    End Sub

End Class
