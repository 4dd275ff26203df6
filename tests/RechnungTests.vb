Imports System.IO
Imports Reservierung_JallaDor

''' <summary>
''' Writes invoices through the program's forms and reads the resulting PDFs back as text to check
''' names, addresses, amounts and due dates. Buchungen seeds two stays and sets the invoice
''' settings. Dialoge and Zelleklicken then drive Einzelrechnung or Sammelrechnung, answering every
''' modal window so that no test blocks. The files land in fixed folders under the user's Documents
''' folder, named after the date or month. The tests therefore expect exactly the file names that
''' these fixed seeds produce.
''' </summary>
Public Class RechnungTests
    ''' <summary>
    ''' All invoice paths below are built under this folder's Vermietung subfolder.
    ''' </summary>
    Shared ReadOnly Dokumente As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

    ''' <summary>
    ''' Anna's stay from 1 to 4 December (177,50 net, 185 with Kurtaxe) on Booking, Karl's from
    ''' 28 November to 2 December (100 net, 110 with Kurtaxe) with no platform.
    ''' </summary>
    Shared Sub Buchungen()
        NeueDatenbank()
        BuchungTests.Preise()
        ' The second stay has an empty address and no platform. The no-platform test relies on
        ' this to get a due date of today.
        Ausfuehren("INSERT INTO offene_Buchungen (Anreise, Abreise, ZimmerID, Naechte, Vorname, Nachname, Personen, Zimmerpreis, EZ_Zuschlag, Haustier, Sonstpreis, Preisexkl, Preisinkl, Strasse, HausNr, PLZ, Ort, Email, Tel, Plattform, Vorgangsnummer, Rechnung) VALUES
                    ('2026-12-01 00:00:00', '2026-12-04 00:00:00', 3, 3, 'Anna', 'Berger', 1, 40, 10, 15, 12.5, 177.5, 185, 'Seeweg', '4', '5020', 'Salzburg', 'anna@example.org', '0662 1234', 'Booking', 'B-77', 0),
                    ('2026-11-28 00:00:00', '2026-12-02 00:00:00', 5, 4, 'Karl', 'Huber', 1, 25, 0, 0, 0, 100, 110, '', '', '', '', '', '', '', '', 0)")
        ' The invoice settings are set to known values so every test starts from the same
        ' settings.
        Global.My.MySettings.Default.firma = "Sonnental"
        Global.My.MySettings.Default.name = "Maria Sonnleitner"
    End Sub

    ''' <summary>
    ''' Picks a date and a booking in a shown Einzelrechnung and lets it write the invoice.
    ''' </summary>
    Shared Function Rechnen(einzel As Einzelrechnung, tag As Date, zeile As Integer) As List(Of String)
        einzel.DateTimePicker1.Value = tag
        ' Clicking the row selects the booking that the save button invoices. Row numbers depend
        ' on which stays overlap the chosen date.
        Zelleklicken(einzel.DataGridView1, zeile)
        ' Save runs inside Dialoge, so the message box and the PDF viewer it opens are answered,
        ' and their texts are returned.
        Return Dialoge(Sub() einzel.savebtn.PerformClick())
    End Function

    <Fact>
    Sub Einzelrechnung_schreibtDiePdfUndZeigtDieBuchungAlsVerrechnet()
        Buchungen()
        Dim menue As New IxdeRen.Form1
        menue.Show()
        Dim offen, verrechnet, ansicht As New List(Of String)
        ' Button4 opens Einzelrechnung modally, and the save inside it opens the pdfcreate viewer.
        ' The handler sees both windows. For the viewer it only records the shown file and lets
        ' Dialoge close it.
        Dim texte = Dialoge(Sub() menue.Button4.PerformClick(),
            Sub(f)
                If TypeOf f Is IxdeRen.pdfcreate Then
                    ansicht.Add(DirectCast(f, IxdeRen.pdfcreate).AxAcroPDF1.src)
                    Exit Sub
                End If
                Dim einzel = DirectCast(f, Einzelrechnung)
                ' On 2 December both seeded stays overlap (1–4 and 28 November–2 December), so
                ' both appear and row 0 is the platform stay.
                einzel.DateTimePicker1.Value = #12/2/2026#
                offen.AddRange(einzel.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(z) CStr(z.Cells("Vorname").Value)))
                Zelleklicken(einzel.DataGridView1, 0)
                einzel.savebtn.PerformClick()
                ' After saving, the checkbox switches the grid to invoiced bookings, where only
                ' the stay just invoiced may appear.
                einzel.CheckBox1.Checked = True
                verrechnet.AddRange(einzel.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(z) CStr(z.Cells("Vorname").Value)))
            End Sub)
        menue.Close()

        ' The name joins the departure date with a number: 04.12.2026_1 here, and 02.12.2026_2 for
        ' the other stay below.
        Dim datei = Path.Combine(Dokumente, "Vermietung", "End_Rechnungen", "2026", "04.12.2026_1.pdf")
        Assert.Equal({"Rechnung erstellen", "Rechnung: 04.12.2026_1.pdf"}, texte)
        Assert.Equal({"Anna", "Karl"}, offen)
        ' Slashes are unified on both sides so that the comparison holds whichever path separator
        ' each side produced.
        Assert.Equal({datei.Replace("/", "\")}, ansicht.Select(Function(t) t.Replace("/", "\")))
        Assert.Equal({"Anna"}, verrechnet)
        Dim text = PdfText(datei)
        Assert.Contains("Anna Berger", text)
        Assert.Contains("Seeweg 4", text)
        Assert.Contains("5020 Salzburg", text)
        ' Worked amounts: 177,5 net plus 10% tax (17,75) gives 195,25. Adding the Kurtaxe of 7,50
        ' (185 − 177,5) gives 202,75. A stay with a platform is due in 14 days.
        Assert.Contains("177,5 €", text)
        Assert.Contains("Umsatzsteuer 10%", text)
        Assert.Contains("17,75 €", text)
        Assert.Contains("195,25 €", text)
        Assert.Contains("7,50 €", text)
        Assert.Contains("202,75 €", text)
        Assert.Contains("Fälligkeitsdatum: " & Today.AddDays(14).ToString("dd.MM.yyyy"), text)
        Assert.Contains("innerhalb von 14 Tagen", text)
    End Sub

    <Fact>
    Sub Einzelrechnung_ohnePlattform_istSofortFaellig()
        Buchungen()
        Dim einzel As New Einzelrechnung
        einzel.Show()
        ' On 30 November only the stay starting 28 November is running, so row 0 is that booking.
        Rechnen(einzel, #11/30/2026#, 0)
        einzel.Close()

        Dim text = PdfText(Path.Combine(Dokumente, "Vermietung", "End_Rechnungen", "2026", "02.12.2026_2.pdf"))
        Assert.Contains("Karl", text)
        Assert.Contains("Fälligkeitsdatum: " & Today.ToString("dd.MM.yyyy"), text)
        ' Invoicing sets the Rechnung flag of that row to true, which is how the invoiced filter
        ' finds it.
        Assert.Equal(True, Abfrage("SELECT Rechnung FROM offene_Buchungen WHERE ID = 2").Rows(0)(0))
    End Sub

    <Fact>
    Sub Sammelrechnung_listetDenMonatDerPlattformUndSchreibtDiePdf()
        Buchungen()
        ' The December stay must join the platform invoice, and the November stay must stay out of
        ' it.
        Ausfuehren("INSERT INTO offene_Buchungen (Anreise, Abreise, ZimmerID, Naechte, Vorname, Nachname, Personen, Zimmerpreis, EZ_Zuschlag, Haustier, Preisexkl, Preisinkl, Plattform, Vorgangsnummer, Rechnung) VALUES
                    ('2026-12-10 00:00:00', '2026-12-12 00:00:00', 7, 2, 'Eva', 'Maier', 2, 30, 0, 0, 120, 130, 'Booking', 'B-78', 0),
                    ('2026-11-10 00:00:00', '2026-11-12 00:00:00', 7, 2, 'Otto', 'Novak', 2, 30, 0, 0, 120, 130, 'Booking', 'B-70', 0)")
        Dim menue As New IxdeRen.Form1
        menue.Show()
        Dim gaeste As New List(Of String)
        Dim texte = Dialoge(Sub() menue.Button6.PerformClick(),
            Sub(f)
                If TypeOf f IsNot Sammelrechnung Then Exit Sub
                Dim sammel = DirectCast(f, Sammelrechnung)
                sammel.plattformcmbox.SelectedItem = "Booking"
                sammel.monatcmbox.Text = "November"
                sammel.jahrcmbox.Text = "2026"
                sammel.suchbtn.PerformClick()
                ' The month is changed after the search: the invoice follows the month picked.
                sammel.monatcmbox.Text = "Dezember"
                sammel.createbtn.PerformClick()
                ' The grid is read after create. It then holds the December stays, so create
                ' queries again for the month now selected rather than reusing the November
                ' search.
                gaeste.AddRange(sammel.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(z) CStr(z.Cells("Vorname").Value)))
            End Sub)
        menue.Close()

        Dim ordner = Path.Combine(Dokumente, "Vermietung", "Plattform", "Booking")
        Assert.Equal({"Anna", "Eva"}, gaeste)
        ' Among the answered windows is a message naming the written file, month and year as
        ' 12.2026.pdf.
        Assert.Contains((ordner & "/12.2026.pdf").Replace("/", "\"), texte.Select(Function(t) t.Replace("/", "\")))
        Dim text = PdfText(Path.Combine(ordner, "12.2026.pdf"))
        Assert.Contains("Booking B.V.", text)
        ' The invoice number is the month and the two-digit year.
        Assert.Contains("Rechnungs-Nr.: 12/26", text)
        Assert.Contains("B-77", text)
        Assert.Contains("B-78", text)
        Assert.DoesNotContain("Otto", text)
        ' The platform invoice uses the prices including Kurtaxe: 185 + 130 = 315,00. Adding 10%
        ' (31,50) gives 346,50.
        Assert.Contains("315,00 €", text)
        Assert.Contains("31,50 €", text)
        Assert.Contains("346,50 €", text)
    End Sub

    <Fact>
    Sub Sammelrechnung_aufEinemEnglischenSystem_suchtDenMonat()
        Buchungen()
        Dim kultur = Threading.Thread.CurrentThread.CurrentCulture
        ' The old culture is restored in Finally, since the thread's culture would otherwise leak
        ' into later tests.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-US")
        Dim sammel As New Sammelrechnung
        Try
            sammel.Show()
            sammel.plattformcmbox.SelectedItem = "Booking"
            ' Index 11 picks the twelfth month, whatever language the month names are in. Only the
            ' December platform stay matches, so one row is expected.
            sammel.monatcmbox.SelectedIndex = 11
            sammel.jahrcmbox.Text = "2026"
            sammel.suchbtn.PerformClick()
            Assert.Equal(1, sammel.DataGridView1.RowCount)
        Finally
            sammel.Close()
            Threading.Thread.CurrentThread.CurrentCulture = kultur
        End Try
    End Sub

    <Fact>
    Sub Sammelrechnung_leereSuche_schreibtEineRechnungOhneZeilen()
        Buchungen()
        ' The invoice reads the default instance, which the program opens.
        Dim sammel = Global.My.MyProject.Forms.Sammelrechnung
        sammel.Show()
        sammel.plattformcmbox.SelectedItem = "Booking"
        sammel.monatcmbox.Text = "Oktober"
        sammel.jahrcmbox.Text = "2026"
        sammel.suchbtn.PerformClick()
        Assert.Equal(0, sammel.DataGridView1.RowCount)
        ' Even with no matching rows, create writes the October file, which shows a zero total and
        ' no guest.
        Dialoge(Sub() sammel.createbtn.PerformClick())
        sammel.Close()

        Dim text = PdfText(Path.Combine(Dokumente, "Vermietung", "Plattform", "Booking", "10.2026.pdf"))
        Assert.Contains("0,00 €", text)
        Assert.DoesNotContain("Anna", text)
    End Sub
End Class
