' Loads the owner's personal data, the surcharges, the platform list and the room table from an
' Access database into the settings store and the controls, and writes edits back. Load builds a
' connection from the saved database path, and most later handlers reopen that same shared
' connection object, so each method has to close it before returning. Only Load and listefuellen
' rebuild the connection from the setting. Queries use positional ? parameters, so values must be
' added in the order the SQL names them. Updates run through a data adapter's select command and
' Fill, and the DataSet is replaced afterwards.
Imports System.Data.OleDb
Imports System.IO


Namespace Reservierung_JallaDor
Public Class Einstellungen
    ''' <summary>
    ''' The command, connection and reader fields are shared by every handler. A handler calls Open
    ''' on myConnection as the last method left it, so a connection one handler leaves open would
    ''' make the next Open throw.
    ''' </summary>
    Dim cmd As OleDbCommand
    Dim myConnection As OleDbConnection
    Dim dataReader As OleDbDataReader
    ''' <summary>
    ''' adt is replaced in each save handler, and ds is reset to a new DataSet after every Fill.
    ''' </summary>
    Dim adt As New OleDbDataAdapter
    Dim ds As New DataSet

    ''' <summary>
    ''' Fills the whole client area with a diagonal white-to-aquamarine gradient from the top-left
    ''' corner. The brush is disposed right away because a new one is built on every paint.
    ''' </summary>
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim gradientRectangle As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim backgroundGradient As System.Drawing.Drawing2D.LinearGradientBrush = New System.Drawing.Drawing2D.LinearGradientBrush(gradientRectangle, Color.White, Color.Aquamarine, System.Drawing.Drawing2D.LinearGradientMode.ForwardDiagonal)
        e.Graphics.FillRectangle(backgroundGradient, gradientRectangle)
        backgroundGradient.Dispose()
    End Sub

    ''' <summary>
    ''' Runs the reads in order: personal data into the settings, surcharges into their text boxes,
    ''' then the platform list and the room grid, and finally copies the settings into the text
    ''' boxes. Each table read has its own try, so one failing table doesn't stop the others.
    ''' </summary>
    Private Sub Einstellungen_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Try
            myConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank)
            myConnection.Open()
            'Persoenliche daten
            cmd = New OleDbCommand("SELECT * FROM Persoenliche_Daten", myConnection)
            dataReader = cmd.ExecuteReader()
            ' Every row overwrites the same settings and saves them, so with several rows the last
            ' one wins. A DBNull field can't convert to a string setting, so it throws and ends
            ' the loop with the fields before it already set.
            While dataReader.Read()
                My.Settings.firma = dataReader("Hotel")
                My.Settings.name = dataReader("VorNachname")
                My.Settings.strasse = dataReader("Strasse")
                My.Settings.ort = dataReader("Ort")
                My.Settings.bank = dataReader("Bank")
                My.Settings.iban = dataReader("Iban")
                My.Settings.bic = dataReader("Bic")
                My.Settings.uid = dataReader("Uid")
                My.Settings.tel = dataReader("Tel")
                My.Settings.email = dataReader("Email")
                My.Settings.homepage = dataReader("Homepage")
                My.Settings.Save()
            End While

        Catch ex As Exception
            MsgBox("Error occured!!   " & ex.Message)
        End Try

        ' The null-conditional close covers a query that failed before any reader existed.
        dataReader?.Close()
        myConnection.Close()

        Try
            myConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank)
            myConnection.Open()

            'hund
            cmd = New OleDbCommand("SELECT * FROM Zusatzpreise", myConnection)
            dataReader = cmd.ExecuteReader()
            While dataReader.Read()
                ' CDbl and then the "0.00" format give two decimals with the current culture's
                ' separator, so 2.5 becomes "2.50", or "2,50" under German settings.
                tiertxt.Text = Format(CDbl(dataReader("Hund")), "0.00")
                taxetxt.Text = Format(CDbl(dataReader("Kurtaxe")), "0.00")
                umsatzsteuertxtb.Text = Format(CDbl(dataReader("Umsatzsteuer")), "0.00")
            End While
        Catch
            MsgBox("Error occured")
        End Try
        dataReader?.Close()
        myConnection.Close()

        ' listefuellen creates a new connection from the setting, and zimmerinfo then reuses that
        ' connection object.
        listefuellen()
        zimmerinfo()

        Try
            ' The image is read into memory, so the file stays free (read through File, which takes
            ' the backslash path on every system). The catch leaves the box empty when the file
            ' can't be loaded.
            PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(My.Settings.Bild)))
        Catch
            ' hier muss nichts stehen Keine Datei vorhanden oder Programmordner beschädigt
        End Try

        'Variablen füllen.
        datenbanktxb.Text = My.Settings.datenbank
        ' The boxes are filled from the settings, not from the reader, so if the database read
        ' failed they show the values saved by an earlier run.
        firmatxb.Text = My.Settings.firma
        nametxb.Text = My.Settings.name
        strassetxb.Text = My.Settings.strasse
        orttxb.Text = My.Settings.ort
        banktxb.Text = My.Settings.bank
        ibantxb.Text = My.Settings.iban
        bictxb.Text = My.Settings.bic
        uidtxb.Text = My.Settings.uid
        teltxb.Text = My.Settings.tel
        emailtxb.Text = My.Settings.email
        homepagetxb.Text = My.Settings.homepage
    End Sub

    ''' <summary>
    ''' Stores the edits in the settings first and then in record ID 1 of Persoenliche_Daten, so the
    ''' settings stay changed even when the database update fails. It relies on myConnection having
    ''' been created and closed during Load.
    ''' </summary>
    Private Sub meindatsavebtn_Click(sender As Object, e As EventArgs) Handles meindatsavebtn.Click

        'meine Daten Einstellungen speichern
        My.Settings.firma = firmatxb.Text
        My.Settings.name = nametxb.Text
        My.Settings.strasse = strassetxb.Text
        My.Settings.ort = orttxb.Text
        My.Settings.bank = banktxb.Text
        My.Settings.iban = ibantxb.Text
        My.Settings.bic = bictxb.Text
        My.Settings.uid = uidtxb.Text
        My.Settings.tel = teltxb.Text
        My.Settings.email = emailtxb.Text
        My.Settings.homepage = homepagetxb.Text
        My.Settings.Save()

        'meine Daten in Db updaten
        Try
            myConnection.Open()

            ' The parameters follow the SET order, where Tel, Email and Homepage come before Bank,
            ' not the order in which Load reads the fields.
            adt = New OleDbDataAdapter("update Persoenliche_Daten set Hotel=?, VorNachname=?, Strasse=?, Ort=?, Tel=?, Email=?, Homepage=?, Bank=?, Iban=?, Bic=?, Uid=? where ID=1", myConnection)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.firma)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.name)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.strasse)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.ort)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.tel)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.email)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.homepage)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.bank)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.iban)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.bic)
            adt.SelectCommand.Parameters.AddWithValue("?", My.Settings.uid)
            ' Fill executes the update statement through the select command. No rows come back.
            adt.Fill(ds)
            ds = New DataSet()
            MsgBox("Preise wurden erfolgreich gespeichert", MsgBoxStyle.Information, "Preise")

        Catch ex As Exception
            MsgBox(ex.ToString)
            dataReader?.Close()
            myConnection.Close()
            Exit Sub
        End Try
        dataReader?.Close()
        myConnection.Close()
    End Sub

