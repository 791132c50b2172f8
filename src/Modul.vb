' Holds the shared state and helpers of a program for entering birth, marriage and death records.
' TabActes lists the acts of the open file, with entry 0 used as a header record. Main fills
' lookup lists and reads the command line, then opens or creates a file, or converts an older
' length-prefixed file with TMAO2ZENRAZO. ChargeActe copies one act into the Ecran form and
' EnregistrerActe copies it back, both steered by the module field typ (1, 2 or 3). Dates keep
' their precision in the hour: 0 for a full date, 1 for a year only, 4 for a partial date. Fields
' such as n, boucle, tablo and ligne are shared scratch space, so the order of calls matters.
Option Compare Text

Imports System.ComponentModel
Imports System.IO
Imports System.Text

Module Modul

    ''' <summary>
    ''' These Win32 imports take handles as 32-bit Integer, so ComboRoule passes Handle.ToInt32.
    ''' TMAO2ZENRAZO calls OemToChar with a destination buffer of the same length as its source.
    ''' </summary>
    Friend Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    Friend Declare Function GetShortPathName Lib "kernel32.dll" Alias "GetShortPathName" (ByVal lpszLongPath As String, ByVal lpszShortPath As String, ByVal lBuffer As Integer) As Integer
    Friend Declare Function GetExitCodeProcess Lib "kernel32.dll" (hProcess As Integer, ByRef lpExitCode As Integer) As Integer
    Friend Declare Function OpenProcess Lib "kernel32.dll" (dwDesiredAccess As Integer, bInheritHandle As Integer, dwProcessId As Integer) As Integer
    Friend Declare Function OemToChar Lib "user32.dll" Alias "OemToCharA" (ByVal lpszSrc As String, ByVal lpszDst As String) As Integer

    ''' <summary>
    ''' One record of the older format as read by FileGet in TMAO2ZENRAZO: 17 strings in file order.
    ''' </summary>
    <Runtime.InteropServices.ComVisible(False)> Public Structure ActeTMType
        Dim nom, prenoms As String
        Dim info1, info2, info3, info4 As String
        Dim nom2, prenoms2 As String
        Dim info5, info6, info7, info8 As String
        Dim txtDate As String
        Dim info9, info10, info11, info12 As String
    End Structure

    ''' <summary>
    ''' One person in an act. Feu is bound to the "décédé" check boxes by ChargeActe and
    ''' EnregistrerActe. Age, DateDeces and the other members are stored as free text and are never
    ''' parsed into numbers or dates.
    ''' </summary>
    <Runtime.InteropServices.ComVisible(False), Serializable()> Public Structure PersoType
        Dim Nom, Prenoms As String
        Dim Feu As Boolean
        Dim Age, Profession, DateDeces, LieuDeces, Info As String
    End Structure

    ''' <summary>
    ''' One act. Dat, NaisDate and NaisDate2 use the hour encoding that DateTexte decodes. Annee
    ''' holds the act year, and ChargeActe shows no act date when it is 0. Pere2, Mere2 and Veuvage1
    ''' to 3 are filled differently for each typ (see ChargeActe). NomTri copies the surname and
    ''' NomPhon holds its Phonetique code. In TabActes(0), Sujet.Nom holds the file code and
    ''' Sujet.Prenoms the commune name, which AppTitleUpdate shows.
    ''' </summary>
    <Runtime.InteropServices.ComVisible(False), Serializable()> Public Structure ActeType
        Dim Annee As Short
        Dim Dat As Date, DateRepu, Lieu, SousLieu, Source, CleUnique, InfoEv As String
        Dim Sujet As PersoType, NomPhon, NomTri, Sexe As String
        Dim NaisDate As Date, NaisDateRepu, NaisLieu As String, Pere, Mere, Veuvage1 As PersoType
        Dim Sujet2 As PersoType, NomPhon2, NomTri2, Sexe2 As String
        Dim NaisDate2 As Date, NaisDateRepu2, NaisLieu2 As String, Pere2, Mere2, Veuvage2, Veuvage3 As PersoType
        Dim Temoin1, Temoin2, Temoin3, Temoin4 As PersoType
        Dim DateCree, DateModif As Date
    End Structure

    ''' <summary>
    ''' Width of the five-digit code. TMAO2ZENRAZO compares the last lgNum characters of each
    ''' Accueil.Commune item with the digits that follow the letter of the file name.
    ''' </summary>
    Friend Const maskNum As String = "00000"
    Friend Const lgNum As Integer = 5

    ''' <summary>
    ''' Buffer that FileGet in TMAO2ZENRAZO fills with one old-format record at a time.
    ''' </summary>
    Friend acteTM As ActeTMType
    ''' <summary>
    ''' All acts of the open file. Index 0 is the header record and is never loaded by ChargeActe,
    ''' which only loads indexes 1 and up. FichierFermer empties the list, header included.
    ''' </summary>
    Friend TabActes As New List(Of ActeType)
    ''' <summary>
    ''' Shared scratch fields. n is the current act index for ChargeActe and EnregistrerActe, but
    ''' the record count inside TMAO2ZENRAZO. boucle is the loop counter of ChargeActe, Dossier,
    ''' GetFileName, Main and TMAO2ZENRAZO. typ selects the act layout that ChargeActe and
    ''' EnregistrerActe follow. Calling one of these routines from inside another's loop over the
    ''' same field would change that loop.
    ''' </summary>
    Friend n, typ, boucle As Integer

    ''' <summary>
    ''' modifFichier marks the whole file as changed; modifFiche marks the act on screen as edited.
    ''' EnregistrerActe writes the form back only when modifFiche is set, and ChargeActe clears it
    ''' after loading. When tempoEcoule is set, EnregistrerActe saves the file at once.
    ''' </summary>
    Friend modifFichier, modifFiche, tempoEcoule, TMNotesSimples As Boolean

    ''' <summary>
    ''' Main fills moisGreg and moisRevol with an empty first element, so month k is at index k.
    ''' lettreTypeAct, libelleTypeAct and numTypeAct are parallel twelve-entry lists, and lieuDit
    ''' holds the lines of lieuxdits.txt.
    ''' </summary>
    Friend moisGreg(), moisRevol(), lieuDit(), lettreTypeAct(), libelleTypeAct() As String
    Friend numTypeAct As Integer()
    Friend sources As String()
    ''' <summary>
    ''' Indexes 1 to 15 are filled by Main. ChargeActe compares them with Date.ToOADate day numbers
    ''' and treats entry k as the first day of year k. Index 0 is never set.
    ''' </summary>
    Friend anRevol(15) As Integer
    ''' <summary>
    ''' Scratch array that Dossier, GetFileName, Main and TMAO2ZENRAZO overwrite, so its contents do
    ''' not survive a call to any of them. ArrangeTableau's ByRef parameter of the same name shadows
    ''' it.
    ''' </summary>
    Friend tablo As String()
    Friend texteFichier As String
    ''' <summary>
    ''' Second path. Main sets it from the command line, TMAO2ZENRAZO sets it to its output file,
    ''' and ValideNomFichier names it in its error message. nomFichier is the path of the file
    ''' currently open.
    ''' </summary>
    Friend nomFichier2 As String = ""
    Friend nomFichier As String
    ''' <summary>
    ''' erreurs collects one line for each date that Txt2Date rejects. ligne is shared scratch text,
    ''' reused like tablo.
    ''' </summary>
    Friend ligne, erreurs As String

    ''' <summary>
    ''' Text pieces kept as fields and used throughout for building and comparing strings.
    ''' barreSautLigne stands for a line break inside stored text. A leading plusFeu on a name is
    ''' moved by CoupeNomPrenoms to a trailing croixFeu on the first names.
    ''' </summary>
    Friend texteVide As String = ""
    Friend espace As String = " "
    Friend slash As String = "/"
    Friend antislash As String = Path.DirectorySeparatorChar
    Friend texteZero As String = "0"
    Friend texte2Zeros As String = "00"
    Friend texte4Zeros As String = "0000"
    Friend texte4y As String = "yyyy"
    Friend formatDateCourte As String = "dd/MM/yyyy"
    Friend formatDateCourteEnvers As String = "yyyy/MM/dd"
    Friend parentheseOuvrante As String = "("
    Friend parentheseFermante As String = ")"
    Friend point As String = "."
    Friend virgule As String = ","
    Friend virguleEspace As String = ", "
    Friend pointVirgule As String = ";"
    Friend tiret As String = "-"
    Friend barreSautLigne As String = "|"
    Friend symbNais As String = "°"
    Friend NMaj As String = "N"
    Friend veuv As String = "V."
    Friend plusFeu As String = "+"
    Friend croixFeu As String = "†"
    ''' <summary>
    ''' The first character of some menu texts holds their on/off state, which EnregAutoEnabled and
    ''' ImprimerTableEpousesEnabled read back.
    ''' </summary>
    Friend optionMenuActive As String = "■"
    Friend optionMenuInactive As String = "□"

    ''' <summary>
    ''' Adds a text to a combo box list unless it is empty or already present. Every + is removed
    ''' first, so "+DUPONT" is added as "DUPONT". A Nothing argument becomes empty and is ignored.
    ''' Items.Contains compares with String.Equals, so a change of case counts as a new item.
    ''' </summary>
    Friend Sub AjouteDansListe(ByRef combox As ComboBox, ByVal nouveau As String)
        If nouveau Is Nothing Then : nouveau = "" : End If
        nouveau = Replace(nouveau, plusFeu, texteVide)
        If Not nouveau Is Nothing AndAlso Not String.IsNullOrEmpty(nouveau) Then
            If (combox.Items.Count = 0 And Len(nouveau) > 0) Or (combox.Items.Count > 0 AndAlso Not combox.Items.Contains(nouveau)) Then combox.Items.Add(nouveau)
        End If
    End Sub

    ''' <summary>
    ''' Builds the window title from the assembly name, the bare file name up to its first dot, the
    ''' header record's commune name and the last action. Example: nomfi C:\x\N12345.tmt, header
    ''' Prenoms "Ville" and lastAction "modifié" give "* AssemblyName - N12345 Ville (modifié)". The
    ''' action is shown only when there is a file name. FichierFermer relies on the " - " separator
    ''' to cut the title back.
    ''' </summary>
    Friend Sub AppTitleUpdate(ByVal nomfi As String, ByVal lastAction As String)
        Dim Titre As String = My.Application.Info.AssemblyName
        If Len(nomfi) > 0 Then
            ' Prefixing the separator makes InStrRev find one even when nomfi has no folder, in
            ' which case Mid returns the whole name.
            nomfi = Mid(antislash + nomfi, InStrRev(antislash + nomfi, antislash) + 1)
            ' Appending a dot makes InStr succeed for a name without an extension. Left then keeps
            ' the text before the first dot.
            nomfi = Left(nomfi, InStr(nomfi + point, point) - 1)
            Titre = Titre + " - " + nomfi
        End If
        If TabActes.Count > 0 Then
            Titre = Titre + espace + TabActes(0).Sujet.Prenoms
        End If
        If Len(lastAction) > 0 And Len(nomfi) > 0 Then
            Titre = Titre + espace + parentheseOuvrante + lastAction + parentheseFermante
            If lastAction = "modifié" Then : Titre = "* " + Titre : End If
        End If
        Ecran.Text = Titre
    End Sub

    ''' <summary>
    ''' Splits the strings of tablo in place, in three passes: at line breaks, at |, and at the last
    ''' space within the first lgTexte characters. Each split keeps the head at index m and inserts
    ''' the tail at m + 1, shifting later entries down. The array grows by one only when its last
    ''' slot is in use. A pass stops at the first empty entry or at the last slot, which is never
    ''' split. Returns the index of the last line with text after the final pass.
    ''' </summary>
    Friend Function ArrangeTableau(ByRef tablo As String(), ByVal lgTexte As Integer) As Integer
        Dim typ, m, pos, k As Integer
        For typ = 1 To 3
            m = 0
            ' And does not short-circuit here, but m never goes past UBound, so tablo(m) is always
            ' a valid index.
            Do While m < UBound(tablo) And Len(tablo(m)) > 0
                If typ = 1 Then : pos = InStr(tablo(m), vbCrLf) : End If
                If typ = 2 Then : pos = InStr(tablo(m), barreSautLigne) : End If
                ' In the third pass, any entry with a space in its first lgTexte characters is cut
                ' at that space, even when it is shorter than lgTexte. The tail is examined next
                ' and is cut again if it also holds a space.
                If typ = 3 Then : pos = InStrRev(tablo(m), espace, lgTexte) : End If
                If pos > 0 Then
                    ' Grows the array only when its last slot holds text; an empty trailing slot
                    ' is instead taken up by the shift below.
                    If Len(tablo(UBound(tablo))) > 0 Then
                        ReDim Preserve tablo(UBound(tablo) + 1)
                    End If
                    For k = UBound(tablo) To m + 1 Step -1
                        tablo(k) = tablo(k - 1)
                    Next
                    ' vbCrLf is two characters long, so the tail starts two characters past the
                    ' match; | and space skip only one. Example: "ab|cd" in pass 2 leaves "ab" at
                    ' m and "cd" at m + 1.
                    tablo(m + 1) = Mid(tablo(m), pos + CInt(IIf(typ = 1, 2, 1)))
                    tablo(m) = Left(tablo(m), pos - 1)
                End If
                m = m + 1
            Loop
        Next
        ' After the loops, m points at the first empty entry or at the last slot. Stepping back
        ' when that entry is empty makes the result the last line with text.
        If m >= 1 Then
            If tablo(m) = texteVide And Len(tablo(m - 1)) > 0 Then
                m = m - 1
            End If
        End If
        Return m
    End Function

    ''' <summary>
    ''' Works in one of two modes. With keyCode above 0, it changes only that key in place through
    ''' ByRef and returns the text unchanged. With keyCode 0, it returns the whole text converted.
    ''' In key mode, rule 1 upper-cases the key at the start of the text or after a space or hyphen,
    ''' and lower-cases it otherwise.
    ''' </summary>
    Friend Function ChangeCasse(ByVal texte As String, ByVal typeInfo As Integer, ByRef keyCode As Integer, carPrec As String) As String
        ' TypeInfo : 2 = majuscule / 1 = nom propre / 0 = minuscule
        Dim texteOri As String = texte
        If Len(texte) > 0 Or keyCode > 0 Then
            Select Case typeInfo
                Case 2
                    If keyCode > 0 Then
                        keyCode = Asc(UCase(Chr(keyCode)))
                    Else
                        texteOri = UCase(texteOri)
                    End If
                Case 1

                    If keyCode > 0 Then
                        If Len(texte) > 0 AndAlso Len(carPrec) > 0 AndAlso Not (carPrec = espace Or carPrec = tiret) Then
                            keyCode = Asc(LCase(Chr(keyCode)))
                        Else
                            keyCode = Asc(UCase(Chr(keyCode)))
                        End If
                    Else
                        ' For the whole text under rule 1, a space is inserted after each of , ; .
                        ' / - and ( so that ProperCase also capitalises after them; the inserted
                        ' spaces are then removed. Example: "jean-pierre" becomes "jean- pierre",
                        ' then "Jean- Pierre", then "Jean-Pierre". ProperCase also lower-cases the
                        ' rest of each word. A space that was already there survives, because it
                        ' had been doubled.
                        texteOri = Replace(texteOri, virgule, virgule + espace)
                        texteOri = Replace(texteOri, pointVirgule, pointVirgule + espace)
                        texteOri = Replace(texteOri, point, point + espace)
                        texteOri = Replace(texteOri, slash, slash + espace)
                        texteOri = Replace(texteOri, tiret, tiret + espace)
                        texteOri = Replace(texteOri, parentheseOuvrante, parentheseOuvrante + espace)
                        texteOri = StrConv(texteOri, VbStrConv.ProperCase)
                        texteOri = Replace(texteOri, virgule + espace, virgule)
                        texteOri = Replace(texteOri, pointVirgule + espace, pointVirgule)
                        texteOri = Replace(texteOri, point + espace, point)
                        texteOri = Replace(texteOri, slash + espace, slash)
                        texteOri = Replace(texteOri, tiret + espace, tiret)
                        texteOri = Replace(texteOri, parentheseOuvrante + espace, parentheseOuvrante)
                    End If
                Case 0
                    If keyCode > 0 Then
                        keyCode = Asc(LCase(Chr(keyCode)))
                    Else
                        texteOri = LCase(texteOri)
                    End If
            End Select
        End If
        Return texteOri
    End Function

    ''' <summary>
    ''' Shows act number num in Ecran, with the sign ignored and the number clamped to the last
    ''' index. Only indexes 1 and up are loaded; for 0 or an empty list, only the number boxes
    ''' change. The person blocks follow typ, so the same boxes show different members in the death
    ''' layout. Ends with modifFiche False, so the freshly loaded form does not count as edited.
    ''' </summary>
    Friend Sub ChargeActe(ByVal num As Integer)
        n = Math.Abs(num)
        If n > TabActes.Count - 1 Then : n = TabActes.Count - 1 : End If
        With Ecran
            .NumAct.Text = n
            ' The Tag keeps the index as text; EnregistrerActe reads it back from there to know
            ' which entry to write.
            .NumAct.Tag = CStr(n)
            If n >= 1 Then
                .acteActuel.DateCree = TabActes(n).DateCree
                .acteActuel.DateModif = TabActes(n).DateModif
                ' Annee 0 means the act has no date, so the box is left empty whatever Dat holds.
                If TabActes(n).Annee > 0 Then
                    .DateActe.Text = DateTexte(TabActes(n).Dat)
                Else
                    .DateActe.Text = texteVide
                End If
                ' A moisRevol-calendar date is derived only for acts from September 1793 through
                ' 1805 whose date is not year-only (hour 1).
                If ((TabActes(n).Dat.Year > 1793 And TabActes(n).Dat.Year <= 1805) Or (TabActes(n).Dat.Year = 1793 And TabActes(n).Dat.Month >= 9)) And TabActes(n).Dat.Hour <> 1 Then
                    If Len(TabActes(n).DateRepu) = 0 Then
                        boucle = 1
                        ' Finds the first anRevol entry not below the act's day number, then steps
                        ' back one, which gives the last year start strictly before the act. From
                        ' the offset to that start, day = offset Mod 30 + 1 and month = offset \
                        ' 30 + 1. Example: 45 days after anRevol(3) gives "16/brum/03". Between
                        ' the two assignments, the label text holds the offset.
                        While boucle <= 14 And anRevol(boucle) < CLng(TabActes(n).Dat.ToOADate)
                            boucle = boucle + 1
                        End While
                        boucle = boucle - 1
                        .LabelDateRepu.Text = TabActes(n).Dat.ToOADate - anRevol(boucle)
                        .LabelDateRepu.Text = Format(CInt(.LabelDateRepu.Text) Mod 30 + 1, texte2Zeros) + slash + moisRevol(CInt(.LabelDateRepu.Text) \ 30 + 1) + slash + Format(boucle, texte2Zeros)
                        ' The computed text is not yet in TabActes, so the file is marked as
                        ' changed. EnregistrerActe stores the label into DateRepu when it next
                        ' writes this act with a full date.
                        modifFichier = True
                    Else
                        .LabelDateRepu.Text = TabActes(n).DateRepu
                    End If
                Else
                    .LabelDateRepu.Text = texteVide
                End If
                .NotesActe.Text = TabActes(n).InfoEv
                .LieuActe.Text = TabActes(n).Lieu
                ' An act with no place takes the commune selected on Accueil. Main fills LieuActe
                ' and Accueil.Commune from the same lines, one item each, so the two indexes line
                ' up.
                If Len(.LieuActe.Text) = 0 Then : .LieuActe.SelectedIndex = Accueil.Commune.SelectedIndex : End If
                .SousLieuActe.Text = TabActes(n).SousLieu
                .SourceActe.Text = TabActes(n).Source
                ' The same fallback applies to the source. Main fills both lists from the same
                ' sources array.
                If Len(.SourceActe.Text) = 0 Then : .SourceActe.SelectedIndex = Accueil.Source.SelectedIndex : End If
                .CleUnique.Text = TabActes(n).CleUnique
                .Nom1Old = TabActes(n).Sujet.Nom
                .Nom1.Text = .Nom1Old
                .Prenoms1.Text = TabActes(n).Sujet.Prenoms
                .Age1.Text = TabActes(n).Sujet.Age
                .Sexe.Text = TabActes(n).Sexe
                .Prof1.Text = TabActes(n).Sujet.Profession
                .Note1.Text = TabActes(n).Sujet.Info
                ' A year of 100 or less counts as no date: Txt2Date returns year 100 for an
                ' invalid date, and an unset Date has year 1.
                If Year(TabActes(n).NaisDate) > 100 Then
                    .DateNais1.Text = DateTexte(TabActes(n).NaisDate)
                Else
                    .DateNais1.Text = texteVide
                End If
                ' The stored second form is shown only when it differs from the date text shown,
                ' so an identical value leaves the label blank.
                .LabelDateNaisRepu.Text = IIf(TabActes(n).NaisDateRepu <> .DateNais1.Text, TabActes(n).NaisDateRepu, texteVide)
                .LabelAgeCalc1.Text = texteVide
                .LieuOri1.Text = TabActes(n).NaisLieu
                .NomPere1Old = TabActes(n).Pere.Nom
                .NomPere1.Text = .NomPere1Old
                .PrenPere1.Text = TabActes(n).Pere.Prenoms
                .CheckPereDecede1.Checked = TabActes(n).Pere.Feu
                .AgePere1.Text = TabActes(n).Pere.Age
                .ProfPere1.Text = TabActes(n).Pere.Profession
                .DateDecesPere1.Text = TabActes(n).Pere.DateDeces
                .LieuDecesPere1.Text = TabActes(n).Pere.LieuDeces
                .NotePere1.Text = TabActes(n).Pere.Info
                .NomMere1.Text = TabActes(n).Mere.Nom
                .PrenMere1.Text = TabActes(n).Mere.Prenoms
                .CheckMereDecede1.Checked = TabActes(n).Mere.Feu
                .AgeMere1.Text = TabActes(n).Mere.Age
                .ProfMere1.Text = TabActes(n).Mere.Profession
                .DateDecesMere1.Text = TabActes(n).Mere.DateDeces
                .LieuDecesMere1.Text = TabActes(n).Mere.LieuDeces
                .NoteMere1.Text = TabActes(n).Mere.Info

                .Nom2Old = TabActes(n).Sujet2.Nom
                .Nom2.Text = .Nom2Old
                .Prenoms2.Text = TabActes(n).Sujet2.Prenoms
                ' A second person without first names is never shown as deceased. EnregistrerActe
                ' stores Feu only under the same condition.
                .CheckDecede2.Checked = TabActes(n).Sujet2.Feu And (.Prenoms2.Text.Length >= 1)
                .Age2.Text = TabActes(n).Sujet2.Age
                .Sexe2.Text = TabActes(n).Sexe2
                .Prof2.Text = TabActes(n).Sujet2.Profession
                .Note2.Text = TabActes(n).Sujet2.Info
                ' The birth layout (typ 1) leaves the second person's birth date and origin boxes
                ' untouched. FichierOuvert hides them in that layout.
                If typ <> 1 Then
                    .DateNais2.Text = texteVide
                    .LabelAgeCalc2.Text = texteVide
                    If Year(TabActes(n).NaisDate2) > 100 Then
                        .DateNais2.Text = DateTexte(TabActes(n).NaisDate2)
                    End If
                    .LabelDateNaisRepu2.Text = IIf(TabActes(n).NaisDateRepu2 <> .DateNais2.Text, TabActes(n).NaisDateRepu2, texteVide)
                    .LieuOri2.Text = TabActes(n).NaisLieu2
                End If
                ' For typ 1 and 2, the Père 2 and Mère 2 boxes hold the second person's parents,
                ' and the two Veuv blocks hold Veuvage1 and Veuvage2.
                If typ <> 3 Then
                    .NomPere2Old = TabActes(n).Pere2.Nom
                    .NomPere2.Text = .NomPere2Old
                    .PrenPere2.Text = TabActes(n).Pere2.Prenoms
                    .CheckPereDecede2.Checked = TabActes(n).Pere2.Feu
                    .AgePere2.Text = TabActes(n).Pere2.Age
                    .ProfPere2.Text = TabActes(n).Pere2.Profession
                    .DateDecesPere2.Text = TabActes(n).Pere2.DateDeces
                    .LieuDecesPere2.Text = TabActes(n).Pere2.LieuDeces
                    .NotePere2.Text = TabActes(n).Pere2.Info
                    .NomMere2.Text = TabActes(n).Mere2.Nom
                    .PrenMere2.Text = TabActes(n).Mere2.Prenoms
                    .CheckMereDecede2.Checked = TabActes(n).Mere2.Feu
                    .AgeMere2.Text = TabActes(n).Mere2.Age
                    .ProfMere2.Text = TabActes(n).Mere2.Profession
                    .DateDecesMere2.Text = TabActes(n).Mere2.DateDeces
                    .LieuDecesMere2.Text = TabActes(n).Mere2.LieuDeces
                    .NoteMere2.Text = TabActes(n).Mere2.Info
                    .NomVeuv1.Text = TabActes(n).Veuvage1.Nom
                    .PrenVeuv1.Text = TabActes(n).Veuvage1.Prenoms
                    .DateDecesVeuv1.Text = TabActes(n).Veuvage1.DateDeces
                    .LieuDecesVeuv1.Text = TabActes(n).Veuvage1.LieuDeces
                    .ProfVeuv1.Text = TabActes(n).Veuvage1.Profession
                    .NoteVeuv1.Text = TabActes(n).Veuvage1.Info
                    .NomVeuv2.Text = TabActes(n).Veuvage2.Nom
                    .PrenVeuv2.Text = TabActes(n).Veuvage2.Prenoms
                    .DateDecesVeuv2.Text = TabActes(n).Veuvage2.DateDeces
                    .LieuDecesVeuv2.Text = TabActes(n).Veuvage2.LieuDeces
                    .ProfVeuv2.Text = TabActes(n).Veuvage2.Profession
                    .NoteVeuv2.Text = TabActes(n).Veuvage2.Info
                Else
                    .NomPere2.Text = TabActes(n).Veuvage1.Nom
                    .PrenPere2.Text = TabActes(n).Veuvage1.Prenoms
                    .ProfPere2.Text = TabActes(n).Veuvage1.Profession
                    .DateDecesPere2.Text = TabActes(n).Veuvage1.DateDeces
                    .LieuDecesPere2.Text = TabActes(n).Veuvage1.LieuDeces
                    .NotePere2.Text = TabActes(n).Veuvage1.Info
                    .NomMere2.Text = TabActes(n).Veuvage2.Nom
                    .PrenMere2.Text = TabActes(n).Veuvage2.Prenoms
                    .ProfMere2.Text = TabActes(n).Veuvage2.Profession
                    .DateDecesMere2.Text = TabActes(n).Veuvage2.DateDeces
                    .LieuDecesMere2.Text = TabActes(n).Veuvage2.LieuDeces
                    .NoteMere2.Text = TabActes(n).Veuvage2.Info
                    .NomVeuv2.Text = TabActes(n).Veuvage3.Nom
                    .PrenVeuv2.Text = TabActes(n).Veuvage3.Prenoms
                    .ProfVeuv2.Text = TabActes(n).Veuvage3.Profession
                    .DateDecesVeuv2.Text = TabActes(n).Veuvage3.DateDeces
                    .LieuDecesVeuv2.Text = TabActes(n).Veuvage3.LieuDeces
                    .NoteVeuv2.Text = TabActes(n).Veuvage3.Info
                End If
                .TemNom1.Text = TabActes(n).Temoin1.Nom
                .TemNom2.Text = TabActes(n).Temoin2.Nom
                .TemNom3.Text = TabActes(n).Temoin3.Nom
                .TemNom4.Text = TabActes(n).Temoin4.Nom
                .TemPren1.Text = TabActes(n).Temoin1.Prenoms
                .TemPren2.Text = TabActes(n).Temoin2.Prenoms
                .TemPren3.Text = TabActes(n).Temoin3.Prenoms
                .TemPren4.Text = TabActes(n).Temoin4.Prenoms
                .TemAge1.Text = TabActes(n).Temoin1.Age
                .TemAge2.Text = TabActes(n).Temoin2.Age
                .TemAge3.Text = TabActes(n).Temoin3.Age
                .TemAge4.Text = TabActes(n).Temoin4.Age
                .TemProf1.Text = TabActes(n).Temoin1.Profession
                .TemProf2.Text = TabActes(n).Temoin2.Profession
                .TemProf3.Text = TabActes(n).Temoin3.Profession
                .TemProf4.Text = TabActes(n).Temoin4.Profession
                .LienTem1.Text = TabActes(n).Temoin1.Info
                .LienTem2.Text = TabActes(n).Temoin2.Info
                .LienTem3.Text = TabActes(n).Temoin3.Info
                .LienTem4.Text = TabActes(n).Temoin4.Info
            End If
            .Refresh()
        End With
        modifFiche = False
    End Sub

    ''' <summary>
    ''' Checks the age typed for person p (1 or 2) against the birth year and act year, each read
    ''' from the last four characters of its date box. With no age, it computes one, writes it to
    ''' LabelAgeCalc1 or LabelAgeCalc2, and marks the form as edited. With an age, it accepts a gap
    ''' of at most one year. A missing birth year, or a p other than 1 or 2, returns True.
    ''' </summary>
    Friend Function AgeCoherent(ByVal p As Integer) As Boolean
        Dim anNais, anActe, calcul As Integer
        Dim datNais, age, datActe As String
        datNais = texte4Zeros
        age = ""
        datActe = Ecran.DateActe.Text
        anActe = CInt(Val(Right(datActe, 4)))
        AgeCoherent = True
        If p = 1 Then
            datNais = Ecran.DateNais1.Text
            age = Ecran.Age1.Text
            calcul = CInt(Val(age))
        End If
        If p = 2 Then
            datNais = Ecran.DateNais2.Text
            age = Ecran.Age2.Text
            calcul = CInt(Val(age))
        End If
        anNais = CInt(Val(Right(datNais, 4)))
        If anNais > 0 Then
            ' An age such as "3 mois" or "10 j", with m or j but no a, does not count as years, so
            ' it is recomputed instead of compared.
            If calcul > 0 And (InStr(age, "m", CompareMethod.Text) + InStr(age, "j", CompareMethod.Text)) >= 1 And InStr(age, "a", CompareMethod.Text) = 0 Then : calcul = 0 : End If
            If calcul = 0 Then
                calcul = anActe - anNais
                ' A birth year one year after the act year is treated as age 0.
                If calcul = -1 Then : calcul = 0 : End If
                ' The bounds are at least 14 when the file name, past its folder, starts with M, no
                ' upper bound when it starts with N, and at most 130 otherwise. They are tested on
                ' the plain year difference, before the birthday correction.
                If calcul >= IIf(Mid(nomFichier, InStrRev(nomFichier, antislash) + 1, 1) = "M", 14, 0) And (Mid(nomFichier, InStrRev(nomFichier, antislash) + 1, 1) = "N" OrElse calcul <= 130) Then
                    If datNais Like "##/##/####" And datActe Like "##/##/####" Then
                        ' Subtracts one when the act's MMdd comes before the birth's MMdd.
                        ' Example: birth 15/06/1820 and act 10/03/1850 give 30 years; 0310 is
                        ' below 0615, so the result is 29.
                        If Val(Mid(datActe, 4, 2) + Left(datActe, 2)) < Val(Mid(datNais, 4, 2) + Left(datNais, 2)) Then : calcul = calcul - 1 : End If
                    End If
                    If p = 1 Then : Ecran.LabelAgeCalc1.Text = calcul.ToString : End If
                    If p = 2 Then : Ecran.LabelAgeCalc2.Text = calcul.ToString : End If
                    modifFiche = True
                Else
                    AgeCoherent = False
                End If
            Else
                ' A typed age passes when act year minus age falls within one year of the birth
                ' year. Example: with years 1820 and 1850, age 30 gives 0 and passes; age 28 gives
                ' 2 and fails.
                If Math.Abs(anActe - calcul - anNais) > 1 Then : AgeCoherent = False : End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Opens or closes the drop-down list of combox with a window message. The wParam is
    ''' CInt(deroule), which is -1 for True and 0 for False. If the call raises, On Error jumps to
    ''' the label and the rest still runs. When opening, the text is cut to its first two characters
    ''' and the caret is placed after them.
    ''' </summary>
    Friend Sub ComboRoule(ByRef combox As ComboBox, ByVal deroule As Boolean)
        On Error GoTo finCombo
        SendMessage(combox.Handle.ToInt32, &H14F, CInt(deroule), 0)
finCombo:
        If deroule Then
            combox.Text = Left(combox.Text, 2)
            combox.SelectionStart = combox.Text.Length + 1
            combox.SelectionLength = 0
        End If
    End Sub

    ''' <summary>
    ''' Splits source into an upper-case surname and the first names that follow it; the first names
    ''' start at the first lower-case character. With prenoms2, the part before a comma is returned
    ''' as separate first names and the rest is split. Example: "Pierre, MARTIN Marie" returns
    ''' "Pierre", with nom "MARTIN" and prenoms "Marie". A runtime error clears nom and prenoms.
    ''' source is emptied on exit through ByRef, and an "N" result becomes empty.
    ''' </summary>
    Friend Function CoupeNomPrenoms(ByRef source As String, ByRef nom As String, ByRef prenoms As String, prenoms2 As Boolean) As String
        On Error GoTo CoupeNomPrenomsErreur
        ' The local n shadows the module field n, which TMAO2ZENRAZO uses as its record count
        ' while it calls this function.
        Dim position As Integer = 0 : Dim n As Integer
        CoupeNomPrenoms = texteVide
        ' A single character or "..." counts as no name.
        If Len(source) = 1 Or source = "..." Then : source = texteVide : End If
        If Len(source) > 0 Then
            ' A first character with code above 96 is upper-cased, so it cannot be taken as the
            ' start of the first names.
            If Asc(Left(source, 1)) > 96 Then : Mid(source, 1, 1) = UCase(Left(source, 1)) : End If
            If prenoms2 Then
                n = InStr(source, virgule)
                If n > 0 Then
                    CoupeNomPrenoms = Left(source, n - 1)
                    ' A leading + on the returned names becomes a trailing †, in the same way as
                    ' for the surname below.
                    If Left(CoupeNomPrenoms, 1) = plusFeu Then : CoupeNomPrenoms = Mid(CoupeNomPrenoms, 2) + croixFeu : End If
                    source = Mid(source, n + 1)
                Else
                    ' Without a comma, a text whose second character has code 97 or more is also
                    ' returned whole, and is still split below.
                    If Not Asc(Mid(source, 2, 1)) < 97 Then : CoupeNomPrenoms = source : End If
                End If
            End If
            If Len(source) = 1 Or source = "..." Then : source = texteVide : End If
            If Len(source) = 0 Then GoTo CoupeNomPrenomsErreur
            n = 1
            Do
                n = n + 1
            Loop Until Asc(Mid(source, n, 1)) >= 97 Or n >= Len(source)
            ' The split point is the last space at least two characters before that letter, so the
            ' capital that opens the first names stays with them. A space at position 3 or earlier
            ' is not used, and the whole text then goes to prenoms.
            position = InStrRev(source, espace, n - 2)
            If position > 3 Then
                nom = RTrim(Left(source, position - 1))
                prenoms = LTrim(Mid(source, position + 1))
                If Left(nom, 1) = plusFeu Then
                    nom = Mid(nom, 2)
                    prenoms = prenoms + croixFeu
                End If
            Else
                nom = texteVide : prenoms = source
            End If
        Else
