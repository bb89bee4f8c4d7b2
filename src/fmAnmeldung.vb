''' <summary>
''' Login form that accepts either an employee name picked from the combo box plus a password, or a
''' scanned badge string typed into the password field and confirmed with Enter. Both paths set
''' boAngemeldet, save the login name under "letzterBenutzer" through cl_Datei and then call
''' BearbeitungFortsetzen. That method decides whether Export.csv beside the executable is deleted
''' before fmArtikel opens. Activated fills the name list from cl_Datenbank once and preselects the
''' last saved user.
''' </summary>
Public Class fmAnmeldung

    ''' <summary>
    ''' Public flag; if it is already True on the first activation, the form skips the name list and
    ''' opens fmArtikel directly.
    ''' </summary>
    Public boAngemeldet As Boolean
    ''' <summary>
    ''' Cleared on the first activation in either branch, so the combo box is filled only once and
    ''' not duplicated on later activations.
    ''' </summary>
    Private boZeigeAnmeldung As Boolean = True

    Private cl_Datei As New cl_Datei
    Private cl_Datenbank As New cl_Datenbank

    Private Sub btnSchliessen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchliessen.Click
        Me.Hide()
    End Sub

    Private Sub btAnmelden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btAnmelden.Click

        ' Once logged in, the button does nothing.
        If boAngemeldet = False Then
            'Anmelden.

            If Me.cbAnmeldename.SelectedItem IsNot Nothing AndAlso Me.cl_Datenbank.HoleMitarbeiterID(Me.cbAnmeldename.SelectedItem.ToString, Me.txtPasswort.Text) <> 0 Then
                'Anmeldung Ok
                boAngemeldet = True

                ' A failed save only shows a message; the login still counts and continues.
                If Me.cl_Datei.SchreibeXML("letzterBenutzer", Me.cbAnmeldename.SelectedItem.ToString) = False Then
                    MessageBox.Show("Anmeldename konnte nicht gespeichert werden!", "SchreibeXML()")
                End If

                'Fragen wegen letzte Bearbeitung fortsetzen
                Call BearbeitungFortsetzen()

            Else
                'Falsche Anmeldeangaben
                boAngemeldet = False
                MessageBox.Show("Falsche Eingabe!", "Anmeldung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
            End If
        End If
        
    End Sub

    Private Sub txtPasswort_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPasswort.KeyPress

        Dim strVersion As String = Me.cl_Datei.LeseXML("Version")

        If e.KeyChar = Chr(Keys.Enter) Then

            ' Both markers must occur, compared in lower case; any other Enter press resets the
            ' login flag without a message.
            If InStr(Me.txtPasswort.Text.ToLower, "login") > 0 And InStr(Me.txtPasswort.Text.ToLower, "userid") > 0 Then
                'Anmeldung per Barcode

                Dim strCode() As String

                ' Example: "00login00userid4711" becomes "login;4711" from PruefeBarcode, so
                ' strCode(1) is "4711", the employee number used in the query.
                strCode = PruefeBarcode(Me.txtPasswort.Text.ToLower).Split(";")

                'Anmeldename holen.
                Dim dtMitarbeiter As DataTable = Me.cl_Datenbank.GetDataSet("SELECT Anmeldename FROM Mitarbeiter WHERE Mandant = " & Me.cl_Datei.LeseXML("Mandant") & " AND Mitarbeiter = '" & strCode(1).Replace("\", "\\").Replace("'", "''") & "' AND Art < 200;").Tables(0)

                ' No matching employee with Art below 200 means the badge is rejected.
                If dtMitarbeiter.Rows.Count = 0 Then
                    'Kein Mitarbeiter zum Ausweis
                    boAngemeldet = False
                    MessageBox.Show("Falsche Eingabe!", "Anmeldung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End If

                ' Saves the login name from the table rather than the scanned number, so the next
                ' activation can preselect it.
                Me.cl_Datei.SchreibeXML("letzterBenutzer", dtMitarbeiter.Rows(0).Item(0).ToString)

                boAngemeldet = True

                'Fragen wegen letzte Bearbeitung fortsetzen
                Call BearbeitungFortsetzen()
            Else
                'Nicht angemeldet.
                boAngemeldet = False
            End If
        End If

    End Sub

    Private Sub fmAnmeldung_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' The password is cleared on every activation, including returns to this form.
        Me.txtPasswort.Text = ""

        If boZeigeAnmeldung = True Then

            If boAngemeldet = False Then

                boZeigeAnmeldung = False

                Dim strBenutzer As String = Me.cl_Datei.LeseXML("letzterBenutzer").Trim
                Dim dsMitarbeiter As DataSet

                dsMitarbeiter = Me.cl_Datenbank.HoleMitarbeiter

                ' Column 1 of the first table from HoleMitarbeiter supplies the displayed login
                ' names.
                For Each drMitarbeiter As DataRow In dsMitarbeiter.Tables(0).Rows
                    'Combobox füllen
                    cbAnmeldename.Items.Add(drMitarbeiter.Item(1).ToString)
                Next

                ' An empty saved name leaves the selection empty and focus unchanged.
                If strBenutzer <> "" Then
                    cbAnmeldename.SelectedItem = strBenutzer
                    txtPasswort.Focus()
                End If

            Else

                boZeigeAnmeldung = False

                'Anmeldung wurde bereits vorher durchgeführt.
                fmArtikel.Show()
            End If

        End If

    End Sub

    Private Function PruefeBarcode(ByVal strBarcode As String) As String

        Dim strCode() As String
        Dim strAnmeldename As String

        ' Limit 2 splits only at the first "userid"; any later occurrences are stripped from the
        ' remainder below.
        strCode = strBarcode.Split(New String() {"userid"}, 2, StringSplitOptions.None)

        ' All "00" pairs are removed from the part before "userid"; the caller only uses the part
        ' after it.
        strAnmeldename = strCode(0).Replace("00", "")

        strCode(1) = strCode(1).Replace("userid", "")

        Return strAnmeldename & ";" & strCode(1)
    End Function

    Private Sub BearbeitungFortsetzen()

        ' Demo mode always discards the previous export without asking.
        If fmStart.boDemo = True Then
            Call PruefeDatei()
            fmArtikel.Show()
            Exit Sub
        End If

        Dim dlgErgebnis As DialogResult

        dlgErgebnis = MessageBox.Show("Möchten Sie die letzte Bearbeitung fortsetzen?", "Bearbeitung fortsetzen?", _
                                         MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        ' Yes keeps the existing Export.csv; No deletes it first.
        If dlgErgebnis = Windows.Forms.DialogResult.Yes Then
            fmArtikel.Show()
        Else
            Call PruefeDatei()
            fmArtikel.Show()
        End If
    End Sub

    Public Sub PruefeDatei()

        Dim strExportPfad As String
        Dim strDatei As String

        ' Export.csv is expected in the folder of the running assembly.
        strExportPfad = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
        strDatei = strExportPfad & "\Export.csv"

        If System.IO.File.Exists(strDatei) Then
            System.IO.File.Delete(strDatei)
        End If

    End Sub


End Class
