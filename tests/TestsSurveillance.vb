''' <summary>
''' Tests the monitoring of client.log in the log folder. LancerControleCnx starts it, and
''' ControleCnx judges the connection from the log's last line and write time. It then adds
''' timestamped lines to ListBox2 and stops or relaunches the program in lblfProcessus1. EcrireLog
''' moves the write time one second later at each call, so every written log counts as new.
''' </summary>
Public Class TestsSurveillance
    <Fact>
    Public Sub LancerControleCnx_SansDossierAvecLogSansLog()
        Dim f As frmPpl = NouveauGardien()
        f.LancerControleCnx()
        Assert.EndsWith("Le dossier log n'est pas spécifié. Impossible de lancer la surveillance", Rapport(f).Last())
        Assert.False(f.Timer2.Enabled)

        Dim g As frmPpl = NouveauGardien()
        g.lblDosslog.Text = DossierLog(g)
        EcrireLog(g, "Initialization Sequence Completed")
        g.LancerControleCnx()
        Assert.EndsWith("Surveillance en place", Rapport(g).Last())
        Assert.True(g.Timer2.Enabled)
        ' The timer is stopped so it does not keep running once the test ends.
        g.Timer2.Stop()

        ' un log écrit avant le démarrage du système ne compte pas
        Dim h As frmPpl = NouveauGardien()
        h.lblDosslog.Text = DossierLog(h)
        EcrireLog(h, "Initialization Sequence Completed")
        File.SetLastWriteTime(Path.Combine(DossierLog(h), "client.log"), #1/1/2000#)
        h.LancerControleCnx()
        Assert.EndsWith("OpenVPN est déconnecté", Rapport(h).Last())
        h.Timer2.Stop()
    End Sub

    <Fact>
    Public Sub ControleCnx_DerniereLigneDecide()
        Dim f As frmPpl = NouveauGardien()
        f.lblDosslog.Text = DossierLog(f)
        EcrireLog(f, "Initialization Sequence Completed")
        f.ControleCnx()
        Assert.EndsWith("connexion active avec client.log", Rapport(f).Last())
        EcrireLog(f, "SIGTERM[hard,] received, process exiting")
        f.ControleCnx()
        Assert.EndsWith("OpenVPN est déconnecté", Rapport(f).Last())
        EcrireLog(f, "Exiting due to fatal error")
        f.ControleCnx()
        Assert.EndsWith("Anomalie constatée, il est conseillé de relancer OpenVPN", Rapport(f).Last())

        ' This line is neither connected, disconnected nor fatal. The first four checks leave a
        ' single report line, because infoMsg drops a message equal to the one before it, and the
        ' fifth check gives the persistent warning.
        EcrireLog(f, "TLS: Initial packet from [AF_INET]")
        For i As Integer = 1 To 4
            f.ControleCnx()
        Next
        Assert.EndsWith("Anomalie, peut-être connexion en cours", Rapport(f).Last())
        f.ControleCnx()
        Assert.EndsWith("Anomalie persistante, il est conseillé de relancer OpenVPN", Rapport(f).Last())

        ' un log vide, juste créé, est une anomalie ; plus de log depuis le démarrage : rien à lire
        Dim client As String = Path.Combine(DossierLog(f), "client.log")
        ' The report count goes active, disconnected, anomaly, maybe connecting, persistent, then
        ' this maybe connecting makes 6. The back-dated log then adds none.
        File.WriteAllText(client, "")
        f.ControleCnx()
        Assert.EndsWith("Anomalie, peut-être connexion en cours", Rapport(f).Last())
        File.SetLastWriteTime(client, #1/1/2000#)
        f.ControleCnx()
        Assert.Equal(6, Rapport(f).Length)
    End Sub

    <Fact>
    Public Sub ArretDesProcessus_QuandOpenVPNSeDeconnecte()
        Dim f As frmPpl = NouveauGardien()
        Dim veille As Process = Process.Start(Programme(f, "veille.exe"), "30")
        Try
            f.lblDosslog.Text = DossierLog(f)
            ' The disconnect found in the log must end this program within five seconds.
            f.lblfProcessus1.Text = veille.StartInfo.FileName
            EcrireLog(f, "SIGTERM[hard,] received, process exiting")
            f.ControleCnx()
            Assert.True(veille.WaitForExit(5000))
            Assert.Contains(Rapport(f), Function(l) l.EndsWith("arrêt du processus veille.exe"))
        Finally
            If Not veille.HasExited Then veille.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub RelanceDesProcessus_QuandLaConnexionEstActive()
        Dim f As frmPpl = NouveauGardien()
        Dim marque As String = f.fGardienIni & ".marque"
        ' With the relaunch option on, the started script only touches the marker file, so the
        ' marker is polled for up to five seconds.
        f.CheckBox1.Checked = True
        f.lblDosslog.Text = DossierLog(f)
        f.lblfProcessus1.Text = Programme(f, "marque.exe", "touch '" & marque & "'")
        EcrireLog(f, "Initialization Sequence Completed")
        f.ControleCnx()
        Assert.Contains(Rapport(f), Function(l) l.EndsWith("Relance du processus marque.exe"))
        Dim fin As Date = Now.AddSeconds(5)
        Do Until File.Exists(marque) OrElse Now > fin
            Threading.Thread.Sleep(100)
        Loop
        Assert.True(File.Exists(marque))
    End Sub

    <Fact>
    Public Sub InfoMsg_HorodateEtSansDoublonImmediat()
        Dim f As frmPpl = NouveauGardien()
        ' The second a repeats the one before and is dropped, while the last a follows b and is
        ' kept, giving 3 items.
        f.infoMsg("a")
        f.infoMsg("a")
        f.infoMsg("b")
        f.infoMsg("a")
        Assert.Equal(3, f.ListBox2.Items.Count)
        Assert.Matches("^\d\d/\d\d/\d{4} \d\d:\d\d:\d\d - a$", Rapport(f)(0))
    End Sub

    <Fact>
    Public Sub NomDeFichier_CheminsWindowsEtUnix()
        ' Backslashes count as slashes when taking the last segment. The F mode cuts the extension
        ' after the folders are removed, so the dot in u.Torrent is ignored.
        Assert.Equal("utorrent.exe", Ucc.ExtrNomFichier("FE", "C:\Program Files (x86)\uTorrent\utorrent.exe"))
        Assert.Equal("utorrent", Ucc.ExtrNomFichier("F", "/opt/u.Torrent/utorrent.exe"))
        Assert.Equal("abc", Ucc.ExtrDrt("abc", 33))
    End Sub
End Class
