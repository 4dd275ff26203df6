' Lists a booking platform's open bookings for a chosen month and year, then passes them on for a
' collective invoice. On load, the platform list is read from the Plattformdata table through the
' ACE OLE DB provider, and month names come from the de-AT culture. The search button fills the
' grid with rows whose departure falls in that month. The create button reruns the search, copies
' the grid cells into the public sammelrechnung1 array, sets plattform, datei, rechnr and
' eintraege, and opens SammelrechnungPdf. Every step opens and closes the one shared myConnection.
Imports System.Drawing.Drawing2D

Namespace Reservierung_JallaDor
Public Class Sammelrechnung

    'Variablen
    Dim cmd As OleDb.OleDbCommand
    ''' <summary>
    ''' Built once when the form instance is created, so the database path comes from the setting's
    ''' value at that moment.
    ''' </summary>
    Dim connectionString As String = "Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank
    Dim myConnection As OleDb.OleDbConnection
    Dim dataReader As System.Data.OleDb.OleDbDataReader

    Dim adt As New OleDb.OleDbDataAdapter
    Dim ds As New DataSet

    Dim plattboolean As Boolean

    ''' <summary>
    ''' Holds one row per booking; createbtn_Click resizes it. Array columns 0 to 10 hold grid cells
    ''' 1 to 11, so the ID cell is skipped.
    ''' </summary>
    Public sammelrechnung1(1, 10) As String
    Public datei As String
    Public plattform As String
    Public rechnr As String
    Public eintraege As Integer


    ''' <summary>
    ''' Fills the form with a diagonal gradient from white at the top left to aquamarine at the
    ''' bottom right, then disposes the brush.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim rect As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim gFormGradientBrush As New LinearGradientBrush(rect, Color.White, Color.Aquamarine, LinearGradientMode.ForwardDiagonal)

        e.Graphics.FillRectangle(gFormGradientBrush, rect)
        gFormGradientBrush.Dispose()
    End Sub


    'Form Load
    Private Sub Sammelrechnung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Buttons are styled before any data is loaded.
        Call buttonstyle()
        myConnection = New OleDb.OleDbConnection(connectionString)
        myConnection.Open()

        cmd = New OleDb.OleDbCommand("SELECT Plattform FROM Plattformdata", myConnection)

        dataReader = cmd.ExecuteReader

        Do While dataReader.Read
            plattformcmbox.Items.Add(dataReader("Plattform"))
        Loop
        If myConnection.State = ConnectionState.Open Then
            myConnection.Close()
        End If

        Dim monat As Integer
        For monat = 1 To 12
            ' ParseExact later accepts only these de-AT month names, so the month box text must
            ' match one of them exactly.
            monatcmbox.Items.Add(New Globalization.CultureInfo("de-AT").DateTimeFormat.GetMonthName(monat))
        Next

        jahrcmbox.Items.Add(Year(Now) - 1)
        jahrcmbox.Items.Add(Year(Now))
        jahrcmbox.Items.Add(Year(Now) + 1)

        ' In the first month of a year, this steps back into the previous year, so the year box
        ' preselects its first entry.
        Dim vormonat As DateTime = DateAdd(DateInterval.Month, -1, Now)
        monatcmbox.Text = New Globalization.CultureInfo("de-AT").DateTimeFormat.GetMonthName(Month(vormonat))
        jahrcmbox.Text = Year(vormonat)
    End Sub

    ''' <summary>
    ''' The colour is chosen through shared fields on Reservierung_hinzufuegen: red for the "Zurück"
    ''' button, dark blue for all others. Only buttons placed directly on the form are reached.
    ''' </summary>
    Sub buttonstyle()
        Reservierung_hinzufuegen.hintergrund1 = Color.Red
        Reservierung_hinzufuegen.hintergrund2 = Color.DarkBlue
        For Each btn As Control In Me.Controls
            If TypeOf btn Is Button Then
                If btn.Text = "Zurück" Then
                    Reservierung_hinzufuegen.hintergrund = Reservierung_hinzufuegen.hintergrund1
                Else
                    Reservierung_hinzufuegen.hintergrund = Reservierung_hinzufuegen.hintergrund2
                End If
                RoundCornerButton(btn, Reservierung_hinzufuegen.hintergrund)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Each corner arc has a diameter equal to the button height. On a 30-pixel-high button, each
    ''' end becomes a half circle of radius 15. Segments in one figure are joined by straight lines.
    ''' </summary>
    Private Sub RoundCornerButton(ByVal btn As Button, ByVal hintergrund As Color)
        btn.FlatStyle = FlatStyle.Flat
        btn.BackColor = hintergrund
        btn.ForeColor = Color.White
        Dim roundButton As New Drawing2D.GraphicsPath()
        roundButton.StartFigure()
        roundButton.AddArc(New Rectangle(0, 0, btn.Height, btn.Height), 180, 90)
        roundButton.AddLine(10, 0, btn.Width - 20, 0)
        roundButton.AddArc(New Rectangle(btn.Width - btn.Height, 0, btn.Height, btn.Height), -90, 90)
        roundButton.AddLine(btn.Width, 20, btn.Width, btn.Height - 10)
        roundButton.AddArc(New Rectangle(btn.Width - btn.Height, btn.Height - btn.Height, btn.Height, btn.Height), 0, 90)
        roundButton.AddLine(btn.Width - 10, btn.Height, 20, btn.Height)
        roundButton.AddArc(New Rectangle(0, btn.Height - btn.Height, btn.Height, btn.Height), 90, 90)
        ' Closed, as Mono gives an open outline an empty region.
        roundButton.CloseFigure()
        ' The region clips both painting and mouse hits to the rounded outline; it is built before
        ' the path is disposed.
        btn.Region = New Region(roundButton)
        roundButton.Dispose()
    End Sub

    'Suchbutton wird geklickt 
    Private Sub suchbtn_Click(sender As Object, e As EventArgs) Handles suchbtn.Click
        ' OLE DB binds the ? markers by position, so the three parameters must be added in the
        ' order platform, month, year. Rows are matched by departure month, not arrival.
        Dim query As String = "SELECT ID, Anreise, Abreise, Naechte, Vorname, Nachname, Personen, Zimmerpreis, EZ_Zuschlag,Haustier, Preisinkl,Vorgangsnummer 
                       FROM offene_Buchungen 
                       WHERE Plattform = ? 
                       AND MONTH(Abreise) = ? 
                       AND YEAR(Abreise) = ? 
                       ORDER BY Abreise"
        Dim myCommand As New OleDb.OleDbCommand(query, myConnection)
        myCommand.Parameters.AddWithValue("?", plattformcmbox.Text)
        ' The month name is turned back into its number; for example, the third name in the list
        ' gives 3.
        myCommand.Parameters.AddWithValue("?", DateTime.ParseExact(monatcmbox.Text, "MMMM", New Globalization.CultureInfo("de-AT")).Month)
        ' CInt needs the year box text to be a whole number.
        myCommand.Parameters.AddWithValue("?", CInt(jahrcmbox.Text))

        Dim da As New OleDb.OleDbDataAdapter(myCommand)
        Dim dataTable As New DataTable()

        Try
            ' Opened inside Try so that Finally closes the connection after both success and
            ' failure.
            myConnection.Open()
            da.Fill(dataTable)
            DataGridView1.DataSource = dataTable
            DataGridView1.Visible = True
            DataGridView1.ScrollBars = ScrollBars.Both
            ' The height is set to the sum of the visible row heights plus the header, so all rows
            ' show at once.
            DataGridView1.Height = DataGridView1.Rows.GetRowsHeight(DataGridViewElementStates.Visible) + DataGridView1.ColumnHeadersHeight
            DataGridView1.Visible = True

            With DataGridView1
                ' These lookups use the column names from the query; renaming a column in the
                ' SELECT means changing it here too.
                .Columns("ID").HeaderText = "ID"
                .Columns("Anreise").HeaderText = "Anreisedatum"
                .Columns("Abreise").HeaderText = "Abreisedatum"
                .Columns("Naechte").HeaderText = "Nächte"
                .Columns("Vorname").HeaderText = "Vorname"
                .Columns("Nachname").HeaderText = "Nachname"
                .Columns("Personen").HeaderText = "Pers."
                .Columns("Zimmerpreis").HeaderText = "Zimmerpreis"
                .Columns("EZ_Zuschlag").HeaderText = "EZ-Zuschlag"
                .Columns("Haustier").HeaderText = "Haustier"
                .Columns("Preisinkl").HeaderText = "Gesamtpreis"
                .Columns("Vorgangsnummer").HeaderText = "Vorgangsnummer"
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells
            End With
            DataGridView1.AutoSize = True
            ' Column 0 is ID. It is hidden but stays in each row's cells, which is why the copy in
            ' createbtn_Click starts at cell 1.
            DataGridView1.Columns(0).Visible = False

        Catch ex As Exception
            MessageBox.Show("Fehler: " & ex.Message)
        Finally
            If myConnection.State = ConnectionState.Open Then
                myConnection.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The month, year and search controls become usable once a platform is picked.
    ''' </summary>
    Private Sub plattformcmbox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles plattformcmbox.SelectedIndexChanged
        monatcmbox.Enabled = True
        suchbtn.Enabled = True
        jahrcmbox.Enabled = True
    End Sub

    Private Sub backbtn_Click(sender As Object, e As EventArgs) Handles backbtn.Click
        Me.Close()
    End Sub

    Private Sub createbtn_Click(sender As Object, e As EventArgs) Handles createbtn.Click
        ' The search runs again, so the rows match the platform, month and year picked now.
        suchbtn_Click(sender, e)
        ' RowCount counts only data rows because AllowUserToAddRows is False. With no rows, the
        ' array gets no rows, the loop does nothing and eintraege is 0.
        ReDim sammelrechnung1(DataGridView1.RowCount - 1, 10)
        ' Cell i+1 goes to array column i. A null EZ_Zuschlag or Haustier (cells 8 and 9) becomes
        ' "0"; every other null becomes an empty string.
        For i = 0 To DataGridView1.RowCount - 1
            sammelrechnung1(i, 0) = If(IsDBNull(DataGridView1.Rows(i).Cells(1).Value), "", DataGridView1.Rows(i).Cells(1).Value) '1
            sammelrechnung1(i, 1) = If(IsDBNull(DataGridView1.Rows(i).Cells(2).Value), "", DataGridView1.Rows(i).Cells(2).Value) '2
            sammelrechnung1(i, 2) = If(IsDBNull(DataGridView1.Rows(i).Cells(3).Value), "", DataGridView1.Rows(i).Cells(3).Value) '3
            sammelrechnung1(i, 3) = If(IsDBNull(DataGridView1.Rows(i).Cells(4).Value), "", DataGridView1.Rows(i).Cells(4).Value) '4
            sammelrechnung1(i, 4) = If(IsDBNull(DataGridView1.Rows(i).Cells(5).Value), "", DataGridView1.Rows(i).Cells(5).Value) '5
            sammelrechnung1(i, 5) = If(IsDBNull(DataGridView1.Rows(i).Cells(6).Value), "", DataGridView1.Rows(i).Cells(6).Value) '6
            sammelrechnung1(i, 6) = If(IsDBNull(DataGridView1.Rows(i).Cells(7).Value), "", DataGridView1.Rows(i).Cells(7).Value) '7
            sammelrechnung1(i, 7) = If(IsDBNull(DataGridView1.Rows(i).Cells(8).Value), "0", DataGridView1.Rows(i).Cells(8).Value) '8
            sammelrechnung1(i, 8) = If(IsDBNull(DataGridView1.Rows(i).Cells(9).Value), "0", DataGridView1.Rows(i).Cells(9).Value) '9
            sammelrechnung1(i, 9) = If(IsDBNull(DataGridView1.Rows(i).Cells(10).Value), "", DataGridView1.Rows(i).Cells(10).Value) '10
            sammelrechnung1(i, 10) = If(IsDBNull(DataGridView1.Rows(i).Cells(11).Value), "", DataGridView1.Rows(i).Cells(11).Value) '11
        Next
        plattform = plattformcmbox.Text
        ' The month is not zero-padded. For the third month, datei is "3." followed by the full
        ' year text, and rechnr is "3/" followed by the year's last two digits.
        datei = DateTime.ParseExact(monatcmbox.Text, "MMMM", New Globalization.CultureInfo("de-AT")).Month & "." & jahrcmbox.Text
        rechnr = DateTime.ParseExact(monatcmbox.Text, "MMMM", New Globalization.CultureInfo("de-AT")).Month & "/" & Strings.Right(jahrcmbox.Text, 2)
        eintraege = DataGridView1.RowCount

        ' ShowDialog blocks until the PDF form closes; every public field is already filled at
        ' this point.
        SammelrechnungPdf.ShowDialog()
    End Sub

End Class
End Namespace
