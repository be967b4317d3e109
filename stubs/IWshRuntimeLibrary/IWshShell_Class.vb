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

        ' The interface's vtable gaps: slots of the COM members that nothing here calls.
        Public Sub _VtblGap1_9() Implements IWshShortcut._VtblGap1_9
        End Sub

        Public Sub _VtblGap2_5() Implements IWshShortcut._VtblGap2_5
        End Sub

        Public Sub Save() Implements IWshShortcut.Save
            System.IO.File.WriteAllText(nom, TargetPath)
        End Sub
    End Class
End Class
End Namespace
