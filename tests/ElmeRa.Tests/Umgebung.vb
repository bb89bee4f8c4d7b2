Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports MySqlConnector

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Jeder Test: eigene Datenbank mit Schema und Beispielzeilen, eigene Einstellungen.xml neben der exe,
''' eigener Thread (eigene Standardformulare) und ein Zeitgeber, der jede Meldung und InputBox beantwortet.
''' </summary>
Friend Class Umgebung
    ''' <summary>
    ''' Server connection without a database, used only to create, fill and drop the per-test
    ''' database.
    ''' </summary>
    Private Const Verbindung As String = "Server=localhost;Uid=elmera;Pwd=elmera;"
    Public Shared ReadOnly Ordner As String = Path.GetDirectoryName(GetType(ElmeRa.fmStart).Assembly.Location)
    ''' <summary>
    ''' elmera_ plus the first 12 hex digits of a new GUID, so each run gets its own database.
    ''' </summary>
    Public ReadOnly Datenbank As String = "elmera_" & Guid.NewGuid().ToString("N").Substring(0, 12)
    ''' <summary>
    ''' One answer is taken per dialog, in order; when the queue is empty, OK is pressed.
    ''' </summary>
    Public ReadOnly Antworten As New Queue(Of String)
    Public ReadOnly Meldungen As New List(Of String)

    Public ReadOnly Property Forms As ElmeRa.My.MyProject.MyForms
        Get
            Return ElmeRa.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' The database and settings are prepared before the test thread starts, and the database is
    ''' dropped after the thread ends whether or not the test failed; only then is a captured
    ''' exception rethrown, keeping its original stack trace.
    ''' </summary>
    Public Shared Sub Lauf(ByVal Test As Action(Of Umgebung), ByVal ParamArray Einstellungen() As String)
        Dim u As New Umgebung()
        Ausfuehren("CREATE DATABASE " & u.Datenbank)
        ' Schema and sample data run as one multi-statement batch after USE selects the new
        ' database.
        Ausfuehren("USE " & u.Datenbank & ";" & File.ReadAllText(Path.Combine(Ordner, "schema.sql")) & File.ReadAllText(Path.Combine(Ordner, "beispieldaten.sql")))
        File.Copy(Path.Combine(Ordner, "Vorlage", "Einstellungen.xml"), Path.Combine(Ordner, "Einstellungen.xml"), True)
        File.Delete(Path.Combine(Ordner, "Export.csv"))
        Dim Datei As New ElmeRa.cl_Datei()
        ' Written after the template copy, so the application connects to this run's database.
        Datei.SchreibeXML("connString", "Server=localhost;Database=" & u.Datenbank & ";Uid=elmera;Pwd=elmera;")
        For Each Einstellung As String In Einstellungen
            ' Each argument is split at its first =, so a value may itself contain one:
            ' connString=a=b stores a=b under connString.
            Datei.SchreibeXML(Einstellung.Split("="c)(0), Einstellung.Substring(Einstellung.IndexOf("="c) + 1))
        Next
        Dim Fehler As ExceptionDispatchInfo = Nothing
        Dim Ablauf As New Thread(
            Sub()
                Dim tmAntwort As System.Windows.Forms.Timer = Nothing
                Try
                    ' A Forms timer ticks only on this thread's message loop, which runs inside a
                    ' modal dialog or during Warte, so dialogs opened by the test get answered.
                    tmAntwort = New System.Windows.Forms.Timer With {.Interval = 50}
                    AddHandler tmAntwort.Tick, AddressOf u.Beantworte
                    tmAntwort.Start()
                    Test(u)
                Catch ex As Exception
                    Fehler = ExceptionDispatchInfo.Capture(ex)
                Finally
                    tmAntwort?.Dispose()
                    ' Copied with ToList because disposing removes forms from OpenForms during the
                    ' loop.
                    For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
                        fm.Dispose()
                    Next
                End Try
            End Sub)
        Ablauf.SetApartmentState(ApartmentState.STA)
        Ablauf.Start()
        Ablauf.Join()
        Ausfuehren("DROP DATABASE " & u.Datenbank)
        If Fehler IsNot Nothing Then Fehler.Throw()
    End Sub

    Private Shared Sub Ausfuehren(ByVal Sql As String)
        Using Conn As New MySqlConnection(Verbindung)
            Conn.Open()
            Call New MySqlCommand(Sql, Conn).ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>Beantwortet das offene Dialogfenster: Knopf der nächsten Antwort, bei einer InputBox deren Text und OK.</summary>
    Private Sub Beantworte(ByVal sender As Object, ByVal e As EventArgs)
        For Each fm As Form In Application.OpenForms.Cast(Of Form).ToList()
            ' Only visible modal forms count as dialogs, and each one found consumes one answer.
            If Not fm.Modal OrElse Not fm.Visible Then Continue For
            Dim Antwort As String = If(Antworten.Count > 0, Antworten.Dequeue(), "OK")
            Dim Text As FieldInfo = fm.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' If the form's type has a private msgbox_text field, its value is the message;
            ' otherwise the first label's text is used, and a form without a label throws here.
            Meldungen.Add(If(Text Is Nothing, fm.Controls.OfType(Of Label)().First().Text, CStr(Text.GetValue(fm))))
            Dim Eingabe As TextBox = fm.Controls.OfType(Of TextBox)().FirstOrDefault()
            ' For an InputBox the answer goes into the text box and OK is pressed instead.
            If Eingabe IsNot Nothing Then
                Eingabe.Text = Antwort
                Antwort = "OK"
            End If
            Dim Knoepfe = fm.Controls.OfType(Of Button)()
            ' Button texts are compared without &, so &Yes matches Yes; if none matches, the first
            ' button is clicked.
            Call If(Knoepfe.FirstOrDefault(Function(b) b.Text.Replace("&", "") = Antwort), Knoepfe.First()).PerformClick()
        Next
    End Sub

    Public Function ZeigeAnmeldung() As ElmeRa.fmAnmeldung
        Dim fm = Forms.fmAnmeldung
        fm.Show()
        Warte(Function() fm.cbAnmeldename.Items.Count > 0)
        Return fm
    End Function

    Public Sub Anmelden(ByVal Name As String, ByVal Passwort As String)
        Dim fm = ZeigeAnmeldung()
        fm.cbAnmeldename.SelectedItem = Name
        fm.txtPasswort.Text = Passwort
        fm.btAnmelden.PerformClick()
    End Sub

    ''' <summary>
    ''' Checks the condition every 10 ms, pumping messages with DoEvents so form events and the
    ''' answer timer run; after 15 seconds it throws TimeoutException.
    ''' </summary>
    Public Shared Sub Warte(ByVal Bedingung As Func(Of Boolean))
        Dim Ende As Date = Date.Now.AddSeconds(15)
        Do Until Bedingung()
            If Date.Now > Ende Then Throw New TimeoutException("Bedingung nicht erfüllt")
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>
    ''' Calls the protected OnKeyPress and OnKeyUp by reflection, raising KeyPress with character 13
    ''' and then KeyUp with Keys.Enter, with no KeyDown.
    ''' </summary>
    Public Shared Sub DrueckeEnter(ByVal Feld As Control)
        Dim Art As Type = GetType(Control)
        Art.GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feld, {New KeyPressEventArgs(ChrW(Keys.Enter))})
        Art.GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Feld, {New KeyEventArgs(Keys.Enter)})
    End Sub

    Public Shared Function Export() As String
        Dim Datei As String = Path.Combine(Ordner, "Export.csv")
        ' Nothing when the file is absent; CRLF becomes LF so tests can compare against vbLf.
        Return If(File.Exists(Datei), File.ReadAllText(Datei).Replace(vbCrLf, vbLf), Nothing)
    End Function

    Public Shared Function Einstellung(ByVal Element As String) As String
        Return New ElmeRa.cl_Datei().LeseXML(Element)
    End Function
End Class