#Region "Plattformen"

    Private Sub bearbbtn_Click(sender As Object, e As EventArgs) Handles bearbbtn.Click
        'Portal bearbeiten

        aendern()

    End Sub

    ''' <summary>
    ''' Deletes every row whose Plattform equals the selected entry. With nothing selected the
    ''' parameter becomes an empty string, so only rows with an empty name can match. Afterwards the
    ''' list is reloaded and the fields are cleared.
    ''' </summary>
    Private Sub loeschbtn_Click(sender As Object, e As EventArgs) Handles loeschbtn.Click
        Dim blattform As String
        'Portal löschen
        blattform = ListBox1.SelectedItem

        Try
            myConnection.Open()
            cmd = New OleDbCommand("Delete From Plattformdata where Plattform = ?", myConnection)
            cmd.Parameters.AddWithValue("?", If(blattform, ""))
            cmd.ExecuteNonQuery()
        Catch
            MsgBox("Error occured")
        End Try
        dataReader?.Close()
        myConnection.Close()
        listefuellen()
        reset_plattform()
    End Sub

    ''' <summary>
    ''' Shows the edit box with every group-box text box empty, so the next save inserts a new
    ''' platform.
    ''' </summary>
    Private Sub hinzubtn_Click(sender As Object, e As EventArgs) Handles hinzubtn.Click
        'neues Portal anlegen

        reset_plattform()
        aenderngrpbox.Visible = True

    End Sub

    ''' <summary>
    ''' Rebuilds the list from scratch on a new connection made from the stored path. This is where
    ''' a changed database path takes effect for the later handlers.
    ''' </summary>
    Sub listefuellen()
        'ListBox füllen
        ListBox1.Items.Clear()

        Try
            myConnection = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & My.Settings.datenbank)
            myConnection.Open()


            cmd = New OleDbCommand("SELECT * FROM Plattformdata", myConnection)
            dataReader = cmd.ExecuteReader()
            While dataReader.Read()
                ListBox1.Items.Add(dataReader("Plattform"))
            End While

        Catch
            MsgBox("Error occured")
        End Try
        dataReader?.Close()
        myConnection.Close()

    End Sub

    ''' <summary>
    ''' Fields that are DBNull are skipped, so their boxes keep the blank left by
    ''' plattformzuruecksetzen instead of older text. The edit box is shown even when no row
    ''' matches. The list is reloaded at the end, which drops the selection.
    ''' </summary>
    Sub aendern()
        ' Portal Daten können geändert werden


        Dim blattform As String
        blattform = ListBox1.SelectedItem

        plattformzuruecksetzen()


        Try
            myConnection.Open()
            cmd = New OleDbCommand("SELECT * FROM Plattformdata WHERE Plattform = ?", myConnection)
            cmd.Parameters.AddWithValue("?", If(blattform, ""))
            dataReader = cmd.ExecuteReader()
            While dataReader.Read()
                If Not IsDBNull(dataReader("Plattform")) Then plattformtxb.Text = dataReader("Plattform")
                If Not IsDBNull(dataReader("Firmenname")) Then plattbeztxb.Text = dataReader("Firmenname")
                If Not IsDBNull(dataReader("Strasse")) Then plattstrassetxb.Text = dataReader("Strasse")
                If Not IsDBNull(dataReader("Ort")) Then plattorttxb.Text = dataReader("Ort")
                If Not IsDBNull(dataReader("Land")) Then plattlandtxb.Text = dataReader("Land")
                If Not IsDBNull(dataReader("Zahlungsfrist")) Then plattfristtxb.Text = dataReader("Zahlungsfrist")

            End While
            aenderngrpbox.Visible = True
        Catch
            MsgBox("Error occured")
        End Try
        dataReader?.Close()
        myConnection.Close()
        listefuellen()
    End Sub


    ''' <summary>
    ''' Clears each TextBox directly inside any GroupBox on any tab page, one level deep, and hides
    ''' the edit box.
    ''' </summary>
    Sub reset_plattform()
        'Platform Boxen reset
        For Each myTabPage As TabPage In TabControl1.TabPages
            For Each ctrl As Control In myTabPage.Controls
                If TypeOf ctrl Is GroupBox Then
                    For Each c As Control In ctrl.Controls
                        If TypeOf c Is TextBox Then CType(c, TextBox).Clear()
                    Next
                End If
            Next
        Next
        aenderngrpbox.Visible = False
    End Sub

    ''' <summary>
    ''' Works only on aenderngrpbox. The exact type comparison skips controls derived from TextBox,
    ''' unlike the TypeOf check in reset_plattform.
    ''' </summary>
    Sub plattformzuruecksetzen()
        'Textboxen der Plattform leeren
        For Each ctrl As Control In aenderngrpbox.Controls
            If ctrl.GetType() Is GetType(TextBox) Then CType(ctrl, TextBox).Clear()
        Next
    End Sub

