' Handles the main form's events: loading runs Main, closing offers to save the open act and file,
' dropped files are opened or launched, and keys are turned into shortcuts or field moves. The
' handlers share the flags modifFiche and modifFichier, and they set nomFichier2 just before
' calling MenuEnreg_Click or MenuOuvrir_Click. Option Compare Text makes string comparisons here
' case-insensitive, so the "Note" prefix test also matches "note".
Option Compare Text

Partial Friend Class Ecran
    Inherits System.Windows.Forms.Form

    Private Sub Ecran_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Main()

    End Sub

    Private Sub Ecran_FormClosing(ByVal eventSender As Object, ByVal eventArgs As FormClosingEventArgs) Handles Me.FormClosing
        Dim reponse As MsgBoxResult

        ' With the act frame hidden, End stops the whole program at once. Otherwise a failed
        ' EnregistrerActe gives Cancel; an unsaved file gives Yes when auto-save is on, or the
        ' user's answer when it is off; an unchanged file gives No.
        If CadreActe.Visible Then
            If EnregistrerActe() Then
                If modifFichier Then
                    If EnregAutoEnabled() Then
                        reponse = MsgBoxResult.Yes
                    Else
                        reponse = MsgBox("Vous n'avez pas enregistré les modifications. Voulez-vous enregistrer le fichier ?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Sauvegarder et quitter ?")
                    End If
                Else
                    reponse = MsgBoxResult.No
                End If
            Else
                reponse = MsgBoxResult.Cancel
            End If
            ' Yes saves under the current name by copying nomFichier into nomFichier2 before the
            ' save handler runs.
            If reponse = MsgBoxResult.Yes Then
                nomFichier2 = nomFichier
                Call MenuEnreg_Click(MenuQuitter, New System.EventArgs())
            End If
            ' Cancel keeps the window open; Yes and No both close the file.
            If reponse = MsgBoxResult.Cancel Then
                eventArgs.Cancel = True
            Else
                FichierFermer()
            End If
        Else
            End
        End If
    End Sub

    Private Sub Ecran_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub
    Private Sub Ecran_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragDrop
        Dim FichiersDropes() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        For Each Element As String In FichiersDropes
            ' When CadrePers1 is visible, each dropped file is passed to a new instance of this
            ' program. Otherwise the files are opened one after another in this window.
            If CadrePers1.Visible Then
                LanceFichier(My.Application.Info.AssemblyName & ".exe", Element, True, True)
            Else
                nomFichier2 = Element
                Call MenuOuvrir_Click(MenuOuvrir, New System.EventArgs())
            End If
        Next
    End Sub

    Private Sub Ecran_KeyDown(ByVal eventSender As Object, ByVal eventArgs As KeyEventArgs) Handles Me.KeyDown
        If eventArgs.KeyCode = Keys.F1 Then
            Call MenuAideF1_Click(BarreMenu, eventArgs)
        ElseIf eventArgs.KeyCode = Keys.Delete Then
            modifFiche = True
        ElseIf eventArgs.KeyCode = Keys.A Then
            ' Alt+A works as a shortcut for the Add button.
            If eventArgs.Alt Then Call BoutonAjout_Click(BoutonAjout, New System.EventArgs())
        End If
    End Sub

    Private Sub Ecran_KeyPress(ByVal eventSender As Object, ByVal eventArgs As KeyPressEventArgs) Handles Me.KeyPress
        Dim dansNote As Boolean
        ' Fields whose name begins with "Note" keep Enter; in any other field, or when no field is
        ' recorded, Enter becomes Tab and moves to the next field, and is not typed.
        If curseurdans IsNot Nothing Then dansNote = (Strings.Left(curseurdans.Name, 4) = "Note")
        ' keyAscii is written back into KeyChar at the end, so the zero set for Enter replaces the
        ' typed character.
        keyAscii = Asc(eventArgs.KeyChar)

        If keyAscii = Keys.Enter Then
            If curseurdans Is Nothing OrElse Not dansNote Then
                SendKeys.SendWait("{TAB}")
                keyAscii = 0
            End If
        End If

        ' Any key pressed while the delete button has focus marks the record modified and moves
        ' focus on.
        If BoutonSuppr.Focused Then
            modifFiche = True
            SendKeys.SendWait("{TAB}")
        End If
        eventArgs.KeyChar = Chr(keyAscii)
        If Not NumAct.Focused Then modifFiche = True        'ne pas tenir compte de la tentative de modification de NumAct

    End Sub

    Friend Sub MenuNouveau_Click(sender As Object, e As EventArgs) Handles MenuNouveau.Click
        ' With MenuEnreg enabled, the new file is started in a separate instance with NEW and
        ' this window is left unchanged.
        If MenuEnreg.Enabled Then
            LanceFichier(My.Application.Info.AssemblyName & ".exe", "NEW", True, False)
            Exit Sub
        End If
        ' A blank act is added before the welcome dialog opens. If no file name comes back, that
        ' act is removed again from index 0.
        TabActes.Add(New ActeType)
        Accueil.ShowDialog()
        If Len(nomFichier) = 0 Then
            TabActes.RemoveAt(0)
        Else
            'nomFichier est positionne par LanceFichier dans Accueil: appelee par Accueil ou par Ecran (LanceFichier va ouvrir le fichier)
            BoutonVaDernier.Text = texteZero
            BoutonAjout_Click(MenuNouveau, New System.EventArgs())
        End If
    End Sub

End Class
