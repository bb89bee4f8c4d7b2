Public Class AnmeldungTests
    <Fact>
    Public Sub Listet_Benutzer_des_Mandanten_und_waehlt_letzten_vor()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmAnmeldung
                fm.Show()
                Umgebung.Warte(Function() fm.cbAnmeldename.Items.Count > 0)
                Assert.Equal({"meier", "schulz"}, fm.cbAnmeldename.Items.Cast(Of String)())
                Assert.Equal("schulz", fm.cbAnmeldename.SelectedItem)
            End Sub, "letzterBenutzer=schulz")
    End Sub

    <Fact>
    Public Sub Anmeldung_mit_Name_und_Passwort()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmAnmeldung
                fm.Show()
                Umgebung.Warte(Function() fm.cbAnmeldename.Items.Count > 0)
                fm.cbAnmeldename.SelectedItem = "meier"
                fm.txtPasswort.Text = "geheim"
                fm.btAnmelden.PerformClick()
                Assert.True(fm.boAngemeldet)
                Assert.True(u.Forms.fmArtikel.Visible)
                Assert.Equal("meier", Umgebung.Einstellung("letzterBenutzer"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Falsches_Passwort_und_kein_Benutzer_melden_nicht_an()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmAnmeldung
                fm.Show()
                Umgebung.Warte(Function() fm.cbAnmeldename.Items.Count > 0)
                fm.cbAnmeldename.SelectedItem = "meier"
                fm.txtPasswort.Text = "lager"
                fm.btAnmelden.PerformClick()
                Assert.Equal("Falsche Eingabe!", u.Meldungen.Last())
                fm.cbAnmeldename.SelectedItem = Nothing
                fm.txtPasswort.Text = "geheim"
                fm.btAnmelden.PerformClick()
                Assert.Equal("Falsche Eingabe!", u.Meldungen.Last())
                Assert.False(fm.boAngemeldet)
                Assert.Equal("", Umgebung.Einstellung("letzterBenutzer"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Anmeldung_per_Ausweis()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmAnmeldung
                fm.Show()
                Umgebung.Warte(Function() fm.cbAnmeldename.Items.Count > 0)
                fm.txtPasswort.Text = "LOGIN0USERID2"
                Umgebung.DrueckeEnter(fm.txtPasswort)
                Assert.True(fm.boAngemeldet)
                Assert.True(u.Forms.fmArtikel.Visible)
                Assert.Equal("schulz", Umgebung.Einstellung("letzterBenutzer"))
            End Sub)
    End Sub
End Class
