Namespace Reservierung_JallaDor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        MonthCalendar1 = New MonthCalendar()
        Button_Einstellungen = New Button()
        ImageList1 = New ImageList(components)
        Timer1 = New Timer(components)
        ProgressBar = New ProgressBar()
        Eins = New Button()
        Zwei = New Button()
        Zwölf = New Button()
        Elf = New Button()
        Zehn = New Button()
        Neun = New Button()
        Acht = New Button()
        Sieben = New Button()
        Sechs = New Button()
        Funf = New Button()
        Vier = New Button()
        Drei = New Button()
        DreizehnZwei = New Button()
        DreizehnEins = New Button()
        Heute = New Label()
        SuspendLayout()
        resources.ApplyResources(MonthCalendar1, "MonthCalendar1")
        MonthCalendar1.BoldedDates = New Date() {CType(resources.GetObject("MonthCalendar1.BoldedDates"), Date), CType(resources.GetObject("MonthCalendar1.BoldedDates1"), Date)}
        MonthCalendar1.MaxSelectionCount = 1
        MonthCalendar1.Name = "MonthCalendar1"
        MonthCalendar1.TabStop = False
        ' 
        ' Button_Einstellungen
        ' 
        resources.ApplyResources(Button_Einstellungen, "Button_Einstellungen")
        Button_Einstellungen.BackColor = Color.Transparent
        Button_Einstellungen.BackgroundImage = My.Resources.Resources.Untitled_design__10_
        Button_Einstellungen.Name = "Button_Einstellungen"
        Button_Einstellungen.UseVisualStyleBackColor = False
        ' 
        ' ImageList1
        ' 
        ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), ImageListStreamer)
        ImageList1.TransparentColor = Color.Transparent
        ImageList1.Images.SetKeyName(0, "Unbenannt-1.jpg")
        ImageList1.Images.SetKeyName(1, "Untitled_design__17_-removebg-preview.png")
        ' 
        ' Timer1
        ' 
        ' 
        ' ProgressBar
        ' 
        resources.ApplyResources(ProgressBar, "ProgressBar")
        ProgressBar.Name = "ProgressBar"
        ProgressBar.UseWaitCursor = True
        ' 
        ' Eins
        ' 
        resources.ApplyResources(Eins, "Eins")
        Eins.BackColor = Color.Black
        Eins.Name = "Eins"
        Eins.UseVisualStyleBackColor = False
        ' 
        ' Zwei
        ' 
        resources.ApplyResources(Zwei, "Zwei")
        Zwei.BackColor = Color.Black
        Zwei.Name = "Zwei"
        Zwei.UseVisualStyleBackColor = False
        ' 
        ' Zwölf
        ' 
        resources.ApplyResources(Zwölf, "Zwölf")
        Zwölf.BackColor = Color.Black
        Zwölf.Name = "Zwölf"
        Zwölf.UseVisualStyleBackColor = False
        ' 
        ' Elf
        ' 
        resources.ApplyResources(Elf, "Elf")
        Elf.BackColor = Color.Black
        Elf.Name = "Elf"
        Elf.UseVisualStyleBackColor = False
        ' 
        ' Zehn
        ' 
        resources.ApplyResources(Zehn, "Zehn")
        Zehn.BackColor = Color.Black
        Zehn.Name = "Zehn"
        Zehn.UseVisualStyleBackColor = False
        ' 
        ' Neun
        ' 
        resources.ApplyResources(Neun, "Neun")
        Neun.BackColor = Color.Black
        Neun.Name = "Neun"
        Neun.UseVisualStyleBackColor = False
        ' 
        ' Acht
        ' 
        resources.ApplyResources(Acht, "Acht")
        Acht.BackColor = Color.Black
        Acht.Name = "Acht"
        Acht.UseVisualStyleBackColor = False
        ' 
        ' Sieben
        ' 
        resources.ApplyResources(Sieben, "Sieben")
        Sieben.BackColor = Color.Black
        Sieben.Name = "Sieben"
        Sieben.UseVisualStyleBackColor = False
        ' 
        ' Sechs
        ' 
        resources.ApplyResources(Sechs, "Sechs")
        Sechs.BackColor = Color.Black
        Sechs.Name = "Sechs"
        Sechs.UseVisualStyleBackColor = False
        ' 
        ' Funf
        ' 
        resources.ApplyResources(Funf, "Funf")
        Funf.BackColor = Color.Black
        Funf.Name = "Funf"
        Funf.UseVisualStyleBackColor = False
        ' 
        ' Vier
        ' 
        resources.ApplyResources(Vier, "Vier")
        Vier.BackColor = Color.Black
        Vier.Name = "Vier"
        Vier.UseVisualStyleBackColor = False
        ' 
        ' Drei
        ' 
        resources.ApplyResources(Drei, "Drei")
        Drei.BackColor = Color.Black
        Drei.Name = "Drei"
        Drei.UseVisualStyleBackColor = False
        ' 
        ' DreizehnZwei
        ' 
        resources.ApplyResources(DreizehnZwei, "DreizehnZwei")
        DreizehnZwei.BackColor = Color.Gray
        DreizehnZwei.Name = "DreizehnZwei"
        DreizehnZwei.UseVisualStyleBackColor = False
        ' 
        ' DreizehnEins
        ' 
        resources.ApplyResources(DreizehnEins, "DreizehnEins")
        DreizehnEins.BackColor = Color.Gray
        DreizehnEins.Name = "DreizehnEins"
        DreizehnEins.UseVisualStyleBackColor = False
        ' 
        ' Heute
        ' 
        resources.ApplyResources(Heute, "Heute")
        Heute.BackColor = Color.White
        Heute.ForeColor = Color.PaleGoldenrod
        Heute.Name = "Heute"
        ' 
        ' Form1
        ' 
        resources.ApplyResources(Me, "$this")
        AutoScaleMode = AutoScaleMode.Font
        BackColor = SystemColors.ButtonShadow
        Controls.Add(DreizehnZwei)
        Controls.Add(DreizehnEins)
        Controls.Add(Eins)
        Controls.Add(Zwei)
        Controls.Add(Zwölf)
        Controls.Add(Elf)
        Controls.Add(Zehn)
        Controls.Add(Neun)
        Controls.Add(Acht)
        Controls.Add(Sieben)
        Controls.Add(Sechs)
        Controls.Add(Funf)
        Controls.Add(Vier)
        Controls.Add(Drei)
        Controls.Add(Heute)
        Controls.Add(ProgressBar)
        Controls.Add(Button_Einstellungen)
        Controls.Add(MonthCalendar1)
        FormBorderStyle = FormBorderStyle.None
        Name = "Form1"
        ShowIcon = False
        StartPosition = FormStartPosition.Manual
        ResumeLayout(False)
    End Sub
    Friend WithEvents MonthCalendar1 As MonthCalendar
    Friend WithEvents Button_Einstellungen As Button
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents Timer1 As Timer
    Friend WithEvents ProgressBar As ProgressBar
    Friend WithEvents Eins As Button
    Friend WithEvents Zwei As Button
    Friend WithEvents Zwölf As Button
    Friend WithEvents Elf As Button
    Friend WithEvents Zehn As Button
    Friend WithEvents Neun As Button
    Friend WithEvents Acht As Button
    Friend WithEvents Sieben As Button
    Friend WithEvents Sechs As Button
    Friend WithEvents Funf As Button
    Friend WithEvents Vier As Button
    Friend WithEvents Drei As Button
    Friend WithEvents DreizehnZwei As Button
    Friend WithEvents DreizehnEins As Button
    Friend WithEvents Heute As Label
End Class
End Namespace
