''' <summary>
''' Lets the user enter server, database, user, password and server type, and stores them as
''' separate XML entries through cl_Datei. Whenever the window's visibility changes, the fields are
''' filled again from those entries. Saving builds a connection string for the chosen server type
''' and writes it next to the raw values, stopping at the first failed write. The test button saves
''' first and then gives the stored connection string back to cl_Datenbank. Closing and successful
''' saving only hide the form, so the same instance is reused.
''' </summary>
Public Class fmServereinstellungen
    ''' <summary>
    ''' Objekt zum speichern / lesen (XML-Datei)
    ''' </summary>
    Dim cl_Datei As New cl_Datei()
    ''' <summary>
    ''' Connection- & Query-Objekt
    ''' </summary>
    Dim cl_Datenbank As New cl_Datenbank()

    ''' <summary>
    ''' Fenster verlassen
    ''' </summary>
    Private Sub btnSchliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSchliessen.Click
        Hide()
    End Sub
    ''' <summary>
    ''' Verbindungsdaten speichern
    ''' </summary>
    ''' <param name="Server">Servername / IP-Adresse</param>
    ''' <param name="Datenbank">Datenbank</param>
    ''' <param name="Benutzer">Datenbankbenutzer</param>
    ''' <param name="Passwort">Passwort</param>
    ''' <param name="Servertyp">Servertyp (mssql / mysql)</param>
    ''' <returns>Boolean-Wert</returns>
    Private Function SpeichereVerbindung(ByVal Server As String, ByVal Datenbank As String, ByVal Benutzer As String, ByVal Passwort As String, ByVal Servertyp As String) As Boolean
        ' Each write runs only while all earlier ones succeeded, so the first failure skips the
        ' rest and leaves the entries already written in place.
        Dim verbOK As Boolean
        Dim connString As String = ""
        verbOK = True
        If Servertyp = "mssql" Then
            ' Example: server srv, database db, user u, password p gives
            ' Server=srv;Database=db;User ID=u;Password=p;Trusted_Connection=False; with the
            ' values inserted unchanged.
            connString = "Server=" & Server & ";Database=" & Datenbank & ";User ID=" & Benutzer & ";Password=" & Passwort & ";Trusted_Connection=False;"
            verbOK = cl_Datei.SchreibeXML("connString", connString)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Server", Server)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Datenbank", Datenbank)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Benutzer", Benutzer)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Passwort", Passwort)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("sql", Servertyp)
            ' On a failed write this branch reaches End Function, where the Boolean function
            ' returns its default False. The same happens for any other server type, such as
            ' Nothing when no radio button is checked.
            If verbOK = True Then Return True
        ElseIf Servertyp = "mysql" Then
            ' MySQL uses the keys Uid and Pwd where the mssql string uses User ID and Password.
            connString = "Server=" & Server & ";Database=" & Datenbank & ";Uid=" & Benutzer & ";Pwd=" & Passwort & ";"
            verbOK = cl_Datei.SchreibeXML("connString", connString)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Server", Server)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Datenbank", Datenbank)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Benutzer", Benutzer)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("Passwort", Passwort)
            If verbOK = True Then verbOK = cl_Datei.SchreibeXML("sql", Servertyp)
            If verbOK = True Then Return True
            Return False
        End If
    End Function
    ''' <summary>
    ''' Maps the checked radio button to the type key used both in the XML entry and by
    ''' cl_Datenbank. It returns Nothing when neither button is checked, which makes saving fail.
    ''' </summary>
    Private Function ErmittleServertyp() As String
        If rbMSSQL.Checked = True Then
            Return "mssql"
        ElseIf rbMySQL.Checked = True Then
            Return "mysql"
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Verbindung speichern
    ''' </summary>
    Private Sub btnSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSpeichern.Click
        If SpeichereVerbindung(txtServername.Text, txtDatenbankname.Text, txtBenutzername.Text, txtPasswort.Text, ErmittleServertyp()) = False Then
            MsgBox("Speichern fehlgeschlagen!" & vbCr & "Ein Fehlerprotokoll wurde erstellt.", MsgBoxStyle.Critical, "Fehler")
        Else
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' XML-Datei auslesen
    ''' </summary>
    Private Sub fmServereinstellungen_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        ' Runs on both showing and hiding, so reopening the form drops unsaved edits and reloads
        ' the stored values. Any exception ends loading without a message and keeps the fields set
        ' before it.
        Try
            txtServername.Text = cl_Datei.LeseXML("Server")
            txtDatenbankname.Text = cl_Datei.LeseXML("Datenbank")
            txtBenutzername.Text = cl_Datei.LeseXML("Benutzer")
            txtPasswort.Text = cl_Datei.LeseXML("Passwort")
            ' A stored type other than mssql or mysql leaves both radio buttons as they were.
            If cl_Datei.LeseXML("sql") = "mssql" Then
                rbMSSQL.Checked = True
            ElseIf cl_Datei.LeseXML("sql") = "mysql" Then
                rbMySQL.Checked = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SQL-Verbindung testen
    ''' </summary>
    Private Sub btnTestverbindung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestverbindung.Click
        ' Saving first makes the string read back below the one built from the current inputs. If
        ' saving fails, no test is made.
        If SpeichereVerbindung(txtServername.Text, txtDatenbankname.Text, txtBenutzername.Text, txtPasswort.Text, ErmittleServertyp()) = False Then
            MsgBox("Speichern fehlgeschlagen!" & vbCr & "Ein Fehlerprotokoll wurde erstellt.", MsgBoxStyle.Critical, "Fehler")
            Exit Sub
        End If
        ' The server type is read again from the radio buttons, which match the type just saved.
        If cl_Datenbank.SQLConnection(cl_Datei.LeseXML("connString"), ErmittleServertyp()) = False Then
            MsgBox("Keine Verbindung zur Datenbank!", MsgBoxStyle.Exclamation)
        Else
            MsgBox("Testverbindung erfolgreich!", MsgBoxStyle.Information)
        End If
    End Sub

End Class
