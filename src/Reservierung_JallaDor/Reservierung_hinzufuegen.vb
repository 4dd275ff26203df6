Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Namespace Reservierung_JallaDor
''' <summary>
''' Enters a booking as a row of offene_Buchungen, with the amounts the invoices read from it.
''' </summary>
Public Class Reservierung_hinzufuegen
    Public hintergrund As Color
    Public hintergrund1 As Color
    Public hintergrund2 As Color
    Protected myConnection As OleDbConnection

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim rec As New Rectangle(0, 0, Width, Height)
        Dim linearbrush As New LinearGradientBrush(rec, Color.White, Color.Aquamarine, LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(linearbrush, rec)
        linearbrush.Dispose()
    End Sub

    Private Sub Reservierung_hinzufuegen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank)
        myConnection.Open()
        ' The rooms are listed in the order of ZimmerID 1 to 14, so the index gives the ID.
        Dim cmd As New OleDbCommand("SELECT Zimmer FROM Zimmer ORDER BY ZimmerID", myConnection)
        Dim dataReader As OleDbDataReader = cmd.ExecuteReader()
        While dataReader.Read()
            zimmercmbox.Items.Add(dataReader("Zimmer"))
        End While
        dataReader.Close()
        cmd = New OleDbCommand("SELECT Plattform FROM Plattformdata", myConnection)
        dataReader = cmd.ExecuteReader()
        While dataReader.Read()
            plattformcmbox.Items.Add(dataReader("Plattform"))
        End While
        dataReader.Close()
        myConnection.Close()
        If zimmercmbox.Items.Count > 0 Then zimmercmbox.SelectedIndex = 0
        buttonstyle()
    End Sub

    Sub buttonstyle()
        hintergrund1 = Color.Red
        hintergrund2 = Color.DarkBlue
        For Each ctrl As Control In Controls
            If TypeOf ctrl Is Button Then
                hintergrund = If(ctrl.Text = "Zurück", hintergrund1, hintergrund2)
                Einzelrechnung.RoundCornerButton(ctrl, hintergrund)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Checks the input, then adds the booking's values to cmd in the column order Anreise,
    ''' Abreise, ZimmerID, Naechte, Vorname, Nachname, Personen, Zimmerpreis, EZ_Zuschlag, Haustier,
    ''' Sonstpreis, Preisexkl, Preisinkl, Strasse, HausNr, PLZ, Ort, Email, Tel, Plattform,
    ''' Vorgangsnummer. Zimmerpreis and EZ_Zuschlag are rates per night, Haustier is the pet's
    ''' charge for the whole stay, and Preisinkl adds the Kurtaxe per person and night.
    ''' </summary>
    Protected Function buchungswerte(cmd As OleDbCommand) As Boolean
        Dim naechte As Integer = (abreisedtp.Value.Date - anreisedtp.Value.Date).Days
        Dim personen As Integer
        If naechte < 1 Then
            MsgBox("Die Abreise muss nach der Anreise liegen.", MsgBoxStyle.Exclamation, "Reservierung")
            Return False
        End If
        If Not Integer.TryParse(personentxb.Text, personen) Then
            MsgBox("Bitte die Anzahl der Personen als ganze Zahl eingeben.", MsgBoxStyle.Exclamation, "Reservierung")
            Return False
        End If
        Dim zimmerID As Integer = zimmercmbox.SelectedIndex + 1
        Dim zimmerpreis, ezzuschlag, hund, kurtaxe As Double
        Dim abfrage As New OleDbCommand("SELECT PreisproPerson, EZZuschlag FROM Zimmer WHERE ZimmerID = ?", myConnection)
        abfrage.Parameters.AddWithValue("?", zimmerID)
        Dim dataReader As OleDbDataReader = abfrage.ExecuteReader()
        While dataReader.Read()
            zimmerpreis = dataReader("PreisproPerson")
            ezzuschlag = dataReader("EZZuschlag")
        End While
        dataReader.Close()
        dataReader = New OleDbCommand("SELECT Hund, Kurtaxe FROM Zusatzpreise WHERE ID = 1", myConnection).ExecuteReader()
        While dataReader.Read()
            hund = dataReader("Hund")
            kurtaxe = dataReader("Kurtaxe")
        End While
        dataReader.Close()

        If personen <> 1 Then ezzuschlag = 0
        Dim haustier As Double = If(haustierchk.Checked, naechte * hund, 0)
        Dim sonstpreis As Double = If(sonstpreistxb.Text = "", 0, CDbl(sonstpreistxb.Text))
        Dim preisexkl As Double = Math.Round(naechte * (personen * zimmerpreis + ezzuschlag) + haustier + sonstpreis, 2)
        Dim preisinkl As Double = Math.Round(preisexkl + naechte * personen * kurtaxe, 2)
        For Each wert In New Object() {anreisedtp.Value.Date, abreisedtp.Value.Date, zimmerID, naechte, vornametxb.Text, nachnametxb.Text, personen, zimmerpreis, ezzuschlag, haustier, sonstpreis, preisexkl, preisinkl, strassetxb.Text, hausnrtxb.Text, plztxb.Text, orttxb.Text, emailtxb.Text, teltxb.Text, plattformcmbox.Text, vorgangtxb.Text}
            cmd.Parameters.AddWithValue("?", wert)
        Next
        Return True
    End Function

    ''' <summary>
    ''' Adds the booking's values and then letzterWert to cmd and runs it; False when the input was
    ''' refused.
    ''' </summary>
    Protected Function speichern(cmd As OleDbCommand, letzterWert As Object) As Boolean
        myConnection.Open()
        Try
            If Not buchungswerte(cmd) Then Return False
            cmd.Parameters.AddWithValue("?", letzterWert)
            cmd.ExecuteNonQuery()
            Return True
        Finally
            myConnection.Close()
        End Try
    End Function

    ''' <summary>
    ''' Stores the booking as not yet invoiced and closes the form.
    ''' </summary>
    Protected Overridable Sub savebtn_Click(sender As Object, e As EventArgs) Handles savebtn.Click
        If speichern(New OleDbCommand("INSERT INTO offene_Buchungen (Anreise, Abreise, ZimmerID, Naechte, Vorname, Nachname, Personen, Zimmerpreis, EZ_Zuschlag, Haustier, Sonstpreis, Preisexkl, Preisinkl, Strasse, HausNr, PLZ, Ort, Email, Tel, Plattform, Vorgangsnummer, Rechnung) VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)", myConnection), False) Then Close()
    End Sub

    Private Sub backbtn_Click(sender As Object, e As EventArgs) Handles backbtn.Click
        Close()
    End Sub
End Class
End Namespace
