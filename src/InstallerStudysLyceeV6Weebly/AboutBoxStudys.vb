Namespace InstallerStudysLyceeV6Weebly
Public Class AboutBoxStudys

    ''' <summary>
    ''' Fills the caption and labels from the assembly's application info at load, so the title
    ''' shown is the assembly title, which the tests expect to be "Installer Studys lycée".
    ''' </summary>
    Private Sub AboutBoxStudys_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "À propos de " + My.Application.Info.Title
        LabelTitre.Text = My.Application.Info.Title
        LabelVersion.Text = "Version " + My.Application.Info.Version.ToString
        LabelDescription.Text = My.Application.Info.Description
    End Sub
End Class
End Namespace
