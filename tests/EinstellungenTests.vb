Imports System.IO
Imports Reservierung_JallaDor

''' <summary>
''' The tests drive Einstellungen through its controls and check the results in the form, in
''' My.Settings and in the database.
''' </summary>
Public Class EinstellungenTests
    ''' <summary>
    ''' Show is called so that the form's Load runs before a test reads any field.
    ''' </summary>
    Shared Function Oeffnen() As Einstellungen
        Dim einstellungen As New Einstellungen
        einstellungen.Show()
        Return einstellungen
    End Function

    ''' <summary>
    ''' The items are turned into strings so they can be compared with string arrays.
    ''' </summary>
    Shared Function Eintraege(liste As ListBox) As IEnumerable(Of String)
        Return liste.Items.Cast(Of Object)().Select(Function(e) CStr(e))
    End Function

    ''' <summary>
    ''' Types the path into the file dialog's name box and presses its open button.
    ''' </summary>
    Shared Sub Dateiwaehlen(dialog As Form, pfad As String)
        Dim steuerelemente As New List(Of Control)
        ' The lambda can call itself because sammeln is already assigned by the time the body
        ' runs, so every nested control is collected depth first.
        Dim sammeln As Action(Of Control) = Sub(c)
                                                 steuerelemente.Add(c)
                                                 For Each kind As Control In c.Controls
                                                     sammeln(kind)
                                                 Next
                                             End Sub
        sammeln(dialog)
        ' The first ComboBox with DropDown style is the editable name box; First throws if the
        ' dialog has none.
        steuerelemente.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = pfad
        ' "&" is removed because it marks a mnemonic, so "&Open" compares as "Open".
        steuerelemente.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    <Fact>
    Sub Laden_zeigtMeineDatenPreiseZimmerPlattformenUndDatenbank()
        ' pfad is the database file the form is expected to show.
        Dim pfad = NeueDatenbank()
        Ausfuehren("UPDATE Persoenliche_Daten SET Hotel = 'Pension Sonnental', VorNachname = 'Maria Sonnleitner', Iban = 'AT12 3456' WHERE ID = 1;
                    UPDATE Zusatzpreise SET Kurtaxe = 2.5, Hund = 5, Umsatzsteuer = 10 WHERE ID = 1;
                    INSERT INTO Plattformdata (Plattform, Zahlungsfrist) VALUES ('Booking', 14)")
        Dim einstellungen = Oeffnen()

        Assert.Equal("Pension Sonnental", einstellungen.firmatxb.Text)
        Assert.Equal("AT12 3456", einstellungen.ibantxb.Text)
        ' The name is checked in the setting, not in a text box, so Load is expected to copy
        ' VorNachname there.
        Assert.Equal("Maria Sonnleitner", Global.My.MySettings.Default.name)
        ' The stored numbers are expected with a comma and two decimals: 2.5 shows as "2,50", 5 as
        ' "5,00".
        Assert.Equal({"2,50", "5,00", "10,00"}, {einstellungen.taxetxt.Text, einstellungen.tiertxt.Text, einstellungen.umsatzsteuertxtb.Text})
        Assert.Equal({"Booking"}, Eintraege(einstellungen.ListBox1))
        ' Row index 12 is ZimmerID 13, one of the 14 rooms.
        Assert.Equal(14, einstellungen.DataGridView1.RowCount)
        Assert.Equal("Zimmer 13/1", einstellungen.DataGridView1.Item(0, 12).Value)
        Assert.Equal(pfad, einstellungen.datenbanktxb.Text)
        einstellungen.Close()
    End Sub

    <Fact>
    Sub Laden_ohneDatenbank_meldetDenFehlerUndOeffnet()
        ' The appended suffix names a file that doesn't exist.
        Dim pfad = NeueDatenbank() & ".fehlt"
        Global.My.MySettings.Default.datenbank = pfad
        Dim einstellungen As New Einstellungen
        Dim texte = Dialoge(Sub() einstellungen.Show())

        Assert.StartsWith("Error occured!!", texte.First())
        ' After the error the form still opens and shows the missing path, so it can be corrected.
        Assert.True(einstellungen.Visible)
        Assert.Equal(pfad, einstellungen.datenbanktxb.Text)
        einstellungen.Close()
    End Sub

    <Fact>
    Sub MeineDatenSpeichern_schreibtEinstellungenUndDatenbank()
        NeueDatenbank()
        Dim einstellungen = Oeffnen()
        einstellungen.TabControl1.SelectedTab = einstellungen.TabPage2
        einstellungen.firmatxb.Text = "Haus am See"
        einstellungen.teltxb.Text = "0662 123"
        einstellungen.banktxb.Text = "Raiffeisen"
        Dim texte = Dialoge(Sub() einstellungen.meindatsavebtn.PerformClick())
        einstellungen.Close()

        Assert.Equal({"Preise wurden erfolgreich gespeichert"}, texte)
        ' The company name is expected in both places: the setting firma and row 1 of
        ' Persoenliche_Daten.
        Assert.Equal("Haus am See", Global.My.MySettings.Default.firma)
        Dim zeile = Abfrage("SELECT Hotel, Tel, Bank FROM Persoenliche_Daten WHERE ID = 1").Rows(0)
        ' ItemArray follows the SELECT order Hotel, Tel, Bank.
        Assert.Equal({"Haus am See", "0662 123", "Raiffeisen"}, zeile.ItemArray)
    End Sub

    <Fact>
    Sub Plattformen_anlegenAendernAbbrechenLoeschen()
        NeueDatenbank()
        Dim einstellungen = Oeffnen()
        ' hinzubtn is expected to show the edit group box; saving hides it again.
        einstellungen.hinzubtn.PerformClick()
        Assert.True(einstellungen.aenderngrpbox.Visible)
        einstellungen.plattformtxb.Text = "Airbnb"
        einstellungen.plattbeztxb.Text = "Airbnb Ireland"
        einstellungen.plattfristtxb.Text = "30"
        einstellungen.portalsavebtn.PerformClick()
        Assert.False(einstellungen.aenderngrpbox.Visible)
        Assert.Equal({"Airbnb"}, Eintraege(einstellungen.ListBox1))

        einstellungen.ListBox1.SelectedIndex = 0
        ' OnDoubleClick is protected, so it is invoked through reflection to raise DoubleClick as
        ' a user's double click would; the selected platform's fields are then expected to be
        ' filled.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(einstellungen.ListBox1, {EventArgs.Empty})
        Assert.Equal("Airbnb Ireland", einstellungen.plattbeztxb.Text)
        einstellungen.plattfristtxb.Text = "21"
        einstellungen.portalsavebtn.PerformClick()
        ' Editing updates the existing row rather than adding one, so the table holds exactly one
        ' Zahlungsfrist, 21.
        Assert.Equal({21L}, Abfrage("SELECT Zahlungsfrist FROM Plattformdata").Rows.Cast(Of DataRow)().Select(Function(z) z(0)))

        einstellungen.ListBox1.SelectedIndex = 0
        ' bearbbtn is also expected to load the selected platform's values.
        einstellungen.bearbbtn.PerformClick()
        Assert.Equal("21", einstellungen.plattfristtxb.Text)
        ' Cancel is expected to hide the box and clear the fields.
        einstellungen.cancelbtn.PerformClick()
        Assert.False(einstellungen.aenderngrpbox.Visible)
        Assert.Equal("", einstellungen.plattformtxb.Text)

        einstellungen.ListBox1.SelectedIndex = 0
        einstellungen.loeschbtn.PerformClick()
        einstellungen.Close()
        ' The list is still read after Close, so the deletion must already show there.
        Assert.Empty(Eintraege(einstellungen.ListBox1))
        Assert.Equal(0, Abfrage("SELECT * FROM Plattformdata").Rows.Count)
    End Sub

    <Fact>
    Sub Datenbankpfad_suchenUndSpeichern()
        ' andere is a second database file, picked through the file dialog below.
        Dim andere = NeueDatenbank()
        NeueDatenbank()
        Dim einstellungen = Oeffnen()
        einstellungen.TabControl1.SelectedTab = einstellungen.TabPage3
        ' The callback fills in the path and confirms the file dialog that dbsuchbtn opens.
        Dialoge(Sub() einstellungen.dbsuchbtn.PerformClick(),
            Sub(f) Dateiwaehlen(f, andere))
        ' Only after Dbsavebtn is the chosen path expected in the setting.
        einstellungen.Dbsavebtn.PerformClick()

        Assert.Equal(andere, einstellungen.datenbanktxb.Text)
        Assert.Equal(andere, Global.My.MySettings.Default.datenbank)
        einstellungen.Close()
    End Sub

    <Fact>
    Sub Logo_hochladen_kopiertDasBildInDenProgrammordner()
        NeueDatenbank()
        ' A Guid in "N" format gives a unique file name, so repeated runs never collide.
        Dim bild = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".png")
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "logo2.png"), bild)
        Dim einstellungen = Oeffnen()
        einstellungen.TabControl1.SelectedTab = einstellungen.TabPage2
        Dialoge(Sub() einstellungen.pictureuploadbtn.PerformClick(),
            Sub(f) Dateiwaehlen(f, bild))

        ' The expected copy is the program folder plus "Picture" plus the file name, for example
        ' "Pictureabc.png" for "abc.png".
        Dim kopie = Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), "Picture" & Path.GetFileName(bild))
        ' Backslashes in the setting are turned into slashes so it compares equal with the
        ' Path.Combine result.
        Assert.Equal(kopie, Global.My.MySettings.Default.Bild.Replace("\", "/"))
        Assert.True(File.Exists(kopie))
        Assert.NotNull(einstellungen.PictureBox1.Image)
        einstellungen.Close()
    End Sub

    <Fact>
    Sub Zimmer_speichern_schreibtDasRaster()
        NeueDatenbank()
        Dim einstellungen = Oeffnen()
        einstellungen.TabControl1.SelectedTab = einstellungen.TabPage4
        ' Row 2 is ZimmerID 3; columns 0 to 3 hold name, price, maximum persons and surcharge.
        einstellungen.DataGridView1.Item(0, 2).Value = "Seeblick"
        ' The comma text is expected to be stored as 45.5.
        einstellungen.DataGridView1.Item(1, 2).Value = "45,50"
        einstellungen.DataGridView1.Item(2, 2).Value = "3"
        einstellungen.DataGridView1.Item(3, 2).Value = "12"
        Dim texte = Dialoge(Sub() einstellungen.roomsavebtn.PerformClick())
        einstellungen.Close()

        Assert.Equal({"Zimmerpreise wurden erfolgreich gespeichert"}, texte)
        Dim zeile = Abfrage("SELECT Zimmer, PreisproPerson, MaxPersonen, EZZuschlag FROM Zimmer WHERE ZimmerID = 3").Rows(0)
        Assert.Equal({"Seeblick", 45.5, 3.0, 12.0}, zeile.ItemArray)
    End Sub

    <Fact>
    Sub Preise_speichern_behaeltDasKomma()
        NeueDatenbank()
        Dim einstellungen = Oeffnen()
        einstellungen.TabControl1.SelectedTab = einstellungen.TabPage4
        einstellungen.taxetxt.Text = "2,50"
        einstellungen.tiertxt.Text = "7"
        einstellungen.umsatzsteuertxtb.Text = "13"
        Dim texte = Dialoge(Sub() einstellungen.Button1.PerformClick())
        ' After saving, each box is rewritten with two decimals, so "7" becomes "7,00".
        Assert.Equal({"2,50", "7,00", "13,00"}, {einstellungen.taxetxt.Text, einstellungen.tiertxt.Text, einstellungen.umsatzsteuertxtb.Text})
        ' closebtn is expected to hide the form, which the last assertion checks.
        einstellungen.closebtn.PerformClick()

        Assert.Equal({"Preise wurden erfolgreich gespeichert"}, texte)
        ' The typed texts are expected to be stored as numbers: 2.5, 7.0 and 13.0.
        Assert.Equal({2.5, 7.0, 13.0}, Abfrage("SELECT Kurtaxe, Hund, Umsatzsteuer FROM Zusatzpreise WHERE ID = 1").Rows(0).ItemArray)
        Assert.False(einstellungen.Visible)
    End Sub
End Class
