<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fmStart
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
        Me.btnAnmeldung = New System.Windows.Forms.Button()
        Me.btnServereinstellungen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnAnmeldung
        '
        Me.btnAnmeldung.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnAnmeldung.Location = New System.Drawing.Point(37, 107)
        Me.btnAnmeldung.Name = "btnAnmeldung"
        Me.btnAnmeldung.Size = New System.Drawing.Size(157, 18)
        Me.btnAnmeldung.TabIndex = 1
        Me.btnAnmeldung.Text = "&Anmeldung"
        '
        'btnServereinstellungen
        '
        Me.btnServereinstellungen.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold)
        Me.btnServereinstellungen.Location = New System.Drawing.Point(37, 146)
        Me.btnServereinstellungen.Name = "btnServereinstellungen"
        Me.btnServereinstellungen.Size = New System.Drawing.Size(157, 18)
        Me.btnServereinstellungen.TabIndex = 2
        Me.btnServereinstellungen.Text = "&Servereinstellungen"
        '
        'fmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(240, 294)
        Me.Controls.Add(Me.btnServereinstellungen)
        Me.Controls.Add(Me.btnAnmeldung)
        Me.Name = "fmStart"
        Me.Text = "Start"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAnmeldung As System.Windows.Forms.Button
    Friend WithEvents btnServereinstellungen As System.Windows.Forms.Button
End Class