CoupeNomPrenomsErreur:
            nom = texteVide : prenoms = texteVide
        End If
CoupeNomPrenomsEnd:
        source = texteVide
        nom = Trim(nom) : prenoms = Trim(prenoms)
        ' "N" is the placeholder that EnregistrerActe puts into empty name boxes; here it becomes
        ' empty again.
        If nom = NMaj Then : nom = texteVide : End If
        If prenoms = NMaj Then : prenoms = texteVide : End If
    End Function

    ''' <summary>
    ''' Encodes a partial date as 1 January of its year, with an hour that DateTexte decodes. A
    ''' dd/mm/yyyy text containing ? gets hour 4, with the day stored as seconds and the month as
    ''' minutes: "??/03/1850" gives 04:03:00 and "12/??/1850" gives 04:00:12. Any other text with a
    ''' year gets hour 1, meaning year only. With no year, the default Date is returned, which
    ''' DateTexte shows as empty.
    ''' </summary>
    Friend Function DateIncomplete(ByVal texte As String) As Date
        Dim h, m, anDateInc As Integer
        ' Slashes are removed so that a year shorter than four digits, after the last slash, still
        ' reads as a number.
        anDateInc = CInt(Val(Replace(Right(texte, 4), slash, texteVide)))
        If anDateInc > 0 Then
            If texte Like "?*/?*/###*" And InStr(texte, "?") > 0 Then
                h = CInt(Val(Replace(Left(texte, 2), "?", texteZero)))
                ' Mid from the third character takes "/mm" or "/m?", so the slash is removed
                ' before Val.
                m = CInt(Val(Replace(Replace(Mid(texte, 3, 3), slash, texteVide), "?", texteZero)))
                DateIncomplete = DateAdd(DateInterval.Second, h, DateAdd(DateInterval.Minute, m, DateAdd(DateInterval.Hour, 4, DateSerial(anDateInc, 1, 1))))
            Else
                DateIncomplete = DateAdd(DateInterval.Hour, 1, DateSerial(anDateInc, 1, 1))
            End If
        End If
    End Function

    ''' <summary>
    ''' Turns a stored Date back into text according to its hour. Hour 0 gives dd/MM/yyyy, hour 1
    ''' gives the year alone, and hour 4 rebuilds a partial date from the seconds (day) and minutes
    ''' (month), showing 00 as ??. Years up to 100, and any other hour, give empty text. LongFixe
    ''' pads the result on the left to ten characters.
    ''' </summary>
    Friend Function DateTexte(ByVal dat As DateTime, Optional ByVal LongFixe As Boolean = False) As String
        DateTexte = texteVide
        If Year(dat) > 100 Then
            If Hour(dat) = 0 Then
                DateTexte = Format(dat, formatDateCourte)
            ElseIf Hour(dat) = 1 Then
                DateTexte = Format(dat, texte4y)
            ElseIf Hour(dat) = 4 Then
                ' Example: 1850-01-01 04:03:00 gives "00/03/"; the "00/" becomes "??/" and the
                ' year is appended, giving "??/03/1850". When both parts are 00, both become ??.
                DateTexte = Replace(Format(dat, "ss") + slash + Format(dat, "mm") + slash, texte2Zeros + slash, "??/") + Format(dat, texte4y)
            End If
        End If
        If LongFixe Then : DateTexte = DateTexte.PadLeft(10) : End If
    End Function

    ''' <summary>
    ''' Returns the folder part of nomFichier, with its trailing separator, and creates any missing
    ''' folder levels. To create them, it moves the current drive and directory to the root and
    ''' descends one level at a time with MkDir and ChDir, which leaves the current directory at the
    ''' new folder. Any error returns "C:\". Example: D:\a\b\f.tmt returns D:\a\b\, creating a and b
    ''' under D:\ when needed.
    ''' </summary>
    Friend Function Dossier(ByVal nomFichier As String) As String
        On Error GoTo DossierErreur
        Dim rep As String = Left(nomFichier, InStrRev(nomFichier, antislash))
        If Len(Dir(rep, vbDirectory)) = 0 Then
            ' Element 0 of the split is the drive, so the folder levels start at index 1.
            tablo = Split(Left(rep, Len(rep) - 1), antislash)
            ChDrive(Left(rep, 1))
            ChDir(Left(rep, 3))
            For boucle = 1 To UBound(tablo)
                If Len(Dir(tablo(boucle), vbDirectory)) = 0 Then : MkDir(tablo(boucle)) : End If
                ChDir(tablo(boucle))
            Next
        End If
        Return rep
