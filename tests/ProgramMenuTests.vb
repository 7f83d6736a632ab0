Imports Brachystochrone

Public Class ProgramMenuTests

    <Fact>
    Public Sub AboutShowsTheProgramAndClosesWithOK()
        Dim form = StartForm1()
        Try
            Dim product As String = Nothing
            ' The about box is modal, so the answer runs from WithDialogs' timer while ShowDialog
            ' waits. It reads the product label and then presses OK.
            Dim opened = WithDialogs(Sub() form.AboutToolStripMenuItem.PerformClick(),
                                     Sub(dialog)
                                         product = CType(dialog, AboutDialog).lbProdukt.Text
                                         CType(dialog, AboutDialog).btOK.PerformClick()
                                     End Sub)
            Assert.IsType(Of AboutDialog)(Assert.Single(opened))
            Assert.Equal("Brachystochrone", product)
            ' Closing a modal dialog may only hide it without disposing it, so either outcome
            ' counts as closed.
            Assert.True(opened(0).IsDisposed OrElse Not opened(0).Visible)
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub LicenseShowsTheTextAndItsButtonCloses()
        Dim form = StartForm1()
        Try
            form.LicenseToolStripMenuItem.PerformClick()
            Dim license = Application.OpenForms.OfType(Of Form_License)().Single()
            Assert.Contains("Lizenz", license.TextBox1.Text)
            license.Button1.PerformClick()
            Assert.True(license.IsDisposed)
        Finally
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub WebsiteIsHandedToTheBrowser()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "brachystochrone-browser")
        Directory.CreateDirectory(folder)
        Dim opener As String = Path.Combine(folder, "xdg-open"), address As String = Path.Combine(folder, "address")
        File.Delete(address)
        ' A shell script named xdg-open that writes its first argument to the address file. Placed
        ' first on PATH, it is found before the system's opener, so the address the program hands
        ' to the browser can be read back.
        File.WriteAllText(opener, "#!/bin/sh" & vbLf & "echo ""$1"" > """ & address & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & opener).WaitForExit()
        Dim searchPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", folder & ":" & searchPath)
        Dim form = StartForm1()
        Try
            form.BravotoToolStripMenuItem.PerformClick()
            ' The script runs as a separate process, so the test waits up to 50 × 100 ms = 5 s for
            ' its file.
            For i As Integer = 1 To 50
                If File.Exists(address) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.Equal("http://www.softwarehaus.example", File.ReadAllText(address).Trim())
        Finally
            ' PATH is restored even when the assertion fails, so later tests find the real
            ' programs.
            Environment.SetEnvironmentVariable("PATH", searchPath)
            CloseForm1()
        End Try
    End Sub

    <Fact>
    Public Sub ExitEndsTheProgram()
        Dim form = StartForm1()
        form.BeendenToolStripMenuItem.PerformClick()
        ' The form may be disposed or merely hidden, depending on how the exit path closes it, so
        ' either state is accepted.
        Assert.True(form.IsDisposed OrElse Not form.Visible)
        CloseForm1()
    End Sub

End Class
