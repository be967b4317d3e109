' Button1 shows InstallerStudysLyceeV6Weebly without blocking, while Button2 opens
' DesinstallerStudys modally.
Namespace InstallerStudysLyceeV6Weebly
Public Class Installer_Desinstaller

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        InstallerStudysLyceeV6Weebly.Show()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        ' ShowDialog blocks until the dialog closes.
        DesinstallerStudys.ShowDialog()
    End Sub
End Class
End Namespace
