<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ChartArea1 As System.Windows.Forms.DataVisualization.Charting.ChartArea = New System.Windows.Forms.DataVisualization.Charting.ChartArea()
        Dim Legend1 As System.Windows.Forms.DataVisualization.Charting.Legend = New System.Windows.Forms.DataVisualization.Charting.Legend()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Dim Series1 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series2 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Dim Series3 As System.Windows.Forms.DataVisualization.Charting.Series = New System.Windows.Forms.DataVisualization.Charting.Series()
        Me.Chart1 = New System.Windows.Forms.DataVisualization.Charting.Chart()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ProgrammToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChartToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowValuesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvolutionLibraryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BravotoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LicenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BahngeometrieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TextBox1_GenerationNumber = New System.Windows.Forms.TextBox()
        Me.Label4_rotate = New System.Windows.Forms.Label()
        Me.Button2_rotate_down = New System.Windows.Forms.Button()
        Me.Button1_rotate_up = New System.Windows.Forms.Button()
        Me.Button2_rotate_right = New System.Windows.Forms.Button()
        Me.Button1_rotate_left = New System.Windows.Forms.Button()
        Me.Label4_gerade = New System.Windows.Forms.Label()
        Me.Label4_parabel = New System.Windows.Forms.Label()
        Me.Label4_brachystochrone = New System.Windows.Forms.Label()
        Me.TextBox1_gerade = New System.Windows.Forms.TextBox()
        Me.TextBox1_parabel = New System.Windows.Forms.TextBox()
        Me.TextBox1_brachystochrone = New System.Windows.Forms.TextBox()
        Me.StartStop = New System.Windows.Forms.CheckBox()
        Me.lbdiagrammtyp = New System.Windows.Forms.Label()
        Me.cbDiagrammtyp = New System.Windows.Forms.ComboBox()
        Me.nud_Stuetzstellen = New System.Windows.Forms.NumericUpDown()
        Me.lbZeiten = New System.Windows.Forms.Label()
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.nud_Stuetzstellen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Chart1
        '
        Me.Chart1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.HorizontalCenter
        Me.Chart1.BorderSkin.BorderWidth = 2
        Me.Chart1.BorderSkin.PageColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderSkin.SkinStyle = System.Windows.Forms.DataVisualization.Charting.BorderSkinStyle.Sunken
        ChartArea1.Area3DStyle.Inclination = 40
        ChartArea1.Area3DStyle.IsClustered = True
        ChartArea1.Area3DStyle.IsRightAngleAxes = False
        ChartArea1.Area3DStyle.LightStyle = System.Windows.Forms.DataVisualization.Charting.LightStyle.Realistic
        ChartArea1.Area3DStyle.Perspective = 10
        ChartArea1.Area3DStyle.PointDepth = 125
        ChartArea1.Area3DStyle.PointGapDepth = 125
        ChartArea1.Area3DStyle.Rotation = 20
        ChartArea1.Area3DStyle.WallWidth = 20
        ChartArea1.AxisX.Title = "Abstand  [m]"
        ChartArea1.AxisY.Interval = 0.2R
        ChartArea1.AxisY.IntervalOffset = 0.01R
        ChartArea1.AxisY.IntervalOffsetType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.IntervalType = System.Windows.Forms.DataVisualization.Charting.DateTimeIntervalType.Number
        ChartArea1.AxisY.IsStartedFromZero = False
        ChartArea1.AxisY.Maximum = 0.85R
        ChartArea1.AxisY.Minimum = -0.01R
        ChartArea1.AxisY.ScaleBreakStyle.StartFromZero = System.Windows.Forms.DataVisualization.Charting.StartFromZero.No
        ChartArea1.AxisY.ScaleView.Position = 0.0R
        ChartArea1.AxisY.TextOrientation = System.Windows.Forms.DataVisualization.Charting.TextOrientation.Rotated90
        ChartArea1.AxisY.Title = "Höhe [m]"
        ChartArea1.AxisY.ToolTip = My.Resources.Resource_form1.chart_yAxes_tooltip
        ChartArea1.BackColor = System.Drawing.Color.Gainsboro
        ChartArea1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.Center
        ChartArea1.BorderDashStyle = System.Windows.Forms.DataVisualization.Charting.ChartDashStyle.Dash
        ChartArea1.CursorX.Interval = 0.25R
        ChartArea1.Name = "ChartArea1"
        ChartArea1.ShadowOffset = 1
        Me.Chart1.ChartAreas.Add(ChartArea1)
        Me.Chart1.Cursor = System.Windows.Forms.Cursors.Arrow
        Legend1.BackColor = System.Drawing.Color.Gainsboro
        Legend1.BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.LeftRight
        Legend1.DockedToChartArea = "ChartArea1"
        Legend1.Name = "Legend1Arten"
        Legend1.ShadowOffset = 1
        Legend1.TableStyle = System.Windows.Forms.DataVisualization.Charting.LegendTableStyle.Tall
        Legend1.Title = "Bahnformen"
        Legend1.TitleSeparator = System.Windows.Forms.DataVisualization.Charting.LegendSeparatorStyle.ThickGradientLine
        Me.Chart1.Legends.Add(Legend1)
        resources.ApplyResources(Me.Chart1, "Chart1")
        Me.Chart1.MaximumSize = New System.Drawing.Size(800, 600)
        Me.Chart1.Name = "Chart1"
        Series1.BorderWidth = 3
        Series1.ChartArea = "ChartArea1"
        Series1.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series1.Color = System.Drawing.Color.Orange
        Series1.LabelFormat = "#,###0.000"
        Series1.Legend = "Legend1Arten"
        Series1.Name = "Gerade"
        Series2.BorderWidth = 3
        Series2.ChartArea = "ChartArea1"
        Series2.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series2.Color = System.Drawing.Color.Green
        Series2.LabelFormat = "#,###0.000"
        Series2.Legend = "Legend1Arten"
        Series2.Name = "Parabel"
        Series3.BorderWidth = 3
        Series3.ChartArea = "ChartArea1"
        Series3.ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Line
        Series3.Color = System.Drawing.Color.Blue
        Series3.LabelFormat = "#,###0.000"
        Series3.Legend = "Legend1Arten"
        Series3.Name = My.Resources.Resource_form1.legend_Time_Label_brachistokrone
        Me.Chart1.Series.Add(Series1)
        Me.Chart1.Series.Add(Series2)
        Me.Chart1.Series.Add(Series3)
        '
        'CheckBox1
        '
        resources.ApplyResources(Me.CheckBox1, "CheckBox1")
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'CheckBox2
        '
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CheckBox2, "CheckBox2")
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgrammToolStripMenuItem, Me.ChartToolStripMenuItem, Me.SettingsToolStripMenuItem, Me.ÜberToolStripMenuItem, Me.BahngeometrieToolStripMenuItem})
        resources.ApplyResources(Me.MenuStrip1, "MenuStrip1")
        Me.MenuStrip1.Name = "MenuStrip1"
        '
        'ProgrammToolStripMenuItem
        '
        Me.ProgrammToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem})
        resources.ApplyResources(Me.ProgrammToolStripMenuItem, "ProgrammToolStripMenuItem")
        Me.ProgrammToolStripMenuItem.Name = "ProgrammToolStripMenuItem"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.AutoToolTip = True
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        resources.ApplyResources(Me.BeendenToolStripMenuItem, "BeendenToolStripMenuItem")
        Me.BeendenToolStripMenuItem.ToolTipText = My.Resources.Resource_form1.toolTip_menu_close
        '
        'ChartToolStripMenuItem
        '
        Me.ChartToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DruckenToolStripMenuItem, Me.SpeichernToolStripMenuItem, Me.ExportierenToolStripMenuItem, Me.ShowValuesToolStripMenuItem})
        resources.ApplyResources(Me.ChartToolStripMenuItem, "ChartToolStripMenuItem")
        Me.ChartToolStripMenuItem.Name = "ChartToolStripMenuItem"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Image = My.Resources.Resources.icon_print_16x16
        resources.ApplyResources(Me.DruckenToolStripMenuItem, "DruckenToolStripMenuItem")
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        '
        'SpeichernToolStripMenuItem
        '
        Me.SpeichernToolStripMenuItem.Image = My.Resources.Resources.icon_snapshot
        Me.SpeichernToolStripMenuItem.Name = "SpeichernToolStripMenuItem"
        resources.ApplyResources(Me.SpeichernToolStripMenuItem, "SpeichernToolStripMenuItem")
        '
        'ExportierenToolStripMenuItem
        '
        Me.ExportierenToolStripMenuItem.Image = My.Resources.Resources.icon_export
        Me.ExportierenToolStripMenuItem.Name = "ExportierenToolStripMenuItem"
        resources.ApplyResources(Me.ExportierenToolStripMenuItem, "ExportierenToolStripMenuItem")
        '
        'ShowValuesToolStripMenuItem
        '
        Me.ShowValuesToolStripMenuItem.Image = My.Resources.Resources.icon_details
        Me.ShowValuesToolStripMenuItem.Name = "ShowValuesToolStripMenuItem"
        resources.ApplyResources(Me.ShowValuesToolStripMenuItem, "ShowValuesToolStripMenuItem")
        Me.ShowValuesToolStripMenuItem.ToolTipText = My.Resources.Resource_form1.toolTip_menu_showDetailValues
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EvolutionLibraryToolStripMenuItem})
        resources.ApplyResources(Me.SettingsToolStripMenuItem, "SettingsToolStripMenuItem")
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        '
        'EvolutionLibraryToolStripMenuItem
        '
        Me.EvolutionLibraryToolStripMenuItem.Image = My.Resources.Resources.icon_settings_32x32
        Me.EvolutionLibraryToolStripMenuItem.Name = "EvolutionLibraryToolStripMenuItem"
        resources.ApplyResources(Me.EvolutionLibraryToolStripMenuItem, "EvolutionLibraryToolStripMenuItem")
        Me.EvolutionLibraryToolStripMenuItem.ToolTipText = My.Resources.Resource_form1.tooltTip_menu_Settings_evoLibrary
        '
        'ÜberToolStripMenuItem
        '
        Me.ÜberToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BravotoToolStripMenuItem, Me.ToolStripSeparator1, Me.AboutToolStripMenuItem, Me.LicenseToolStripMenuItem})
        resources.ApplyResources(Me.ÜberToolStripMenuItem, "ÜberToolStripMenuItem")
        Me.ÜberToolStripMenuItem.Name = "ÜberToolStripMenuItem"
        '
        'BravotoToolStripMenuItem
        '
        Me.BravotoToolStripMenuItem.Image = My.Resources.Resources.icon_bravoto2
        Me.BravotoToolStripMenuItem.Name = "BravotoToolStripMenuItem"
        resources.ApplyResources(Me.BravotoToolStripMenuItem, "BravotoToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Image = My.Resources.Resources.icon_brachistokrone
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        resources.ApplyResources(Me.AboutToolStripMenuItem, "AboutToolStripMenuItem")
        '
        'LicenseToolStripMenuItem
        '
        Me.LicenseToolStripMenuItem.Image = My.Resources.Resources.icon_document_16x16
        Me.LicenseToolStripMenuItem.Name = "LicenseToolStripMenuItem"
        resources.ApplyResources(Me.LicenseToolStripMenuItem, "LicenseToolStripMenuItem")
        Me.LicenseToolStripMenuItem.ToolTipText = My.Resources.Resource_form1.toolTip_menu_license
        '
        'BahngeometrieToolStripMenuItem
        '
        resources.ApplyResources(Me.BahngeometrieToolStripMenuItem, "BahngeometrieToolStripMenuItem")
        Me.BahngeometrieToolStripMenuItem.Name = "BahngeometrieToolStripMenuItem"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripProgressBar1, Me.ToolStripStatusLabel1})
        resources.ApplyResources(Me.StatusStrip1, "StatusStrip1")
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.SizingGrip = False
        '
        'ToolStripProgressBar1
        '
        resources.ApplyResources(Me.ToolStripProgressBar1, "ToolStripProgressBar1")
        Me.ToolStripProgressBar1.Margin = New System.Windows.Forms.Padding(2, 3, 8, 3)
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        '
        'ToolStripStatusLabel1
        '
        resources.ApplyResources(Me.ToolStripStatusLabel1, "ToolStripStatusLabel1")
        Me.ToolStripStatusLabel1.AutoToolTip = True
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Spring = True
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'TextBox1_GenerationNumber
        '
        resources.ApplyResources(Me.TextBox1_GenerationNumber, "TextBox1_GenerationNumber")
        Me.TextBox1_GenerationNumber.Name = "TextBox1_GenerationNumber"
        Me.TextBox1_GenerationNumber.ReadOnly = True
        '
        'Label4_rotate
        '
        resources.ApplyResources(Me.Label4_rotate, "Label4_rotate")
        Me.Label4_rotate.Name = "Label4_rotate"
        '
        'Button2_rotate_down
        '
        Me.Button2_rotate_down.Image = My.Resources.Resources.icon_down_16x16
        resources.ApplyResources(Me.Button2_rotate_down, "Button2_rotate_down")
        Me.Button2_rotate_down.Name = "Button2_rotate_down"
        Me.Button2_rotate_down.UseVisualStyleBackColor = True
        '
        'Button1_rotate_up
        '
        Me.Button1_rotate_up.Image = My.Resources.Resources.icon_up_16x16
        resources.ApplyResources(Me.Button1_rotate_up, "Button1_rotate_up")
        Me.Button1_rotate_up.Name = "Button1_rotate_up"
        Me.Button1_rotate_up.UseVisualStyleBackColor = True
        '
        'Button2_rotate_right
        '
        Me.Button2_rotate_right.Image = My.Resources.Resources.icon_forward_16x16
        resources.ApplyResources(Me.Button2_rotate_right, "Button2_rotate_right")
        Me.Button2_rotate_right.Name = "Button2_rotate_right"
        Me.Button2_rotate_right.UseVisualStyleBackColor = True
        '
        'Button1_rotate_left
        '
        Me.Button1_rotate_left.Image = My.Resources.Resources.icon_back_16x16
        resources.ApplyResources(Me.Button1_rotate_left, "Button1_rotate_left")
        Me.Button1_rotate_left.Name = "Button1_rotate_left"
        Me.Button1_rotate_left.UseVisualStyleBackColor = True
        '
        'Label4_gerade
        '
        resources.ApplyResources(Me.Label4_gerade, "Label4_gerade")
        Me.Label4_gerade.Name = "Label4_gerade"
        '
        'Label4_parabel
        '
        resources.ApplyResources(Me.Label4_parabel, "Label4_parabel")
        Me.Label4_parabel.Name = "Label4_parabel"
        '
        'Label4_brachystochrone
        '
        resources.ApplyResources(Me.Label4_brachystochrone, "Label4_brachystochrone")
        Me.Label4_brachystochrone.Name = "Label4_brachystochrone"
        '
        'TextBox1_gerade
        '
        resources.ApplyResources(Me.TextBox1_gerade, "TextBox1_gerade")
        Me.TextBox1_gerade.Name = "TextBox1_gerade"
        Me.TextBox1_gerade.ReadOnly = True
        '
        'TextBox1_parabel
        '
        resources.ApplyResources(Me.TextBox1_parabel, "TextBox1_parabel")
        Me.TextBox1_parabel.Name = "TextBox1_parabel"
        Me.TextBox1_parabel.ReadOnly = True
        '
        'TextBox1_brachystochrone
        '
        resources.ApplyResources(Me.TextBox1_brachystochrone, "TextBox1_brachystochrone")
        Me.TextBox1_brachystochrone.Name = "TextBox1_brachystochrone"
        Me.TextBox1_brachystochrone.ReadOnly = True
        '
        'StartStop
        '
        resources.ApplyResources(Me.StartStop, "StartStop")
        Me.StartStop.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.StartStop.Name = "StartStop"
        Me.StartStop.UseVisualStyleBackColor = False
        '
        'lbdiagrammtyp
        '
        resources.ApplyResources(Me.lbdiagrammtyp, "lbdiagrammtyp")
        Me.lbdiagrammtyp.Name = "lbdiagrammtyp"
        '
        'cbDiagrammtyp
        '
        resources.ApplyResources(Me.cbDiagrammtyp, "cbDiagrammtyp")
        Me.cbDiagrammtyp.FormattingEnabled = True
        Me.cbDiagrammtyp.Items.AddRange(New Object() {resources.GetString("cbDiagrammtyp.Items"), resources.GetString("cbDiagrammtyp.Items1"), resources.GetString("cbDiagrammtyp.Items2"), resources.GetString("cbDiagrammtyp.Items3")})
        Me.cbDiagrammtyp.Name = "cbDiagrammtyp"
        '
        'nud_Stuetzstellen
        '
        resources.ApplyResources(Me.nud_Stuetzstellen, "nud_Stuetzstellen")
        Me.nud_Stuetzstellen.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.nud_Stuetzstellen.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.nud_Stuetzstellen.Name = "nud_Stuetzstellen"
        Me.nud_Stuetzstellen.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'lbZeiten
        '
        resources.ApplyResources(Me.lbZeiten, "lbZeiten")
        Me.lbZeiten.Name = "lbZeiten"
        '
        'Form1
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnableAllowFocusChange
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.Controls.Add(Me.lbZeiten)
        Me.Controls.Add(Me.nud_Stuetzstellen)
        Me.Controls.Add(Me.cbDiagrammtyp)
        Me.Controls.Add(Me.lbdiagrammtyp)
        Me.Controls.Add(Me.StartStop)
        Me.Controls.Add(Me.TextBox1_brachystochrone)
        Me.Controls.Add(Me.TextBox1_parabel)
        Me.Controls.Add(Me.TextBox1_gerade)
        Me.Controls.Add(Me.Label4_brachystochrone)
        Me.Controls.Add(Me.Label4_parabel)
        Me.Controls.Add(Me.Label4_gerade)
        Me.Controls.Add(Me.Button2_rotate_down)
        Me.Controls.Add(Me.Button1_rotate_up)
        Me.Controls.Add(Me.Button2_rotate_right)
        Me.Controls.Add(Me.Button1_rotate_left)
        Me.Controls.Add(Me.Label4_rotate)
        Me.Controls.Add(Me.TextBox1_GenerationNumber)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.CheckBox2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.TopMost = True
        CType(Me.Chart1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.nud_Stuetzstellen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ProgrammToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ChartToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DruckenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ÜberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BravotoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ExportierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ShowValuesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox1_GenerationNumber As System.Windows.Forms.TextBox
    Friend WithEvents SettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EvolutionLibraryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label4_rotate As System.Windows.Forms.Label
    Friend WithEvents Button1_rotate_left As System.Windows.Forms.Button
    Friend WithEvents Button2_rotate_right As System.Windows.Forms.Button
    Friend WithEvents Button1_rotate_up As System.Windows.Forms.Button
    Friend WithEvents Button2_rotate_down As System.Windows.Forms.Button
    Friend WithEvents Label4_gerade As System.Windows.Forms.Label
    Friend WithEvents Label4_parabel As System.Windows.Forms.Label
    Friend WithEvents Label4_brachystochrone As System.Windows.Forms.Label
    Friend WithEvents TextBox1_gerade As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_parabel As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1_brachystochrone As System.Windows.Forms.TextBox
    Friend WithEvents BahngeometrieToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbdiagrammtyp As System.Windows.Forms.Label
    Friend WithEvents cbDiagrammtyp As System.Windows.Forms.ComboBox
    Friend WithEvents nud_Stuetzstellen As System.Windows.Forms.NumericUpDown
    Friend WithEvents lbZeiten As System.Windows.Forms.Label
    Friend WithEvents StartStop As System.Windows.Forms.CheckBox

End Class
