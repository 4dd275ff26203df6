Imports Reservierung_JallaDor

''' <summary>
''' The tests work the booking forms through their controls and then read the stored rows of
''' offene_Buchungen back.
''' </summary>
Public Class BuchungTests
    ''' <summary>
    ''' Room 3 costs 40 per person and night with 10 single-room surcharge; Kurtaxe 2,50, pet 5.
    ''' </summary>
    Shared Sub Preise()
        ' The amounts asserted below all follow from these rates, and the inserted row supplies
        ' 'Booking' as a platform.
        Ausfuehren("UPDATE Zimmer SET PreisproPerson = 40, EZZuschlag = 10 WHERE ZimmerID = 3;
                    UPDATE Zusatzpreise SET Kurtaxe = 2.5, Hund = 5, Umsatzsteuer = 10 WHERE ID = 1;
                    INSERT INTO Plattformdata (Plattform, Firmenname, Strasse, Ort, Land, Zahlungsfrist) VALUES ('Booking', 'Booking B.V.', 'Herengracht 597', 'Amsterdam', 'Niederlande', 14)")
    End Sub

    <Fact>
    Sub ReservierungEintragen_speichertDieBuchungMitIhrenBetraegen()
        NeueDatenbank()
        Preise()
        ' The callback casts the opened form to Reservierung_hinzufuegen, so Button1 is expected
        ' to open that form.
        Dim menue As New IxdeRen.Form1
        menue.Show()
        Dim texte = Dialoge(Sub() menue.Button1.PerformClick(),
            Sub(f)
                Dim neu = DirectCast(f, Reservierung_hinzufuegen)
                ' 1 to 4 Dec gives 3 nights.
                neu.anreisedtp.Value = #12/1/2026#
                neu.abreisedtp.Value = #12/4/2026#
                ' Index 2 is ZimmerID 3, the room that Preise prices.
                neu.zimmercmbox.SelectedIndex = 2
                ' With exactly one person, the single-room surcharge of 10 is kept.
                neu.personentxb.Text = "1"
                neu.haustierchk.Checked = True
                ' The comma decimal is expected to be stored as 12.5.
                neu.sonstpreistxb.Text = "12,50"
                neu.vornametxb.Text = "Anna"
                neu.nachnametxb.Text = "Berger"
                neu.plattformcmbox.Text = "Booking"
                neu.savebtn.PerformClick()
            End Sub)
        menue.Close()

        Assert.Equal({"Reservierung eintragen"}, texte)
        Dim buchung = Abfrage("SELECT * FROM offene_Buchungen").Rows.Cast(Of DataRow)().Single()
        Assert.Equal(#12/1/2026#, buchung("Anreise"))
        ' Integer columns are expected back as Long, hence 3L.
        Assert.Equal(3L, buchung("ZimmerID"))
        Assert.Equal(3L, buchung("Naechte"))
        Assert.Equal(40.0, buchung("Zimmerpreis"))
        Assert.Equal(10.0, buchung("EZ_Zuschlag"))
        Assert.Equal(15.0, buchung("Haustier"))
        Assert.Equal(12.5, buchung("Sonstpreis"))
        ' 3 × (1 × 40 + 10) + 3 × 5 + 12.5 = 150 + 15 + 12.5 = 177.5.
        Assert.Equal(177.5, buchung("Preisexkl"))
        ' 177.5 plus Kurtaxe of 3 nights × 1 person × 2.5 = 185.
        Assert.Equal(185.0, buchung("Preisinkl"))
        Assert.Equal("Booking", buchung("Plattform"))
        ' The INSERT passes False as the value for Rechnung.
        Assert.Equal(False, buchung("Rechnung"))
    End Sub

    <Fact>
    Sub ReservierungEintragen_falscheEingabe_speichertNichts()
        NeueDatenbank()
        Dim neu As New Reservierung_hinzufuegen
        neu.Show()
        neu.anreisedtp.Value = #12/4/2026#
        ' Same day in and out gives 0 nights, so the date check refuses the save.
        neu.abreisedtp.Value = #12/4/2026#
        neu.personentxb.Text = "2"
        Dim texte = Dialoge(Sub() neu.savebtn.PerformClick())
        ' Two nights pass the date check, but "zwei" fails Integer.TryParse.
        neu.abreisedtp.Value = #12/6/2026#
        neu.personentxb.Text = "zwei"
        texte.AddRange(Dialoge(Sub() neu.savebtn.PerformClick()))
        neu.Close()

        Assert.Equal({"Die Abreise muss nach der Anreise liegen.", "Bitte die Anzahl der Personen als ganze Zahl eingeben."}, texte)
        ' Both refusals return before ExecuteNonQuery, so no row is written.
        Assert.Equal(0, Abfrage("SELECT * FROM offene_Buchungen").Rows.Count)
    End Sub

    <Fact>
    Sub BuchungBearbeiten_speichertNeueBetraege()
        NeueDatenbank()
        Preise()
        ' This row is the booking the first test stores, with the same amounts.
        Ausfuehren("INSERT INTO offene_Buchungen (Anreise, Abreise, ZimmerID, Naechte, Vorname, Nachname, Personen, Zimmerpreis, EZ_Zuschlag, Haustier, Sonstpreis, Preisexkl, Preisinkl, Plattform, Rechnung)
                    VALUES ('2026-12-01 00:00:00', '2026-12-04 00:00:00', 3, 3, 'Anna', 'Berger', 1, 40, 10, 15, 12.5, 177.5, 185, 'Booking', 0)")
        Dim menue As New IxdeRen.Form1
        menue.Show()
        Dim liste As DataTable = Nothing
        Dialoge(Sub() menue.Button9.PerformClick(),
            Sub(f)
                Dim bearbeiten = DirectCast(f, Buchungbearbeiten)
                ' 2 Dec lies between Anreise and Abreise, and the change reloads the list.
                bearbeiten.datumdtp.Value = #12/2/2026#
                ' Clicking row 0 fills the fields and sets buchungID.
                Zelleklicken(bearbeiten.DataGridView1, 0)
                Assert.Equal("Anna", bearbeiten.vornametxb.Text)
                ' Two persons set the single-room surcharge to 0.
                bearbeiten.personentxb.Text = "2"
                bearbeiten.savebtn.PerformClick()
                liste = bearbeiten.DataGridView1.DataSource
            End Sub)
        menue.Close()

        Dim buchung = Abfrage("SELECT * FROM offene_Buchungen").Rows(0)
        Assert.Equal(2L, buchung("Personen"))
        Assert.Equal(0.0, buchung("EZ_Zuschlag"))
        ' 3 × (2 × 40 + 0) + 15 + 12.5 = 267.5.
        Assert.Equal(267.5, buchung("Preisexkl"))
        ' 267.5 + 3 × 2 × 2.5 = 282.5.
        Assert.Equal(282.5, buchung("Preisinkl"))
        ' The grid was rebound after saving, so it already shows the new Preisinkl.
        Assert.Equal(282.5, liste.Rows(0)("Preisinkl"))
    End Sub
End Class
