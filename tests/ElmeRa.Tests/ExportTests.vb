''' <summary>
''' Checks how logging in treats an existing Export.csv: the demo version discards it and keeps only
''' the latest saved line, while the full version asks whether to continue and either appends to the
''' old content or starts over.
''' </summary>
Public Class ExportTests
    ''' <summary>
    ''' Saves one capture of the given scan with quantity 1 via the Speichern button.
    ''' </summary>
    Private Shared Sub Erfasse(ByVal u As Umgebung, ByVal Scan As String)
        u.Forms.fmArtikel.txtEANNummer.Text = Scan
        u.Forms.fmArtikel.txtEingabe1.Text = "1"
        u.Forms.fmArtikel.btnSpeichern.PerformClick()
    End Sub

    <Fact>
    Public Sub Demo_behaelt_nur_letzten_Eintrag()
        Umgebung.Lauf(
            Sub(u)
                IO.File.WriteAllText(IO.Path.Combine(Umgebung.Ordner, "Export.csv"), "alt;1;;;" & vbCrLf)
                u.Anmelden("meier", "geheim")
                ' In demo mode the login has already removed the old file.
                Assert.Null(Umgebung.Export())
                Erfasse(u, "A-100")
                Erfasse(u, "A-200")
                Assert.Equal("A-200;1;;;" & vbLf, Umgebung.Export())
            End Sub)
    End Sub

    <Theory>
    <InlineData("Yes", "alt;1;;;" & vbLf & "A-100;1;;;" & vbLf & "A-200;1;;;" & vbLf)>
    <InlineData("No", "A-100;1;;;" & vbLf & "A-200;1;;;" & vbLf)>
    Public Sub Vollversion_setzt_letzte_Bearbeitung_fort_oder_beginnt_neu(ByVal Antwort As String, ByVal Inhalt As String)
        Umgebung.Lauf(
            Sub(u)
                u.Forms.fmStart.boDemo = False
                IO.File.WriteAllText(IO.Path.Combine(Umgebung.Ordner, "Export.csv"), "alt;1;;;" & vbCrLf)
                ' Yes keeps the old line and appends to it, No starts a new file; the old CRLF
                ' reads back as LF through Export.
                u.Antworten.Enqueue(Antwort)
                u.Anmelden("meier", "geheim")
                Assert.Equal("Möchten Sie die letzte Bearbeitung fortsetzen?", u.Meldungen.Single())
                Erfasse(u, "A-100")
                Erfasse(u, "A-200")
                Assert.Equal(Inhalt, Umgebung.Export())
            End Sub)
    End Sub
End Class
