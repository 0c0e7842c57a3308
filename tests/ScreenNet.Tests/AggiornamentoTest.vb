Imports ScreenNet

''' <summary>
''' Tests of the update window against a local web site, each run from a fresh instance with its own
''' copy of the site and its own server.
''' </summary>
Public Class AggiornamentoTest
    Implements IDisposable

    ''' <summary>
    ''' A unique folder name per instance, so tests never share or overwrite each other's copy of
    ''' the site.
    ''' </summary>
    Private ReadOnly sito As String = Path.Combine(Path.GetTempPath, "sn_sito_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly server As Process
    Private ReadOnly porta As Integer

    ''' <summary>Serves a copy of stubs/updatesite on 127.0.0.1, as the README says.</summary>
    Sub New()
        ' The assertions compare Italian texts such as "Esci" and "Si vuole interrompere il
        ' download?", so the language is fixed before any window opens.
        ScreenNet.My.MySettings.Default.Language = "Italian"
        Dim radice = Cartella()
        ' Walks up one parent folder at a time from Cartella until it finds the one holding stubs.
        While Not Directory.Exists(Path.Combine(radice, "stubs"))
            radice = Path.GetDirectoryName(radice)
        End While
        ' File.Copy creates no folders, so download must exist before the files are copied into
        ' it.
        Directory.CreateDirectory(Path.Combine(sito, "download"))
        For Each f In Directory.GetFiles(Path.Combine(radice, "stubs", "updatesite"), "*", SearchOption.AllDirectories)
            ' The relative path is the source path minus the updatesite prefix and its separator,
            ' e.g. ".../updatesite/download/ScreenNet-1.1.0.zip" becomes
            ' "download/ScreenNet-1.1.0.zip" under sito.
            File.Copy(f, Path.Combine(sito, f.Substring(Path.Combine(radice, "stubs", "updatesite").Length + 1)))
        Next
        ' Binding to port 0 lets the system pick a free port. The listener is stopped at once so
        ' the Python server can take that port.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        porta = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        ' UseShellExecute must be False for standard error to be redirected.
        server = Process.Start(New ProcessStartInfo("python3", "-m http.server " & porta & " --bind 127.0.0.1 --directory " & sito) With {.UseShellExecute = False, .RedirectStandardError = True})
        ' Retries up to 50 times with 100 ms pauses, about 5 seconds, until the server accepts a
        ' connection; the constructor returns even if it never does.
        For i = 1 To 50
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", porta)
                End Using
                Exit For
            Catch ex As Exception
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The test with the site switched off has already killed the server, hence the check.
        If Not server.HasExited Then server.Kill()
        Directory.Delete(sito, True)
    End Sub

    ''' <summary>
    ''' What CheckUpdateAvailability does outside a ClickOnce install. Mono has no
    ''' System.Deployment, so there mnCheckForUpdate_Click only shows that error.
    ''' </summary>
    Private Sub ApriAggiornamenti()
        Dim frm As New frmUpdate
        frm.ShowInTaskbar = False
        frm.StartPosition = FormStartPosition.CenterScreen
        ' ShowDialog blocks until the actions registered on Dialoghi close the window.
        frm.ShowDialog()
    End Sub

    ''' <summary>The setting of the README: the key ScreenNetUri of the program's INI file.</summary>
    Private Sub Indirizzo(ByVal uri As String)
        ' The INI file sits in Cartella and is named after the entry assembly.
        Dim ini = Path.Combine(Cartella, Path.GetFileNameWithoutExtension(Reflection.Assembly.GetEntryAssembly.Location) & ".ini")
        clsIni.Write(ini, "ScreenNet", "ScreenNetUri", uri)
        ' clsSession reads ScreenNetUri only in its field initialiser, so a new session is needed
        ' for the new address to take effect.
        mySession = New clsSession
    End Sub

    <Fact>
    Sub ControllaMostraLaVersioneEScaricaIlFile()
        Indirizzo("http://127.0.0.1:" & porta & "/")
        Dim destinazione = PercorsoTemporaneo(".zip")
        Dim zip = Path.Combine(sito, "download", "ScreenNet-1.1.0.zip")
        ' Kept in memory because the file is deleted later in the test.
        Dim attesi = File.ReadAllBytes(zip)
        Using d As New Dialoghi
            d.Quando(Of frmUpdate)(Sub(f)
                                       Assert.EndsWith(" " & ScreenNet.My.MyProject.Application.Info.Version.ToString, f.lblVersionCurrentText.Text)
                                       f.btnControlla.PerformClick()
                                       Assert.EndsWith(" 1.1.0", f.lblVersionNewText.Text)
                                       Assert.True(f.btnDownload.Enabled)
                                       f.txtToSave.Text = destinazione
                                       f.btnDownload.PerformClick()
                                       Dim fine = Now.AddSeconds(10)
                                       ' Polls for up to 10 seconds until the saved file has the
                                       ' full expected length.
                                       While Now < fine AndAlso Not (File.Exists(destinazione) AndAlso New FileInfo(destinazione).Length = attesi.Length)
                                           Attendi(100)
                                       End While
                                       ' Extra time for the window to finish handling the
                                       ' completed download.
                                       Attendi(300)
                                       ' A download that fails says why and leaves no file.
                                       File.Delete(zip)
                                       f.txtToSave.Text = destinazione & ".2"
                                       f.btnDownload.PerformClick()
                                       fine = Now.AddSeconds(10)
                                       ' Waits up to 10 seconds for the failed download to produce
                                       ' its message.
                                       While Now < fine AndAlso d.Messaggi.Count = 0
                                           Attendi(100)
                                       End While
                                       f.btnAnnulla.PerformClick()
                                   End Sub).Messaggio()
            ApriAggiornamenti()
            Assert.True(d.Finiti)
            Assert.Contains("404", d.Messaggi.Single)
        End Using
        Assert.Equal(attesi, File.ReadAllBytes(destinazione))
        Assert.False(File.Exists(destinazione & ".2"))
    End Sub

    ''' <summary>
    ''' A slow site of the test's own on 127.0.0.1: the page of stubs/updatesite, and a download
    ''' that trickles, so that it is still running when Annulla is pressed. Returns its port.
    ''' </summary>
    Private Function SitoLento(ByVal inviati As Action(Of Long)) As Integer
        ' This listener stays open and serves exactly two connections: the version page, then the
        ' download.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim pagina = File.ReadAllBytes(Path.Combine(sito, "index.html"))
        Dim t As New Threading.Thread(Sub()
                                          For i = 1 To 2
                                              Using c = l.AcceptTcpClient(), s = c.GetStream()
                                                  Dim r As New StreamReader(s)
                                                  Dim richiesta = r.ReadLine()
                                                  ' Skips the request headers up to the blank line.
                                                  While r.ReadLine() <> "" : End While
                                                  ' The download announces 1,000,000 bytes but sends
                                                  ' at most 300 chunks of 1000, i.e. 300,000, so it
                                                  ' never completes.
                                                  Dim corpo = If(richiesta.Contains("/download/"), 1000000, pagina.Length)
                                                  Dim testa = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & corpo & vbCrLf & vbCrLf)
                                                  s.Write(testa, 0, testa.Length)
                                                  If Not richiesta.Contains("/download/") Then s.Write(pagina, 0, pagina.Length) : Continue For
                                                  Dim totale As Long = 0
                                                  Try
                                                      For k = 1 To 300
                                                          ' 1000 zero bytes every 100 ms, about 10,000 bytes a
                                                          ' second; an IOException when the client drops the
                                                          ' connection ends the loop.
                                                          s.Write(New Byte(999) {}, 0, 1000)
                                                          totale += 1000
                                                          Threading.Thread.Sleep(100)
                                                      Next
                                                  Catch ex As IOException
                                                  End Try
                                                  ' Reports how many bytes were written before the
                                                  ' transfer stopped.
                                                  inviati(totale)
                                              End Using
                                          Next
                                          l.Stop()
                                      End Sub) With {.IsBackground = True}
        t.Start()
        Return CType(l.LocalEndpoint, Net.IPEndPoint).Port
    End Function

    <Fact>
    Sub AnnullaFermaUnDownloadInCorso()
        ' -1 means the site has not yet reported a total.
        Dim inviati As Long = -1
        Indirizzo("http://127.0.0.1:" & SitoLento(Sub(n) inviati = n) & "/")
        Dim destinazione = PercorsoTemporaneo(".zip")
        Dim testo As String = Nothing
        Using d As New Dialoghi
            d.Quando(Of frmUpdate)(Sub(f)
                                       f.btnControlla.PerformClick()
                                       f.txtToSave.Text = destinazione
                                       f.btnDownload.PerformClick()
                                       ' Half a second lets a few chunks arrive, so the download
                                       ' is running when the buttons are pressed.
                                       Attendi(500)
                                       ' A second press while it runs leaves it running.
                                       f.btnDownload.PerformClick()
                                       ' Pressing Annulla during a download asks for confirmation,
                                       ' which Messaggio(DialogResult.Yes) answers.
                                       f.btnAnnulla.PerformClick()
                                       Attendi(1000)
                                       testo = f.btnAnnulla.Text
                                       ' After cancelling, the progress bar is back at 0 and the
                                       ' button reads Esci; the next press closes the window.
                                       Assert.Equal(0, f.ProgressBar1.Value)
                                       f.btnAnnulla.PerformClick()
                                   End Sub).Messaggio(DialogResult.Yes)
            ApriAggiornamenti()
            Assert.True(d.Finiti)
            Assert.Equal("Si vuole interrompere il download?", d.Messaggi.Single)
        End Using
        Assert.Equal("Esci", testo)
        ' The site stops sending once the program drops the connection.
        Dim fine = Now.AddSeconds(5)
        While inviati < 0 AndAlso Now < fine : Threading.Thread.Sleep(50) : End While
        ' At 10,000 bytes a second, 100,000 bytes would take about 10 seconds, so a total within
        ' range shows the transfer stopped long before its 300,000 bytes.
        Assert.InRange(inviati, 0, 100000)
    End Sub

    <Fact>
    Sub ConIlSitoSpentoNonCeNuovaVersioneEDownloadRestaSpento()
        ' With the server gone, the check for a new version gets no answer.
        server.Kill()
        server.WaitForExit()
        Indirizzo("http://127.0.0.1:" & porta & "/")
        Using d As New Dialoghi
            d.Quando(Of frmUpdate)(Sub(f)
                                       f.btnControlla.PerformClick()
                                       ' The label keeps only its prefix, with no version after
                                       ' it.
                                       Assert.Equal("Versione disponibile ", f.lblVersionNewText.Text)
                                       Assert.False(f.btnDownload.Enabled)
                                       f.btnAnnulla.PerformClick()
                                   End Sub)
            ApriAggiornamenti()
            Assert.True(d.Finiti)
        End Using
    End Sub

End Class
