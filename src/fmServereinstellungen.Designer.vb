<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmServereinstellungen
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnTestverbindung = New System.Windows.Forms.Button()
        Me.txtDatenbankname = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rbMySQL = New System.Windows.Forms.RadioButton()
        Me.rbMSSQL = New System.Windows.Forms.RadioButton()
        Me.txtPasswort = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBenutzername = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtServername = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.btnSchliessen = New System.Windows.Forms.Button()
        Me.MySqlConnection1 = New CoreLab.MySql.MySqlConnection()
        Me.SuspendLayout()
        '
        'btnTestverbindung
        '
        Me.btnTestverbindung.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.btnTestverbindung.Location = New System.Drawing.Point(140, 163)
        Me.btnTestverbindung.Name = "btnTestverbindung"
        Me.btnTestverbindung.Size = New System.Drawing.Size(100, 18)
        Me.btnTestverbindung.TabIndex = 45
        Me.btnTestverbindung.Text = "&Testverbindung"
        '
        'txtDatenbankname
        '
        Me.txtDatenbankname.Location = New System.Drawing.Point(0, 56)
        Me.txtDatenbankname.Name = "txtDatenbankname"
        Me.txtDatenbankname.Size = New System.Drawing.Size(240, 21)
        Me.txtDatenbankname.TabIndex = 44
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(0, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(123, 20)
        Me.Label1.Text = "Datenbankname:"
        '
        'rbMySQL
        '
        Me.rbMySQL.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rbMySQL.Location = New System.Drawing.Point(65, 163)
        Me.rbMySQL.Name = "rbMySQL"
        Me.rbMySQL.Size = New System.Drawing.Size(72, 20)
        Me.rbMySQL.TabIndex = 43
        Me.rbMySQL.Text = "MySQL"
        '
        'rbMSSQL
        '
        Me.rbMSSQL.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.rbMSSQL.Location = New System.Drawing.Point(0, 163)
        Me.rbMSSQL.Name = "rbMSSQL"
        Me.rbMSSQL.Size = New System.Drawing.Size(72, 20)
        Me.rbMSSQL.TabIndex = 42
        Me.rbMSSQL.Text = "MS-SQL"
        '
        'txtPasswort
        '
        Me.txtPasswort.Location = New System.Drawing.Point(0, 134)
        Me.txtPasswort.Name = "txtPasswort"
        Me.txtPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswort.Size = New System.Drawing.Size(240, 21)
        Me.txtPasswort.TabIndex = 41
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(0, 121)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(123, 20)
        Me.Label4.Text = "Passwort:"
        '
        'txtBenutzername
        '
        Me.txtBenutzername.Location = New System.Drawing.Point(0, 95)
        Me.txtBenutzername.Name = "txtBenutzername"
        Me.txtBenutzername.Size = New System.Drawing.Size(240, 21)
        Me.txtBenutzername.TabIndex = 40
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(0, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 20)
        Me.Label3.Text = "Benutzername:"
        '
        'txtServername
        '
        Me.txtServername.Location = New System.Drawing.Point(0, 17)
        Me.txtServername.Name = "txtServername"
        Me.txtServername.Size = New System.Drawing.Size(240, 21)
        Me.txtServername.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(0, 4)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(123, 20)
        Me.Label2.Text = "Servername:"
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnSpeichern.Location = New System.Drawing.Point(3, 247)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(70, 18)
        Me.btnSpeichern.TabIndex = 51
        Me.btnSpeichern.Text = "&Speichern"
        '
        'btnSchliessen
        '
        Me.btnSchliessen.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnSchliessen.Location = New System.Drawing.Point(167, 247)
        Me.btnSchliessen.Name = "btnSchliessen"
        Me.btnSchliessen.Size = New System.Drawing.Size(70, 18)
        Me.btnSchliessen.TabIndex = 50
        Me.btnSchliessen.Text = "&Zurück"
        '
        'fmServereinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.btnSchliessen)
        Me.Controls.Add(Me.btnTestverbindung)
        Me.Controls.Add(Me.txtDatenbankname)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.rbMySQL)
        Me.Controls.Add(Me.rbMSSQL)
        Me.Controls.Add(Me.txtPasswort)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtBenutzername)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtServername)
        Me.Controls.Add(Me.Label2)
        Me.Name = "fmServereinstellungen"
        Me.Text = "SYRINEX-DaCaMo"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnTestverbindung As System.Windows.Forms.Button
    Friend WithEvents txtDatenbankname As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents rbMySQL As System.Windows.Forms.RadioButton
    Friend WithEvents rbMSSQL As System.Windows.Forms.RadioButton
    Friend WithEvents txtPasswort As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBenutzername As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtServername As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents btnSchliessen As System.Windows.Forms.Button
    Friend WithEvents MySqlConnection1 As CoreLab.MySql.MySqlConnection
End Class
