Namespace My

    Partial Friend Class MyApplication

        'Startformular: die Standardinstanz von Form1, die auch die anderen Formulare lesen und schreiben
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.Brachystochrone.Form1
        End Sub

    End Class

End Namespace
