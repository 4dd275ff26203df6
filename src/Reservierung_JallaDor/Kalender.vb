Imports System.Data.OleDb
Namespace Reservierung_JallaDor
Partial Class Form1
    Dim conn As OleDbConnection
    Dim cmdReservierung As OleDbCommand
    Dim readerReservierung As OleDbDataReader
    ''' <summary>
    ''' One entry per room button, in the order of ZimmerID 1 to 14; Item("name") is the button's
    ''' name as the Datum entries of reservierung use it.
    ''' </summary>
    Dim feldliste As New List(Of Dictionary(Of String, String))
    ''' <summary>
    ''' The room buttons in the order of ZimmerID 1 to 14.
    ''' </summary>
    Friend Shared ReadOnly zimmerknoepfe() As String = {"Eins", "Zwei", "Drei", "Vier", "Funf", "Sechs", "Sieben", "Acht", "Neun", "Zehn", "Elf", "Zwölf", "DreizehnEins", "DreizehnZwei"}
    Dim farbefreiesfeld As Color = Color.LightGreen
    Dim farbebelegtesfeld As Color = Color.Red
    Dim farbeheute As Color = Color.DarkBlue

    ''' <summary>
    ''' Opens conn on the database of the settings; throws when it can't.
    ''' </summary>
    Sub verbindungsaufbau()
        conn = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank)
        conn.Open()
    End Sub

    ''' <summary>
    ''' Fills feldliste and labels each room button with its room's name from table Zimmer.
    ''' </summary>
    Sub zimmerbeschriftung()
        feldliste.Clear()
        For Each knopf In zimmerknoepfe
            feldliste.Add(New Dictionary(Of String, String) From {{"name", knopf}})
        Next
        Dim cmd As New OleDbCommand("SELECT ZimmerID, Zimmer FROM Zimmer WHERE ZimmerID BETWEEN 1 AND 14", conn)
        Dim reader As OleDbDataReader = cmd.ExecuteReader()
        While reader.Read()
            Controls(zimmerknoepfe(reader("ZimmerID") - 1)).Text = reader("Zimmer")
        End While
        reader.Close()
    End Sub

    ''' <summary>
    ''' Redraws the room colours and today's mark from what the form already has.
    ''' </summary>
    Sub loadKalender()
        belegunsreset()
        Heute_belgen()
    End Sub
End Class
End Namespace
