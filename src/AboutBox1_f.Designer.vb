Partial Class AboutBox1_f
    Inherits System.Windows.Forms.Form
    Public WithEvents pictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents labelTitre As System.Windows.Forms.Label
    Public WithEvents labelVersion As System.Windows.Forms.Label
    Public WithEvents labelSociete As System.Windows.Forms.Label
    Public WithEvents okButton As System.Windows.Forms.Button
    Private Sub InitializeComponent()
        Me.pictureBox1 = New System.Windows.Forms.PictureBox()
        Me.labelTitre = New System.Windows.Forms.Label()
        Me.labelVersion = New System.Windows.Forms.Label()
        Me.labelSociete = New System.Windows.Forms.Label()
        Me.okButton = New System.Windows.Forms.Button()
        Me.SuspendLayout
        '
        'pictureBox1
        '
        Me.pictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.pictureBox1.Size = New System.Drawing.Size(120, 120)
        Me.pictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        '
        'labelTitre
        '
        Me.labelTitre.Location = New System.Drawing.Point(144, 12)
        Me.labelTitre.Size = New System.Drawing.Size(220, 20)
        '
        'labelVersion
        '
        Me.labelVersion.Location = New System.Drawing.Point(144, 40)
        Me.labelVersion.Size = New System.Drawing.Size(220, 20)
        '
        'labelSociete
        '
        Me.labelSociete.Location = New System.Drawing.Point(144, 68)
        Me.labelSociete.Size = New System.Drawing.Size(220, 20)
        '
        'okButton
        '
        Me.okButton.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.okButton.Location = New System.Drawing.Point(289, 140)
        Me.okButton.Size = New System.Drawing.Size(75, 23)
        Me.okButton.Text = "OK"
        '
        'AboutBox1_f
        '
        Me.AcceptButton = Me.okButton
        Me.CancelButton = Me.okButton
        Me.ClientSize = New System.Drawing.Size(376, 175)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.pictureBox1, Me.labelTitre, Me.labelVersion, Me.labelSociete, Me.okButton})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "AboutBox1"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.ResumeLayout(false)
    End Sub
End Class
