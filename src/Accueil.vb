' Runs the start dialog where a record type, a commune or member number, and notes are chosen
' before entry begins. Picking a type whose label starts with "Asc" swaps the commune list for the
' member-number box, and the key handlers set modifFichier. The OK button derives a new file name
' when the chosen code differs from the one in nomFichier, writes a header record into the first
' slot of TabActes, and fills Ecran.SousLieuActe with places sharing the commune code. It then
' runs the closing handler, which checks the visible field and hides the form. Option Compare Text
' makes the "Asc" prefix tests case-insensitive.
Option Compare Text
Friend Class Accueil
    Private Sub Accueil_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Statistics controls are shown only when TabActes holds more than one entry.
        If TabActes.Count = 1 Then
            LabelStats.Visible = False
            Stats.Visible = False
        Else
            LabelStats.Visible = True
            Stats.Visible = True
        End If
    End Sub

    Private Sub Accueil_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Validation runs only once a file name exists; with an empty nomFichier the close goes
        ' ahead unchecked.
        If Len(nomFichier) > 0 Then

            ' The commune must be picked from the list: typed text that matches no item leaves
            ' SelectedIndex at -1 and is refused.
            If Commune.Visible AndAlso (Len(Commune.Text) = 0 Or Commune.SelectedIndex < 0) Then
                'Pas de données nécessaires à la création d'un fichier.
                MsgBox("Veuillez choisir une commune dans la liste.", vbExclamation, "Saisie incomplète")
                Commune.Focus()
                e.Cancel = True

            ElseIf NumAdh.Visible AndAlso Len(NumAdh.Text) = 0 Then
                MsgBox("Veuillez saisir votre numéro d'adhérent dans la case adéquate.", vbExclamation, "Saisie incomplète")
                NumAdh.Focus()
                e.Cancel = True

            Else
                'Passage à la ligne de l'acte.
                Me.Hide()
                Ecran.DateActe.Focus()
            End If
        End If
    End Sub

    Private Sub TypeActe_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypeActe.SelectedIndexChanged
        ' Index -1 falls to the Else branch, so clearing the type shows the commune field again.
        If TypeActe.SelectedIndex > -1 AndAlso Strings.Left(TypeActe.SelectedItem.ToString, 3) = "Asc" Then
            Commune.Visible = False
            LabelCommune.Visible = False
            NumAdh.Visible = True
            LabelNumAdh.Visible = True
        Else
            Commune.Visible = True
            LabelCommune.Visible = True
            NumAdh.Visible = False
            LabelNumAdh.Visible = False
        End If
    End Sub

    Private Sub Commune_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Commune.KeyPress
        modifFichier = True
    End Sub

    Private Sub Commune_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Commune.TextChanged
        With DirectCast(sender, ComboBox)
            ' Acts once the second character is typed.
            If Len(.Text) = 2 Then
                If Not .DroppedDown Then
                    ' The parentheses pass a copy of the reference, so a ByRef parameter in
                    ' ComboRoule cannot replace Commune.
                    ComboRoule((Commune), True)
                End If

                ' DoEvents lets the combo process the typed text and update SelectedIndex before
                ' it is read below.
                System.Windows.Forms.Application.DoEvents()
                'Saute les noms encore tous propres avant de trouver le 1er à corriger.
                If Mid$(.Text, 2, 1) = "o" And Commune.SelectedIndex > 0 Then
                    If Mid$(Commune.Items(Commune.SelectedIndex - 1), 2, 1) = "œ" Then
                        Dim indice As Integer = Commune.SelectedIndex
                        ' Walks back while the item's second character has a code of 111 ("o") or
                        ' higher, then selects the item just after the first lower one. Reaching
                        ' index 0 stops the walk and selects index 1.
                        Do Until Asc(Mid$(Commune.Items(indice), 2, 1)) < 111 Or indice = 0
                            indice -= 1
                        Loop
                        Commune.SelectedIndex = indice + 1
                    End If
                End If
            End If
        End With
    End Sub

    Private Sub Commune_Leave(eventSender As Object, eventArgs As EventArgs) Handles Commune.Leave
        ComboRoule(Commune, False)
    End Sub

    Private Sub NumAdh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles NumAdh.KeyPress
        Dim AsciiChar As Integer = Asc(e.KeyChar)

        Select Case AsciiChar
            Case 8, 48 To 57 'Backspace, 0 à 9 chiffres.

            Case Else
                ' Any other key becomes character 0, which the text box does not insert;
                ' modifFichier is still set.
                AsciiChar = 0
        End Select
        e.KeyChar = Chr(AsciiChar)
        modifFichier = True
    End Sub

    Private Sub Notes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Notes.KeyPress
        modifFichier = True
    End Sub

    Private Sub BoutonOK_Click(eventSender As Object, eventArgs As EventArgs) Handles BoutonOK.Click
        Dim nouvActe As New ActeType
        Dim codeCommune As String
        Dim NouveauFichier As Boolean

        ' A new file is needed unless the type is index 6 or the last five characters of the
        ' commune (or, for a member's ascendance, of the member number after it) already match the
        ' code in the current file name. That code starts two characters after the last backslash,
        ' past the type letter. For example, "\BA12345.tmt" yields "12345".
        NouveauFichier = (TypeActe.SelectedIndex <> 6 And Len(Commune.Text & NumAdh.Text) > 0 And Strings.Right(Commune.Text & NumAdh.Text, lgNum) <> Mid$(nomFichier, InStrRev(nomFichier, antislash, , CompareMethod.Text) + 2, lgNum))
        ' Dossier is applied to nomFichier before the type and code are appended below.
        If NouveauFichier Then
            nomFichier = Dossier(nomFichier)
        End If
        If TypeActe.SelectedIndex = -1 Then
            MsgBox("Veuillez choisir un type de relevé dans la liste.", vbExclamation, "Aucun type de relevé sélectionné")
            Exit Sub
        End If
        ' typ comes from numTypeAct, indexed by the list position, and is later passed to
        ' FichierOuvert.
        typ = numTypeAct(TypeActe.SelectedIndex)
        If Strings.Left(TypeActe.SelectedItem.ToString, 3) <> "Asc" Then
            ' A commune qualifies if its first character is a digit or the fifth character from
            ' the end is a digit.
            If (Len(Commune.Text) > 0 And Commune.SelectedIndex >= 0) AndAlso
                (IsNumeric(Strings.Left(Commune.Text, 1)) Or IsNumeric(Mid$(Commune.Text, Len(Commune.Text) - 4, 1))) Then
                boucle = InStrRev(Commune.Text, espace)
                ' A last space after position Len-5 means fewer than five characters follow it.
                ' "Paris 7511" (length 10, space at 6) prompts; "Paris 75056" (length 11, space at
                ' 6) passes.
                If boucle > Len(Commune.Text) - 5 Then
                    Commune.Text = Strings.Left(Commune.Text, boucle) & InputBox("Erreur dans le code INSEE de la commune ! Le code doit avoir 5 chiffres. Veuillez corriger maintenant :", "Code INSEE erroné", Mid$(Commune.Text, boucle + 1))
                End If
                If NouveauFichier Then
                    nomFichier = nomFichier & lettreTypeAct(TypeActe.SelectedIndex) & Mid$(Commune.Text, boucle + 1)
                End If
                ' With no space (boucle 0) or a leading one, the whole text is kept as the name.
                If boucle > 1 Then
                    nouvActe.Sujet.Prenoms = Strings.Left(Commune.Text, boucle - 1)
                Else
                    nouvActe.Sujet.Prenoms = Commune.Text
                End If
            Else
                MsgBox("Veuillez choisir une commune dans la liste.", vbExclamation, "Saisie incomplète")
                TypeActe.SelectedIndex = -1
                Exit Sub
            End If
        Else
            If Len(NumAdh.Text) > 0 Then
                If NouveauFichier Then
                    nomFichier = nomFichier & "A" & Format(Val(NumAdh.Text), maskNum)
                End If
                nouvActe.Sujet.Prenoms = TypeActe.Items(TypeActe.SelectedIndex).ToString
            Else
                MsgBox("Veuillez saisir votre numéro d'adhérent dans la case adéquate.", vbExclamation, "Saisie incomplète")
                TypeActe.SelectedIndex = -1
                Exit Sub
            End If
        End If

        nouvActe.Sujet.Nom = nomFichier

        ' A leading non-digit character is dropped from the stored name.
        If Not IsNumeric(Strings.Left(nouvActe.Sujet.Nom, 1)) Then
            nouvActe.Sujet.Nom = Mid$(nouvActe.Sujet.Nom, 2)
        End If
        nouvActe.InfoEv = NewLineToPipe(Notes.Text)
        If NouveauFichier Then
            ' The first six characters are kept, so a drive colon such as "C:" survives while any
            ' later colon is removed.
            nomFichier = Strings.Left(nomFichier, 6) & Replace(Mid$(nomFichier, 7), ":", texteVide)
            nomFichier = nomFichier & ".tmt"
        End If
        ' This only warns; creation continues.
        If Ecran.nouveauFichier AndAlso Len(Dir$(nomFichier)) > 0 Then
            MessageBox.Show(
                "Le nouveau fichier " & nomFichier & " existe déjà !" & vbCrLf &
                "Annulez la création de ce fichier sans l'enregistrer et ouvrez le fichier existant.",
                "Fichier existant", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Inserting then removing index 1 replaces the first entry in place, so TabActes must
        ' already hold at least one entry.
        TabActes.Insert(0, nouvActe)
        TabActes.RemoveAt(1)
        If Not Ecran.CadreActe.Visible Then
            FichierOuvert(typ)
        End If
        Ecran.SousLieuActe.BeginUpdate()
        Ecran.SousLieuActe.Items.Clear()
        Ecran.SousLieuActe.Items.Add("")
        ' Prefixing a backslash makes InStrRev find at least position 1; +2 skips the backslash
        ' and the type letter.
        codeCommune = Mid$(antislash & nomFichier, InStrRev(antislash & nomFichier, antislash, , CompareMethod.Text) + 2, lgNum)
        For Each ligne In Commune.Items
            ' Commune items end with their code, so the last nine characters are searched and the
            ' name before the last space is added.
            If InStr(Strings.Right(ligne, 9), codeCommune, CompareMethod.Text) > 0 Then
                Ecran.SousLieuActe.Items.Add(Strings.Left(ligne, InStrRev(ligne, espace, , CompareMethod.Text) - 1))
            End If
        Next
        If lieuDit IsNot Nothing Then
            For Each ligne In lieuDit
                ' lieuDit lines are read as "code<Tab>place"; empty lines are skipped.
                If Len(ligne) > 0 AndAlso Strings.Left(ligne, InStr(ligne, vbTab, CompareMethod.Text) - 1) = codeCommune Then
                    Ecran.SousLieuActe.Items.Add(Mid$(ligne, InStr(ligne, vbTab, CompareMethod.Text) + 1))
                End If
            Next
        End If
        Ecran.SousLieuActe.EndUpdate()
        ' Reuses the closing checks so OK and closing the window validate the same way.
        Accueil_FormClosing(Me, New FormClosingEventArgs(CloseReason.UserClosing, False))
    End Sub

End Class
