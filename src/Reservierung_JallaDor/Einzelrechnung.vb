' Lists the bookings in offene_Buchungen whose stay spans a chosen date, then passes one of them
' to the pdfcreate form. Changing the date picker or the checkbox reruns refresh, which fills the
' grid. Clicking a row stores its ID in pdfcreate.auswahl and enables savebtn, whose handler reads
' that booking's platform, ID and departure date into pdfcreate and opens it modally. Load must
' run first, because it creates the single connection that each query opens and closes again.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D

Namespace Reservierung_JallaDor
Public Class Einzelrechnung
    Dim cmd As OleDbCommand
    Dim connectionString As String =
        "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank
    Dim myConnection As OleDbConnection
    Dim dataReader As OleDbDataReader
    Dim adt As New OleDbDataAdapter
    Dim ds As New DataSet

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim rec As New Rectangle(0, 0, Width, Height)
        ' The gradient runs diagonally from white at the top left to aquamarine at the bottom
        ' right over the whole form, and the brush is disposed after each paint.
        Dim linearbrush As New LinearGradientBrush(rec, Color.White, Color.Aquamarine, LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(linearbrush, rec)
        linearbrush.Dispose()
    End Sub

    Private Sub Einzelrechnung_Load(sender As Object, e As EventArgs) Handles Me.Load
        myConnection = New OleDbConnection(connectionString)
        Call buttonstyle()
    End Sub

    Sub buttonstyle()
        ' The colours pass through shared fields on Reservierung_hinzufuegen, so this also
        ' overwrites that form's hintergrund values.
        Reservierung_hinzufuegen.hintergrund1 = Color.Red
        Reservierung_hinzufuegen.hintergrund2 = Color.DarkBlue

        ' Only direct children of the form are visited, so buttons inside panels or group boxes
        ' keep their style.
        For Each ctrl As Control In Controls
            If TypeOf ctrl Is Button Then
                If ctrl.Text = "Zurück" Then
                    Reservierung_hinzufuegen.hintergrund = Reservierung_hinzufuegen.hintergrund1
                Else
                    Reservierung_hinzufuegen.hintergrund = Reservierung_hinzufuegen.hintergrund2
                End If
                RoundCornerButton(ctrl, Reservierung_hinzufuegen.hintergrund)
            End If
        Next
    End Sub
    Shared Sub RoundCornerButton(ByVal btn As Button, ByVal hintergrund As Color)
        btn.FlatStyle = FlatStyle.Flat
        btn.BackColor = hintergrund
        btn.ForeColor = Color.White

        Dim shape As New GraphicsPath()
        shape.StartFigure()
        ' Each corner arc sits in a square as wide as the button is tall, which gives round ends:
        ' for a 100 x 30 button the left arc spans x 0 to 30 and the right arc x 70 to 100.
        shape.AddArc(New Drawing.Rectangle(0, 0, btn.Height, btn.Height), 180, 90)
        shape.AddLine(10, 0, btn.Width - 20, 0)
        shape.AddArc(New Drawing.Rectangle(btn.Width - btn.Height, 0, btn.Height, btn.Height), -90, 90)
        shape.AddLine(btn.Width, 20, btn.Width, btn.Height - 10)
        shape.AddArc(New Drawing.Rectangle(btn.Width - btn.Height, btn.Height - btn.Height, btn.Height, btn.Height), 0, 90)
        shape.AddLine(btn.Width - 10, btn.Height, 20, btn.Height)
        shape.AddArc(New Drawing.Rectangle(0, btn.Height - btn.Height, btn.Height, btn.Height), 90, 90)
        ' Closed, as Mono gives an open outline an empty region.
        shape.CloseFigure()
        ' Setting Region clips both the drawing and the mouse hits to this outline.
        btn.Region = New Region(shape)
        shape.Dispose()
    End Sub

    Private Sub DateTimePicker1_ValueChanged(sender As Object, e As EventArgs) Handles DateTimePicker1.ValueChanged
        Call refresh()
    End Sub

    Sub refresh()
        ' The checkbox state is concatenated as True or False, so the grid shows the bookings
        ' whose Rechnung flag matches it, and the date fills the single positional ? parameter.
        Dim sqlQuery = "SELECT ID,Anreise,Abreise,ZimmerID,Naechte,Vorname,Nachname FROM offene_Buchungen WHERE ? BETWEEN Anreise AND Abreise AND Rechnung = " & CheckBox1.Checked & " order by ZimmerID" 'Datum prüfen

        Dim cmd As New OleDbCommand(sqlQuery, myConnection)
        cmd.Parameters.AddWithValue("?", DateTimePicker1.Value.Date)

        Dim Adapter As New OleDbDataAdapter(cmd)
        Dim table = New DataTable()

        Try
            myConnection.Open()
            Adapter.Fill(table)

            DataGridView1.DataSource = table
            DataGridView1.Visible = True

            DataGridView1.AutoSize = True
            DataGridView1.ScrollBars = ScrollBars.None

            ' Sizing the grid to its visible rows plus the header keeps every row on screen
            ' without scrollbars: 3 rows of 22 px with a 23 px header give 89.
            DataGridView1.Height = DataGridView1.Rows.GetRowsHeight(DataGridViewElementStates.Visible) + DataGridView1.ColumnHeadersHeight
            DataGridView1.Visible = True
        Catch ex As Exception
            MessageBox.Show("Fehler: " & ex.Message)
        Finally
            If (myConnection.State = ConnectionState.Open) Then
                myConnection.Close()
            End If
        End Try
    End Sub

    Private Sub DataGridView1_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub
    Private Sub backbtn_Click(sender As Object, e As EventArgs) Handles backbtn.Click
        Me.Close()
    End Sub

    Private Sub savebtn_Click(sender As Object, e As EventArgs) Handles savebtn.Click
        myConnection.Open()
        cmd = New OleDbCommand("SELECT * FROM offene_Buchungen WHERE ID = ?", myConnection)
        cmd.Parameters.AddWithValue("?", pdfcreate.auswahl)
        ' If several rows matched, the loop would keep the last row's values, and if none matched,
        ' pdfcreate's fields would stay unchanged.
        dataReader = cmd.ExecuteReader()
        While dataReader.Read
            pdfcreate.rechnungplattform = dataReader("Plattform")
            pdfcreate.rechID = dataReader("ID")
            pdfcreate.rechdatum = dataReader("Abreise")
        End While
        If (myConnection.State = ConnectionState.Open) Then
            myConnection.Close()
        End If
        pdfcreate.ShowDialog()
    End Sub

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        ' Clicks on the header report row index -1 and are ignored.
        If e.RowIndex < 0 Then Exit Sub
        ' Column 0 holds ID, the first field that the refresh query selects.
        pdfcreate.auswahl = DataGridView1.Rows(e.RowIndex).Cells(0).Value
        savebtn.Enabled = True
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        Call refresh()
    End Sub
End Class
End Namespace
