''' <summary>
''' Tests cl_Datenbank against the per-test database, and the MySQL date and time conversions of
''' cl_String.
''' </summary>
Public Class DatenbankTests
    <Fact>
    Public Sub SQLCommando_schreibt_was_GetDataSet_liest()
        Umgebung.Lauf(
            Sub(u)
                Dim Datenbank As New ElmeRa.cl_Datenbank()
                Assert.True(Datenbank.SQLCommando("UPDATE Artikel SET Bezeichnung = NULL WHERE Artikel = 11;"))
                Dim ds As DataSet = Datenbank.GetDataSet("SELECT ISNULL(Bezeichnung, 'leer') FROM Artikel WHERE Artikel = 11;")
                ' GetDataSet places its result in a table named table, and the update written by
                ' SQLCommando is visible to it.
                Assert.Equal("leer", ds.Tables("table").Rows(0).Item(0))
            End Sub)
    End Sub

    <Fact>
    Public Sub Fehlerhafte_Anweisung_wird_gemeldet()
        Umgebung.Lauf(
            Sub(u)
                Dim Datenbank As New ElmeRa.cl_Datenbank()
                ' A failing statement makes SQLCommando return False and GetDataSet Nothing, each
                ' showing one message that begins with the method's name.
                Assert.False(Datenbank.SQLCommando("UPDATE Unbekannt SET x = 1;"))
                Assert.Null(Datenbank.GetDataSet("SELECT x FROM Unbekannt;"))
                Assert.Equal(2, u.Meldungen.Count)
                Assert.StartsWith("SQLCommando", u.Meldungen(0))
                Assert.StartsWith("GetDataSet", u.Meldungen(1))
            End Sub)
    End Sub

    <Fact>
    Public Sub Datum_und_Zeit_in_MySQL_Form()
        Dim Text As New ElmeRa.cl_String()
        ' Day.month.two-digit-year becomes year-month-day with 26 read as 2026; a time alone gets
        ' the date part 0000-00-00.
        Assert.Equal("2026-12-24 18:30:05", Text.MySQL_DateTime("24.12.26 18:30:05"))
        Assert.Equal("2026-12-24", Text.MySQL_Date("24.12.26"))
        Assert.Equal("0000-00-00 18:30:05", Text.MySQL_Time("18:30:05"))
    End Sub
End Class
