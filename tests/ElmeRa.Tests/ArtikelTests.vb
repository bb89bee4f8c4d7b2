''' <summary>
''' Exercises fmArtikel, the capture form: how the Eingabefelder and Zeit settings shape it, saving
''' a capture to Export.csv, renaming a field label through an InputBox, closing with unsaved input,
''' and looking up an article by a scanned code. Settings reach the form as Name=Wert arguments to
''' Umgebung.Lauf, and queued Antworten answer its dialogs. Warte runs after each Show so the form's
''' setup has finished before anything is read.
''' </summary>
Public Class ArtikelTests
    ''' <summary>
    ''' Eingabefelder gives how many of the three fields, labels and rename buttons are visible;
    ''' Zeit 500 becomes the timer interval, while 50 and the non-numeric x both leave 800.
    ''' </summary>
    <Theory>
    <InlineData("1", "50", 800)>
    <InlineData("2", "500", 500)>
    <InlineData("3", "x", 800)>
    Public Sub Erfassung_richtet_Eingabefelder_und_Zeit_ein(ByVal Felder As String, ByVal Zeit As String, ByVal Intervall As Integer)
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmArtikel
                fm.Show()
                Umgebung.Warte(Function() fm.lblEingabe1.Text = "Menge")
                Dim Anzahl As Integer = CInt(Felder)
                ' The visible labels, in order, must be the first Anzahl default names, so 2 gives
                ' Menge and Lagerplatz.
                Assert.Equal({"Menge", "Lagerplatz", "Charge"}.Take(Anzahl), {fm.lblEingabe1, fm.lblEingabe2, fm.lblEingabe3}.Where(Function(l) l.Visible).Select(Function(l) l.Text))
                Assert.Equal(Anzahl, {fm.txtEingabe1, fm.txtEingabe2, fm.txtEingabe3}.Count(Function(t) t.Visible))
                Assert.Equal(Anzahl, {fm.btnEingabe1Aendern, fm.btnEingabe2Aendern, fm.btnEingabe3Aendern}.Count(Function(b) b.Visible))
                Assert.Equal(Intervall, fm.tmEingabe.Interval)
            End Sub, "Eingabefelder=" & Felder, "Zeit=" & Zeit)
    End Sub

    <Fact>
    Public Sub Erfassung_schreibt_Export_und_leert_Felder()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmArtikel
                fm.Show()
                ' With Eingabefelder=2 the third field is hidden, so waiting for that shows the
                ' setting has been applied.
                Umgebung.Warte(Function() Not fm.txtEingabe3.Visible)
                fm.txtEANNummer.Text = "4001234567892"
                fm.txtEingabe1.Text = "5"
                fm.txtEingabe2.Text = "R1"
                Umgebung.DrueckeEnter(fm.txtEingabe2)
                Assert.Equal("4001234567892;5;R1;" & vbLf, Umgebung.Export())
                Assert.Equal("", fm.txtEANNummer.Text & fm.txtEingabe1.Text & fm.txtEingabe2.Text)
                fm.txtEANNummer.Text = "A-200"
                fm.txtEingabe1.Text = "7"
                fm.btnSpeichern.PerformClick()
                ' boDemo is still True, so the file holds only this latest line and the earlier
                ' one is gone.
                Assert.Equal("A-200;7;;;" & vbLf, Umgebung.Export())
                Assert.Equal("", fm.txtEANNummer.Text & fm.txtEingabe1.Text)
            End Sub, "Eingabefelder=2")
    End Sub

    <Fact>
    Public Sub Bezeichnung_umbenennen()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmArtikel
                fm.Show()
                Umgebung.Warte(Function() fm.lblEingabe1.Text = "Menge")
                ' Umgebung types the queued answer into the InputBox; the new name shows on the
                ' label and is stored as Eingabebox1.
                u.Antworten.Enqueue("Anzahl")
                fm.btnEingabe1Aendern.PerformClick()
                Assert.Equal("Anzahl", fm.lblEingabe1.Text)
                Assert.Equal("Anzahl", Umgebung.Einstellung("Eingabebox1"))
                ' An empty answer keeps the old name Charge on the label and in Eingabebox3.
                u.Antworten.Enqueue("")
                fm.btnEingabe3Aendern.PerformClick()
                Assert.Equal("Charge", fm.lblEingabe3.Text)
                Assert.Equal("Charge", Umgebung.Einstellung("Eingabebox3"))
            End Sub)
    End Sub

    <Fact>
    Public Sub Zurueck_fragt_bei_ungespeicherter_Eingabe()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmArtikel
                u.Forms.fmAnmeldung.Show()
                fm.Show()
                Umgebung.Warte(Function() fm.txtEingabe1.Visible)
                fm.txtEingabe1.Text = "3"
                ' Answering No to the confirmation keeps the form open with its input.
                u.Antworten.Enqueue("No")
                fm.btnSchliessen.PerformClick()
                Assert.Equal("Daten wurden nicht gespeichert! Wirklich schließen?", u.Meldungen.Single())
                Assert.True(fm.Visible)
                fm.txtEingabe1.Text = ""
                ' With the field empty again no question is asked, and closing hides fmAnmeldung
                ' as well as fmArtikel.
                fm.btnSchliessen.PerformClick()
                Assert.Single(u.Meldungen)
                Assert.False(fm.Visible)
                Assert.False(u.Forms.fmAnmeldung.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub Artikelsuche_nach_EAN_Nummer_Zusatznummer_und_Artikel_Eig()
        Umgebung.Lauf(
            Sub(u)
                Dim fm = u.Forms.fmArtikel
                fm.Show()
                Dim Suche As Func(Of String, String()) =
                    Function(Scan)
                        fm.txtEANNummer.Text = Scan
                        fm.btnSuchen.PerformClick()
                        Return {fm.lblArtikelnummer, fm.lblEANNummer, fm.lblBezeichnung, fm.lblEinheit, fm.lblBestand, fm.lblMindestbestand,
                                fm.lblReserviert, fm.lblBestellt, fm.lblMaximalbestand, fm.lblEigen1, fm.lblEigen2, fm.lblEigen3, fm.lblEigen4}.Select(Function(l) l.Text).ToArray()
                    End Function
                ' Fields expected for article A-200, shared by several searches below.
                Dim Mutter As String() = {"A-200", "4009876543210", "Mutter M6", "Stk", "80", "10", "7", "15", "300"}
                ' A-200 is reached by EAN, article number and Zusatznummer alike, but the four
                ' Eigen labels are filled only for the scan 2000000000018, so those values belong
                ' to the scanned code rather than to the article.
                Assert.Equal(Mutter.Concat({"rot", "gross", "verzinkt", "Karton"}), Suche("2000000000018"))
                Assert.Equal({"A-100", "4001234567892", "Schraube M6", "Stk", "120", "20", "5", "30", "500", "", "", "", ""}, Suche("4001234567892"))
                Assert.Equal(Mutter.Concat({"", "", "", ""}), Suche("A-200"))
                Assert.Equal(Mutter.Concat({"", "", "", ""}), Suche("Z-200"))
                Assert.Equal(Mutter.Concat({"", "", "", ""}), Suche(" ;"))
                ' A code that matches nothing sets all thirteen labels to - - - - -.
                Assert.All(Suche("4005555555555"), Sub(t) Assert.Equal("- - - - -", t))
            End Sub)
    End Sub
End Class
