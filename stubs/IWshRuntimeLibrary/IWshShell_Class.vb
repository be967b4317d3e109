' Stand-in for the shell object of Windows Script Host (IWshRuntimeLibrary.IWshShell_Class), which does not
' exist here: CreateShortcut only. Save writes the file FullName holding TargetPath, as plain text in place of
' the .lnk format.
Namespace IWshRuntimeLibrary
Public Class IWshShell_Class

    Public Function CreateShortcut(chemin As String) As IWshShortcut
        Return New Raccourci(chemin)
    End Function

    Private Class Raccourci
        Implements IWshShortcut

        Private ReadOnly nom As String

        Public Sub New(chemin As String)
            nom = chemin
        End Sub

        Public ReadOnly Property FullName As String Implements IWshShortcut.FullName
            Get
                Return nom
            End Get
        End Property

        Public Property TargetPath As String Implements IWshShortcut.TargetPath

        Public Sub Save() Implements IWshShortcut.Save
            System.IO.File.WriteAllText(nom, TargetPath)
        End Sub
    End Class
End Class
End Namespace
