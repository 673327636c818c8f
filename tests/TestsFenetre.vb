''' <summary>
''' Tests the main form outside monitoring: the startup title and countdown, loading and saving
''' Gardien.ini, controls that save at once, hiding to the tray icon and duplicate process
''' detection. Each test gets a fresh temporary folder and Gardien.ini from NouveauGardien.
''' </summary>
Public Class TestsFenetre
    <Fact>
    Public Sub Demarrage_TitreVersionEtDecompte()
        Using f As frmPpl = NouveauGardien()
            f.Show()
            Assert.Equal("Gardien OpenVPN version 1.0b du 10/10/2020 © J.D.", f.Text)
            Assert.True(f.Timer1.Enabled)
            Dim fin As Date = Now.AddSeconds(3)
            ' The countdown text appears only after Timer1 ticks, so messages are pumped until the
            ' label fills or three seconds pass.
            Do While f.lblMessage.Text = "" AndAlso Now < fin
                Application.DoEvents()
            Loop
            Assert.Equal("Cette application va se lancer dans 10 secondes", f.lblMessage.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GardienIni_DefautsPuisChargementPuisCheminsDisparus()
        Dim f As frmPpl = NouveauGardien()
        ' On a folder with no Gardien.ini, ini() writes the defaults: four empty paths, then F for
        ' an unchecked CheckBox1.
        Assert.Equal({cheminVide, cheminVide, cheminVide, cheminVide, "F"}, File.ReadAllLines(f.fGardienIni))

        Dim exe As String = Programme(f, "appli.exe")
        File.WriteAllLines(f.fGardienIni, {DossierLog(f), exe, cheminVide, cheminVide, "T"})
        Dim g As New frmPpl With {.fGardienIni = f.fGardienIni}
        g.ini()
        Assert.Equal(DossierLog(f), g.lblDosslog.Text)
        Assert.Equal(exe, g.lblfProcessus1.Text)
        Assert.True(g.CheckBox1.Checked)

        ' The log folder holds no file yet, so a plain delete works. Once both paths are gone,
        ' loading resets them to the empty marker and rewrites the file, keeping T.
        Directory.Delete(DossierLog(f))
        File.Delete(exe)
        Dim h As New frmPpl With {.fGardienIni = f.fGardienIni}
        h.ini()
        Assert.Equal(cheminVide, h.lblDosslog.Text)
        Assert.Equal(cheminVide, h.lblfProcessus1.Text)
        Assert.Equal({cheminVide, cheminVide, cheminVide, cheminVide, "T"}, File.ReadAllLines(f.fGardienIni))
    End Sub

    <Fact>
    Public Sub EffacerDossierLog_SuspendEtSauve()
        Using f As frmPpl = NouveauGardien()
            f.Show()
            f.lblDosslog.Text = DossierLog(f)
            f.Timer2.Start()
            f.btEffacerDossLog.PerformClick()
            Assert.False(f.Timer2.Enabled)
            Assert.Equal(cheminVide, f.lblDosslog.Text)
            Assert.Equal(cheminVide, File.ReadAllLines(f.fGardienIni)(0))
        End Using
    End Sub

    <Fact>
    Public Sub OptionRelance_SauveeAussitot()
        Dim f As frmPpl = NouveauGardien()
        f.CheckBox1.Checked = True
        Assert.Equal("T", File.ReadAllLines(f.fGardienIni)(4))
    End Sub

    <Fact>
    Public Sub Masquer_PuisAgrandir()
        Using f As frmPpl = NouveauGardien()
            f.Show()
            ' Closing only hides the form behind the tray icon, and the Agrandir menu item
            ' reverses both.
            f.Close()
            Assert.False(f.Visible)
            Assert.True(f.NotifyIcon1.Visible)
            f.AgrandirToolStripMenuItem.PerformClick()
            Assert.True(f.Visible)
            Assert.False(f.NotifyIcon1.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ProcessDoublon_DeuxProcessusDeMemeNom()
        Dim f As frmPpl = NouveauGardien()
        Dim exe As String = Programme(f, "doublon.exe")
        ' Each copy of /bin/sleep runs for 30 seconds. ProcessDoublon takes the name without .exe
        ' and is true only while a second process of that name runs.
        Dim premier As Process = Process.Start(exe, "30")
        Dim second As Process = Nothing
        Try
            Assert.False(f.ProcessDoublon("doublon"))
            second = Process.Start(exe, "30")
            Assert.True(f.ProcessDoublon("doublon"))
        Finally
            premier.Kill()
            If second IsNot Nothing Then second.Kill()
        End Try
    End Sub
End Class
