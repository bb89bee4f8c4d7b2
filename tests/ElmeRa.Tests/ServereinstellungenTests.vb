''' <summary>
''' Tests fmServereinstellungen: showing the stored server values, saving them as a MySQL or MS SQL
''' connection string plus separate settings, refusing to save without a server type, and test
''' connections built from the typed fields.
''' </summary>
Public Class ServereinstellungenTests
    ''' <summary>
    ''' The MySQL option becoming checked shows the stored settings have been loaded into the form.
    ''' </summary>
    Private Shared Function Zeige(ByVal u As Umgebung) As ElmeRa.fmServereinstellungen
        u.Forms.fmServereinstellungen.Show()
        Umgebung.Warte(Function() u.Forms.fmServereinstellungen.rbMySQL.Checked)
        Return u.Forms.fmServereinstellungen
    End Function

    <Fact>
    Public Sub Zeigt_gespeicherte_Werte_und_speichert_MySQL()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = Zeige(u)
                Assert.Equal({"localhost", "elmera", "elmera", "elmera"}, {fm.txtServername.Text, fm.txtDatenbankname.Text, fm.txtBenutzername.Text, fm.txtPasswort.Text})
                fm.txtDatenbankname.Text = "lager"
                fm.txtBenutzername.Text = "erfasser"
                fm.txtPasswort.Text = "p&w"
                ' fmStart is made active and then fm again, so Speichern runs with fm as the
                ' active form and another form open.
                u.Forms.fmStart.Show()
                Umgebung.Warte(Function() Form.ActiveForm Is u.Forms.fmStart)
                fm.Activate()
                Umgebung.Warte(Function() Form.ActiveForm Is fm)
                fm.btnSpeichern.PerformClick()
                Assert.False(fm.Visible)
                ' MySQL form: Server, Database, Uid and Pwd, with the & in the password kept as
                ' typed; each part is also stored under its own name, and sql becomes mysql.
                Assert.Equal("Server=localhost;Database=lager;Uid=erfasser;Pwd=p&w;", Umgebung.Einstellung("connString"))
                Assert.Equal({"localhost", "lager", "erfasser", "p&w", "mysql"},
                             {"Server", "Datenbank", "Benutzer", "Passwort", "sql"}.Select(AddressOf Umgebung.Einstellung))
            End Sub)
    End Sub

    <Fact>
    Public Sub Speichert_MSSQL_und_meldet_fehlenden_Servertyp()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = Zeige(u)
                fm.rbMSSQL.Checked = True
                fm.btnSpeichern.PerformClick()
                ' MS SQL uses User ID and Password and adds Trusted_Connection=False.
                Assert.Equal("Server=localhost;Database=elmera;User ID=elmera;Password=elmera;Trusted_Connection=False;", Umgebung.Einstellung("connString"))
                Assert.Equal("mssql", Umgebung.Einstellung("sql"))
                fm.Show()
                ' With neither option checked, saving fails with a message, the form stays open
                ' and the stored Server keeps its old value.
                fm.rbMSSQL.Checked = False
                fm.txtServername.Text = "anderer"
                fm.btnSpeichern.PerformClick()
                Assert.Equal("Speichern fehlgeschlagen!" & vbCr & "Ein Fehlerprotokoll wurde erstellt.", u.Meldungen.Single())
                Assert.True(fm.Visible)
                Assert.Equal("localhost", Umgebung.Einstellung("Server"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Testverbindung_erreicht_Datenbank_und_meldet_falsches_Passwort()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = Zeige(u)
                ' Nothing is saved before these test connections, so they use the typed fields;
                ' pointing them at the per-test database makes the first succeed and the wrong
                ' password fail.
                fm.txtDatenbankname.Text = u.Datenbank
                fm.btnTestverbindung.PerformClick()
                Assert.Equal("Testverbindung erfolgreich!", u.Meldungen.Last())
                fm.txtPasswort.Text = "falsch"
                fm.btnTestverbindung.PerformClick()
                Assert.Equal("Keine Verbindung zur Datenbank!", u.Meldungen.Last())
            End Sub)
    End Sub
End Class