DossierErreur:
        Return "C:\"
    End Function

    ''' <summary>
    ''' Auto-save is on when the menu text starts with optionMenuActive. Main sets it that way at
    ''' start-up.
    ''' </summary>
    Friend Function EnregAutoEnabled() As Boolean
        Return Mid(Ecran.MenuEnregAuto.Text, 1, 1) = optionMenuActive
    End Function

    ''' <summary>
    ''' Writes the form back into TabActes at the index kept in NumAct.Tag. This happens only when
    ''' the form was edited, the index is 1 or more, and the act frame is visible. Then, if the file
    ''' is marked as changed, it either saves at once (when tempoEcoule is set) or shows "modifié"
    ''' in the title. Returns False, doing nothing, only when both the first names and the act date
    ''' are empty.
    ''' </summary>
    Friend Function EnregistrerActe() As Boolean
        Dim Temp As ActeType

        EnregistrerActe = True
        With Ecran
            If Len(.Prenoms1.Text) > 0 Or Len(.DateActe.Text) > 0 Then
                n = CInt(Val(.NumAct.Tag))
                If (modifFiche AndAlso n >= 1) And .CadreActe.Visible Then
                    ' Empty names become "N" so the record is not blank. CoupeNomPrenoms turns "N"
                    ' back into empty, and Phonetique uses "N" for an empty name.
                    If Len(.Nom1.Text) = 0 Then : .Nom1.Text = NMaj : End If
                    If Len(.Prenoms1.Text) = 0 Then : .Prenoms1.Text = NMaj : End If
                    ' For file names starting with M or A (in either case, under Option Compare
                    ' Text), the second person's first names get the placeholder as well.
                    If InStr("MA", Mid(nomFichier, InStrRev(nomFichier, antislash) + 1, 1)) > 0 Then
                        If Len(.Prenoms2.Text) = 0 Then : .Prenoms2.Text = NMaj : End If
                    End If
                    Application.DoEvents()
                    Temp.DateCree = .acteActuel.DateCree
                    Temp.DateModif = Today
                    ' Annee is taken from the last four characters before the date text is
                    ' rewritten below.
                    Temp.Annee = CShort(Val(Right(.DateActe.Text, 4)))
                    ' A "00/" day or month becomes "??/", so the text fails the full-date pattern
                    ' and goes through DateIncomplete.
                    .DateActe.Text = Replace(.DateActe.Text, texte2Zeros + slash, "??/")
                    ' Only a text that starts with digits and has two slashes is parsed by
                    ' DateValue, which follows the system date format; Main's check for four-digit
                    ' years matters here. DateRepu is set only in this branch.
                    If .DateActe.Text Like "#*/#*/###*" Then
                        Temp.Dat = DateValue(.DateActe.Text)
                        If .LabelDateRepu.Text.Length > 0 Then
                            Temp.DateRepu = .LabelDateRepu.Text
                        Else
                            Temp.DateRepu = texteVide
                        End If
                    Else
                        Temp.Dat = DateIncomplete(.DateActe.Text)
                    End If
                    Temp.InfoEv = .NotesActe.Text
                    Temp.Lieu = .LieuActe.Text
                    Temp.SousLieu = .SousLieuActe.Text
                    Temp.Source = .SourceActe.Text
                    Temp.Sujet.Nom = .Nom1.Text
                    Temp.NomTri = .Nom1.Text
                    Temp.NomPhon = Phonetique(Temp.NomTri)
                    Temp.Sujet.Prenoms = .Prenoms1.Text
                    Temp.Sujet.Age = .Age1.Text
                    Temp.Sujet.Profession = .Prof1.Text
                    Temp.Sujet.Info = .Note1.Text

                    Temp.NaisLieu = .LieuOri1.Text
                    .DateNais1.Text = Replace(.DateNais1.Text, texte2Zeros & slash, "??/")
                    If .DateNais1.Text Like "#*/#*/###*" Then
                        Temp.NaisDate = DateValue(.DateNais1.Text)
                    Else
                        Temp.NaisDate = DateIncomplete(.DateNais1.Text)
                    End If
                    Temp.NaisDateRepu = .LabelDateNaisRepu.Text
                    Temp.Sexe = .Sexe.Text
                    ' A father box that holds only the subject's surname, with no first names, is
                    ' cleared before storing.
                    If .NomPere1.Text = .Nom1.Text And Len(.PrenPere1.Text) = 0 Then : .NomPere1.Text = texteVide : End If
                    Temp.Pere.Nom = .NomPere1.Text
                    Temp.Pere.Prenoms = .PrenPere1.Text
                    Temp.Pere.Feu = .CheckPereDecede1.Checked
                    Temp.Pere.Age = .AgePere1.Text
                    Temp.Pere.Profession = .ProfPere1.Text
                    Temp.Pere.DateDeces = .DateDecesPere1.Text
                    Temp.Pere.LieuDeces = .LieuDecesPere1.Text
                    Temp.Pere.Info = .NotePere1.Text
                    Temp.Mere.Nom = .NomMere1.Text
                    Temp.Mere.Prenoms = .PrenMere1.Text
                    Temp.Mere.Feu = .CheckMereDecede1.Checked
                    Temp.Mere.Age = .AgeMere1.Text
                    Temp.Mere.Profession = .ProfMere1.Text
                    Temp.Mere.DateDeces = .DateDecesMere1.Text
                    Temp.Mere.LieuDeces = .LieuDecesMere1.Text
                    Temp.Mere.Info = .NoteMere1.Text
                    Temp.Sujet2.Nom = .Nom2.Text
                    Temp.NomTri2 = .Nom2.Text
                    Temp.Sujet2.Prenoms = .Prenoms2.Text
                    Temp.Sexe2 = .Sexe2.Text
                    Temp.Sujet2.Feu = (.CheckDecede2.Checked And (.Prenoms2.Text.Length >= 1))
                    Temp.Sujet2.Age = .Age2.Text
                    Temp.Sujet2.Profession = .Prof2.Text
                    Temp.Sujet2.Info = .Note2.Text
                    Temp.NomPhon2 = Phonetique(Temp.NomTri2)
                    ' typ 1 stores no birth data for the second person, and only typ 2 stores
                    ' Pere2. Mere2 is always stored.
                    If typ <> 1 Then
                        Temp.NaisLieu2 = .LieuOri2.Text
                        .DateNais2.Text = Replace(.DateNais2.Text, texte2Zeros + slash, "??/")
                        If .DateNais2.Text Like "#*/#*/###*" Then
                            Temp.NaisDate2 = DateValue(.DateNais2.Text)
                        Else
                            Temp.NaisDate2 = DateIncomplete(.DateNais2.Text)
                        End If
                        Temp.NaisDateRepu2 = .LabelDateNaisRepu2.Text
                        If typ = 2 Then
                            If .NomPere2.Text = .Nom2.Text And Len(.PrenPere2.Text) = 0 Then : .NomPere2.Text = texteVide : End If
                            Temp.Pere2.Nom = .NomPere2.Text
                            Temp.Pere2.Prenoms = .PrenPere2.Text
                            Temp.Pere2.Feu = .CheckPereDecede2.Checked
                            Temp.Pere2.Age = .AgePere2.Text
                            Temp.Pere2.Profession = .ProfPere2.Text
                            Temp.Pere2.DateDeces = .DateDecesPere2.Text
                            Temp.Pere2.LieuDeces = .LieuDecesPere2.Text
                            Temp.Pere2.Info = .NotePere2.Text
                        End If
                    End If
                    Temp.Mere2.Nom = .NomMere2.Text
                    Temp.Mere2.Prenoms = .PrenMere2.Text
                    Temp.Mere2.Feu = .CheckMereDecede2.Checked
                    Temp.Mere2.Age = .AgeMere2.Text
                    Temp.Mere2.Profession = .ProfMere2.Text
                    Temp.Mere2.DateDeces = .DateDecesMere2.Text
                    Temp.Mere2.LieuDeces = .LieuDecesMere2.Text
                    Temp.Mere2.Info = .NoteMere2.Text
                    ' typ 3 reads the Père 2, Mère 2 and Veuv 2 boxes back into Veuvage1 to 3, the
                    ' reverse of ChargeActe.
                    If typ <> 3 Then
                        Temp.Veuvage1.Nom = .NomVeuv1.Text
                        Temp.Veuvage1.Prenoms = .PrenVeuv1.Text
                        Temp.Veuvage1.DateDeces = .DateDecesVeuv1.Text
                        Temp.Veuvage1.LieuDeces = .LieuDecesVeuv1.Text
                        Temp.Veuvage1.Profession = .ProfVeuv1.Text
                        Temp.Veuvage1.Info = .NoteVeuv1.Text
                        Temp.Veuvage2.Nom = .NomVeuv2.Text
                        Temp.Veuvage2.Prenoms = .PrenVeuv2.Text
                        Temp.Veuvage2.DateDeces = .DateDecesVeuv2.Text
                        Temp.Veuvage2.LieuDeces = .LieuDecesVeuv2.Text
                        Temp.Veuvage2.Profession = .ProfVeuv2.Text
                        Temp.Veuvage2.Info = .NoteVeuv2.Text
                    Else
                        Temp.Veuvage1.Nom = .NomPere2.Text
                        Temp.Veuvage1.Prenoms = .PrenPere2.Text
                        Temp.Veuvage1.DateDeces = .DateDecesPere2.Text
                        Temp.Veuvage1.LieuDeces = .LieuDecesPere2.Text
                        Temp.Veuvage1.Profession = .ProfPere2.Text
                        Temp.Veuvage1.Info = .NotePere2.Text
                        Temp.Veuvage2.Nom = .NomMere2.Text
                        Temp.Veuvage2.Prenoms = .PrenMere2.Text
                        Temp.Veuvage2.DateDeces = .DateDecesMere2.Text
                        Temp.Veuvage2.LieuDeces = .LieuDecesMere2.Text
                        Temp.Veuvage2.Profession = .ProfMere2.Text
                        Temp.Veuvage2.Info = .NoteMere2.Text
                        Temp.Veuvage3.Nom = .NomVeuv2.Text
                        Temp.Veuvage3.Prenoms = .PrenVeuv2.Text
                        Temp.Veuvage3.DateDeces = .DateDecesVeuv2.Text
                        Temp.Veuvage3.LieuDeces = .LieuDecesVeuv2.Text
                        Temp.Veuvage3.Profession = .ProfVeuv2.Text
                        Temp.Veuvage3.Info = .NoteVeuv2.Text
                    End If
                    Temp.Temoin1.Nom = .TemNom1.Text
                    Temp.Temoin2.Nom = .TemNom2.Text
                    Temp.Temoin3.Nom = .TemNom3.Text
                    Temp.Temoin4.Nom = .TemNom4.Text
                    Temp.Temoin1.Prenoms = .TemPren1.Text
                    Temp.Temoin2.Prenoms = .TemPren2.Text
                    Temp.Temoin3.Prenoms = .TemPren3.Text
                    Temp.Temoin4.Prenoms = .TemPren4.Text
                    Temp.Temoin1.Age = .TemAge1.Text
                    Temp.Temoin2.Age = .TemAge2.Text
                    Temp.Temoin3.Age = .TemAge3.Text
                    Temp.Temoin4.Age = .TemAge4.Text
                    Temp.Temoin1.Profession = .TemProf1.Text
                    Temp.Temoin2.Profession = .TemProf2.Text
                    Temp.Temoin3.Profession = .TemProf3.Text
                    Temp.Temoin4.Profession = .TemProf4.Text
                    Temp.Temoin1.Info = .LienTem1.Text
                    Temp.Temoin2.Info = .LienTem2.Text
                    Temp.Temoin3.Info = .LienTem3.Text
                    Temp.Temoin4.Info = .LienTem4.Text
                    Application.DoEvents()
                    ' Insert followed by RemoveAt replaces the entry at n. When n equals Count,
                    ' for a new act after the last one, Insert appends and nothing is removed.
                    ' Example: with 5 entries, n = 3 replaces entry 3, while n = 5 adds a sixth.
                    TabActes.Insert(n, Temp)
                    If Not n + 1 > TabActes.Count - 1 Then
                        TabActes.RemoveAt(n + 1)
                    End If
                    modifFiche = False
                    modifFichier = True
                    Application.DoEvents()
                End If
                If modifFichier Then
                    Ecran.MenuFusion.Enabled = False
                    ' tempoEcoule is consumed here: it is cleared, then the save handler is called
                    ' with Ecran.Tempo as sender.
                    If tempoEcoule Then
                        tempoEcoule = False
                        Ecran.MenuEnreg_Click(Ecran.Tempo, New System.EventArgs)
                    Else
                        ' For this action, AppTitleUpdate adds "(modifié)" and a leading "*" to
                        ' the title.
                        AppTitleUpdate(nomFichier, "modifié")
                    End If
                End If
            Else
                EnregistrerActe = False
            End If
        End With
    End Function

    ''' <summary>
    ''' Returns both forms to the no-file state. It clears Accueil's choices, disables the file
    ''' menus, hides the act frames, blanks every text and combo box on Ecran, empties TabActes, and
    ''' clears both change flags and both file names. It writes nothing to disk.
    ''' </summary>
    Friend Sub FichierFermer()
        With Accueil
            .TypeActe.SelectedIndex = -1
            .TypeActe.Enabled = True
            .Commune.SelectedIndex = -1
            .Commune.Text = ""
            .Source.SelectedIndex = -1
            .NumAdh.Text = texteVide
            .NumAdh.Visible = False
            .Notes.Text = texteVide
            .Stats.Text = texteVide
            .Refresh()
            Application.DoEvents()
        End With
        With Ecran
            .Cursor = Cursors.WaitCursor
            ' Cuts the title at the first " - ", which AppTitleUpdate places before the file name.
            ' The AppTitleUpdate call below then rebuilds the title anyway.
            .Text = Left(.Text, InStr(.Text + " - ", " - ") - 1)
            .MenuFusion.Enabled = False
            .MenuEnreg.Enabled = False
            .MenuEnregAuto.Enabled = False
            .MenuEnvoi.Enabled = False
            .MenuInfos.Enabled = False
            .MenuRechRemp.Enabled = False
            .MenuImprim.Enabled = False
            .MenuListe.Enabled = False
            .MenuStats.Enabled = False
            .CadreActe.Visible = False
            .NotesActe.Visible = False
            .CadrePers1.Visible = False
            .CadrePers2.Visible = False
            .CadreTem.Visible = False
            ResetControles(Ecran)
            ' Emptying TabActes also removes the header record at index 0.
            TabActes.RemoveRange(0, TabActes.Count)
            modifFichier = False
            modifFiche = False
            nomFichier = texteVide
            nomFichier2 = texteVide
            AppTitleUpdate(texteVide, texteVide)
            .Refresh()
            Application.DoEvents()
            .Cursor = Cursors.Default
        End With
    End Sub

    ''' <summary>
    ''' Sets up Ecran for an open file of layout k: 1 births, 2 marriages, 3 deaths. It enables the
    ''' file menus, shows the frames, titles the two person frames, and shows, hides, moves or
    ''' resizes the fields so that each layout offers only its own boxes. TabActes must already hold
    ''' the header record, because its NomTri is read here. Ends by refreshing the title.
    ''' </summary>
    Friend Sub FichierOuvert(ByVal k As Integer)
        ' When no kind is chosen yet, this selects item k - 1, which is Naissance, Mariage or
        ' Décès for k from 1 to 3, in the order Main fills TypeActe.
        If Accueil.TypeActe.SelectedIndex = -1 Then : Accueil.TypeActe.SelectedIndex = k - 1 : End If
        Dim estNaissance As Boolean = (k = 1)
        Dim estMariage As Boolean = (k = 2)
        Dim estDeces As Boolean = (k = 3)
        Dim estMariageOuDeces As Boolean = (estMariage Or estDeces)
        With Ecran
            .Cursor = Cursors.WaitCursor
            ' Characters 2 and 3 of the bare file name are compared with "57", and the chosen kind
            ' with text starting "Asc"; under Option Compare Text, both tests ignore case.
            If Mid(antislash + nomFichier, InStrRev(antislash + nomFichier, antislash) + 2, 2) = "57" And Left(Accueil.TypeActe.SelectedItem.ToString, 3) = "Asc" Then
                Ecran.ComboTri.SelectedIndex = 1
            End If
            ' The header's NomTri is read with Val. A value under 50 selects sort order value / 10
            ' through CInt, which rounds halves to even: 15 gives 2, 25 gives 2, 0 gives 0.
            Dim numSousFichier As Integer = CInt(Val(TabActes(0).NomTri))
            If numSousFichier < 50 Then : Ecran.ComboTri.SelectedIndex = CInt(numSousFichier / 10) : End If
            ' For marriages, a positive multiple of 10 switches the table printing option off by
            ' setting its first character to optionMenuInactive.
            If numSousFichier > 0 And numSousFichier Mod 10 = 0 And estMariage Then
                Ecran.MenuImprTablEp.Text = optionMenuInactive & Mid(Ecran.MenuImprTablEp.Text, 2)
            End If
            .MenuFusion.Enabled = False
            .MenuEnreg.Enabled = True
            .MenuEnregAuto.Enabled = True
            .MenuEnvoi.Enabled = True
            .MenuInfos.Enabled = True
            .MenuRechRemp.Enabled = True
            .MenuListe.Enabled = True
            .MenuStats.Enabled = True
            .MenuImprim.Enabled = True
            .MenuImprTablEp.Visible = estMariage
            .MenuImprTablEp.Enabled = estMariage
            .CadreActe.Visible = True
            .NotesActe.Visible = True
            .CadrePers1.Visible = True
            .CadrePers2.Visible = True
            .CadreTem.Visible = True
            Select Case k
                Case 1
                    .CadrePers1.Text = "Enfant"
                    .CadrePers2.Text = "Parents"
                Case 2
                    .CadrePers1.Text = "Époux"
                    .CadrePers2.Text = "Épouse"
                Case 3
                    .CadrePers1.Text = "Défunt(e)"
                    .CadrePers2.Text = "Dernier conjoint"
            End Select
            .BoutonDupliquer.Visible = estNaissance
            .LabelDateRepu.Text = texteVide
            .Age1.Visible = estMariageOuDeces
            .LabelPers1Age.Visible = .Age1.Visible
            .LabelSexe.Visible = .Sexe.Visible
            .DateNais1.Visible = estMariageOuDeces
            .LabelPers1DatNai.Visible = .DateNais1.Visible
            .LabelDateNaisRepu.Visible = .DateNais1.Visible
            .Prof1.Visible = estMariageOuDeces
            .LabelPers1Prof.Visible = .Prof1.Visible
            .LieuOri1.Visible = estMariageOuDeces
            .LabelPers1LieuOri.Visible = .LieuOri1.Visible
            .LabelNomParents1.Visible = estMariageOuDeces
            .LabelPrenParents1.Visible = estMariageOuDeces
            .LabelAgeParents1.Visible = estMariageOuDeces
            .LabelProfParents1.Visible = estMariageOuDeces
            .LabelDateDecesParentsVeuv1.Visible = estMariageOuDeces
            .LabelLieuDecesParentsVeuv1.Visible = estMariageOuDeces
            .LabelNotesParents1.Visible = estMariageOuDeces
            .LabelPere1.Visible = estMariageOuDeces
            .NomPere1.Visible = estMariageOuDeces
            .PrenPere1.Visible = estMariageOuDeces
            .AgePere1.Visible = estMariageOuDeces
            .ProfPere1.Visible = estMariageOuDeces
            .DateDecesPere1.Visible = estMariageOuDeces
            .LieuDecesPere1.Visible = estMariageOuDeces
            .NotePere1.Visible = estMariageOuDeces
            .CheckPereDecede1.Visible = estMariageOuDeces
            .LabelMere1.Visible = estMariageOuDeces
            .NomMere1.Visible = estMariageOuDeces
            .PrenMere1.Visible = estMariageOuDeces
            .AgeMere1.Visible = estMariageOuDeces
            .ProfMere1.Visible = estMariageOuDeces
            .DateDecesMere1.Visible = estMariageOuDeces
            .LieuDecesMere1.Visible = estMariageOuDeces
            .NoteMere1.Visible = estMariageOuDeces
            .CheckMereDecede1.Visible = estMariageOuDeces
            .LabelVeuv1.Visible = estMariage
            .NomVeuv1.Visible = estMariage
            .PrenVeuv1.Visible = estMariage
            .ProfVeuv1.Visible = estMariage
            .DateDecesVeuv1.Visible = estMariage
            .LieuDecesVeuv1.Visible = estMariage
            .NoteVeuv1.Visible = estMariage
            .LabelPers2Nom.Text = IIf(estNaissance, "Père     NOM", "NOM")
            .CheckDecede2.Visible = estNaissance Or estDeces
            .LabelSexe2.Visible = estMariageOuDeces
            .Sexe2.Visible = estMariageOuDeces
            .Age2.Visible = True
            .LabelPers2Age.Visible = .Age2.Visible
            .Prof2.Visible = True
            .LabelPers2Prof.Visible = .Prof2.Visible
            .Note2.Visible = True
            .LabelPers2Note.Visible = .Note2.Visible
            .LabelPers2Note.Text = IIf(estDeces, "Lien/notes", "Notes")
            .DateNais2.Visible = estMariage
            .LabelPers2DatNai.Visible = .DateNais2.Visible
            .LabelDateNaisRepu2.Visible = .DateNais2.Visible
            .LieuOri2.Visible = .DateNais2.Visible
            .LabelPers2LieuOri.Visible = .LieuOri2.Visible
            .LabelNomParents2.Visible = True
            .LabelPrenParents2.Visible = True
            .LabelAgeParents2.Visible = estNaissance Or estMariage
            .LabelProfParents2.Visible = True
            .LabelDateDecesParentsVeuv2.Visible = estMariageOuDeces
            .LabelLieuDecesParentsVeuv2.Visible = estMariageOuDeces
            .LabelNotesParents2.Visible = True
            .LabelPere2.Visible = estMariageOuDeces
            .LabelPere2.Text = IIf(estDeces, "Veuvage 1", "Père")
            .NomPere2.Visible = estMariageOuDeces
            .PrenPere2.Visible = estMariageOuDeces
            .AgePere2.Visible = estMariageOuDeces
            .ProfPere2.Visible = estMariageOuDeces
            .DateDecesPere2.Visible = estMariageOuDeces
            .LieuDecesPere2.Visible = estMariageOuDeces
            .NotePere2.Visible = estMariageOuDeces
            .CheckPereDecede2.Visible = estMariage
            .LabelMere2.Visible = True
            .LabelMere2.Text = IIf(estDeces, "Veuvage 2", "Mère")
            .NomMere2.Visible = True
            .PrenMere2.Visible = True
            .AgeMere2.Visible = estNaissance Or estMariage
            .DateDecesMere2.Visible = estMariageOuDeces
            .LieuDecesMere2.Visible = estMariageOuDeces
            .ProfMere2.Visible = True
            .NoteMere2.Visible = True
            .CheckMereDecede2.Visible = estNaissance Or estMariage
            .LabelVeuv2.Visible = estMariageOuDeces
            .LabelVeuv2.Text = IIf(estDeces, "Veuvage 3", "Veuvage")
            .NomVeuv2.Visible = estMariageOuDeces
            .PrenVeuv2.Visible = estMariageOuDeces
            .DateDecesVeuv2.Visible = estMariageOuDeces
            .LieuDecesVeuv2.Visible = estMariageOuDeces
            .ProfVeuv2.Visible = estMariageOuDeces
            .NoteVeuv2.Visible = estMariageOuDeces
            ' The death layout widens the first parents' boxes from 160 to 244 and moves the
            ' mother's column right to match.
            .NomPere1.Width = IIf(estDeces, 244, 160)
            .CheckPereDecede1.Left = IIf(estDeces, 310, 226)
            .PrenPere1.Width = .NomPere1.Width
            .ProfPere1.Width = .PrenPere1.Width
            .LieuDecesPere1.Width = .PrenPere1.Width
            .NotePere1.Width = .PrenPere1.Width
            .LabelMere1.Left = IIf(estDeces, 374, 304)
            .NomMere1.Left = IIf(estDeces, 352, 268)
            .NomMere1.Width = .NomPere1.Width
            .CheckMereDecede1.Left = IIf(estDeces, 561, 393)
            .PrenMere1.Left = .NomMere1.Left
            .PrenMere1.Width = .PrenPere1.Width
            .AgeMere1.Left = .NomMere1.Left
            .ProfMere1.Left = .NomMere1.Left
            .ProfMere1.Width = .PrenMere1.Width
            .LieuDecesMere1.Width = .PrenMere1.Width
            .DateDecesMere1.Left = .NomMere1.Left
            .LieuDecesMere1.Left = .NomMere1.Left
            .NoteMere1.Left = .NomMere1.Left
            .NoteMere1.Width = .PrenMere1.Width
            ' For births, the Mère 2 column moves left and widens to 271, into the space of the
            ' Père 2 column, which is hidden in that layout.
            .LabelMere2.Left = IIf(estNaissance, 8, 290)
            .NomMere2.Left = IIf(estNaissance, 157, 268)
            .NomMere2.Width = IIf(estNaissance, 271, 160)
            .PrenMere2.Left = .NomMere2.Left
            .PrenMere2.Width = .NomMere2.Width
            .AgeMere2.Left = .NomMere2.Left
            .ProfMere2.Left = .NomMere2.Left
            .ProfMere2.Width = .PrenMere2.Width
            If .DateDecesMere2.Visible Then
                .DateDecesMere2.Left = .NomMere2.Left
                .LieuDecesMere2.Left = .NomMere2.Left
            End If
            .NoteMere2.Left = .NomMere2.Left
            ' For births, the Mère 2 notes box moves up into the death-date row, which is hidden
            ' in that layout. Its label follows, three pixels lower.
            .NoteMere2.Top = IIf(estNaissance, .DateDecesMere2.Top, 368)
            .NoteMere2.Width = .PrenMere2.Width
            .NoteMere2.Height = IIf(estNaissance, .Note2.Height, .NotePere2.Height)
            .LabelNotesParents2.Top = .NoteMere2.Top + 3
            .Cursor = Cursors.Default
        End With
        AppTitleUpdate(nomFichier, texteVide)
    End Sub

    ''' <summary>
    ''' Shows dialogueFichier and returns the chosen path with the extension of the chosen filter
    ''' forced onto it, or empty text on cancel. The filter index is preset from the extension of
    ''' nomFichier. Any extension matching one of the filter's short patterns is removed before the
    ''' chosen one is appended. The parameter nomFichier shadows the module field, and the module
    ''' fields tablo, boucle and ligne are overwritten.
    ''' </summary>
    Friend Function GetFileName(ByVal titre As String, ByVal filtre As String, ByVal nomDossier As String, nomFichier As String, dialogueFichier As FileDialog) As String
        With dialogueFichier
            .Title = titre
            .Filter = filtre
            ' Odd indexes of the split hold the patterns and even indexes the descriptions.
            ' Example: "Fichiers (*.tmt)|*.tmt|Texte (*.txt)|*.txt" has its patterns at indexes 1
            ' and 3.
            tablo = Split(.Filter, "|")
            .AutoUpgradeEnabled = True
            .CheckFileExists = False
            .InitialDirectory = IIf(Len(nomDossier) > 0, nomDossier, Environment.GetFolderPath(Environment.SpecialFolder.Personal))
            .FileName = nomFichier
            .DefaultExt = Mid(nomFichier, InStrRev(nomFichier, point) + 1)
            For boucle = 1 To UBound(tablo) Step 2
                ' Mid from 3 removes "*." from the pattern. A match at index 3 selects FilterIndex
                ' 2, since (3 + 1) / 2 = 2.
                ligne = Mid(tablo(boucle), 3)
                If LCase(Right(nomFichier, Len(ligne))) = LCase(ligne) Then
                    .FilterIndex = CInt((boucle + 1) / 2)
                End If
            Next
            If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                GetFileName = .FileName
                ' Cuts the name at the first null character, then removes surrounding quotes.
                GetFileName = Trim(Left(GetFileName, InStr(GetFileName + vbNullChar, vbNullChar) - 1))
                If Left(GetFileName, 1) = Chr(34) Then : GetFileName = Mid(GetFileName, 2, Len(GetFileName) - 2) : End If
                For Each ligne In tablo
                    ' Only entries of five characters or fewer, such as "*.tmt", are treated as
                    ' extensions; Mid from 2 gives ".tmt". Example: C:\y.tmt chosen under the
                    ' *.txt filter becomes C:\y, then C:\y.txt.
                    If Len(ligne) <= 5 Then
                        ligne = Mid(ligne, 2)
                        If LCase(Right(GetFileName, Len(ligne))) = LCase(ligne) Then : GetFileName = Left(GetFileName, Len(GetFileName) - Len(ligne)) : End If
                    End If
                Next
                ' FilterIndex is 1-based, so the pattern of the selected filter is at FilterIndex
                ' * 2 - 1.
                GetFileName = GetFileName + Mid(tablo(.FilterIndex * 2 - 1), 2)
            Else
                GetFileName = texteVide
            End If
        End With
    End Function

    ''' <summary>
    ''' The option is on when the text of MenuImprTablEp starts with optionMenuActive. Main switches
    ''' it on, and FichierOuvert may switch it off.
    ''' </summary>
    Friend Function ImprimerTableEpousesEnabled() As Boolean
        Return Mid(Ecran.MenuImprTablEp.Text, 1, 1) = optionMenuActive
    End Function

    ''' <summary>
    ''' Starts fichierCible with its arguments through Process, optionally without a window, and
    ''' optionally waits for it to end. An empty target takes the arguments as the target. Only http
    ''' or mailto: targets, or existing files, are started; anything else does nothing. A
    ''' Win32Exception on start is shown in a message box; other exceptions propagate to the caller.
    ''' </summary>
    Friend Sub LanceFichier(ByVal fichierCible As String, ByVal arguments As String, ByVal fenetre As Boolean, ByVal attendreFin As Boolean)
        Dim processus As New Process()
        If Len(fichierCible) = 0 Then : fichierCible = arguments : arguments = texteVide : End If
        If Left(fichierCible, 4) = "http" OrElse Left(fichierCible, 7) = "mailto:" OrElse Len(Dir(fichierCible, FileAttribute.Normal)) > 0 Then
            ' A path with spaces is quoted. The arguments are quoted too when they look like a
            ' drive path "X:\..." and the target contains a space.
            If InStr(fichierCible, espace) > 0 And Left(fichierCible, 1) <> Chr(34) Then : fichierCible = Chr(34) + fichierCible + Chr(34) : End If
            If Len(arguments) > 0 And InStr(fichierCible, espace) > 0 And Mid(arguments, 2, 2) = ":\" And Left(arguments, 1) <> Chr(34) Then : arguments = Chr(34) + arguments + Chr(34) : End If
            processus.StartInfo.FileName = fichierCible
            processus.StartInfo.Arguments = arguments
            processus.StartInfo.CreateNoWindow = Not fenetre
            Try
                processus.Start()
                If attendreFin Then
                    ' While waiting, DoEvents keeps the forms processing their messages until the
                    ' process exits.
                    While Not processus.HasExited
                        Application.DoEvents()
                    End While
                End If
            Catch ex As Win32Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, "Erreur système")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Start-up. It moves to the program folder so the data files resolve, runs the periodic update
    ''' check, fills the fixed tables and loads the commune list, then handles the command line.
    ''' Hidden runs that reach the open or convert branch stop there with End, before the name,
    ''' first-name, profession and link lists are loaded.
    ''' </summary>
    Friend Sub Main()
        ChDrive(Left(My.Application.Info.DirectoryPath, 1))
        ChDir(My.Application.Info.DirectoryPath)
        ' Command() returns the raw text after the program name, which may hold two paths.
        nomFichier = Command()
        AppTitleUpdate(texteVide, texteVide)
        My.Settings.Reload()
        ' Today as a yyyyMMdd number, for comparison with the DateMAJ setting.
        ligne = Format(Date.Today.Year, texte4Zeros) + Format(Date.Today.Month, texte2Zeros) + Format(Date.Today.Day, texte2Zeros)
        ' DateMAJ holds the next check day as a yyyyMMdd number. Adding 100 moves the month on by
        ' one, so MMdd 0115 becomes 0215; from month 12 it gives month 13, which still compares as
        ' later. An argument ending ".ZENRAZO TMT" skips the check.
        If CInt(ligne) >= CInt(My.Settings("DateMAJ")) And UCase(Right(nomFichier, 12)) <> ".ZENRAZO TMT" Then
            ' The next check date is saved before the prompt appears, so cancelling also postpones
            ' the check.
            My.Settings("DateMAJ") = CStr(CInt(ligne) + 100)
            My.Settings.Save()
            If MessageBox.Show(My.Application.Info.AssemblyName + " va maintenant vérifier l'existence d'une mise à jour sur internet." + vbCrLf + "Vérifiez que votre ordinateur est connecté à internet avant de cliquer sur OK." + vbCrLf + "Veuillez ensuite relancer " + My.Application.Info.AssemblyName + point, _
                               "Vérifier la mise à jour", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.OK Then
                ' The executable's file date is turned into text with the system short date format
                ' and then cut by position, which expects dd/MM/yyyy: characters 7-10, 4-5 and 1-2
                ' give yyyyMMdd.
                ligne = FileDateTime(My.Application.Info.AssemblyName + ".exe").ToString
                ligne = Mid(ligne, 7, 4) + Mid(ligne, 4, 2) + Left(ligne, 2)
                ' The Trademark assembly attribute is used as the start of the update address. End
                ' then stops the program, so the user starts it again.
                LanceFichier(My.Application.Info.Trademark + "zenrazo.php?version=" + ligne, "max", True, False)
                End
            End If
        End If

        ' Both month lists start with an empty element, so month k is at index k.
        moisGreg = Split(",janvier,février,mars,avril,mai,juin,juillet,août,septembre,octobre,novembre,décembre", virgule)
        moisRevol = Split(",vend,brum,frim,nivo,pluv,vent,germ,flor,prai,mess,ther,fruc,comp", virgule)
        ' ChargeActe compares anRevol(k) with ToOADate day numbers and treats it as the first day
        ' of year k.
        anRevol(1) = -39179
        anRevol(2) = -38814
        anRevol(3) = -38449
        anRevol(4) = -38083
        anRevol(5) = -37718
        anRevol(6) = -37353
        anRevol(7) = -36988
        anRevol(8) = -36622
        anRevol(9) = -36257
        anRevol(10) = -35892
        anRevol(11) = -35527
        anRevol(12) = -35161
        anRevol(13) = -34796
        anRevol(14) = -34431
        anRevol(15) = -34331
        ' Three parallel twelve-entry lists: the label, the file-name letter and the layout (1, 2
        ' or 3) of each act kind. TypeActe is filled from the labels in this order, so its index
        ' is also an index into the other two lists.
        libelleTypeAct = Split("Naissance;Mariage;Décès;Baptême post-révol.;Contrat de mariage;Déclaration de grossesse;Sépulture post-révol.;Justice;Passeport;Recensement;Ascendance adhérent;Liste diverse", pointVirgule)
        lettreTypeAct = Split("N;M;D;B;C;G;S;J;P;R;A;L", pointVirgule)
        numTypeAct = {1, 2, 3, 1, 2, 1, 3, 3, 3, 3, 2, 2}
        ' The leading empty entry puts a blank choice first in both source lists.
        sources = Split(";AD Etat-Civil;AD Registres paroissiaux;AD Registre matricule;AD Tables décennales;AD Tables annuelles;AD Tables successions et absences;AM Etat-Civil;AM Registres paroissiaux;ANOM;Archives diocésaines;Archives municipales;Acte de notoriété;Bulletins paroissiaux;Etat-civil;Faire-part;Fiche Etat-Civil;INSEE;Légion d'Honneur;Livret de famille;Mémoire des Hommes;Mention marginale naissance;Notaires;Presse;Recencements;RDF", pointVirgule)

        With Accueil
            .TypeActe.Items.Clear()
            For Each ligne In libelleTypeAct
                Accueil.TypeActe.Items.Add(ligne)
            Next
        End With
        With Ecran
            ' Auto-save and table printing start switched on, and the save timer follows the
            ' auto-save state.
            .MenuEnregAuto.Text = optionMenuActive & Mid(.MenuEnregAuto.Text, 2)
            .Tempo.Enabled = EnregAutoEnabled()
            .MenuImprTablEp.Text = optionMenuActive & Mid(.MenuImprTablEp.Text, 2)
            .ComboTri.Text = .ComboTri.Items.Item(0).ToString

            ' Quotes are removed from the argument, so a quoted path is handled like a plain one.
            If Len(nomFichier) > 0 Then : nomFichier = Replace(Trim(nomFichier), Chr(34), texteVide) : End If
            .SourceActe.BeginUpdate()
            Accueil.Source.BeginUpdate()
            For Each ligne In sources
                .SourceActe.Items.Add(ligne)
                Accueil.Source.Items.Add(ligne)
            Next
            .SourceActe.EndUpdate()
            Accueil.Source.EndUpdate()

            ' récupérer noms communes et sous-lieux

            Dim debutRelatif As Integer
            Dim listeCommunes As String = My.Application.Info.DirectoryPath + antislash + "communes.txt"
            ' The first line of communes.txt is skipped. Every further line adds exactly one item
            ' to Accueil.Commune and to each place list, keeping their indexes aligned. TMAO2ZENRAZO
            ' reads the last five characters of the Commune items.
            If Len(Dir(listeCommunes, FileAttribute.Normal)) > 0 Then
                Dim fichierTexte As New System.IO.StreamReader(listeCommunes, System.Text.Encoding.Default)
                listeCommunes = fichierTexte.ReadLine
                Accueil.Commune.BeginUpdate()
                .LieuActe.BeginUpdate()
                .LieuOri1.BeginUpdate()
                .LieuOri2.BeginUpdate()
                .LieuDecesPere1.BeginUpdate()
                .LieuDecesMere1.BeginUpdate()
                .LieuDecesVeuv1.BeginUpdate()
                .LieuDecesPere2.BeginUpdate()
                .LieuDecesMere2.BeginUpdate()
                .LieuDecesVeuv2.BeginUpdate()
                Do
                    listeCommunes = fichierTexte.ReadLine
                    listeCommunes = Replace(listeCommunes, vbTab, espace)
                    ' The full line goes to Accueil.Commune. The place lists get a shorter form:
                    ' the text up to two characters past the last space. Example: the line
                    ' "Ville<tab>12345" adds "Ville 12345" to Accueil.Commune and "Ville 12" to
                    ' each place list.
                    Accueil.Commune.Items.Add(listeCommunes)
                    debutRelatif = InStrRev(listeCommunes, espace)
                    listeCommunes = Left(listeCommunes, debutRelatif + 2)
                    ' When the character before the last space is a digit and the last hyphen sits
                    ' at or after Len - 5, the part after the space is dropped entirely.
                    If IsNumeric(Mid(listeCommunes, debutRelatif - 1, 1)) Then
                        If Not InStrRev(listeCommunes, tiret) < Len(listeCommunes) - 5 Then : listeCommunes = Left(listeCommunes, debutRelatif - 1) : End If
                    End If
                    .LieuActe.Items.Add(listeCommunes)
                    .LieuOri1.Items.Add(listeCommunes)
                    .LieuOri2.Items.Add(listeCommunes)
                    .LieuDecesPere1.Items.Add(listeCommunes)
                    .LieuDecesMere1.Items.Add(listeCommunes)
                    .LieuDecesVeuv1.Items.Add(listeCommunes)
                    .LieuDecesPere2.Items.Add(listeCommunes)
                    .LieuDecesMere2.Items.Add(listeCommunes)
                    .LieuDecesVeuv2.Items.Add(listeCommunes)
                Loop Until fichierTexte.EndOfStream
                fichierTexte.Close()
                Accueil.Commune.EndUpdate()
                .LieuActe.EndUpdate()
                .LieuOri1.EndUpdate()
                .LieuOri2.EndUpdate()
                .LieuDecesPere1.EndUpdate()
                .LieuDecesMere1.EndUpdate()
                .LieuDecesVeuv1.EndUpdate()
                .LieuDecesPere2.EndUpdate()
                .LieuDecesMere2.EndUpdate()
                .LieuDecesVeuv2.EndUpdate()
                Application.DoEvents()
            Else
                MsgBox("Aucune commune préenregistrée. La liste des communes est vide.", MsgBoxStyle.Critical, "Fichier introuvable")
            End If

            ' Gérer l'argument

            boucle = InStr(UCase(nomFichier), ".TM ") + InStr(UCase(nomFichier), ".ZENRAZO ")

            ' An argument containing ".TM " or ".ZENRAZO " names an input file and an output file, and
            ' the window stays hidden. The two part at the marker's space: "C:\x\N12345.tm
            ' C:\x\N12345.tmt" splits into nomFichier "C:\x\N12345.tm" and nomFichier2 "C:\x\N12345.tmt".
            If boucle > 0 Then
                .Hide()
                nomFichier2 = Trim(Mid(nomFichier, InStr(boucle, nomFichier, espace)))
                nomFichier = Trim(Left(nomFichier, InStr(boucle, nomFichier, espace)))
            Else
                .Show()
            End If
            ' The last three characters decide the mode: ZENRAZO, TMT, NEW or nothing open normally,
            ' and ".TM" converts.
            Select Case UCase(Right(nomFichier, 3))
                Case "ZENRAZO", "TMT", texteVide, "NEW"
                    listeCommunes = texteVide
                    If boucle = 0 Then : .Show() : End If
                    If Len(nomFichier) > 0 Then
                        If UCase(nomFichier) = "NEW" Then
                            .MenuNouveau_Click(.MenuNouveau, New System.EventArgs)
                        Else
                            nomFichier2 = nomFichier
                            .MenuOuvrir_Click(.MenuOuvrir, New System.EventArgs)
                        End If
                    End If

                    ' Today is converted with the system short date format. Reversed, a short date
                    ' ending in a four-digit year has a digit in third place; a two-digit year
                    ' puts the separator there, which triggers ReglerFormatDates.
                    If Not IsNumeric(Mid(StrReverse(Today), 3, 1)) Then
                        ReglerFormatDates()
                    End If
                    ' In a hidden run, the file is saved to its own path with "TMT" in place of
                    ' the last three characters, and the program ends.
                    If Not .Visible Then
                        nomFichier2 = Left(nomFichier, Len(nomFichier) - 3) + "TMT"
                        .MenuEnreg_Click(.MenuEnreg, New System.EventArgs)
                        End
                    End If
                Case ".TM"
                    ' Converts and loads the old file. The communes must already be in
                    ' Accueil.Commune at this point, because TMAO2ZENRAZO looks up the header's
                    ' commune name there.
                    TMAO2ZENRAZO(nomFichier, nomFichier2, False)
                    If .Visible Then
                        .MenuOuvrir_Click(Ecran, New System.EventArgs)
                    Else
                        If UCase(Right(nomFichier2, 3)) = "TMT" Then : .MenuEnreg_Click(Ecran, New System.EventArgs) : End If
                        End
                    End If
                Case Else
                    MsgBox("Pour ouvrir un fichier à partir de la ligne de commande :" + vbCrLf + My.Application.Info.DirectoryPath + antislash + My.Application.Info.AssemblyName + ".exe fichier.tmt", MsgBoxStyle.Critical, "Erreur de syntaxe")
            End Select

            ' récupérer liste lieux-dits

            listeCommunes = My.Application.Info.DirectoryPath + antislash + "lieuxdits.txt"
            If Len(Dir(listeCommunes, FileAttribute.Normal)) > 0 Then
                ' lieuxdits.txt is read whole in the system ANSI encoding and split into lines.
                lieuDit = Split(FileIO.FileSystem.ReadAllText(listeCommunes, System.Text.Encoding.Default), vbCrLf)
                Application.DoEvents()
            End If

            ' lecture raccourcis-clavier

            listeCommunes = My.Application.Info.DirectoryPath + antislash + "clavier.txt"
            If Len(Dir(listeCommunes, FileAttribute.Normal)) > 0 Then
                listeCommunes = FileIO.FileSystem.ReadAllText(listeCommunes, System.Text.Encoding.Default)
                ' Each shortcut text starts seven characters after "Ctrl+X" (the six-character key
                ' plus one separator) and runs to the next line break, so the line "Ctrl+A Marie"
                ' gives "Marie". Each key must be present and its text must end with a line break.
                ' The "Ctrl+Maj+X" entries skip eleven characters in the same way.
                .MenuPrenomA.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+A") + 7, InStr(InStr(listeCommunes, "Ctrl+A") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+A") - 7)
                .MenuPrenomB.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+B") + 7, InStr(InStr(listeCommunes, "Ctrl+B") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+B") - 7)
                .MenuPrenomD.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+D") + 7, InStr(InStr(listeCommunes, "Ctrl+D") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+D") - 7)
                .MenuPrenomE.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+E") + 7, InStr(InStr(listeCommunes, "Ctrl+E") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+E") - 7)
                .MenuPrenomF.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+F") + 7, InStr(InStr(listeCommunes, "Ctrl+F") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+F") - 7)
                .MenuPrenomG.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+G") + 7, InStr(InStr(listeCommunes, "Ctrl+G") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+G") - 7)
                .MenuPrenomH.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+H") + 7, InStr(InStr(listeCommunes, "Ctrl+H") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+H") - 7)
                .MenuPrenomI.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+I") + 7, InStr(InStr(listeCommunes, "Ctrl+I") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+I") - 7)
                .MenuPrenomJ.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+J") + 7, InStr(InStr(listeCommunes, "Ctrl+J") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+J") - 7)
                .MenuPrenomK.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+K") + 7, InStr(InStr(listeCommunes, "Ctrl+K") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+K") - 7)
                .MenuPrenomL.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+L") + 7, InStr(InStr(listeCommunes, "Ctrl+L") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+L") - 7)
                .MenuPrenomM.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+M") + 7, InStr(InStr(listeCommunes, "Ctrl+M") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+M") - 7)
                .MenuPrenomO.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+O") + 7, InStr(InStr(listeCommunes, "Ctrl+O") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+O") - 7)
                .MenuPrenomP.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+P") + 7, InStr(InStr(listeCommunes, "Ctrl+P") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+P") - 7)
                .MenuPrenomQ.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Q") + 7, InStr(InStr(listeCommunes, "Ctrl+Q") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Q") - 7)
                .MenuPrenomR.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+R") + 7, InStr(InStr(listeCommunes, "Ctrl+R") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+R") - 7)
                .MenuPrenomS.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+S") + 7, InStr(InStr(listeCommunes, "Ctrl+S") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+S") - 7)
                .MenuPrenomT.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+T") + 7, InStr(InStr(listeCommunes, "Ctrl+T") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+T") - 7)
                .MenuPrenomU.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+U") + 7, InStr(InStr(listeCommunes, "Ctrl+U") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+U") - 7)
                .MenuPrenomW.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+W") + 7, InStr(InStr(listeCommunes, "Ctrl+W") + 7, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+W") - 7)
                .MenuPrenomMajA.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+A") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+A") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+A") - 11)
                .MenuPrenomMajB.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+B") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+B") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+B") - 11)
                .MenuPrenomMajD.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+D") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+D") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+D") - 11)
                .MenuPrenomMajE.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+E") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+E") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+E") - 11)
                .MenuPrenomMajF.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+F") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+F") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+F") - 11)
                .MenuPrenomMajG.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+G") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+G") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+G") - 11)
                .MenuPrenomMajH.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+H") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+H") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+H") - 11)
                .MenuPrenomMajI.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+I") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+I") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+I") - 11)
                .MenuPrenomMajJ.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+J") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+J") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+J") - 11)
                .MenuPrenomMajK.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+K") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+K") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+K") - 11)
                .MenuPrenomMajL.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+L") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+L") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+L") - 11)
                .MenuPrenomMajM.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+M") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+M") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+M") - 11)
                .MenuPrenomMajO.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+O") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+O") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+O") - 11)
                .MenuPrenomMajP.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+P") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+P") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+P") - 11)
                .MenuPrenomMajQ.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+Q") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+Q") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+Q") - 11)
                .MenuPrenomMajR.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+R") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+R") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+R") - 11)
                .MenuPrenomMajS.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+S") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+S") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+S") - 11)
                .MenuPrenomMajT.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+T") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+T") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+T") - 11)
                .MenuPrenomMajU.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+U") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+U") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+U") - 11)
                .MenuPrenomMajW.Text = Mid(listeCommunes, InStr(listeCommunes, "Ctrl+Maj+W") + 11, InStr(InStr(listeCommunes, "Ctrl+Maj+W") + 11, listeCommunes, vbCrLf) - InStr(listeCommunes, "Ctrl+Maj+W") - 11)
                Application.DoEvents()
            Else
                MsgBox("Aucun raccourci-clavier préenregistré. La liste des raccourcis-clavier est vide.", MsgBoxStyle.Information, "Fichier introuvable")
            End If

            ' liste prénoms

            listeCommunes = My.Application.Info.DirectoryPath + antislash + "prenoms.txt"
            If Len(Dir(listeCommunes, FileAttribute.Normal)) > 0 Then
                ' The file is split on line breaks, and the same lines are added to every
                ' first-name combo box. The name, profession and link lists below work the same
                ' way.
                tablo = Split(FileIO.FileSystem.ReadAllText(listeCommunes, System.Text.Encoding.Default), vbCrLf)
                .Prenoms1.Items.AddRange(tablo)
                .Prenoms2.Items.AddRange(tablo)
                .PrenPere1.Items.AddRange(tablo)
                .PrenMere1.Items.AddRange(tablo)
                .PrenVeuv1.Items.AddRange(tablo)
                .PrenPere2.Items.AddRange(tablo)
                .PrenMere2.Items.AddRange(tablo)
                .PrenVeuv2.Items.AddRange(tablo)
                .TemPren1.Items.AddRange(tablo)
                .TemPren2.Items.AddRange(tablo)
                .TemPren3.Items.AddRange(tablo)
                .TemPren4.Items.AddRange(tablo)
                Application.DoEvents()
            Else
                MsgBox("Aucun prénom préenregistré. La liste des prénoms est vide.", MsgBoxStyle.Information, "Fichier introuvable")
            End If

            ' liste noms

            listeCommunes = My.Application.Info.DirectoryPath + antislash + "noms.txt"
            If Len(Dir(listeCommunes, FileAttribute.Normal)) > 0 Then
                tablo = Split(FileIO.FileSystem.ReadAllText(listeCommunes, System.Text.Encoding.Default), vbCrLf)
                .Nom1.Items.AddRange(tablo)
                .Nom2.Items.AddRange(tablo)
                .NomPere1.Items.AddRange(tablo)
                .NomMere1.Items.AddRange(tablo)
                .NomVeuv1.Items.AddRange(tablo)
                .NomPere2.Items.AddRange(tablo)
                .NomMere2.Items.AddRange(tablo)
                .NomVeuv2.Items.AddRange(tablo)
                .TemNom1.Items.AddRange(tablo)
                .TemNom2.Items.AddRange(tablo)
                .TemNom3.Items.AddRange(tablo)
                .TemNom4.Items.AddRange(tablo)
                Application.DoEvents()
            Else
                MsgBox("Aucun nom préenregistré. La liste des noms est vide.", MsgBoxStyle.Information, "Fichier introuvable")
            End If

            ' liste professions

            listeCommunes = My.Application.Info.DirectoryPath + antislash + "professions.txt"
            If Len(Dir(listeCommunes, FileAttribute.Normal)) > 0 Then
                tablo = Split(FileIO.FileSystem.ReadAllText(listeCommunes, System.Text.Encoding.Default), vbCrLf)
                .Prof1.Items.AddRange(tablo)
                .Prof2.Items.AddRange(tablo)
                .ProfPere1.Items.AddRange(tablo)
                .ProfMere1.Items.AddRange(tablo)
                .ProfVeuv1.Items.AddRange(tablo)
                .ProfPere2.Items.AddRange(tablo)
                .ProfMere2.Items.AddRange(tablo)
                .ProfVeuv2.Items.AddRange(tablo)
                .TemProf1.Items.AddRange(tablo)
                .TemProf2.Items.AddRange(tablo)
                .TemProf3.Items.AddRange(tablo)
                .TemProf4.Items.AddRange(tablo)
                Application.DoEvents()
            Else
                MsgBox("Aucune profession préenregistrée. La liste des professions est vide.", MsgBoxStyle.Information, "Fichier introuvable")
            End If

            ' liste liens

            listeCommunes = My.Application.Info.DirectoryPath + antislash + "liens.txt"
            If Len(Dir(listeCommunes, FileAttribute.Normal)) > 0 Then
                tablo = Split(FileIO.FileSystem.ReadAllText(listeCommunes, System.Text.Encoding.Default), vbCrLf)
                .LienTem1.Items.AddRange(tablo)
                .LienTem2.Items.AddRange(tablo)
                .LienTem3.Items.AddRange(tablo)
                .LienTem4.Items.AddRange(tablo)
                Application.DoEvents()
            Else
                MsgBox("Aucun lien préenregistré. La liste des liens est vide.", MsgBoxStyle.Information, "Fichier introuvable")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Stored text keeps line breaks as |, the marker that ArrangeTableau splits on and that
    ''' TMAO2ZENRAZO uses to join notes.
    ''' </summary>
    Friend Function NewLineToPipe(ByVal texte As Object) As String
        Return Replace(CStr(texte), vbCrLf, barreSautLigne)
    End Function

    ''' <summary>
    ''' Reverses NewLineToPipe, so a | that was typed as text also comes back as a line break.
    ''' </summary>
    Friend Function PipeToNewLine(ByVal texte As Object) As String
        Return Replace(CStr(texte), barreSautLigne, vbCrLf)
    End Function

    ''' <summary>
    ''' Builds a four-character sound code. The code is the first letter, then the digit codes of
    ''' the following consonants, skipping any code equal to the last one added, then padded with 0.
    ''' Vowels and other letters add nothing, so MASSE gives M200 with its second S skipped. A
    ''' leading particle is dropped first, so DU BOIS gives B200; DUPONT gives D153. Through ByRef,
    ''' a non-empty nom is replaced with its upper-cased, shortened form.
    ''' </summary>
    Friend Function Phonetique(ByRef nom As String) As String
        Dim ascii, lettre, code As String
        Dim n As Integer
        ascii = UCase(Trim(nom))
        ' An empty name is coded as N000.
        If Len(ascii) = 0 Then : ascii = NMaj : End If
        ' A particle is a space at position 4 or earlier (the last space in the first six
        ' characters), or else an apostrophe in the first four characters. The text after it is
        ' kept.
        n = InStrRev(Left(ascii, 6), espace)
        If n > 0 And n <= 4 Then
            ascii = Mid(ascii, n + 1)
        Else
            n = InStr(Left(ascii, 4), "'")
            If n > 0 And n <= 4 Then : ascii = Mid(ascii, n + 1) : End If
        End If
        ' A first character outside A to Z is replaced by its character code: the listed codes
        ' become A, E, I, O, U, C, D, N, S or Y, code 42 stays "*", and anything else becomes Z.
        n = Asc(Left(ascii, 1))
        If n > 90 Or n < 65 Then
            Select Case n
                Case 42 : Mid(ascii, 1, 1) = "*"
                Case 200 To 203 : Mid(ascii, 1, 1) = "E"
                Case 192 To 198 : Mid(ascii, 1, 1) = "A"
                Case 204 To 207 : Mid(ascii, 1, 1) = "I"
                Case 210 To 216 : Mid(ascii, 1, 1) = "O"
                Case 217 To 220 : Mid(ascii, 1, 1) = "U"
                Case 199 : Mid(ascii, 1, 1) = "C"
                Case 208 : Mid(ascii, 1, 1) = "D"
                Case 209 : Mid(ascii, 1, 1) = "N"
                Case 138 : Mid(ascii, 1, 1) = "S"
                Case 159, 221 : Mid(ascii, 1, 1) = "Y"
                Case Else : Mid(ascii, 1, 1) = "Z"
            End Select
        End If
        If Len(nom) > 0 Then : nom = ascii : End If
        lettre = Left(ascii, 1)
        code = texteVide
        n = 2
        Do
            Select Case Mid(ascii, n, 1)
                Case "C", "G", "J", "K", "Q", "S", "X", "Z", Chr(199), Chr(223)
                    code = "2"
                Case "F", "V", "W"
                    code = "1"
                Case "B", "P"
                    code = "1"
                Case "D", "T", Chr(208)
                    code = "3"
                Case "M", "N", Chr(209)
                    code = "5"
                Case "L"
                    code = "4"
                Case "R"
                    code = "6"
                Case "*"
                    code = "*"
                Case Else
                    code = texteVide
            End Select
            If Len(code) > 0 And code <> Right(lettre, 1) Then
                lettre = lettre + code
            End If
            n = n + 1
        Loop Until Len(lettre) = 4 Or n > Len(ascii)
        If Len(lettre) < 4 Then : lettre = Left(lettre + "000", 4) : End If
        Return lettre
    End Function

    ''' <summary>
    ''' Warns about two-digit years and opens the Windows regional settings page through rundll32.
    ''' If Shell raises, an error message is shown instead.
    ''' </summary>
    Friend Sub ReglerFormatDates()
        On Error GoTo pb
        MsgBox("Vous devez choisir des formats de dates avec les années à 4 chiffres pour un fonctionnement correct.", MsgBoxStyle.Exclamation, "Format des dates")
        Shell("rundll32.exe shell32.dll,Control_RunDLL intl.cpl,,4")
        Exit Sub
pb:
        MsgBox("Impossible d'afficher la fenêtre des paramètres régionaux." + vbCrLf + "Vos droits d'accès sont insuffisants, ou il manque l'extension du panneau de configuration.", MsgBoxStyle.Critical, "Erreur")
    End Sub

    ''' <summary>
    ''' Blanks the text of every TextBox and ComboBox under contr, descending only into GroupBox
    ''' children. Check boxes keep their state, and controls inside other kinds of container are not
    ''' reached.
    ''' </summary>
    Friend Sub ResetControles(ByVal contr As Control)
        Dim ctrl As Control
        For Each ctrl In contr.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Then
                ctrl.Text = texteVide
            ElseIf TypeOf ctrl Is CheckBox Then
            ElseIf TypeOf ctrl Is GroupBox Then
                ResetControles(ctrl)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Converts an older-format file to the current format and loads it. It first rewrites the raw
    ''' text in memory so that each field carries the two-byte length FileGet reads, converting OEM
    ''' text to ANSI. Then it decodes up to nine trailer strings into notes and writes everything to
    ''' sortie. Next it adds a header record to TabActes and reads each record back with FileGet,
    ''' sorting the fields into ActeType members. It saves through MenuEnreg_Click and returns False
    ''' when a record repeats the first one.
    ''' </summary>
    Friend Function TMAO2ZENRAZO(ByVal source As String, ByVal sortie As String, ByVal notesSimples As Boolean) As Boolean
        Dim pos As Integer = 5
        Dim nbActes, p2 As Integer
        Dim finDate As Integer
        Dim typ As Integer
        Dim texteConverti As String
        Dim reste As String
        Dim Acte As ActeType
        Dim existeDoublon As Boolean
        texteFichier = System.IO.File.ReadAllText(source, System.Text.Encoding.Default)
        ' The record count is a little-endian 16-bit number in the first two characters.
        ' Encoding.Default maps each byte to a single character, which Asc reads back.
        nbActes = Asc(Left(texteFichier, 1)) + 256 * Asc(Mid(texteFichier, 2, 1))
        ' Walks 17 fields per record, matching the 17 strings of ActeTMType. Fields start at
        ' character 5, after a four-character header.
        For boucle = 0 To 17 * nbActes - 1
            ' At the start of each record, the two characters at pos are removed, so the record's
            ' first length lands at pos.
            If boucle Mod 17 = 0 Then : texteFichier = Left(texteFichier, pos - 1) + Mid(texteFichier, pos + 2, 1) + Mid(texteFichier, pos + 3) : End If
            ' A null is inserted after each one-byte length, which turns it into a two-byte count,
            ' low byte first. This is the length layout FileGet reads for the string members of a
            ' structure.
            texteFichier = Left(texteFichier, pos) & vbNullChar & Mid(texteFichier, pos + 1)
            If pos < Len(texteFichier) Then
                n = Asc(Mid(texteFichier, pos, 1))
                ' pos moves past the two length characters and the n text characters, to the
                ' length of the next field.
                pos = pos + 2 + n
                If n > 0 Then
                    ligne = Mid(texteFichier, pos - n, n)
                    ' Fields of exactly four characters are not converted: txtDate is four raw
                    ' bytes, decoded below as day, month, year low and year high. A field starting
                    ' with a control character is skipped too.
                    If Len(ligne) <> 4 And Asc(Left(ligne, 1)) > 31 Then
                        texteConverti = StrDup(Len(ligne), vbNullChar)
                        ' OemToChar fills a buffer of the same length, and that buffer replaces
                        ' the field in place, so every length stays valid.
                        OemToChar(ligne, texteConverti)
                        n = Len(ligne)
                        If pos - n < Len(texteFichier) Then
                            Mid(texteFichier, pos - n, n) = texteConverti
                        End If
                    End If
                End If
            End If
        Next
        ' The trailer starts three characters after the last Chr(27). Nine nulls are appended so
        ' that reading up to nine length-prefixed strings cannot run past the end.
        n = InStrRev(texteFichier, Chr(27)) + 3

        texteConverti = Mid(texteFichier + StrDup(9, vbNullChar), n)
        ' texteFichier is cut back to the records alone; the trailer is added again later in
        ' converted form.
        texteFichier = Left(texteFichier, pos - 1)
        pos = 1
        ligne = texteVide
        For boucle = 1 To 9
            If pos < Len(texteConverti) Then
                n = Asc(Mid(texteConverti, pos, 1))
                ' Each trailer string has a one-byte length, and the strings are joined with line
                ' breaks.
                ligne = ligne & vbCrLf & Mid(texteConverti, pos + 1, n) : pos = pos + 1 + n
            Else
                Exit For
            End If
        Next
        ' Two passes shrink runs of up to four line breaks to one. Leading and trailing breaks are
        ' trimmed below.
        ligne = Replace(ligne, vbCrLf & vbCrLf, vbCrLf)
        ligne = Replace(ligne, vbCrLf & vbCrLf, vbCrLf)
        If Left(ligne, 2) = vbCrLf Then : ligne = Mid(ligne, 3) : End If
        If Right(ligne, 2) = vbCrLf Then : ligne = Left(ligne, Len(ligne) - 2) : End If

        texteConverti = StrDup(Len(ligne), vbNullChar)
        OemToChar(ligne, texteConverti)
        ' The default output replaces the last two characters with TMT, so N12345.tm becomes
        ' N12345.TMT.
        If Len(sortie) = 0 Then : sortie = Left(source, Len(source) - 2) & "TMT" : End If
        ' The written file holds the converted records followed by the converted trailer. It is
        ' read back below with FileGet.
        System.IO.File.WriteAllText(sortie, texteFichier + texteConverti, System.Text.Encoding.Default)

        ' 1er acte du fichier uniquement

        texteFichier = UCase(Mid(source, InStrRev(antislash + source, antislash), 1))
        typ = Microsoft.VisualBasic.Switch(texteFichier = "N", 1, texteFichier = "D", 3, True, 2)
        ' Header record. For a name not starting with A, Sujet.Nom is the upper-cased name up to
        ' its first dot. Sujet.Prenoms is the commune item ending with the five characters after
        ' the letter, minus that item's last six characters. Example: N12345.tm with the item
        ' "Ville 12345" gives N12345 and Ville. For an A name, Sujet.Nom is the name after its
        ' letter, minus its last three characters.
        If texteFichier <> "A" Then
            Acte.Sujet.Nom = Mid(source, InStrRev(source, antislash) + 1)
            Acte.Sujet.Nom = UCase(Left(Acte.Sujet.Nom, InStr(Acte.Sujet.Nom, point) - 1))
            ligne = Mid(Acte.Sujet.Nom, 2)
            For boucle = 0 To Accueil.Commune.Items.Count - 1
                If Right(Accueil.Commune.Items.Item(boucle).ToString, lgNum) = ligne Then
                    Acte.Sujet.Prenoms = Left(Accueil.Commune.Items.Item(boucle).ToString, Len(Accueil.Commune.Items.Item(boucle).ToString) - 6)
                    Exit For
                End If
            Next
        Else
            Acte.Sujet.Nom = Mid(source, InStrRev(antislash + source, antislash) + 2)
            Acte.Sujet.Nom = Left(Acte.Sujet.Nom, Len(Acte.Sujet.Nom) - 3)
        End If
        ' The decoded trailer becomes the header's notes.
        Acte.InfoEv = texteConverti
        TabActes.Add(Acte)

        ' boucle sur tous les actes du répertoire

        FileOpen(3, sortie, OpenMode.Binary, OpenAccess.Read, OpenShare.LockWrite)
        ' The first four bytes are read into the module field n, which bounds the record loop
        ' below. CoupeNomPrenoms and Phonetique declare their own n, so calling them inside the
        ' loop leaves this one intact.
        FileGet(3, n)
        ReDim tablo(3)
        boucle = 0
        Do
            boucle = boucle + 1
            FileGet(3, acteTM)
            Acte = New ActeType
            Acte.Sujet.Nom = acteTM.nom
            Acte.NomTri = Acte.Sujet.Nom
            Acte.NomPhon = Phonetique(Acte.NomTri)
            Acte.Sujet.Prenoms = Trim(acteTM.prenoms)
            ' Separates an age from the first names. The age starts at a "(" if there is one;
            ' otherwise at the first digit, or character with code 188 to 190, after the first
            ' space. Example: "Jean (25)" gives Jean and 25, and "Jean Paul 3 mois" gives Jean
            ' Paul and "3 mois". When the scan reaches the last character, no age is taken.
            pos = InStr(Acte.Sujet.Prenoms, parentheseOuvrante)
            p2 = InStr(Acte.Sujet.Prenoms, espace)
            If pos = 0 And p2 > 0 Then
                pos = p2
                Do
                    pos = pos + 1
                    p2 = Asc(Mid(Acte.Sujet.Prenoms, pos, 1))
                Loop Until (p2 >= 48 And p2 <= 57) Or Math.Abs(p2 - 189) <= 1 Or pos >= Len(Acte.Sujet.Prenoms)
                If Not pos < Len(Acte.Sujet.Prenoms) Then : pos = 0 : End If
            End If
            If pos > 0 Then
                Acte.Sujet.Age = Replace(Replace(Mid(Acte.Sujet.Prenoms, pos), parentheseOuvrante, texteVide), parentheseFermante, texteVide)
                Acte.Sujet.Prenoms = RTrim(Left(Acte.Sujet.Prenoms, pos - 1))
            End If
            Acte.Sujet2.Nom = acteTM.nom2
            Acte.NomTri2 = Acte.Sujet2.Nom
            Acte.NomPhon2 = Phonetique(Acte.NomTri2)
            Acte.Sujet2.Prenoms = Trim(acteTM.prenoms2)
            pos = InStr(Acte.Sujet2.Prenoms, parentheseOuvrante)
            p2 = InStr(Acte.Sujet2.Prenoms, espace)
            If pos = 0 And p2 > 0 Then
                pos = p2
                Do
                    pos = pos + 1
                    p2 = Asc(Mid(Acte.Sujet2.Prenoms, pos, 1))
                Loop Until (p2 >= 48 And p2 <= 57) Or Math.Abs(p2 - 189) <= 1 Or pos >= Len(Acte.Sujet2.Prenoms)
                If Not pos < Len(Acte.Sujet2.Prenoms) Then : pos = 0 : End If
            End If
            If pos > 0 Then
                Acte.Sujet2.Age = Replace(Replace(Mid(Acte.Sujet2.Prenoms, pos), parentheseOuvrante, texteVide), parentheseFermante, texteVide)
                Acte.Sujet2.Prenoms = RTrim(Left(Acte.Sujet2.Prenoms, pos - 1))
            End If
            ' The twelve info fields form three groups of four: p2 1 for the first person, 2 for
            ' the second person and 3 for the act.
            For p2 = 1 To 3
                Select Case p2
                    Case 1
                        tablo(0) = acteTM.info1
                        tablo(1) = acteTM.info2
                        tablo(2) = acteTM.info3
                        tablo(3) = acteTM.info4
                    Case 2
                        tablo(0) = acteTM.info5
                        tablo(1) = acteTM.info6
                        tablo(2) = acteTM.info7
                        tablo(3) = acteTM.info8
                    Case 3
                        tablo(0) = acteTM.info9
                        tablo(1) = acteTM.info10
                        tablo(2) = acteTM.info11
                        tablo(3) = acteTM.info12
                End Select
                For pos = 0 To 3
                    tablo(pos) = Trim(tablo(pos))
                    If Len(tablo(pos)) > 0 Then
                        ' With notesSimples, every non-empty field is appended to the notes as it
                        ' is, joined with |.
                        If notesSimples Then
                            Select Case p2
                                Case 1 : Acte.Sujet.Info = IIf(Len(Acte.Sujet.Info) > 0, Acte.Sujet.Info & barreSautLigne, texteVide) & tablo(pos)
                                Case 2 : Acte.Sujet2.Info = IIf(Len(Acte.Sujet2.Info) > 0, Acte.Sujet2.Info & barreSautLigne, texteVide) & tablo(pos)
                                Case 3 : Acte.InfoEv = IIf(Len(Acte.InfoEv) > 0, Acte.InfoEv & barreSautLigne, texteVide) & tablo(pos)
                            End Select
                        Else
                            ' A lone "(" is dropped, and a field opening with "(" loses its first
                            ' and last characters.
                            If tablo(pos) = parentheseOuvrante Then : tablo(pos) = texteVide : End If
                            If Left(tablo(pos), 1) = parentheseOuvrante Then : tablo(pos) = Mid(tablo(pos), 2, Len(tablo(pos)) - 2) : End If
                            ' A field starting with ° or o is birth data (under Option Compare
                            ' Text, O counts too). A leading date, if it parses, goes to NaisDate
                            ' or NaisDate2. The rest becomes the birth place for marriages and the
                            ' second person's profession for births, and is dropped for deaths.
                            ' Once a birth place is set, a later field of this kind without a date
                            ' becomes a profession.
                            If InStr("°o", Left(tablo(pos), 1)) > 0 Then
                                tablo(pos) = Mid(tablo(pos), 2)
                                ' And binds tighter than Or, so this reads: the field starts with
                                ' a digit, or p2 is 1 with no birth place yet, or p2 is 2 with no
                                ' second birth place yet.
                                If IsNumeric(Left(tablo(pos), 1)) Or Len(Acte.NaisLieu) = 0 And p2 = 1 Or Len(Acte.NaisLieu2) = 0 And p2 = 2 Then
                                    If IsNumeric(Left(tablo(pos), 1)) Then
                                        ' The date runs up to the first space. Appending a space
                                        ' makes InStr succeed when the field holds only a date.
                                        finDate = InStr(tablo(pos) + espace, espace)
                                        ligne = Left(tablo(pos), finDate - 1)
                                        If IsDate(ligne) Then
                                            Select Case p2
                                                Case 1 : Acte.NaisDate = ligne
                                                Case 2 : Acte.NaisDate2 = ligne
                                            End Select
                                        End If
                                        tablo(pos) = Mid(tablo(pos), finDate + 1)
                                    End If
                                    Select Case typ
                                        Case 1
                                            Acte.Sujet2.Profession = tablo(pos)
                                        Case 2
                                            Select Case p2
                                                Case 1 : Acte.NaisLieu = tablo(pos)
                                                Case 2 : Acte.NaisLieu2 = tablo(pos)
                                            End Select
                                    End Select
                                Else
                                    Select Case p2
                                        Case 1 : Acte.Sujet.Profession = tablo(pos)
                                        Case 2 : Acte.Sujet2.Profession = tablo(pos)
                                    End Select
                                End If
                            Else
                                ' An entry with a + and a date, such as "+12/03/1850 Ville", with
                                ' no comma, is kept whole in the notes of its group.
                                If Left(tablo(pos), 1) = plusFeu And InStr(tablo(pos), virgule) = 0 And InStr(tablo(pos), espace) > 0 And tablo(pos) Like "+*#/?*/#*#*" Then
                                    Select Case p2
                                        Case 1 : Acte.Sujet.Info = IIf(Len(Acte.Sujet.Info) > 0, Acte.Sujet.Info & barreSautLigne, texteVide) & tablo(pos)
                                        Case 2 : Acte.Sujet2.Info = IIf(Len(Acte.Sujet2.Info) > 0, Acte.Sujet2.Info & barreSautLigne, texteVide) & tablo(pos)
                                        Case 3 : Acte.InfoEv = IIf(Len(Acte.InfoEv) > 0, Acte.InfoEv & barreSautLigne, texteVide) & tablo(pos)
                                    End Select
                                Else
                                    ' A parents line is one with a + but no two adjacent digits,
                                    ' exactly "(##)", or any comma. A field ending with a comma is
                                    ' joined with the next one; this is done only up to index 2,
                                    ' so pos + 1 stays in range. CoupeNomPrenoms returns the
                                    ' father's first names, fills the mother's name and first
                                    ' names, and empties the field through ByRef.
                                    If (InStr(tablo(pos), plusFeu) > 0 And (Not tablo(pos) Like "*##*" Or tablo(pos) Like "(##)")) Or InStr(tablo(pos), virgule) > 0 Then
                                        If pos <= 2 And Right(tablo(pos), 1) = virgule Then
                                            tablo(pos) = tablo(pos) + tablo(pos + 1)
                                            tablo(pos + 1) = texteVide
                                        End If
                                        Select Case p2
                                            Case 1 : Acte.Pere.Prenoms = CoupeNomPrenoms(tablo(pos), Acte.Mere.Nom, Acte.Mere.Prenoms, True)
                                            Case 2 : Acte.Pere2.Prenoms = CoupeNomPrenoms(tablo(pos), Acte.Mere2.Nom, Acte.Mere2.Prenoms, True)
                                        End Select
                                    Else

                                        ' Widowhood entry ("V." or starting "veu"). The words V.,
                                        ' Veuf and Veuve are removed. If the rest then starts with
                                        ' "de ", every "de " is removed. An empty rest becomes NN.
                                        ' The text goes to the notes of Veuvage1 or Veuvage2,
                                        ' according to the group.
                                        If Left(tablo(pos), 2) = veuv Or LCase(Left(tablo(pos), 3)) = "veu" Then
                                            If UCase(Left(tablo(pos), 1)) = "V" Then
                                                tablo(pos) = Replace(tablo(pos), veuv, texteVide)
                                                tablo(pos) = Replace(tablo(pos), "Veuf", texteVide)
                                                tablo(pos) = Replace(tablo(pos), "veuf", texteVide)
                                                tablo(pos) = Replace(tablo(pos), "Veuve", texteVide)
                                                tablo(pos) = Replace(tablo(pos), "veuve", texteVide)
                                            End If
                                            tablo(pos) = LTrim(tablo(pos))
                                            If LCase(Left(tablo(pos), 3)) = "de " Then : tablo(pos) = Replace(tablo(pos), "de ", texteVide) : End If
                                            If Len(tablo(pos)) = 0 Then : tablo(pos) = "NN" : End If
                                            Select Case p2
                                                Case 1 : Acte.Veuvage1.Info = tablo(pos)
                                                Case 2 : Acte.Veuvage2.Info = tablo(pos)
                                            End Select
                                        Else
                                            ' For births and deaths (odd typ), the first person's
                                            ' "p." and "m." entries are split into witness slots 1
                                            ' and 2. For deaths, the first other text fills the
                                            ' notes and later texts the profession; for births,
                                            ' such text always goes to the profession, each value
                                            ' replacing the last.
                                            If p2 = 1 And typ Mod 2 = 1 Then
                                                If Left(tablo(pos), 2) = "p." Then
                                                    reste = LTrim(Mid(tablo(pos), 3))
                                                    ligne = CoupeNomPrenoms(reste, Acte.Temoin1.Nom, Acte.Temoin1.Prenoms, False)
                                                Else
                                                    If Left(tablo(pos), 2) = "m." Then
                                                        reste = LTrim(Mid(tablo(pos), 3))
                                                        ligne = CoupeNomPrenoms(reste, Acte.Temoin2.Nom, Acte.Temoin2.Prenoms, False)
                                                    Else
                                                        If typ = 3 And Len(Acte.Sujet.Info) = 0 Then : Acte.Sujet.Info = tablo(pos) : Else : Acte.Sujet.Profession = tablo(pos) : End If
                                                    End If
                                                End If
                                            Else
                                                Select Case p2
                                                    Case 1
                                                        ' Marriages: the first free text of each person
                                                        ' becomes the birth place. Later texts go to the
                                                        ' first person's notes; further texts for the second
                                                        ' person are dropped.
                                                        If typ = 2 And Len(Acte.NaisLieu) = 0 Then
                                                            Acte.NaisLieu = tablo(pos)
                                                        Else
                                                            Acte.Sujet.Info = IIf(Len(Acte.Sujet.Info) > 0, Acte.Sujet.Info & barreSautLigne, texteVide) & tablo(pos)
                                                        End If
                                                    Case 2
                                                        If typ = 2 Then
                                                            If Len(Acte.NaisLieu2) = 0 Then : Acte.NaisLieu2 = tablo(pos) : End If
                                                        Else
                                                            ' Births and deaths: the first field of the second
                                                            ' group holds Mere2's name, which CoupeNomPrenoms
                                                            ' splits. Later fields go to the second person's
                                                            ' notes.
                                                            If pos = 0 Then
                                                                ligne = CoupeNomPrenoms(tablo(pos), Acte.Mere2.Nom, Acte.Mere2.Prenoms, False)
                                                            Else
                                                                Acte.Sujet2.Info = IIf(Len(Acte.Sujet2.Info) > 0, Acte.Sujet2.Info & barreSautLigne, texteVide) & tablo(pos)
                                                            End If
                                                        End If
                                                    Case 3
                                                        ' An act field that starts with a digit and contains
                                                        ' a slash becomes DateRepu, unless its first slash
                                                        ' sits exactly in the middle. Example: "12/brum/03"
                                                        ' (slash at 3 of 10 characters) qualifies, while
                                                        ' "3/4" (slash at 2 of 3) goes to the notes.
                                                        If IsNumeric(Left(tablo(pos), 1)) And InStr(tablo(pos), slash) > 0 And InStr(tablo(pos), slash) <> (Len(tablo(pos)) + 1) / 2 Then
                                                            Acte.DateRepu = tablo(pos)
                                                        Else
                                                            Acte.InfoEv = IIf(Len(Acte.InfoEv) > 0, Acte.InfoEv & barreSautLigne, texteVide) & tablo(pos)
                                                        End If
                                                End Select
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                Next
            Next
            ligne = acteTM.txtDate
            If Len(ligne) > 0 Then
                ' txtDate holds the day, the month and a little-endian 16-bit year as four raw
                ' characters.
                Acte.Annee = Asc(Mid(ligne, 3, 1)) + 256 * Asc(Right(ligne, 1))
                If InStr(Left(ligne, 2), vbNullChar) = 0 Then
                    ' Years above 14 are taken as ordinary years. Years 1 to 14 count in moisRevol
                    ' years, each starting in September of year + 1791.
                    If Acte.Annee > 14 Then
                        Acte.Dat = DateSerial(Acte.Annee, Asc(Mid(ligne, 2, 1)), Asc(Left(ligne, 1)))
                    Else
                        If Asc(Mid(ligne, 2, 1)) <= 12 Then
                            ' Months 1 to 12 also keep the text form: day 5, month 2, year 8 gives
                            ' "05/brum/08".
                            Acte.DateRepu = Format(Asc(Left(ligne, 1)), texte2Zeros) + slash + moisRevol(Asc(Mid(ligne, 2, 1))) + slash + Format(Acte.Annee, texte2Zeros)
                        End If
                        ' Adds (month - 1) * 30 + day days to the year start. The start is 21
                        ' September, or 22 September for years 4 and 8 to 14, except year 12,
                        ' which uses 23. Example: year 8, month 2, day 5 adds 35 days to
                        ' DateSerial(1799, 9, 22). Annee then becomes the year of the result.
                        Acte.Dat = DateAdd(DateInterval.Day, (Asc(Mid(ligne, 2, 1)) - 1) * 30 + Asc(Left(ligne, 1)), DateSerial(Acte.Annee + 1791, 9, IIf(Acte.Annee >= 8 Or Acte.Annee = 4, 22 + CInt(IIf(Not Acte.Annee = 12, 0, 1)), 21)))
                        Acte.Annee = Year(Acte.Dat)
                    End If
                Else
                    ' A zero character in the day or month marks a year-only date, stored with
                    ' hour 1 as elsewhere in this module. A zero month puts "le <day>" at the top
                    ' of the notes, and a month from 1 to 12 its name.
                    Acte.Dat = DateAdd(DateInterval.Hour, 1, DateSerial(Acte.Annee, 1, 1))
                    If Mid(ligne, 2, 1) = vbNullChar Then
                        Acte.InfoEv = "le " + CStr(Asc(Left(ligne, 1))) & IIf(Len(Acte.InfoEv) > 0, vbCrLf & Acte.InfoEv, texteVide)
                    End If
                    If Not (Mid(ligne, 2, 1) = vbNullChar Or Asc(Mid(ligne, 2, 1)) > 12) Then
                        Acte.InfoEv = moisGreg(Asc(Mid(ligne, 2, 1))) & IIf(Len(Acte.InfoEv) > 0, vbCrLf & Acte.InfoEv, texteVide)
                    End If
                End If
            End If
            ' Once the first record is stored, each later record is compared with TabActes(1).
            ' Equal name, first names and date set the duplicate flag, and the function returns
            ' that flag negated.
            If TabActes.Count > 1 Then
                If TabActes(1).Sujet.Nom = Acte.Sujet.Nom And TabActes(1).Sujet.Prenoms = Acte.Sujet.Prenoms And TabActes(1).Dat = Acte.Dat Then : existeDoublon = True : End If
            End If
            TabActes.Add(Acte)
        Loop Until boucle >= n Or EOF(3) Or Loc(3) >= LOF(3)
        FileClose(3)

        ' The list is marked as changed, and nomFichier2 is set to the output, before the save
        ' handler runs.
        modifFichier = True
        nomFichier2 = sortie
        Ecran.MenuEnreg_Click(Ecran.MenuOuvrir, New System.EventArgs)
        Return Not existeDoublon
    End Function

    ''' <summary>
    ''' Returns False for empty text, N, non, false, 0 and -. Under Option Compare Text the test
    ''' ignores case, so NON and False are also False. Any other text, such as oui or x, returns
    ''' True.
    ''' </summary>
    Friend Function Txt2Bool(ByRef texte As String) As Boolean
        If (texte = texteVide Or texte = "N" Or texte = "non" Or texte = "false" Or texte = texteZero Or texte = tiret) Then
            Txt2Bool = False
        Else
            Txt2Bool = True
        End If
    End Function

    ''' <summary>
    ''' Parses a d/m/yyyy text into the Date encoding that DateTexte reads. A bare year or an m/yyyy
    ''' text is first padded to three parts, which changes the caller's string through ByRef. A
    ''' valid full date is parsed with CDate. With a missing part, the hour is 4 if the text
    ''' contains ?? and 1 otherwise; a known month is added as minutes and a known day as seconds.
    ''' Example: "1850" becomes "//1850", year only; "??/03/1850" gives hour 4 plus 3 minutes.
    ''' </summary>
    Friend Function Txt2Date(ByRef texte As String, ByVal typ As String) As Date
        Dim an As Short
        ' The year comes from the last four characters; the 0 prefix lets a three-character text
        ' still yield four.
        If IsNumeric(Right(texteZero & texte, 4)) Then : an = CShort(Right(texteZero & texte, 4)) : End If
        If Len(texte) = 4 Then : texte = slash & slash & texte : End If
        If Len(texte) = 7 Then : texte = slash & texte : End If
        Dim fr As String() = Split(texte, slash)
        If UBound(fr) = 2 And an > 0 Then
            ' A day or month below 1, including ?? or empty, is marked ??.
            If Val(fr(0)) < 1 Then : fr(0) = "??" : End If
            If Val(fr(1)) < 1 Then : fr(1) = "??" : End If
            ' Invalid input returns DateSerial(100, 1, 1), which DateTexte shows as empty. A day
            ' above 31 or a month above 12 adds a "non valide" line to erreurs, and a CDate
            ' failure adds an "erronée" line; both name typ.
            If Val(fr(0)) > 31 Or Val(fr(1)) > 12 Then
                erreurs = erreurs & "Date " _
                    & typ & " non valide : " _
                    & texte & vbCrLf
                Txt2Date = DateSerial(100, 1, 1)
            Else
                If Val(fr(0)) >= 1 AndAlso Val(fr(1)) >= 1 Then
                    Try
                        Txt2Date = CDate(texte)
                    Catch E As Exception
                        erreurs = erreurs & "Date " _
                        & typ & " erronée : " _
                        & texte & vbCrLf
                        Txt2Date = DateSerial(100, 1, 1)
                    End Try
                Else
                    Txt2Date = DateAdd(DateInterval.Hour, IIf(InStr(texte, "??") > 0, 4, 1), DateSerial(an, 1, 1))
                    If UBound(fr) = 2 Then
                        If fr(0) = "??" And Val(fr(1)) > 0 Then : Txt2Date = DateAdd(DateInterval.Minute, Val(fr(1)), Txt2Date) : End If
                        If fr(1) = "??" And Val(fr(0)) > 0 Then : Txt2Date = DateAdd(DateInterval.Second, Val(fr(0)), Txt2Date) : End If
                    End If
                End If
            End If
        Else
            Txt2Date = DateSerial(100, 1, 1)
        End If
    End Function

    ''' <summary>
    ''' Checks the bare file name against the accepted masks: one character, five digits, an
    ''' optional character, an optional hyphen and suffix, then an extension. A name of 12 or more
    ''' characters also needs a hyphen as its 7th or 8th character, so N12345A-2.tmt passes. On
    ''' failure it shows the masks, naming nomFichier2, and returns False.
    ''' </summary>
    Friend Function ValideNomFichier(ByVal nomFich As String) As Boolean
        ValideNomFichier = True
        If InStr(nomFich, antislash) >= 1 Then : nomFich = Mid(nomFich, InStrRev(nomFich, antislash) + 1) : End If
        ' A name with a space keeps only its part before the space, so "N12345 Ville" is checked
        ' as N12345.tmt.
        If InStr(nomFich, espace) >= 1 Then : nomFich = Left(nomFich, InStr(nomFich, espace) - 1) & ".tmt" : End If
        If Not (nomFich Like "?#####.*" Or nomFich Like "?#####?.*" Or nomFich Like "?#####-?*.*" Or nomFich Like "?#####?-?*.*") Or (Len(nomFich) >= 12 And InStr(Mid(nomFich, 7, 2), "-") = 0) Then
            MessageBox.Show(nomFichier2 & vbCrLf & "Erreur dans le nom du fichier, il faut respecter un des masques suivants :" & vbCrLf & "X12345" & vbCrLf & "X12345A" & vbCrLf & "X12345-2" & vbCrLf & "X12345-12" & vbCrLf & "X12345A-2" & vbCrLf & "X12345A-12" & vbCrLf & "suivi en option de : -Commune ou <espace>Commune", "Erreur dans le nom du fichier", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ValideNomFichier = False
        End If
    End Function

End Module
