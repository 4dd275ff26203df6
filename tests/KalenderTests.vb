Imports Reservierung_JallaDor

''' <summary>
''' Drives the calendar the way a user reaches it and checks what it shows and which windows it
''' opens. Each test builds a fresh database with NeueDatenbank, seeds rows with Ausfuehren, opens
''' the calendar through KalenderOeffnen and ends in a Finally block that calls Aufraeumen.
''' Aufraeumen disposes every open window rather than closing the calendar. Because the database
''' path is a shared setting, each test depends on NeueDatenbank having run first.
''' </summary>
Public Class KalenderTests
    ''' <summary>
    ''' Opens the calendar from the main menu's "Kalender" button, as the user does.
    ''' </summary>
    Shared Function KalenderOeffnen() As Form1
        Dim menue As New IxdeRen.Form1
        menue.Show()
        ' Button5 opens the calendar. The unqualified Form1 is the calendar, and IxdeRen.Form1 is
        ' the menu. Single on the return line throws if the click left no calendar open, or more
        ' than one.
        menue.Button5.PerformClick()
        ' Closing the menu here leaves the calendar open, and the lookup on the next line depends
        ' on that.
        menue.Close()
        Return Application.OpenForms.OfType(Of Form1)().Single()
    End Function

    ''' <summary>
    ''' Closing the calendar ends the program, so the tests dispose of their windows instead.
    ''' </summary>
    Shared Sub Aufraeumen()
        ' ToList copies OpenForms first, because disposing a form removes it from that collection
        ' while the loop would still be walking it.
        For Each fenster In Application.OpenForms.Cast(Of Form)().ToList()
            fenster.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' The bookings lie in next year, so that a year lost on the way shows.
    ''' </summary>
    Public Shared ReadOnly Jahr As Integer = Today.Year + 1

    Shared Sub ZweiBuchungen()
        ' Rooms 3 and 5 are both occupied on 2 December. The November stay in room 3 ends before
        ' December, so a query for the 2nd should match only the first two rows. Rechnung 0 leaves
        ' all of them uninvoiced.
        Ausfuehren("INSERT INTO offene_Buchungen (Anreise, Abreise, ZimmerID, Naechte, Vorname, Nachname, Personen, Preisinkl, Plattform, Rechnung) VALUES
                    ('" & Jahr & "-12-01 00:00:00', '" & Jahr & "-12-04 00:00:00', 3, 3, 'Anna', 'Berger', 1, 185, 'Booking', 0),
                    ('" & Jahr & "-12-02 00:00:00', '" & Jahr & "-12-05 00:00:00', 5, 3, 'Karl', 'Huber', 2, 240, 'Booking', 0),
                    ('" & Jahr & "-11-20 00:00:00', '" & Jahr & "-11-22 00:00:00', 3, 2, 'Eva', 'Maier', 2, 160, 'Booking', 0)")
    End Sub

    <Fact>
    Sub Kalender_zeigtDieZimmerAusDerDatenbank()
        NeueDatenbank()
        ' The room is renamed in the database, so the label on the next assertions can only come
        ' from the Zimmer table.
        Ausfuehren("UPDATE Zimmer SET Zimmer = 'Seeblick' WHERE ZimmerID = 3")
        Dim kalender = KalenderOeffnen()
        Try
            Assert.True(kalender.Visible)
            Assert.Equal("Seeblick", kalender.Drei.Text)
            ' Room 13/2 keeps its default text and, further down, the same colour as Eins, while
            ' Drei must not be black.
            Assert.Equal("Zimmer 13/2", kalender.DreizehnZwei.Text)
            Assert.NotEqual(Color.Black, kalender.Drei.BackColor)
            Assert.Equal(kalender.Eins.BackColor, kalender.DreizehnZwei.BackColor)
        Finally
            Aufraeumen()
        End Try
    End Sub

    <Fact>
    Sub Datumswahl_zeigtDieBelegtenZimmer_auchAmErstenEinesMonats()
        NeueDatenbank()
        Ausfuehren("INSERT INTO reservierung (Datum, Storniert) VALUES ('Drei.12.2026,5.12.2026', 'nein'), ('Eins.11.2026,30.11.2026', 'ja')")
        Dim kalender = KalenderOeffnen()
        Try
            ' Selecting the 5th first marks Drei as taken (a colour unlike Eins). Selecting the
            ' 1st afterwards must enable it and give it Eins's colour again, which is the
            ' first-of-month case the test name refers to.
            kalender.MonthCalendar1.SetDate(#12/5/2026#)
            Assert.NotEqual(kalender.Eins.BackColor, kalender.Drei.BackColor)
            kalender.MonthCalendar1.SetDate(#12/1/2026#)
            Assert.Equal(#12/1/2026#, kalender.MonthCalendar1.SelectionStart)
            Assert.True(kalender.Drei.Enabled)
            Assert.Equal(kalender.Eins.BackColor, kalender.Drei.BackColor)
        Finally
            Aufraeumen()
        End Try
    End Sub

    <Fact>
    Sub Zimmerklick_zeigtDieBuchungDiesesZimmersAnDiesemTag()
        NeueDatenbank()
        ZweiBuchungen()
        Dim kalender = KalenderOeffnen()
        Try
            kalender.MonthCalendar1.SetDate(New Date(Jahr, 12, 2))
            ' Clicking Drei on the 2nd hides the calendar and opens Buchungbearbeiten for that
            ' room and day. Only the room 3 stay covering the 2nd is listed, not room 5's stay or
            ' the November stay.
            kalender.Drei.PerformClick()
            Dim bearbeiten = Application.OpenForms.OfType(Of Buchungbearbeiten)().Single()
            Assert.False(kalender.Visible)
            Assert.Equal("Drei", bearbeiten.zimmerart)
            Assert.Equal(New Date(Jahr, 12, 2), bearbeiten.datumdtp.Value.Date)
            Dim liste As DataTable = bearbeiten.DataGridView1.DataSource
            Assert.Equal({"Anna"}, liste.Rows.Cast(Of DataRow)().Select(Function(z) z("Vorname")))
        Finally
            Aufraeumen()
        End Try
    End Sub

    <Fact>
    Sub Rechtsklick_BuchungslisteAnzeigen_listetDieBuchungenDesTages()
        NeueDatenbank()
        ZweiBuchungen()
        Dim kalender = KalenderOeffnen()
        Try
            kalender.MonthCalendar1.SetDate(New Date(Jahr, 12, 20))
            ' The right click lands on the 2nd, not on the selected 20th.
            Dim tag = (From x In Enumerable.Range(0, kalender.MonthCalendar1.Width) From y In Enumerable.Range(0, kalender.MonthCalendar1.Height)
                       Let treffer = kalender.MonthCalendar1.HitTest(x, y)
                       Where treffer.HitArea = MonthCalendar.HitArea.Date AndAlso treffer.Time = New Date(Jahr, 12, 2)).First().treffer.Point
            ' OnMouseDown is protected, so it is invoked by reflection with the right button at
            ' the point found above. Every pixel of the control was hit-tested until one landed on
            ' the 2nd.
            Dim rechtsklick = GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            rechtsklick.Invoke(kalender.MonthCalendar1, {New MouseEventArgs(MouseButtons.Right, 1, tag.X, tag.Y, 0)})
            Assert.Equal("Buchungsliste anzeigen", kalender.ContextMenu.MenuItems(0).Text)
            ' The first context-menu entry opens Buchungsliste for the right-clicked day. Both
            ' December stays covering the 2nd are expected, in insertion order.
            kalender.ContextMenu.MenuItems(0).PerformClick()
            Dim liste = Application.OpenForms.OfType(Of Buchungsliste)().Single()
            Assert.True(liste.Visible)
            Assert.False(kalender.Visible)
            Dim zeilen As DataTable = liste.DataGridView1.DataSource
            Assert.Equal({"Anna", "Karl"}, zeilen.Rows.Cast(Of DataRow)().Select(Function(z) z("Vorname")))
        Finally
            Aufraeumen()
        End Try
    End Sub

    <Fact>
    Sub Kalender_ohneDatenbank_fragtNachDerDatei()
        Dim pfad = NeueDatenbank()
        Dim menue As New IxdeRen.Form1
        menue.Show()
        ' The setting is pointed at a file that does not exist only after the menu is shown. The
        ' calendar button is therefore what meets the missing database, and it must show
        ' KeineDatenbankform.
        Global.My.MySettings.Default.datenbank = pfad & ".fehlt"
        Try
            menue.Button5.PerformClick()
            Assert.True(Application.OpenForms.OfType(Of KeineDatenbankform)().Single().Visible)
        Finally
            Aufraeumen()
        End Try
    End Sub

    <Fact>
    Sub Einstellungsknopf_oeffnetEinstellungenRechnungenUndListe()
        NeueDatenbank()
        Dim kalender = KalenderOeffnen()
        Try
            kalender.Button_Einstellungen.PerformClick()
            ' Sorting the names of the visible forms makes the check independent of opening order.
            ' Leaving Form1 out of the expected list also asserts that the calendar is hidden.
            Dim offen = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).Select(Function(f) f.Name).OrderBy(Function(n) n)
            Assert.Equal({"Buchungsliste", "Einstellungen", "Einzelrechnung", "Sammelrechnung"}, offen)
        Finally
            Aufraeumen()
        End Try
    End Sub
End Class
