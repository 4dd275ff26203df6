Imports IxdeRen

''' <summary>
''' The tests check the main menu's start-up, its layout on resize and the forms its buttons open.
''' </summary>
Public Class HauptmenueTests
    <Fact>
    Sub Start_mitDatenbank_zeigtDasMenue()
        NeueDatenbank()
        Dim menue As New Form1
        ' With an existing database, starting the menu is expected to show no dialog.
        Dim texte = Dialoge(Sub() menue.Show())
        Assert.Empty(texte)
        Assert.Equal(Color.DarkBlue, menue.Button1.BackColor)
        ' A resize lays the buttons out again and leaves the window where the user put it.
        menue.Location = New Point(100, 300)
        ' Widening the window raises a resize.
        menue.Width += 40
        Assert.Equal(300, menue.Top)
        menue.Close()
    End Sub

    <Fact>
    Sub Start_ohneDatenbank_fragtNachDerDatei()
        Dim pfad = NeueDatenbank()
        ' The setting points to a file that doesn't exist.
        Global.My.MySettings.Default.datenbank = pfad & ".fehlt"
        Dim menue As New Form1
        ' While the dialog is open, the callback sets the setting back to the existing database.
        Dim texte = Dialoge(Sub() menue.Show(), Sub(f) Global.My.MySettings.Default.datenbank = pfad)
        Assert.Equal({"KeineDatenbankform"}, texte)
        menue.Close()
    End Sub

    <Fact>
    Sub Buchungsliste_zeigtDieBuchungenAmGewaehltenTag()
        NeueDatenbank()
        ' The expected guests Anna and Karl come from this data.
        KalenderTests.ZweiBuchungen()
        Dim menue As New Form1
        menue.Show()
        Dim gaeste As New List(Of String)
        Dim texte = Dialoge(Sub() menue.Button2.PerformClick(),
            Sub(f)
                Dim liste = DirectCast(f, Reservierung_JallaDor.Buchungsliste)
                liste.DateTimePicker1.Value = New Date(KalenderTests.Jahr, 12, 4)
                ' Cells are read by the column name Vorname.
                gaeste.AddRange(liste.DataGridView1.Rows.Cast(Of DataGridViewRow)().Select(Function(z) CStr(z.Cells("Vorname").Value)))
            End Sub)
        menue.Close()

        Assert.Equal({"Buchungsliste"}, texte)
        ' Anna is expected before Karl.
        Assert.Equal({"Anna", "Karl"}, gaeste)
    End Sub

    <Fact>
    Sub DateiEinstellungen_oeffnetDieEinstellungen()
        NeueDatenbank()
        Dim menue As New Form1
        menue.Show()
        Dim zimmer As Integer = -1
        Dim texte = Dialoge(Sub() menue.EinstellungenToolStripMenuItem1.PerformClick(),
            Sub(f) zimmer = DirectCast(f, Reservierung_JallaDor.Einstellungen).DataGridView1.RowCount)
        menue.Close()

        Assert.Equal({"Einstellungen"}, texte)
        Assert.Equal(14, zimmer)
    End Sub
End Class
