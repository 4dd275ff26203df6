Namespace Reservierung_JallaDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Einstellungen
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.aenderngrpbox = New System.Windows.Forms.GroupBox()
        Me.cancelbtn = New System.Windows.Forms.Button()
        Me.portalsavebtn = New System.Windows.Forms.Button()
        Me.plattfristtxb = New System.Windows.Forms.TextBox()
        Me.plattlandtxb = New System.Windows.Forms.TextBox()
        Me.plattorttxb = New System.Windows.Forms.TextBox()
        Me.plattstrassetxb = New System.Windows.Forms.TextBox()
        Me.plattbeztxb = New System.Windows.Forms.TextBox()
        Me.plattformtxb = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.hinzubtn = New System.Windows.Forms.Button()
        Me.loeschbtn = New System.Windows.Forms.Button()
        Me.bearbbtn = New System.Windows.Forms.Button()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.meindatsavebtn = New System.Windows.Forms.Button()
        Me.uidtxb = New System.Windows.Forms.TextBox()
        Me.bictxb = New System.Windows.Forms.TextBox()
        Me.ibantxb = New System.Windows.Forms.TextBox()
        Me.banktxb = New System.Windows.Forms.TextBox()
        Me.homepagetxb = New System.Windows.Forms.TextBox()
        Me.emailtxb = New System.Windows.Forms.TextBox()
        Me.teltxb = New System.Windows.Forms.TextBox()
        Me.orttxb = New System.Windows.Forms.TextBox()
        Me.strassetxb = New System.Windows.Forms.TextBox()
        Me.nametxb = New System.Windows.Forms.TextBox()
        Me.firmatxb = New System.Windows.Forms.TextBox()
        Me.pictureuploadbtn = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Dbsavebtn = New System.Windows.Forms.Button()
        Me.dbsuchbtn = New System.Windows.Forms.Button()
        Me.datenbanktxb = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.umsatzsteuertxtb = New System.Windows.Forms.TextBox()
        Me.tiertxt = New System.Windows.Forms.TextBox()
        Me.taxetxt = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.roomsavebtn = New System.Windows.Forms.Button()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.closebtn = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.aenderngrpbox.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1290, 599)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.aenderngrpbox)
        Me.TabPage1.Controls.Add(Me.hinzubtn)
        Me.TabPage1.Controls.Add(Me.loeschbtn)
        Me.TabPage1.Controls.Add(Me.bearbbtn)
        Me.TabPage1.Controls.Add(Me.ListBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1282, 567)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Portale"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'aenderngrpbox
        '
        Me.aenderngrpbox.Controls.Add(Me.cancelbtn)
        Me.aenderngrpbox.Controls.Add(Me.portalsavebtn)
        Me.aenderngrpbox.Controls.Add(Me.plattfristtxb)
        Me.aenderngrpbox.Controls.Add(Me.plattlandtxb)
        Me.aenderngrpbox.Controls.Add(Me.plattorttxb)
        Me.aenderngrpbox.Controls.Add(Me.plattstrassetxb)
        Me.aenderngrpbox.Controls.Add(Me.plattbeztxb)
        Me.aenderngrpbox.Controls.Add(Me.plattformtxb)
        Me.aenderngrpbox.Controls.Add(Me.Label20)
        Me.aenderngrpbox.Controls.Add(Me.Label19)
        Me.aenderngrpbox.Controls.Add(Me.Label18)
        Me.aenderngrpbox.Controls.Add(Me.Label17)
        Me.aenderngrpbox.Controls.Add(Me.Label16)
        Me.aenderngrpbox.Controls.Add(Me.Label1)
        Me.aenderngrpbox.Location = New System.Drawing.Point(311, 4)
        Me.aenderngrpbox.Name = "aenderngrpbox"
        Me.aenderngrpbox.Size = New System.Drawing.Size(963, 552)
        Me.aenderngrpbox.TabIndex = 4
        Me.aenderngrpbox.TabStop = False
        '
        'cancelbtn
        '
        Me.cancelbtn.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.cancelbtn.Location = New System.Drawing.Point(595, 480)
        Me.cancelbtn.Name = "cancelbtn"
        Me.cancelbtn.Size = New System.Drawing.Size(178, 65)
        Me.cancelbtn.TabIndex = 13
        Me.cancelbtn.Text = "Abbrechen"
        Me.cancelbtn.UseVisualStyleBackColor = True
        '
        'portalsavebtn
        '
        Me.portalsavebtn.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.portalsavebtn.Location = New System.Drawing.Point(779, 480)
        Me.portalsavebtn.Name = "portalsavebtn"
        Me.portalsavebtn.Size = New System.Drawing.Size(178, 65)
        Me.portalsavebtn.TabIndex = 12
        Me.portalsavebtn.Text = "Speichern"
        Me.portalsavebtn.UseVisualStyleBackColor = True
        '
        'plattfristtxb
        '
        Me.plattfristtxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.plattfristtxb.Location = New System.Drawing.Point(334, 60)
        Me.plattfristtxb.Name = "plattfristtxb"
        Me.plattfristtxb.Size = New System.Drawing.Size(188, 33)
        Me.plattfristtxb.TabIndex = 11
        '
        'plattlandtxb
        '
        Me.plattlandtxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.plattlandtxb.Location = New System.Drawing.Point(8, 384)
        Me.plattlandtxb.Name = "plattlandtxb"
        Me.plattlandtxb.Size = New System.Drawing.Size(285, 33)
        Me.plattlandtxb.TabIndex = 10
        '
        'plattorttxb
        '
        Me.plattorttxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.plattorttxb.Location = New System.Drawing.Point(7, 303)
        Me.plattorttxb.Name = "plattorttxb"
        Me.plattorttxb.Size = New System.Drawing.Size(285, 33)
        Me.plattorttxb.TabIndex = 9
        '
        'plattstrassetxb
        '
        Me.plattstrassetxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.plattstrassetxb.Location = New System.Drawing.Point(7, 222)
        Me.plattstrassetxb.Name = "plattstrassetxb"
        Me.plattstrassetxb.Size = New System.Drawing.Size(285, 33)
        Me.plattstrassetxb.TabIndex = 8
        '
        'plattbeztxb
        '
        Me.plattbeztxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.plattbeztxb.Location = New System.Drawing.Point(7, 141)
        Me.plattbeztxb.Name = "plattbeztxb"
        Me.plattbeztxb.Size = New System.Drawing.Size(285, 33)
        Me.plattbeztxb.TabIndex = 7
        '
        'plattformtxb
        '
        Me.plattformtxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.plattformtxb.Location = New System.Drawing.Point(7, 60)
        Me.plattformtxb.Name = "plattformtxb"
        Me.plattformtxb.Size = New System.Drawing.Size(285, 33)
        Me.plattformtxb.TabIndex = 6
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label20.Location = New System.Drawing.Point(334, 25)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(202, 25)
        Me.Label20.TabIndex = 5
        Me.Label20.Text = "Zahlungsfrist in Tagen:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label19.Location = New System.Drawing.Point(8, 349)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(57, 25)
        Me.Label19.TabIndex = 4
        Me.Label19.Text = "Land:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label18.Location = New System.Drawing.Point(7, 268)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 25)
        Me.Label18.TabIndex = 3
        Me.Label18.Text = "Plz Ort:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label17.Location = New System.Drawing.Point(7, 187)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(192, 25)
        Me.Label17.TabIndex = 2
        Me.Label17.Text = "Strasse Hausnummer:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label16.Location = New System.Drawing.Point(7, 106)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(121, 25)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Firmenname:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label1.Location = New System.Drawing.Point(7, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Plattform:"
        '
        'hinzubtn
        '
        Me.hinzubtn.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.hinzubtn.Location = New System.Drawing.Point(7, 460)
        Me.hinzubtn.Name = "hinzubtn"
        Me.hinzubtn.Size = New System.Drawing.Size(283, 41)
        Me.hinzubtn.TabIndex = 3
        Me.hinzubtn.Text = "Eintrag hinzufügen"
        Me.hinzubtn.UseVisualStyleBackColor = True
        '
        'loeschbtn
        '
        Me.loeschbtn.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.loeschbtn.Location = New System.Drawing.Point(7, 412)
        Me.loeschbtn.Name = "loeschbtn"
        Me.loeschbtn.Size = New System.Drawing.Size(283, 41)
        Me.loeschbtn.TabIndex = 2
        Me.loeschbtn.Text = "Eintrag löschen"
        Me.loeschbtn.UseVisualStyleBackColor = True
        '
        'bearbbtn
        '
        Me.bearbbtn.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.bearbbtn.Location = New System.Drawing.Point(7, 364)
        Me.bearbbtn.Name = "bearbbtn"
        Me.bearbbtn.Size = New System.Drawing.Size(283, 41)
        Me.bearbbtn.TabIndex = 1
        Me.bearbbtn.Text = "Eintrag bearbeiten"
        Me.bearbbtn.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 30
        Me.ListBox1.Location = New System.Drawing.Point(6, 6)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(283, 334)
        Me.ListBox1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.PictureBox1)
        Me.TabPage2.Controls.Add(Me.meindatsavebtn)
        Me.TabPage2.Controls.Add(Me.uidtxb)
        Me.TabPage2.Controls.Add(Me.bictxb)
        Me.TabPage2.Controls.Add(Me.ibantxb)
        Me.TabPage2.Controls.Add(Me.banktxb)
        Me.TabPage2.Controls.Add(Me.homepagetxb)
        Me.TabPage2.Controls.Add(Me.emailtxb)
        Me.TabPage2.Controls.Add(Me.teltxb)
        Me.TabPage2.Controls.Add(Me.orttxb)
        Me.TabPage2.Controls.Add(Me.strassetxb)
        Me.TabPage2.Controls.Add(Me.nametxb)
        Me.TabPage2.Controls.Add(Me.firmatxb)
        Me.TabPage2.Controls.Add(Me.pictureuploadbtn)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label23)
        Me.TabPage2.Controls.Add(Me.Label21)
        Me.TabPage2.Controls.Add(Me.Label22)
        Me.TabPage2.Controls.Add(Me.Label8)
        Me.TabPage2.Controls.Add(Me.Label7)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 28)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(1282, 567)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Meine Daten"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(758, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(272, 234)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 27
        Me.PictureBox1.TabStop = False
        '
        'meindatsavebtn
        '
        Me.meindatsavebtn.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.meindatsavebtn.Location = New System.Drawing.Point(1078, 488)
        Me.meindatsavebtn.Name = "meindatsavebtn"
        Me.meindatsavebtn.Size = New System.Drawing.Size(178, 65)
        Me.meindatsavebtn.TabIndex = 26
        Me.meindatsavebtn.Text = "Speichern"
        Me.meindatsavebtn.UseVisualStyleBackColor = True
        '
        'uidtxb
        '
        Me.uidtxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.uidtxb.Location = New System.Drawing.Point(346, 503)
        Me.uidtxb.Name = "uidtxb"
        Me.uidtxb.Size = New System.Drawing.Size(315, 33)
        Me.uidtxb.TabIndex = 25
        '
        'bictxb
        '
        Me.bictxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.bictxb.Location = New System.Drawing.Point(346, 422)
        Me.bictxb.Name = "bictxb"
        Me.bictxb.Size = New System.Drawing.Size(315, 33)
        Me.bictxb.TabIndex = 24
        '
        'ibantxb
        '
        Me.ibantxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.ibantxb.Location = New System.Drawing.Point(346, 341)
        Me.ibantxb.Name = "ibantxb"
        Me.ibantxb.Size = New System.Drawing.Size(315, 33)
        Me.ibantxb.TabIndex = 23
        '
        'banktxb
        '
        Me.banktxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.banktxb.Location = New System.Drawing.Point(346, 260)
        Me.banktxb.Name = "banktxb"
        Me.banktxb.Size = New System.Drawing.Size(315, 33)
        Me.banktxb.TabIndex = 22
        '
        'homepagetxb
        '
        Me.homepagetxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.homepagetxb.Location = New System.Drawing.Point(346, 98)
        Me.homepagetxb.Name = "homepagetxb"
        Me.homepagetxb.Size = New System.Drawing.Size(315, 33)
        Me.homepagetxb.TabIndex = 21
        '
        'emailtxb
        '
        Me.emailtxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.emailtxb.Location = New System.Drawing.Point(7, 503)
        Me.emailtxb.Name = "emailtxb"
        Me.emailtxb.Size = New System.Drawing.Size(315, 33)
        Me.emailtxb.TabIndex = 20
        '
        'teltxb
        '
        Me.teltxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.teltxb.Location = New System.Drawing.Point(8, 422)
        Me.teltxb.Name = "teltxb"
        Me.teltxb.Size = New System.Drawing.Size(315, 33)
        Me.teltxb.TabIndex = 19
        '
        'orttxb
        '
        Me.orttxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.orttxb.Location = New System.Drawing.Point(8, 341)
        Me.orttxb.Name = "orttxb"
        Me.orttxb.Size = New System.Drawing.Size(315, 33)
        Me.orttxb.TabIndex = 18
        '
        'strassetxb
        '
        Me.strassetxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.strassetxb.Location = New System.Drawing.Point(8, 260)
        Me.strassetxb.Name = "strassetxb"
        Me.strassetxb.Size = New System.Drawing.Size(315, 33)
        Me.strassetxb.TabIndex = 17
        '
        'nametxb
        '
        Me.nametxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.nametxb.Location = New System.Drawing.Point(7, 179)
        Me.nametxb.Name = "nametxb"
        Me.nametxb.Size = New System.Drawing.Size(315, 33)
        Me.nametxb.TabIndex = 16
        '
        'firmatxb
        '
        Me.firmatxb.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.firmatxb.Location = New System.Drawing.Point(7, 98)
        Me.firmatxb.Name = "firmatxb"
        Me.firmatxb.Size = New System.Drawing.Size(315, 33)
        Me.firmatxb.TabIndex = 15
        '
        'pictureuploadbtn
        '
        Me.pictureuploadbtn.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.pictureuploadbtn.Location = New System.Drawing.Point(1037, 37)
        Me.pictureuploadbtn.Name = "pictureuploadbtn"
        Me.pictureuploadbtn.Size = New System.Drawing.Size(219, 58)
        Me.pictureuploadbtn.TabIndex = 14
        Me.pictureuploadbtn.Text = "Bild hochladen"
        Me.pictureuploadbtn.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Segoe UI", 15.75!)
        Me.Label9.ForeColor = System.Drawing.Color.Red
        Me.Label9.Location = New System.Drawing.Point(761, 304)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(447, 30)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Bild sollte im Format 4:3 hochgeladen werden!!"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label11.Location = New System.Drawing.Point(1085, 109)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 19)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Bild ist optional"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label12.Location = New System.Drawing.Point(349, 471)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(47, 25)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "UID:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label13.Location = New System.Drawing.Point(349, 390)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(41, 25)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Bic:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label14.Location = New System.Drawing.Point(349, 309)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(53, 25)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Iban:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label15.Location = New System.Drawing.Point(349, 228)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(145, 25)
        Me.Label15.TabIndex = 8
        Me.Label15.Text = "Name der Bank:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label23.Location = New System.Drawing.Point(349, 66)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(108, 25)
        Me.Label23.TabIndex = 7
        Me.Label23.Text = "Homepage:"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label21.Location = New System.Drawing.Point(10, 471)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(70, 25)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "E-mail:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label22.Location = New System.Drawing.Point(11, 390)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(43, 25)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Tel.:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label8.Location = New System.Drawing.Point(11, 309)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 25)
        Me.Label8.TabIndex = 4
        Me.Label8.Text = "PLZ Ort:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label7.Location = New System.Drawing.Point(11, 228)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 25)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Straße:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label6.Location = New System.Drawing.Point(10, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(187, 25)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Vor- und Nachname:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.Label5.Location = New System.Drawing.Point(10, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(134, 25)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Pension/Hotel:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.Label4.Location = New System.Drawing.Point(10, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(188, 32)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Meine Anschrift:"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Dbsavebtn)
        Me.TabPage3.Controls.Add(Me.dbsuchbtn)
        Me.TabPage3.Controls.Add(Me.datenbanktxb)
        Me.TabPage3.Controls.Add(Me.Label10)
        Me.TabPage3.Location = New System.Drawing.Point(4, 28)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(1282, 567)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Datenbank"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Dbsavebtn
        '
        Me.Dbsavebtn.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.Dbsavebtn.Location = New System.Drawing.Point(1046, 488)
        Me.Dbsavebtn.Name = "Dbsavebtn"
        Me.Dbsavebtn.Size = New System.Drawing.Size(230, 71)
        Me.Dbsavebtn.TabIndex = 3
        Me.Dbsavebtn.Text = "Speichern"
        Me.Dbsavebtn.UseVisualStyleBackColor = True
        '
        'dbsuchbtn
        '
        Me.dbsuchbtn.Location = New System.Drawing.Point(682, 70)
        Me.dbsuchbtn.Name = "dbsuchbtn"
        Me.dbsuchbtn.Size = New System.Drawing.Size(207, 44)
        Me.dbsuchbtn.TabIndex = 2
        Me.dbsuchbtn.Text = "Datenbank suchen"
        Me.dbsuchbtn.UseVisualStyleBackColor = True
        '
        'datenbanktxb
        '
        Me.datenbanktxb.Location = New System.Drawing.Point(29, 75)
        Me.datenbanktxb.Name = "datenbanktxb"
        Me.datenbanktxb.Size = New System.Drawing.Size(646, 26)
        Me.datenbanktxb.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.Label10.Location = New System.Drawing.Point(32, 34)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(135, 32)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Datenbank:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.umsatzsteuertxtb)
        Me.TabPage4.Controls.Add(Me.tiertxt)
        Me.TabPage4.Controls.Add(Me.taxetxt)
        Me.TabPage4.Controls.Add(Me.Label2)
        Me.TabPage4.Controls.Add(Me.Label26)
        Me.TabPage4.Controls.Add(Me.Label3)
        Me.TabPage4.Controls.Add(Me.Label27)
        Me.TabPage4.Controls.Add(Me.Label25)
        Me.TabPage4.Controls.Add(Me.Label24)
        Me.TabPage4.Controls.Add(Me.Button1)
        Me.TabPage4.Controls.Add(Me.roomsavebtn)
        Me.TabPage4.Controls.Add(Me.DataGridView1)
        Me.TabPage4.Location = New System.Drawing.Point(4, 28)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(1282, 567)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Zimmer/Preise"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'umsatzsteuertxtb
        '
        Me.umsatzsteuertxtb.Location = New System.Drawing.Point(894, 155)
        Me.umsatzsteuertxtb.Name = "umsatzsteuertxtb"
        Me.umsatzsteuertxtb.Size = New System.Drawing.Size(100, 26)
        Me.umsatzsteuertxtb.TabIndex = 11
        '
        'tiertxt
        '
        Me.tiertxt.Location = New System.Drawing.Point(894, 93)
        Me.tiertxt.Name = "tiertxt"
        Me.tiertxt.Size = New System.Drawing.Size(100, 26)
        Me.tiertxt.TabIndex = 10
        '
        'taxetxt
        '
        Me.taxetxt.Location = New System.Drawing.Point(894, 39)
        Me.taxetxt.Name = "taxetxt"
        Me.taxetxt.Size = New System.Drawing.Size(100, 26)
        Me.taxetxt.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(1000, 158)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 19)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "%"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(1000, 96)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(17, 19)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "€"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(797, 158)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(96, 19)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Umsatzsteuer:"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(830, 96)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(63, 19)
        Me.Label27.TabIndex = 5
        Me.Label27.Text = "Haustier:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(1000, 42)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(17, 19)
        Me.Label25.TabIndex = 4
        Me.Label25.Text = "€"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(830, 42)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 19)
        Me.Label24.TabIndex = 3
        Me.Label24.Text = "Kurtaxe:"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.Button1.Location = New System.Drawing.Point(894, 240)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(133, 43)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Speichern"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'roomsavebtn
        '
        Me.roomsavebtn.Font = New System.Drawing.Font("Segoe UI", 18.0!)
        Me.roomsavebtn.Location = New System.Drawing.Point(309, 334)
        Me.roomsavebtn.Name = "roomsavebtn"
        Me.roomsavebtn.Size = New System.Drawing.Size(133, 43)
        Me.roomsavebtn.TabIndex = 1
        Me.roomsavebtn.Text = "Speichern"
        Me.roomsavebtn.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column4})
        Me.DataGridView1.Location = New System.Drawing.Point(18, 39)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(424, 289)
        Me.DataGridView1.TabIndex = 0
        '
        'Column1
        '
        Me.Column1.HeaderText = "Zimmer"
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 70
        '
        'Column2
        '
        Me.Column2.HeaderText = "Preis pro Person"
        Me.Column2.Name = "Column2"
        Me.Column2.Width = 140
        '
        'Column3
        '
        Me.Column3.HeaderText = "Personen"
        Me.Column3.Name = "Column3"
        Me.Column3.Width = 70
        '
        'Column4
        '
        Me.Column4.HeaderText = "EZ-Zuschlag"
        Me.Column4.Name = "Column4"
        '
        'closebtn
        '
        Me.closebtn.Font = New System.Drawing.Font("Segoe UI", 20.0!)
        Me.closebtn.Location = New System.Drawing.Point(1120, 625)
        Me.closebtn.Name = "closebtn"
        Me.closebtn.Size = New System.Drawing.Size(182, 60)
        Me.closebtn.TabIndex = 1
        Me.closebtn.Text = "Schliessen"
        Me.closebtn.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.FileName = "OpenFileDialog2"
        '
        'Einstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1314, 697)
        Me.Controls.Add(Me.closebtn)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Einstellungen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Einstellungen"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.aenderngrpbox.ResumeLayout(False)
        Me.aenderngrpbox.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents loeschbtn As Button
    Friend WithEvents bearbbtn As Button
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents hinzubtn As Button
    Friend WithEvents aenderngrpbox As GroupBox
    Friend WithEvents closebtn As Button
    Friend WithEvents Label17 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents plattorttxb As TextBox
    Friend WithEvents plattstrassetxb As TextBox
    Friend WithEvents plattbeztxb As TextBox
    Friend WithEvents plattformtxb As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents cancelbtn As Button
    Friend WithEvents portalsavebtn As Button
    Friend WithEvents plattfristtxb As TextBox
    Friend WithEvents plattlandtxb As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label21 As Label
    Friend WithEvents Label22 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents nametxb As TextBox
    Friend WithEvents firmatxb As TextBox
    Friend WithEvents pictureuploadbtn As Button
    Friend WithEvents Label9 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents meindatsavebtn As Button
    Friend WithEvents uidtxb As TextBox
    Friend WithEvents bictxb As TextBox
    Friend WithEvents ibantxb As TextBox
    Friend WithEvents banktxb As TextBox
    Friend WithEvents homepagetxb As TextBox
    Friend WithEvents emailtxb As TextBox
    Friend WithEvents teltxb As TextBox
    Friend WithEvents orttxb As TextBox
    Friend WithEvents strassetxb As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Dbsavebtn As Button
    Friend WithEvents dbsuchbtn As Button
    Friend WithEvents datenbanktxb As TextBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents Column1 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents Column3 As DataGridViewTextBoxColumn
    Friend WithEvents Column4 As DataGridViewTextBoxColumn
    Friend WithEvents umsatzsteuertxtb As TextBox
    Friend WithEvents tiertxt As TextBox
    Friend WithEvents taxetxt As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label27 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents roomsavebtn As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
End Class
End Namespace
