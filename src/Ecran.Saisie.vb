' Event handlers of the record-entry form: help and about menus, adding, duplicating, deleting and
' browsing records kept in TabActes, filtering keys typed into date, surname, first-name and age
' boxes, and tidying those boxes when focus leaves them. Browsing runs over indexes 1 to
' TabActes.Count - 1. NumAct shows the current number and its Tag keeps the number last accepted.
' Setting NumAct.Text raises NumAct_TextChanged, which calls EnregistrerActe and then lets
' ChargeActe load the new number. The handlers share form-level fields: keyAscii is left by the
' last KeyPress handler and read by Combo_TextChanged, n is the browse position, curseurdans is
' the first-name box chosen for menu insertion, and modifFiche marks the shown record as edited.
' Text comparison is case-insensitive throughout, so month abbreviations, Like patterns and InStr
' searches match any case.
Option Compare Text

Partial Friend Class Ecran
    Inherits Form

    Private Sub MenuAideF1_Click(sender As Object, e As EventArgs) Handles MenuAideF1.Click
        ' The help file is looked for in the executable's folder, under the assembly name with a
        ' .chm extension.
        LanceFichier(texteVide, My.Application.Info.DirectoryPath & antislash & My.Application.Info.AssemblyName & ".chm", True, False)
    End Sub

    Private Sub MenuDictionnaireDesDonnees_Click(sender As Object, e As EventArgs) Handles MenuDictionnaireDesDonnees.Click
        ' The data dictionary PDF is expected in the same folder as the executable.
        LanceFichier(texteVide, My.Application.Info.DirectoryPath & antislash & "ZENRAZO_Dictionnaire_des_donnees.pdf", True, False)
    End Sub

    Private Sub MenuAPropos_Click(sender As Object, e As EventArgs) Handles MenuAPropos.Click
        MsgBox(Application.ProductName & " v" & Application.ProductVersion & vbNewLine & "© " & My.Application.Info.CompanyName & " " &
            My.Application.Info.Copyright & vbNewLine & vbNewLine & My.Application.Info.Trademark, vbOKOnly, MenuAPropos.Text)
    End Sub

    Private Sub MenuQuitter_Click(sender As Object, e As EventArgs) Handles MenuQuitter.Click
        ' Quit goes through the same handler as closing the window, with a user-closing reason and
        ' Cancel False, so both paths behave alike.
        Ecran_FormClosing(Me, New FormClosingEventArgs(CloseReason.UserClosing, False))
    End Sub

    Private Sub MenuPrenom_Click(sender As Object, e As EventArgs) Handles _
        MenuPrenomA.Click, MenuPrenomB.Click, MenuPrenomD.Click, MenuPrenomE.Click, MenuPrenomF.Click, MenuPrenomG.Click, MenuPrenomH.Click, MenuPrenomI.Click, MenuPrenomJ.Click, MenuPrenomK.Click, MenuPrenomL.Click, MenuPrenomM.Click, MenuPrenomO.Click, MenuPrenomP.Click, MenuPrenomQ.Click, MenuPrenomR.Click, MenuPrenomS.Click, MenuPrenomT.Click, MenuPrenomU.Click, MenuPrenomW.Click, MenuPrenomMajA.Click, MenuPrenomMajB.Click, MenuPrenomMajD.Click, MenuPrenomMajE.Click, MenuPrenomMajF.Click, MenuPrenomMajG.Click, MenuPrenomMajH.Click, MenuPrenomMajI.Click, MenuPrenomMajJ.Click, MenuPrenomMajK.Click, MenuPrenomMajL.Click, MenuPrenomMajM.Click, MenuPrenomMajN.Click, MenuPrenomMajO.Click, MenuPrenomMajP.Click, MenuPrenomMajQ.Click, MenuPrenomMajR.Click, MenuPrenomMajS.Click, MenuPrenomMajT.Click, MenuPrenomMajU.Click, MenuPrenomMajW.Click

        ' Each item inserts its own text, so this one handler serves every first-name item.
        Dim choix As ToolStripMenuItem = sender

        ' Combo_Enter sets curseurdans only for boxes whose name contains Pren, and Prenoms_Leave
        ' clears it, so nothing is inserted without a first-name target. An item with empty text
        ' is ignored.
        If Not curseurdans Is Nothing And Len(choix.Text) > 0 Then
            ' A space separates the new name from existing text unless the text already ends in
            ' one: "Jean" plus "Marie" gives "Jean Marie", and so does "Jean " plus "Marie".
            If Len(curseurdans.Text) > 0 And Microsoft.VisualBasic.Right(curseurdans.Text, 1) <> espace Then
                curseurdans.Text &= espace
            End If
            curseurdans.Text &= choix.Text
            modifFiche = True
        End If

    End Sub

    ''' <summary>
    ''' Handles the button and Ctrl+N, and a MenuNouveau sender skips the checks below. Because Or
    ''' does not short-circuit, EnregistrerActe is called even for MenuNouveau; its result only
    ''' matters for the other senders.
    ''' </summary>
    Private Sub BoutonAjout_Click(eventSender As Object, eventArgs As EventArgs) Handles BoutonAjout.Click, MenuCtrlN.Click
        If EnregistrerActe() = True Or eventSender.Equals(MenuNouveau) Then
            ' Outside MenuNouveau, a record is appended only when person 1 has first names and the
            ' last record's subject has first names. With an empty TabActes the AndAlso stops
            ' before indexing.
            If eventSender.Equals(MenuNouveau) Or (Prenoms1.Text.Length > 0 And TabActes.Count > 0 AndAlso TabActes(TabActes.Count - 1).Sujet.Prenoms.Length > 0) Then
                ' Auto-save runs before adding when the current number ends in 0, for example when
                ' adding after record 20. It never runs for MenuNouveau.
                If Microsoft.VisualBasic.Right(NumAct.Text, 1) = texteZero And EnregAutoEnabled() And Not eventSender.Equals(MenuNouveau) Then
                    MenuEnreg_Click(MenuEnreg, New EventArgs())
                End If
                TabActes.Add(New ActeType With {.DateCree = Today})
                ' BoutonVaDernier's text holds the last record number and is raised in step with
                ' the Add above.
                BoutonVaDernier.Text = Val(BoutonVaDernier.Text) + 1
                ' Setting NumAct.Text raises NumAct_TextChanged while Tag still holds the old
                ' number, and that handler loads the new entry. Tag is updated only afterwards.
                NumAct.Text = BoutonVaDernier.Text
                NumAct.Tag = NumAct.Text
                ' The record place is the commune text without its last three characters, none for
                ' a member's ascendance. The list index is copied so both point to the same entry.
                LieuActe.Text = Microsoft.VisualBasic.Left(Accueil.Commune.Text, Math.Max(Len(Accueil.Commune.Text) - 3, 0))
                LieuActe.SelectedIndex = Accueil.Commune.SelectedIndex
                modifFiche = True
                DateActe.Focus()
            End If
        End If
    End Sub

    Private Sub BoutonDupliquer_Click(eventSender As Object, eventArgs As EventArgs) Handles BoutonDupliquer.Click
        ' Duplication needs a successful EnregistrerActe and a record date. While the date box has
        ' focus, person 1's first names must also be filled. EnregistrerActe runs in every case
        ' because And does not short-circuit.
        If EnregistrerActe() = True And Len(DateActe.Text) > 0 And (DateActe.Focused = False Or Len(Prenoms1.Text) > 0) Then
            ' Unlike adding, auto-save here triggers when the last record number ends in 1, for
            ' example when duplicating while the last record is 11.
            If Microsoft.VisualBasic.Right(BoutonVaDernier.Text, 1) = "1" And EnregAutoEnabled() Then
                MenuEnreg_Click(MenuEnreg, New EventArgs())
            End If
            ' The source is the record last accepted in NumAct.Tag. n is shared with the browse
            ' buttons and is left on this record, so Prec and Suiv step from there.
            n = Val(NumAct.Tag)
            TabActes.Add(TabActes(n))
            ' The numbering is the same as for adding: the copy becomes the last record and is
            ' loaded through NumAct_TextChanged.
            BoutonVaDernier.Text = Val(BoutonVaDernier.Text) + 1
            NumAct.Text = BoutonVaDernier.Text
            NumAct.Tag = NumAct.Text
            modifFiche = True
            DateActe.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Only digits and Backspace reach the box. The + and - keys browse to the next or previous
    ''' record instead of being typed, and every other key is replaced by zero so it is dropped.
    ''' </summary>
    Private Sub NumAct_KeyPress(sender As Object, e As KeyPressEventArgs) Handles NumAct.KeyPress
        keyAscii = Asc(e.KeyChar)
        Select Case keyAscii
            Case 48 To 57, 8 '          Chiffres, effacement arrière.
            Case 43
                keyAscii = 0
                BoutonSuiv_Click(sender, New EventArgs())
            Case 45
                keyAscii = 0
                BoutonPrec_Click(sender, New EventArgs())
            Case Else
                keyAscii = 0
        End Select
        e.KeyChar = Chr(keyAscii)
    End Sub

    Private Sub NumAct_TextChanged(sender As Object, e As EventArgs) Handles NumAct.TextChanged
        ' While Tag is empty or TabActes has no entries, a text change loads nothing.
        If TabActes.Count > 0 And Len(NumAct.Tag) > 0 Then
            ' Record 1 is loaded even when EnregistrerActe returns False. Because of Or,
            ' EnregistrerActe is still called in that case.
            If EnregistrerActe() Or NumAct.Text = "1" Then
                ChargeActe(Val(NumAct.Text))
            Else
                ' When the new number is not accepted, n and Tag fall back to the previous number,
                ' lowered by one when it now lies past the last index: with 5 entries (last index
                ' 4) and Tag 5, both become 4.
                n = NumAct.Tag
                If n > TabActes.Count - 1 Then
                    n -= 1
                End If
                NumAct.Tag = CStr(n)
            End If
        End If
    End Sub

    Private Sub BoutonVa1_Click(sender As Object, e As EventArgs) Handles BoutonVa1.Click
        ' The browse buttons only set NumAct.Text; NumAct_TextChanged does the loading.
        NumAct.Text = "1"
    End Sub

    Private Sub BoutonPrec_Click(sender As Object, e As EventArgs) Handles BoutonPrec.Click
        ' n wraps from the first record to the last: with 6 entries and n = 1, n becomes 6 and
        ' then 5, the last index. Index 0 is never reached.
        If n <= 1 Then n = TabActes.Count
        n -= 1
        ' When n already matches the shown number the text is left alone, so no reload is
        ' triggered.
        If n = Val(NumAct.Text) Then Exit Sub
        NumAct.Text = n
    End Sub

    Private Sub BoutonSuiv_Click(sender As Object, e As EventArgs) Handles BoutonSuiv.Click
        ' Forward wrap from the last index back to 1: with 6 entries and n = 5, n becomes 0 and
        ' then 1.
        If n >= TabActes.Count - 1 Then n = 0
        n += 1
        If n = Val(NumAct.Text) Then Exit Sub
        NumAct.Text = n
    End Sub

    Private Sub BoutonVaDernier_Click(sender As Object, e As EventArgs) Handles BoutonVaDernier.Click
        ' The last index, TabActes.Count - 1, is the last record number.
        NumAct.Text = TabActes.Count - 1
    End Sub

    Private Sub Date_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles _
        DateActe.KeyPress, DateNais1.KeyPress, DateNais2.KeyPress, DateDecesVeuv1.KeyPress, DateDecesVeuv2.KeyPress, DateDecesMere1.KeyPress, DateDecesPere1.KeyPress, DateDecesMere2.KeyPress, DateDecesPere2.KeyPress
        ' Each date box accepts both calendar forms: digits and ? for Gregorian dates, and the
        ' letters A-J, L-P and R-V for Republican month abbreviations.
        keyAscii = Asc(eventArgs.KeyChar)
        Select Case keyAscii
            Case 8, 48 To 57, 63, 65 To 74, 76 To 80, 82 To 86, 97 To 106, 108 To 112, 114 To 118 '          Effacement arrière, chiffres, ?, A-J, L-P, R-V.
                ' Accepted letters are stored in lowercase.
                keyAscii = Asc(LCase(Chr(keyAscii)))
            Case 52 To 57 '          4-9.
                If Len(DateActe.Text) = 0 Or Len(DateActe.Text) = 3 And Mid(DateActe.Text, 3, 1) = slash Then
                    DateActe.Text = DateActe.Text & texteZero & Chr(keyAscii) & slash
                    keyAscii = 0
                    DateActe.SelectionStart = DateActe.Text.Length
                End If
            ' The keys -, . and / all become slash, so 12-03-1850 is typed with slash separators.
            Case 45 To 47 '          -./
                keyAscii = Asc(slash)
            Case Else
                keyAscii = 0
        End Select
        eventArgs.KeyChar = Chr(keyAscii)
        ' Any accepted key marks the record modified and turns off MenuFusion.
        If keyAscii > 0 Then
            modifFiche = True
            If MenuFusion.Enabled Then MenuFusion.Enabled = False
        End If
    End Sub

    Private Sub Date_Leave(eventSender As Object, eventArgs As EventArgs) Handles _
        DateActe.Leave, DateNais1.Leave, DateNais2.Leave, DateDecesVeuv1.Leave, DateDecesVeuv2.Leave, DateDecesMere1.Leave, DateDecesPere1.Leave, DateDecesMere2.Leave, DateDecesPere2.Leave
        ' The typed text is kept in saisie, so the Republican form can still be shown after the
        ' box is rewritten in Gregorian form.
        Dim champ As TextBox = eventSender
        Dim saisie$ = champ.Text
        Dim TraitErr As Boolean = False
        ' Four-digit years and d/m/yyyy dates skip the Republican conversion. Other text is read
        ' as a Republican date when its month has at least two characters and its year is one
        ' digit, or two digits up to 14, for example "5/br/3" or "12/fr/14".
        If Not (saisie Like "####" Or saisie Like "#*/#*/####") Then
            If saisie Like "#*/??*/#" Or (saisie Like "#*/??*/##" And Val(Microsoft.VisualBasic.Right(saisie, 2)) <= 14) Then
                ' The month lies between the first slash and the next slash found from position 5.
                ' In "5/br/3" the slashes are at 2 and 5, so Mid takes 2 characters, "br".
                Dim mois$ = Mid(saisie, InStr(saisie, slash) + 1, InStr(5, saisie, slash) - InStr(saisie, slash) - 1)
                ' boucle, a shared field, becomes the month's zero-based index: the full name
                ' moisRevol(k) or its two-letter abbreviation maps to k - 1, so "br" gives 1. Any
                ' other month sets TraitErr.
                If mois = moisRevol(1) Or mois = "vr" Then
                    boucle = 0
                ElseIf mois = moisRevol(2) Or mois = "br" Then
                    boucle = 1
                ElseIf mois = moisRevol(3) Or mois = "fr" Then
                    boucle = 2
                ElseIf mois = moisRevol(4) Or mois = "no" Then
                    boucle = 3
                ElseIf mois = moisRevol(5) Or mois = "po" Then
                    boucle = 4
                ElseIf mois = moisRevol(6) Or mois = "vo" Then
                    boucle = 5
                ElseIf mois = moisRevol(7) Or mois = "ga" Then
                    boucle = 6
                ElseIf mois = moisRevol(8) Or mois = "fa" Then
                    boucle = 7
                ElseIf mois = moisRevol(9) Or mois = "pa" Then
                    boucle = 8
                ElseIf mois = moisRevol(10) Or mois = "mo" Then
                    boucle = 9
                ElseIf mois = moisRevol(11) Or mois = "to" Then
                    boucle = 10
                ElseIf mois = moisRevol(12) Or mois = "fo" Then
                    boucle = 11
                ElseIf mois = moisRevol(13) Or mois = "jc" Then
                    boucle = 12
                Else
                    TraitErr = True
                End If
                ' Adds days to the OLE Automation date that anRevol gives for the Republican year,
                ' counting 30 days per month and starting from day 1. For example, "5/br/3" gives
                ' anRevol(3) + 1*30 + 5 - 1. Complementary days ("jc", index 12) begin 360 days
                ' into the year. An unknown month leaves the text as typed.
                If Not TraitErr Then
                    champ.Text = FormatDateTime(DateTime.FromOADate(anRevol(Val(Mid(saisie, InStrRev(saisie, slash) + 1))) + boucle * 30 + Val(Microsoft.VisualBasic.Left(saisie, InStr(saisie, slash) - 1)) - 1), DateFormat.ShortDate)
                    ' saisie is rebuilt with the full month name in place of what was typed:
                    ' "5/br/3" becomes "5/" & moisRevol(2) & "/3".
                    saisie = Microsoft.VisualBasic.Left(saisie, InStr(saisie, slash)) & moisRevol(boucle + 1) & Mid(saisie, InStrRev(saisie, slash))
                End If
            End If
        End If
        ' saisie differs from the box only after a conversion. The Republican form is then kept in
        ' a label: always for the record date, and for a birth date only when the matching note
        ' does not already contain it.
        If saisie <> champ.Text Then
            If champ.Equals(DateActe) Then
                LabelDateRepu.Text = saisie
            End If
            If champ.Equals(DateNais1) And InStr(Note1.Text, saisie) = 0 Then
                LabelDateNaisRepu.Text = saisie
            End If
            If champ.Equals(DateNais2) And InStr(Note2.Text, saisie) = 0 Then
                LabelDateNaisRepu2.Text = saisie
            End If
            ' From here saisie holds the Gregorian text that is checked below.
            saisie = champ.Text
        End If
        ' A full date is reformatted as a short date. A year alone, or a partial date that parses
        ' once its ? marks become 1, is left as typed. Anything else is an error only for the
        ' record date; other boxes keep unreadable text without a message.
        If IsDate(saisie) Then
            champ.Text = FormatDateTime(CDate(saisie), DateFormat.ShortDate)
        ElseIf IsDate("01/01/" & saisie) Or IsDate(Replace(saisie, "?", "1")) Then
        ElseIf champ.Equals(DateActe) Then
            TraitErr = True
        End If
        ' TraitErr can also come from an unknown Republican month in any date box. The message
        ' then returns focus to the box.
        If TraitErr Then
            MsgBox("Impossible de détecter le format de date." & vbNewLine &
            "Veuillez resaisir la date au format JJ/MM/AAAA ou AAAA ou JJ/RRRR/AA.", vbCritical, "Date erronée")
            champ.Focus()
        End If
        ' The age check uses the first letter of the file name, past its folder. Person 1 is
        ' checked for every file not starting with "N". Person 2 is also checked when the file
        ' starts with "M".
        If (Mid(nomFichier, InStrRev(nomFichier, antislash) + 1, 1) <> "N" AndAlso Not AgeCoherent(1)) Or (Mid(nomFichier, InStrRev(nomFichier, antislash) + 1, 1) = "M" AndAlso Not AgeCoherent(2)) Then
            ' This is only a warning: the value is kept and focus stays where it went.
            MessageBox.Show("Les dates ne concordent pas avec l'âge.", "Incohérence de dates", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    Friend Sub BoutonSuppr_Click(sender As Object, e As EventArgs) Handles BoutonSuppr.Click
        If MsgBox("Voulez-vous vraiment supprimer ce relevé ?", vbCritical + vbYesNo, "Supprimer") = vbYes Then
            ' The record removed is the shown number, used directly as the TabActes index.
            Dim num% = Val(NumAct.Text)
            TabActes.RemoveAt(num)
            ' After removal the previous record is loaded; when record 1 was removed, the one now
            ' in its place.
            If num > 1 Then
                num -= 1
            End If
            ChargeActe(num)
            ' The last-number label drops by one after the reload. modifFichier, not modifFiche,
            ' flags the whole file as changed.
            BoutonVaDernier.Text = Val(BoutonVaDernier.Text) - 1
            modifFichier = True
        End If
    End Sub

    Private Sub Combo_Enter(eventSender As Object, eventArgs As EventArgs) Handles _
        Nom1.Enter, Prenoms1.Enter, Prof1.Enter, LieuOri1.Enter, PrenPere1.Enter, NomMere1.Enter, PrenMere1.Enter, Nom2.Enter, Prenoms2.Enter, Prof2.Enter, LieuOri2.Enter, PrenPere2.Enter, NomMere2.Enter, PrenMere2.Enter, TemNom1.Enter, TemPren1.Enter, TemProf1.Enter, LienTem1.Enter, TemNom2.Enter, TemPren2.Enter, TemProf2.Enter, LienTem2.Enter, TemNom3.Enter, TemPren3.Enter, TemProf3.Enter, LienTem3.Enter, TemNom4.Enter, TemPren4.Enter, TemProf4.Enter, LienTem4.Enter, ProfMere1.Enter, NomPere1.Enter, ProfPere1.Enter, ProfVeuv1.Enter, NomVeuv1.Enter, PrenVeuv1.Enter, LieuDecesVeuv1.Enter, LieuDecesMere1.Enter, LieuDecesPere1.Enter, NomPere2.Enter, ProfVeuv2.Enter, NomVeuv2.Enter, PrenVeuv2.Enter, ProfMere2.Enter, ProfPere2.Enter, LieuActe.Enter, SousLieuActe.Enter, LieuDecesVeuv2.Enter, LieuDecesMere2.Enter, LieuDecesPere2.Enter, SourceActe.Enter
        ' Entering any combo resets the menu target. Only boxes whose name contains Pren keep it,
        ' so first-name menu items never write into surnames, places or professions.
        curseurdans = eventSender
        If InStr(curseurdans.Name, "Pren") = 0 Then curseurdans = Nothing
    End Sub

    Private Sub Combo_TextChanged(sender As Object, e As EventArgs) Handles _
        Nom1.TextChanged, Prenoms1.TextChanged, Prof1.TextChanged, LieuOri1.TextChanged, PrenPere1.TextChanged, NomMere1.TextChanged, PrenMere1.TextChanged, Nom2.TextChanged, Prenoms2.TextChanged, Prof2.TextChanged, LieuOri2.TextChanged, PrenPere2.TextChanged, NomMere2.TextChanged, PrenMere2.TextChanged, TemNom1.TextChanged, TemPren1.TextChanged, TemProf1.TextChanged, LienTem1.TextChanged, TemNom2.TextChanged, TemPren2.TextChanged, TemProf2.TextChanged, LienTem2.TextChanged, TemNom3.TextChanged, TemPren3.TextChanged, TemProf3.TextChanged, LienTem3.TextChanged, TemNom4.TextChanged, TemPren4.TextChanged, TemProf4.TextChanged, LienTem4.TextChanged, ProfMere1.TextChanged, NomPere1.TextChanged, ProfPere1.TextChanged, ProfVeuv1.TextChanged, NomVeuv1.TextChanged, PrenVeuv1.TextChanged, LieuDecesVeuv1.TextChanged, LieuDecesMere1.TextChanged, LieuDecesPere1.TextChanged, NomPere2.TextChanged, ProfVeuv2.TextChanged, NomVeuv2.TextChanged, PrenVeuv2.TextChanged, ProfMere2.TextChanged, ProfPere2.TextChanged, LieuActe.TextChanged, SousLieuActe.TextChanged, LieuDecesVeuv2.TextChanged, LieuDecesMere2.TextChanged, LieuDecesPere2.TextChanged, SourceActe.TextChanged
        Dim combo As ComboBox = sender
        ' Once exactly two characters are in the box, ComboRoule is called with True, unless the
        ' list is already dropped down or the last key was Backspace. The Leave handlers call it
        ' with False. keyAscii is whatever the last KeyPress handler left, so a rejected key
        ' counts as 0.
        If Len(combo.Text) = 2 Then
            If Not combo.DroppedDown And Not keyAscii = Keys.Back Then ComboRoule(combo, True)
        End If
        ' Any text change, whether typed or set by code, marks the record modified and turns off
        ' MenuFusion.
        modifFiche = True
        If MenuFusion.Enabled Then MenuFusion.Enabled = False
    End Sub

    Private Sub ComboDesactiveRoulette(sender As Object, e As EventArgs) Handles _
        Nom1.MouseWheel, Prenoms1.MouseWheel, Prof1.MouseWheel, LieuOri1.MouseWheel, PrenPere1.MouseWheel, NomMere1.MouseWheel, PrenMere1.MouseWheel, Nom2.MouseWheel, Prenoms2.MouseWheel, Prof2.MouseWheel, LieuOri2.MouseWheel, PrenPere2.MouseWheel, NomMere2.MouseWheel, PrenMere2.MouseWheel, TemNom1.MouseWheel, TemPren1.MouseWheel, TemProf1.MouseWheel, LienTem1.MouseWheel, TemNom2.MouseWheel, TemPren2.MouseWheel, TemProf2.MouseWheel, LienTem2.MouseWheel, TemNom3.MouseWheel, TemPren3.MouseWheel, TemProf3.MouseWheel, LienTem3.MouseWheel, TemNom4.MouseWheel, TemPren4.MouseWheel, TemProf4.MouseWheel, LienTem4.MouseWheel, ProfMere1.MouseWheel, NomPere1.MouseWheel, ProfPere1.MouseWheel, ProfVeuv1.MouseWheel, NomVeuv1.MouseWheel, PrenVeuv1.MouseWheel, LieuDecesVeuv1.MouseWheel, LieuDecesMere1.MouseWheel, LieuDecesPere1.MouseWheel, NomPere2.MouseWheel, ProfVeuv2.MouseWheel, NomVeuv2.MouseWheel, PrenVeuv2.MouseWheel, ProfMere2.MouseWheel, ProfPere2.MouseWheel, LieuActe.MouseWheel, SousLieuActe.MouseWheel, LieuDecesVeuv2.MouseWheel, LieuDecesMere2.MouseWheel, LieuDecesPere2.MouseWheel, SourceActe.MouseWheel

        ' Marking the wheel event as handled stops the wheel from stepping through the combo's
        ' items.
        Dim eventargs As HandledMouseEventArgs = e
        eventargs.Handled = True

    End Sub

    Private Sub Nom_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        Nom1.KeyPress, NomMere1.KeyPress, Nom2.KeyPress, NomMere2.KeyPress, TemNom1.KeyPress, TemNom2.KeyPress, TemNom3.KeyPress, TemNom4.KeyPress, NomPere1.KeyPress, NomVeuv1.KeyPress, NomPere2.KeyPress, NomVeuv2.KeyPress
        keyAscii = Asc(e.KeyChar)
        Select Case keyAscii
            ' Rejected keys are ! to &, * + and comma, digits and : to >, @, [ to `, and codes 123
            ' to 191. Letters, space, apostrophe, parentheses, - . /, ?, control keys and codes
            ' from 192 up all pass.
            Case 33 To 38, 42 To 44, 48 To 62, 64, 91 To 96, 123 To 191
                keyAscii = 0
            Case Else
                ' Accepted keys go through ChangeCasse with 2 as its second argument. KeyChar is
                ' set from keyAscii afterwards, so any change ChangeCasse makes to keyAscii is
                ' what the box receives.
                ligne = ChangeCasse(CType(sender, ComboBox).Text, 2, keyAscii, texteVide)
        End Select
        e.KeyChar = Chr(keyAscii)
        If keyAscii > 0 Then modifFiche = True
    End Sub

    Private Sub Nom_Leave(eventSender As Object, eventArgs As EventArgs) Handles _
        Nom1.Leave, NomMere1.Leave, Nom2.Leave, NomMere2.Leave, TemNom1.Leave, TemNom2.Leave, TemNom3.Leave, TemNom4.Leave, NomPere1.Leave, NomVeuv1.Leave, NomPere2.Leave, NomVeuv2.Leave
        Dim combo As ComboBox = eventSender
        If combo.DroppedDown Then ComboRoule(combo, False)
        ' Surnames are linked in pairs by typ: for typ 1 with act type letter G, Nom1 and
        ' NomMere2; for other typ 1 records, Nom1 and Nom2; for typ 2 and 3, Nom1 and NomPere1,
        ' plus Nom2 and NomPere2 for typ 2. Leaving the first box of a pair copies it into its
        ' partner when the partner is empty or still holds the stored old value. Leaving the
        ' partner copies back only when the first box still equals the compared old value.
        If typ = 1 And lettreTypeAct(Accueil.TypeActe.SelectedIndex) = "G" Then
            Dim nomLie$ = NomMere2.Text
            If eventSender.Equals(Nom1) And (nomLie = Nom1Old Or Len(nomLie) = 0) Then
                nomLie = Nom1.Text
                NomMere2.Text = nomLie
            End If
            If eventSender.Equals(NomMere2) And Nom1.Text = Nom2Old And Len(nomLie) > 0 Then Nom1.Text = nomLie
        ElseIf typ = 1 Then
            Dim nomLie$ = Nom2.Text
            ' For example, with typ 1, Nom1Old MARTIN and Nom2 MARTIN, changing Nom1 to MARTINE
            ' also changes Nom2. A Nom2 typed as DUPONT is kept.
            If eventSender.Equals(Nom1) And (nomLie = Nom1Old Or Len(nomLie) = 0) Then
                nomLie = Nom1.Text
                Nom2.Text = nomLie
            End If
            If eventSender.Equals(Nom2) And Nom1.Text = Nom2Old And Len(nomLie) > 0 Then Nom1.Text = nomLie
        ElseIf typ = 2 Or typ = 3 Then
            Dim nomLie$ = NomPere1.Text
            If eventSender.Equals(Nom1) And (nomLie = Nom1Old Or Len(nomLie) = 0) Then
                nomLie = Nom1.Text
                NomPere1.Text = nomLie
            End If
            If eventSender.Equals(NomPere1) And Nom1.Text = NomPere1Old And Len(nomLie) > 0 Then Nom1.Text = nomLie
            If typ = 2 Then
                nomLie = NomPere2.Text
                If eventSender.Equals(Nom2) And (nomLie = Nom2Old Or Len(nomLie) = 0) Then
                    nomLie = Nom2.Text
                    NomPere2.Text = nomLie
                End If
                If eventSender.Equals(NomPere2) And Nom2.Text = NomPere2Old And Len(nomLie) > 0 Then Nom2.Text = nomLie
            End If
        End If
        ' A non-empty surname is added to the lists of all twelve surname boxes, so a name typed
        ' once can be picked in any of them.
        If Len(combo.Text) > 0 Then
            AjouteDansListe(Nom1, combo.Text)
            AjouteDansListe(Nom2, combo.Text)
            AjouteDansListe(NomPere1, combo.Text)
            AjouteDansListe(NomPere2, combo.Text)
            AjouteDansListe(NomMere1, combo.Text)
            AjouteDansListe(NomMere2, combo.Text)
            AjouteDansListe(NomVeuv1, combo.Text)
            AjouteDansListe(NomVeuv2, combo.Text)
            AjouteDansListe(TemNom1, combo.Text)
            AjouteDansListe(TemNom2, combo.Text)
            AjouteDansListe(TemNom3, combo.Text)
            AjouteDansListe(TemNom4, combo.Text)
            ' The previous values that the links compare against are updated for typ 1, 2 and 3.
            If typ = 1 Or typ = 2 Or typ = 3 Then
                If eventSender.Equals(Nom1) Then
                    Nom1Old = combo.Text
                ElseIf eventSender.Equals(Nom2) Then
                    Nom2Old = combo.Text
                ElseIf eventSender.Equals(NomPere1) Then
                    NomPere1Old = combo.Text
                ElseIf eventSender.Equals(NomPere2) Then
                    NomPere2Old = combo.Text
                End If
            End If
        End If
    End Sub

    Private Sub Prenoms_KeyPress(sender As Object, e As KeyPressEventArgs) Handles _
        Prenoms1.KeyPress, PrenPere1.KeyPress, PrenMere1.KeyPress, Prenoms2.KeyPress, PrenPere2.KeyPress, PrenMere2.KeyPress, TemPren1.KeyPress, TemPren2.KeyPress, TemPren3.KeyPress, TemPren4.KeyPress, PrenVeuv1.KeyPress, PrenVeuv2.KeyPress
        keyAscii = Asc(e.KeyChar)
        Dim combo As ComboBox = sender
        Select Case keyAscii
            ' Letters, accented codes 224 to 252, space, double quote, apostrophe, parentheses,
            ' comma, - . / and Backspace go through ChangeCasse with 1 and the character just
            ' before the caret. For example, with "jean-" and the caret at 5, Mid gives "-". At
            ' the start of the box no previous character is passed.
            Case 8, 65 To 90, 97 To 122, 32, 34, 39 To 41, 44, 45 To 47, 224 To 252
                If combo.SelectionStart > 0 Then
                    ligne = ChangeCasse(combo.Text, 1, keyAscii, Mid(combo.Text, combo.SelectionStart, 1))
                Else
                    ligne = ChangeCasse(combo.Text, 1, keyAscii, texteVide)
                End If
            Case 43
                ' "+" is replaced by croixFeu when the field already has text.
                If Len(combo.Text) > 0 Then keyAscii = Asc(croixFeu)
            Case Else
                keyAscii = 0
        End Select
        e.KeyChar = Chr(keyAscii)
        If keyAscii > 0 Then modifFiche = True
    End Sub

    Private Sub Prenoms_Leave(eventSender As Object, eventArgs As EventArgs) Handles _
        Prenoms1.Leave, PrenPere1.Leave, PrenMere1.Leave, Prenoms2.Leave, PrenPere2.Leave, PrenMere2.Leave, TemPren1.Leave, TemPren2.Leave, TemPren3.Leave, TemPren4.Leave, PrenVeuv1.Leave, PrenVeuv2.Leave
        Dim combo As ComboBox = eventSender
        If combo.DroppedDown Then ComboRoule(combo, False)
        If Len(combo.Text) > 0 Then
            ' Same pooling as for surnames, over all twelve first-name boxes.
            AjouteDansListe(Prenoms1, combo.Text)
            AjouteDansListe(Prenoms2, combo.Text)
            AjouteDansListe(PrenPere1, combo.Text)
            AjouteDansListe(PrenPere2, combo.Text)
            AjouteDansListe(PrenMere1, combo.Text)
            AjouteDansListe(PrenMere2, combo.Text)
            AjouteDansListe(PrenVeuv1, combo.Text)
            AjouteDansListe(PrenVeuv2, combo.Text)
            AjouteDansListe(TemPren1, combo.Text)
            AjouteDansListe(TemPren2, combo.Text)
            AjouteDansListe(TemPren3, combo.Text)
            AjouteDansListe(TemPren4, combo.Text)
        End If
        ' Leaving a first-name box clears the menu target, so first-name menu items do nothing
        ' until such a box is entered again.
        curseurdans = Nothing
    End Sub

    Private Sub Age_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles _
        Age1.KeyPress, Age2.KeyPress, TemAge1.KeyPress, TemAge2.KeyPress, TemAge3.KeyPress, TemAge4.KeyPress, AgeMere1.KeyPress, AgePere1.KeyPress, AgeMere2.KeyPress, AgePere2.KeyPress
        keyAscii = Asc(eventArgs.KeyChar)
        ' ChangeCasse runs with 0 before the filter, so the filter checks whatever code it leaves
        ' in keyAscii.
        ligne = ChangeCasse(CType(eventSender, TextBox).Text, 0, keyAscii, texteVide)
        Select Case keyAscii
            ' Accepted keys are Ctrl+C, Backspace, Ctrl+V, Ctrl+X, space, / and digits, the
            ' lowercase letters a c e h j m n s v, and ~. An uppercase letter is dropped unless
            ' ChangeCasse has lowered it.
            Case 3, 8, 22, 24, 32, 47 To 57, 97, 99, 101, 104, 106, 109, 110, 115, 118, 126
            Case Else
                keyAscii = 0
        End Select
        eventArgs.KeyChar = Chr(keyAscii)
        If keyAscii > 0 Then
            modifFiche = True
            If MenuFusion.Enabled Then MenuFusion.Enabled = False
        End If
    End Sub

    Private Sub Age_Leave(sender As Object, e As EventArgs) Handles Age1.Leave, Age2.Leave
        Dim boite As TextBox = sender
        ' The person number is the last character of the box name: Age1 checks person 1 and Age2
        ' checks person 2.
        If Not AgeCoherent(CInt(Val(Microsoft.VisualBasic.Right(boite.Name, 1)))) Then
            MessageBox.Show("Les dates ne concordent pas avec l'âge.", "Incohérence de dates", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        ' For typ 3, a filled Age2 moves focus on to Sexe2.
        If typ = 3 And boite Is Age2 And Age2.Text.Length > 0 Then Sexe2.Focus()
    End Sub

End Class
