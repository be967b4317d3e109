Imports System.IO
Imports System.Net
Imports System.IO.Compression

Namespace InstallerStudysLyceeV6Weebly
Public Class InstallerStudysLyceeV6Weebly
    'Indique si en téléchargement; le fichier est telechargé
    Dim fichierTelecharge As Boolean
    'Indique si l'opération de téléchargement est achevée
    Dim fileCompleted As Boolean

    '============================================================================================================
    ' Installation de la version sélectionnée, en fonction du type de lancement et du type de recherche
    '============================================================================================================
    Private Sub Installer_Click(sender As Object, e As EventArgs) Handles Installer.Click
        Dim repertoireCourant, repertoireCible As String, repertoireInstallationModele As String, repertoireModele As String
        Dim repertoireExtractionArchive As String, repertoireTemp, classeurOuStudys As String, nomFichierModele As String
        Dim fichierModele As String, modeleZippe, repertoireRacine, cheminModeleZippe As String
        Dim fichierZippe, ModeleInstallationStudysZippe, nomModuleInstallationStudysZippe, adresseInternet As String
        Dim repertoireStartup As String, cheminAbsoluModule, cheminAbsoluStudys As String

        FolderBrowserDialog1 = New FolderBrowserDialog

        'Répertoires de téléchargement des archives et de leur extraction
        'Répertoire du projet
        repertoireCourant = Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.GetName.CodeBase)
        repertoireRacine = Mid(repertoireCourant, repertoireCourant.IndexOf("\") + 2, Len(repertoireCourant))
        'Répertoire dans lequel les archives sont téléchargées et extraites
        repertoireTemp = repertoireRacine + "\Temp"
        ' modeleZippe stays empty unless a local folder is chosen; the final cleanup passes it to
        ' supprimerRepertoire, which ignores an empty path, so in download mode only Temp is
        ' removed.
        modeleZippe = ""

        'Vider le dossier temp
        If My.Computer.FileSystem.DirectoryExists(repertoireTemp) = True Then
            ' The Temp folder is wiped and recreated on every click so that a previous archive or
            ' extraction cannot be mixed into this installation.
            My.Computer.FileSystem.DeleteDirectory(repertoireTemp, FileIO.DeleteDirectoryOption.DeleteAllContents)
        End If
        'créer le répertoire temp
        My.Computer.FileSystem.CreateDirectory(repertoireTemp)

        'Gestion du classeur
        'Maccès : C:\Users\utilisateur\Library\Group Containers\UBF8T346G9.Office\User Content\Templates
        'Win7 ?? C:\Users\utilisateur\AppData\Roaming\Microsoft\Templates
        Dim repertoireRoaming = System.Environment.GetFolderPath(System.Environment.SpecialFolder.ApplicationData)
        ' The Templates folder only receives the StudysPlusLycee support folder for the non-2007
        ' default install, while the STARTUP folder receives the templates Word loads at launch.
        Dim chemin As String = repertoireRoaming & "\Microsoft\Templates"
        repertoireStartup = repertoireRoaming & "\Microsoft\Word\STARTUP"

        'répertoire de téléchargement de l'archive et de son extraction
        nomFichierModele = ""
        'building name of the archive file for download
        classeurOuStudys = ""
        ' The checked options select a pair: the archive and folder name used for download,
        ' extraction and copying, and the template file inside that folder. If no Word version is
        ' checked, both stay empty and the later paths are built from empty names.
        If ClasseurSeul.Checked = True Then
            ' Installing the workbook alone always uses the unattended mode, so the folder prompt
            ' below is skipped and the template goes to STARTUP.
            Demande.Checked = False
            Automatique.Checked = True
            If Word2007.Checked = True Then
                classeurOuStudys = "classeur2007"
                nomFichierModele = "classeur_2007.dotm"
            End If
            If Word2010.Checked = True Then
                classeurOuStudys = "classeur"
                nomFichierModele = "classeur.dotm"
            End If
        Else
            ' Within one Word version the checks run in sequence, so if several options were
            ' checked the last matching one wins; for example, Word2010 with SVOui2 gives the
            ' archive studys_lycee2010sv2.zip and the template studys_Lycee2010SV.dotm.
            If Word2007.Checked = True Then
                If SVNon.Checked = True Then
                    classeurOuStudys = "studys_lycee2007"
                    nomFichierModele = "studys_Lycee2007.dotm"
                End If
                If SVOui2.Checked = True Then
                    classeurOuStudys = "studys_lycee2007sv2"
                    nomFichierModele = "studys_Lycee2007SV.dotm"
                End If
                If ClasseurSVNon.Checked = True Then
                    classeurOuStudys = "classeur_lycee2007"
                    nomFichierModele = "studys_ClasseurLycee2007.dotm"
                End If
                If ClasseurSVOui.Checked = True Then
                    classeurOuStudys = "classeur_lyceesv2007"
                    nomFichierModele = "studys_ClasseurLycee2007SV.dotm"
                End If
            End If
            If Word2010.Checked = True Then
                If SVNon.Checked = True Then
                    classeurOuStudys = "studys_lycee2010"
                    nomFichierModele = "studys_Lycee2010.dotm"
                End If
                If SVOui2.Checked = True Then
                    classeurOuStudys = "studys_lycee2010sv2"
                    nomFichierModele = "studys_Lycee2010SV.dotm"
                End If
                If ClasseurSVNon.Checked = True Then
                    classeurOuStudys = "classeur_lycee2010"
                    nomFichierModele = "studys_ClasseurLycee2010.dotm"
                End If
                If ClasseurSVOui.Checked = True Then
                    classeurOuStudys = "classeur_lyceesv2010"
                    nomFichierModele = "studys_ClasseurLycee2010SV.dotm"
                End If
            End If
        End If

            ' In local mode, the chosen folder must already contain classeurOuStudys.zip; the
            ' extraction happens inside that folder, and modeleZippe records the extracted
            ' subfolder so it is removed at the end.
            If RechercheLocale.Checked = True Then
                'Choix d'un fichier local
                FolderBrowserDialog1.Description = "Indiquer le dossier où se trouve le modèle à installer"
                FolderBrowserDialog1.ShowNewFolderButton = False

                If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                    repertoireExtractionArchive = FolderBrowserDialog1.SelectedPath
                    modeleZippe = repertoireExtractionArchive + "\" + classeurOuStudys
                Else
                    ' Cancelling the folder choice stops the installation before anything outside
                    ' Temp has been touched.
                    supprimerRepertoire(repertoireTemp)
                    MessageBox.Show("Arrêt de l'installation", "Information", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Exit Sub
                End If
            Else
                'Choix : téléchargement
                adresseInternet = "http://www.studys-lycee.example/uploads/"
                ' The download URL and the local file share the archive name, so Temp\<name>.zip
                ' is the same path the extraction step reads in download mode.
                fichierZippe = adresseInternet + classeurOuStudys + ".zip"
                cheminModeleZippe = repertoireTemp + "\" + classeurOuStudys + ".zip"
                ' download blocks until the transfer ends and returns False on any failure, in
                ' which case Temp is removed and nothing is installed.
                If download(fichierZippe, cheminModeleZippe) = False Then
                    supprimerRepertoire(repertoireTemp)
                    Exit Sub
                End If
                DialogMessage2.ShowDialog()
                ProgressBar1.Value = 0
                ' From here on, both modes read the archive from repertoireExtractionArchive and
                ' find its contents in the subfolder named classeurOuStudys.
                repertoireExtractionArchive = repertoireTemp

            End If


       ' ZipFile.ExtractToDirectory throws if an extracted file already exists, so a folder left
       ' by an earlier local installation is deleted first.
       If My.Computer.FileSystem.DirectoryExists(repertoireExtractionArchive + "\" + classeurOuStudys) = True Then
            'supprimerrepertoire
            supprimerRepertoire(repertoireExtractionArchive + "\" + classeurOuStudys)
        End If

        'décompresser le contenu de l'archive dans le répertoire temp :  répertoireTemp\Studys_Lycee
        Try
            ' The archive is expected to hold a top-level folder named like the archive,
            ' containing the template file and a StudysPlusLycee folder; the copy steps below rely
            ' on that layout.
            ZipFile.ExtractToDirectory(repertoireExtractionArchive + "\" + classeurOuStudys + ".zip", repertoireExtractionArchive)
        Catch ex As Exception
            MessageBox.Show("Erreur lors de l'extraction de l'archive .zip : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            supprimerRepertoire(repertoireTemp)
            Exit Sub
        End Try

        'Determiner si le répertoire d'installation est choisi par l'utilisateur
        If Demande.Checked = True Then
            'Indiquer le dossier où il faut installer Studys
            FolderBrowserDialog1.Description = "Indiquer le dossier où il faut installer le modèle"
            ' The user may create the destination folder here, unlike the source prompt, which
            ' only browses existing folders.
            FolderBrowserDialog1.ShowNewFolderButton = True
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                repertoireInstallationModele = FolderBrowserDialog1.SelectedPath
                ' For Word 2007 the support folder is always C:\StudysPlusLycee, whatever folder
                ' was chosen; only the template goes to the chosen folder.
                If Word2007.Checked = True Then
                    repertoireCible = "C:\StudysPlusLycee"
                Else
                    repertoireCible = repertoireInstallationModele + "\StudysPlusLycee"
                End If
                repertoireModele = repertoireInstallationModele
            Else
                supprimerRepertoire(repertoireTemp)
                Exit Sub
            End If
        Else
            'Installation par défaut, sans intéraction
            repertoireModele = repertoireStartup

            If Word2007.Checked = True Then
                repertoireCible = "C:\StudysPlusLycee"
            Else
                repertoireCible = chemin + "\StudysPlusLycee"
            End If
        End If

        ' Each inner failure shows a message, removes Temp and leaves the Sub; an Exit Try jumps
        ' past the remaining steps to the success dialog and cleanup.
        Try
            ' Workbook-only installation copies the template under the fixed name classeur.dotm,
            ' whatever the Word version, and skips the support folder and the desktop shortcut.
            If ClasseurSeul.Checked = True Then
                cheminAbsoluModule = repertoireModele + "\classeur.dotm"
                Try
                    If My.Computer.FileSystem.FileExists(cheminAbsoluModule) = True Then
                        ' Deleting the old file first is needed because CopyFile without the
                        ' overwrite flag throws when the target exists.
                        My.Computer.FileSystem.DeleteFile(cheminAbsoluModule)
                    End If
                    ModeleInstallationStudysZippe = repertoireExtractionArchive + "\" + classeurOuStudys + "\" + nomFichierModele
                    My.Computer.FileSystem.CopyFile(ModeleInstallationStudysZippe, cheminAbsoluModule)
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    supprimerRepertoire(repertoireTemp)
                    Exit Sub
                End Try
                Exit Try
            End If
            ' The support folder is replaced as a whole, so files from a previous version do not
            ' remain next to the new ones.
            If My.Computer.FileSystem.DirectoryExists(repertoireCible) = True Then
                'supprimerrepertoire
                My.Computer.FileSystem.DeleteDirectory(repertoireCible, FileIO.DeleteDirectoryOption.DeleteAllContents)
            End If
            'creer le repertoire cible - créer C:\StudysPlusLycee
            'puis copier le contenu de C:\Studys_Lycee\StudysPlusLycee dans C:/StudysPlusLycee
            My.Computer.FileSystem.CreateDirectory(repertoireCible)
            ' Copying with overwrite set to True lets files replace those already in the freshly
            ' created target folder.
            My.Computer.FileSystem.CopyDirectory(repertoireExtractionArchive + "\" + classeurOuStudys + "\StudysPlusLycee", repertoireCible, True)

            'gérer le template studys pour lancement au demarrage
            If Automatique.Checked = True Then
                'supprimer le précédent studys_template
                cheminAbsoluStudys = repertoireModele + "\studys_template.dotm"
                ' In automatic mode the template is installed into STARTUP under the fixed name
                ' studys_template.dotm, so a new installation replaces the previously loaded one
                ' instead of adding a second add-in.
                Try
                    If My.Computer.FileSystem.FileExists(cheminAbsoluStudys) = True Then
                        My.Computer.FileSystem.DeleteFile(cheminAbsoluStudys)
                    End If
                    ModeleInstallationStudysZippe = repertoireExtractionArchive + "\" + classeurOuStudys + "\" + nomFichierModele
                    My.Computer.FileSystem.CopyFile(ModeleInstallationStudysZippe, cheminAbsoluStudys)
                Catch ex As Exception
                    MessageBox.Show("Erreur lors de l'installation du modèle : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    supprimerRepertoire(repertoireTemp)
                    Exit Sub
                End Try
                ' The automatic path ends here, so the copy under the template's own name and the
                ' desktop shortcut below only happen when the user chose the install folder.
                Exit Try
            End If

            ' This step is reached only in the prompted mode, where repertoireModele is the folder
            ' chosen by the user.
            Try
                'Copier le modèle Studys dans le répertoire cible
                fichierModele = repertoireModele + "\" + nomFichierModele
                nomModuleInstallationStudysZippe = repertoireExtractionArchive + "\" + classeurOuStudys + "\" + nomFichierModele
                ' The overwrite flag is True here, so a template left from an earlier install in
                ' the chosen folder is replaced.
                My.Computer.FileSystem.CopyFile(nomModuleInstallationStudysZippe, fichierModele, True)

                'Créer le raccourci sur le bureau pour lancer Studys
                'Instancier le raccourci
                Dim MonRaccourci As IWshRuntimeLibrary.IWshShortcut
                ' The shortcut is created through the Windows Script Host COM library;
                ' CreateShortcut only prepares the object, and nothing is written until Save.
                Dim sh As IWshRuntimeLibrary.IWshShell_Class = New IWshRuntimeLibrary.IWshShell_Class
                Dim FolderPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.DesktopDirectory)
                'Studys seul modele
                Dim nomRaccourci As String = nomFichierModele.Substring(0, nomFichierModele.Length - 5)
                MonRaccourci = sh.CreateShortcut(FolderPath + "\" + nomRaccourci + ".lnk")
                'définir la cible : répertoire/fichier que le raccourci doit ouvrir
                MonRaccourci.TargetPath = repertoireModele + "\" + nomFichierModele
                MonRaccourci.Save()
            Catch ex As Exception
                MessageBox.Show("Erreur lors de l'installation du modèle : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                supprimerRepertoire(repertoireTemp)
                Exit Sub
            End Try

        Catch ex As Exception
            ' Errors that escape the inner handlers, such as from replacing or copying the support
            ' folder, end here with a message and leave the Sub.
            MsgBox("Erreur " + ex.Message)
            Exit Sub
        End Try

        ' The confirmation dialog is shown before cleanup, on each path that reaches the end,
        ' including both Exit Try exits.
        DialogMessage3.ShowDialog()
        supprimerRepertoire(repertoireTemp)
        supprimerRepertoire(modeleZippe)
    End Sub
    
    ''' <summary>
    ''' Removes a folder and all its contents; an empty path or a folder that does not exist does
    ''' nothing, and a deletion error is shown to the user instead of being thrown to the caller.
    ''' </summary>
    Private Sub supprimerRepertoire(chemin As String)
        If chemin <> "" Then
            Try
                If My.Computer.FileSystem.DirectoryExists(chemin) = True Then
                    'supprimer le contenu du dossier temp
                    My.Computer.FileSystem.DeleteDirectory(chemin, FileIO.DeleteDirectoryOption.DeleteAllContents)
                End If
            Catch ex As Exception
                MessageBox.Show("Erreur : " + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End Try
        End If
    End Sub

    '============================================================================================================
    ' Fermeture l'installateur
    '============================================================================================================
    Private Sub Fermer_Click(sender As Object, e As EventArgs) Handles Fermer.Click
        ' Closing the form ends the installer.
        Me.Close()
    End Sub

    '============================================================================================================
    ' Gestion des téléchargements
    '============================================================================================================
    Private Function download(adresse As String, depot As String) As Boolean
        ' Starts an asynchronous download, then waits for it in a loop on the form's thread; the
        ' two event handlers below report progress and set the flags this function reads to build
        ' its result.
        Dim telechargeur As WebClient = New WebClient
        Try
            ' On indique d'exécuter les méthodes qui gèrent la progression et la fin via 
            ' DownloadProgressChanged et DownloadFileCompleted
            fichierTelecharge = False
            ' Both flags are reset before each download so a result left from a previous call
            ' cannot end the wait loop early.
            fileCompleted = False
            AddHandler telechargeur.DownloadProgressChanged, AddressOf downloadFile_ProgressChanged
            AddHandler telechargeur.DownloadFileCompleted, AddressOf downloadFile_Completed
            ' Lance le téléchargement du fichier
            telechargeur.DownloadFileAsync(New Uri(adresse), depot)
            'Tant que le fichier est en cours de téléchargement ...
            While fileCompleted = False
                ' DoEvents keeps the window painted and lets the WebClient progress and completion
                ' events be processed; without it, fileCompleted would never change and the loop
                ' would not end.
                Application.DoEvents()
            End While
            'Si le téléchargement a échoué 
            If fichierTelecharge = False Then
                ' fichierTelecharge is True only when the completion handler saw no error, so any
                ' failed transfer makes the function return False.
                supprimerRepertoire(depot)
                download = False
            Else
                download = True
            End If
            'on libère et on teste le résultat du téléchargement
            telechargeur.Dispose()
            telechargeur = Nothing
        Catch ex As Exception
            ' Errors raised while starting the download, such as an invalid URI, land here; the
            ' progress bar is reset and the function returns False.
            MessageBox.Show("Une erreur est survenue lors du téléchargement" + vbCrLf + ex.Message, "Erreur", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            supprimerRepertoire(depot)
            download = False
            ProgressBar1.Value = 0
            telechargeur.Dispose()
            telechargeur = Nothing
        End Try

    End Function
    Private Sub downloadFile_ProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs)
        Try
            ' ProgressPercentage runs from 0 to 100, matching the progress bar range used for the
            ' download display.
            ProgressBar1.Value = e.ProgressPercentage

        Catch ex As Exception
            ' A failure to update the bar only shows a short message and does not stop the
            ' download.
            MsgBox("progresschanged")
        End Try
    End Sub
    ''' <summary>
    ''' Runs once when the transfer ends, whether it succeeded or failed.
    ''' </summary>
    Private Sub downloadFile_Completed(sender As Object, e As System.ComponentModel.AsyncCompletedEventArgs)
        ' fileCompleted is set in both branches so the wait loop in download always ends, while
        ' fichierTelecharge records whether the file actually arrived.
        If e.Error IsNot Nothing Then
            MsgBox("Impossible de télécharger le fichier")
            fichierTelecharge = False
            fileCompleted = True
            Exit Sub
        Else
            fichierTelecharge = True
            fileCompleted = True
        End If
    End Sub

    '============================================================================================================
    ' Aide
    '============================================================================================================
    Private Sub Aide1_Click(sender As Object, e As EventArgs) Handles Aide1.Click
        ' Each help button opens its own modal dialog and returns once that dialog is closed.
        DialogAide1.ShowDialog()
    End Sub

    Private Sub Aide2_Click(sender As Object, e As EventArgs) Handles Aide2.Click
        DialogAide2.ShowDialog()
    End Sub

    Private Sub Aide4_Click(sender As Object, e As EventArgs) Handles Aide4.Click
        DialogAide4.ShowDialog()
    End Sub

    '============================================================================================================
    ' A propos de
    '============================================================================================================
    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        ' Clicking the logo opens the About box as a modal dialog.
        AboutBoxStudys.ShowDialog()
    End Sub

    Private Sub Aide3_Click(sender As Object, e As EventArgs) Handles Aide3.Click
        DialogAide3.ShowDialog()
    End Sub
End Class
End Namespace
