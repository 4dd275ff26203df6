Namespace Reservierung_JallaDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Reservierung_hinzufuegen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.anreisedtp = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.abreisedtp = New System.Windows.Forms.DateTimePicker()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.zimmercmbox = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.personentxb = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.sonstpreistxb = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.plattformcmbox = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.vorgangtxb = New System.Windows.Forms.TextBox()
        Me.haustierchk = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.vornametxb = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nachnametxb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.strassetxb = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.hausnrtxb = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.plztxb = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.orttxb = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.emailtxb = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.teltxb = New System.Windows.Forms.TextBox()
        Me.backbtn = New System.Windows.Forms.Button()
        Me.savebtn = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Anreise"
        '
        'anreisedtp
        '
        Me.anreisedtp.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.anreisedtp.Location = New System.Drawing.Point(140, 20)
        Me.anreisedtp.Name = "anreisedtp"
        Me.anreisedtp.Size = New System.Drawing.Size(200, 26)
        Me.anreisedtp.TabIndex = 1
        Me.anreisedtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label2.Location = New System.Drawing.Point(12, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Abreise"
        '
        'abreisedtp
        '
        Me.abreisedtp.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.abreisedtp.Location = New System.Drawing.Point(140, 56)
        Me.abreisedtp.Name = "abreisedtp"
        Me.abreisedtp.Size = New System.Drawing.Size(200, 26)
        Me.abreisedtp.TabIndex = 3
        Me.abreisedtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label3.Location = New System.Drawing.Point(12, 95)
        Me.Label3.Name = "Label3"
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Zimmer"
        '
        'zimmercmbox
        '
        Me.zimmercmbox.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.zimmercmbox.Location = New System.Drawing.Point(140, 92)
        Me.zimmercmbox.Name = "zimmercmbox"
        Me.zimmercmbox.Size = New System.Drawing.Size(200, 26)
        Me.zimmercmbox.TabIndex = 5
        Me.zimmercmbox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label4.Location = New System.Drawing.Point(12, 131)
        Me.Label4.Name = "Label4"
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Personen"
        '
        'personentxb
        '
        Me.personentxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.personentxb.Location = New System.Drawing.Point(140, 128)
        Me.personentxb.Name = "personentxb"
        Me.personentxb.Size = New System.Drawing.Size(200, 26)
        Me.personentxb.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label5.Location = New System.Drawing.Point(12, 167)
        Me.Label5.Name = "Label5"
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Sonstiges (€)"
        '
        'sonstpreistxb
        '
        Me.sonstpreistxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.sonstpreistxb.Location = New System.Drawing.Point(140, 164)
        Me.sonstpreistxb.Name = "sonstpreistxb"
        Me.sonstpreistxb.Size = New System.Drawing.Size(200, 26)
        Me.sonstpreistxb.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label6.Location = New System.Drawing.Point(12, 203)
        Me.Label6.Name = "Label6"
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Plattform"
        '
        'plattformcmbox
        '
        Me.plattformcmbox.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.plattformcmbox.Location = New System.Drawing.Point(140, 200)
        Me.plattformcmbox.Name = "plattformcmbox"
        Me.plattformcmbox.Size = New System.Drawing.Size(200, 26)
        Me.plattformcmbox.TabIndex = 11
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label7.Location = New System.Drawing.Point(12, 239)
        Me.Label7.Name = "Label7"
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Vorgangsnummer"
        '
        'vorgangtxb
        '
        Me.vorgangtxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.vorgangtxb.Location = New System.Drawing.Point(140, 236)
        Me.vorgangtxb.Name = "vorgangtxb"
        Me.vorgangtxb.Size = New System.Drawing.Size(200, 26)
        Me.vorgangtxb.TabIndex = 13
        '
        'haustierchk
        '
        Me.haustierchk.AutoSize = True
        Me.haustierchk.BackColor = System.Drawing.Color.Transparent
        Me.haustierchk.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.haustierchk.Location = New System.Drawing.Point(140, 272)
        Me.haustierchk.Name = "haustierchk"
        Me.haustierchk.TabIndex = 14
        Me.haustierchk.Text = "Haustier"
        Me.haustierchk.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label8.Location = New System.Drawing.Point(370, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Vorname"
        '
        'vornametxb
        '
        Me.vornametxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.vornametxb.Location = New System.Drawing.Point(490, 20)
        Me.vornametxb.Name = "vornametxb"
        Me.vornametxb.Size = New System.Drawing.Size(200, 26)
        Me.vornametxb.TabIndex = 16
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label9.Location = New System.Drawing.Point(370, 59)
        Me.Label9.Name = "Label9"
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Nachname"
        '
        'nachnametxb
        '
        Me.nachnametxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.nachnametxb.Location = New System.Drawing.Point(490, 56)
        Me.nachnametxb.Name = "nachnametxb"
        Me.nachnametxb.Size = New System.Drawing.Size(200, 26)
        Me.nachnametxb.TabIndex = 18
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label10.Location = New System.Drawing.Point(370, 95)
        Me.Label10.Name = "Label10"
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Straße"
        '
        'strassetxb
        '
        Me.strassetxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.strassetxb.Location = New System.Drawing.Point(490, 92)
        Me.strassetxb.Name = "strassetxb"
        Me.strassetxb.Size = New System.Drawing.Size(200, 26)
        Me.strassetxb.TabIndex = 20
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label11.Location = New System.Drawing.Point(370, 131)
        Me.Label11.Name = "Label11"
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Haus-Nr."
        '
        'hausnrtxb
        '
        Me.hausnrtxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.hausnrtxb.Location = New System.Drawing.Point(490, 128)
        Me.hausnrtxb.Name = "hausnrtxb"
        Me.hausnrtxb.Size = New System.Drawing.Size(200, 26)
        Me.hausnrtxb.TabIndex = 22
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label12.Location = New System.Drawing.Point(370, 167)
        Me.Label12.Name = "Label12"
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "PLZ"
        '
        'plztxb
        '
        Me.plztxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.plztxb.Location = New System.Drawing.Point(490, 164)
        Me.plztxb.Name = "plztxb"
        Me.plztxb.Size = New System.Drawing.Size(200, 26)
        Me.plztxb.TabIndex = 24
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label13.Location = New System.Drawing.Point(370, 203)
        Me.Label13.Name = "Label13"
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Ort"
        '
        'orttxb
        '
        Me.orttxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.orttxb.Location = New System.Drawing.Point(490, 200)
        Me.orttxb.Name = "orttxb"
        Me.orttxb.Size = New System.Drawing.Size(200, 26)
        Me.orttxb.TabIndex = 26
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label14.Location = New System.Drawing.Point(370, 239)
        Me.Label14.Name = "Label14"
        Me.Label14.TabIndex = 27
        Me.Label14.Text = "E-Mail"
        '
        'emailtxb
        '
        Me.emailtxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.emailtxb.Location = New System.Drawing.Point(490, 236)
        Me.emailtxb.Name = "emailtxb"
        Me.emailtxb.Size = New System.Drawing.Size(200, 26)
        Me.emailtxb.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label15.Location = New System.Drawing.Point(370, 275)
        Me.Label15.Name = "Label15"
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "Tel."
        '
        'teltxb
        '
        Me.teltxb.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.teltxb.Location = New System.Drawing.Point(490, 272)
        Me.teltxb.Name = "teltxb"
        Me.teltxb.Size = New System.Drawing.Size(200, 26)
        Me.teltxb.TabIndex = 30
        '
        'backbtn
        '
        Me.backbtn.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.backbtn.Location = New System.Drawing.Point(404, 320)
        Me.backbtn.Name = "backbtn"
        Me.backbtn.Size = New System.Drawing.Size(140, 42)
        Me.backbtn.TabIndex = 31
        Me.backbtn.Text = "Zurück"
        Me.backbtn.UseVisualStyleBackColor = True
        '
        'savebtn
        '
        Me.savebtn.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.savebtn.Location = New System.Drawing.Point(550, 320)
        Me.savebtn.Name = "savebtn"
        Me.savebtn.Size = New System.Drawing.Size(140, 42)
        Me.savebtn.TabIndex = 32
        Me.savebtn.Text = "Speichern"
        Me.savebtn.UseVisualStyleBackColor = True
        '
        'Reservierung_hinzufuegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 376)
        Me.Controls.Add(Me.savebtn)
        Me.Controls.Add(Me.backbtn)
        Me.Controls.Add(Me.teltxb)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.emailtxb)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.orttxb)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.plztxb)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.hausnrtxb)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.strassetxb)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.nachnametxb)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.vornametxb)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.haustierchk)
        Me.Controls.Add(Me.vorgangtxb)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.plattformcmbox)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.sonstpreistxb)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.personentxb)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.zimmercmbox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.abreisedtp)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.anreisedtp)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Reservierung_hinzufuegen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Reservierung eintragen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents anreisedtp As DateTimePicker
    Friend WithEvents Label2 As Label
    Friend WithEvents abreisedtp As DateTimePicker
    Friend WithEvents Label3 As Label
    Friend WithEvents zimmercmbox As ComboBox
    Friend WithEvents Label4 As Label
    Friend WithEvents personentxb As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents sonstpreistxb As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents plattformcmbox As ComboBox
    Friend WithEvents Label7 As Label
    Friend WithEvents vorgangtxb As TextBox
    Friend WithEvents haustierchk As CheckBox
    Friend WithEvents Label8 As Label
    Friend WithEvents vornametxb As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents nachnametxb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents strassetxb As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents hausnrtxb As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents plztxb As TextBox
    Friend WithEvents Label13 As Label
    Friend WithEvents orttxb As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents emailtxb As TextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents teltxb As TextBox
    Friend WithEvents backbtn As Button
    Friend WithEvents savebtn As Button
End Class
End Namespace
