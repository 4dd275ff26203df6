Imports System.Data.OleDb

Namespace Reservierung_JallaDor
''' <summary>
''' Lists the bookings on a date, fills the fields of Reservierung_hinzufuegen from the picked row
''' and stores the changes with the amounts recomputed. Opened from the calendar, the date is the
''' picked day and only the clicked room's bookings are listed.
''' </summary>
Public Class Buchungbearbeiten
    ''' <summary>
    ''' Holds a room button name from Form1.zimmerknoepfe; when set, Load starts on the picked day
    ''' and liste shows only that room. An empty value, or Nothing (which VB compares equal to ""),
    ''' lists every room.
    ''' </summary>
    Public zimmerart As String
    ''' <summary>
    ''' Load builds the start date only from Jahr, monatnummer1 and tag1, and only when zimmerart is
    ''' set; a day that doesn't exist in that month makes New Date throw.
    ''' </summary>
    Public tag1 As Integer, tag2 As String, monatnummer1 As Integer, monatnummer2 As Integer, Jahr As Integer
    ''' <summary>
    ''' ID of the row last clicked, used as the WHERE value when saving; it stays 0 until a row is
    ''' clicked.
    ''' </summary>
    Dim buchungID As Integer

    Private Sub Buchungbearbeiten_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The date must be set before the list is filled so that the list shows the picked day.
        ' The change also raises ValueChanged, so liste may run twice here.
        If zimmerart <> "" Then datumdtp.Value = New Date(Jahr, monatnummer1, tag1)
        liste()
    End Sub

    Private Sub datumdtp_ValueChanged(sender As Object, e As EventArgs) Handles datumdtp.ValueChanged
        liste()
    End Sub

    Sub liste()
        ' The "?" placeholders bind by position, so the date must be added before the room ID.
        ' BETWEEN includes both ends, so a booking from 1 to 4 Dec also shows on its departure
        ' day, 4 Dec.
        Dim cmd As New OleDbCommand("SELECT ID, Anreise, Abreise, ZimmerID, Naechte, Vorname, Nachname, Personen, Preisinkl FROM offene_Buchungen WHERE ? BETWEEN Anreise AND Abreise" & If(zimmerart <> "", " AND ZimmerID = ?", "") & " ORDER BY ZimmerID", myConnection)
        cmd.Parameters.AddWithValue("?", datumdtp.Value.Date)
        ' The room ID is the button's index plus one: "Drei" sits at index 2, which gives ZimmerID
        ' 3. A name not in the array gives -1 + 1 = 0, and then no rows match.
        If zimmerart <> "" Then cmd.Parameters.AddWithValue("?", Array.IndexOf(Form1.zimmerknoepfe, zimmerart) + 1)
        Dim table As New DataTable()
        ' The connection is shared with CellClick and speichern, and each of them opens it itself,
        ' so it is closed again in Finally even when Fill throws.
        myConnection.Open()
        Try
            Dim adapter As New OleDbDataAdapter(cmd)
            adapter.Fill(table)
        Finally
            myConnection.Close()
        End Try
        DataGridView1.DataSource = table
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If e.RowIndex < 0 Then Exit Sub
        ' Cell 0 holds the ID because liste selects ID as its first column.
        buchungID = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        Dim cmd As New OleDbCommand("SELECT * FROM offene_Buchungen WHERE ID = ?", myConnection)
        cmd.Parameters.AddWithValue("?", buchungID)
        myConnection.Open()
        Dim dataReader As OleDbDataReader = cmd.ExecuteReader()
        ' If no row matches, the fields keep their previous values while buchungID has already
        ' changed.
        While dataReader.Read()
            anreisedtp.Value = dataReader("Anreise")
            abreisedtp.Value = dataReader("Abreise")
            ' ZimmerID 3 becomes index 2; this works because Load fills zimmercmbox in ZimmerID
            ' order.
            zimmercmbox.SelectedIndex = dataReader("ZimmerID") - 1
            personentxb.Text = dataReader("Personen")
            ' Haustier stores the pet charge for the whole stay, so any positive amount ticks the
            ' box.
            haustierchk.Checked = dataReader("Haustier") > 0
            sonstpreistxb.Text = dataReader("Sonstpreis")
            ' Concatenating with "" turns a DBNull value into an empty text.
            vornametxb.Text = "" & dataReader("Vorname")
            nachnametxb.Text = "" & dataReader("Nachname")
            strassetxb.Text = "" & dataReader("Strasse")
            hausnrtxb.Text = "" & dataReader("HausNr")
            plztxb.Text = "" & dataReader("PLZ")
            orttxb.Text = "" & dataReader("Ort")
            emailtxb.Text = "" & dataReader("Email")
            teltxb.Text = "" & dataReader("Tel")
            plattformcmbox.Text = "" & dataReader("Plattform")
            vorgangtxb.Text = "" & dataReader("Vorgangsnummer")
        End While
        dataReader.Close()
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Updates the picked booking and lists the bookings again with their new amounts.
    ''' </summary>
    Protected Overrides Sub savebtn_Click(sender As Object, e As EventArgs)
        ' speichern adds the 21 booking values and then buchungID as the 22nd, which matches WHERE
        ' ID=?. Unlike the base form, this one stays open, and the list is reloaded only when the
        ' input was accepted.
        If speichern(New OleDbCommand("UPDATE offene_Buchungen SET Anreise=?, Abreise=?, ZimmerID=?, Naechte=?, Vorname=?, Nachname=?, Personen=?, Zimmerpreis=?, EZ_Zuschlag=?, Haustier=?, Sonstpreis=?, Preisexkl=?, Preisinkl=?, Strasse=?, HausNr=?, PLZ=?, Ort=?, Email=?, Tel=?, Plattform=?, Vorgangsnummer=? WHERE ID=?", myConnection), buchungID) Then liste()
    End Sub
End Class
End Namespace
