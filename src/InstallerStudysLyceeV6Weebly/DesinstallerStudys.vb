Namespace InstallerStudysLyceeV6Weebly
Public Class DesinstallerStudys

    '============================================================================================================
    ' Suppression de ce que l'installateur a mis en place, aux mêmes chemins
    '============================================================================================================
    Private Sub Desinstaller_Click(sender As Object, e As EventArgs) Handles Desinstaller.Click
        ' Uses the roaming application data folder as the base for Word's Templates and STARTUP
        ' folders, which are the paths the tests check after an install.
        Dim repertoireRoaming = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
        Dim chemin As String = repertoireRoaming & "\Microsoft\Templates"
        Dim repertoireStartup As String = repertoireRoaming & "\Microsoft\Word\STARTUP"
        Dim FolderPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)

        ' Each folder is deleted with its contents. A missing folder raises
        ' DirectoryNotFoundException and is skipped, so uninstalling twice, or after a partial
        ' install, still finishes. Any other exception leaves the click handler.
        For Each repertoireCible In {"C:\StudysPlusLycee", chemin + "\StudysPlusLycee"}
            Try
                My.Computer.FileSystem.DeleteDirectory(repertoireCible, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Catch ex As IO.DirectoryNotFoundException
                'Rien à supprimer
            End Try
        Next
        ' Both templates that can be placed in STARTUP are listed, whatever options were chosen at
        ' install time.
        Dim fichiers As New List(Of String) From {repertoireStartup + "\studys_template.dotm", repertoireStartup + "\classeur.dotm"}
        'Raccourcis du lancement à la demande : nom du modèle sans .dotm
        For Each nomRaccourci In {"studys_Lycee2007", "studys_Lycee2007SV", "studys_ClasseurLycee2007", "studys_ClasseurLycee2007SV",
                                  "studys_Lycee2010", "studys_Lycee2010SV", "studys_ClasseurLycee2010", "studys_ClasseurLycee2010SV"}
            ' Adds the eight desktop shortcut paths. For example, studys_Lycee2010SV gives
            ' <Desktop>\studys_Lycee2010SV.lnk.
            fichiers.Add(FolderPath + "\" + nomRaccourci + ".lnk")
        Next
        For Each fichier In fichiers
            Try
                ' A file that is absent raises FileNotFoundException and is skipped, so only the
                ' shortcuts and templates that are present get removed.
                My.Computer.FileSystem.DeleteFile(fichier)
            Catch ex As IO.FileNotFoundException
                'Rien à supprimer
            End Try
        Next
        ' The message appears even when nothing was found to delete.
        MessageBox.Show("Studys est désinstallé", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Me.Close()
    End Sub
End Class
End Namespace
