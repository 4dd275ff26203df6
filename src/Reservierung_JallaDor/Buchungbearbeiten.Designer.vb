Namespace Reservierung_JallaDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Buchungbearbeiten
    Inherits Reservierung_hinzufuegen

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.datumdtp = New System.Windows.Forms.DateTimePicker()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.Label20.Location = New System.Drawing.Point(12, 383)
        Me.Label20.Name = "Label20"
        Me.Label20.TabIndex = 40
        Me.Label20.Text = "Buchungen am"
        '
        'datumdtp
        '
        Me.datumdtp.Font = New System.Drawing.Font("Segoe UI", 10.5!)
        Me.datumdtp.Location = New System.Drawing.Point(140, 380)
        Me.datumdtp.Name = "datumdtp"
        Me.datumdtp.Size = New System.Drawing.Size(200, 26)
        Me.datumdtp.TabIndex = 41
        Me.datumdtp.Format = System.Windows.Forms.DateTimePickerFormat.Short
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.SystemColors.ControlDark
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(12, 416)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(680, 220)
        Me.DataGridView1.TabIndex = 42
        '
        'Buchungbearbeiten
        '
        Me.AutoSize = True
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.datumdtp)
        Me.Controls.Add(Me.Label20)
        Me.Name = "Buchungbearbeiten"
        Me.Text = "Buchung bearbeiten"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label20 As Label
    Friend WithEvents datumdtp As DateTimePicker
    Friend WithEvents DataGridView1 As DataGridView
End Class
End Namespace
