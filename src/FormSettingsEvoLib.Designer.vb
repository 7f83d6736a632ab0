<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormSettingsEvoLib
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormSettingsEvoLib))
        Me.btCancel = New System.Windows.Forms.Button()
        Me.lb_EndwerX = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.numUD_EndwertX = New System.Windows.Forms.NumericUpDown()
        Me.lb_EndwertY = New System.Windows.Forms.Label()
        Me.numUD_EndwertY = New System.Windows.Forms.NumericUpDown()
        Me.numUD_UntereGrenze = New System.Windows.Forms.NumericUpDown()
        Me.btOK = New System.Windows.Forms.Button()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUD_EndwertX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUD_EndwertY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numUD_UntereGrenze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btCancel
        '
        Me.btCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        resources.ApplyResources(Me.btCancel, "btCancel")
        Me.btCancel.Name = "btCancel"
        Me.btCancel.UseVisualStyleBackColor = True
        '
        'lb_EndwerX
        '
        resources.ApplyResources(Me.lb_EndwerX, "lb_EndwerX")
        Me.lb_EndwerX.Name = "lb_EndwerX"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'numUD_EndwertX
        '
        Me.numUD_EndwertX.DecimalPlaces = 1
        resources.ApplyResources(Me.numUD_EndwertX, "numUD_EndwertX")
        Me.numUD_EndwertX.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numUD_EndwertX.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numUD_EndwertX.Minimum = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.numUD_EndwertX.Name = "numUD_EndwertX"
        Me.numUD_EndwertX.Value = New Decimal(New Integer() {5, 0, 0, 65536})
        '
        'lb_EndwertY
        '
        resources.ApplyResources(Me.lb_EndwertY, "lb_EndwertY")
        Me.lb_EndwertY.Name = "lb_EndwertY"
        '
        'numUD_EndwertY
        '
        Me.numUD_EndwertY.DecimalPlaces = 2
        resources.ApplyResources(Me.numUD_EndwertY, "numUD_EndwertY")
        Me.numUD_EndwertY.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numUD_EndwertY.Maximum = New Decimal(New Integer() {75, 0, 0, 131072})
        Me.numUD_EndwertY.Name = "numUD_EndwertY"
        '
        'numUD_UntereGrenze
        '
        Me.numUD_UntereGrenze.DecimalPlaces = 2
        resources.ApplyResources(Me.numUD_UntereGrenze, "numUD_UntereGrenze")
        Me.numUD_UntereGrenze.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.numUD_UntereGrenze.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numUD_UntereGrenze.Minimum = New Decimal(New Integer() {2, 0, 0, Integer.MinValue})
        Me.numUD_UntereGrenze.Name = "numUD_UntereGrenze"
        '
        'btOK
        '
        Me.btOK.DialogResult = System.Windows.Forms.DialogResult.OK
        resources.ApplyResources(Me.btOK, "btOK")
        Me.btOK.Name = "btOK"
        Me.btOK.UseVisualStyleBackColor = True
        '
        'FormSettingsEvoLib
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btCancel
        Me.Controls.Add(Me.btOK)
        Me.Controls.Add(Me.numUD_UntereGrenze)
        Me.Controls.Add(Me.numUD_EndwertY)
        Me.Controls.Add(Me.lb_EndwertY)
        Me.Controls.Add(Me.numUD_EndwertX)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lb_EndwerX)
        Me.Controls.Add(Me.btCancel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormSettingsEvoLib"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUD_EndwertX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUD_EndwertY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numUD_UntereGrenze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btCancel As System.Windows.Forms.Button
    Friend WithEvents lb_EndwerX As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents numUD_EndwertX As System.Windows.Forms.NumericUpDown
    Friend WithEvents lb_EndwertY As System.Windows.Forms.Label
    Friend WithEvents numUD_UntereGrenze As System.Windows.Forms.NumericUpDown
    Friend WithEvents numUD_EndwertY As System.Windows.Forms.NumericUpDown
    Friend WithEvents btOK As System.Windows.Forms.Button
End Class
