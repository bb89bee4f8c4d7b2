<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmArtikel
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlArtikelWaehlen = New System.Windows.Forms.Panel()
        Me.lblEigen4 = New System.Windows.Forms.Label()
        Me.lblEigen3 = New System.Windows.Forms.Label()
        Me.lblEigen2 = New System.Windows.Forms.Label()
        Me.lblEigen1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblMaximalbestand = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblReserviert = New System.Windows.Forms.Label()
        Me.lblBestellt = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnEingabe3Aendern = New System.Windows.Forms.Button()
        Me.btnEingabe2Aendern = New System.Windows.Forms.Button()
        Me.btnEingabe1Aendern = New System.Windows.Forms.Button()
        Me.txtEingabe3 = New System.Windows.Forms.TextBox()
        Me.txtEingabe2 = New System.Windows.Forms.TextBox()
        Me.txtEingabe1 = New System.Windows.Forms.TextBox()
        Me.lblEingabe3 = New System.Windows.Forms.Label()
        Me.lblEingabe2 = New System.Windows.Forms.Label()
        Me.lblEingabe1 = New System.Windows.Forms.Label()
        Me.lblMindestbestand = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblBestand = New System.Windows.Forms.Label()
        Me.lblEinheit = New System.Windows.Forms.Label()
        Me.lblBezeichnung = New System.Windows.Forms.Label()
        Me.lblEANNummer = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblArtikelnummer = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtEANNummer = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnSuchen = New System.Windows.Forms.Button()
        Me.btnSchliessen = New System.Windows.Forms.Button()
        Me.tmEingabe = New System.Windows.Forms.Timer()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.MySqlConnection1 = New CoreLab.MySql.MySqlConnection()
        Me.pnlArtikelWaehlen.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlArtikelWaehlen
        '
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEigen4)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEigen3)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEigen2)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEigen1)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label15)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label14)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label13)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label12)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblMaximalbestand)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label11)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblReserviert)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblBestellt)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label7)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label2)
        Me.pnlArtikelWaehlen.Controls.Add(Me.btnEingabe3Aendern)
        Me.pnlArtikelWaehlen.Controls.Add(Me.btnEingabe2Aendern)
        Me.pnlArtikelWaehlen.Controls.Add(Me.btnEingabe1Aendern)
        Me.pnlArtikelWaehlen.Controls.Add(Me.txtEingabe3)
        Me.pnlArtikelWaehlen.Controls.Add(Me.txtEingabe2)
        Me.pnlArtikelWaehlen.Controls.Add(Me.txtEingabe1)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEingabe3)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEingabe2)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEingabe1)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblMindestbestand)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label10)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblBestand)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEinheit)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblBezeichnung)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblEANNummer)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label6)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label5)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label4)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label3)
        Me.pnlArtikelWaehlen.Controls.Add(Me.lblArtikelnummer)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label8)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label9)
        Me.pnlArtikelWaehlen.Controls.Add(Me.txtEANNummer)
        Me.pnlArtikelWaehlen.Controls.Add(Me.Label1)
        Me.pnlArtikelWaehlen.Controls.Add(Me.btnSuchen)
        Me.pnlArtikelWaehlen.Location = New System.Drawing.Point(0, 0)
        Me.pnlArtikelWaehlen.Name = "pnlArtikelWaehlen"
        Me.pnlArtikelWaehlen.Size = New System.Drawing.Size(240, 244)
        '
        'lblEigen4
        '
        Me.lblEigen4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEigen4.Location = New System.Drawing.Point(182, 159)
        Me.lblEigen4.Name = "lblEigen4"
        Me.lblEigen4.Size = New System.Drawing.Size(52, 13)
        '
        'lblEigen3
        '
        Me.lblEigen3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEigen3.Location = New System.Drawing.Point(182, 146)
        Me.lblEigen3.Name = "lblEigen3"
        Me.lblEigen3.Size = New System.Drawing.Size(52, 13)
        '
        'lblEigen2
        '
        Me.lblEigen2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEigen2.Location = New System.Drawing.Point(182, 133)
        Me.lblEigen2.Name = "lblEigen2"
        Me.lblEigen2.Size = New System.Drawing.Size(52, 13)
        '
        'lblEigen1
        '
        Me.lblEigen1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEigen1.Location = New System.Drawing.Point(182, 120)
        Me.lblEigen1.Name = "lblEigen1"
        Me.lblEigen1.Size = New System.Drawing.Size(52, 13)
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(158, 159)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(27, 13)
        Me.Label15.Text = "E4:"
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(158, 146)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(27, 13)
        Me.Label14.Text = "E3:"
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(158, 133)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(27, 13)
        Me.Label13.Text = "E2:"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(158, 120)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(27, 13)
        Me.Label12.Text = "E1:"
        '
        'lblMaximalbestand
        '
        Me.lblMaximalbestand.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblMaximalbestand.Location = New System.Drawing.Point(96, 159)
        Me.lblMaximalbestand.Name = "lblMaximalbestand"
        Me.lblMaximalbestand.Size = New System.Drawing.Size(140, 18)
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(4, 159)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.Text = "Maximalbestand:"
        '
        'lblReserviert
        '
        Me.lblReserviert.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblReserviert.Location = New System.Drawing.Point(96, 146)
        Me.lblReserviert.Name = "lblReserviert"
        Me.lblReserviert.Size = New System.Drawing.Size(140, 13)
        '
        'lblBestellt
        '
        Me.lblBestellt.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblBestellt.Location = New System.Drawing.Point(96, 133)
        Me.lblBestellt.Name = "lblBestellt"
        Me.lblBestellt.Size = New System.Drawing.Size(140, 19)
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(4, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.Text = "Reserviert:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 133)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.Text = "Bestellt:"
        '
        'btnEingabe3Aendern
        '
        Me.btnEingabe3Aendern.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnEingabe3Aendern.Location = New System.Drawing.Point(101, 221)
        Me.btnEingabe3Aendern.Name = "btnEingabe3Aendern"
        Me.btnEingabe3Aendern.Size = New System.Drawing.Size(15, 21)
        Me.btnEingabe3Aendern.TabIndex = 70
        Me.btnEingabe3Aendern.Text = "..."
        '
        'btnEingabe2Aendern
        '
        Me.btnEingabe2Aendern.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnEingabe2Aendern.Location = New System.Drawing.Point(101, 199)
        Me.btnEingabe2Aendern.Name = "btnEingabe2Aendern"
        Me.btnEingabe2Aendern.Size = New System.Drawing.Size(15, 21)
        Me.btnEingabe2Aendern.TabIndex = 69
        Me.btnEingabe2Aendern.Text = "..."
        '
        'btnEingabe1Aendern
        '
        Me.btnEingabe1Aendern.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnEingabe1Aendern.Location = New System.Drawing.Point(101, 177)
        Me.btnEingabe1Aendern.Name = "btnEingabe1Aendern"
        Me.btnEingabe1Aendern.Size = New System.Drawing.Size(15, 21)
        Me.btnEingabe1Aendern.TabIndex = 68
        Me.btnEingabe1Aendern.Text = "..."
        '
        'txtEingabe3
        '
        Me.txtEingabe3.Location = New System.Drawing.Point(117, 221)
        Me.txtEingabe3.Name = "txtEingabe3"
        Me.txtEingabe3.Size = New System.Drawing.Size(119, 21)
        Me.txtEingabe3.TabIndex = 50
        '
        'txtEingabe2
        '
        Me.txtEingabe2.Location = New System.Drawing.Point(117, 199)
        Me.txtEingabe2.Name = "txtEingabe2"
        Me.txtEingabe2.Size = New System.Drawing.Size(119, 21)
        Me.txtEingabe2.TabIndex = 49
        '
        'txtEingabe1
        '
        Me.txtEingabe1.Location = New System.Drawing.Point(117, 177)
        Me.txtEingabe1.Name = "txtEingabe1"
        Me.txtEingabe1.Size = New System.Drawing.Size(119, 21)
        Me.txtEingabe1.TabIndex = 48
        '
        'lblEingabe3
        '
        Me.lblEingabe3.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblEingabe3.Location = New System.Drawing.Point(3, 221)
        Me.lblEingabe3.Name = "lblEingabe3"
        Me.lblEingabe3.Size = New System.Drawing.Size(100, 21)
        Me.lblEingabe3.Text = "Eingabe 3:"
        '
        'lblEingabe2
        '
        Me.lblEingabe2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblEingabe2.Location = New System.Drawing.Point(3, 199)
        Me.lblEingabe2.Name = "lblEingabe2"
        Me.lblEingabe2.Size = New System.Drawing.Size(100, 21)
        Me.lblEingabe2.Text = "Eingabe 2:"
        '
        'lblEingabe1
        '
        Me.lblEingabe1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblEingabe1.Location = New System.Drawing.Point(4, 177)
        Me.lblEingabe1.Name = "lblEingabe1"
        Me.lblEingabe1.Size = New System.Drawing.Size(99, 21)
        Me.lblEingabe1.Text = "Eingabe 1:"
        '
        'lblMindestbestand
        '
        Me.lblMindestbestand.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblMindestbestand.Location = New System.Drawing.Point(96, 120)
        Me.lblMindestbestand.Name = "lblMindestbestand"
        Me.lblMindestbestand.Size = New System.Drawing.Size(140, 20)
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(4, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 13)
        Me.Label10.Text = "Mindestbestand:"
        '
        'lblBestand
        '
        Me.lblBestand.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblBestand.Location = New System.Drawing.Point(96, 107)
        Me.lblBestand.Name = "lblBestand"
        Me.lblBestand.Size = New System.Drawing.Size(140, 20)
        '
        'lblEinheit
        '
        Me.lblEinheit.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEinheit.Location = New System.Drawing.Point(96, 94)
        Me.lblEinheit.Name = "lblEinheit"
        Me.lblEinheit.Size = New System.Drawing.Size(138, 20)
        '
        'lblBezeichnung
        '
        Me.lblBezeichnung.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblBezeichnung.Location = New System.Drawing.Point(96, 81)
        Me.lblBezeichnung.Name = "lblBezeichnung"
        Me.lblBezeichnung.Size = New System.Drawing.Size(138, 20)
        '
        'lblEANNummer
        '
        Me.lblEANNummer.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblEANNummer.Location = New System.Drawing.Point(96, 68)
        Me.lblEANNummer.Name = "lblEANNummer"
        Me.lblEANNummer.Size = New System.Drawing.Size(138, 20)
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(4, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.Text = "Bestand:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(4, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.Text = "Einheit:"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(4, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.Text = "Bezeichnung:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(4, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.Text = "EAN-Nummer:"
        '
        'lblArtikelnummer
        '
        Me.lblArtikelnummer.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.lblArtikelnummer.Location = New System.Drawing.Point(96, 55)
        Me.lblArtikelnummer.Name = "lblArtikelnummer"
        Me.lblArtikelnummer.Size = New System.Drawing.Size(138, 20)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(4, 55)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.Text = "Artikelnummer:"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(4, 41)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(233, 20)
        Me.Label9.Text = "Artikeldetails"
        '
        'txtEANNummer
        '
        Me.txtEANNummer.Location = New System.Drawing.Point(4, 17)
        Me.txtEANNummer.Name = "txtEANNummer"
        Me.txtEANNummer.Size = New System.Drawing.Size(195, 21)
        Me.txtEANNummer.TabIndex = 6
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.Text = "Artikel scannen"
        '
        'btnSuchen
        '
        Me.btnSuchen.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnSuchen.Location = New System.Drawing.Point(204, 17)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(30, 21)
        Me.btnSuchen.TabIndex = 2
        Me.btnSuchen.Text = "&OK"
        '
        'btnSchliessen
        '
        Me.btnSchliessen.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnSchliessen.Location = New System.Drawing.Point(167, 247)
        Me.btnSchliessen.Name = "btnSchliessen"
        Me.btnSchliessen.Size = New System.Drawing.Size(70, 18)
        Me.btnSchliessen.TabIndex = 20
        Me.btnSchliessen.Text = "&Zurück"
        '
        'tmEingabe
        '
        Me.tmEingabe.Interval = 800
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnSpeichern.Location = New System.Drawing.Point(3, 247)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(70, 18)
        Me.btnSpeichern.TabIndex = 22
        Me.btnSpeichern.Text = "&Speichern"
        '
        'fmArtikel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.btnSchliessen)
        Me.Controls.Add(Me.pnlArtikelWaehlen)
        Me.Name = "fmArtikel"
        Me.Text = "SYRINEX-DaCaMo"
        Me.pnlArtikelWaehlen.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlArtikelWaehlen As System.Windows.Forms.Panel
    Friend WithEvents txtEingabe3 As System.Windows.Forms.TextBox
    Friend WithEvents txtEingabe2 As System.Windows.Forms.TextBox
    Friend WithEvents txtEingabe1 As System.Windows.Forms.TextBox
    Friend WithEvents lblEingabe3 As System.Windows.Forms.Label
    Friend WithEvents lblEingabe2 As System.Windows.Forms.Label
    Friend WithEvents lblEingabe1 As System.Windows.Forms.Label
    Friend WithEvents lblMindestbestand As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblBestand As System.Windows.Forms.Label
    Friend WithEvents lblEinheit As System.Windows.Forms.Label
    Friend WithEvents lblBezeichnung As System.Windows.Forms.Label
    Friend WithEvents lblEANNummer As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblArtikelnummer As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtEANNummer As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents btnSchliessen As System.Windows.Forms.Button
    Friend WithEvents tmEingabe As System.Windows.Forms.Timer
    Friend WithEvents btnEingabe1Aendern As System.Windows.Forms.Button
    Friend WithEvents btnEingabe3Aendern As System.Windows.Forms.Button
    Friend WithEvents btnEingabe2Aendern As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblReserviert As System.Windows.Forms.Label
    Friend WithEvents lblBestellt As System.Windows.Forms.Label
    Friend WithEvents lblMaximalbestand As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents MySqlConnection1 As CoreLab.MySql.MySqlConnection
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblEigen4 As System.Windows.Forms.Label
    Friend WithEvents lblEigen3 As System.Windows.Forms.Label
    Friend WithEvents lblEigen2 As System.Windows.Forms.Label
    Friend WithEvents lblEigen1 As System.Windows.Forms.Label
End Class
