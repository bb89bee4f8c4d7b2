Imports System.IO
''' <summary>
''' Form for scanning or typing an article code, showing that article's stock data from the
''' database, and appending the code plus one to three user-entered values as a line to a CSV file
''' next to the executable.
''' </summary>
Public Class fmArtikel
    Inherits System.Windows.Forms.Form


    Dim cl_Datei As New cl_Datei
    Dim cl_Datenbank As New cl_Datenbank
    Dim dtArtikel As New DataTable
    Dim dtArtikelEigen As New DataTable

    ''' <summary>
    ''' Folder of the running assembly, so the export file always sits beside the program regardless
    ''' of the working directory.
    ''' </summary>
    Dim strPfad As String = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    ''' <summary>
    ''' Every save appends to this file; there is no header row and nothing is ever truncated.
    ''' </summary>
    Dim strFile As String = strPfad + "\Export.csv"
    ''' <summary>
    ''' Shared by all SpeichereDaten overloads; each save creates a new append-mode writer and
    ''' closes it right after one line.
    ''' </summary>
    Dim FileWriter As StreamWriter

    ''' <summary>
    ''' Runs on every activation and is also called by the rename buttons, so changed settings take
    ''' effect without reopening the form.
    ''' </summary>
    Private Sub fmArtikel_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim intEingabefelder As Integer
        Dim intZeit As Integer = 0
        Try
            ' Any read or conversion failure falls back to 800 ms.
            intZeit = CInt(cl_Datei.LeseXML("Zeit"))
        Catch ex As Exception
            intZeit = 800
        End Try
        ' Out-of-range values are replaced as well, e.g. 150 or 20000 become 800, while 5000 is
        ' kept.
        If intZeit < 200 Or intZeit > 10000 Then
            intZeit = 800
        End If

        tmEingabe.Interval = intZeit

        ' Not inside a Try, so an unreadable value raises here; a number other than 1, 2 or 3
        ' leaves all visibility settings as they were.
        intEingabefelder = CInt(cl_Datei.LeseXML("Eingabefelder"))
        ' The three branches differ only in how many label/textbox/button triples are shown; all
        ' three label texts are loaded in each case.
        If intEingabefelder = 1 Then
            lblEingabe1.Text = cl_Datei.LeseXML("Eingabebox1")
            lblEingabe2.Text = cl_Datei.LeseXML("Eingabebox2")
            lblEingabe3.Text = cl_Datei.LeseXML("Eingabebox3")
            lblEingabe1.Visible = True
            lblEingabe2.Visible = False
            lblEingabe3.Visible = False
            txtEingabe1.Visible = True
            txtEingabe2.Visible = False
            txtEingabe3.Visible = False
            btnEingabe1Aendern.Visible = True
            btnEingabe2Aendern.Visible = False
            btnEingabe3Aendern.Visible = False
        ElseIf intEingabefelder = 2 Then
            lblEingabe1.Text = cl_Datei.LeseXML("Eingabebox1")
            lblEingabe2.Text = cl_Datei.LeseXML("Eingabebox2")
            lblEingabe3.Text = cl_Datei.LeseXML("Eingabebox3")
            lblEingabe1.Visible = True
            lblEingabe2.Visible = True
            lblEingabe3.Visible = False
            txtEingabe1.Visible = True
            txtEingabe2.Visible = True
            txtEingabe3.Visible = False
            btnEingabe1Aendern.Visible = True
            btnEingabe2Aendern.Visible = True
            btnEingabe3Aendern.Visible = False
        ElseIf intEingabefelder = 3 Then
            lblEingabe1.Text = cl_Datei.LeseXML("Eingabebox1")
            lblEingabe2.Text = cl_Datei.LeseXML("Eingabebox2")
            lblEingabe3.Text = cl_Datei.LeseXML("Eingabebox3")
            lblEingabe1.Visible = True
            lblEingabe2.Visible = True
            lblEingabe3.Visible = True
            txtEingabe1.Visible = True
            txtEingabe2.Visible = True
            txtEingabe3.Visible = True
            btnEingabe1Aendern.Visible = True
            btnEingabe2Aendern.Visible = True
            btnEingabe3Aendern.Visible = True
        End If
    End Sub

    Private Sub btnSuchen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuchen.Click
        ' Input made only of spaces and semicolons is ignored, so no lookup runs for it.
        If txtEANNummer.Text.Trim.Replace(";", "") <> "" Then
            HoleDaten(txtEANNummer.Text)
        End If
        txtEingabe1.Focus()
    End Sub

    ''' <summary>
    ''' Restarting the timer on each keystroke delays the lookup until typing pauses; with an 800 ms
    ''' interval, a scanner burst of 13 digits triggers one lookup 800 ms after the last digit.
    ''' </summary>
    Private Sub txtEANNummer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEANNummer.TextChanged
        tmEingabe.Enabled = False
        tmEingabe.Enabled = True
    End Sub

    ''' <summary>
    ''' Looks up one article by code and fills the labels; any failure, including no matching row,
    ''' lands in the Catch and shows dashes everywhere.
    ''' </summary>
    Private Sub HoleDaten(ByVal strEANNummer As String)
        Try
            ' Reset so a previous lookup's Artikel_Eig row cannot be shown for this code.
            dtArtikelEigen = New DataTable
            ' Doubling single quotes keeps the code inside the quoted SQL string literal.
            strEANNummer = strEANNummer.Replace("'", "''")
            If cl_Datei.LeseXML("sql") = "mysql" Then
                ' Only the MySQL branch also doubles backslashes, since MySQL treats them as
                ' escape characters inside string literals.
                strEANNummer = strEANNummer.Replace("\", "\\")
                ' The code is matched against three columns, so an EAN, an article number or an
                ' additional number all find the article; IFNULL turns missing values into 0.
                dtArtikel = cl_Datenbank.GetDataSet("SELECT IFNULL(Artikelnummer,0), IFNULL(EANNummer,0), IFNULL(Bezeichnung,0), IFNULL(Einheit,0), IFNULL(Bestand,0), IFNULL(Mindestbestand,0), IFNULL(Reserviert,0), IFNULL(Bestellt,0), IFNULL(Maximalbestand,0) FROM Artikel WHERE Mandant = " & cl_Datei.LeseXML("Mandant") & " AND (EANNummer = '" & strEANNummer & "' OR Artikelnummer = '" & strEANNummer & "' OR Zusatznummer = '" & strEANNummer & "');").Tables(0)
                ' Fallback: the code is looked up in Artikel_Eig by EAN, and the Artikel value
                ' found there is used to fetch the main article row.
                If dtArtikel.Rows.Count = 0 Then
                    dtArtikelEigen = cl_Datenbank.GetDataSet("SELECT IFNULL(Artikel,0), IFNULL(Eigen1,0), IFNULL(Eigen2,0), IFNULL(Eigen3,0), IFNULL(Eigen4,0) FROM Artikel_Eig WHERE EAN = '" & strEANNummer & "';").Tables(0)
                    ' If Artikel_Eig has no row for the code, Rows(0) on the next line throws and
                    ' the Catch shows dashes.
                    dtArtikel = cl_Datenbank.GetDataSet("SELECT IFNULL(Artikel,0) FROM Artikel_Eig WHERE EAN = '" & strEANNummer & "';").Tables(0)
                    dtArtikel = cl_Datenbank.GetDataSet("SELECT IFNULL(Artikelnummer,0), IFNULL(EANNummer,0), IFNULL(Bezeichnung,0), IFNULL(Einheit,0), IFNULL(Bestand,0), IFNULL(Mindestbestand,0), IFNULL(Reserviert,0), IFNULL(Bestellt,0), IFNULL(Maximalbestand,0) FROM Artikel WHERE Mandant = " & cl_Datei.LeseXML("Mandant") & " AND Artikel = '" & dtArtikel.Rows(0).Item(0).ToString & "';").Tables(0)
                End If
            ElseIf cl_Datei.LeseXML("sql") = "mssql" Then
                ' Same three-column match as the MySQL branch, using ISNULL instead of IFNULL.
                dtArtikel = cl_Datenbank.GetDataSet("SELECT ISNULL(Artikelnummer,0), ISNULL(EANNummer,0), ISNULL(Bezeichnung,0), ISNULL(Einheit,0), ISNULL(Bestand,0), ISNULL(Mindestbestand,0), ISNULL(Reserviert,0), ISNULL(Bestellt,0), ISNULL(Maximalbestand,0) FROM Artikel WHERE Mandant = " & cl_Datei.LeseXML("Mandant") & " AND (EANNummer = '" & strEANNummer & "' OR Artikelnummer = '" & strEANNummer & "' OR Zusatznummer = '" & strEANNummer & "');").Tables(0)
                If dtArtikel.Rows.Count = 0 Then
                    dtArtikelEigen = cl_Datenbank.GetDataSet("SELECT ISNULL(Artikel,0), ISNULL(Eigen1,0), ISNULL(Eigen2,0), ISNULL(Eigen3,0), ISNULL(Eigen4,0) FROM Artikel_Eig WHERE EAN = '" & strEANNummer & "';").Tables(0)
                    dtArtikel = cl_Datenbank.GetDataSet("SELECT ISNULL(Artikel,0) FROM Artikel_Eig WHERE EAN = '" & strEANNummer & "';").Tables(0)
                    dtArtikel = cl_Datenbank.GetDataSet("SELECT ISNULL(Artikelnummer,0), ISNULL(EANNummer,0), ISNULL(Bezeichnung,0), ISNULL(Einheit,0), ISNULL(Bestand,0), ISNULL(Mindestbestand,0), ISNULL(Reserviert,0), ISNULL(Bestellt,0), ISNULL(Maximalbestand,0) FROM Artikel WHERE Mandant = " & cl_Datei.LeseXML("Mandant") & " AND Artikel = '" & dtArtikel.Rows(0).Item(0).ToString & "';").Tables(0)
                End If
            End If

            ' Column positions follow the SELECT order: 0 Artikelnummer through 8 Maximalbestand;
            ' Bestellt is index 7 and Reserviert index 6.
            lblArtikelnummer.Text = dtArtikel.Rows(0).Item(0).ToString
            lblEANNummer.Text = dtArtikel.Rows(0).Item(1).ToString
            lblBezeichnung.Text = dtArtikel.Rows(0).Item(2).ToString
            lblEinheit.Text = dtArtikel.Rows(0).Item(3).ToString
            lblBestand.Text = dtArtikel.Rows(0).Item(4).ToString
            lblMindestbestand.Text = dtArtikel.Rows(0).Item(5).ToString
            lblBestellt.Text = dtArtikel.Rows(0).Item(7).ToString
            lblReserviert.Text = dtArtikel.Rows(0).Item(6).ToString
            lblMaximalbestand.Text = dtArtikel.Rows(0).Item(8).ToString
            ' Only the fallback path fills dtArtikelEigen, so a direct match in Artikel shows
            ' empty Eigen labels.
            If dtArtikelEigen.Rows.Count > 0 Then
                lblEigen1.Text = dtArtikelEigen.Rows(0).Item(1).ToString
                lblEigen2.Text = dtArtikelEigen.Rows(0).Item(2).ToString
                lblEigen3.Text = dtArtikelEigen.Rows(0).Item(3).ToString
                lblEigen4.Text = dtArtikelEigen.Rows(0).Item(4).ToString
            Else
                lblEigen1.Text = ""
                lblEigen2.Text = ""
                lblEigen3.Text = ""
                lblEigen4.Text = ""
            End If
        Catch ex As Exception
            lblArtikelnummer.Text = "- - - - -"
            lblEANNummer.Text = "- - - - -"
            lblBezeichnung.Text = "- - - - -"
            lblEinheit.Text = "- - - - -"
            lblBestand.Text = "- - - - -"
            lblMindestbestand.Text = "- - - - -"
            lblBestellt.Text = "- - - - -"
            lblReserviert.Text = "- - - - -"
            lblMaximalbestand.Text = "- - - - -"
            lblEigen1.Text = "- - - - -"
            lblEigen2.Text = "- - - - -"
            lblEigen3.Text = "- - - - -"
            lblEigen4.Text = "- - - - -"
        End Try
    End Sub

    Private Sub btnSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchliessen.Click
        ' Box 1 is trimmed before the check, boxes 2 and 3 are not, so a box 2 or 3 holding only
        ' spaces still counts as unsaved data.
        If txtEingabe1.Text.Trim <> "" Or txtEingabe2.Text <> "" Or txtEingabe3.Text <> "" Then
            If MessageBox.Show("Daten wurden nicht gespeichert! Wirklich schließen?", "Schließen", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = System.Windows.Forms.DialogResult.Yes Then
                ' Hides the login form along with this one.
                fmAnmeldung.Hide()
                Me.Hide()
            End If
        Else
            fmAnmeldung.Hide()
            Me.Hide()
        End If
    End Sub

    Private Sub txtEingabe1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEingabe1.KeyUp
        ' Enter moves focus to the next visible box; on the last visible box it saves and clears,
        ' so a 1-box setup saves on Enter in box 1.
        If e.KeyData = Keys.Enter Then
            If txtEingabe2.Visible = True Then
                txtEingabe2.Focus()
            Else
                SpeichereDaten(txtEANNummer.Text, txtEingabe1.Text)
                FelderRuecksetzen()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reached only when box 2 is visible; saves two values if box 3 is hidden.
    ''' </summary>
    Private Sub txtEingabe2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEingabe2.KeyUp
        If e.KeyData = Keys.Enter Then
            If txtEingabe3.Visible = True Then
                txtEingabe3.Focus()
            Else
                SpeichereDaten(txtEANNummer.Text, txtEingabe1.Text, txtEingabe2.Text)
                FelderRuecksetzen()
            End If
        End If
    End Sub

    Private Sub txtEingabe3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtEingabe3.KeyUp
        If e.KeyData = Keys.Enter Then
            SpeichereDaten(txtEANNummer.Text, txtEingabe1.Text, txtEingabe2.Text, txtEingabe3.Text)
            FelderRuecksetzen()
        End If
    End Sub

    ''' <summary>
    ''' Fires after the input pause; disabling first makes it run once per pause rather than
    ''' repeatedly.
    ''' </summary>
    Private Sub tmEingabe_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmEingabe.Tick
        tmEingabe.Enabled = False
        Try
            If txtEANNummer.Text.Trim.Replace(";", "") <> "" Then
                HoleDaten(txtEANNummer.Text)
                txtEingabe1.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes one line: each value followed by a semicolon, e.g. scan 4001234 and input 5 give
    ''' "4001234;5;".
    ''' </summary>
    Private Sub SpeichereDaten(ByVal strScan As String, ByVal strEingabe1 As String)
        Try
            ' In demo mode PruefeDatei runs first; here it is inside the Try, so its exceptions
            ' are shown in a message box.
            If fmStart.boDemo Then
                fmAnmeldung.PruefeDatei()
            End If
            ' Values are written as typed; a semicolon inside an input ends up as an extra
            ' separator in the line.
            Dim strSpeichern As String = strScan & ";" & strEingabe1 & ";"
            FileWriter = New StreamWriter(strFile, True)
            FileWriter.WriteLine(strSpeichern)
            FileWriter.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SpeichereDaten(ByVal strScan As String, ByVal strEingabe1 As String, ByVal strEingabe2 As String)
        ' In the two- and three-value overloads this call is outside the Try, so an exception from
        ' it is not caught here.
        If fmStart.boDemo Then
            fmAnmeldung.PruefeDatei()
        End If
        Try
            Dim strSpeichern As String = strScan & ";" & strEingabe1 & ";" & strEingabe2 & ";"
            FileWriter = New StreamWriter(strFile, True)
            FileWriter.WriteLine(strSpeichern)
            FileWriter.Close()
            FileWriter = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub SpeichereDaten(ByVal strScan As String, ByVal strEingabe1 As String, ByVal strEingabe2 As String, ByVal strEingabe3 As String)
        If fmStart.boDemo Then
            fmAnmeldung.PruefeDatei()
        End If
        Try
            ' With three values the line has four fields, e.g. "4001234;5;A;B;".
            Dim strSpeichern As String = strScan & ";" & strEingabe1 & ";" & strEingabe2 & ";" & strEingabe3 & ";"
            FileWriter = New StreamWriter(strFile, True)
            FileWriter.WriteLine(strSpeichern)
            FileWriter.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the inputs and main article labels and returns focus to the code box for the next
    ''' scan; the Eigen labels are left until the next lookup overwrites them.
    ''' </summary>
    Public Sub FelderRuecksetzen()
        ' Clearing the code box fires TextChanged and restarts the timer, but the tick skips the
        ' lookup because the text is empty.
        txtEANNummer.Text = ""
        txtEingabe1.Text = ""
        txtEingabe2.Text = ""
        txtEingabe3.Text = ""
        lblArtikelnummer.Text = ""
        lblBestand.Text = ""
        lblBezeichnung.Text = ""
        lblEANNummer.Text = ""
        lblEinheit.Text = ""
        lblMindestbestand.Text = ""
        lblBestellt.Text = ""
        lblReserviert.Text = ""
        lblMaximalbestand.Text = ""
        txtEANNummer.Focus()
    End Sub

    Private Sub fmArtikel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtEANNummer.Focus()
    End Sub

    Private Sub btnEingabe1Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEingabe1Aendern.Click
        Dim strLabel As String
        ' InputBox returns an empty string on Cancel, so cancelling keeps the stored name.
        strLabel = InputBox("Name für Eingabefeld 1: ", "Bezeichnung ändern")
        If strLabel <> "" Then
            cl_Datei.SchreibeXML("Eingabebox1", strLabel)
        End If
        ' Re-applies the settings so the new label text appears at once.
        fmArtikel_Activated(sender, e)
    End Sub

    Private Sub btnEingabe2Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEingabe2Aendern.Click
        Dim strLabel As String
        strLabel = InputBox("Name für Eingabefeld 2: ", "Bezeichnung ändern")
        If strLabel <> "" Then
            cl_Datei.SchreibeXML("Eingabebox2", strLabel)
        End If
        fmArtikel_Activated(sender, e)
    End Sub

    Private Sub btnEingabe3Aendern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEingabe3Aendern.Click
        Dim strLabel As String
        strLabel = InputBox("Name für Eingabefeld 3: ", "Bezeichnung ändern")
        If strLabel <> "" Then
            cl_Datei.SchreibeXML("Eingabebox3", strLabel)
        End If
        fmArtikel_Activated(sender, e)
    End Sub

    ''' <summary>
    ''' Always uses the four-value overload whatever the visible box count, so with one box the line
    ''' is e.g. "4001234;5;;;".
    ''' </summary>
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        SpeichereDaten(txtEANNummer.Text, txtEingabe1.Text, txtEingabe2.Text, txtEingabe3.Text)
        FelderRuecksetzen()
    End Sub
End Class
