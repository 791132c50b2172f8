' Stand-in for SendKeys (System.Windows.Forms.SendKeys), compiled only where the build is not on
' Windows. Mono types the keys it is sent into the focused control, but "{TAB}" does not move the
' focus, so Enter no longer takes the user to the next field as Ecran_KeyPress intends. Here
' "{TAB}" is queued, as sent keys are, and moves the focus to the next control in tab order once
' the current key is handled. A key typed in a combo box reaches Mono's key preview twice: the
' second "{TAB}" for the same key finds the first one still queued and is dropped. Other keys go
' to Mono's SendKeys.
Friend NotInheritable Class SendKeys

    Private Shared enAttente As Boolean

    Friend Shared Sub SendWait(ByVal keys As String)
        If keys <> "{TAB}" Then
            System.Windows.Forms.SendKeys.SendWait(keys)
            Return
        End If
        For Each fenetre As Form In Application.OpenForms
            If fenetre.ContainsFocus And Not enAttente Then
                enAttente = True
                fenetre.BeginInvoke(Sub()
                                        enAttente = False
                                        fenetre.SelectNextControl(fenetre.ActiveControl, True, True, True, True)
                                    End Sub)
            End If
        Next
    End Sub

End Class
