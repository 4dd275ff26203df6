Imports IxdeRen

Public Class HauptmenueTests
    <Fact>
    Sub Start_mitDatenbank_zeigtDasMenue()
        NeueDatenbank()
        Dim menue As New Form1
        Dim texte = Dialoge(Sub() menue.Show())
        Assert.Empty(texte)
        Assert.Equal(Color.DarkBlue, menue.Button1.BackColor)
        menue.Close()
    End Sub

    <Fact>
    Sub Start_ohneDatenbank_fragtNachDerDatei()
        Dim pfad = NeueDatenbank()
        Global.My.MySettings.Default.datenbank = pfad & ".fehlt"
        Dim menue As New Form1
        Dim texte = Dialoge(Sub() menue.Show(), Sub(f) Global.My.MySettings.Default.datenbank = pfad)
        Assert.Equal({"KeineDatenbankform"}, texte)
        menue.Close()
    End Sub
End Class
