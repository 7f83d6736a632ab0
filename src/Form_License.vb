Public Class Form_License

    Private Sub Form_License_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fades frm in with opacity = elapsed ms / WaitFor, blocking the UI thread until done; e.g.
    ''' 2000 ms of 4000 gives 0.5.
    ''' </summary>
    Public Sub SetFormOpacity(ByRef frm As Form, Optional ByVal WaitFor As Integer = 4000)
        Dim userInputTime As Integer = WaitFor
        Dim diffTicks As Integer
        Dim startTicks As Integer = Environment.TickCount
        Dim maxOpacity As Integer = 1
        frm.Refresh()

        Do
            diffTicks = Environment.TickCount - startTicks
            frm.Opacity = diffTicks / userInputTime
        Loop While diffTicks < userInputTime

        frm.Opacity = maxOpacity
    End Sub

End Class
