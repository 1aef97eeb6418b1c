Partial Class WindowsForm1_f
    Inherits System.Windows.Forms.Form
    Public WithEvents notifyIcon1 As System.Windows.Forms.NotifyIcon
    Public WithEvents contextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Public WithEvents ouvrirPowerZallpaperToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents toolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents quitterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents timer1 As System.Windows.Forms.Timer
    Public WithEvents aideToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents components As System.ComponentModel.IContainer
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WindowsForm1_f))
        Me.notifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.contextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ouvrirPowerZallpaperToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.quitterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.aideToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.contextMenuStrip1.SuspendLayout
        Me.SuspendLayout
        '
        'notifyIcon1
        '
        Me.notifyIcon1.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.notifyIcon1.BalloonTipText = "PowerZallpaper a démarré pour la première fois. Pour commencer, utilisez cette ic"& _ 
            "ône."
        Me.notifyIcon1.BalloonTipTitle = "PowerZallpaper"
        Me.notifyIcon1.ContextMenuStrip = Me.contextMenuStrip1
        Me.notifyIcon1.Icon = CType(resources.GetObject("notifyIcon1.Icon"),System.Drawing.Icon)
        Me.notifyIcon1.Text = "PowerZallpaper"
        Me.notifyIcon1.Visible = true
        '
        'contextMenuStrip1
        '
        Me.contextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ouvrirPowerZallpaperToolStripMenuItem, Me.aideToolStripMenuItem, Me.toolStripSeparator1, Me.quitterToolStripMenuItem})
        Me.contextMenuStrip1.Name = "contextMenuStrip1"
        Me.contextMenuStrip1.Size = New System.Drawing.Size(193, 98)
        '
        'ouvrirPowerZallpaperToolStripMenuItem
        '
        Me.ouvrirPowerZallpaperToolStripMenuItem.Name = "ouvrirPowerZallpaperToolStripMenuItem"
        Me.ouvrirPowerZallpaperToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.ouvrirPowerZallpaperToolStripMenuItem.Text = "Ouvrir PowerZallpaper"
        Me.ouvrirPowerZallpaperToolStripMenuItem.ToolTipText = "Ouvrir PowerZallpaper"
        '
        'toolStripSeparator1
        '
        Me.toolStripSeparator1.Name = "toolStripSeparator1"
        Me.toolStripSeparator1.Size = New System.Drawing.Size(189, 6)
        '
        'quitterToolStripMenuItem
        '
        Me.quitterToolStripMenuItem.Name = "quitterToolStripMenuItem"
        Me.quitterToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.quitterToolStripMenuItem.Text = "Quitter"
        Me.quitterToolStripMenuItem.ToolTipText = "Quitter PowerZallpaper"
        '
        'timer1
        '
        Me.timer1.Enabled = true
        Me.timer1.Interval = 1000000
        '
        'aideToolStripMenuItem
        '
        Me.aideToolStripMenuItem.Name = "aideToolStripMenuItem"
        Me.aideToolStripMenuItem.Size = New System.Drawing.Size(192, 22)
        Me.aideToolStripMenuItem.Text = "Aide"
        Me.aideToolStripMenuItem.ToolTipText = "Ouvrir l'aide"
        '
        'WindowsForm1_f
        '
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.ControlBox = false
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "WindowsForm1"
        Me.Opacity = 0
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.contextMenuStrip1.ResumeLayout(false)
        Me.ResumeLayout(false)
    End Sub
End Class
