''' <summary>
''' Lets the user edit the straight line's end point and a lower bound, all kept in Form1's shared
''' fields. Load fades the form in and then copies the three Form1 values into the NumericUpDown
''' controls. OK writes the controls back and closes, while Cancel closes without writing, so Form1
''' keeps its old values.
''' </summary>
Public Class FormSettingsEvoLib
    Dim uG As Double
    Dim xN As Double
    Dim yN As Double
    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Try
            ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
            ' Übertragung der Endposition der Geraden (XPosGerade, YPosGerade) 
            ' Übergabe der neu erhaltenen Werte von der User Control 
            ' Startwerte der Ausgangsposition von Form1 werden überschrieben
            Form1.newXPosGeradeEnd = numUD_EndwertX.Value
            Form1.newYPosGeradeEnd = numUD_EndwertY.Value
            ' If any assignment throws, Close is skipped and Form1 reports the error, so the
            ' dialog stays open; fields assigned before the failure keep their new values.
            Form1.newUntereGrenzen = numUD_UntereGrenze.Value

            Me.Close()

        Catch ex As Exception

            Form1.Fehlermeldung( _
            My.Resources.Resource_FormSettingsEvoLib.errorMessage_5)
        End Try
    End Sub
    Private Sub FormSettingsEvoLib_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The fade runs before the controls are filled from Form1.
        SetFormOpacity(Me, 150)

        'NumericUpDown
        Me.numUD_EndwertX.Value = Form1.newXPosGeradeEnd
        ' Each Value must lie within the control's Minimum and Maximum or the setter throws, and
        ' Load does not catch that.
        Me.numUD_EndwertY.Value = Form1.newYPosGeradeEnd
        Me.numUD_UntereGrenze.Value = Form1.newUntereGrenzen

    End Sub

    Private Sub btCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btCancel.Click
        Me.Close()
    End Sub
    Public Sub SetFormOpacity(ByRef frm As Form, Optional ByVal WaitFor As Integer = 4000)
        Dim diffTicks As Integer
        Dim startTicks As Integer = Environment.TickCount
        frm.Refresh()

        Do
            diffTicks = Environment.TickCount - startTicks
            ' After 75 of 150 ticks Opacity is 0.5.
            frm.Opacity = diffTicks / WaitFor
        Loop While diffTicks < WaitFor

        frm.Opacity = 1
    End Sub

End Class
