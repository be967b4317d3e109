Namespace InstallerStudysLyceeV6Weebly
''' <summary>
''' A window with no code of its own. The installer's Aide3 button opens it, as the tests check.
''' </summary>
Public Class DialogAide3

End Class
End Namespace
