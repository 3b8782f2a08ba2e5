''' <summary>
''' Dialog that shows an episode description, widening its tabs on load, opening clicked http, https
''' or mailto links, and closing on the button.
''' </summary>
Public Class EpisodeDetails


    Private Sub txtDescription_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txtDescription.LinkClicked
        Dim linkUri As Uri = Nothing
        ' Any link that is relative or uses another scheme is ignored before anything is launched.
        If Not Uri.TryCreate(e.LinkText, UriKind.Absolute, linkUri) OrElse Not (linkUri.Scheme = Uri.UriSchemeHttp OrElse linkUri.Scheme = Uri.UriSchemeHttps OrElse linkUri.Scheme = Uri.UriSchemeMailto) Then
            Return
        End If

        Dim LinkProcess As New Process
        LinkProcess.StartInfo.FileName = e.LinkText


        LinkProcess.Start()
        ' Disposing releases only this Process object; the launched program keeps running.
        LinkProcess.Dispose()


    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()


    End Sub

    Private Sub EpisodeDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Each tab character becomes three spaces.
        txtDescription.Text = txtDescription.Text.Replace(Chr(9), "   ")

    End Sub
End Class
