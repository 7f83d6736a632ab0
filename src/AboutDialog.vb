''' <summary>
''' Fills the caption and labels from the application's assembly information when the dialog loads,
''' and closes the dialog on OK.
''' </summary>
Public Class AboutDialog

    Private Sub AboutDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = "Über " & My.Application.Info.ProductName
        lbProdukt.Text = My.Application.Info.ProductName
        ' Assembly versions always have four parts, so this reads e.g. Version 1.2.0.0.
        lbVersion.Text = "Version " & My.Application.Info.Version.ToString
        lbCopyright.Text = My.Application.Info.Copyright
    End Sub

    Private Sub btOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btOK.Click
        Me.Close()
    End Sub

End Class
