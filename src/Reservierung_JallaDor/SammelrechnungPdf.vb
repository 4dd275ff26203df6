' Builds a collective invoice PDF for one platform in two passes. The first pass reads the
' platform's address and payment term and the VAT rate from the database, then writes one table
' per entry of Sammelrechnung into Temp.pdf, followed by the net, VAT and gross rows. The second
' pass opens Temp.pdf with a stamper and draws the letterhead, column headings, footer, logo and
' page numbers onto every page, saving the result under the platform's folder. textfürtabelle
' builds each cell and leaves it in the eintrag field, so each call must be followed by AddCell
' before the next call. Loading the form starts the whole run and ends by showing the file in
' AxAcroPDF1.
Imports System.Data.OleDb

Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.html
Imports iTextSharp
Imports System.IO

Namespace Reservierung_JallaDor
Public Class SammelrechnungPdf

    Dim cmd As OleDbCommand
    ''' <summary>
    ''' Built once when the form is created, from the datenbank setting, using the ACE OLEDB
    ''' provider.
    ''' </summary>
    Dim connectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank
    Dim myConnection As OleDbConnection
    Dim dataReader As OleDbDataReader
    Dim adt As New OleDbDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' Holds the cell most recently built by textfürtabelle; callers read it right after each call.
    ''' </summary>
    Dim eintrag As PdfPCell
    ''' <summary>
    ''' Set to 0 when an invoice is begun and only raised by tabelle_rechnr; the program shows the
    ''' same form instance for every invoice.
    ''' </summary>
    Dim gesamtsumme As Double
    ''' <summary>
    ''' VAT rate in percent, kept as text and converted to Double wherever it is used in arithmetic.
    ''' </summary>
    Dim umsatzsteuer As String


    Private Sub SammelrechnungPdf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The connection is only created here; pdf_erstellen opens and closes it around each
        ' query.
        myConnection = New OleDbConnection(connectionString)
        pdf_erstellen()

    End Sub
    Sub pdf_erstellen()
        gesamtsumme = 0
        myConnection.Open()
        ' OleDb binds parameters by position to the ?, so the name "@Plattform" has no effect on
        ' matching.
        cmd = New OleDbCommand("SELECT * FROM Plattformdata WHERE Plattform = ?", myConnection)
        cmd.Parameters.AddWithValue("@Plattform", Sammelrechnung.plattform)
        dataReader = cmd.ExecuteReader()
        Dim zahlungsfrist As String
        Dim firmenname, strasse, ort, land, tel, email As String
        ' If several rows match, the values of the last row are the ones kept.
        While dataReader.Read()
            zahlungsfrist = dataReader("Zahlungsfrist")
            firmenname = dataReader("Firmenname") : strasse = dataReader("Strasse") : ort = dataReader("Ort") : land = dataReader("Land")
            ' Email and Telefonnummer may be DBNull and become empty strings; the other columns
            ' are assigned directly.
            email = If(IsDBNull(dataReader("Email")), "", dataReader("Email"))
            tel = If(IsDBNull(dataReader("Telefonnummer")), "", dataReader("Telefonnummer"))
        End While
        If myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If

        myConnection.Open()
        ' The row with ID 1 of Zusatzpreise holds the VAT rate used for every invoice.
        cmd = New OleDbCommand("SELECT * FROM Zusatzpreise WHERE ID = 1", myConnection)
        dataReader = cmd.ExecuteReader()
        While dataReader.Read()
            umsatzsteuer = dataReader("Umsatzsteuer")
        End While
        If myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If

        ' definitionen
        Dim ordner = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Vermietung\Plattform\" & Sammelrechnung.plattform

        ' A failure to create the folder is only reported as "Fehler 120"; the method then carries
        ' on.
        If Not System.IO.Directory.Exists(ordner) Then
            Try
                System.IO.Directory.CreateDirectory(ordner)
            Catch ex As Exception
                MsgBox("Fehler 120 " & ex.Message)
            End Try
        End If

        Dim dateiname As String = Sammelrechnung.datei & ".pdf"
        Dim file = ordner & "\" & dateiname
        Dim seitenzahl As Integer = 0
        ' The large top margin (290) and bottom margin (100) keep the flowing rows clear of the
        ' header block and footer that the second pass stamps onto every page.
        Dim doc As New Document(PageSize.A4, 55, 40, 290, 100)
        ' Temp.pdf in the program folder holds the first pass and is overwritten on each run.
        Dim tempdatei As New FileStream(Application.StartupPath & "\Temp.pdf", FileMode.Create)
        Dim pWriter As PdfWriter = PdfWriter.GetInstance(doc, tempdatei)
        Dim fontText = FontFactory.GetFont(Environment.GetFolderPath(Environment.SpecialFolder.Fonts) & "\Comic.ttf", 10)
        Dim fontTextkursiv = FontFactory.GetFont(Environment.GetFolderPath(Environment.SpecialFolder.Fonts) & "\Comic.ttf", 10, iTextSharp.text.Font.ITALIC)

        doc.Open()

        ' Tabelle erstellen

        For i As Integer = 0 To Sammelrechnung.eintraege - 1
            ' Each row of sammelrechnung1 has 11 columns in a fixed order, from arrival date
            ' through summe to vorgangsnummer; every entry becomes its own table, so page breaks
            ' only fall between entries.
            doc.Add(tabelle_rechnr(Sammelrechnung.sammelrechnung1(i, 0), Sammelrechnung.sammelrechnung1(i, 1), Sammelrechnung.sammelrechnung1(i, 2), Sammelrechnung.sammelrechnung1(i, 3), Sammelrechnung.sammelrechnung1(i, 4), Sammelrechnung.sammelrechnung1(i, 5), Sammelrechnung.sammelrechnung1(i, 6), Sammelrechnung.sammelrechnung1(i, 7), Sammelrechnung.sammelrechnung1(i, 8), Sammelrechnung.sammelrechnung1(i, 9), Sammelrechnung.sammelrechnung1(i, 10)))
        Next
        Dim direkt As PdfContentByte = pWriter.DirectContent
        ' GetVerticalPosition(True) is where the next content would start; the rule is drawn 5
        ' points below the last entry.
        Dim posY As Single = pWriter.GetVerticalPosition(True) - 5
        direkt.SetLineWidth(1)
        direkt.MoveTo(55, posY)
        direkt.LineTo(565, posY)
        direkt.Stroke()

        doc.Add(New Paragraph(Chunk.NEWLINE))
        doc.Add(New Paragraph(Chunk.NEWLINE))
        doc.Add(tabelle_summe("Netto", Format(gesamtsumme, "0.00") & " €"))
        ' VAT is net divided by 100 times the rate; for a net of 250 and a rate of "20" this gives
        ' 50.00. The decimal separator follows the current culture.
        doc.Add(tabelle_summe("Umsatzsteuer " & umsatzsteuer & "%", Format(((gesamtsumme / 100) * umsatzsteuer), "0.00") & " €"))
        posY = pWriter.GetVerticalPosition(True) - 5
        direkt.SetLineWidth(1)
        ' Double underline two points apart, starting at x 355 so it only spans the amount side.
        direkt.MoveTo(355, posY)
        direkt.LineTo(565, posY)
        direkt.Stroke()
        direkt.MoveTo(355, posY - 2)
        direkt.LineTo(565, posY - 2)
        direkt.Stroke()
        doc.Add(New Paragraph(Chunk.NEWLINE))
        ' Gross is net plus VAT again, e.g. 250 + 50 = 300.00.
        doc.Add(tabelle_summe("Brutto", Format(gesamtsumme + ((gesamtsumme / 100) * umsatzsteuer), "0.00") & " €"))

        doc.Close()
        ' The PDF writer leaves the stream open, so it is closed here before Temp.pdf is read back.
        tempdatei.Close()

        Dim p_logo = Image.GetInstance(Application.StartupPath & "\logo2.png")
        Dim reader As PdfReader = New PdfReader(Application.StartupPath & "\Temp.pdf")
        Dim i1 As Integer = 0
        Dim over As PdfContentByte
        ' Creates or overwrites the final file; the stamper copies the pages of Temp.pdf into it
        ' and adds content on top.
        Dim pdfdatei As New IO.FileStream(file, FileMode.Create)
        Dim die_Pdf = New PdfStamper(reader, pdfdatei)

        ' CP1252 encoding lets umlauts such as in "Fälligkeitsdatum" and "Österreich" show.
        Dim bfTimesBoldItalic As BaseFont = BaseFont.CreateFont("Times-BoldItalic", BaseFont.CP1252, BaseFont.EMBEDDED)
        Dim bftimes As BaseFont = BaseFont.CreateFont("Times-Roman", BaseFont.CP1252, BaseFont.EMBEDDED)
        p_logo.ScaleToFit(75.0F, 50.0F)
        ' This Document is used only for coordinates and receives no content. For A4 (595 by 842)
        ' with these margins, Left is 30, Top 832, Right 565 and Bottom 10, which gives x = 60, xr
        ' = 360 and y = 797.
        doc = New Document(PageSize.A4, 30, 30, 10, 10)
        Dim zeilenhöhe = 60
        Dim x As Integer = doc.Left + 30
        Dim xr As Integer = doc.Left + 330
        Dim y As Integer = doc.Top - 35
        seitenzahl = reader.NumberOfPages
        ' Stamper pages count from 1, so i1 is raised before it is used.
        While i1 < seitenzahl
            i1 += 1
            over = die_Pdf.GetOverContent(i1)
            over.BeginText()
            ' Headings sit at 832 − 270 = 562, just above where the rows begin (842 − 290 = 552).
            Dim oben = 270
            over.SetFontAndSize(bfTimesBoldItalic, 12)
            ' The right column holds the sender's own details from the settings; the left column
            ' below holds the recipient platform.
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.name, xr, y, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.strasse, xr, y - 14, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.ort, xr, y - 28, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Österreich", xr, y - 42, 0)

            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "E-Mail: " & My.Settings.email, xr, y - 66, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Tel: " & My.Settings.tel, xr, y - 80, 0)

            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Rechnungsdatum:   " & Today, xr, y - 104, 0)
            ' Due date is today plus zahlungsfrist days; both dates are formatted by the current
            ' culture.
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fälligkeitsdatum:   " & Today.AddDays(zahlungsfrist), xr, y - 118, 0)


            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, Sammelrechnung.plattform, x, y, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, firmenname, x, y - 14, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, strasse, x, y - 28, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, ort, x, y - 42, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, email, x, y - 66, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, tel, x, y - 80, 0)


            over.SetFontAndSize(bfTimesBoldItalic, 8)
            ' These x offsets line up with the colspans in tabelle_rechnr and must change together
            ' with them.
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Anreise", x - 5, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Abreise", x + 45, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Nächte", x + 85, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Vorname", x + 115, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Nachname", x + 160, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Pers.", x + 210, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "p.P./Nacht", x + 235, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "EZ-Zuschlag", x + 280, doc.Top - oben, 0)
            ' Vorgangsnummer comes before Haustier here, in the same order in which tabelle_rechnr
            ' adds its cells.
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Vorgangsnummer", x + 337, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Haustier", x + 415, doc.Top - oben, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Summe", x + 475, doc.Top - oben, 0)

            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Rechnungs-Nr.:    " & Sammelrechnung.rechnr, x - 5, doc.Top - oben + 40, 0)
            over.SetFontAndSize(bfTimesBoldItalic, 16)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Rechnung:", x - 5, doc.Top - oben + 70, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Zimmerreservierungen", x + 180, doc.Top - oben + 70, 0)



            over.SetFontAndSize(bftimes, 10)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Bitte überweisen Sie den ausstehenden Betrag innerhalb von " & zahlungsfrist & " Tagen ab Rechnungsdatum.", x - 5, doc.Bottom + 65, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Herzlichen Dank im Voraus!", x - 5, doc.Bottom + 55, 0)

            over.SetFontAndSize(bftimes, 8)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.bank, x - 5, doc.Bottom + 30, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "BIC: " & My.Settings.bic, x - 5, doc.Bottom + 20, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Iban: " & My.Settings.iban, x - 5, doc.Bottom + 10, 0)
            ' The total page count is only known after the first pass, which is why the footer is
            ' stamped in a second pass.
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Seite " & i1 & " von " & seitenzahl, x + 230, doc.Bottom + 10, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.firma, x + 450, doc.Bottom + 30, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.name, x + 450, doc.Bottom + 20, 0)
            over.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "UID: " & My.Settings.uid, x + 450, doc.Bottom + 10, 0)

            p_logo.Alignment = Element.ALIGN_CENTER
            ' With the logo scaled to fit 75 by 50, it is placed at x 470 and y 752, in the top
            ' right corner.
            p_logo.SetAbsolutePosition(doc.Right - 95, doc.Top - 80)
            over.AddImage(p_logo)
            over.EndText()

            over.SetLineWidth(0.5)
            ' The three rule paths are measured from the logo's scaled height and are all painted
            ' by the single Stroke below.
            over.MoveTo(x, doc.Top - p_logo.ScaledHeight - 130)
            over.LineTo(doc.Right - 20, doc.Top - p_logo.ScaledHeight - 130)


            over.SetLineWidth(0.5)
            over.MoveTo(x - 5, doc.Top - p_logo.ScaledHeight - 230)
            over.LineTo(doc.Right, doc.Top - p_logo.ScaledHeight - 230)

            over.SetLineWidth(0.5)
            over.MoveTo(x - 5, doc.Top - p_logo.ScaledHeight - 738)
            over.LineTo(doc.Right, doc.Top - p_logo.ScaledHeight - 738)

            over.Stroke()

        End While

        ' Closing the stamper writes the finished file; the output stream and reader are closed
        ' after it.
        die_Pdf.Close()
        pdfdatei.Close()
        reader.Close()

        MsgBox(ordner & "\" & dateiname)
        ' setView "Fit" shows a whole page in the viewer.
        AxAcroPDF1.src = ordner & "\" & dateiname
        AxAcroPDF1.setView("Fit")
        AxAcroPDF1.Visible = True
        Me.Text = "Rechnung: " & dateiname
    End Sub
    ''' <summary>
    ''' Returns one invoice line as a table and adds summe to gesamtsumme, so each call changes the
    ''' totals. ppnacht, ezzuschlag, haustier and summe are parsed with CDbl under the current
    ''' culture; text that does not parse throws.
    ''' </summary>
    Function tabelle_rechnr(anreise As String, abreise As String, naechte As String, vorname As String, nachname As String, personen As String, ppnacht As String, ezzuschlag As String, haustier As String, summe As String, vorgangsnummer As String)

        ' Widths come from the colspans given to textfürtabelle, not from set column widths; every
        ' cell is drawn without a border and is at least 10 points high.
        Dim tabelle = New PdfPTable(90)
        Dim font = FontFactory.GetFont(Environment.GetFolderPath(Environment.SpecialFolder.Fonts) & "\Comic.ttf", 7, iTextSharp.text.Font.BOLDITALIC)


        textfürtabelle(anreise, font, 1, 8, 10, Element.ALIGN_LEFT, 1, 0)
        tabelle.AddCell(eintrag)

        textfürtabelle(abreise, font, 1, 7, 10, Element.ALIGN_LEFT, 1, 0)
        tabelle.AddCell(eintrag)
        textfürtabelle(naechte, font, 1, 6, 10, Element.ALIGN_CENTER, 1, 0)
        tabelle.AddCell(eintrag)
        textfürtabelle(vorname, font, 1, 8, 10, Element.ALIGN_LEFT, 1, 0)

        tabelle.AddCell(eintrag)
        textfürtabelle(nachname, font, 1, 8, 10, Element.ALIGN_LEFT, 1, 0)
        tabelle.AddCell(eintrag)
        textfürtabelle(personen, font, 1, 5, 10, Element.ALIGN_CENTER, 1, 0)

        tabelle.AddCell(eintrag)
        textfürtabelle(Format(CDbl(ppnacht), "0.00") & " €", font, 1, 7, 10, Element.ALIGN_RIGHT, 1, 0)

        tabelle.AddCell(eintrag)
        textfürtabelle(Format(CDbl(ezzuschlag), "0.00") & " €", font, 1, 9, 10, Element.ALIGN_RIGHT, 1, 0)
        tabelle.AddCell(eintrag)

        ' vorgangsnummer is added before haustier, even though the parameters list it last.
        textfürtabelle(vorgangsnummer, font, 1, 13, 10, Element.ALIGN_RIGHT, 1, 0)
        tabelle.AddCell(eintrag)
        textfürtabelle(Format(CDbl(haustier), "0.00") & " €", font, 1, 8, 10, Element.ALIGN_RIGHT, 1, 0)

        tabelle.AddCell(eintrag)
        textfürtabelle(Format(CDbl(summe), "0.00") & " €", font, 1, 16, 10, Element.ALIGN_RIGHT, 1, 0)

        tabelle.AddCell(eintrag)
        ' With a comma decimal culture, a summe of "125,5" adds 125.5.
        gesamtsumme = gesamtsumme + CDbl(summe)
        ' A width of 102% lets the table run slightly past the page margins.
        tabelle.WidthPercentage = 102
        tabelle.SpacingBefore = 0
        tabelle.HorizontalAlignment = Element.ALIGN_LEFT

        Return tabelle

    End Function
    ''' <summary>
    ''' Builds a cell and passes it back only through Me.eintrag. farbeindex 1 gives white, 2 light
    ''' gray, 3 green, 4 red and anything else black. rahmen 15 is the iText box value (all four
    ''' borders); callers here pass 0 for no border.
    ''' </summary>
    Function textfürtabelle(bezeichner As String, format As Font, Optional farbeindex As Integer = 1, Optional zellen As Integer = 1, Optional groesse As Integer = 10, Optional align As Integer = Element.ALIGN_LEFT, Optional zeilen As Integer = 1,
   Optional rahmen As Integer = 15)

        Dim eintrag = New PdfPCell(New Phrase(bezeichner, format))
        Dim farbe As BaseColor
        If farbeindex = 1 Then
            farbe = iTextSharp.text.BaseColor.WHITE
        ElseIf farbeindex = 2 Then
            farbe = iTextSharp.text.BaseColor.LightGray
        ElseIf farbeindex = 3 Then
            farbe = iTextSharp.text.BaseColor.GREEN
        ElseIf farbeindex = 4 Then
            farbe = iTextSharp.text.BaseColor.RED
        Else
            farbe = iTextSharp.text.BaseColor.BLACK
        End If
        eintrag.Border = rahmen
        eintrag.Rowspan = zeilen
        eintrag.Colspan = zellen
        eintrag.UseVariableBorders = False
        eintrag.HorizontalAlignment = align
        eintrag.MinimumHeight = groesse
        eintrag.BackgroundColor = farbe

        ' The function sets no return value, so this assignment is how callers get the cell.
        Me.eintrag = eintrag
        eintrag.Column.FilledWidth = 10.0
    End Function
    ''' <summary>
    ''' Builds one summary row: an empty 55-column spacer, a 20-column label and a 15-column amount
    ''' fill the 90 columns, putting label and amount on the right under the amount column.
    ''' </summary>
    Function tabelle_summe(Optional Bezeichnung As String = "", Optional summe As String = "")


        Dim tabelle = New PdfPTable(90)
        Dim font = FontFactory.GetFont(Environment.GetFolderPath(Environment.SpecialFolder.Fonts) & "\Comic.ttf", 12, iTextSharp.text.Font.BOLDITALIC)


        textfürtabelle("", font, 1, 55, 10, Element.ALIGN_LEFT, 1, 0)
        tabelle.AddCell(eintrag)
        textfürtabelle(Bezeichnung, font, 1, 20, 10, Element.ALIGN_LEFT, 1, 0)

        tabelle.AddCell(eintrag)


        textfürtabelle(summe, font, 1, 15, 10, Element.ALIGN_RIGHT, 1, 0)
        tabelle.AddCell(eintrag)
        tabelle.WidthPercentage = 102
        tabelle.SpacingBefore = 0
        tabelle.HorizontalAlignment = Element.ALIGN_RIGHT

        Return tabelle

    End Function

    Private Sub AxAcropdf1_Enter(sender As Object, e As EventArgs) Handles AxAcroPDF1.Enter

    End Sub
End Class
End Namespace
