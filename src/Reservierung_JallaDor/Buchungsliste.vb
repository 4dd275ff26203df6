' Lists the open bookings whose stay covers a chosen date, on a form painted with a
' white-to-aquamarine diagonal gradient. Callers set Datum and call Datumsetzen, which moves the
' date picker; its ValueChanged handler queries offene_Buchungen and binds the rows to the grid.
' The connection field is shared and is opened and closed around each query.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Namespace Reservierung_JallaDor
Public Class Buchungsliste
    Dim cmd As OleDbCommand
    Dim connectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank
    Dim myConnection As OleDbConnection

    Dim dataReader As OleDbDataReader
    Dim adt As New OleDbDataAdapter
    Dim ds As New DataSet
    Public Datum As Date
    Public Jahr As Integer

    ''' <summary>
    ''' Shows the bookings of Datum; may be called before the form is loaded.
    ''' </summary>
    Sub Datumsetzen()
        ' Created here because ValueChanged can fire before Load has run.
        myConnection = New OleDbConnection(connectionString)
        ' ValueChanged fires only if Datum differs from the picker's current value, so an equal
        ' date does not reload the list.
        DateTimePicker1.Value = Datum
    End Sub
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim rect As Rectangle = New Rectangle(0, 0, Me.Width, Me.Height)
        Dim b As LinearGradientBrush = New LinearGradientBrush(rect, Color.White, Color.Aquamarine, LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(b, rect)
        b.Dispose()
    End Sub
    Private Sub Buchungsliste_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myConnection = New OleDbConnection(connectionString)

    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        ' BETWEEN is inclusive, so a stay with Anreise on the 3rd and Abreise on the 5th appears
        ' on the 3rd, 4th and 5th.
        Dim strSQL As String = "SELECT ID,Anreise,Abreise,ZimmerID,Naechte,Vorname,Nachname,Personen,Zimmerpreis,EZ_Zuschlag, Preisinkl FROM offene_Buchungen WHERE ? BETWEEN Anreise AND Abreise order by ZimmerID"

        Dim cmd As New OleDbCommand(strSQL, myConnection)
        ' Only the calendar day is sent, without the time of day.
        cmd.Parameters.AddWithValue("?", DateTimePicker1.Value.Date)
        Dim adapter As New OleDbDataAdapter(cmd)

        Dim dataTable As New DataTable()

        Try
            myConnection.Open()
            adapter.Fill(dataTable)
            DataGridView1.DataSource = dataTable
            DataGridView1.Visible = True
            DataGridView1.AutoSize = True
            DataGridView1.ScrollBars = ScrollBars.None
            ' Sums the visible row heights plus the header so that every row shows without
            ' scrolling.
            DataGridView1.Height = DataGridView1.Rows.GetRowsHeight(DataGridViewElementStates.Visible) + DataGridView1.ColumnHeadersHeight

        Catch ex As Exception
            MessageBox.Show("Fehler: " & ex.Message)
        Finally
            ' Skips closing if Open itself threw.
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
End Namespace
