' Stand-in for Form.Hide on the Accueil dialog, compiled only where the build is not on Windows.
' On Windows, hiding a dialog shown with ShowDialog ends it as closing does. Mono ends it too, but
' leaves disabled the windows it disabled while the dialog was up, so after the OK button the
' register can no longer be used. Here a dialog is ended through its DialogResult, the way Mono
' gives the other windows back; a form that is not a dialog is hidden as before.
Partial Friend Class Accueil

    Friend Shadows Sub Hide()
        If Modal Then DialogResult = DialogResult.OK Else MyBase.Hide()
    End Sub

End Class
