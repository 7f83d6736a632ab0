''' <summary>
''' Shared steps of the tests: the program's main window as the program makes it (the default
''' instance, which the other forms read and write), and closing the dialogs that a step opens.
''' </summary>
Friend Module Program

    ''' <summary>A new main window, shown, so that Form1_Load has run.</summary>
    Friend Function StartForm1() As Global.Brachystochrone.Form1
        Global.Brachystochrone.My.MyProject.Forms.Form1 = Nothing
        Dim form As Global.Brachystochrone.Form1 = Global.Brachystochrone.My.MyProject.Forms.Form1
        form.TopMost = False
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Friend Sub CloseForm1()
        Global.Brachystochrone.My.MyProject.Forms.Form1 = Nothing
    End Sub

    ''' <summary>
    ''' Runs action; each form that opens meanwhile is handed to answer (default: closed) and listed.
    ''' </summary>
    Friend Function WithDialogs(ByVal action As Action, Optional ByVal answer As Action(Of Form) = Nothing) As List(Of Form)
        Dim before As List(Of Form) = Application.OpenForms.Cast(Of Form).ToList()
        Dim opened As New List(Of Form)
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick,
                Sub()
                    ' the newest first, one a tick: a dialog may open another over itself
                    Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(o) o.Visible AndAlso Not before.Contains(o) AndAlso Not opened.Contains(o))
                    If f Is Nothing Then Return
                    opened.Add(f)
                    If answer Is Nothing Then f.Close() Else answer(f)
                End Sub
            timer.Start()
            action()
        End Using
        Return opened
    End Function

    ''' <summary>The message of a message box that Mono shows.</summary>
    Friend Function MessageText(ByVal box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

End Module
