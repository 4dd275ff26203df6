' Main window of a room reservation calendar backed by an OleDb database. On load it connects, or
' shows a fallback form if connecting throws, then marks the fourteen room buttons as free and
' enables them. Changing the calendar date rereads the reservierung table and colours each room
' booked on that date. A room button passes the selected day, the day before and the button's name
' to the booking form. Right-clicking a date offers the booking list for it. Every query opens
' readerReservierung on conn and closes it before the next one, and closing this window ends the
' whole process.
Imports System.Drawing.Printing
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports System.Data.OleDb
Namespace Reservierung_JallaDor
Public Class Form1
    ''' <summary>
    ''' Captured at load, before any resize, as the baseline that Form1_ResizeEnd divides by.
    ''' </summary>
    Private defaultMonthCalendarSize As Size
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        defaultMonthCalendarSize = MonthCalendar1.Size
        Try
            verbindungsaufbau()
        Catch ex As Exception
            ' If the connection fails, the fallback form is shown, this one hidden and loading stops.
            KeineDatenbankform.Show()
            Me.Hide()
            Exit Sub
        End Try
        ' Both label steps run only after verbindungsaufbau succeeded, since beschriftung queries
        ' through conn.
        zimmerbeschriftung()
        beschriftung()

        ' All fourteen buttons start as free; MonthCalendar1_DateChanged later finds them again by
        ' their Name in Controls.
        Eins.BackColor = farbefreiesfeld
        Zwei.BackColor = farbefreiesfeld
        Drei.BackColor = farbefreiesfeld
        Vier.BackColor = farbefreiesfeld
        Funf.BackColor = farbefreiesfeld
        Sechs.BackColor = farbefreiesfeld
        Sieben.BackColor = farbefreiesfeld
        Acht.BackColor = farbefreiesfeld
        Neun.BackColor = farbefreiesfeld
        Zehn.BackColor = farbefreiesfeld
        Elf.BackColor = farbefreiesfeld
        Zwölf.BackColor = farbefreiesfeld
        DreizehnEins.BackColor = farbefreiesfeld
        DreizehnZwei.BackColor = farbefreiesfeld
        Heute_belgen()
    End Sub

    Private Sub Form1_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Environment.Exit(0)
    End Sub

    ''' <summary>
    ''' Colours the Heute marker and enables every room button; it leaves the button colours
    ''' unchanged.
    ''' </summary>
    Private Sub Heute_belgen()
        Heute.BackColor = farbeheute
        Eins.Enabled = True
        Zwei.Enabled = True
        Drei.Enabled = True
        Vier.Enabled = True
        Funf.Enabled = True
        Sechs.Enabled = True
        Sieben.Enabled = True
        Acht.Enabled = True
        Neun.Enabled = True
        Zehn.Enabled = True
        Elf.Enabled = True
        Zwölf.Enabled = True
        DreizehnEins.Enabled = True
        DreizehnZwei.Enabled = True
    End Sub

    ''' <summary>
    ''' Used before each repaint so that a room booked on a previously selected date does not stay
    ''' coloured.
    ''' </summary>
    Private Sub belegunsreset()
        Eins.BackColor = farbefreiesfeld
        Zwei.BackColor = farbefreiesfeld
        Drei.BackColor = farbefreiesfeld
        Vier.BackColor = farbefreiesfeld
        Funf.BackColor = farbefreiesfeld
        Sechs.BackColor = farbefreiesfeld
        Sieben.BackColor = farbefreiesfeld
        Acht.BackColor = farbefreiesfeld
        Neun.BackColor = farbefreiesfeld
        Zehn.BackColor = farbefreiesfeld
        Elf.BackColor = farbefreiesfeld
        Zwölf.BackColor = farbefreiesfeld
        DreizehnEins.BackColor = farbefreiesfeld
        DreizehnZwei.BackColor = farbefreiesfeld
    End Sub
    ''' <summary>
    ''' Filled on each room click and handed to Buchungbearbeiten; tag2 is a String and receives the
    ''' day number by implicit conversion.
    ''' </summary>
    Dim monatnummer1 As Integer, monatnummer2 As Integer, tag1 As Integer, tag2 As String
    Private Sub button_click(sender As Object, e As EventArgs) Handles Eins.Click, Zwei.Click, Drei.Click, Vier.Click, Funf.Click, Sechs.Click, Sieben.Click, Acht.Click, Neun.Click, Zehn.Click, Elf.Click, Zwölf.Click, DreizehnZwei.Click, DreizehnEins.Click
        Dim zimmerart As String
        ' Example: selecting 1 March 2024 gives tag1 = 1, tag2 = "29", monatnummer1 = 3 and
        ' monatnummer2 = 2, because AddDays crosses the month boundary.
        tag1 = MonthCalendar1.SelectionStart.Day
        tag2 = MonthCalendar1.SelectionStart.AddDays(-1).Day
        monatnummer1 = MonthCalendar1.SelectionStart.Month
        monatnummer2 = MonthCalendar1.SelectionStart.AddDays(-1).Month
        ' The clicked button's Name identifies the room, so renaming a button changes the value
        ' the booking form receives.
        zimmerart = DirectCast(sender, Button).Name
        Buchungbearbeiten.zimmerart = zimmerart
        Buchungbearbeiten.tag1 = tag1
        Buchungbearbeiten.tag2 = tag2
        Buchungbearbeiten.monatnummer1 = monatnummer1
        Buchungbearbeiten.monatnummer2 = monatnummer2
        Buchungbearbeiten.Jahr = MonthCalendar1.SelectionStart.Year
        ' All values are assigned before Show so the booking form has them when it appears.
        Buchungbearbeiten.Show()
        Me.Hide()
    End Sub

    Private Sub Button_Einstellungen_Click(sender As Object, e As EventArgs) Handles Button_Einstellungen.Click
        Einstellungen.Show()
        Einzelrechnung.Show()
        Sammelrechnung.Show()
        Buchungsliste.Show()
        Me.Hide()
    End Sub

    Private Sub beschriftung()
        Dim bytZVorhanden As Byte

        'Erst Beschriftung der Zimmer nach Datum
        'Belegung laden
        cmdReservierung = New OleDbCommand("select * from reservierung", conn)
        readerReservierung = cmdReservierung.ExecuteReader
        ' DoEvents keeps the window responsive while rows are read.
        Application.DoEvents()

        Dim nach_datum As New List(Of String)
        While readerReservierung.Read
            nach_datum = readerReservierung.Item("Datum").ToString.Split(",").ToList
            'Durchlaufen aller Zimmer wegen Kontrolle Datum
            For Each feld In feldliste
                ' For each room, the flag ends at 1 only if a split Datum entry equals the room
                ' name exactly, and at 0 for a row whose Storniert is "ja".
                bytZVorhanden = 1
                If readerReservierung.Item("Storniert") = "ja" Then
                    bytZVorhanden = 0
                Else
                    For Each zimmer In nach_datum
                        If zimmer = feld.Item("name") Then
                            bytZVorhanden = 1
                            Exit For
                        Else
                            bytZVorhanden = 0
                        End If
                    Next
                End If
            Next
            Application.DoEvents()
        End While
        ' The reader must be closed because the next query reuses the same connection.
        readerReservierung.Close()
    End Sub

    ''' <summary>
    ''' Datum holds comma-separated entries. Example: for "5.3.2024,Eins.3.2024" with 5 March 2024
    ''' selected, "5.3.2024" is present and "Eins.3.2024" matches the room Eins, so the Eins button
    ''' turns farbebelegtesfeld.
    ''' </summary>
    Private Sub MonthCalendar1_DateChanged(sender As Object, e As DateRangeEventArgs) Handles MonthCalendar1.DateChanged
        Dim bytZVorhanden As Byte

        'Erst Beschriftung der Zimmer nach Datum
        'Alle Datenbankeinträge durchlaufen
        'Belegung laden
        cmdReservierung = New OleDbCommand("select * from reservierung", conn)
        readerReservierung = cmdReservierung.ExecuteReader
        Application.DoEvents()

        belegunsreset()

        ' Static, so it keeps its value across calls; setting it to -1 stops the nested call below
        ' from recursing again.
        Static switchMonat As Integer = 1
        Dim nach_datum As New List(Of String)
        While readerReservierung.Read
            'Durchlaufen aller Zimmer wegen Kontrolle Datum
            nach_datum = readerReservierung.Item("Datum").ToString.Split(",").ToList
            For Each feld In feldliste
                bytZVorhanden = 1
                If readerReservierung.Item("Storniert") = "ja" Then
                    bytZVorhanden = 0
                    ' A cancelled row leaves the room loop at once, so it never colours any
                    ' button.
                    Exit For
                Else
                    For Each zimmer In nach_datum
                        Dim monatnummer = MonthCalendar1.SelectionStart.Month
                        ' This local jahr hides the class field of the same name, which only the
                        ' right-click handler sets.
                        Dim jahr As Integer = MonthCalendar1.SelectionStart.Year
                        ' The key is built from Integer.ToString without padding, so stored
                        ' entries must read "5.3.2024", not "05.03.2024".
                        If Not nach_datum.Contains((MonthCalendar1.SelectionStart.Day).ToString & "." & monatnummer.ToString & "." & jahr.ToString) Then
                            ' On the first day of a month, a row without that date triggers
                            ' loadKalender and a single rerun of this handler.
                            If (MonthCalendar1.SelectionStart.Day).ToString = 1 And switchMonat = 1 Then
                                monatnummer = MonthCalendar1.SelectionStart.AddMonths(-1).Month
                                jahr = MonthCalendar1.SelectionStart.AddMonths(-1).Year
                                switchMonat = -1
                                ' Closed before loadKalender and the nested call, because the
                                ' nested call opens a new reader on the same connection.
                                readerReservierung.Close()
                                loadKalender()
                                MonthCalendar1_DateChanged(sender, e)
                                ' Restored after the nested call returns, so the next date change
                                ' may take this branch again.
                                switchMonat = 1
                                Exit Sub
                            End If
                            If zimmer = feld.Item("name") & "." & monatnummer.ToString & "." & jahr.ToString Then
                                bytZVorhanden = 1
                                Exit For
                            Else
                                bytZVorhanden = 0
                            End If
                        Else
                            If zimmer = feld.Item("name") & "." & monatnummer.ToString & "." & jahr.ToString Then
                                bytZVorhanden = 1
                                ' The control is looked up by the room's name, so each name in
                                ' feldliste must match a button's Name on this form.
                                Controls(feld.Item("name")).BackColor = farbebelegtesfeld
                                Exit For
                            Else
                                bytZVorhanden = 0
                            End If

                        End If
                    Next
                End If
            Next
            Application.DoEvents()
        End While
        readerReservierung.Close()
    End Sub

    ''' <summary>
    ''' Set on right-click and read later by Datumklick when the menu item is chosen.
    ''' </summary>
    Dim jahr As Integer, monat As Integer, datumszahl As Integer
    Private Sub MonthCalendar1_MouseDown(sender As Object, e As MouseEventArgs) Handles MonthCalendar1.MouseDown

        ' Only the right button records a date; a left click is left to the calendar itself.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim ergebnis1 = MonthCalendar1.HitTest(e.Location)
            datumszahl = ergebnis1.Time.Day
            jahr = ergebnis1.Time.Year
            monat = ergebnis1.Time.Month

            Dim kontextmenu As New ContextMenu
            kontextmenu.MenuItems.Add("Buchungsliste anzeigen", AddressOf Datumklick)
            ' A new menu is built on every right-click and assigned to the form, replacing the
            ' previous one.
            ContextMenu = kontextmenu


        End If
    End Sub

    Private Sub Datumklick()
        ' The list gets the right-clicked date.
        Buchungsliste.Datum = New Date(jahr, monat, datumszahl)
        Buchungsliste.Datumsetzen()
        ' Datum is assigned before Datumsetzen runs, and Jahr comes from the same stored year.
        Buchungsliste.Jahr = jahr
        Buchungsliste.Show()
        Me.Hide()
    End Sub

    Dim timcount As Integer
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Steps 10, 20 … 100 and then back to 0, so the value never leaves 0 to 100 and the bar
        ' keeps cycling.
        If timcount = 100 Then
            timcount = 0
        Else
            timcount = timcount + 10
        End If

        ProgressBar.Value = timcount
    End Sub

    Private Sub Form1_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        ' Berechnen der Skalierungsfaktoren
        Dim scaleFactorX As Double = Me.ClientSize.Width / defaultMonthCalendarSize.Width
        Dim scaleFactorY As Double = Me.ClientSize.Height / defaultMonthCalendarSize.Height

    End Sub
End Class
End Namespace