#End Region

#Region "Datenbank und Bild"

    ''' <summary>
    ''' Only fills the text box. The path isn't stored until Dbsavebtn is clicked.
    ''' </summary>
    Private Sub dbsuchbtn_Click(sender As Object, e As EventArgs) Handles dbsuchbtn.Click
        'Datenbank suchen
        OpenFileDialog2.Filter = "Datenbank .accdb|*.accdb"
        If OpenFileDialog2.ShowDialog() <> DialogResult.OK Then Exit Sub
        datenbanktxb.Text = OpenFileDialog2.FileName
    End Sub

    ''' <summary>
    ''' The stored path is used the next time a connection is built, in Load or listefuellen. The
    ''' connection that already exists keeps its old path until then.
    ''' </summary>
    Private Sub Dbsavebtn_Click(sender As Object, e As EventArgs) Handles Dbsavebtn.Click
        My.Settings.datenbank = datenbanktxb.Text
        My.Settings.Save()
    End Sub


    ''' <summary>
    ''' Saves by deleting any row with the name in the text box and inserting the fields anew, so
    ''' saving an existing platform replaces it. If the name was edited, the delete matches the new
    ''' name and the row under the old name stays. The insert runs even when the delete failed.
    ''' </summary>
    Private Sub portalsavebtn_Click(sender As Object, e As EventArgs) Handles portalsavebtn.Click
        'Portal speichern
        Dim blattform As String
        blattform = ListBox1.SelectedItem

        Try
            myConnection.Open()
            cmd = New OleDbCommand("Delete From Plattformdata where Plattform = ?", myConnection)
            cmd.Parameters.AddWithValue("?", plattformtxb.Text)
            cmd.ExecuteNonQuery()

        Catch
            MsgBox("Error occured")
        End Try
        dataReader?.Close()

        Try
            cmd = New OleDbCommand("Insert into Plattformdata (Plattform,Firmenname,Strasse,Ort,Land,Zahlungsfrist) VALUES (?, ?, ?, ?, ?, ?)", myConnection)
            cmd.Parameters.AddWithValue("?", plattformtxb.Text)
            cmd.Parameters.AddWithValue("?", plattbeztxb.Text)
            cmd.Parameters.AddWithValue("?", plattstrassetxb.Text)
            cmd.Parameters.AddWithValue("?", plattorttxb.Text)
            cmd.Parameters.AddWithValue("?", plattlandtxb.Text)
            cmd.Parameters.AddWithValue("?", plattfristtxb.Text)
            cmd.ExecuteNonQuery()
            myConnection.Close()
            listefuellen()
            reset_plattform()
        Catch ex As Exception
            MsgBox(ex.Message)
            myConnection.Close()
        End Try
    End Sub

    Private Function IsValidDoubleWithTryCatch(txt As TextBox) As Boolean
        Try
            Dim s As Double = Convert.ToDouble(txt.Text)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub cancelbtn_Click(sender As Object, e As EventArgs) Handles cancelbtn.Click
        reset_plattform()
    End Sub

    ''' <summary>
    ''' Copies the chosen image into the program folder and stores the copy's path. The name is the
    ''' folder, then "\Picture", then the file name with no separator, so C:\App with logo.png gives
    ''' C:\App\Picturelogo.png. An existing copy is deleted first.
    ''' </summary>
    Private Sub pictureuploadbtn_Click(sender As Object, e As EventArgs) Handles pictureuploadbtn.Click
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        ' Programmverzeichnis\filename
        If File.Exists(Path.GetDirectoryName(Application.ExecutablePath) & "\Picture" & Path.GetFileName(OpenFileDialog1.FileName)) = False Then
            File.Copy(OpenFileDialog1.FileName, Path.GetDirectoryName(Application.ExecutablePath) & "\Picture" & Path.GetFileName(OpenFileDialog1.FileName), True)
        Else
            File.Delete(Path.GetDirectoryName(Application.ExecutablePath) & "\Picture" & Path.GetFileName(OpenFileDialog1.FileName))
            File.Copy(OpenFileDialog1.FileName, Path.GetDirectoryName(Application.ExecutablePath) & "\Picture" & Path.GetFileName(OpenFileDialog1.FileName), True)
        End If
        My.Settings.Bild = Path.GetDirectoryName(Application.ExecutablePath) & "\Picture" & Path.GetFileName(OpenFileDialog1.FileName)
        My.Settings.Save()
        ' The image is read through a MemoryStream, as in Load, so the copied file stays unlocked.
        PictureBox1.Image = Image.FromStream(New MemoryStream(File.ReadAllBytes(My.Settings.Bild)))
    End Sub
#End Region


#Region "Zimmer und Preise"

    Private Sub closebtn_Click(sender As Object, e As EventArgs) Handles closebtn.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Clears the grid and adds one row per Zimmer record. The running index reihe always equals
    ''' the index of the row just added because the grid starts empty.
    ''' </summary>
    Public Sub zimmerinfo()
        Dim reihe As Integer = 0
        DataGridView1.Rows.Clear()
        Try

            myConnection.Open()
            cmd = New OleDbCommand("SELECT * FROM Zimmer", myConnection)
            dataReader = cmd.ExecuteReader()
            Do While dataReader.Read

                DataGridView1.Rows.Add()
                DataGridView1.Item(0, reihe).Value = dataReader("Zimmer")
                DataGridView1.Item(1, reihe).Value = dataReader("PreisproPerson")
                DataGridView1.Item(2, reihe).Value = dataReader("MaxPersonen")
                DataGridView1.Item(3, reihe).Value = dataReader("EZZuschlag")

                reihe = reihe + 1
            Loop
        Catch ex As Exception
            MsgBox("Error occured")
            dataReader?.Close()
            myConnection.Close()
            Exit Sub
        End Try
        dataReader?.Close()
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Grid row i updates the record with ZimmerID i+1, so row 0 writes ZimmerID 1 and row 2 writes
    ''' ZimmerID 3. This holds only while the grid rows line up with consecutive IDs from 1. An
    ''' error stops the loop, and the rows before it are already written.
    ''' </summary>
    Private Sub roomsavebtn_Click(sender As Object, e As EventArgs) Handles roomsavebtn.Click

        Try
            myConnection.Open()
            Dim i As Integer
            For i = 0 To DataGridView1.RowCount - 1 Step 1

                adt = New OleDbDataAdapter("update Zimmer set Zimmer=?, PreisproPerson=?, MaxPersonen=?, EZZuschlag=? where ZimmerID=" & i + 1, myConnection)
                ' Concatenating with "" turns an empty cell (Nothing) into an empty string.
                ' MaxPersonen goes through CDbl instead, so an empty cell gives 0 and non-numeric
                ' text throws.
                adt.SelectCommand.Parameters.AddWithValue("?", "" & DataGridView1.Item(0, i).Value)
                adt.SelectCommand.Parameters.AddWithValue("?", "" & DataGridView1.Item(1, i).Value)
                adt.SelectCommand.Parameters.AddWithValue("?", CDbl(DataGridView1.Item(2, i).Value))
                adt.SelectCommand.Parameters.AddWithValue("?", "" & DataGridView1.Item(3, i).Value)
                adt.Fill(ds)
            Next
            ds = New DataSet()
            MsgBox("Zimmerpreise wurden erfolgreich gespeichert", MsgBoxStyle.Information, "Zimmerinfo")

        Catch ex As Exception
            MsgBox(ex.ToString)
            dataReader?.Close()
            myConnection.Close()
            Exit Sub
        End Try
        dataReader?.Close()
        myConnection.Close()
    End Sub

    ''' <summary>
    ''' Writes the three surcharges as raw text to record ID 1, then reads the table again so the
    ''' boxes show the stored values in the two-decimal format. If the read-back fails, everything
    ''' is closed without a message.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'Kurtaxe, Hund und MwSt Speichern
        Try
            myConnection.Open()
            adt = New OleDbDataAdapter("update Zusatzpreise set Kurtaxe=?, Hund=?, Umsatzsteuer=? where ID=1", myConnection)
            adt.SelectCommand.Parameters.AddWithValue("?", taxetxt.Text)
            adt.SelectCommand.Parameters.AddWithValue("?", tiertxt.Text)
            adt.SelectCommand.Parameters.AddWithValue("?", umsatzsteuertxtb.Text)
            adt.Fill(ds)
            ds = New DataSet()
            MsgBox("Preise wurden erfolgreich gespeichert", MsgBoxStyle.Information, "Preise")

        Catch ex As Exception
            MsgBox(ex.ToString)
            dataReader?.Close()
            myConnection.Close()
            Exit Sub
        End Try
        dataReader?.Close()
        myConnection.Close()

        Try
            myConnection.Open()
            cmd = New OleDbCommand("SELECT * FROM Zusatzpreise", myConnection)
            dataReader = cmd.ExecuteReader()
            While dataReader.Read()
                tiertxt.Text = Format(CDbl(dataReader("Hund")), "0.00")
                taxetxt.Text = Format(CDbl(dataReader("Kurtaxe")), "0.00")
                umsatzsteuertxtb.Text = Format(CDbl(dataReader("Umsatzsteuer")), "0.00")
            End While
        Catch ex As Exception
            dataReader?.Close()
            myConnection.Close()
            Exit Sub
        End Try
        dataReader?.Close()
        myConnection.Close()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Double-clicking an entry opens it for editing, just like the edit button.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(sender As Object, e As EventArgs) Handles ListBox1.DoubleClick
        aendern()
    End Sub

#End Region

    Private Sub Label3_Click(sender As Object, e As EventArgs) Handles Label3.Click

    End Sub

    Private Sub aenderngrpbox_Enter(sender As Object, e As EventArgs) Handles aenderngrpbox.Enter

    End Sub
End Class

End Namespace
