' Builds the final invoice PDF for one booking when the form loads, shows it in the form's viewer
' and then marks the booking as billed. pdf_erstellen runs three reads over one shared OLE DB
' connection: the payment term for the booking's platform, the VAT rate, and the booking row. It
' lays the price row and totals out into Temp.pdf beside the program. It then stamps the same
' letterhead, column headings, payment text and bank footer onto every page while copying the
' result into the invoice folder. tabelle_rechnr and tabelle_summe build their tables from cells
' that textfürtabelle leaves in the field eintrag.
Imports System
Imports System.Data.OleDb
Imports System.IO
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Namespace IxdeRen
Public Class pdfcreate
    Dim cmd As OleDbCommand
    ''' <summary>
    ''' Built once when the form is constructed, so the database path setting is read at that point
    ''' and is reused by every query in pdf_erstellen.
    ''' </summary>
    Dim connectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + My.Settings.datenbank
    Dim myConnection As OleDbConnection
    Dim dataReader As OleDbDataReader
    Dim adt As New OleDbDataAdapter
    Dim ds As New DataSet
    ''' <summary>
    ''' These must be set by the caller before the form is shown, because Load builds the invoice
    ''' from them at once. rechnungplattform picks the payment term row, rechID picks the booking
    ''' and is printed as the invoice number, and rechdatum prefixes the file name.
    ''' </summary>
    Public rechnungplattform As String
    Public rechID As String
    Public rechdatum As String
    Public auswahl As String
    ''' <summary>
    ''' Shared hand-off slot: textfürtabelle writes the newly built cell here instead of returning
    ''' it, and the table builders add it right away.
    ''' </summary>
    Private eintrag As PdfPCell

    ''' <summary>
    ''' The connection is created here rather than in the field list; pdf_erstellen then opens and
    ''' closes it around each query.
    ''' </summary>
    Private Sub pdfcreate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myConnection = New OleDbConnection(connectionString)
        pdf_erstellen()
    End Sub

    Sub pdf_erstellen()
        ' The first query's result sets the number of days printed as the due period and used for
        ' the due date.
        myConnection.Open()
        'Zahlungsfrist_ermitteln =================================================
        cmd = New OleDbCommand("SELECT * FROM Plattformdata WHERE Plattform = ?", myConnection)
        ' OLE DB binds "?" markers by position, so the parameter name is only a label. If() turns
        ' a missing platform into an empty string, which matches no row.
        cmd.Parameters.AddWithValue("@Plattform", If(rechnungplattform, ""))
        dataReader = cmd.ExecuteReader()
        Dim anreiserech, abreiserech, naechterech, vornamerech, nachnamerech, personerech, preisrech, ezzuschlagrech, haustierrech, sonstpreisrech, rechpreisexkl, rechpreisinkl, strasserech, hausnrrech, plzrech, ortrech, emailrech, telrech, zahlungsfrist As String
        ' If several rows match, the last one read wins; with no rows zahlungsfrist keeps its
        ' default.
        While dataReader.Read
            zahlungsfrist = dataReader("Zahlungsfrist")
        End While
        ' Closing the connection also releases the open reader, which is needed before the same
        ' connection can be opened for the next command.
        If myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If
        'zahlungsfrist-ermittelt=================================================
        myConnection.Open()
        ' The VAT rate always comes from the fixed row with ID 1, whatever the booking is.
        cmd = New OleDbCommand("SELECT * FROM Zusatzpreise WHERE ID = 1", myConnection)
        dataReader = cmd.ExecuteReader()
        Dim ust As String
        While dataReader.Read
            ust = dataReader("Umsatzsteuer")
        End While
        If myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If
        '==================================================================Summe for Buchung ermitteln
        myConnection.Open()
        ' The booking columns are read as strings; later totals convert them with CDbl, so they
        ' must be numeric in the current culture's format.
        cmd = New OleDbCommand("SELECT * FROM offene_Buchungen WHERE ID = ?", myConnection)
        cmd.Parameters.AddWithValue("@ID", If(rechID, ""))
        dataReader = cmd.ExecuteReader()
        While dataReader.Read
            anreiserech = dataReader("Anreise")
            abreiserech = dataReader("Abreise")
            naechterech = dataReader("Naechte")
            vornamerech = dataReader("Vorname")
            nachnamerech = dataReader("Nachname")
            personerech = dataReader("Personen")
            preisrech = dataReader("Zimmerpreis")
            ' Optional columns map DBNull to an empty string, while required columns such as
            ' Anreise or Preisexkl are assigned directly and must not be null.
            ezzuschlagrech = If(IsDBNull(dataReader("EZ_Zuschlag")), "", dataReader("EZ_Zuschlag"))
            haustierrech = If(IsDBNull(dataReader("Haustier")), "", dataReader("Haustier"))
            sonstpreisrech = If(IsDBNull(dataReader("Sonstpreis")), "", dataReader("Sonstpreis"))
            rechpreisexkl = dataReader("Preisexkl")
            rechpreisinkl = dataReader("Preisinkl")
            strasserech = If(IsDBNull(dataReader("Strasse")), "", dataReader("Strasse"))
            hausnrrech = If(IsDBNull(dataReader("HausNr")), "", dataReader("HausNr"))
            plzrech = If(IsDBNull(dataReader("PLZ")), "", dataReader("PLZ"))
            ortrech = If(IsDBNull(dataReader("Ort")), "", dataReader("Ort"))
            emailrech = If(IsDBNull(dataReader("Email")), "", dataReader("Email"))
            telrech = If(IsDBNull(dataReader("Tel")), "", dataReader("Tel"))
        End While
        If myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If
        '===================================================================================================
        Dim pfad As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & "Vermietung" & "\" & "End_Rechnungen" & "\" & Year(abreiserech)
        If Not System.IO.Directory.Exists(pfad) Then 'prüft ob das Verzeichnis existiert
            Try
                System.IO.Directory.CreateDirectory(pfad) 'erstellt wenn nicht vorhanden ein Verzeichnis
            Catch ex As Exception
                ' After the message, execution continues; the export path below still points into
                ' this folder.
                MsgBox("Fehler 120 " & ex.Message)
            End Try
        End If
        ' File name is rechdatum, an underscore and the booking ID. FileMode.Create further down
        ' replaces any earlier invoice with the same name.
        Dim rechfuerOP = rechdatum & "_" & rechID & ".pdf"
        Dim exportort As String = pfad & "\" & rechfuerOP


        Dim counterpages As Integer = 0
        ' On A4 (842 points high) the 290-point top margin starts the body at y 552. That keeps
        ' the table below the headings stamped later at y 562 and the address blocks above them.
        Dim doc As Document = New Document(PageSize.A4, 55, 40, 290, 80)
        ' Temp.pdf is the first-pass file; it is overwritten on every run and read back once the
        ' body is complete.
        Dim tempdatei As New FileStream(Application.StartupPath & "\" & "Temp.pdf", FileMode.Create)
        Dim writer As PdfWriter = PdfWriter.GetInstance(doc, tempdatei)
        '---------------------------------------
        Dim Schrift As Font = iTextSharp.text.FontFactory.GetFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) & "\Comic.ttf", 10)
        Dim fontbold As Font = iTextSharp.text.FontFactory.GetFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) & "\Comic.ttf", 10, iTextSharp.text.Font.ITALIC)
        doc.Open()
        '==================================================================
        doc.Add(tabelle_rechnr(anreiserech, abreiserech, naechterech, "", "", personerech, preisrech, ezzuschlagrech, haustierrech, sonstpreisrech, rechpreisexkl))
        '==================================================================
        Dim p As Phrase = New Phrase(vbNewLine)
        doc.Add(New Paragraph(p))
        '==================================================================
        'Setup - Position for next element
        Dim TabelleEndPosition As Single = writer.GetVerticalPosition(True) - 5
        Dim cb As PdfContentByte = writer.DirectContent
        cb.SetLineWidth(1.0F)
        cb.MoveTo(55.0F, TabelleEndPosition)
        cb.LineTo(565.0F, TabelleEndPosition)
        cb.Stroke()
        '==================================================================
        doc.Add(New Paragraph(Chunk.NEWLINE))
        doc.Add(New Paragraph(Chunk.NEWLINE))
        '==================================================================
        doc.Add(tabelle_summe("Netto", rechpreisexkl & " " & "€"))
        doc.Add(tabelle_summe("Umsatzsteuer " & ust & "%", Format(CDbl(rechpreisexkl) / 100 * CDbl(ust), "0.00") & " " & "€"))
        doc.Add(tabelle_summe("Brutto", Format(CDbl(rechpreisexkl) + CDbl(rechpreisexkl) / 100 * CDbl(ust), "0.00") & " " & "€"))
        doc.Add(tabelle_summe("+Kurtaxe", Format(CDbl(rechpreisinkl) - CDbl(rechpreisexkl), "0.00") & " " & "€"))
        cb.SetLineWidth(1.0F)
        cb.MoveTo(55.0F, TabelleEndPosition)
        cb.LineTo(565.0F, TabelleEndPosition)
        cb.Stroke()
        '==================================================================================================
        TabelleEndPosition = writer.GetVerticalPosition(True) - 5
        cb.SetLineWidth(1.0F)
        cb.MoveTo(360.0F, TabelleEndPosition)
        cb.LineTo(565.0F, TabelleEndPosition)
        cb.Stroke()
        '==================================================================================================
        doc.Add(New Paragraph(Chunk.NEWLINE))
        ' Gesamtsumme is Brutto plus Kurtaxe; with the numbers above, 220 + 6 = 226.00.
        doc.Add(tabelle_summe("Gesamtsumme", Format(CDbl(rechpreisexkl) + CDbl(rechpreisexkl) / 100 * CDbl(ust) + (CDbl(rechpreisinkl) - CDbl(rechpreisexkl)), "0.00") & " " & "€"))
        TabelleEndPosition = writer.GetVerticalPosition(True) - 5
        cb.SetLineWidth(1.0F)
        cb.MoveTo(360.0F, TabelleEndPosition)
        cb.LineTo(565.0F, TabelleEndPosition)
        cb.Stroke()
        ' A second stroke 2 points lower turns the rule under the total into a double underline.
        cb.MoveTo(360.0F, TabelleEndPosition - 2)
        cb.LineTo(565.0F, TabelleEndPosition - 2)
        cb.Stroke()

        '----------------------------------------------------------------------------------------------------
        doc.Close()
        ' The PDF writer leaves the stream open, so it is closed here before Temp.pdf is read back.
        tempdatei.Close()
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim RechLogo As iTextSharp.text.Image = iTextSharp.text.Image.GetInstance(System.Windows.Forms.Application.StartupPath & "\" & "logo2.png") 'Logo
        ' The second pass needs the finished page count, which is known only once the body has
        ' been laid out into Temp.pdf.
        Dim temprechpdf As PdfReader = New PdfReader(System.Windows.Forms.Application.StartupPath & "\" & "Temp.pdf") 'Temp mit reservierungen holen
        Dim stampcounter As Integer = 1
        Dim ustdirect As PdfContentByte
        Dim rechdatei As New FileStream(exportort, FileMode.Create)
        ' The stamper copies every page of Temp.pdf into the invoice file and lets content be
        ' drawn over each page.
        Dim rechstamp As PdfStamper = New PdfStamper(temprechpdf, rechdatei)
        Dim hbase As BaseFont = iTextSharp.text.pdf.BaseFont.CreateFont(BaseFont.TIMES_BOLDITALIC, BaseFont.CP1252, True)
        Dim tbase As BaseFont = iTextSharp.text.pdf.BaseFont.CreateFont(BaseFont.TIMES_ROMAN, BaseFont.CP1252, True)
        Dim courbase As BaseFont = iTextSharp.text.pdf.BaseFont.CreateFont(BaseFont.COURIER_BOLD, BaseFont.CP1252, True)
        RechLogo.ScaleToFit(75.0F, 50.0F)
        ' This Document is never opened; it only supplies A4 coordinates: Left 30, Right 565, Top
        ' 832, Bottom 10. That gives absatzlinks 60, absatzrechts 360 and tabyace 797.
        doc = New Document(PageSize.A4, 30, 30, 10, 10)
        Dim raender As Integer = 60
        Dim absatzlinks As Integer = doc.Left + 30
        Dim absatzrechts As Integer = doc.Left + 330
        Dim tabyace As Integer = doc.Top - 35
        Dim tabyacelinks As Integer
        counterpages = temprechpdf.NumberOfPages
        ' Pages are numbered from 1, so the loop stamps pages 1 through NumberOfPages with
        ' identical content.
        While stampcounter <= counterpages '--------- teil der mit for-next Leeren Rechnungen/Seiten zugeordnet wird den Header/Footer-etc-zu ordnen
            ustdirect = rechstamp.GetOverContent(stampcounter)
            ustdirect.BeginText()
            ' Column headings go at 832 - 270 = 562, ten points above the body's first line at
            ' 552. The invoice number line goes at 602 and the title line at 632.
            tabyacelinks = 270
            ustdirect.SetFontAndSize(hbase, 12)
            ' Sender block in the right column at x 360, stepping down 14 points per line from y
            ' 797, with a 24-point gap before the contact lines.
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.name, absatzrechts, tabyace, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.strasse, absatzrechts, tabyace - 14, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.ort, absatzrechts, tabyace - 28, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Österreich", absatzrechts, tabyace - 42, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "E-Mail: " & My.Settings.email, absatzrechts, tabyace - 66, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Tel: " & My.Settings.tel, absatzrechts, tabyace - 80, 0)


            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Rechnungsdatum:   " & Today, absatzrechts, tabyace - 104, 0)
            ' The due date is today plus the payment term in days; both dates use the current
            ' culture's date format.
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Fälligkeitsdatum:   " & Today.AddDays(zahlungsfrist), absatzrechts, tabyace - 118, 0)

            ' Recipient block at x 60 mirrors the sender block's line heights, so both addresses
            ' line up.
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Rechnung an:", absatzlinks, tabyace, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, vornamerech & " " & nachnamerech, absatzlinks, tabyace - 14, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, strasserech & " " & hausnrrech, absatzlinks, tabyace - 28, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, plzrech & " " & ortrech, absatzlinks, tabyace - 42, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, emailrech, absatzlinks, tabyace - 66, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, telrech, absatzlinks, tabyace - 80, 0)
            '--------------------------------
            ustdirect.SetFontAndSize(hbase, 9)
            ' The x offsets are chosen to sit over the columns of the price row that
            ' tabelle_rechnr adds to the body.
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Anreise", absatzlinks - 5, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Abreise", absatzlinks + 60, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Nächte", absatzlinks + 115, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Pers.", absatzlinks + 155, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "p.P./Nacht", absatzlinks + 185, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "EZ-Zuschlag.", absatzlinks + 240, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Haustier", absatzlinks + 305, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Sonstiges", absatzlinks + 370, doc.Top - tabyacelinks, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Summe", absatzlinks + 475, doc.Top - tabyacelinks, 0)
            '------------------------------------------------------------------------------------------------------
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Rechnungs-Nr.:    " & rechID, absatzlinks - 5, doc.Top - tabyacelinks + 40, 0)
            '------------------------------------------------------------------------------------------------------
            ustdirect.SetFontAndSize(hbase, 16)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Rechnung:", absatzlinks - 5, doc.Top - tabyacelinks + 70, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Zimmerreservierungen", absatzlinks + 180, doc.Top - tabyacelinks + 70, 0)
            '------------------------------------------------------------------------------------------------------
            ustdirect.SetFontAndSize(tbase, 10)
            ' Footer text is placed relative to doc.Bottom, 10, so it is at y 105 and 95. The
            ' thank-you lines are at 75 to 55 and the bank lines at 40 to 20.
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Bitte überweisen Sie den ausstehenden Betrag innerhalb von " & zahlungsfrist & " Tagen ab Rechnungsdatum.", absatzlinks - 5, doc.Bottom + 95, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Herzlichen Dank im Voraus!", absatzlinks - 5, doc.Bottom + 85, 0)
            '------------------------------------------------------------------------------------------------------
            ustdirect.SetFontAndSize(hbase, 10)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Wir danken Ihnen herzlich für Ihren Aufenthalt in der Pension " & My.Settings.firma & ".", absatzlinks - 5, doc.Bottom + 65, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Es war uns eine Freude, Sie als Gast bei uns zu haben, und wir freuen uns darauf,", absatzlinks - 5, doc.Bottom + 55, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Sie bald wieder begrüßen zu dürfen.", absatzlinks - 5, doc.Bottom + 45, 0)
            '------------------------------------------------------------------------------------------------------
            ustdirect.SetFontAndSize(tbase, 8)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.bank, absatzlinks - 5, doc.Bottom + 30, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "BIC: " & My.Settings.bic, absatzlinks - 5, doc.Bottom + 20, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "Iban: " & My.Settings.iban, absatzlinks - 5, doc.Bottom + 10, 0)
            ' Company name, owner and UID form a second footer column at x 510, level with the
            ' bank lines.
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.firma, absatzlinks + 450, doc.Bottom + 30, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, My.Settings.name, absatzlinks + 450, doc.Bottom + 20, 0)
            ustdirect.ShowTextAligned(PdfContentByte.ALIGN_LEFT, "UID: " & My.Settings.uid, absatzlinks + 450, doc.Bottom + 10, 0)

            RechLogo.Alignment = Element.ALIGN_CENTER
            ' SetAbsolutePosition sets the logo's lower-left corner, here x 470 and y 752, near
            ' the top-right corner; ScaleToFit above limits it to 75 by 50 points.
            RechLogo.SetAbsolutePosition(doc.Right - 95, doc.Top - 80)
            ustdirect.AddImage(RechLogo)
            ustdirect.EndText()

            '----------------------- seitenlinien
            ustdirect.SetLineWidth(0.5F)
            ' The rules hang from the logo's scaled height. For a logo 50 points high they fall at
            ' y 652, 552 and 44.
            ustdirect.MoveTo(absatzlinks, doc.Top - RechLogo.ScaledHeight - 130)
            ustdirect.LineTo(doc.Right - 20, doc.Top - RechLogo.ScaledHeight - 130)

            ustdirect.SetLineWidth(0.5F)
            ustdirect.MoveTo(absatzlinks - 5, doc.Top - RechLogo.ScaledHeight - 230)
            ustdirect.LineTo(doc.Right, doc.Top - RechLogo.ScaledHeight - 230)

            ustdirect.SetLineWidth(0.5F)
            ustdirect.MoveTo(absatzlinks - 5, doc.Top - RechLogo.ScaledHeight - 738)
            ustdirect.LineTo(doc.Right, doc.Top - RechLogo.ScaledHeight - 738)
            '-----------------------

            ustdirect.Stroke()
            stampcounter += 1
        End While
        ' Closing the stamper writes the finished file. The output stream and the reader of
        ' Temp.pdf are released afterwards.
        rechstamp.Close()
        rechdatei.Close()
        temprechpdf.Close()
        ' The viewer loads the saved file scaled to fit, and the form caption shows its file name.
        AxAcroPDF1.src = pfad & "\" & rechfuerOP
        AxAcroPDF1.setView("Fit")
        AxAcroPDF1.Visible = True
        Text = "Rechnung: " & rechfuerOP
        myConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" + My.Settings.datenbank)
        'set billed
        Try
            myConnection.Open()
            ' The booking is flagged as billed only after the PDF has been written and shown.
            ' Errors here show a message and are not passed on, so the file can exist while the
            ' flag stays unchanged.
            cmd = New OleDbCommand("update offene_Buchungen set Rechnung=" & True & " where ID=?", myConnection)
            cmd.Parameters.AddWithValue("@ID", If(rechID, ""))
            cmd.ExecuteNonQuery()
            myConnection.Close()

        Catch ex As Exception
            MsgBox(ex.Message)
            myConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Builds the one-row price table. The table has 90 columns, and the colspans
    ''' 11+9+8+2+3+9+2+9+2+7+13+15 must add up to 90 so the row is complete.
    ''' </summary>
    Function tabelle_rechnr(Optional ByVal anreise As String = "", Optional ByVal abreise As String = "", Optional ByVal naechte As String = "", Optional ByVal platzhalter01 As String = "", Optional ByVal platzhalter02 As String = "", Optional ByVal personen As String = "", Optional ByVal zimmerpreis As String = "", Optional ByVal ezzuschlag As String = "", Optional ByVal haustier As String = "", Optional ByVal sonstiges As String = "", Optional ByVal summe As String = "")
        ' TABELLE einfügen hier 
        'Format für die tabelle festlegen
        Dim tabelle As PdfPTable = New PdfPTable(90)
        ' All cells in the price row share this 9-point bold italic font. Each value except dates,
        ' nights and persons gets " €" appended, so an empty value still prints the euro sign.
        Dim Schrift As Font = iTextSharp.text.FontFactory.GetFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) & "\Comic.ttf", 9.0F, iTextSharp.text.Font.BOLDITALIC)
        'Zeile 1
        textfürtabelle(anreise, Schrift, 1, 11, 10, Element.ALIGN_LEFT, 1, 0) 'anreise
        tabelle.AddCell(eintrag)
        textfürtabelle(abreise, Schrift, 1, 9, 10, Element.ALIGN_LEFT, 1, 0) 'abreise
        tabelle.AddCell(eintrag)
        textfürtabelle(naechte, Schrift, 1, 8, 10, Element.ALIGN_CENTER, 1, 0) 'nächte
        tabelle.AddCell(eintrag)
        textfürtabelle(platzhalter01, Schrift, 1, 2, 10, Element.ALIGN_CENTER, 1, 0) 'leerzeichen
        tabelle.AddCell(eintrag)
        textfürtabelle(personen, Schrift, 1, 3, 10, Element.ALIGN_LEFT, 1, 0) 'personen
        tabelle.AddCell(eintrag)
        textfürtabelle(zimmerpreis & " " & "€", Schrift, 1, 9, 10, Element.ALIGN_CENTER, 1, 0) 'preis p.P.
        tabelle.AddCell(eintrag)
        textfürtabelle(platzhalter01, Schrift, 1, 2, 10, Element.ALIGN_LEFT, 1, 0) 'leerzeichen
        tabelle.AddCell(eintrag)
        textfürtabelle(ezzuschlag & " " & "€", Schrift, 1, 9, 10, Element.ALIGN_CENTER, 1, 0) 'ez-zuschlag
        tabelle.AddCell(eintrag)
        textfürtabelle(platzhalter02, Schrift, 1, 2, 10, Element.ALIGN_RIGHT, 1, 0) 'leerzeichen
        tabelle.AddCell(eintrag)
        textfürtabelle(haustier & " " & "€", Schrift, 1, 7, 10, Element.ALIGN_CENTER, 1, 0) 'haustier
        tabelle.AddCell(eintrag)
        textfürtabelle(sonstiges & " " & "€", Schrift, 1, 13, 10, Element.ALIGN_CENTER, 1, 0) 'sonst
        tabelle.AddCell(eintrag)
        textfürtabelle(summe & " " & "€", Schrift, 1, 15, 10, Element.ALIGN_RIGHT, 1, 0) 'summe
        tabelle.AddCell(eintrag)

        tabelle.WidthPercentage = 100.0F
        tabelle.SpacingBefore = 0.0F

        tabelle.HorizontalAlignment = Element.ALIGN_LEFT
        Return tabelle
    End Function
    ''' <summary>
    ''' Builds a one-row sum line on the same 90-column grid: 55 empty columns, 20 for the label and
    ''' 15 for the amount. Across the 500-point body width the spacer takes about 306 points, so the
    ''' label starts near x 361, where the rules under the sums begin.
    ''' </summary>
    Function tabelle_summe(Optional ByVal Bezeichnung As String = "", Optional ByVal summe As String = "")
        Dim tabelle As PdfPTable = New PdfPTable(90)
        Dim Schrift As Font = iTextSharp.text.FontFactory.GetFont(System.Environment.GetFolderPath(System.Environment.SpecialFolder.Fonts) & "\Comic.ttf", 12.0F, iTextSharp.text.Font.BOLDITALIC)
        'Zeile 1
        textfürtabelle("", Schrift, 1, 55, 10, Element.ALIGN_LEFT, 1, 0) 'anreise
        tabelle.AddCell(eintrag)
        textfürtabelle(Bezeichnung, Schrift, 1, 20, 10, Element.ALIGN_LEFT, 1, 0) 'anreise
        tabelle.AddCell(eintrag)
        textfürtabelle(summe, Schrift, 1, 15, 10, Element.ALIGN_RIGHT, 1, 0) 'summe
        tabelle.AddCell(eintrag)

        tabelle.WidthPercentage = 100.0F
        tabelle.SpacingBefore = 0.0F

        tabelle.HorizontalAlignment = Element.ALIGN_LEFT
        Return tabelle
    End Function

    ''' <summary>
    ''' Returns nothing and hands the cell back through the field eintrag. rahmen 0 means no
    ''' border, and groesse is the minimum row height.
    ''' farbeindex 1 to 4 pick white, light gray, green or red, and anything else gives black.
    ''' </summary>
    Function textfürtabelle(ByVal bezeichner As String, ByVal format As Font, Optional ByVal farbeindex As Integer = 1, Optional ByVal zellen As Integer = 1, Optional ByVal groesse As Integer = 10, Optional align As Integer = Element.ALIGN_LEFT, Optional zeilen As Integer = 1, Optional rahmen As Integer = 15)
        Dim farbe As BaseColor
        ' The cell carries its text in the given font; color, span, alignment and height are set
        ' below.
        Dim zelle As PdfPCell = New PdfPCell(New Phrase(bezeichner, format))
        If farbeindex = 1 Then
            farbe = BaseColor.WHITE
        ElseIf farbeindex = 2 Then
            farbe = BaseColor.LightGray
        ElseIf farbeindex = 3 Then
            farbe = BaseColor.GREEN
        ElseIf farbeindex = 4 Then
            farbe = BaseColor.RED
        Else
            farbe = BaseColor.BLACK
        End If
        zelle.Border = rahmen
        zelle.Rowspan = zeilen
        zelle.Colspan = zellen 'Spalte
        zelle.UseVariableBorders = False 'Importent for alter borders
        zelle.HorizontalAlignment = align
        zelle.MinimumHeight = groesse
        zelle.BackgroundColor = farbe
        ' Each call replaces the cell held here, so a caller must add it to its table before the
        ' next call.
        eintrag = zelle
        eintrag.Column.FilledWidth = 10
    End Function
    ''' <summary>
    ''' Closing the form leaves the written PDF and the billed flag as they are.
    ''' </summary>
    Private Sub backbtn_Click(sender As Object, e As EventArgs) Handles backbtn.Click
        Me.Close()
    End Sub

    Private Sub AxAcropdf1_Enter(sender As Object, e As EventArgs) Handles AxAcroPDF1.Enter

    End Sub
End Class
End Namespace
