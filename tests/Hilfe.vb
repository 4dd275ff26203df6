Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite

''' <summary>
''' Shared steps of the tests: a fresh database from the schema, reading and writing it, and a
''' watcher that answers every modal window a step opens, so that no test waits on one.
''' </summary>
Module Hilfe
    ''' <summary>
    ''' Makes a database file from schema.sql and points the program's setting at it. The default
    ''' instances of the windows are dropped, so that each test starts as the program does.
    ''' </summary>
    Function NeueDatenbank() As String
        Dim fenster = Global.My.MyProject.Forms
        For Each eigenschaft In fenster.GetType().GetProperties()
            eigenschaft.SetValue(fenster, Nothing)
        Next
        Dim pfad = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".accdb")
        SqliteConnection.CreateFile(pfad)
        Ausfuehren(File.ReadAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "schema.sql")), pfad)
        Global.My.MySettings.Default.datenbank = pfad
        Return pfad
    End Function

    Sub Ausfuehren(sql As String, Optional pfad As String = Nothing)
        Using verbindung As New SqliteConnection("Data Source=" & If(pfad, Global.My.MySettings.Default.datenbank) & ";Journal Mode=Wal")
            verbindung.Open()
            Using befehl As New SqliteCommand(sql, verbindung)
                befehl.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Function Abfrage(sql As String) As DataTable
        Dim tabelle As New DataTable()
        Using verbindung As New SqliteConnection("Data Source=" & Global.My.MySettings.Default.datenbank & ";Journal Mode=Wal")
            Dim adapter As New SqliteDataAdapter(sql, verbindung)
            adapter.Fill(tabelle)
        End Using
        Return tabelle
    End Function

    ''' <summary>
    ''' Runs aktion and answers each modal window it opens: beiFenster may act on a form first,
    ''' then the form is closed unless beiFenster gave it a DialogResult; a message box is answered
    ''' with No where it asks yes or no, else with OK.
    ''' Returns the texts of the windows, for a message box its message.
    ''' </summary>
    Function Dialoge(aktion As Action, Optional beiFenster As Action(Of Form) = Nothing) As List(Of String)
        Dim texte As New List(Of String)
        Dim gesehen As New HashSet(Of Form)
        Dim fehler As Exception = Nothing
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each fenster In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not fenster.Modal OrElse Not fenster.Visible OrElse Not gesehen.Add(fenster) Then Continue For
                    Dim art = fenster.GetType()
                    If art.Name = "MessageBoxForm" Then
                        Dim feld = Function(name As String) art.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(fenster)
                        texte.Add(feld("msgbox_text"))
                        Dim knoepfe As MessageBoxButtons = feld("msgbox_buttons")
                        fenster.DialogResult = If(knoepfe = MessageBoxButtons.YesNo OrElse knoepfe = MessageBoxButtons.YesNoCancel, DialogResult.No, DialogResult.OK)
                        Continue For
                    End If
                    texte.Add(fenster.Text)
                    ' Run outside the tick, so that a window opened by beiFenster is answered too.
                    fenster.BeginInvoke(
                        Sub()
                            Try
                                If beiFenster IsNot Nothing Then beiFenster(fenster)
                            Catch ex As Exception
                                fehler = If(fehler, ex)
                            End Try
                            If fenster.DialogResult = DialogResult.None Then fenster.Close()
                        End Sub)
                Next
            End Sub
        timer.Start()
        Try
            aktion()
        Finally
            timer.Dispose()
        End Try
        If fehler IsNot Nothing Then Throw New Exception("Fehler im geöffneten Fenster", fehler)
        Return texte
    End Function

    ''' <summary>
    ''' The text of a PDF as Debian's pdftotext reads it, each run of white space as one blank.
    ''' </summary>
    Function PdfText(pfad As String) As String
        Dim start As New ProcessStartInfo("pdftotext", "-layout -enc UTF-8 """ & pfad & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True, .StandardOutputEncoding = Text.Encoding.UTF8}
        Using prozess = Process.Start(start)
            Return Text.RegularExpressions.Regex.Replace(prozess.StandardOutput.ReadToEnd(), "\s+", " ")
        End Using
    End Function

    ''' <summary>
    ''' Clicks a cell as the user does, raising the grid's CellClick.
    ''' </summary>
    Sub Zelleklicken(grid As DataGridView, zeile As Integer)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(0, zeile)})
    End Sub
End Module
