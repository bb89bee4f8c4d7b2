''' <summary>
''' Drives the login form through Umgebung.Lauf, each test on a fresh database and settings file,
''' with queued answers for the dialogs. A successful login, by name and password or by a badge code
''' typed into the password field and confirmed with Enter, sets boAngemeldet, shows fmArtikel and
''' stores the user as letzterBenutzer.
''' </summary>
Public Class AnmeldungTests
    <Fact>
    Public Sub Listet_Benutzer_des_Mandanten_und_waehlt_letzten_vor()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.ZeigeAnmeldung()
                Assert.Equal({"meier", "schulz"}, fm.cbAnmeldename.Items.Cast(Of String)())
                ' schulz is preselected because of the letzterBenutzer setting passed to Lauf,
                ' which is written before the form is shown.
                Assert.Equal("schulz", fm.cbAnmeldename.SelectedItem)
            End Sub, "letzterBenutzer=schulz")
    End Sub

    <Fact>
    Public Sub Anmeldung_mit_Name_und_Passwort()
        Umgebung.Lauf(
            Sub(u)
                u.Anmelden("meier", "geheim")
                Assert.True(u.Forms.fmAnmeldung.boAngemeldet)
                Assert.True(u.Forms.fmArtikel.Visible)
                Assert.Equal("meier", Umgebung.Einstellung("letzterBenutzer"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Falsches_Passwort_und_kein_Benutzer_melden_nicht_an()
        Umgebung.Lauf(
            Sub(u)
                u.Anmelden("meier", "lager")
                Assert.Equal("Falsche Eingabe!", u.Meldungen.Last())
                ' A missing name fails like a wrong password, and neither attempt writes
                ' letzterBenutzer.
                u.Anmelden(Nothing, "geheim")
                Assert.Equal("Falsche Eingabe!", u.Meldungen.Last())
                Assert.False(u.Forms.fmAnmeldung.boAngemeldet)
                Assert.Equal("", Umgebung.Einstellung("letzterBenutzer"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Anmeldung_per_Ausweis()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.ZeigeAnmeldung()
                Dim Ausweis As Action(Of String) =
                    Sub(Code)
                        fm.txtPasswort.Text = Code
                        Umgebung.DrueckeEnter(fm.txtPasswort)
                    End Sub
                ' The number after USERID is matched against Mitarbeiter: 5 finds nobody, 2 finds
                ' schulz, 1 finds meier even without the 0, and after schulz is renumbered to 100
                ' that code finds him.
                Ausweis("LOGIN0USERID5")
                Assert.False(fm.boAngemeldet)
                Assert.Equal("Falsche Eingabe!", u.Meldungen.Single())
                Ausweis("LOGIN0USERID2")
                Assert.True(fm.boAngemeldet)
                Assert.True(u.Forms.fmArtikel.Visible)
                Assert.Equal("schulz", Umgebung.Einstellung("letzterBenutzer"))
                ' A further scan while already logged in still switches the stored user.
                Ausweis("LOGINUSERID1")
                Assert.Equal("meier", Umgebung.Einstellung("letzterBenutzer"))
                Call New ElmeRa.cl_Datenbank().SQLCommando("UPDATE Mitarbeiter SET Mitarbeiter = 100 WHERE Anmeldename = 'schulz';")
                Ausweis("LOGIN0USERID100")
                Assert.Equal("schulz", Umgebung.Einstellung("letzterBenutzer"))
            End Sub)
    End Sub
End Class
