Namespace InstallerStudysLyceeV6Weebly
''' <summary>
''' A window with no code of its own. The tests expect it right after DialogMessage2 during a
''' successful install, and never when nothing is installed.
''' </summary>
Public Class DialogMessage3

End Class
End Namespace
