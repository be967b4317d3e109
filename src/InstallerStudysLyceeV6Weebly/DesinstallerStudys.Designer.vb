Namespace InstallerStudysLyceeV6Weebly
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DesinstallerStudys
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Desinstaller = New System.Windows.Forms.Button()
        Me.Annuler = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(360, 50)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Voulez-vous désinstaller Studys Lycée de cet ordinateur ?"
        '
        'Desinstaller
        '
        Me.Desinstaller.Location = New System.Drawing.Point(186, 70)
        Me.Desinstaller.Name = "Desinstaller"
        Me.Desinstaller.Size = New System.Drawing.Size(90, 23)
        Me.Desinstaller.TabIndex = 1
        Me.Desinstaller.Text = "Désinstaller"
        Me.Desinstaller.UseVisualStyleBackColor = True
        '
        'Annuler
        '
        Me.Annuler.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Annuler.Location = New System.Drawing.Point(282, 70)
        Me.Annuler.Name = "Annuler"
        Me.Annuler.Size = New System.Drawing.Size(90, 23)
        Me.Annuler.TabIndex = 2
        Me.Annuler.Text = "Annuler"
        Me.Annuler.UseVisualStyleBackColor = True
        '
        'DesinstallerStudys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Annuler
        Me.ClientSize = New System.Drawing.Size(384, 105)
        Me.Controls.Add(Me.Annuler)
        Me.Controls.Add(Me.Desinstaller)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "DesinstallerStudys"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Désinstaller Studys lycée"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Desinstaller As System.Windows.Forms.Button
    Friend WithEvents Annuler As System.Windows.Forms.Button

End Class
End Namespace
