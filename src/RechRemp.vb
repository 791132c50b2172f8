' Lets the user search the records in TabActes for a piece of text and optionally replace it. The
' text can be matched as a substring or as a whole field, with or without case, and phonetically
' for names, in whichever groups of fields are checked. The search handler lists matching records
' in ListActes.Liste; it first adds sort keys that end with the record index, then rewrites each
' key as a display line. The replace handler walks every record, edits a working copy field by
' field, puts changed copies back at the same index and shows the count in LabelNb. The two
' handlers share LabelNb: the replace handler accepts an empty replacement text only once LabelNb
' holds text, which either handler writes. Option Compare Text makes every = between strings in
' this file ignore case, so whole-field matching ignores case whatever OptionRespCasse says.
Option Compare Text
''' <summary>
''' Works on program-wide state rather than on values it keeps itself: the record list TabActes,
''' whose index 0 is never scanned here, the record index n, the flags modifFichier and modifFiche,
''' and the result list ListActes.Liste.
''' </summary>
Friend Class RechRemp

    ''' <summary>
    ''' On closing, ChargeActe(n) loads the record at index n. n is shared with
    ''' BoutonChercher_Click, whose display loop assigns it once per listed record, so closing loads
    ''' whichever index n holds at that moment.
    ''' </summary>
    Private Sub RechRemp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ChargeActe(n)  ' on revient à l'acte initial.
    End Sub
    Private Sub OptionNom_CheckedChanged(sender As Object, e As EventArgs) Handles OptionNom.CheckedChanged
        ' Phonetic matching is applied only in the name tests, so its box can be used only while
        ' the name box is checked. Disabling it leaves its Checked state as it was; the search
        ' reads correspPhon only inside the name term, so the setting has no effect when names are
        ' not scanned.
        OptionCorrespPhon.Enabled = OptionNom.Checked
    End Sub
    ''' <summary>
    ''' Validates the input, tests each record from index 1 with a single Boolean expression, and
    ''' fills the list with the matches. No record in TabActes is changed. The expression covers
    ''' these fields: names, first names and professions for twelve persons; ages for ten, leaving
    ''' out Veuvage1 and Veuvage2; notes in InfoEv plus each person's Info; places in NaisLieu and
    ''' NaisLieu2 only; widowhood in the Info of Veuvage1 and Veuvage2, which the notes test also
    ''' reads.
    ''' </summary>
    Private Sub BoutonChercher_Click(sender As Object, e As EventArgs) Handles BoutonChercher.Click

        ' Stays 0 when neither mode box is checked; both halves of the record test then require 1
        ' or 2, so no record matches and the list ends empty.
        Dim option_corresp As Integer ' 1 pour texte  2 pour mot complet
        If OptionCorrespTexte.Checked Then option_corresp = 1
        ' If both boxes were checked, this later line wins and the mode is whole-field.
        If OptionCorrespTout.Checked Then option_corresp = 2
        ' A checked box means a case-sensitive search.
        Dim option_casse As CompareMethod = IIf(OptionRespCasse.Checked, CompareMethod.Binary, CompareMethod.Text)
        ' Read from Checked even while the box is disabled; see OptionNom_CheckedChanged.
        Dim correspPhon As Boolean = OptionCorrespPhon.Checked

        ' The seven flags gate the seven groups of the record test; each group is joined with
        ' AndAlso, so an unchecked group's fields are never read.
        Dim option_parcoursNom As Boolean = OptionNom.Checked
        Dim option_parcoursPrenom As Boolean = OptionPrenom.Checked
        Dim option_parcoursAge As Boolean = OptionAge.Checked
        Dim option_parcoursProf As Boolean = OptionProf.Checked
        Dim option_parcoursNotes As Boolean = OptionNotes.Checked
        Dim option_parcoursLieu As Boolean = OptionLieu.Checked
        Dim option_parcoursVeuvage As Boolean = OptionVeuvage.Checked

        ' Taken as typed: leading or trailing spaces are part of the text that must match.
        Dim NomRech As String = TextRech.Text
        ' PhonRech is compared only with the stored codes NomPhon and NomPhon2, and only when the
        ' phonetic box is checked.
        Dim PhonRech As String = Phonetique((NomRech))

        ' An empty search text would match everywhere in substring mode, so it is refused here
        ' before any record is read.
        If Len(NomRech) = 0 Then
            MsgBox("Vous devez taper du texte dans la case Rechercher.", MsgBoxStyle.Exclamation, "Recherche impossible")
            TextRech.Focus()
            Exit Sub
        End If
        ' True only when all seven flags are False; at least one group must be scanned.
        If Not (option_parcoursNom Or option_parcoursPrenom Or option_parcoursAge _
                   Or option_parcoursProf Or option_parcoursNotes Or option_parcoursLieu Or option_parcoursVeuvage) Then
            MsgBox("Vous devez cocher au moins un type de données à parcourir.", MsgBoxStyle.Exclamation, "Recherche impossible")
            Exit Sub
        End If

        ' The wait cursor stays until the list is built; it is restored after the With block.
        Cursor = Cursors.WaitCursor
        With ListActes.Liste
            ' Redraw is suspended while items are added and resumed by EndUpdate after the display
            ' loop, so the list is repainted once.
            .BeginUpdate()
            .Items.Clear()
            ' With Sorted on, each Add below places the key in order, so the keys decide the order
            ' in which the results appear.
            .Sorted = True

            ' The loop bound is read once and index 0 is never tested. In text mode each group
            ' adds up InStr results: InStr gives 0 when the text is absent and its 1-based
            ' position otherwise, so a sum above 0 means at least one field holds the text.
            ' Example: NomRech "Mar" against Pere.Nom "Lemarchand" gives 0 under Binary but 3
            ' under Text compare, so that record passes only when case is ignored. A field that
            ' holds Nothing gives 0 from InStr.
            For boucle = 1 To TabActes.Count - 1
                ' In VB, + and > bind before Not, Not before And, and And before Or, so each name
                ' group reads (Not correspPhon And textSum > 0) Or (correspPhon And phonSum > 0).
                ' In the phonetic form only the two subjects are matched through their codes
                ' NomPhon and NomPhon2; parents, widowhood persons and witnesses are still matched
                ' by plain text. The whole-field half repeats the groups with = in place of InStr;
                ' under Option Compare Text those equalities ignore case.
                If (option_corresp = 1 _
            AndAlso ((option_parcoursNom AndAlso (Not correspPhon _
                    And InStr(TabActes(boucle).Sujet.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Sujet2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage1.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin1.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin3.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin4.Nom, NomRech, option_casse) > 0 _
                 Or correspPhon _
                    And InStr(TabActes(boucle).NomPhon, PhonRech, option_casse) _
                    + InStr(TabActes(boucle).NomPhon2, PhonRech, option_casse) _
                    + InStr(TabActes(boucle).Pere.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage1.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin1.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin2.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin3.Nom, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin4.Nom, NomRech, option_casse) > 0 _
                 )) _
                Or (option_parcoursPrenom _
                    AndAlso (InStr(TabActes(boucle).Sujet.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Sujet2.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage1.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere2.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere2.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage2.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin1.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin2.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin3.Prenoms, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin4.Prenoms, NomRech, option_casse) > 0)) _
                Or (option_parcoursAge AndAlso InStr(TabActes(boucle).Sujet.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Sujet2.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere2.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere2.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin1.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin2.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin3.Age, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin4.Age, NomRech, option_casse) > 0) _
                Or (option_parcoursProf AndAlso InStr(TabActes(boucle).Sujet.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Sujet2.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage1.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere2.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere2.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage2.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin1.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin2.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin3.Profession, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin4.Profession, NomRech, option_casse) > 0) _
                Or (option_parcoursNotes AndAlso InStr(TabActes(boucle).InfoEv, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Sujet.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Sujet2.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage1.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Pere2.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Mere2.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage2.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin1.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin2.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin3.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Temoin4.Info, NomRech, option_casse) > 0) _
                Or (option_parcoursLieu AndAlso InStr(TabActes(boucle).NaisLieu, NomRech, option_casse) _
                    + InStr(TabActes(boucle).NaisLieu2, NomRech, option_casse) > 0) _
                 Or (option_parcoursVeuvage AndAlso InStr(TabActes(boucle).Veuvage1.Info, NomRech, option_casse) _
                    + InStr(TabActes(boucle).Veuvage2.Info, NomRech, option_casse) > 0))) _
                Or (option_corresp = 2 _
                    AndAlso ((option_parcoursNom AndAlso (Not correspPhon _
                    And (TabActes(boucle).Sujet.Nom = NomRech Or TabActes(boucle).Sujet2.Nom = NomRech _
                    Or TabActes(boucle).Pere.Nom = NomRech Or TabActes(boucle).Mere.Nom = NomRech _
                    Or TabActes(boucle).Veuvage1.Nom = NomRech Or TabActes(boucle).Pere2.Nom = NomRech _
                    Or TabActes(boucle).Mere2.Nom = NomRech Or TabActes(boucle).Veuvage2.Nom = NomRech _
                    Or TabActes(boucle).Temoin1.Nom = NomRech Or TabActes(boucle).Temoin2.Nom = NomRech _
                    Or TabActes(boucle).Temoin3.Nom = NomRech Or TabActes(boucle).Temoin4.Nom = NomRech) _
                 Or correspPhon _
                    And (TabActes(boucle).NomPhon = PhonRech Or TabActes(boucle).NomPhon2 = PhonRech _
                    Or TabActes(boucle).Pere.Nom = NomRech Or TabActes(boucle).Mere.Nom = NomRech _
                    Or TabActes(boucle).Veuvage1.Nom = NomRech Or TabActes(boucle).Pere2.Nom = NomRech Or TabActes(boucle).Mere2.Nom = NomRech _
                    Or TabActes(boucle).Veuvage2.Nom = NomRech _
                    Or TabActes(boucle).Temoin1.Nom = NomRech Or TabActes(boucle).Temoin2.Nom = NomRech _
                    Or TabActes(boucle).Temoin3.Nom = NomRech Or TabActes(boucle).Temoin4.Nom = NomRech) _
                 )) _
                            Or (option_parcoursPrenom AndAlso (TabActes(boucle).Sujet.Prenoms = NomRech Or TabActes(boucle).Sujet2.Prenoms = NomRech _
                    Or TabActes(boucle).Pere.Prenoms = NomRech Or TabActes(boucle).Pere2.Prenoms = NomRech Or TabActes(boucle).Mere.Prenoms = NomRech _
                    Or TabActes(boucle).Veuvage1.Prenoms = NomRech Or TabActes(boucle).Mere2.Prenoms = NomRech Or TabActes(boucle).Veuvage2.Prenoms = NomRech _
                    Or TabActes(boucle).Temoin1.Prenoms = NomRech Or TabActes(boucle).Temoin2.Prenoms = NomRech _
                    Or TabActes(boucle).Temoin3.Prenoms = NomRech Or TabActes(boucle).Temoin4.Prenoms = NomRech)) _
                   Or (option_parcoursAge AndAlso (TabActes(boucle).Sujet.Age = NomRech Or TabActes(boucle).Sujet2.Age = NomRech _
                    Or TabActes(boucle).Pere.Age = NomRech Or TabActes(boucle).Mere.Age = NomRech Or TabActes(boucle).Pere2.Age = NomRech Or TabActes(boucle).Mere2.Age = NomRech _
                    Or TabActes(boucle).Temoin1.Age = NomRech _
                    Or TabActes(boucle).Temoin2.Age = NomRech Or TabActes(boucle).Temoin3.Age = NomRech _
                    Or TabActes(boucle).Temoin4.Age = NomRech)) _
                    Or (option_parcoursProf AndAlso (TabActes(boucle).Sujet.Profession = NomRech Or TabActes(boucle).Sujet2.Profession = NomRech Or TabActes(boucle).Pere.Profession = NomRech Or TabActes(boucle).Mere.Profession = NomRech _
                        Or TabActes(boucle).Veuvage1.Profession = NomRech Or TabActes(boucle).Pere2.Profession = NomRech Or TabActes(boucle).Mere2.Profession = NomRech Or TabActes(boucle).Veuvage2.Profession = NomRech _
                        Or TabActes(boucle).Temoin1.Profession = NomRech Or TabActes(boucle).Temoin2.Profession = NomRech Or TabActes(boucle).Temoin3.Profession = NomRech Or TabActes(boucle).Temoin4.Profession = NomRech)) _
                    Or (option_parcoursNotes AndAlso (TabActes(boucle).InfoEv = NomRech Or TabActes(boucle).Sujet.Info = NomRech Or TabActes(boucle).Sujet2.Info = NomRech Or TabActes(boucle).Pere.Info = NomRech Or TabActes(boucle).Mere.Info = NomRech Or TabActes(boucle).Veuvage1.Info = NomRech Or TabActes(boucle).Pere2.Info = NomRech Or TabActes(boucle).Mere2.Info = NomRech Or TabActes(boucle).Veuvage2.Info = NomRech _
                    Or TabActes(boucle).Temoin1.Info = NomRech Or TabActes(boucle).Temoin2.Info = NomRech Or TabActes(boucle).Temoin3.Info = NomRech Or TabActes(boucle).Temoin4.Info = NomRech)) _
                    Or (option_parcoursLieu AndAlso (TabActes(boucle).NaisLieu = NomRech Or TabActes(boucle).NaisLieu2 = NomRech)) _
                    Or (option_parcoursVeuvage AndAlso (TabActes(boucle).Veuvage1.Info = NomRech Or TabActes(boucle).Veuvage2.Info = NomRech)))) Then
                    ' This first entry is a sort key, not display text: NomTri, then
                    ' Sujet.Prenoms, then the date in formatDateCourteEnvers form, then the record
                    ' index written by maskNum. Sorted on, the list orders matches by the sort
                    ' form of the name, then by first names, then by the date text; the index at
                    ' the end lets the loop below find each record again.
                    .Items.Add(TabActes(boucle).NomTri & TabActes(boucle).Sujet.Prenoms _
                    & Format(TabActes(boucle).Dat, formatDateCourteEnvers) & Format(boucle, maskNum))
                End If
            Next
            ' Taken before the rewrite; the count does not change because items are replaced in
            ' place, none added or removed.
            Dim max As Integer = .Items.Count - 1
            ' Mono sorts the list again each time an item is replaced: it stays in key order while
            ' the keys give way to the display text.
            .Sorted = False
            ' boucle now counts list positions starting at 0, not record indices; the record index
            ' read from each item goes into n.
            boucle = 0
            ' With no match, max is -1 and the loop body never runs.
            Do While boucle <= max
                ' The last lgNum characters of each key are the record index written by
                ' Format(boucle, maskNum). This holds only while indices stay below 100000: index
                ' 123456 formats as "123456", and Right(…, lgNum) reads back 23456.
                n = Val(Strings.Right(.Items.Item(boucle).ToString, lgNum))
                ' LSet pads or cuts a text to exactly 25 characters: a 10-character name gets 15
                ' trailing spaces and a 30-character one keeps its first 25, so each column starts
                ' at the same offset. RSet right-aligns the date in 10 characters, using
                ' formatDateCourte when the hour part of Dat is 0 and texte4y otherwise. The line
                ' ends with "   A" and the index in maskNum form.
                .Items(boucle) = LSet(TabActes(n).Sujet.Nom & espace & TabActes(n).Sujet.Prenoms, 25) _
                & espace & LSet(TabActes(n).Sujet2.Nom & espace & TabActes(n).Sujet2.Prenoms, 25) & espace _
                & RSet(Format(TabActes(n).Dat, IIf(Hour(TabActes(n).Dat) = 0, formatDateCourte, texte4y)), 10) _
                & "   A" & Format(n, maskNum)
                ' Do While has no counter of its own, so the position is advanced here; leaving it
                ' out would loop forever on position 0.
                boucle += 1
            Loop
            ' Ends the update opened above; the list is repainted once with all display lines.
            .EndUpdate()
            ' After any search LabelNb holds text, even with zero matches, which lets
            ' BoutonRemplacer_Click accept an empty replacement.
            LabelNb.Text = .Items.Count & " actes trouvés"
            ' Shows the container that holds the list, then BringToFront raises the list above its
            ' sibling controls.
            .Parent.Show()
            .BringToFront()
        End With
        ' Restores the cursor set at the start of the scan.
        Cursor = Cursors.Default
        modifFichier = True
    End Sub

    ''' <summary>
    ''' Applies the same settings as the search, then visits every record from index 1, not only
    ''' those listed by a search. Each checked group is edited in ActeTemp, field by field, and a
    ''' record is written back only when modifFiche shows that a field changed. compte counts
    ''' changed fields: a field is counted once however many occurrences Replace rewrites in it.
    ''' </summary>
    Private Sub BoutonRemplacer_Click(sender As Object, e As EventArgs) Handles BoutonRemplacer.Click

        ' Used only by Replace below; the Contains tests compare ordinally, with case, and the =
        ' tests follow Option Compare Text, so neither reads this setting.
        Dim option_casse As CompareMethod = IIf(OptionRespCasse.Checked, CompareMethod.Binary, CompareMethod.Text)
        Dim correspPhon As Boolean = OptionCorrespPhon.Checked
        Dim option_parcoursNom As Boolean = OptionNom.Checked
        Dim option_parcoursPrenom As Boolean = OptionPrenom.Checked
        Dim option_parcoursAge As Boolean = OptionAge.Checked
        Dim option_parcoursProf As Boolean = OptionProf.Checked
        Dim option_parcoursNotes As Boolean = OptionNotes.Checked
        Dim option_parcoursLieu As Boolean = OptionLieu.Checked
        Dim option_parcoursVeuvage As Boolean = OptionVeuvage.Checked

        Dim NomRech As String = TextRech.Text
        ' NomRemp may be empty, which deletes the matched text: replacing "veuve " by nothing
        ' turns "veuve Martin" into "Martin".
        Dim NomRemp As String = TextRemp.Text
        Dim PhonRech As String = Phonetique((NomRech))

        ' Shared flag: cleared here and again after each record, so it only ever reflects the
        ' record being edited.
        modifFiche = False  ' booléen utilisé pour indiquer la modif de l'acte
        ' Starts at 0 and is shown in LabelNb at the end.
        Dim compte As Long
        Dim option_corresp As Long ' 1 pour texte  2 pour mot complet : long car sert aussi de valeur numérique
        ' A single-line If: Texte sets 1 without looking at Tout; otherwise Tout sets 2; with
        ' neither checked the mode stays 0, no group below runs, and the count reported is 0.
        If OptionCorrespTexte.Checked Then option_corresp = 1 Else If OptionCorrespTout.Checked Then option_corresp = 2
        ' Replaced by the record at each index on the first line of the loop.
        Dim ActeTemp As New ActeType
        ' Same refusal of an empty search text as in the search handler.
        If Len(NomRech) = 0 Then
            MsgBox("Vous devez taper du texte dans la case Rechercher.", MsgBoxStyle.Exclamation, "Recherche impossible")
            TextRech.Focus()
            Exit Sub
        End If

        ' An empty replacement is refused only while LabelNb is empty; once a search or a replace
        ' has written a count there, an empty NomRemp goes through and deletes the text.
        If Len(NomRemp) = 0 And Len(LabelNb.Text) = 0 Then
            MsgBox("Vous devez d'abord taper du texte dans la case Remplacer, ou faire la recherche simple pour voir l'étendue des remplacements prévus.", MsgBoxStyle.Exclamation, "Rechercher-remplacer")
            TextRemp.Focus()
            Exit Sub
        End If
        ' Same rule as the search: at least one group of fields must be chosen.
        If Not (option_parcoursNom Or option_parcoursPrenom Or option_parcoursAge _
                   Or option_parcoursProf Or option_parcoursNotes Or option_parcoursLieu Or option_parcoursVeuvage) Then
            MsgBox("Vous devez cocher au moins un type de données à parcourir.", MsgBoxStyle.Exclamation, "Recherche impossible")
            Exit Sub
        End If

        ' Restored after the loop, before the count is shown.
        Cursor = Cursors.WaitCursor
        ' The bound is read once; the Insert and RemoveAt pair below leaves the list the same
        ' length, so every index up to it stays valid.
        For boucle = 1 To TabActes.Count - 1
            ' The record is edited through ActeTemp and put back at its index only if a field
            ' changed.
            ActeTemp = TabActes(boucle)
            ' A field that was never filled holds Nothing, which the InStr of the search takes as
            ' empty but String.Contains cannot take: the fields looked at are made empty first.
            Vide(ActeTemp.Sujet) : Vide(ActeTemp.Sujet2) : Vide(ActeTemp.Pere) : Vide(ActeTemp.Mere) : Vide(ActeTemp.Veuvage1) : Vide(ActeTemp.Pere2)
            Vide(ActeTemp.Mere2) : Vide(ActeTemp.Veuvage2) : Vide(ActeTemp.Temoin1) : Vide(ActeTemp.Temoin2) : Vide(ActeTemp.Temoin3) : Vide(ActeTemp.Temoin4)
            ' Record-level text fields get the same treatment as the persons' fields, so the
            ' Contains tests below never meet Nothing in InfoEv, Lieu, NaisLieu or NaisLieu2.
            ActeTemp.InfoEv &= texteVide : ActeTemp.Lieu &= texteVide : ActeTemp.NaisLieu &= texteVide : ActeTemp.NaisLieu2 &= texteVide
            ' Twelve persons are scanned in each group: the two subjects, four parents, two
            ' widowhood persons and four witnesses.
            If option_parcoursNom Then
                ' Substring mode: String.Contains compares ordinally and with case, whatever
                ' option_casse says; Replace then rewrites every occurrence under option_casse.
                If option_corresp = 1 Then 'on applique le replace partout
                    'on remplace partout : on utilise la fonction Replace fournie par VB, plus simple
                    If ActeTemp.Sujet.Nom.Contains(NomRech) Then
                        ' Replace with empty Start and Count arguments starts at 1 and replaces
                        ' all occurrences: "Martin dit Martin" with NomRech "Martin" and NomRemp
                        ' "Martyn" becomes "Martyn dit Martyn", and compte still grows by 1.
                        ActeTemp.Sujet.Nom = Replace(ActeTemp.Sujet.Nom, NomRech, NomRemp, , , option_casse)
                        ' NomTri and NomPhon are rebuilt from Sujet.Nom as EnregistrerActe makes
                        ' them whenever the name changes. The search uses NomTri as the start of
                        ' its sort key.
                        ActeTemp.NomTri = ActeTemp.Sujet.Nom : ActeTemp.NomPhon = Phonetique(ActeTemp.NomTri)
                        ' One count per changed field; modifFiche marks the record for writing
                        ' back.
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Nom.Contains(NomRech) Then
                        ActeTemp.Sujet2.Nom = Replace(ActeTemp.Sujet2.Nom, NomRech, NomRemp, , , option_casse)
                        ' As for the first subject, the sort and phonetic forms follow the new
                        ' name, so a later phonetic search still finds the second subject.
                        ActeTemp.NomTri2 = ActeTemp.Sujet2.Nom : ActeTemp.NomPhon2 = Phonetique(ActeTemp.NomTri2)
                        compte += 1 : modifFiche = True
                    End If
                    ' Parents, widowhood persons and witnesses have no derived fields here; only
                    ' the name itself changes.
                    If ActeTemp.Pere.Nom.Contains(NomRech) Then
                        ActeTemp.Pere.Nom = Replace(ActeTemp.Pere.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Nom.Contains(NomRech) Then
                        ActeTemp.Mere.Nom = Replace(ActeTemp.Mere.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Nom.Contains(NomRech) Then
                        ActeTemp.Veuvage1.Nom = Replace(ActeTemp.Veuvage1.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Nom.Contains(NomRech) Then
                        ActeTemp.Pere2.Nom = Replace(ActeTemp.Pere2.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Nom.Contains(NomRech) Then
                        ActeTemp.Mere2.Nom = Replace(ActeTemp.Mere2.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Nom.Contains(NomRech) Then
                        ActeTemp.Veuvage2.Nom = Replace(ActeTemp.Veuvage2.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Nom.Contains(NomRech) Then
                        ActeTemp.Temoin1.Nom = Replace(ActeTemp.Temoin1.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Nom.Contains(NomRech) Then
                        ActeTemp.Temoin2.Nom = Replace(ActeTemp.Temoin2.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Nom.Contains(NomRech) Then
                        ActeTemp.Temoin3.Nom = Replace(ActeTemp.Temoin3.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Nom.Contains(NomRech) Then
                        ActeTemp.Temoin4.Nom = Replace(ActeTemp.Temoin4.Nom, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                ElseIf option_corresp = 2 Then 'on applique en remplaçant uniquement seuls cases complètes
                    ' Whole-field mode: the = follows Option Compare Text, so "DUPONT" equals
                    ' "Dupont" and the whole field becomes NomRemp, its case included.
                    If ActeTemp.Sujet.Nom = NomRech Then
                        ' NomTri and NomPhon are rebuilt from the new name exactly as in substring
                        ' mode.
                        ActeTemp.Sujet.Nom = NomRemp : ActeTemp.NomTri = ActeTemp.Sujet.Nom : ActeTemp.NomPhon = Phonetique(ActeTemp.NomTri)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Nom = NomRech Then
                        ' NomTri2 and NomPhon2 are rebuilt from Sujet2.Nom in the same way.
                        ActeTemp.Sujet2.Nom = NomRemp : ActeTemp.NomTri2 = ActeTemp.Sujet2.Nom : ActeTemp.NomPhon2 = Phonetique(ActeTemp.NomTri2)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Nom = NomRech Then
                        ActeTemp.Pere.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Nom = NomRech Then
                        ActeTemp.Mere.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Nom = NomRech Then
                        ActeTemp.Veuvage1.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Nom = NomRech Then
                        ActeTemp.Pere2.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Nom = NomRech Then
                        ActeTemp.Mere2.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Nom = NomRech Then
                        ActeTemp.Veuvage2.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Nom = NomRech Then
                        ' modifFiche is set before the count here; the order of the two
                        ' assignments changes nothing.
                        ActeTemp.Temoin1.Nom = NomRemp : modifFiche = True
                        compte += 1
                    End If
                    If ActeTemp.Temoin2.Nom = NomRech Then
                        ActeTemp.Temoin2.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Nom = NomRech Then
                        ActeTemp.Temoin3.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Nom = NomRech Then
                        ActeTemp.Temoin4.Nom = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                End If
            End If

            ' No derived field is built from first names in this code; the search reads
            ' Sujet.Prenoms directly into its sort key, so the new value is used at the next
            ' search.
            If option_parcoursPrenom Then
                If option_corresp = 1 Then 'on applique le replace partout
                    ' Same ordinal Contains test as for names, then Replace under option_casse.
                    If ActeTemp.Sujet.Prenoms.Contains(NomRech) Then
                        ActeTemp.Sujet.Prenoms = Replace(ActeTemp.Sujet.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Prenoms.Contains(NomRech) Then
                        ActeTemp.Sujet2.Prenoms = Replace(ActeTemp.Sujet2.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Prenoms.Contains(NomRech) Then
                        ActeTemp.Pere.Prenoms = Replace(ActeTemp.Pere.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Prenoms.Contains(NomRech) Then
                        ActeTemp.Mere.Prenoms = Replace(ActeTemp.Mere.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Prenoms.Contains(NomRech) Then
                        ActeTemp.Veuvage1.Prenoms = Replace(ActeTemp.Veuvage1.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Prenoms.Contains(NomRech) Then
                        ActeTemp.Pere2.Prenoms = Replace(ActeTemp.Pere2.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Prenoms.Contains(NomRech) Then
                        ActeTemp.Mere2.Prenoms = Replace(ActeTemp.Mere2.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Prenoms.Contains(NomRech) Then
                        ActeTemp.Veuvage2.Prenoms = Replace(ActeTemp.Veuvage2.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Prenoms.Contains(NomRech) Then
                        ActeTemp.Temoin1.Prenoms = Replace(ActeTemp.Temoin1.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Prenoms.Contains(NomRech) Then
                        ActeTemp.Temoin2.Prenoms = Replace(ActeTemp.Temoin2.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Prenoms.Contains(NomRech) Then
                        ActeTemp.Temoin3.Prenoms = Replace(ActeTemp.Temoin3.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Prenoms.Contains(NomRech) Then
                        ActeTemp.Temoin4.Prenoms = Replace(ActeTemp.Temoin4.Prenoms, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If

                ElseIf option_corresp = 2 Then 'on applique en remplaçant uniquement seuls cases complètes
                    ' Whole-field comparison, case ignored through Option Compare Text.
                    If ActeTemp.Sujet.Prenoms = NomRech Then
                        ActeTemp.Sujet.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Prenoms = NomRech Then
                        ActeTemp.Sujet2.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Prenoms = NomRech Then
                        ActeTemp.Pere.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Prenoms = NomRech Then
                        ActeTemp.Mere.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Prenoms = NomRech Then
                        ActeTemp.Veuvage1.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Prenoms = NomRech Then
                        ActeTemp.Pere2.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Prenoms = NomRech Then
                        ActeTemp.Mere2.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Prenoms = NomRech Then
                        ActeTemp.Veuvage2.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Prenoms = NomRech Then
                        ActeTemp.Temoin1.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Prenoms = NomRech Then
                        ActeTemp.Temoin2.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Prenoms = NomRech Then
                        ActeTemp.Temoin3.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Prenoms = NomRech Then
                        ActeTemp.Temoin4.Prenoms = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                End If
            End If
            ' Ages are handled as text: with NomRech "25" and NomRemp "30", substring mode turns
            ' "25 ans" into "30 ans". This group includes Veuvage1 and Veuvage2, which the
            ' search's age test leaves out.
            If option_parcoursAge Then
                If option_corresp = 1 Then 'on applique le replace partout
                    ' Same ordinal Contains test followed by Replace under option_casse.
                    If ActeTemp.Sujet.Age.Contains(NomRech) Then
                        ActeTemp.Sujet.Age = Replace(ActeTemp.Sujet.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Age.Contains(NomRech) Then
                        ActeTemp.Sujet2.Age = Replace(ActeTemp.Sujet2.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Age.Contains(NomRech) Then
                        ActeTemp.Pere.Age = Replace(ActeTemp.Pere.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Age.Contains(NomRech) Then
                        ActeTemp.Mere.Age = Replace(ActeTemp.Mere.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Age.Contains(NomRech) Then
                        ActeTemp.Veuvage1.Age = Replace(ActeTemp.Veuvage1.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Age.Contains(NomRech) Then
                        ActeTemp.Pere2.Age = Replace(ActeTemp.Pere2.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Age.Contains(NomRech) Then
                        ActeTemp.Mere2.Age = Replace(ActeTemp.Mere2.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Age.Contains(NomRech) Then
                        ActeTemp.Veuvage2.Age = Replace(ActeTemp.Veuvage2.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Age.Contains(NomRech) Then
                        ActeTemp.Temoin1.Age = Replace(ActeTemp.Temoin1.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Age.Contains(NomRech) Then
                        ActeTemp.Temoin2.Age = Replace(ActeTemp.Temoin2.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Age.Contains(NomRech) Then
                        ActeTemp.Temoin3.Age = Replace(ActeTemp.Temoin3.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Age.Contains(NomRech) Then
                        ActeTemp.Temoin4.Age = Replace(ActeTemp.Temoin4.Age, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                ElseIf option_corresp = 2 Then 'on applique en remplaçant uniquement seuls cases complètes
                    ' Only an age equal to the whole search text is replaced; "25 ans" does not
                    ' equal "25".
                    If ActeTemp.Sujet.Age = NomRech Then
                        ActeTemp.Sujet.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Age = NomRech Then
                        ActeTemp.Sujet2.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Age = NomRech Then
                        ActeTemp.Pere.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Age = NomRech Then
                        ActeTemp.Mere.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Age = NomRech Then
                        ActeTemp.Veuvage1.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Age = NomRech Then
                        ActeTemp.Pere2.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Age = NomRech Then
                        ActeTemp.Mere2.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Age = NomRech Then
                        ActeTemp.Veuvage2.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Age = NomRech Then
                        ActeTemp.Temoin1.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Age = NomRech Then
                        ActeTemp.Temoin2.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Age = NomRech Then
                        ActeTemp.Temoin3.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Age = NomRech Then
                        ActeTemp.Temoin4.Age = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                End If
            End If

            ' Professions of all twelve persons, in the same order as the name group.
            If option_parcoursProf Then
                If option_corresp = 1 Then 'on applique le replace partout
                    If ActeTemp.Sujet.Profession.Contains(NomRech) Then
                        ActeTemp.Sujet.Profession = Replace(ActeTemp.Sujet.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Profession.Contains(NomRech) Then
                        ActeTemp.Sujet2.Profession = Replace(ActeTemp.Sujet2.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Profession.Contains(NomRech) Then
                        ActeTemp.Pere.Profession = Replace(ActeTemp.Pere.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Profession.Contains(NomRech) Then
                        ActeTemp.Mere.Profession = Replace(ActeTemp.Mere.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Profession.Contains(NomRech) Then
                        ActeTemp.Veuvage1.Profession = Replace(ActeTemp.Veuvage1.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Profession.Contains(NomRech) Then
                        ActeTemp.Pere2.Profession = Replace(ActeTemp.Pere2.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Profession.Contains(NomRech) Then
                        ActeTemp.Mere2.Profession = Replace(ActeTemp.Mere2.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Profession.Contains(NomRech) Then
                        ActeTemp.Veuvage2.Profession = Replace(ActeTemp.Veuvage2.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Profession.Contains(NomRech) Then
                        ActeTemp.Temoin1.Profession = Replace(ActeTemp.Temoin1.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Profession.Contains(NomRech) Then
                        ActeTemp.Temoin2.Profession = Replace(ActeTemp.Temoin2.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Profession.Contains(NomRech) Then
                        ActeTemp.Temoin3.Profession = Replace(ActeTemp.Temoin3.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Profession.Contains(NomRech) Then
                        ActeTemp.Temoin4.Profession = Replace(ActeTemp.Temoin4.Profession, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                ElseIf option_corresp = 2 Then 'on applique en remplaçant uniquement seuls cases complètes
                    ' Whole-field replacement of professions, case ignored.
                    If ActeTemp.Sujet.Profession = NomRech Then
                        ActeTemp.Sujet.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Profession = NomRech Then
                        ActeTemp.Sujet2.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Profession = NomRech Then
                        ActeTemp.Pere.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Profession = NomRech Then
                        ActeTemp.Mere.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Profession = NomRech Then
                        ActeTemp.Veuvage1.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Profession = NomRech Then
                        ActeTemp.Pere2.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Profession = NomRech Then
                        ActeTemp.Mere2.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Profession = NomRech Then
                        ActeTemp.Veuvage2.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Profession = NomRech Then
                        ActeTemp.Temoin1.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Profession = NomRech Then
                        ActeTemp.Temoin2.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Profession = NomRech Then
                        ActeTemp.Temoin3.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Profession = NomRech Then
                        ActeTemp.Temoin4.Profession = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                End If
            End If

            ' Thirteen fields: the record's own InfoEv first, then the Info of each of the twelve
            ' persons.
            If option_parcoursNotes Then
                If option_corresp = 1 Then 'on applique le replace partout
                    If ActeTemp.InfoEv.Contains(NomRech) Then
                        ActeTemp.InfoEv = Replace(ActeTemp.InfoEv, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet.Info.Contains(NomRech) Then
                        ActeTemp.Sujet.Info = Replace(ActeTemp.Sujet.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Info.Contains(NomRech) Then
                        ActeTemp.Sujet2.Info = Replace(ActeTemp.Sujet2.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Info.Contains(NomRech) Then
                        ActeTemp.Pere.Info = Replace(ActeTemp.Pere.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Info.Contains(NomRech) Then
                        ActeTemp.Mere.Info = Replace(ActeTemp.Mere.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Info.Contains(NomRech) Then
                        ActeTemp.Veuvage1.Info = Replace(ActeTemp.Veuvage1.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Info.Contains(NomRech) Then
                        ActeTemp.Pere2.Info = Replace(ActeTemp.Pere2.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Info.Contains(NomRech) Then
                        ActeTemp.Mere2.Info = Replace(ActeTemp.Mere2.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Info.Contains(NomRech) Then
                        ActeTemp.Veuvage2.Info = Replace(ActeTemp.Veuvage2.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Info.Contains(NomRech) Then
                        ActeTemp.Temoin1.Info = Replace(ActeTemp.Temoin1.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Info.Contains(NomRech) Then
                        ActeTemp.Temoin2.Info = Replace(ActeTemp.Temoin2.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Info.Contains(NomRech) Then
                        ActeTemp.Temoin3.Info = Replace(ActeTemp.Temoin3.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Info.Contains(NomRech) Then
                        ActeTemp.Temoin4.Info = Replace(ActeTemp.Temoin4.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                ElseIf option_corresp = 2 Then 'on applique en remplaçant uniquement seuls cases complètes
                    ' In whole-field mode a note is replaced only when its entire text equals
                    ' NomRech.
                    If ActeTemp.InfoEv = NomRech Then
                        ActeTemp.InfoEv = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet.Info = NomRech Then
                        ActeTemp.Sujet.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Sujet2.Info = NomRech Then
                        ActeTemp.Sujet2.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere.Info = NomRech Then
                        ActeTemp.Pere.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere.Info = NomRech Then
                        ActeTemp.Mere.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage1.Info = NomRech Then
                        ActeTemp.Veuvage1.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Pere2.Info = NomRech Then
                        ActeTemp.Pere2.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Mere2.Info = NomRech Then
                        ActeTemp.Mere2.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Info = NomRech Then
                        ActeTemp.Veuvage2.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin1.Info = NomRech Then
                        ActeTemp.Temoin1.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin2.Info = NomRech Then
                        ActeTemp.Temoin2.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin3.Info = NomRech Then
                        ActeTemp.Temoin3.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Temoin4.Info = NomRech Then
                        ActeTemp.Temoin4.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                End If
            End If
            ' Three places are scanned here: Lieu as well as NaisLieu and NaisLieu2, while the
            ' search's place test reads only the last two.
            If option_parcoursLieu Then
                If option_corresp = 1 Then 'on applique le replace partout
                    ' Lieu, NaisLieu and NaisLieu2 were normalised with texteVide before this
                    ' block, so Contains is called on a String.
                    If ActeTemp.Lieu.Contains(NomRech) Then
                        ActeTemp.Lieu = Replace(ActeTemp.Lieu, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.NaisLieu.Contains(NomRech) Then
                        ActeTemp.NaisLieu = Replace(ActeTemp.NaisLieu, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.NaisLieu2.Contains(NomRech) Then
                        ActeTemp.NaisLieu2 = Replace(ActeTemp.NaisLieu2, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                ElseIf option_corresp = 2 Then 'on applique en remplaçant uniquement seuls cases complètes
                    ' Whole-field replacement of places, case ignored.
                    If ActeTemp.Lieu = NomRech Then
                        ActeTemp.Lieu = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.NaisLieu = NomRech Then
                        ActeTemp.NaisLieu = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.NaisLieu2 = NomRech Then
                        ActeTemp.NaisLieu2 = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                End If
            End If
            ' Veuvage1.Info and Veuvage2.Info are also in the notes group above, so with both
            ' boxes checked they are tested again here against the text that pass left, and each
            ' pass that changes them adds 1 to compte.
            If option_parcoursVeuvage Then
                If option_corresp = 1 Then 'on applique le replace partout
                    ' Same ordinal Contains test followed by Replace under option_casse.
                    If ActeTemp.Veuvage1.Info.Contains(NomRech) Then
                        ActeTemp.Veuvage1.Info = Replace(ActeTemp.Veuvage1.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Info.Contains(NomRech) Then
                        ActeTemp.Veuvage2.Info = Replace(ActeTemp.Veuvage2.Info, NomRech, NomRemp, , , option_casse)
                        compte += 1 : modifFiche = True
                    End If
                ElseIf option_corresp = 2 Then 'on applique en remplaçant uniquement seuls cases complètes
                    ' Whole-field form: after a notes pass with the same mode, a field already set
                    ' to NomRemp is matched again only if NomRemp equals NomRech.
                    If ActeTemp.Veuvage1.Info = NomRech Then
                        ActeTemp.Veuvage1.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                    If ActeTemp.Veuvage2.Info = NomRech Then
                        ActeTemp.Veuvage2.Info = NomRemp
                        compte += 1 : modifFiche = True
                    End If
                End If
            End If
            ' Only records with at least one changed field are written back; the others are left
            ' in TabActes as they were.
            If modifFiche = True Then ' A l'indice boucle, on remplace l'acte par le nouvel acte  ActeTemp modifié
                ' Inserting ActeTemp at boucle shifts the old record to boucle + 1, and RemoveAt
                ' drops it, so the list keeps its length and order with only this slot replaced.
                TabActes.Insert(boucle, ActeTemp)
                TabActes.RemoveAt(boucle + 1)
                ' Set only when a record actually changed; the flag stays as it was when nothing
                ' matched.
                modifFichier = True
            End If
            ' Cleared so the next record starts unmarked; without this one changed record would
            ' cause every later record to be written back.
            modifFiche = False
        Next
        Cursor = Cursors.Default
        ' Reports changed fields, not records: one record with two changed fields adds 2. Writing
        ' this text also lets a later replace accept an empty replacement.
        LabelNb.Text = compte & " remplacements faits"
    End Sub

    ''' <summary>
    ''' Normalises the five text fields of one person, ByRef so the change lands in the person held
    ''' by ActeTemp.
    ''' </summary>
    Private Sub Vide(ByRef p As PersoType)
        ' Concatenation with & turns a field that holds Nothing into a String, so the Contains
        ' calls made on these fields after it never run on Nothing.
        p.Nom &= texteVide : p.Prenoms &= texteVide : p.Age &= texteVide : p.Profession &= texteVide : p.Info &= texteVide
    End Sub
End Class
