Public Class WindowsForm1_f
    Public Declare Function SystemParametersInfoA Lib "user32" (
    ByVal uAction As Integer,
    ByVal uParam As Integer,
    ByVal lpvParam As String,
    ByVal fuWinIni As Integer) As Integer
    Public Sub New()
        InitializeComponent()
    End Sub
    <STAThread()>
    Public Shared Sub Main()
        System.Windows.Forms.Application.EnableVisualStyles()
        Dim Instance_Trouvee As Boolean
        For Each P As Process In Process.GetProcesses
            If P.ProcessName = "PowerZallpaper" Then
                ' The current process is in the list too. If another instance runs, a second match
                ' is found and this one kills itself. Only exact process names "PowerZallpaper"
                ' count.
                If Instance_Trouvee = True Then Process.GetCurrentProcess.Kill() Else Instance_Trouvee = True
            End If
        Next
        If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\NET Framework Setup\NDP\v3.5", "Version", Nothing) Is Nothing Then
            MessageBox.Show("The .Net Framework 3.5 was not found. PowerZallpaper can't start without it. Please install the .Net Framework 3.5 and try again.", "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Process.Start("http://www.microsoft.com/downloads/details.aspx?FamilyId=333325FD-AE52-4E35-B531-508D977D32A6&displaylang=fr")
            End
        End If
        My.Resources.Culture = Globalization.CultureInfo.InvariantCulture
        ' This must run before any window is created, or Windows Forms throws.
        System.Windows.Forms.Application.SetCompatibleTextRenderingDefault(false)
        For Each a As String In Environment.GetCommandLineArgs
            ' ALL_ARGUMENTS_APPLICATIONS must start as an array, even an empty one, not Nothing,
            ' since its Length is read.
            If a <> Application.ExecutablePath Then ReDim Preserve ALL_ARGUMENTS_APPLICATIONS(ALL_ARGUMENTS_APPLICATIONS.Length) : ALL_ARGUMENTS_APPLICATIONS(ALL_ARGUMENTS_APPLICATIONS.Length - 1) = a
        Next
        System.Windows.Forms.Application.Run(WindowsForm1)
    End Sub

    Public Sub WindowsForm1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Cache le formulaire principal
            Visible = False
            'Vérifie si le fichier 'first' (indiquant le premier démarrage) existe
            Fichier_Existe = My.Computer.FileSystem.FileExists(Application.StartupPath & "\first")
            'Crée le fichier 'first' s'il n'existe pas et affiche l'infobulle
            If Fichier_Existe = False Then My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\first", Nothing, False) : notifyIcon1.ShowBalloonTip(60000)
            'Vérifie si le fichier 'files.dat' existe
            Fichier_Existe = My.Computer.FileSystem.FileExists(Application.StartupPath & "\files.dat")
            'S'il existe, lit le fichier et créer un tableau contenant la liste des photos
            If Fichier_Existe = True Then
                ' Both files are read with the system ANSI code page, so they must be written with
                ' that same encoding.
                Files_Dat = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\files.dat", System.Text.Encoding.Default)
                ' Split receives a String where it expects Char(), so only its first character,
                ' the carriage return, separates items. Every item after the first keeps a leading
                ' line feed, which the TrimStart(vbLf) calls remove.
                Liste_Fichiers = Files_Dat.Split(Environment.NewLine)
            Else
                'Sinon créer fichier 'files.dat'
                My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\files.dat", Nothing, False)
                'La liste est alors celle du fichier vide : une seule ligne, vide
                Liste_Fichiers = New Object() {""}
            End If
            'Boucle de vérification du fichier 'config.dat'
            Do
                'Vérifie si le fichier 'config.dat' existe
                Fichier_Existe = My.Computer.FileSystem.FileExists(Application.StartupPath & "\config.dat")
                'S'il existe, lit le fichier et créer un tableau contenant la liste des options
                If Fichier_Existe = True Then
                    ' After defaults are written, the loop runs again and reads them back. It
                    ' leaves only once config.dat has been read, and the Run key is written only
                    ' when the file was missing.
                    Config_Dat = My.Computer.FileSystem.ReadAllText(Application.StartupPath & "\config.dat", System.Text.Encoding.Default)
                    Liste_Options = Config_Dat.Split(Environment.NewLine)
                    Exit Do
                Else
                    'Sinon créer fichier 'config.dat' et le remplir avec les options par défaut
                    My.Computer.FileSystem.WriteAllText(Application.StartupPath & "\config.dat", "True" & Environment.NewLine & "10" & Environment.NewLine & "True", False)
                    'Ajouter le programme dans la base de registres pour qu'il démarre automatiquement à l'ouverture
                    My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run", "PowerZallpaper", Application.StartupPath & "\PowerZallpaper.exe")
                End If
            Loop
            'On met les infos du tableau contenant la liste des options dans les bonnes variables
            Option_Changer_Automatiquement = Liste_Options(0)
            ' The file holds minutes and the Timer wants milliseconds: the default "10" gives
            ' 600000. A value of 0 or below is refused by the Timer and ends in the Catch.
            Option_Temps = Liste_Options(1)
            Option_Demarrage_Automatique = Liste_Options(2)
            'On retire le caractère pourri \n au début
            Option_Changer_Automatiquement = Option_Changer_Automatiquement.TrimStart(vbLf)
            Option_Temps = Option_Temps.TrimStart(vbLf)
            Option_Demarrage_Automatique = Option_Demarrage_Automatique.TrimStart(vbLf)
            'On change l'intervalle du Timer en fonction de la valeur dans le fichier 'config.dat'
            timer1.Interval = Option_Temps * 60000
            'Si l'option 'Changer Automatiquement' est cochée, lancer le Timer
            If Option_Changer_Automatiquement = True Then timer1.Start()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub notifyIcon1_DoubleClick(sender As Object, e As EventArgs) Handles notifyIcon1.DoubleClick
        Try
            'Ouvre la fenetre principale à un double clic
            ouvrirPowerZallpaperToolStripMenuItem_Click(Nothing, Nothing)
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub quitterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles quitterToolStripMenuItem.Click
        Try
            'Ferme le programme
            notifyIcon1.Visible = False
            ' The icon was hidden first so it does not stay in the tray after exit.
            Application.Exit()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub aideToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles aideToolStripMenuItem.Click
        Try
            'Vérifie si le fichier 'index.html' existe et l'ouvre
            Fichier_Existe = My.Computer.FileSystem.FileExists(Application.StartupPath & "\index.html")
            If Fichier_Existe = True Then
                Process.Start(Application.StartupPath & "\index.html")
            Else : MessageBox.Show("Impossible de trouver le fichier '" & Application.StartupPath & "\index.html' sur votre ordinateur. Veuillez réinstaller PowerZallpaper.", "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub ouvrirPowerZallpaperToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ouvrirPowerZallpaperToolStripMenuItem.Click
        Try
            'Affiche le formulaire principal
            notifyIcon1.Visible = False
            VistaDialog1 = New VistaDialog1_f
            VistaDialog1.Show()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' The designer enables this timer, so it ticks even when Load never calls Start. That is why
    ''' the tick checks the option again before changing anything.
    ''' </summary>
    Public Sub timer1_Tick(sender As Object, e As EventArgs) Handles timer1.Tick
        Try
            'Boucle principale
            'Vérifie si l'option 'Changer Automatiquement' est cochée
            If Option_Changer_Automatiquement = True Then
                'Génère un nombre aléatoire compris entre 0 et le nombre de fichiers (-1)
                Randomize() : Nbr_Aleatoire = Int((Liste_Fichiers.Length - 1) * Rnd())
                'Définie l'image de fond à utilisée
                Nom_Fichier = Liste_Fichiers(Nbr_Aleatoire) : Nom_Fichier = Nom_Fichier.TrimStart(vbLf)
                'Vérifie si le fichier existe avant de changer le fond d'écran
                Fichier_Existe = My.Computer.FileSystem.FileExists(Nom_Fichier)
                ' Listed paths that no longer exist are skipped. That tick then leaves the
                ' wallpaper unchanged.
                If Fichier_Existe = True Then
                    'Change le fond d'écran
                    SystemParametersInfoA(20, 0, Nom_Fichier, 1)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
