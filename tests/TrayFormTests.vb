Imports System.IO

''' <summary>
''' The tray form, as the program joins it: the shared WindowsForm1 and the files beside the program.
''' </summary>
Public Class TrayFormTests
    Friend Shared ReadOnly Dossier As String = Application.StartupPath
    Friend Const Cle_Run As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"

    ''' <summary>Removes the options and photos files beside the program and its Run value.</summary>
    Friend Shared Sub Effacer()
        For Each Nom In {"files.dat", "config.dat"}
            File.Delete(IO.Path.Combine(Dossier, Nom))
        Next
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").DeleteValue("PowerZallpaper", False)
    End Sub

    ''' <summary>Writes config.dat and files.dat as the program reads them, then runs the tray form's Load.</summary>
    Friend Shared Sub Demarrer(Config As String, ParamArray Photos() As String)
        Effacer()
        File.WriteAllText(IO.Path.Combine(Dossier, "config.dat"), Config.Replace(",", Environment.NewLine))
        File.WriteAllText(IO.Path.Combine(Dossier, "files.dat"), String.Concat(Photos.Select(Function(p) p & Environment.NewLine)))
        WindowsForm1.WindowsForm1_Load(Nothing, Nothing)
    End Sub

    ''' <summary>Runs action, closing from a Timer the first modal window it opens; returns that window.</summary>
    Friend Shared Function Fermer_Modale(action As Action) As Form
        Dim Modale As Form = Nothing
        Dim Minuterie As New Timer With {.Interval = 200}
        AddHandler Minuterie.Tick, Sub()
                                       For Each f As Form In Application.OpenForms
                                           If f.Modal Then Modale = f : Minuterie.Stop() : f.Close() : Exit For
                                       Next
                                   End Sub
        Minuterie.Start() : action() : Minuterie.Dispose()
        Return Modale
    End Function

    <Fact>
    Public Sub First_start_writes_defaults_and_Run_value()
        Effacer()
        File.Delete(IO.Path.Combine(Dossier, "first"))
        ' As a new process has it, before any list is read.
        Liste_Fichiers = New Object() {}
        WindowsForm1.WindowsForm1_Load(Nothing, Nothing)
        ' Hiding the icon closes the first-start balloon here, not in a finalizer that would hang.
        WindowsForm1.notifyIcon1.Visible = False
        Assert.True(File.Exists(IO.Path.Combine(Dossier, "first")))
        Assert.Equal("", File.ReadAllText(IO.Path.Combine(Dossier, "files.dat")))
        Assert.Equal({"True", "10", "True"}, File.ReadAllLines(IO.Path.Combine(Dossier, "config.dat")))
        Assert.Equal(IO.Path.Combine(Dossier, "PowerZallpaper.exe"), Microsoft.Win32.Registry.GetValue(Cle_Run, "PowerZallpaper", Nothing).Replace("\", "/"))
        Assert.Equal(600000, WindowsForm1.timer1.Interval)
        ' With no photo listed yet, a tick changes nothing and shows no error box.
        Assert.Null(Fermer_Modale(Sub() WindowsForm1.timer1_Tick(Nothing, Nothing)))
    End Sub

    <Fact>
    Public Sub Later_start_reads_config_and_files()
        Demarrer("False,5,False", "/photos/a.png", "/photos/b.png")
        Assert.Equal({"False", "5", "False"}, {Option_Changer_Automatiquement, Option_Temps, Option_Demarrage_Automatique})
        Assert.Equal(300000, WindowsForm1.timer1.Interval)
        Assert.Equal({"/photos/a.png", "/photos/b.png", ""}, Liste_Fichiers.Select(Function(f) f.TrimStart(vbLf)))
        Assert.Null(Microsoft.Win32.Registry.GetValue(Cle_Run, "PowerZallpaper", Nothing))
    End Sub

    <Fact>
    Public Sub Tick_sets_one_of_the_listed_photos()
        Dim Photos As String() = {IO.Path.Combine(Dossier, "a.png"), IO.Path.Combine(Dossier, "b.png")}
        For Each p In Photos : File.WriteAllText(p, "") : Next
        Dim Fond = IO.Path.Combine(Dossier, "wallpaper")
        Environment.SetEnvironmentVariable("DESKTOP_WALLPAPER", Fond)
        File.Delete(Fond)
        Demarrer("True,10,True", Photos)
        WindowsForm1.timer1_Tick(Nothing, Nothing)
        Assert.Contains(File.ReadAllText(Fond), Photos)
    End Sub

    <Fact>
    Public Sub Tick_changes_nothing_when_off_or_when_the_photo_is_gone()
        Dim Photo = IO.Path.Combine(Dossier, "a.png")
        File.WriteAllText(Photo, "")
        Dim Fond = IO.Path.Combine(Dossier, "wallpaper")
        Environment.SetEnvironmentVariable("DESKTOP_WALLPAPER", Fond)
        File.Delete(Fond)
        Demarrer("False,10,True", Photo)
        WindowsForm1.timer1_Tick(Nothing, Nothing)
        Demarrer("True,10,True", IO.Path.Combine(Dossier, "disparue.png"))
        WindowsForm1.timer1_Tick(Nothing, Nothing)
        Assert.False(File.Exists(Fond))
    End Sub

    <Fact>
    Public Sub Aide_without_index_html_asks_to_reinstall()
        Dim Aide = IO.Path.Combine(Dossier, "index.html")
        File.Move(Aide, Aide & ".bak")
        Try
            Dim Boite = Fermer_Modale(Sub() WindowsForm1.aideToolStripMenuItem.PerformClick())
            Dim Texte = Boite.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(Boite)
            Assert.StartsWith("Impossible de trouver le fichier '" & Dossier, Texte)
            Assert.EndsWith("Veuillez réinstaller PowerZallpaper.", Texte)
        Finally
            File.Move(Aide & ".bak", Aide)
        End Try
    End Sub

    <Fact>
    Public Sub Quitter_hides_the_tray_icon()
        WindowsForm1.quitterToolStripMenuItem.PerformClick()
        ' Application.Exit leaves a quit message that would end the next modal loop: take it off the queue.
        Application.DoEvents()
        Assert.False(WindowsForm1.notifyIcon1.Visible)
        WindowsForm1.notifyIcon1.Visible = True
    End Sub
End Class
