Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Reservierung_JallaDor

''' <summary>
''' Checks the update search against a small HTTP server on the loopback address, started per test.
''' Server answers version.txt with a version line and a download address, and answers every other
''' path with a chunked body. It also points the updateurl setting at itself, so the update form
''' reads from it. Each test stops its listener when done. The no-server case only needs a port from
''' FreierPort that nobody listens on.
''' </summary>
Public Class UpdateTests
    ''' <summary>
    ''' A free port on this machine.
    ''' </summary>
    Shared Function FreierPort() As Integer
        ' Port 0 lets the system choose a free port. The listener is stopped at once so the caller
        ' can bind that port.
        Dim suche As New TcpListener(IPAddress.Loopback, 0)
        suche.Start()
        FreierPort = CType(suche.LocalEndpoint, IPEndPoint).Port
        suche.Stop()
    End Function

    ''' <summary>
    ''' Serves version.txt with the given newest version and its download (sent chunked, with no
    ''' length) on 127.0.0.1, and points the update address at it.
    ''' </summary>
    Shared Function Server(version As String) As HttpListener
        Dim adresse = "http://127.0.0.1:" & FreierPort() & "/"
        Dim listener As New HttpListener()
        listener.Prefixes.Add(adresse)
        listener.Start()
        Dim antworten As AsyncCallback = Nothing
        antworten = Sub(ergebnis)
                        ' After Stop the callback still fires, and EndGetContext would then fail,
                        ' so it returns early.
                        If Not listener.IsListening Then Exit Sub
                        Dim kontext = listener.EndGetContext(ergebnis)
                        ' Waiting for the next request is re-armed before answering, so repeated
                        ' searches and downloads are all served.
                        listener.BeginGetContext(antworten, Nothing)
                        Dim inhalt = Text.Encoding.UTF8.GetBytes(If(kontext.Request.Url.AbsolutePath = "/version.txt", version & vbCrLf & adresse & "Update.exe" & vbCrLf, "neues Programm"))
                        ' version.txt is sent with a known length. The download is sent chunked
                        ' with no length, which the download code must cope with.
                        If kontext.Request.Url.AbsolutePath = "/version.txt" Then kontext.Response.ContentLength64 = inhalt.Length Else kontext.Response.SendChunked = True
                        kontext.Response.OutputStream.Write(inhalt, 0, inhalt.Length)
                        kontext.Response.Close()
                    End Sub
        listener.BeginGetContext(antworten, Nothing)
        Global.My.MySettings.Default.updateurl = adresse & "version.txt"
        Return listener
    End Function

    <Fact>
    Sub NachUpdatesSuchen_meldetEinNeueresUndLaedtEsHerunter()
        NeueDatenbank()
        ' 1.0.2 is reported as newer, while 1.0.1 in the next test counts as current.
        Dim server = UpdateTests.Server("1.0.2")
        Dim menue As New IxdeRen.Form1
        menue.Show()
        Dim meldung As String = Nothing
        Dim texte = Dialoge(Sub() menue.NachUpdatesSuchenToolStripMenuItem1.PerformClick(),
            Sub(f)
                If TypeOf f IsNot update Then Exit Sub
                Dim suche = DirectCast(f, update)
                Dim ende = Now.AddSeconds(30)
                ' The result label is filled later, so messages are pumped for up to 30 seconds
                ' until it gets text. Without pumping, the label would never be set while this
                ' handler blocks the UI thread.
                While suche.Label5.Text = "" AndAlso Now < ende
                    Application.DoEvents()
                    Threading.Thread.Sleep(20)
                End While
                meldung = suche.Label5.Text
                suche.updatebtn.PerformClick()
            End Sub)
        server.Stop()
        menue.Close()

        Assert.Equal("Ein Update steht zur Verfügung!", meldung)
        Dim download = Path.Combine(Path.GetTempPath(), "Update.exe")
        ' The first window is the update form itself. The second is a message naming the
        ' downloaded file in the temp folder.
        Assert.Equal({"Update", download.Replace("/", "\")}, texte.Take(2).Select(Function(t) t.Replace("/", "\")))
        Assert.Equal("neues Programm", File.ReadAllText(download))
    End Sub

    <Fact>
    Sub Updatesuche_gleicheVersion_istAufDemNeuestenStand()
        Dim server = UpdateTests.Server("1.0.1")
        Dim suche As New update
        suche.updates()
        server.Stop()

        Assert.Equal("Die Anwendung ist auf dem neuesten Stand :)", suche.Label5.Text)
        Assert.Equal("Schließen", suche.updatebtn.Text)
    End Sub

    <Fact>
    Sub Updatesuche_dreimalMitDownload_antwortetJedesMal()
        Dim server = UpdateTests.Server("1.0.2")
        Dim meldungen As New List(Of String)
        Dim texte = Dialoge(Sub()
                                For i = 1 To 3
                                    Dim suche As New update
                                    suche.updates()
                                    meldungen.Add(suche.Label5.Text)
                                    ' No window may open during the three searches and downloads,
                                    ' so each download completes without asking anything.
                                    suche.dwlByLink(Global.My.MySettings.Default.updateurl.Replace("version.txt", "Update.exe"), Path.GetTempFileName())
                                Next
                            End Sub)
        server.Stop()

        Assert.Empty(texte)
        Assert.Equal(Enumerable.Repeat("Ein Update steht zur Verfügung!", 3), meldungen)
    End Sub

    <Fact>
    Sub Updatesuche_ohneServer_meldetFehler133()
        Global.My.MySettings.Default.updateurl = "http://127.0.0.1:" & FreierPort() & "/version.txt"
        Dim suche As New update
        ' Nothing listens on the fresh port, so the request fails and the form reports it in a
        ' message box starting with Fehler 133.
        Dim texte = Dialoge(Sub() suche.updates())

        Assert.StartsWith("Fehler 133", texte.Single())
        Assert.Equal("Updates suchen:", suche.Label3.Text)
    End Sub
End Class
