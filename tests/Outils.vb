' Un seul formulaire à la fois : les tests ne tournent pas en parallèle.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Outils
    Public Const cheminVide = "- - - - - - - - - -"

    ''' <summary>frmPpl créé comme au démarrage, son Gardien.ini dans un dossier temporaire neuf, puis ini().</summary>
    Public Function NouveauGardien() As frmPpl
        ' l'horodatage du rapport est celui de l'auteur (fr-FR, 19 caractères)
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-FR")
        Dim dossier As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(dossier, "log"))
        Dim f As New frmPpl
        f.fGardienIni = Path.Combine(dossier, "Gardien.ini")
        f.ini()
        Return f
    End Function

    Public Function DossierLog(f As frmPpl) As String
        Return Path.Combine(Path.GetDirectoryName(f.fGardienIni), "log")
    End Function

    ''' <summary>Écrit client.log, terminé par la ligne donnée, avec une date d'écriture chaque fois nouvelle.</summary>
    Public Sub EcrireLog(f As frmPpl, ligne As String)
        Static decalage As Integer = 0
        Dim fichier As String = Path.Combine(DossierLog(f), "client.log")
        File.WriteAllLines(fichier, {"Wed Dec 16 02:30:00 2026 OpenVPN 2.5.0", "Wed Dec 16 02:30:01 2026 " & ligne})
        decalage += 1
        File.SetLastWriteTime(fichier, Now.AddSeconds(decalage))
    End Sub

    Public Function Rapport(f As frmPpl) As String()
        Return f.ListBox2.Items.Cast(Of String).ToArray()
    End Function

    ''' <summary>Un programme nommé *.exe : une copie de /bin/sleep, ou un script.</summary>
    Public Function Programme(f As frmPpl, nom As String, Optional script As String = Nothing) As String
        Dim fichier As String = Path.Combine(Path.GetDirectoryName(f.fGardienIni), nom)
        If script Is Nothing Then
            File.Copy("/bin/sleep", fichier)
        Else
            File.WriteAllText(fichier, "#!/bin/sh" & vbLf & script & vbLf)
        End If
        Process.Start("chmod", "+x """ & fichier & """").WaitForExit()
        Return fichier
    End Function
End Module
