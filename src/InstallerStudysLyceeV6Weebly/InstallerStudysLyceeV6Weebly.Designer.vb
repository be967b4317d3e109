Namespace InstallerStudysLyceeV6Weebly
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InstallerStudysLyceeV6Weebly
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InstallerStudysLyceeV6Weebly))
        Me.Installer = New System.Windows.Forms.Button()
        Me.Version = New System.Windows.Forms.GroupBox()
        Me.Aide1 = New System.Windows.Forms.Button()
        Me.Word2010 = New System.Windows.Forms.RadioButton()
        Me.Word2007 = New System.Windows.Forms.RadioButton()
        Me.TypeInstallation = New System.Windows.Forms.GroupBox()
        Me.Aide2 = New System.Windows.Forms.Button()
        Me.Demande = New System.Windows.Forms.RadioButton()
        Me.Automatique = New System.Windows.Forms.RadioButton()
        Me.Fermer = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Recherche = New System.Windows.Forms.GroupBox()
        Me.Aide4 = New System.Windows.Forms.Button()
        Me.RechercheInternet = New System.Windows.Forms.RadioButton()
        Me.RechercheLocale = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SVOui2 = New System.Windows.Forms.RadioButton()
        Me.Aide3 = New System.Windows.Forms.Button()
        Me.SVNon = New System.Windows.Forms.RadioButton()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ClasseurSVNon = New System.Windows.Forms.RadioButton()
        Me.ClasseurSVOui = New System.Windows.Forms.RadioButton()
        Me.ClasseurSeul = New System.Windows.Forms.RadioButton()
        Me.Version.SuspendLayout()
        Me.TypeInstallation.SuspendLayout()
        Me.Recherche.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Installer
        '
        Me.Installer.Location = New System.Drawing.Point(97, 418)
        Me.Installer.Name = "Installer"
        Me.Installer.Size = New System.Drawing.Size(93, 32)
        Me.Installer.TabIndex = 0
        Me.Installer.Text = "Installer"
        Me.Installer.UseVisualStyleBackColor = True
        '
        'Version
        '
        Me.Version.BackColor = System.Drawing.Color.LightYellow
        Me.Version.Controls.Add(Me.Aide1)
        Me.Version.Controls.Add(Me.Word2010)
        Me.Version.Controls.Add(Me.Word2007)
        Me.Version.Location = New System.Drawing.Point(12, 17)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(479, 70)
        Me.Version.TabIndex = 1
        Me.Version.TabStop = False
        Me.Version.Text = "Votre version Word"
        '
        'Aide1
        '
        Me.Aide1.Image = CType(resources.GetObject("Aide1.Image"), System.Drawing.Image)
        Me.Aide1.Location = New System.Drawing.Point(419, 11)
        Me.Aide1.Name = "Aide1"
        Me.Aide1.Size = New System.Drawing.Size(53, 53)
        Me.Aide1.TabIndex = 5
        Me.Aide1.UseVisualStyleBackColor = True
        '
        'Word2010
        '
        Me.Word2010.AutoSize = True
        Me.Word2010.Location = New System.Drawing.Point(163, 29)
        Me.Word2010.Name = "Word2010"
        Me.Word2010.Size = New System.Drawing.Size(78, 17)
        Me.Word2010.TabIndex = 1
        Me.Word2010.Text = "Word 2010"
        Me.Word2010.UseVisualStyleBackColor = True
        '
        'Word2007
        '
        Me.Word2007.AutoSize = True
        Me.Word2007.Checked = True
        Me.Word2007.Location = New System.Drawing.Point(6, 29)
        Me.Word2007.Name = "Word2007"
        Me.Word2007.Size = New System.Drawing.Size(78, 17)
        Me.Word2007.TabIndex = 0
        Me.Word2007.TabStop = True
        Me.Word2007.Text = "Word 2007"
        Me.Word2007.UseVisualStyleBackColor = True
        '
        'TypeInstallation
        '
        Me.TypeInstallation.BackColor = System.Drawing.Color.MistyRose
        Me.TypeInstallation.Controls.Add(Me.Aide2)
        Me.TypeInstallation.Controls.Add(Me.Demande)
        Me.TypeInstallation.Controls.Add(Me.Automatique)
        Me.TypeInstallation.Location = New System.Drawing.Point(12, 233)
        Me.TypeInstallation.Name = "TypeInstallation"
        Me.TypeInstallation.Size = New System.Drawing.Size(479, 88)
        Me.TypeInstallation.TabIndex = 2
        Me.TypeInstallation.TabStop = False
        Me.TypeInstallation.Text = "Type d'installation"
        '
        'Aide2
        '
        Me.Aide2.Image = CType(resources.GetObject("Aide2.Image"), System.Drawing.Image)
        Me.Aide2.Location = New System.Drawing.Point(420, 19)
        Me.Aide2.Name = "Aide2"
        Me.Aide2.Size = New System.Drawing.Size(53, 53)
        Me.Aide2.TabIndex = 4
        Me.Aide2.UseVisualStyleBackColor = True
        '
        'Demande
        '
        Me.Demande.AutoSize = True
        Me.Demande.Location = New System.Drawing.Point(6, 52)
        Me.Demande.Name = "Demande"
        Me.Demande.Size = New System.Drawing.Size(195, 17)
        Me.Demande.TabIndex = 1
        Me.Demande.Text = "Lancement de Studys à la demande"
        Me.Demande.UseVisualStyleBackColor = True
        '
        'Automatique
        '
        Me.Automatique.AutoSize = True
        Me.Automatique.Checked = True
        Me.Automatique.Location = New System.Drawing.Point(6, 29)
        Me.Automatique.Name = "Automatique"
        Me.Automatique.Size = New System.Drawing.Size(301, 17)
        Me.Automatique.TabIndex = 0
        Me.Automatique.TabStop = True
        Me.Automatique.Text = "Lancement automatique de Studys au démarrage de Word"
        Me.Automatique.UseVisualStyleBackColor = True
        '
        'Fermer
        '
        Me.Fermer.Location = New System.Drawing.Point(237, 418)
        Me.Fermer.Name = "Fermer"
        Me.Fermer.Size = New System.Drawing.Size(100, 32)
        Me.Fermer.TabIndex = 3
        Me.Fermer.Text = "Fermer"
        Me.Fermer.UseVisualStyleBackColor = True
        '
        'Recherche
        '
        Me.Recherche.BackColor = System.Drawing.Color.Honeydew
        Me.Recherche.Controls.Add(Me.Aide4)
        Me.Recherche.Controls.Add(Me.RechercheInternet)
        Me.Recherche.Controls.Add(Me.RechercheLocale)
        Me.Recherche.Location = New System.Drawing.Point(12, 331)
        Me.Recherche.Name = "Recherche"
        Me.Recherche.Size = New System.Drawing.Size(479, 81)
        Me.Recherche.TabIndex = 5
        Me.Recherche.TabStop = False
        Me.Recherche.Text = "Recherche des versions de Studys"
        '
        'Aide4
        '
        Me.Aide4.Image = CType(resources.GetObject("Aide4.Image"), System.Drawing.Image)
        Me.Aide4.Location = New System.Drawing.Point(420, 19)
        Me.Aide4.Name = "Aide4"
        Me.Aide4.Size = New System.Drawing.Size(53, 53)
        Me.Aide4.TabIndex = 4
        Me.Aide4.UseVisualStyleBackColor = True
        '
        'RechercheInternet
        '
        Me.RechercheInternet.AutoSize = True
        Me.RechercheInternet.Checked = True
        Me.RechercheInternet.Location = New System.Drawing.Point(7, 58)
        Me.RechercheInternet.Name = "RechercheInternet"
        Me.RechercheInternet.Size = New System.Drawing.Size(297, 17)
        Me.RechercheInternet.TabIndex = 1
        Me.RechercheInternet.TabStop = True
        Me.RechercheInternet.Text = "Sur internet (L' installateur télécharge la version à installer)"
        Me.RechercheInternet.UseVisualStyleBackColor = True
        '
        'RechercheLocale
        '
        Me.RechercheLocale.AutoSize = True
        Me.RechercheLocale.Location = New System.Drawing.Point(7, 22)
        Me.RechercheLocale.Name = "RechercheLocale"
        Me.RechercheLocale.Size = New System.Drawing.Size(352, 17)
        Me.RechercheLocale.TabIndex = 0
        Me.RechercheLocale.Text = "En locale (Vous avez déjà téléchargé la version de Studys  à installer)"
        Me.RechercheLocale.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.bug_48
        Me.PictureBox1.Location = New System.Drawing.Point(433, 418)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(53, 52)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 6
        Me.PictureBox1.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ClasseurSeul)
        Me.GroupBox1.Controls.Add(Me.ClasseurSVOui)
        Me.GroupBox1.Controls.Add(Me.ClasseurSVNon)
        Me.GroupBox1.Controls.Add(Me.SVOui2)
        Me.GroupBox1.Controls.Add(Me.Aide3)
        Me.GroupBox1.Controls.Add(Me.SVNon)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 100)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(479, 127)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Version"
        '
        'SVOui2
        '
        Me.SVOui2.AutoSize = True
        Me.SVOui2.Location = New System.Drawing.Point(210, 33)
        Me.SVOui2.Name = "SVOui2"
        Me.SVOui2.Size = New System.Drawing.Size(135, 17)
        Me.SVOui2.TabIndex = 6
        Me.SVOui2.Text = "Avec Synthèse vocale "
        Me.SVOui2.UseVisualStyleBackColor = True
        '
        'Aide3
        '
        Me.Aide3.Image = CType(resources.GetObject("Aide3.Image"), System.Drawing.Image)
        Me.Aide3.Location = New System.Drawing.Point(420, 15)
        Me.Aide3.Name = "Aide3"
        Me.Aide3.Size = New System.Drawing.Size(53, 53)
        Me.Aide3.TabIndex = 5
        Me.Aide3.UseVisualStyleBackColor = True
        '
        'SVNon
        '
        Me.SVNon.AutoSize = True
        Me.SVNon.Checked = True
        Me.SVNon.Location = New System.Drawing.Point(8, 28)
        Me.SVNon.Name = "SVNon"
        Me.SVNon.Size = New System.Drawing.Size(125, 17)
        Me.SVNon.TabIndex = 1
        Me.SVNon.Text = "Sans Syntèse vocale"
        Me.SVNon.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(12, 475)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(479, 26)
        Me.ProgressBar1.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 520)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(168, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "http://www.studys-lycee.example"
        '
        'ClasseurSVNon
        '
        Me.ClasseurSVNon.AutoSize = True
        Me.ClasseurSVNon.Location = New System.Drawing.Point(8, 68)
        Me.ClasseurSVNon.Name = "ClasseurSVNon"
        Me.ClasseurSVNon.Size = New System.Drawing.Size(202, 17)
        Me.ClasseurSVNon.TabIndex = 7
        Me.ClasseurSVNon.Text = "Avec Classeur - Sans Syntèse vocale"
        Me.ClasseurSVNon.UseVisualStyleBackColor = True
        '
        'ClasseurSVOui
        '
        Me.ClasseurSVOui.AutoSize = True
        Me.ClasseurSVOui.Location = New System.Drawing.Point(210, 68)
        Me.ClasseurSVOui.Name = "ClasseurSVOui"
        Me.ClasseurSVOui.Size = New System.Drawing.Size(212, 17)
        Me.ClasseurSVOui.TabIndex = 8
        Me.ClasseurSVOui.Text = "Avec Classeur - Avec Synthèse vocale "
        Me.ClasseurSVOui.UseVisualStyleBackColor = True
        '
        'ClasseurSeul
        '
        Me.ClasseurSeul.AutoSize = True
        Me.ClasseurSeul.Location = New System.Drawing.Point(6, 104)
        Me.ClasseurSeul.Name = "ClasseurSeul"
        Me.ClasseurSeul.Size = New System.Drawing.Size(87, 17)
        Me.ClasseurSeul.TabIndex = 9
        Me.ClasseurSeul.Text = "Classeur seul"
        Me.ClasseurSeul.UseVisualStyleBackColor = True
        '
        'InstallerStudysLyceeV6Weebly
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(498, 553)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Recherche)
        Me.Controls.Add(Me.Fermer)
        Me.Controls.Add(Me.TypeInstallation)
        Me.Controls.Add(Me.Version)
        Me.Controls.Add(Me.Installer)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "InstallerStudysLyceeV6Weebly"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Installer Studys lycée "
        Me.Version.ResumeLayout(False)
        Me.Version.PerformLayout()
        Me.TypeInstallation.ResumeLayout(False)
        Me.TypeInstallation.PerformLayout()
        Me.Recherche.ResumeLayout(False)
        Me.Recherche.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Installer As System.Windows.Forms.Button
    Friend WithEvents Version As System.Windows.Forms.GroupBox
    Friend WithEvents Word2010 As System.Windows.Forms.RadioButton
    Friend WithEvents Word2007 As System.Windows.Forms.RadioButton
    Friend WithEvents TypeInstallation As System.Windows.Forms.GroupBox
    Friend WithEvents Demande As System.Windows.Forms.RadioButton
    Friend WithEvents Automatique As System.Windows.Forms.RadioButton
    Friend WithEvents Fermer As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Recherche As System.Windows.Forms.GroupBox
    Friend WithEvents RechercheInternet As System.Windows.Forms.RadioButton
    Friend WithEvents RechercheLocale As System.Windows.Forms.RadioButton
    Friend WithEvents Aide2 As System.Windows.Forms.Button
    Friend WithEvents Aide4 As System.Windows.Forms.Button
    Friend WithEvents Aide1 As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SVNon As System.Windows.Forms.RadioButton
    Friend WithEvents Aide3 As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents SVOui2 As System.Windows.Forms.RadioButton
    Friend WithEvents ClasseurSeul As System.Windows.Forms.RadioButton
    Friend WithEvents ClasseurSVOui As System.Windows.Forms.RadioButton
    Friend WithEvents ClasseurSVNon As System.Windows.Forms.RadioButton

End Class
End Namespace
