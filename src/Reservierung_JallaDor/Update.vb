Imports System.IO
Imports System.Net
Imports System.Net.NetworkInformation

Namespace Reservierung_JallaDor
Public Class update
    ''' <summary>
    ''' Decides what updatebtn does: True means download and install, False means just close the
    ''' form; it becomes False when no network is found or the installed version is already current.
    ''' </summary>
    Dim updaten As Boolean = True 'für Updatebutton
    Dim tim As Integer 'zählt die Timer
    Dim aktver As Double 'aktuelle Version
    Dim neu As Double 'neueste Version
    ''' <summary>
    ''' The batch script is written here by cmd and then launched from this path.
    ''' </summary>
    Dim batName1 As String = My.Computer.FileSystem.SpecialDirectories.Temp & "\Update.bat" 'Pfad und Name der bat
    Dim downname As String = "Update.exe" 'Name des Updates
    ''' <summary>
    ''' Only the file name of the running executable, without its folder; the batch uses it to
    ''' delete the old program and to rename the downloaded file to this name.
    ''' </summary>
    Dim fertname As String = System.IO.Path.GetFileName(Application.ExecutablePath) ' Name des Hauptprogramms 
    ''' <summary>
    ''' Filled from the second line of the update information in updates and read by
    ''' updatebtn_Click; it stays empty if that lookup failed.
    ''' </summary>
    Dim link As String 'Pfad des Updates
    ''' <summary>
    ''' Set to True by dwlByLink when the download fails, so updatebtn_Click closes the form instead
    ''' of running the batch.
    ''' </summary>
    Dim fehl As Boolean = False
    ''' <summary>
    ''' Starts a timed chain: Timer1 fires after 5 seconds and calls internet, which starts Timer2,
    ''' whose tick after 3 more seconds calls updates.
    ''' </summary>
    Private Sub update_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ProgressBar1.Style = ProgressBarStyle.Marquee
        ProgressBar1.MarqueeAnimationSpeed = 50
        ProgressBar1.Visible = True
        'Startfenster wird konfiguriert
        Label4.Text = "Aktuelle Version: " & IxdeRen.Form1.version
        tim = 0 'Timer wird auf Anfang gesetzt
        Label2.Text = "Internetverbindung wird geprüft" 'Ändert den Text im Fenster
        Timer3.Interval = 100
        Timer3.Start()
        Timer1.Interval = 5000
        Timer1.Start() 'Timer1 wird gestartet
        ' With tim at 1, the first Timer1 tick performs the network check.
        tim = 1 'Timer wird aus start 1 gesetzt
        If Label1.Text = "Mit dem Internet verbunden: Nicht Ok" Then Exit Sub
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Label1.Text = DateTime.Now.ToLongTimeString 'Zeigt die Zeit im Label1 an
        If tim = 1 Then
            Label2.Text = "Updates werden gesucht" 'Ändert den Text im Fenster
            internet() 'Internenverbindung wird geprüft
            ' Stopping here means the network check and the start of Timer2 happen only once.
            Timer1.Stop()
        End If
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        updates() 'Updates werden gesucht
        ' updates runs synchronously on the UI thread inside the tick, so the window does not
        ' respond until the web request finishes.
        Timer2.Stop() 'Timer2 wird gestoppt um das Updaten zu verhindern
    End Sub
    Sub internet()
        Label1.Visible = True
        ' GetIsNetworkAvailable only reports that some network interface is up, not that the
        ' update server can be reached; an unreachable server ends in the catch of updates.
        If NetworkInterface.GetIsNetworkAvailable() = True Then 'Prüft ob das Device mit dem Internet verbunden ist
            Label1.Text = "Mit dem Internet verbunden: Ok" 'Label Text wird ausgewechselt 
        Else
            Label1.Text = "Mit dem Internet verbunden: Nicht Ok" 'Label Text wird ausgewechselt
            updatebtn.Name = "Schließen"
            updaten = False
            internetno()
            Exit Sub
        End If
        ' The offline branch exits above, so Timer2 and the later update search only start when a
        ' network is present.
        Timer3.Interval = 55
        ProgressBar1.Value = 4 'Wert der ProgressBar wird auf 4 gesetzt 
        Timer2.Interval = 3000
        Timer2.Start() 'Timer 2 wird erstellt zum warten
        Timer3.Start() 'Lässt die Progressbar laden
    End Sub
    Sub updates()
        Try
            ' The response is expected as plain text with the newest version on the first line and
            ' the download link on the second, e.g. "2.1" then the link, giving teil(0) = "2.1"
            ' and link = teil(1).
            Dim objHttpRequest As HttpWebRequest = WebRequest.Create(My.Settings.updateurl)
            Dim objHttpResponse As HttpWebResponse = objHttpRequest.GetResponse()
            Dim objReader As New StreamReader(objHttpResponse.GetResponseStream())
            Dim information As String = objReader.ReadToEnd()
            objHttpResponse.Close()
            ' Split uses CR LF; text with only one line leaves teil with one element, so teil(1)
            ' throws and the catch shows Fehler 133.
            Dim teil() As String = Split(information, vbNewLine)
            link = teil(1)
            Label3.Visible = True
            Label4.Visible = True
            Label3.Text = "Updates suchen: Ok"
            Label4.Text = "Aktuelle Version: " & IxdeRen.Form1.version & vbNewLine & "Neueste Version: " & teil(0)
            Label2.Visible = False
            ProgressBar1.Visible = False
            ' Label2 and the progress bar are hidden, so the remaining labels are stacked from
            ' Label2's old position downward.
            Label1.Top = Label2.Top
            Label3.Top = Label1.Top + 20
            Label4.Top = Label3.Top + 30
            Label5.Top = Label4.Top + 50
            abbrechbtn.Visible = True
            ' Versions are compared as numbers, not text: 1.10 counts as 1.1 and is older than
            ' 1.9; an equal or higher local version takes the Else branch.
            If CDbl(IxdeRen.Form1.version) < CDbl(teil(0)) Then
                updatebtn.Enabled = True
                updatebtn.Visible = True
                Label5.Visible = True
                Label5.ForeColor = Color.Red
                Label5.Text = "Ein Update steht zur Verfügung!"
            Else
                updatebtn.Text = "Schließen"
                updaten = False
                updatebtn.Enabled = True
                updatebtn.Visible = True
                Label5.Visible = True
                Label5.ForeColor = Color.Green
                Label5.Text = "Die Anwendung ist auf dem neuesten Stand :)"
            End If
        Catch
            ' Any failure in the request, the parsing or the number conversion ends here; the
            ' labels and buttons changed after the failing step keep their earlier state.
            MsgBox("Fehler 133 " & vbNewLine & Err.Description)
        End Try

    End Sub
    ''' <summary>
    ''' Offline layout, analogous to the one in updates, which also puts updatebtn into close mode.
    ''' </summary>
    Sub internetno()
        Label2.Height = 80
        Label2.Text = "Es konnte keine Verbindung zum" & vbNewLine & "Internet hergestellt werden."
        ProgressBar1.Visible = False
        Label1.Top = Label2.Top
        Label3.Top = Label1.Top + 20
        Label4.Top = Label3.Top + 30
        abbrechbtn.Visible = True
        updatebtn.Text = "Schließen"
        updaten = False
        updatebtn.Enabled = True
        updatebtn.Visible = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
    Private Sub abbrechbtn_Click(sender As Object, e As EventArgs) Handles abbrechbtn.Click
        Me.Close() 'Fenster wird geschlossen
    End Sub
    ''' <summary>
    ''' In update mode the file is downloaded into the temp folder as Update.exe, and the batch only
    ''' runs when dwlByLink did not set fehl.
    ''' </summary>
    Private Sub updatebtn_Click(sender As Object, e As EventArgs) Handles updatebtn.Click
        If updaten = False Then
            Me.Close() 'Fenster wird geschlossen
        Else
            MsgBox(My.Computer.FileSystem.SpecialDirectories.Temp & "\" & downname)
            dwlByLink(link, My.Computer.FileSystem.SpecialDirectories.Temp & "\" & downname)
            If fehl = False Then
                cmd() 'CMD wird ausgeführt
            Else : Me.Close()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The response body is copied straight into the file; FileMode.Create overwrites an earlier
    ''' Update.exe, and errors are reported through fehl instead of being passed on.
    ''' </summary>
    Public Sub dwlByLink(ByVal myLink As String, ByVal myFile As String)
        Try
            Dim myReq As WebRequest
            myReq = WebRequest.Create(myLink)
            Dim myRes As WebResponse
            myRes = myReq.GetResponse()
            Dim myStream As Stream = myRes.GetResponseStream()
            Dim fstr As New FileStream(myFile, FileMode.Create)
            myStream.CopyTo(fstr)
            fstr.Flush()
            fstr.Close()
            myRes.Close()
        Catch ex As Exception
            MsgBox("Fehler 134 " & vbNewLine & Err.Description, vbCritical)
            fehl = True
        End Try
    End Sub
    ''' <summary>
    ''' The batch ends the program, copies Update.exe from temp into the program folder, deletes the
    ''' old executable and the temp copy, renames the new file to the old name and starts it again;
    ''' "goto ende" skips the rest if copy or rename fails.
    ''' </summary>
    Sub cmd()
        Dim startInfo As New ProcessStartInfo()
        Dim wr As New StreamWriter(batName1)
        wr.WriteLine("@echo on")
        wr.WriteLine("title Update")
        ' taskkill /F ends every process with this executable's name, this one included, so the
        ' old file is no longer running when it is deleted.
        wr.WriteLine("taskkill /F /IM " & System.IO.Path.GetFileName(Application.ExecutablePath))
        wr.WriteLine("set quellpfad=" & Chr(34) & My.Computer.FileSystem.SpecialDirectories.Temp & "\" & downname & Chr(34))
        wr.WriteLine("set zielpfad=" & Chr(34) & Application.StartupPath & Chr(34))
        wr.WriteLine("echo %quellpfad%")
        wr.WriteLine("echo %zielpfad%")
        wr.WriteLine("copy %quellpfad% %zielpfad%  || goto ende")
        ' The pauses give the ended process time to release its executable file before it is
        ' deleted.
        wr.WriteLine("timeout 2 /nobreak" & " >nul") ' make a delay
        wr.WriteLine("timeout 2 /nobreak" & " >nul") ' make a delay
        wr.WriteLine("del " & Chr(34) & Application.StartupPath & "\" & fertname & Chr(34))
        wr.WriteLine("del " & Chr(34) & My.Computer.FileSystem.SpecialDirectories.Temp & "\" & downname & Chr(34))
        wr.WriteLine("ren " & Chr(34) & Application.StartupPath & "\" & downname & Chr(34) & " " & fertname)
        ' The errorlevel of ren decides whether the new program is started.
        wr.WriteLine("if errorlevel 1 goto ende")
        wr.WriteLine("timeout 2 /nobreak" & " >nul") ' make a delay
        wr.WriteLine("start " & Chr(34) & Chr(34) & " " & Chr(34) & Application.StartupPath & "\" & fertname & Chr(34))
        wr.WriteLine(":ende") ' exit command file if error occurs 
        wr.Close()

        With startInfo
            ' Major version 6 and higher is Windows Vista onward; "runas" requests administrator
            ' rights so the batch can write into the program folder.
            If System.Environment.OSVersion.Version.Major >= 6 Then
                .Verb = "runas"
            End If
            .UseShellExecute = True 'required for Verb "runas"
            .WindowStyle = ProcessWindowStyle.Hidden ' command window still shows though but superfast
            .FileName = batName1
        End With
        Try
            ' If the elevation prompt is declined, Process.Start throws and the catch shows the
            ' message.
            Dim proc As Process = Process.Start(startInfo)
            proc.WaitForExit() ' or do not wait and close instantly
            MessageBox.Show("Fertig")
        Catch exception As Exception
            MessageBox.Show(exception.Message)
        End Try
    End Sub
    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.Click

    End Sub

    Private Sub ProgressBar1_Click(sender As Object, e As EventArgs) Handles ProgressBar1.Click

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick

    End Sub
End Class
End Namespace
