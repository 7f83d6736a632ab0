''' <summary>
''' Dialog that closes on Button1. It carries the same tick-based fade helper as the other forms,
''' which raises Opacity linearly over WaitFor milliseconds (4000 by default).
''' </summary>
Public Class Form_License

    Private Sub Form_License_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Public Sub SetFormOpacity(ByRef frm As Form, Optional ByVal WaitFor As Integer = 4000)
        Dim diffTicks As Integer
        Dim startTicks As Integer = Environment.TickCount
        frm.Refresh()

        Do
            diffTicks = Environment.TickCount - startTicks
            frm.Opacity = diffTicks / WaitFor
        Loop While diffTicks < WaitFor

        frm.Opacity = 1
    End Sub

End Class
