Public Class frmPpl
    Private Const Version = "Gardien OpenVPN version 1.0b du 10/10/2020 © J.D."
    Private Const Titre = "Gardien OpenVPN"
    Private Const cheminVide = "- - - - - - - - - -"


    Public fGardienIni As String = My.Application.Info.DirectoryPath & "\Gardien.ini"

    Dim datefPlusRecent As Date = Nothing
    Dim fcLogPlusRecent As String = ""
    Dim AI As Boolean = False
    'variable pour anomalie inconnue  : Boolean = TRUE --> une nouvelle vérification avec eventuellement arrêt de l'application
    Dim AICompter As Integer = 0
    'comptabilise le nombre d'anomalies successives
    Dim tempo1Sec As Integer = 10
    ''' <summary>
    ''' Computed once, when the form is created. Logs last written before this moment are ignored by
    ''' both scans.
    ''' </summary>
    Dim dtReboot As Date = DateReboot()
    Dim noControle As UInteger = 0
    'numéro de chaque contrôle
    Private Sub frmPpl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ini()
        '    ' ce traitement ne s'effectue qu'au démarrage de l'application
        Timer1.Start()
    End Sub
    Public Sub ini()
        '    Créer est modifier le fichier Gardien.ini
        '    si ce fichier ne pas, l'environnement reçoit des valeurs standard
        '    'on lit ce fichier au démarrage
        Me.Text = Version
        If System.IO.Directory.Exists("C:\Program Files (x86)\OpenVPN\log") Then
            lblDosslog.Text = "C:\Program Files (x86)\OpenVPN\log"
        Else
            lblDosslog.Text = cheminVide
        End If
        ' Titre must equal the process name for this check to find a second instance. If it does,
        ' End exits before any setting is loaded.
        If ProcessDoublon(Titre) Then
            MessageBox.Show("Cette application est déjà ouverte", Titre)
            End
        End If

        lblMessage2.Text = ""
        '    ' on affiche les informations générales
        tempo1Sec = 10
        '    'reset du compteur pour la  prise en compte d'une autre instance, comme elle n'a pas été annulée, on force le message d'attente        '
        NotifyIcon1.Visible = False
        '    ' message explicatif
        lblInfo1.Text = "Le dossier log contient les journaux de connexion (*.log) générés par OpenVPN." & vbCrLf & "par exemple : C:\Program Files (x86)\OpenVPN\log\" & vbCrLf & "A rechercher manuellement si nécessaire." & vbCrLf & "Si le dossier proposé est erronné, la surveillance sera inefficace"
        lblInfo2.Text = "Notez ici les processus (applications) dont vous souhaitez" & vbCrLf & "leurs fermetures en cas de déconnexion d'Open VPN." & vbCrLf & "par exemple : C:\Program Files (x86)\uTorrent\utorrent.exe" & vbCrLf & "Vous pouvez aussi faire un test avec le bloc-note (C:\Windows\notepad.exe)"
        lblInfo3.Text = "Cette application a pour mission de couper  " & vbCrLf & "en cas de defaillance du VPN avec l'application OpenVPN," & vbCrLf & "tous processus déclarés (comme uTorrent par exemple)."
        lblfProcessus1.Text = cheminVide
        lblfProcessus2.Text = cheminVide
        lblfProcessus3.Text = cheminVide

        ' On first run, this writes the defaults that were just set in the labels.
        If Not System.IO.File.Exists(fGardienIni) Then
            ' si le fichier ini n'existe pas,  --> créer le fichier avec les valeurs standard
            SauveFichierIni()
        Else
            'si ini existe, charger, controler et éventuellement mettre a jour
            ChargeFichierIni()
            ' le dossier et les fichiers enregistrés dans le ini ont peut-être changés, le ini peut être en conséquence

            Dim ModifIni = False

            ' A short or stale file leaves paths that fail these existence checks. They are reset
            ' to cheminVide, and the file is rewritten once at the end.
            If lblDosslog.Text <> cheminVide Then
                If Not System.IO.Directory.Exists(lblDosslog.Text) Then
                    lblDosslog.Text = cheminVide
                    ModifIni = True
                End If
            End If

            If lblfProcessus1.Text <> cheminVide Then
                If Not System.IO.File.Exists(lblfProcessus1.Text) Then
                    lblfProcessus1.Text = cheminVide
                    ModifIni = True
                End If
            End If

            If lblfProcessus2.Text <> cheminVide Then
                If Not System.IO.File.Exists(lblfProcessus2.Text) Then
                    lblfProcessus2.Text = cheminVide
                    ModifIni = True
                End If

            End If

            If lblfProcessus3.Text <> cheminVide Then
                If Not System.IO.File.Exists(lblfProcessus3.Text) Then
                    lblfProcessus3.Text = cheminVide
                    ModifIni = True
                End If
            End If
            If ModifIni Then
                SauveFichierIni()
            End If
        End If


        lblMessage.Text = ""

    End Sub
    Private Sub btArrêterlapplication_Click(sender As Object, e As EventArgs) Handles btArrêterlapplication.Click
        End

    End Sub

    Private Sub btMasquer_Click(sender As Object, e As EventArgs) Handles btMasquer.Click
        Me.Hide()
        NotifyIcon1.Visible = True
    End Sub

 
    Private Sub btActiverLeGardien_Click(sender As Object, e As EventArgs) Handles btActiverLeGardien.Click
        LancerControleCnx()    ' contrôle toutes les 3 secondes
    End Sub

    Private Sub btEffacerDossLog_Click(sender As Object, e As EventArgs) Handles btEffacerDossLog.Click
        ' Monitoring stops before the settings change and is not restarted here. It resumes only
        ' through "Activer le Gardien".
        ArreterControlecnx()
        lblDosslog.Text = cheminVide
        'sauvegarder le fichier ini
        SauveFichierIni()
    End Sub

    Private Sub btChercherDossierLog_Click(sender As Object, e As EventArgs) Handles btChercherDossierLog.Click
        ArreterControlecnx()
        FolderBrowserDialog1.SelectedPath = "c:\"
        '   ' C:\Program Files (x86)\OpenVPN\log
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
            lblDosslog.Text = FolderBrowserDialog1.SelectedPath
            'sauvegarder le fichier ini
            SauveFichierIni()
        End If

    End Sub

    Private Sub btChercherProcessus1_Click(sender As Object, e As EventArgs) Handles btChercherProcessus1.Click
        ArreterControlecnx()
        ' The label's Text is a property passed ByRef, so VB writes the chosen path back into it
        ' only when the call returns. The save inside ChercherfProcessus still sees the old path,
        ' and the save after this call is the one that records the new path.
        ChercherfProcessus(lblfProcessus1.Text)
        'sauvegarder le fichier ini
        SauveFichierIni()
    End Sub

    Private Sub btEffacerProcessus1_Click(sender As Object, e As EventArgs) Handles btEffacerProcessus1.Click
        If lblfProcessus1.Text <> cheminVide Then
            Dim reponse As Integer
            reponse = MessageBox.Show("Merci de confirmez l'annulation de ce processus", Titre, MessageBoxButtons.OKCancel)
            If reponse = vbOK Then
                MessageBox.Show("Il vous appartient, si nécessaire," & vbCrLf & "d'arrèter ce processus manuellement", Titre)
                lblfProcessus1.Text = cheminVide
                'sauvegarder le fichier ini
                SauveFichierIni()
            End If
        End If

    End Sub

    Private Sub btChercherProcessus2_Click(sender As Object, e As EventArgs) Handles btChercherProcessus2.Click
        ArreterControlecnx()
        ChercherfProcessus(lblfProcessus2.Text)
        ' on sauve
        SauveFichierIni()
    End Sub

    Private Sub btEffacerProcessus2_Click(sender As Object, e As EventArgs) Handles btEffacerProcessus2.Click
        If lblfProcessus2.Text <> cheminVide Then
            Dim reponse As Integer
            reponse = MessageBox.Show("Merci de confirmez l'annulation de ce processus", Titre, MessageBoxButtons.OKCancel)
            If reponse = vbOK Then
                MessageBox.Show("Il vous appartient, si nécessaire," & vbCrLf & "d'arrèter ce processus manuellement", Titre)
                lblfProcessus2.Text = cheminVide
                'sauvegarder le fichier ini
                SauveFichierIni()
            End If
        End If

    End Sub
    Private Sub btChercherProcessus3_Click(sender As Object, e As EventArgs) Handles btChercherProcessus3.Click
        ArreterControlecnx()
        ChercherfProcessus(lblfProcessus3.Text)
        'sauvegarder le fichier ini
        SauveFichierIni()
    End Sub

    Private Sub btEffacerProcessus3_Click(sender As Object, e As EventArgs) Handles btEffacerProcessus3.Click
        If lblfProcessus3.Text <> cheminVide Then
            Dim reponse As Integer
            reponse = MessageBox.Show("Merci de confirmez l'annulation de ce processus", Titre, MessageBoxButtons.OKCancel)
            If reponse = vbOK Then
                MessageBox.Show("Il vous appartient, si nécessaire," & vbCrLf & "d'arrèter ce processus manuellement", Titre)
                lblfProcessus3.Text = cheminVide
                'sauvegarder le fichier ini
                SauveFichierIni()
            End If
        End If
    End Sub

    Private Sub QuitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles QuitterToolStripMenuItem.Click
        End

    End Sub

    Private Sub AgrandirToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AgrandirToolStripMenuItem.Click
        Me.Show()
        NotifyIcon1.Visible = False
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Counts down once per second (Timer1 runs at 1000 ms). tempo1Sec = 10 gives 9 ticks of
        ' "secondes" (10 to 2), 2 ticks of "seconde" (1 and 0), and one "Application lancée" tick
        ' (-1). Monitoring then starts on the 13th tick.
        If tempo1Sec > 1 Then
            lblMessage.Text = "Cette application va se lancer dans " & tempo1Sec & " secondes"
            tempo1Sec -= 1
        ElseIf tempo1Sec > -1 Then
            lblMessage.Text = "Cette application va se lancer dans " & tempo1Sec & " seconde"
            tempo1Sec -= 1
        ElseIf tempo1Sec > -2 Then
            lblMessage.Text = "Application lancée"
            tempo1Sec -= 1
        Else
            Timer1.Stop()
            LancerControleCnx()
        End If

    End Sub

    Private Sub frmPpl_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Closing only hides the window to the tray, except when Windows ends the session. The End
        ' statements are otherwise the only way out of the application.
        If e.CloseReason <> CloseReason.WindowsShutDown Then
            e.Cancel = True
            btMasquer.PerformClick()
        End If

    End Sub

    Private Sub NotifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles NotifyIcon1.DoubleClick
        MyBase.Show()
        Me.NotifyIcon1.Visible = False

    End Sub

    Private Sub NotifyIcon1_MouseClick(sender As Object, e As MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' A left click, like a double click, restores the window. The right button is left to
        ' ContextMenuStrip1.
        If e.Button = MouseButtons.Left Then
            MyBase.Show()
            Me.NotifyIcon1.Visible = False
        End If

    End Sub

    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        ControleCnx()
    End Sub
#Region "Traitements"
    Public Sub ChargeFichierIni()
        '    ' charge le fichier  Gardien.ini

        Dim flect As New System.IO.StreamReader(fGardienIni, True)
        ' Gardien.ini holds five lines, in this order: log folder, process 1, process 2, process
        ' 3, and "T" or "F" for relaunch. Anything other than "T", including a missing line,
        ' leaves relaunch off.
        lblDosslog.Text = flect.ReadLine
        lblfProcessus1.Text = flect.ReadLine
        lblfProcessus2.Text = flect.ReadLine
        lblfProcessus3.Text = flect.ReadLine
        Dim relance As String = flect.ReadLine
        flect.Close()
        ' The labels are loaded before Checked changes. The save triggered by CheckedChanged
        ' therefore writes back the loaded values, not the defaults.
        If relance = "T" Then
            CheckBox1.Checked = True
        Else
            CheckBox1.Checked = False
        End If

    End Sub
    Public Sub SauveFichierIni()
        '' sauvegarde le fichier Gardien.ini
        Dim relance As String
        If CheckBox1.Checked Then
            relance = "T"
        Else
            relance = "F"
        End If
        ' The file is overwritten, not appended to.
        Dim fecrit As New System.IO.StreamWriter(fGardienIni)

        fecrit.WriteLine(lblDosslog.Text)
        fecrit.WriteLine(lblfProcessus1.Text)
        fecrit.WriteLine(lblfProcessus2.Text)
        fecrit.WriteLine(lblfProcessus3.Text)
        fecrit.WriteLine(relance)


        fecrit.Close()

    End Sub
    Public Sub ChercherfProcessus(ByRef pr As String)
        '   '   ByRef pr As String    : fichier de processus retourné recherché et 
        With OpenFileDialog1
            ' Clearing FileName first makes a cancelled dialog return "", which is ignored below.
            .FileName = ""
            .InitialDirectory = "c:\"
            .Title = "Choisir un fichier d'application (processus)"
            .Filter = "Fichiers executables|*.exe"

            .ShowDialog()
            Dim fExe As String = .FileName
            If fExe = "" Then
                'rien ou annulation 
            Else
                If System.IO.File.Exists(fExe) Then
                    pr = fExe
                    MessageBox.Show("Votre choix : " & fExe & " est validé")
                    SauveFichierIni()
                Else
                    MsgBox("erreur, ce fichier n'existe pas")
                End If
            End If


        End With
    End Sub
    Public Sub LancerControleCnx()
        '' lance le contrôle de connexion establie ou interrompue
        ''pour interdire un double click
        Dim dt As Date = Nothing

        ' Stops the countdown so it cannot call this method again after a manual start.
        Timer1.Stop()
        If lblDosslog.Text = cheminVide Then
            'pas de dossier log--> on arrête tout
            infoMsg("Le dossier log n'est pas spécifié. Impossible de lancer la surveillance")
            lblMessage.Text = "Descompte arrêté"
        Else

            Dim ddir As New System.IO.DirectoryInfo(lblDosslog.Text)
            Dim ff As System.IO.FileInfo
            For Each ff In ddir.GetFiles("*.log")
                '*' ff.LastWriteTime est une propiétés de fichier
                '    'cherche les fichiers imlémentés après le dernier boot  (or dernière minute vide possible
                If ff.LastWriteTime > dtReboot Then
                    If ff.LastWriteTime > dt Then
                        'cela nous donne la date du fichier log le plus récent
                        dt = ff.LastWriteTime
                    End If
                End If
            Next

            ' Timer2 already running means monitoring is active. A second click or a second call
            ' from the countdown then changes nothing.
            If Timer2.Enabled = False Then
                'les minuteurs sont inactifs
                lblMessage.Text = "Surveillance en place"
                infoMsg("Surveillance en place")
                ' dt is still the Date default only when no .log file was written after boot. That
                ' case is treated as disconnected.
                If dt = Date.MinValue Then
                    infoMsg("OpenVPN est déconnecté")
                    'on éteint les précédents processus
                    ArretDesProcessus()
                End If
                Timer2.Start()
            End If
        End If
    End Sub
    Private Sub ArreterControlecnx()
        Timer1.Stop()
        Timer2.Stop()
        lblMessage.Text = "Application suspendue"
        infoMsg("Application suspendue")
    End Sub
    Public Sub ControleCnx()
        '  controle la connexion log
        '  toutes les 3 secondes
        noControle += 1
        lblMessage2.Text = "Contrôle effectué no " & noControle

        Dim dtf As Date = Nothing
        Dim fcLog As String = Nothing
        Dim fChemin As String = ""
        Dim fffProv As String = My.Application.Info.DirectoryPath & "\prov.txt"
        Dim ffLogLigne As String = ""
        Dim ddir As New System.IO.DirectoryInfo(lblDosslog.Text)
        Dim ff As System.IO.FileInfo
        For Each ff In ddir.GetFiles("*.log")
            '*' ff.LastWriteTime est une propiétés de fichier
            '    'cherche les fichiers imlémentés après le dernier boot
            If ff.LastWriteTime > dtReboot Then
                If ff.LastWriteTime > dtf Then
                    dtf = ff.LastWriteTime
                    fcLog = ff.Name
                    Debug.Print("LL352 f.name= " & ff.Name & "   f.fullname = " & ff.FullName)
                    fChemin = ff.FullName
                End If
            End If
        Next
        '' on relève le fichier log le  plus récent
        'et on compare avec le mémorisé (datefPlusRecent et fcLogPlusRecent)
        '    '  on continue si le dosier log ou fichier log sont différents de ceux vérifiés précédememnt   
        ' With no log written since boot, fChemin stays "" and there is nothing to read.
        If fChemin <> "" And (dtf <> datefPlusRecent Or AI) Then

            datefPlusRecent = dtf
            fcLogPlusRecent = fcLog

            ' The log is read through a copy, prov.txt, which is overwritten on every read.
            System.IO.File.Copy(fChemin, fffProv, True)    '    ' on a copié le fichier avec un nom  spécifique 'prov.txt"
            '    'On crée un fichier provisoire . le dernier ligne ---> état du serveur
            Dim strLine() As String = System.IO.File.ReadAllLines(fffProv)
            Dim I As Integer = strLine.Length
            ' A log just created may still be empty: ffLogLigne then stays "", an anomaly.
            If I > 0 Then ffLogLigne = strLine(I - 1)

            ' The count passed with each literal equals that literal's length (33, 25 and 26).
            ' Changing one of these texts means changing its count too. Only the last line of the
            ' log decides the state.
            If Ucc.ExtrDrt(ffLogLigne, 33) = "Initialization Sequence Completed" Then
                'la connexion est établie
                infoMsg("connexion active avec " & fcLogPlusRecent)
                ' on relance les processus si possible
                relancerProcessus()
                AI = False
                AICompter = 0
            ElseIf Ucc.ExtrDrt(ffLogLigne, 25) = "received, process exiting" Then
                infoMsg("OpenVPN est déconnecté")
                ' on stoppe les processus ouverts
                ArretDesProcessus()
                AI = False
                AICompter = 0
            ElseIf Ucc.ExtrDrt(ffLogLigne, 26) = "Exiting due to fatal error" Then
                infoMsg("Anomalie constatée, il est conseillé de relancer OpenVPN")
                ArretDesProcessus()
                AI = False
                AICompter = 0
            Else
                ' anomalie non gérée   statut indéfini
                'une connexion est peut-être en cours
                AI = True
                AICompter += 1
                '    '  'un premier message 
                If AICompter = 1 Then
                    infoMsg("Anomalie, peut-être connexion en cours")
                ElseIf AICompter > 4 Then
                    AI = False
                    AICompter = 0
                    infoMsg("Anomalie persistante, il est conseillé de relancer OpenVPN")
                    ArretDesProcessus()
                End If
            End If
        End If

    End Sub
    Public Sub ArretDesProcessus()
        '' on stoppe les processus déclarés dans le fichier de configuration 
        If lblfProcessus1.Text <> cheminVide Then
            If ProcessActif(lblfProcessus1.Text) Then
                'si processus actif
                infoMsg("arrêt du processus " & Ucc.ExtrNomFichier("FE", lblfProcessus1.Text))
                KillProcess(lblfProcessus1.Text)
            End If
        End If
        If lblfProcessus2.Text <> cheminVide Then
            If ProcessActif(lblfProcessus2.Text) Then
                infoMsg("arrêt du processus " & Ucc.ExtrNomFichier("FE", lblfProcessus2.Text))
                KillProcess(lblfProcessus2.Text)
            End If
        End If

        If lblfProcessus3.Text <> cheminVide Then
            If ProcessActif(lblfProcessus3.Text) Then
                infoMsg("arrêt du processus " & Ucc.ExtrNomFichier("FE", lblfProcessus3.Text))
                KillProcess(lblfProcessus3.Text)
            End If
        End If
    End Sub
    Public Sub relancerProcessus()
        '' relance les processus poissible si demandé

        If CheckBox1.Checked = True Then
            If lblfProcessus1.Text <> cheminVide Then
                If ProcessActif(lblfProcessus1.Text) = False Then
                    infoMsg("Relance du processus " & Ucc.ExtrNomFichier("FE", lblfProcessus1.Text))
                    ' Quotes keep paths that contain spaces, such as Program Files, as a single
                    ' argument. A process is relaunched only when no process with its name is
                    ' running.
                    Shell(Chr(34) & lblfProcessus1.Text & Chr(34))
                End If
            End If

            If lblfProcessus2.Text <> cheminVide Then
                If ProcessActif(lblfProcessus2.Text) = False Then
                    infoMsg("Relance du processus " & Ucc.ExtrNomFichier("FE", lblfProcessus2.Text))
                    Shell(Chr(34) & lblfProcessus2.Text & Chr(34))
                End If
            End If

            If lblfProcessus3.Text <> cheminVide Then
                If ProcessActif(lblfProcessus3.Text) = False Then
                    infoMsg("Relance du processus " & Ucc.ExtrNomFichier("FE", lblfProcessus3.Text))
                    Shell(Chr(34) & lblfProcessus3.Text & Chr(34))
                End If
            End If
        End If

    End Sub
    Public Sub infoMsg(ByVal msg As String)
        ''  processus de traitement d'un message dans une fenetre de traitement
        ''  supprime les doublons successifs
        Dim dernRec As String = ""
        If ListBox2.Items.Count > 0 Then
            dernRec = ListBox2.Items(ListBox2.Items.Count - 1)
            ' The entries are built as Now() & " - " & msg, so dropping 22 characters assumes a
            ' 19-character timestamp plus the 3-character separator. Only the newest entry is
            ' compared, so a message is suppressed only when it repeats immediately.
            dernRec = Ucc.ExtrDrt(dernRec, dernRec.Length - 22)
            'ici, on décèle la structure du message dans la listbox
        End If
        If dernRec <> msg Then
            ListBox2.Items.Add(Now() & " - " & msg)
        End If
    End Sub
    Public Function ProcessDoublon(ByVal NomProcess As String) As Boolean
        Dim doublon As Boolean = False
        Dim i As Integer = 0
        For Each p As Process In Process.GetProcesses()
            'comptabilise le nombre de process identiques
            If p.ProcessName = NomProcess Then i += 1

            ' The running instance matches its own name. A count above 1 therefore means another
            ' copy is running.
            If i > 1 Then
                'supérieur à 1 --> doublon
                doublon = True
                Exit For
            End If
        Next
        Return doublon

    End Function

    ''' <summary>
    ''' GetProcessesByName matches on the name without ".exe" and ignores the path. Any running
    ''' program with that name counts as active.
    ''' </summary>
    Public Function ProcessActif(ByVal NomProcess As String) As Boolean
        '' NomProcess = f fichier ou fe fichier avec extension

        Dim Nf As String = Ucc.ExtrNomFichier("F", NomProcess)

        ' Si le processus n'est pas encore lancé
        '    ' n'est visible  qu'avec des droits d'administrateur
        Return Process.GetProcessesByName(Nf).Length > 0

    End Function
    ''' <summary>
    ''' Estimates boot time as now minus the milliseconds since system start. For example, a
    ''' TickCount of 3,600,000 places it one hour earlier. TickCount is read as unsigned, so it
    ''' stays right after it turns negative (about 24.9 days), up to about 49.7 days.
    ''' </summary>
    Public Function DateReboot() As Date
        ' fonctionne aussi si la mise en veille profonde
        Return Now.AddMilliseconds(-(Environment.TickCount And &HFFFFFFFFL))
    End Function
    Public Sub KillProcess(ByVal ProcessName As String)
        ''   ProcessName __-> fichier exe avec chemin complet
        ' Termine un processus même interdit aux utilisateurs
        Dim Nf As String = Ucc.ExtrNomFichier("FE", ProcessName)
        Dim objWMIService, objProcess
        objWMIService = GetObject("winmgmts:root\cimv2")
        ' Backslashes and double quotes are escaped for the WQL string. Every process with this
        ' file name is terminated, whatever folder it was started from.
        Dim requete As String = "select * from win32_process where name=""" & Nf.Replace("\", "\\").Replace("""", "\""") & """"
        For Each objProcess In objWMIService.ExecQuery(requete)
            objProcess.Terminate()
        Next objProcess
    End Sub
#End Region

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        'sauvegarder le fichier ini
        SauveFichierIni()


    End Sub
End Class
