Namespace Reservierung_JallaDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Sammelrechnung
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sammelrechnung))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.suchbtn = New System.Windows.Forms.Button()
        Me.plattformcmbox = New System.Windows.Forms.ComboBox()
        Me.monatcmbox = New System.Windows.Forms.ComboBox()
        Me.jahrcmbox = New System.Windows.Forms.ComboBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.backbtn = New System.Windows.Forms.Button()
        Me.createbtn = New System.Windows.Forms.Button()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 19)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bitte Plattform auswählen"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label2.Location = New System.Drawing.Point(262, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(150, 19)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Bitte Monat auswählen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label3.Location = New System.Drawing.Point(442, 21)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(134, 19)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Bitte Jahr auswählen"
        '
        'suchbtn
        '
        Me.suchbtn.Enabled = False
        Me.suchbtn.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.suchbtn.Location = New System.Drawing.Point(635, 43)
        Me.suchbtn.Name = "suchbtn"
        Me.suchbtn.Size = New System.Drawing.Size(100, 27)
        Me.suchbtn.TabIndex = 3
        Me.suchbtn.Text = "Suchen"
        Me.suchbtn.UseVisualStyleBackColor = True
        '
        'plattformcmbox
        '
        Me.plattformcmbox.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.plattformcmbox.FormattingEnabled = True
        Me.plattformcmbox.Location = New System.Drawing.Point(12, 43)
        Me.plattformcmbox.Name = "plattformcmbox"
        Me.plattformcmbox.Size = New System.Drawing.Size(227, 27)
        Me.plattformcmbox.TabIndex = 4
        '
        'monatcmbox
        '
        Me.monatcmbox.Enabled = False
        Me.monatcmbox.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.monatcmbox.FormattingEnabled = True
        Me.monatcmbox.Location = New System.Drawing.Point(262, 43)
        Me.monatcmbox.Name = "monatcmbox"
        Me.monatcmbox.Size = New System.Drawing.Size(150, 27)
        Me.monatcmbox.TabIndex = 5
        '
        'jahrcmbox
        '
        Me.jahrcmbox.Enabled = False
        Me.jahrcmbox.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.jahrcmbox.FormattingEnabled = True
        Me.jahrcmbox.Location = New System.Drawing.Point(442, 43)
        Me.jahrcmbox.Name = "jahrcmbox"
        Me.jahrcmbox.Size = New System.Drawing.Size(150, 27)
        Me.jahrcmbox.TabIndex = 6
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.GridColor = System.Drawing.SystemColors.WindowFrame
        Me.DataGridView1.Location = New System.Drawing.Point(12, 76)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(776, 63)
        Me.DataGridView1.TabIndex = 7
        Me.DataGridView1.Visible = False
        '
        'backbtn
        '
        Me.backbtn.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.backbtn.Location = New System.Drawing.Point(734, 586)
        Me.backbtn.Name = "backbtn"
        Me.backbtn.Size = New System.Drawing.Size(140, 42)
        Me.backbtn.TabIndex = 8
        Me.backbtn.Text = "Zurück"
        Me.backbtn.UseVisualStyleBackColor = True
        '
        'createbtn
        '
        Me.createbtn.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.createbtn.Location = New System.Drawing.Point(880, 586)
        Me.createbtn.Name = "createbtn"
        Me.createbtn.Size = New System.Drawing.Size(219, 42)
        Me.createbtn.TabIndex = 9
        Me.createbtn.Text = "Rechnung erstellen"
        Me.createbtn.UseVisualStyleBackColor = True
        '
        'Sammelrechnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1111, 640)
        Me.Controls.Add(Me.createbtn)
        Me.Controls.Add(Me.backbtn)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.jahrcmbox)
        Me.Controls.Add(Me.monatcmbox)
        Me.Controls.Add(Me.plattformcmbox)
        Me.Controls.Add(Me.suchbtn)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Sammelrechnung"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sammelrechnung erstellen"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents suchbtn As Button
    Friend WithEvents plattformcmbox As ComboBox
    Friend WithEvents monatcmbox As ComboBox
    Friend WithEvents jahrcmbox As ComboBox
    Friend WithEvents DataGridView1 As DataGridView
    Friend WithEvents backbtn As Button
    Friend WithEvents createbtn As Button
End Class
End Namespace
