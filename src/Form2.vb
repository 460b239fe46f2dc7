''' <summary>
''' Shows version details: loading sets the version label to a resource prefix followed by the
''' application's version and clears the beta label, while clicking the link passes a web address to
''' Document_Open.Start.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        VersionInfo.Text = My.Resources.Version & My.Application.Info.Version.ToString
        ' Blanked at load, so any designer text never shows.
        BetaVersionLabel.Text = ""
    End Sub

    Private Sub WebsiteLink_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles WebsiteLink.LinkClicked
        Document_Open.Start("http://www.example-maker.example")
    End Sub

    Private Sub Form2_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
    End Sub
End Class
