Imports System.IO

''' <summary>
''' The main window and the About box, opened from the shared tray form as a user opens them, and
''' the program started as the start command starts it.
''' </summary>
Public Class WindowTests
    Private ReadOnly Dossier As String = TrayFormTests.Dossier

    <Fact>
    Public Sub Window_edits_and_saves_photos_and_options()
        TrayFormTests.Demarrer("True,10,True", "/photos/a.png", "/photos/b.png")
        WindowsForm1.ouvrirPowerZallpaperToolStripMenuItem.PerformClick()
        Assert.False(WindowsForm1.notifyIcon1.Visible)
        Assert.Equal({"/photos/a.png", "/photos/b.png"}, VistaDialog1.listBox1.Items.Cast(Of String))
        Assert.True(VistaDialog1.changerCheckBox.Checked And VistaDialog1.demarrageCheckBox.Checked)
        Assert.Equal(10D, VistaDialog1.tempsNumericUpDown.Value)
        VistaDialog1.listBox1.SelectedIndex = 0
        VistaDialog1.supprimerButton.PerformClick()
        VistaDialog1.listBox1.Items.Add("/photos/c.png")
        VistaDialog1.tempsNumericUpDown.Value = 3
        VistaDialog1.demarrageCheckBox.Checked = False
        VistaDialog1.okButton.PerformClick()
        Assert.Equal({"/photos/b.png", "/photos/c.png"}, File.ReadAllLines(IO.Path.Combine(Dossier, "files.dat")))
        Assert.Equal({"True", "3", "False"}, File.ReadAllLines(IO.Path.Combine(Dossier, "config.dat")))
        Assert.Null(Microsoft.Win32.Registry.GetValue(TrayFormTests.Cle_Run, "PowerZallpaper", Nothing))
        Assert.Equal(180000, WindowsForm1.timer1.Interval)
        Assert.True(WindowsForm1.notifyIcon1.Visible)
    End Sub

    <Fact>
    Public Sub A_zero_interval_is_refused_and_the_window_shows_one_minute_and_Annuler_saves_nothing()
        Dim Boite = TrayFormTests.Fermer_Modale(Sub() TrayFormTests.Demarrer("False,0,False"))
        Assert.Equal("PowerZallpaper", Boite.Text)
        WindowsForm1.ouvrirPowerZallpaperToolStripMenuItem.PerformClick()
        Assert.Equal(1D, VistaDialog1.tempsNumericUpDown.Value)
        VistaDialog1.demarrageCheckBox.Checked = True
        VistaDialog1.annulerButton.PerformClick()
        Assert.Equal({"False", "0", "False"}, File.ReadAllLines(IO.Path.Combine(Dossier, "config.dat")))
        Assert.Null(Microsoft.Win32.Registry.GetValue(TrayFormTests.Cle_Run, "PowerZallpaper", Nothing))
        Assert.True(WindowsForm1.notifyIcon1.Visible)
    End Sub

    <Fact>
    Public Sub About_box_shows_title_and_version()
        WindowsForm1.ouvrirPowerZallpaperToolStripMenuItem.PerformClick()
        Dim Boite = TrayFormTests.Fermer_Modale(Sub() VistaDialog1.aProposButton.PerformClick())
        VistaDialog1.Close()
        Assert.Same(AboutBox1, Boite)
        Assert.Equal("PowerZallpaper", AboutBox1.labelTitre.Text)
        Assert.Equal("Version " & GetType(WindowsForm1_f).Assembly.GetName().Version.ToString, AboutBox1.labelVersion.Text)
    End Sub

    <Fact>
    Public Sub A_second_copy_ends_itself_while_the_first_runs()
        TrayFormTests.Effacer()
        Dim Premier = Lancer()
        Try
            Dim Attente = Stopwatch.StartNew()
            Do Until File.Exists(IO.Path.Combine(Dossier, "config.dat")) Or Attente.Elapsed.TotalSeconds > 60
                Threading.Thread.Sleep(200)
            Loop
            Dim Second = Lancer()
            Assert.True(Second.WaitForExit(60000))
            Assert.False(Premier.HasExited)
        Finally
            Premier.Kill()
        End Try
    End Sub

    ''' <summary>Starts the built program as the start command does: the launcher named PowerZallpaper, MONO_IOMAP, MONO_REGISTRY_PATH.</summary>
    Private Function Lancer() As Process
        Dim Info As New ProcessStartInfo(IO.Path.Combine(Dossier, "PowerZallpaper"), "PowerZallpaper.exe") With {.UseShellExecute = False, .WorkingDirectory = Dossier}
        Info.EnvironmentVariables("MONO_IOMAP") = "all"
        Info.EnvironmentVariables("MONO_REGISTRY_PATH") = IO.Path.GetFullPath(IO.Path.Combine(Dossier, "../../../../stubs/registry"))
        Return Process.Start(Info)
    End Function
End Class
