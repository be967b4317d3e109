Namespace InstallerStudysLyceeV6Weebly
' The test waits inside the click that opens a modal window: a Timer answers the windows from the message loop.
Module Fenetres

    ' Runs action and answers each window that it opens: a folder browser takes the next of dossiers as the
    ' installer's SelectedPath, then OK (Cancel for Nothing); any other window gets its button reponse, else OK.
    ' Returns the windows in the order shown.
    Function Repondre(action As Action, Optional reponse As String = "OK", Optional installeur As InstallerStudysLyceeV6Weebly = Nothing,
                      Optional dossiers As String() = Nothing) As List(Of Form)
        Dim deja = Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible).ToList()
        Dim vues As New List(Of Form), ouvertes As New List(Of Form), suivant = 0
        Dim minuteur As New Timer With {.Interval = 100}
        AddHandler minuteur.Tick,
            Sub()
                For Each f In Application.OpenForms.Cast(Of Form).ToList()
                    If f.Visible AndAlso Not deja.Contains(f) AndAlso Not ouvertes.Contains(f) Then
                        ouvertes.Add(f) : vues.Add(f)
                        AddHandler f.VisibleChanged, Sub() ouvertes.Remove(f)
                        Dim choisi = If(Bouton(f, reponse), Bouton(f, "OK"))
                        If f.GetType().DeclaringType Is GetType(CommonDialog) Then
                            Dim dossier = dossiers(suivant) : suivant += 1
                            If dossier IsNot Nothing Then installeur.FolderBrowserDialog1.SelectedPath = dossier
                            choisi = Bouton(f, If(dossier Is Nothing, "Cancel", "OK"))
                        End If
                        ' Clicked from the message loop, not from the Tick, so that a window it opens is answered too
                        f.BeginInvoke(New MethodInvoker(AddressOf choisi.PerformClick))
                    End If
                Next
            End Sub
        minuteur.Start()
        Try
            action()
        Finally
            minuteur.Dispose()
        End Try
        Return vues
    End Function

    Function Bouton(parent As Control, texte As String) As Button
        For Each enfant As Control In parent.Controls
            Dim trouve = If(TypeOf enfant Is Button AndAlso enfant.Text = texte, enfant, Bouton(enfant, texte))
            If trouve IsNot Nothing Then Return trouve
        Next
        Return Nothing
    End Function
End Module
End Namespace
