Namespace InstallerStudysLyceeV6Weebly
''' <summary>
''' A window with no code of its own. The tests expect it first during a successful install, and
''' never when nothing is installed.
''' </summary>
Public Class DialogMessage2

End Class
End Namespace
