Partial Class VistaDialog1_f
    Inherits System.Windows.Forms.Form
    Public WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents label1 As System.Windows.Forms.Label
    Public WithEvents listBox1 As System.Windows.Forms.ListBox
    Public WithEvents ajouterButton As System.Windows.Forms.Button
    Public WithEvents supprimerButton As System.Windows.Forms.Button
    Public WithEvents changerCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents label2 As System.Windows.Forms.Label
    Public WithEvents tempsNumericUpDown As System.Windows.Forms.NumericUpDown
    Public WithEvents demarrageCheckBox As System.Windows.Forms.CheckBox
    Public WithEvents aProposButton As System.Windows.Forms.Button
    Public WithEvents okButton As System.Windows.Forms.Button
    Public WithEvents annulerButton As System.Windows.Forms.Button
    Public WithEvents openFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private Sub InitializeComponent()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.listBox1 = New System.Windows.Forms.ListBox()
        Me.ajouterButton = New System.Windows.Forms.Button()
        Me.supprimerButton = New System.Windows.Forms.Button()
        Me.changerCheckBox = New System.Windows.Forms.CheckBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.tempsNumericUpDown = New System.Windows.Forms.NumericUpDown()
        Me.demarrageCheckBox = New System.Windows.Forms.CheckBox()
        Me.aProposButton = New System.Windows.Forms.Button()
        Me.okButton = New System.Windows.Forms.Button()
        Me.annulerButton = New System.Windows.Forms.Button()
        Me.openFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout
        '
        'pictureBox1
        '
        Me.pictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.pictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'label1
        '
        Me.label1.AutoSize = true
        Me.label1.Location = New System.Drawing.Point(90, 12)
        Me.label1.Text = "Photos utilisées comme fond d'écran :"
        '
        'listBox1
        '
        Me.listBox1.HorizontalScrollbar = true
        Me.listBox1.Location = New System.Drawing.Point(90, 32)
        Me.listBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.listBox1.Size = New System.Drawing.Size(370, 160)
        '
        'ajouterButton
        '
        Me.ajouterButton.Location = New System.Drawing.Point(90, 198)
        Me.ajouterButton.Size = New System.Drawing.Size(110, 23)
        Me.ajouterButton.Text = "Ajouter..."
        '
        'supprimerButton
        '
        Me.supprimerButton.Location = New System.Drawing.Point(206, 198)
        Me.supprimerButton.Size = New System.Drawing.Size(110, 23)
        Me.supprimerButton.Text = "Supprimer"
        '
        'changerCheckBox
        '
        Me.changerCheckBox.AutoSize = true
        Me.changerCheckBox.Location = New System.Drawing.Point(90, 232)
        Me.changerCheckBox.Text = "Changer automatiquement le fond d'écran"
        '
        'label2
        '
        Me.label2.AutoSize = true
        Me.label2.Location = New System.Drawing.Point(90, 262)
        Me.label2.Text = "Changer toutes les (minutes) :"
        '
        'tempsNumericUpDown
        '
        Me.tempsNumericUpDown.Location = New System.Drawing.Point(300, 258)
        Me.tempsNumericUpDown.Maximum = New Decimal(35791)
        Me.tempsNumericUpDown.Minimum = New Decimal(1)
        Me.tempsNumericUpDown.Size = New System.Drawing.Size(70, 20)
        '
        'demarrageCheckBox
        '
        Me.demarrageCheckBox.AutoSize = true
        Me.demarrageCheckBox.Location = New System.Drawing.Point(90, 288)
        Me.demarrageCheckBox.Text = "Démarrer avec Windows"
        '
        'aProposButton
        '
        Me.aProposButton.Location = New System.Drawing.Point(12, 322)
        Me.aProposButton.Size = New System.Drawing.Size(75, 23)
        Me.aProposButton.Text = "À propos"
        '
        'okButton
        '
        Me.okButton.Location = New System.Drawing.Point(304, 322)
        Me.okButton.Size = New System.Drawing.Size(75, 23)
        Me.okButton.Text = "OK"
        '
        'annulerButton
        '
        Me.annulerButton.Location = New System.Drawing.Point(385, 322)
        Me.annulerButton.Size = New System.Drawing.Size(75, 23)
        Me.annulerButton.Text = "Annuler"
        '
        'openFileDialog1
        '
        Me.openFileDialog1.Filter = "Images|*.bmp;*.jpg;*.jpeg;*.png;*.gif|Tous les fichiers|*.*"
        Me.openFileDialog1.Multiselect = true
        Me.openFileDialog1.Title = "Ajouter des photos"
        '
        'VistaDialog1_f
        '
        Me.AcceptButton = Me.okButton
        Me.CancelButton = Me.annulerButton
        Me.ClientSize = New System.Drawing.Size(472, 357)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pictureBox1, Me.label1, Me.listBox1, Me.ajouterButton, Me.supprimerButton, Me.changerCheckBox, Me.label2, Me.tempsNumericUpDown, Me.demarrageCheckBox, Me.aProposButton, Me.okButton, Me.annulerButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.Name = "VistaDialog1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "PowerZallpaper"
        Me.ResumeLayout(false)
        Me.PerformLayout
    End Sub
End Class
