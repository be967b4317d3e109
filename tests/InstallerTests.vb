Namespace InstallerStudysLyceeV6Weebly
' Run under Xvfb with MONO_IOMAP=all: the installer's Windows paths land below the working folder, new for each test.
Public Class InstallerTests
    ''' <summary>
    ''' These are the paths of Word's STARTUP and Templates folders for each test. They are computed
    ''' in the constructor after XDG_CONFIG_HOME has been reset, so each test starts with them
    ''' absent.
    ''' </summary>
    ReadOnly Startup, Modeles As String
    ''' <summary>
    ''' The desktop folder is shared by every test, so a test that leaves a shortcut there must
    ''' delete it.
    ''' </summary>
    Shared ReadOnly Bureau As String = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
    ' The site stand-in serves these archives; the installer's WebClient reaches it as its proxy.
    Shared ReadOnly Archives As String = Dossier()

    ''' <summary>
    ''' Runs once before the first test. It builds the two archives, starts serving them on a free
    ''' loopback port, and routes web requests through that port as the proxy.
    ''' </summary>
    Shared Sub New()
        For Each nom In {"studys_lycee2007", "classeur"}
            Using zip = ZipFile.Open(Path.Combine(Archives, nom + ".zip"), ZipArchiveMode.Create)
                ' Each archive holds a folder named after it, containing a .dotm whose text is the
                ' archive name and a StudysPlusLycee/aide.txt whose text is "aide". For example,
                ' classeur.zip gives classeur/classeur.dotm holding "classeur". The tests compare
                ' installed files against these texts.
                Ecrire(zip.CreateEntry(nom + "/" + If(nom = "classeur", "classeur", "studys_Lycee2007") + ".dotm"), nom)
                Ecrire(zip.CreateEntry(nom + "/StudysPlusLycee/aide.txt"), "aide")
            End Using
        Next
        ' Port 0 lets the system choose a free port, which is read back from LocalEndpoint.
        Dim ecoute As New Sockets.TcpListener(IPAddress.Loopback, 0)
        ecoute.Start()
        ' The thread is a background thread so that the endless serving loop does not keep the
        ' test process alive.
        Dim site As New Threading.Thread(Sub() StudysSite.Servir(Archives, ecoute)) With {.IsBackground = True}
        site.Start()
        WebRequest.DefaultWebProxy = New WebProxy("127.0.0.1", CType(ecoute.LocalEndpoint, IPEndPoint).Port)
        ' Created up front so that shortcut files can be written there.
        Directory.CreateDirectory(Bureau)
    End Sub

    ' Word's folders lie in the application data folder, which Mono takes from XDG_CONFIG_HOME: new for each test too.
    Sub New()
        ' A fresh working folder per test means the C: paths the tests check start out empty.
        Environment.CurrentDirectory = Dossier()
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Dossier())
        ' Read after XDG_CONFIG_HOME is set, so these paths lie in this test's own folder.
        Startup = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/Microsoft/Word/STARTUP"
        Modeles = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "/Microsoft/Templates"
    End Sub

    ''' <summary>
    ''' Uses a random name under the temp folder. CreateDirectory returns the folder's info, so its
    ''' full path comes back in one call.
    ''' </summary>
    Shared Function Dossier() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
    End Function

    ''' <summary>
    ''' Disposing the writer closes the entry's stream. In Create mode that must happen before the
    ''' next entry is created.
    ''' </summary>
    Shared Sub Ecrire(entree As ZipArchiveEntry, texte As String)
        Using flux As New StreamWriter(entree.Open())
            flux.Write(texte)
        End Using
    End Sub

    ' Opens the installer window, lets choisir tick its radio buttons, clicks Installer and answers its windows.
    Shared Function Installer(choisir As Action(Of InstallerStudysLyceeV6Weebly), ParamArray dossiers As String()) As List(Of Form)
        ' The form is shown before choisir runs and disposed on return, so each call in a test
        ' gets a new window with default options.
        Using installeur As New InstallerStudysLyceeV6Weebly()
            installeur.Show()
            choisir(installeur)
            ' Each folder browser the installer opens takes the next element of dossiers. The list
            ' returned holds every window shown during the click.
            Return Repondre(AddressOf installeur.Installer.PerformClick, installeur:=installeur, dossiers:=dossiers)
        End Using
    End Function

    <Fact>
    Sub LeProgrammeDemarreSurLaFenetreDeDepart()
        Dim application As New My.MyApplication()
        ' OnCreateMainForm and MainForm are non-public members of the application class, so
        ' reflection calls the first and then reads the second.
        GetType(My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(application, Nothing)
        Dim principale = GetType(My.MyApplication).GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(application)
        Assert.IsType(Of Installer_Desinstaller)(principale)
    End Sub

    <Fact>
    Sub InstallerOuvreLInstallateurEtFermerLeFerme()
        Using depart As New Installer_Desinstaller()
            depart.Show()
            depart.Button1.PerformClick()
            ' Single fails unless exactly one installer window is open after Button1.
            Dim installeur = Application.OpenForms.OfType(Of InstallerStudysLyceeV6Weebly)().Single()
            Assert.True(installeur.Visible)
            ' After Fermer, no installer window remains in OpenForms.
            installeur.Fermer.PerformClick()
            Assert.Empty(Application.OpenForms.OfType(Of InstallerStudysLyceeV6Weebly)())
        End Using
    End Sub

    <Fact>
    Sub ChaqueBoutonDAideOuvreSonAide()
        Using installeur As New InstallerStudysLyceeV6Weebly()
            installeur.Show()
            ' Maps each help button to the dialog type it must open. Each dialog is closed with OK
            ' before the next button is clicked.
            Dim aides As New Dictionary(Of Button, Type) From {{installeur.Aide1, GetType(DialogAide1)},
                {installeur.Aide2, GetType(DialogAide2)}, {installeur.Aide3, GetType(DialogAide3)}, {installeur.Aide4, GetType(DialogAide4)}}
            For Each aide In aides
                Assert.IsType(aide.Value, Repondre(AddressOf aide.Key.PerformClick).Single())
            Next
        End Using
    End Sub

    <Fact>
    Sub LImageOuvreLAProposAvecLeTitre()
        Using installeur As New InstallerStudysLyceeV6Weebly()
            installeur.Show()
            ' PictureBox has no PerformClick, so its protected OnClick is invoked by reflection to
            ' raise Click.
            Dim clic = GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim apropos = Assert.IsType(Of AboutBoxStudys)(Repondre(Sub() clic.Invoke(installeur.PictureBox1, {EventArgs.Empty})).Single())
            Assert.Equal("Installer Studys lycée", apropos.LabelTitre.Text)
        End Using
    End Sub

    <Fact>
    Sub DesinstallerEnleveCeQuUneInstallationLaisseEtAnnulerRien()
        ' Puts one file in each place the uninstaller clears: both StudysPlusLycee folders, both
        ' STARTUP templates, and one of the eight desktop shortcuts.
        Dim installes = {"C:/StudysPlusLycee/aide.txt", Modeles + "/StudysPlusLycee/aide.txt", Startup + "/studys_template.dotm",
                         Startup + "/classeur.dotm", Bureau + "/studys_ClasseurLycee2010SV.lnk"}
        For Each fichier In installes
            Directory.CreateDirectory(Path.GetDirectoryName(fichier))
            File.WriteAllText(fichier, "")
        Next
        Using depart As New Installer_Desinstaller()
            depart.Show()
            ' The first opening is answered with Annuler. The uninstall window closes, and the
            ' next line checks that every file remains.
            Assert.IsType(Of DesinstallerStudys)(Repondre(AddressOf depart.Button2.PerformClick, "Annuler").Single())
            Assert.All(installes, Sub(fichier) Assert.True(File.Exists(fichier)))
            ' The second opening clicks Désinstaller. Its information box is then answered with
            ' OK.
            Repondre(AddressOf depart.Button2.PerformClick, "Désinstaller")
        End Using
        Assert.All(installes, Sub(fichier) Assert.False(File.Exists(fichier)))
        ' The folders themselves must be gone, not just the files in them.
        Assert.False(Directory.Exists("C:/StudysPlusLycee") OrElse Directory.Exists(Modeles + "/StudysPlusLycee"))
    End Sub

    <Fact>
    Sub TelechargeEtInstalleAuDemarrageDeWord()
        ' Only Word2007 is ticked and the other options keep their defaults. The windows shown
        ' must be exactly DialogMessage2 and then DialogMessage3.
        Dim vues = Installer(Sub(installeur) installeur.Word2007.Checked = True)
        Assert.Equal({GetType(DialogMessage2), GetType(DialogMessage3)}, vues.Select(Function(f) f.GetType()))
        ' The text matches what was written into studys_lycee2007.zip. This shows the template
        ' came from the download and was saved as studys_template.dotm in STARTUP.
        Assert.Equal("studys_lycee2007", File.ReadAllText(Startup + "/studys_template.dotm"))
        Assert.Equal("aide", File.ReadAllText("C:/StudysPlusLycee/aide.txt"))
    End Sub

    <Fact>
    Sub InstalleDepuisUnDossierALaDemandeAvecUnRaccourci()
        Dim cible = Dossier()
        ' Local search in on-demand mode. The first folder browser takes Archives as the source,
        ' and the second takes cible as the destination.
        Installer(Sub(installeur)
                      installeur.RechercheLocale.Checked = True
                      installeur.Demande.Checked = True
                  End Sub, Archives, cible)
        Assert.Equal("studys_lycee2007", File.ReadAllText(cible + "/studys_Lycee2007.dotm"))
        ' The shortcut file's text is the target the installer set, built with a backslash.
        Assert.Equal(cible + "\studys_Lycee2007.dotm", File.ReadAllText(Bureau + "/studys_Lycee2007.lnk"))
        ' Deleted because the desktop folder is shared between tests.
        File.Delete(Bureau + "/studys_Lycee2007.lnk")
    End Sub

    <Fact>
    Sub ClasseurSeulInstalleLeClasseurSeulAuDemarrage()
        ' Word2010 with the workbook alone in on-demand mode.
        Installer(Sub(installeur)
                      installeur.Word2010.Checked = True
                      installeur.ClasseurSeul.Checked = True
                      installeur.Demande.Checked = True
                  End Sub)
        ' Only classeur.dotm lands in STARTUP, and the next line checks that neither
        ' StudysPlusLycee folder nor Templates is created.
        Assert.Equal({"classeur.dotm"}, Directory.GetFiles(Startup).Select(Function(f) Path.GetFileName(f)))
        Assert.False(Directory.Exists("C:/StudysPlusLycee") OrElse Directory.Exists(Modeles))
    End Sub

    <Fact>
    Sub SansArchiveNiDossierRienNEstInstalle()
        ' With SVOui2 ticked, the requested archive is not one of the two served, so the server
        ' answers 404.
        Dim absente = Installer(Sub(installeur) installeur.SVOui2.Checked = True)
        ' The folder chosen in the browser is new and empty, so it holds no archive.
        Dim vide = Installer(Sub(installeur) installeur.RechercheLocale.Checked = True, Dossier())
        ' A Nothing entry makes Repondre press Cancel. CType passes the ParamArray a one-element
        ' array instead of a null array.
        Dim annule = Installer(Sub(installeur) installeur.RechercheLocale.Checked = True, CType(Nothing, String))
        For Each vues In {absente, vide, annule}
            Assert.DoesNotContain(vues, Function(f) TypeOf f Is DialogMessage2 OrElse TypeOf f Is DialogMessage3)
        Next
        ' None of the three runs may create the C: folder that a successful install makes below
        ' the working folder.
        Assert.False(Directory.Exists("C:"))
    End Sub
End Class
End Namespace
