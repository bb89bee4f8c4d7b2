''' <summary>
''' Start form: the login button shows fmArtikel once fmAnmeldung.boAngemeldet is True, otherwise
''' fmAnmeldung; the second button opens fmServereinstellungen; boDemo is public so other code can
''' switch it off.
''' </summary>
Public Class fmStart

    'Demoversion: Es gibt keine Lizenzprüfung, die dies aufhebt.
    Public boDemo As Boolean = True

    Private Sub btnAnmeldung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnmeldung.Click
        If fmAnmeldung.boAngemeldet = True Then
            fmArtikel.Show()
        Else
            fmAnmeldung.Show()
        End If
    End Sub

    Private Sub btnServereinstellungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnServereinstellungen.Click
        fmServereinstellungen.Show()
    End Sub

End Class
