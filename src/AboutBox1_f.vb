Public Class AboutBox1_f
    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            'Affiche les informations de l'assembly et l'image de présentation
            Text = "À propos de " & My.Application.Info.Title
            labelTitre.Text = My.Application.Info.ProductName
            labelVersion.Text = "Version " & My.Application.Info.Version.ToString
            labelSociete.Text = My.Application.Info.CompanyName
            pictureBox1.Image = PZ_Splash
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub okButton_Click(sender As Object, e As EventArgs) Handles okButton.Click
        Try
            'Ferme la boîte 'À propos'
            Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "PowerZallpaper", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
End Class
