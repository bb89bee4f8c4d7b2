''' <summary>
''' Checks the start form: it opens in demo mode, its buttons open the login and server forms, which
''' close again, and once logged in the login button goes straight to fmArtikel.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Startformular_oeffnet_Anmeldung_und_Servereinstellungen()
        Umgebung.Lauf(
            Sub(u)
                Dim fmStart = u.Forms.fmStart
                fmStart.Show()
                Umgebung.Warte(Function() fmStart.Visible)
                Assert.True(fmStart.boDemo)
                fmStart.btnAnmeldung.PerformClick()
                ' Waiting for the user list confirms the login form has loaded before it is
                ' closed.
                Umgebung.Warte(Function() u.Forms.fmAnmeldung.cbAnmeldename.Items.Count > 0)
                u.Forms.fmAnmeldung.btnSchliessen.PerformClick()
                Assert.False(u.Forms.fmAnmeldung.Visible)
                fmStart.btnServereinstellungen.PerformClick()
                ' localhost in the server field shows the stored settings are loaded.
                Umgebung.Warte(Function() u.Forms.fmServereinstellungen.txtServername.Text = "localhost")
                u.Forms.fmServereinstellungen.btnSchliessen.PerformClick()
                Assert.False(u.Forms.fmServereinstellungen.Visible)
                Assert.True(fmStart.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Anmeldung_nach_Zurueck_zeigt_wieder_die_Erfassung()
        Umgebung.Lauf(
            Sub(u)
                Dim fmStart = u.Forms.fmStart
                fmStart.Show()
                u.Anmelden("meier", "geheim")
                u.Forms.fmArtikel.btnSchliessen.PerformClick()
                Assert.False(u.Forms.fmArtikel.Visible)
                ' boAngemeldet stays True after fmArtikel is closed, so no login form appears.
                fmStart.btnAnmeldung.PerformClick()
                Assert.True(u.Forms.fmArtikel.Visible)
                Assert.False(u.Forms.fmAnmeldung.Visible)
            End Sub)
    End Sub
End Class
