' Main window of the booking program. On load it opens and immediately closes an ACE OLE DB
' connection to the file in My.Settings.datenbank, and shows KeineDatenbankform if that fails. It
' paints a diagonal white-to-aquamarine background and sizes, colours and stacks Button1 to
' Button9 below Label1. That layout is recomputed on load and on every size change. Most buttons
' and menu items open another form modally and dispose of it afterwards.
Imports System.Data.OleDb
Namespace IxdeRen
Public Class Form1
    ''' <summary>
    ''' hintergrund holds the colour chosen for the button currently being styled; hintergrund1 is
    ''' used for the button with one particular caption and hintergrund2 for all others.
    ''' </summary>
    Public hintergrund As Color
    Public hintergrund1 As Color
    Public hintergrund2 As Color
    Public version As String = "1.0.1"


    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' Width and Height are the outer form size, so the gradient runs from the top-left to the
        ' bottom-right corner of the whole window.
        Dim rectangle As New Rectangle(0, 0, Width, Height)
        Dim brush As New Drawing2D.LinearGradientBrush(rectangle, Color.White, Color.Aquamarine, Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(brush, rectangle)
        brush.Dispose()
    End Sub

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ' The connection is only opened to prove the database can be reached. Any exception,
            ' such as a missing file or provider, shows the dialog, and the layout still runs
            ' afterwards.
            Using connection As OleDbConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank)
                connection.Open()
            End Using
        Catch ex As Exception
            Dim k As New KeineDatenbankform
            k.ShowDialog()
        End Try
        Me.buttonstyle()

    End Sub

    ''' <summary>
    ''' Everything is derived from the form width. For example, with Width 800 each button gets
    ''' width 370, height 53 (370/7 rounded) and font size about 20.6. The right column then starts
    ''' at 800-(370+12+15)=403.
    ''' </summary>
    Sub buttonstyle()
        'style der Buttons
        hintergrund1 = Color.Red
        hintergrund2 = Color.DarkBlue
        Dim space As Integer = 12
        Dim space_y As Integer = 22
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is Button Then
                If ctl.Text = "Stornogebühr: Rechnung" Then
                    hintergrund = hintergrund1
                Else
                    hintergrund = hintergrund2
                End If
                ' The division yields a Double, which is rounded when it is stored in the Integer
                ' property.
                ctl.Width = Me.Width / 2 - 30
                ctl.Height = ctl.Width / 7
                ctl.Font = New System.Drawing.Font("Segoe UI", ctl.Width / 18)
                ' The column is chosen from the button's current Left. A button already placed in
                ' the right column keeps Left above 20 on later calls, so it stays there after
                ' resizing.
                If ctl.Left > 20 Then
                    ctl.Left = Me.Width - (ctl.Width + space + 15)
                Else
                    ctl.Left = space
                End If

                If ctl.Text = "Reservierung eintragen" Or ctl.Text = "Buchungsliste: Zeitraum" Then
                    ctl.Top = Label1.Top + Label1.Height + space_y + space_y
                End If


                RoundCornerButton(ctl, hintergrund)
            End If
        Next
        ' Row spacing is a fifth of the button height (53/5 gives 11), so the gaps scale with the
        ' buttons.
        space_y = Button1.Height / 5
        Dim start_y As Integer = Label1.Top + Label1.Height + space_y + space_y
        Dim start_y2 As Integer = start_y + Button1.Height + space_y
        Dim start_y3 As Integer = start_y2 + Button1.Height + space_y
        Dim start_y4 As Integer = start_y3 + Button1.Height + space_y
        Dim start_y5 As Integer = start_y4 + Button1.Height + space_y

        ' Buttons are paired in rows: 1–2, 3–4, 5–6, 7–8, with Button9 alone in the fifth row.
        Button1.Top = start_y
        Button2.Top = start_y
        Button3.Top = start_y2
        Button4.Top = start_y2
        Button5.Top = start_y3
        Button6.Top = start_y3
        Button7.Top = start_y4
        Button8.Top = start_y4
        Button9.Top = start_y5

        ' The title uses the button font size, so it grows and shrinks with the layout.
        Label1.Font = New System.Drawing.Font("Segoe UI", Button1.Font.Size, FontStyle.Bold Or FontStyle.Italic)
        Label1.Height = Label1.Font.Size * 2
    End Sub

    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click


    End Sub

    Private Sub RoundCornerButton(btn As Button, hintergrund As Color)
        btn.FlatStyle = FlatStyle.Flat
        btn.FlatAppearance.BorderSize = 0
        btn.BackColor = hintergrund
        btn.ForeColor = Color.White
        btn.Cursor = Cursors.Hand
        Dim gp As New Drawing2D.GraphicsPath()
        gp.StartFigure()
        ' Each corner arc has a diameter equal to the button height, which makes both ends of the
        ' button semicircular.
        gp.AddArc(New Rectangle(0, 0, btn.Height, btn.Height), 180, 90)
        gp.AddLine(10, 0, btn.Width - 20, 0)
        gp.AddArc(New Rectangle(btn.Width - btn.Height, 0, btn.Height, btn.Height), -90, 90)
        gp.AddLine(btn.Width, 20, btn.Width, btn.Height - 10)
        gp.AddArc(New Rectangle(btn.Width - btn.Height, btn.Height - btn.Height, btn.Height, btn.Height), 0, 90)
        gp.AddLine(btn.Width - 10, btn.Height, 20, btn.Height)
        gp.AddArc(New Rectangle(0, btn.Height - btn.Height, btn.Height, btn.Height), 90, 90)
        ' Closed, as Mono gives an open outline an empty region.
        gp.CloseFigure()
        ' The region clips both drawing and mouse hits to the rounded outline.
        btn.Region = New Region(gp)
        gp.Dispose()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim rh As New Reservierung_hinzufuegen
        rh.ShowDialog()
        rh.Dispose()
    End Sub


    ''' <summary>
    ''' Resizing re-runs the whole layout, including recreating fonts and regions for every button.
    ''' </summary>
    Private Sub Form1_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Me.buttonstyle()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim b As New Buchungsliste
        b.ShowDialog()
        b.Dispose()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' This form is shown non-modally through its default instance and is not disposed here.
        Reservierung_JallaDor.Form1.Show()
    End Sub

    Private Sub EinstellungenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles EinstellungenToolStripMenuItem1.Click
        Dim einstellungen As New Einstellungen
        einstellungen.ShowDialog()
        einstellungen.Dispose()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The default instance is shown modally and is not disposed, so it is reused on the next
        ' click.
        Sammelrechnung.ShowDialog()
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim bb As New Buchungbearbeiten
        bb.ShowDialog()
        bb.Dispose()
    End Sub

    ''' <summary>
    ''' End stops the process at once, without raising the form's closing events.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles BeendenToolStripMenuItem1.Click
        End
    End Sub

    Private Sub NachUpdatesSuchenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NachUpdatesSuchenToolStripMenuItem1.Click
        Dim app As New update
        app.ShowDialog()
        app.Dispose()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim einzel As New Einzelrechnung
        einzel.ShowDialog()
        einzel.Dispose()
    End Sub

    Private Sub Form1_Closing(sender As Object, e As ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim connection As OleDbConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank)
        connection.Close()
    End Sub
End Class
End Namespace
