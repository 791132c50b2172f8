Option Compare Text

Imports System.IO
Imports System.Text

Partial Friend Class Ecran
    Inherits Form

    ''' <summary>
    ''' Builds an RTF table of every act in TabActes and opens it. The current act is saved first,
    ''' then the user picks the output path. Each act becomes one block of three tab-separated
    ''' columns: tablo holds the subject's side, TableauImpr2 the spouse's side, and TableauImpr3
    ''' the event details. Witness lines come next. The file ends with a total and, optionally, a
    ''' second list ordered by spouse. The finished file is then passed to LanceFichier.
    ''' </summary>
    Private Sub MenuImprim_Click(sender As Object, e As EventArgs) Handles MenuImprim.Click

        Dim I As Integer
        Dim estNaissance, estDeces, estMariage As Boolean
        Dim J As Integer
        Dim L As Integer
        Dim FichRTF As String
        Dim W As StreamWriter
        ' The second and third print columns. The first column, tablo, is declared outside this
        ' method, and so are ligne and boucle.
        Dim TableauImpr2(), TableauImpr3() As String
        Dim Fic As String

        ' If saving fails, nothing is exported.
        If Not EnregistrerActe() Then Exit Sub

        ' The first letter of the file name picks the register: N births, M marriages and D
        ' deaths. Option Compare Text makes these tests case-insensitive.
        Fic = Mid(nomFichier, InStrRev(nomFichier, antislash) + 1)
        estNaissance = Strings.Left(Fic, 1) = "N"
        estMariage = Strings.Left(Fic, 1) = "M"
        estDeces = Strings.Left(Fic, 1) = "D"
        ' Swaps the last three characters for "rtf", so "N1750.xml" becomes "N1750.rtf". Names of
        ' three characters or fewer are kept unchanged.
        If Len(Fic) > 3 Then FichRTF = Strings.Left(Fic, Len(Fic) - 3) & "rtf" Else FichRTF = Fic
        ' Removes every "_bak", in any case, so a backup file proposes the same RTF name as the
        ' main file.
        FichRTF = Replace(FichRTF, "_bak", texteVide, 1, -1, CompareMethod.Text)
        ' GetFileName is given a new SaveFileDialog, the title and filter, the folder that Dossier
        ' returns for the proposed name, and the proposed name itself. Its result replaces
        ' FichRTF.
        FichRTF = GetFileName("Imprimer dans un fichier RTF...", "Fichier RTF (*.RTF)|*.rtf", Dossier(FichRTF), FichRTF, New SaveFileDialog)
        ' An empty name ends the method before anything is written.
        If Len(FichRTF) = 0 Then Exit Sub

        ' These arrays are resized again for each act inside the loop, so this first size is only
        ' their starting allocation.
        ReDim TableauImpr2(2), TableauImpr3(2)
        ' The wait cursor is set before the Try and reset after it, so it is restored whether the
        ' export succeeds or fails.
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Encoding.Default writes the ANSI code page, which matches the \ansi header.
            W = New StreamWriter(FichRTF, False, System.Text.Encoding.Default)

            ' en-tête
            W.Write("{\rtf1\ansi{\fonttbl{\f0\froman\fcharset0 Arial;}}{\stylesheet{\fs20\snext0 Normal;}{\s15\tqc\tx4536\tqr\tx9072\fs20\sbasedon0 \snext15 header;}")
            ' Defines the footer style s16 and the character style cs17. The PAGE field in the
            ' footer below uses cs17.
            W.Write("{\s16\tqc\tx4536\tqr\tx9072\fs20\sbasedon0 \snext16 footer;}{\*\cs17 \additive \sbasedon0 page number;}}")
            ' The document title metadata and the big title both use the first names of
            ' TabActes(0), the entry that is not an act.
            W.Write("{\info{\title " & TabActes(0).Sujet.Prenoms & "}{\author " & My.Application.Info.ProductName & "}")
            ' Writes the creation time from the current clock into the \info group.
            W.Write("{\creatim\yr" & Year(Now) & "\mo" & Month(Now) & "\dy" & Microsoft.VisualBasic.Day(Now) & "\hr" & Hour(Now) & "\min" & Minute(Now) & "}}")
            ' Sizes are in twips. 11906 x 16838 is A4 (11906 / 1440 × 25.4 ≈ 210 mm), and 567
            ' twips is 1 cm.
            W.Write("\paperw11906\paperh16838\margl567\margr567\margt850\margb964\gutter567")
            ' Sets the default tab stop to 4252 twips, which is 4252 / 567 ≈ 7.5 cm.
            W.Write("\deftab4252")
            W.Write("\ftnbj\ftnrstpg\ftnnar\aenddoc\hyphhotz425\formshade\viewkind1\viewscale100\pgbrdrhead\pgbrdrfoot \fet0\sectd \psz9\sbknone\linex0\headery567\footery567\colsx709\endnhere")
            ' The footer puts the page number at the centre tab. The tab positions are 5103 twips
            ' (9 cm) and 10206 twips (18 cm). 18 cm matches the text width: 11906 − 567 − 567 −
            ' 567 (gutter) = 10205 twips.
            W.Write("\sectdefaultcl {\footer \pard\plain \s16\tqc\tx5103\tqr\tx10206\fs24\tab {\field{\*\fldinst {\cs17  PAGE }}}\par }")
            ' \fs is in half-points, so \fs40 prints the subject's first names centred and
            ' underlined at 20 pt.
            W.Write("\pard\plain \qc\fs40{\ul " & TabActes(0).Sujet.Prenoms & "\par }{\ql \pard\plain ")
            ' The second section uses \titlepg, so the running header with the name is left off
            ' the first page.
            W.Write("\fs24\sect }\sectd \psz9\sbknone\linex0\headery567\footery567\cols1\colsx567\endnhere\titlepg")
            ' The running header carries a bottom border and puts the subject's first names at the
            ' centre tab. Body text then continues at \fs20, which is 10 pt.
            W.Write("\sectdefaultcl {\header \pard\plain \s15\brdrb\brdrs\tqc\tx5103\tqr\tx10206\fs24\tab " & TabActes(0).Sujet.Prenoms & "\par }\pard\plain \fs20{")
            ' Opens a centred paragraph, so the title line and the statistics that follow are
            ' centred.
            W.Write("\qc \par ")

            ' titre
            ligne = texteVide
            ' Any other initial letter gives "Ascendance adhérent", which starts with "A" and so is
            ' not prefixed.
            If estNaissance Then ligne = "naissance" Else If estMariage Then ligne = "mariage" Else If estDeces Then ligne = "décès" Else ligne = "Ascendance adhérent"
            ' For example, a marriage file gives "\qc Table des actes de mariage". The default
            ' "Ascendance adhérent" is written as it stands.
            If Strings.Left(ligne, 1) <> "A" Then ligne = "\qc Table des actes de " & ligne
            ' The title and the Stats and Notes texts from Accueil are written straight into the
            ' RTF, with each vbNewLine turned into \par.
            W.Write(ligne & "\par ")

            ' infos de bas de page
            W.Write(Replace(Accueil.Stats.Text & vbNewLine & Accueil.Notes.Text, vbNewLine, "\par ", 1, -1, CompareMethod.Text) & "\par \par \ql ")

            ' A 4-point paragraph with a bottom border draws a thin rule. \keep keeps the block
            ' together.
            W.Write("{\fs8{\par \brdrb\brdrs\par }\par }\keep ") ': début bloc individu
            ' This column header row labels the three columns filled for each act: CadrePers1,
            ' CadrePers2 and the event information.
            W.Write(CadrePers1.Text & "\tab " & CadrePers2.Text & "\tab Infos relevé\par \ql ")

            'boucle acte
            For boucle = 1 To TabActes.Count - 1

                ' Index 0 is not an act. It only supplies the title name, which is why the total
                ' after the acts is Count - 1.
                W.Write("{\fs8{\par \brdrb\brdrs\par }\par }\keep ") ': début bloc acte

                ' prépa
                L = 20
                ' All three arrays are cleared for each act so lines from the previous act cannot
                ' show up. Twenty-one slots are more than the most lines one column can fill
                ' before wrapping.
                ReDim tablo(L), TableauImpr2(L), TableauImpr3(L)
                ' From here on, L is the next free index of the current column. It goes up by one
                ' after each line stored.
                L = 0

                ' console 1 impr
                With TabActes(boucle)

                    ' sujet
                    tablo(L) = .Sujet.Nom & espace & .Sujet.Prenoms & IIf(estNaissance And Len(.Sexe) > 0, " (" & .Sexe & ")", "") & _
                                        IIf(Len(.Sujet.Age) > 0, espace & parentheseOuvrante & .Sujet.Age & parentheseFermante, texteVide)
                    L = L + 1
                    ' A date whose year is 100 or less counts as absent, which covers the default
                    ' Date value (year 1).
                    If Year(.NaisDate) > 100 Or Len(.NaisLieu) > 0 Then
                        ' Gives a line such as "(" & symbNais & date & " " & place & ")". When the
                        ' place is empty, no space is added after the date.
                        tablo(L) = parentheseOuvrante & symbNais & DateTexte(.NaisDate, False) & _
                                        IIf(Len(.NaisLieu) > 0, espace, texteVide) & .NaisLieu & parentheseFermante
                        L = L + 1
                    End If
                    ' Profession and free info each take their own line in column 1.
                    If Len(.Sujet.Profession) > 0 Then
                        tablo(L) = .Sujet.Profession
                        L = L + 1
                    End If
                    If Len(.Sujet.Info) > 0 Then
                        tablo(L) = .Sujet.Info
                        L = L + 1
                    End If

                    ' veuves
                    If Len(.Veuvage1.Nom) + Len(.Veuvage1.Prenoms) + Len(.Veuvage1.Info) > 0 Then
                        ' The info is joined with a comma only when first names exist. Otherwise
                        ' it follows the name directly. The death cross, date and place are
                        ' preceded by a comma.
                        tablo(L) = veuv & espace & _
                                        .Veuvage1.Nom & espace & .Veuvage1.Prenoms & _
                                        IIf(Len(.Veuvage1.Profession) > 0, virgule & espace & .Veuvage1.Profession, texteVide) & _
                                        IIf(Len(.Veuvage1.DateDeces) > 0, virgule & espace & croixFeu & .Veuvage1.DateDeces & IIf(Len(.Veuvage1.LieuDeces) > 0, espace & .Veuvage1.LieuDeces, texteVide), texteVide) & _
                                        IIf(Len(.Veuvage1.Info) > 0 And Len(.Veuvage1.Prenoms) > 0, virgule & espace & .Veuvage1.Info, .Veuvage1.Info)
                        L = L + 1
                        ' In death registers, the second and third widowhoods are listed in column
                        ' 1 as well. Because this test sits inside the Veuvage1 test, they appear
                        ' only when Veuvage1 has content.
                        If estDeces Then
                            If Len(.Veuvage2.Nom) + Len(.Veuvage2.Prenoms) + Len(.Veuvage2.Info) > 0 Then
                                ' Unlike Veuvage1, the death cross here follows only a space. The
                                ' info always takes a comma.
                                tablo(L) = veuv & "2 " & _
                                                .Veuvage2.Nom & espace & .Veuvage2.Prenoms & _
                                                IIf(Len(.Veuvage2.Profession) > 0, virgule & espace & .Veuvage2.Profession, texteVide) & _
                                                IIf(Len(.Veuvage2.DateDeces) > 0, espace & croixFeu & .Veuvage2.DateDeces & IIf(Len(.Veuvage2.LieuDeces) > 0, espace & .Veuvage2.LieuDeces, texteVide), texteVide) & _
                                                IIf(Len(.Veuvage2.Info) > 0, virgule & espace & .Veuvage2.Info, texteVide)
                                L = L + 1
                            End If
                            If Len(.Veuvage3.Nom) + Len(.Veuvage3.Prenoms) + Len(.Veuvage3.Info) > 0 Then
                                tablo(L) = veuv & "3 " & _
                                                .Veuvage3.Nom & espace & .Veuvage3.Prenoms & _
                                                IIf(Len(.Veuvage3.Profession) > 0, virgule & espace & .Veuvage3.Profession, texteVide) & _
                                                IIf(Len(.Veuvage3.DateDeces) > 0, espace & croixFeu & .Veuvage3.DateDeces & IIf(Len(.Veuvage3.LieuDeces) > 0, espace & .Veuvage3.LieuDeces, texteVide), texteVide) & _
                                                IIf(Len(.Veuvage3.Info) > 0, virgule & espace & .Veuvage3.Info, texteVide)
                                L = L + 1
                            End If
                        End If
                    End If

                    ' parents
                    If Len(.Pere.Nom) + Len(.Pere.Prenoms) > 0 Then
                        ' The father's line collects the parts found in this order: name and first
                        ' names, age in parentheses, profession, death cross with date and place,
                        ' then info.
                        tablo(L) = .Pere.Nom & espace & .Pere.Prenoms
                        If Len(.Pere.Age) > 0 Then tablo(L) += espace & parentheseOuvrante & .Pere.Age & parentheseFermante
                        If Len(.Pere.Profession) > 0 Then tablo(L) += virgule & espace & .Pere.Profession
                        ' The cross is written when Feu is set, or when a death date or place
                        ' exists, even if no date is given.
                        If .Pere.Feu Or Len(.Pere.DateDeces) + Len(.Pere.LieuDeces) > 0 Then _
                                        tablo(L) += espace & croixFeu & .Pere.DateDeces & IIf(Len(.Pere.LieuDeces) > 0, espace & .Pere.LieuDeces, texteVide)
                        If Len(.Pere.Info) > 0 Then tablo(L) += virgule & espace & .Pere.Info
                        L = L + 1
                    End If
                    ' The mother's line follows the same pattern as the father's and is still
                    ' built in column 1.
                    If Len(.Mere.Nom) + Len(.Mere.Prenoms) > 0 Then
                        tablo(L) = .Mere.Nom & espace & .Mere.Prenoms
                        If Len(.Mere.Age) > 0 Then tablo(L) += espace & parentheseOuvrante & .Mere.Age & parentheseFermante
                        If Len(.Mere.Profession) > 0 Then tablo(L) += virgule & espace & .Mere.Profession
                        If .Mere.Feu Or Len(.Mere.DateDeces) + Len(.Mere.LieuDeces) > 0 Then _
                                        tablo(L) += espace & croixFeu & .Mere.DateDeces & IIf(Len(.Mere.LieuDeces) > 0, espace & .Mere.LieuDeces, texteVide)
                        If Len(.Mere.Info) > 0 Then tablo(L) += virgule & espace & .Mere.Info
                        L = L + 1
                    End If
                End With ' console 1 impr

                ' console 2 impr
                L = 0
                ' Column 2 is built separately, restarting at index 0, so it lines up row by row
                ' with column 1 when written.
                With TabActes(boucle)

                    ' conjoint
                    If Len(.Sujet2.Nom) > 0 Or Len(.Sujet2.Prenoms) > 0 Then
                        ' The spouse line places the death cross before the age, while parent
                        ' lines place it after the profession.
                        TableauImpr2(L) = .Sujet2.Nom & espace & .Sujet2.Prenoms & _
                                         IIf(.Sujet2.Feu, espace & croixFeu, texteVide) & _
                                         IIf(Len(.Sujet2.Age) > 0, espace & parentheseOuvrante & .Sujet2.Age & parentheseFermante, texteVide)
                        L = L + 1
                    End If
                    ' The spouse's birth is printed only for marriage registers.
                    If estMariage And (Year(.NaisDate2) > 100 Or Len(.NaisLieu2) > 0) Then
                        TableauImpr2(L) = parentheseOuvrante & symbNais & DateTexte(.NaisDate2, False) & IIf(Len(.NaisLieu2) > 0, espace, texteVide) & .NaisLieu2 & parentheseFermante
                        L = L + 1
                    End If
                    If Len(.Sujet2.Profession) > 0 Then
                        TableauImpr2(L) = .Sujet2.Profession
                        L = L + 1
                    End If
                    If Len(.Sujet2.Info) > 0 Then
                        TableauImpr2(L) = .Sujet2.Info
                        L = L + 1
                    End If

                    ' veuve
                    If Not estDeces Then
                        ' Outside death registers, Veuvage2 belongs to the spouse and goes in
                        ' column 2. In death registers it was already placed in column 1 above.
                        If Len(.Veuvage2.Nom) + Len(.Veuvage2.Prenoms) + Len(.Veuvage2.Info) > 0 Then
                            TableauImpr2(L) = veuv & espace & _
                                            .Veuvage2.Nom & espace & .Veuvage2.Prenoms & _
                                            IIf(Len(.Veuvage2.Profession) > 0, virgule & espace & .Veuvage2.Profession, texteVide) & _
                                            IIf(Len(.Veuvage2.DateDeces) > 0, virgule & espace & croixFeu & .Veuvage2.DateDeces & IIf(Len(.Veuvage2.LieuDeces) > 0, espace & .Veuvage2.LieuDeces, texteVide), texteVide) & _
                                            IIf(Len(.Veuvage2.Info) > 0 And Len(.Veuvage2.Prenoms) > 0, virgule & espace & .Veuvage2.Info, .Veuvage2.Info)
                            L = L + 1
                        End If
                    End If

                    ' parents
                    If Len(.Pere2.Nom) + Len(.Pere2.Prenoms) > 0 Then
                        ' The spouse's father and mother use the same line pattern as the
                        ' subject's parents in column 1.
                        TableauImpr2(L) = .Pere2.Nom & espace & .Pere2.Prenoms
                        If Len(.Pere2.Age) > 0 Then TableauImpr2(L) += espace & parentheseOuvrante & .Pere2.Age & parentheseFermante
                        If Len(.Pere2.Profession) > 0 Then TableauImpr2(L) += virgule & espace & .Pere2.Profession
                        If .Pere2.Feu Or Len(.Pere2.DateDeces) + Len(.Pere2.LieuDeces) > 0 Then _
                                        TableauImpr2(L) += espace & croixFeu & .Pere2.DateDeces & IIf(Len(.Pere2.LieuDeces) > 0, espace & .Pere2.LieuDeces, texteVide)
                        If Len(.Pere2.Info) > 0 Then TableauImpr2(L) += virgule & espace & .Pere2.Info
                        L = L + 1
                    End If
                    If Len(.Mere2.Nom) + Len(.Mere2.Prenoms) > 0 Then
                        TableauImpr2(L) = .Mere2.Nom & espace & .Mere2.Prenoms
                        If Len(.Mere2.Age) > 0 Then TableauImpr2(L) += espace & parentheseOuvrante & .Mere2.Age & parentheseFermante
                        If Len(.Mere2.Profession) > 0 Then TableauImpr2(L) += virgule & espace & .Mere2.Profession
                        If .Mere2.Feu Or Len(.Mere2.DateDeces) + Len(.Mere2.LieuDeces) > 0 Then _
                                        TableauImpr2(L) += espace & croixFeu & .Mere2.DateDeces & IIf(Len(.Mere2.LieuDeces) > 0, espace & .Mere2.LieuDeces, texteVide)
                        If Len(.Mere2.Info) > 0 Then TableauImpr2(L) += virgule & espace & .Mere2.Info
                        L = L + 1
                    End If

                    ' mère sans conjoint
                    If estDeces And Len(.Pere.Nom) + Len(.Pere.Prenoms) = 0 And Len(.Mere.Nom) + Len(.Mere.Prenoms) > 0 Then
                        ' When only the mother is known in a death register, she is also repeated
                        ' here with a "mère : " label, besides her line in column 1.
                        TableauImpr2(L) = "mère : " & .Mere.Nom & espace & .Mere.Prenoms
                        If Len(.Mere.Age) > 0 Then TableauImpr2(L) += espace & parentheseOuvrante & .Mere.Age & parentheseFermante
                        If Len(.Mere.Profession) > 0 Then TableauImpr2(L) += virgule & espace & .Mere.Profession
                        If .Mere.Feu Or Len(.Mere.DateDeces) + Len(.Mere.LieuDeces) > 0 Then _
                                        TableauImpr2(L) += espace & croixFeu & .Mere.DateDeces & IIf(Len(.Mere.LieuDeces) > 0, espace & .Mere.LieuDeces, texteVide)
                        If Len(.Mere.Info) > 0 Then TableauImpr2(L) += virgule & espace & .Mere.Info
                        L = L + 1
                    End If

                End With ' console 2 impr

                ' console 3 impr
                L = 0
                With TabActes(boucle)
                    ' Column 3 starts with DateRepu when it is present, so the act date may fall
                    ' on the first or second row.
                    If Len(.DateRepu) > 0 Then
                        TableauImpr3(L) = .DateRepu
                        L = L + 1
                    End If
                    ' The act date always takes a line, even when it is empty, so column 3 is
                    ' never empty.
                    TableauImpr3(L) = DateTexte(.Dat, False)
                    L = L + 1
                    If Len(.Lieu) > 0 Then
                        ' String.StartsWith is case-sensitive and ignores Option Compare Text. A
                        ' place whose text begins the commune name is left out.
                        If Not Accueil.Commune.Text.StartsWith(.Lieu) Then
                            TableauImpr3(L) = .Lieu
                            L = L + 1
                        End If
                    End If
                    ' The sub-place, event info and source each take a line of their own, in that
                    ' order, after the place.
                    If Len(.SousLieu) > 0 Then
                        TableauImpr3(L) = .SousLieu
                        L = L + 1
                    End If
                    If Len(.InfoEv) > 0 Then
                        TableauImpr3(L) = .InfoEv
                        L = L + 1
                    End If
                    If Len(.Source) > 0 Then
                        TableauImpr3(L) = .Source
                        L = L + 1
                    End If
                End With

                ' synchronisation lignes impr
                I = ArrangeTableau(tablo, 45)
                ' The value returned by ArrangeTableau is used as the last filled index. Columns
                ' are wrapped at widths 45, 45 and 18.
                L = ArrangeTableau(TableauImpr2, 45)
                ' Column 3 is wrapped at width 18 because it holds short date and place lines.
                J = ArrangeTableau(TableauImpr3, 18)
                ' J is the highest last index among the three columns. For example, I = 3, L = 5
                ' and J = 2 give J = 5.
                J = Math.Max(I, Math.Max(L, J))
                ' Growing with Preserve keeps what is already stored. The new slots are Nothing,
                ' and since Len(Nothing) is 0 they print as empty cells.
                If J > UBound(tablo) Then ReDim Preserve tablo(J)
                If J > UBound(TableauImpr2) Then ReDim Preserve TableauImpr2(J)
                If J > UBound(TableauImpr3) Then ReDim Preserve TableauImpr3(J)

                ' écriture rtf
                L = 0
                ' Rows after the first start with \line, so the whole act stays in one paragraph
                ' under \keep. Tabs are added only when column 2 or 3 has text. For example, "A",
                ' "" and "B" give "A\tab \tab B", while "A", "X" and "" give "A\tab X".
                For L = 0 To J
                    W.Write(IIf(L > 0, "\line ", texteVide) & tablo(L) & _
                            IIf(Len(TableauImpr2(L)) + Len(TableauImpr3(L)) > 0, "\tab " & TableauImpr2(L) & IIf(Len(TableauImpr3(L)) > 0, "\tab " & TableauImpr3(L), texteVide), texteVide))
                Next

                ' impression témoins
                With TabActes(boucle)
                    ' Only the first witness line carries the "Témoins" label. A witness is
                    ' printed only if a name or first names are present.
                    If Len(.Temoin1.Nom) + Len(.Temoin1.Prenoms) > 0 Then W.Write("\line Témoins : " & .Temoin1.Nom & espace & .Temoin1.Prenoms & IIf(Len(.Temoin1.Age) > 0, espace & parentheseOuvrante & .Temoin1.Age & parentheseFermante, texteVide) & espace & .Temoin1.Profession & IIf(Len(.Temoin1.Profession) > 0 And Len(.Temoin1.Info) > 0, virguleEspace, texteVide) & .Temoin1.Info)
                    ' The other witnesses have no label. The profession follows a space even when
                    ' it is empty. A comma is added only when both profession and info are
                    ' present.
                    If Len(.Temoin2.Nom) + Len(.Temoin2.Prenoms) > 0 Then W.Write("\line " & .Temoin2.Nom & espace & .Temoin2.Prenoms & IIf(Len(.Temoin2.Age) > 0, espace & parentheseOuvrante & .Temoin2.Age & parentheseFermante, texteVide) & espace & .Temoin2.Profession & IIf(Len(.Temoin2.Profession) > 0 And Len(.Temoin2.Info) > 0, virguleEspace, texteVide) & .Temoin2.Info)
                    If Len(.Temoin3.Nom) + Len(.Temoin3.Prenoms) > 0 Then W.Write("\line " & .Temoin3.Nom & espace & .Temoin3.Prenoms & IIf(Len(.Temoin3.Age) > 0, espace & parentheseOuvrante & .Temoin3.Age & parentheseFermante, texteVide) & espace & .Temoin3.Profession & IIf(Len(.Temoin3.Profession) > 0 And Len(.Temoin3.Info) > 0, virguleEspace, texteVide) & .Temoin3.Info)
                    If Len(.Temoin4.Nom) + Len(.Temoin4.Prenoms) > 0 Then W.Write("\line " & .Temoin4.Nom & espace & .Temoin4.Prenoms & IIf(Len(.Temoin4.Age) > 0, espace & parentheseOuvrante & .Temoin4.Age & parentheseFermante, texteVide) & espace & .Temoin4.Profession & IIf(Len(.Temoin4.Profession) > 0 And Len(.Temoin4.Info) > 0, virguleEspace, texteVide) & .Temoin4.Info)
                End With

            Next ' boucle acte

            ' Draws the same thin rule as between acts, then a centred 10 pt line with the number
            ' of acts.
            W.Write("\fs8{\par \brdrb\brdrs\par }\par \fs20\qc " & CStr(TabActes.Count - 1) & " actes")

            ' impression liste par épouse
            If MenuImprTablEp.Visible And MenuImprTablEp.Enabled And ImprimerTableEpousesEnabled() And ComboTri.SelectedIndex <= 3 Then
                ' The extra spouse list runs only while the sort index is 3 or less, so the
                ' shifted index is at most 5. MenuListe_Click is called with the shifted selection
                ' before TabActes is read below.
                ComboTri.SelectedIndex = ComboTri.SelectedIndex + 2
                MenuListe_Click(MenuImprim, e)
                ' \page makes the spouse list start on a new page.
                W.Write("\page {\qc \ul Liste classée par épouses :}\par \ql ")
                For boucle = 1 To TabActes.Count - 1
                    With TabActes(boucle)
                        ' Each row holds the spouse's name, a tab, the subject's name, a tab, then
                        ' the act date.
                        W.Write("\par " & .Sujet2.Nom & espace & .Sujet2.Prenoms & "\tab " & .Sujet.Nom & espace & .Sujet.Prenoms & "\tab " & DateTexte(.Dat, False))
                    End With
                Next
                ' The sort index is shifted back by two, and MenuListe_Click runs again with the
                ' earlier selection.
                ComboTri.SelectedIndex = ComboTri.SelectedIndex - 2
                MenuListe_Click(MenuImprim, e)
            End If

            ' These braces close the groups still open from the header, ending with the outer
            ' \rtf1 group.
            W.Write("}}}")
            ' The writer is closed before LanceFichier is given the RTF path with an empty program
            ' name, so the whole content has been written to the file by then.
            W.Close()
            Application.DoEvents()
            LanceFichier(texteVide, FichRTF, True, False)

        Catch ex As Exception
            ' W is still Nothing when the StreamWriter constructor itself fails, for example when
            ' the path cannot be opened.
            If W IsNot Nothing Then W.Close()
            ' An IOException with Err.Number 57 gets the message about a file locked by other
            ' software. Any other exception shows ex.Message.
            If TypeOf ex Is IOException And Err.Number = 57 Then
                MessageBox.Show("Le fichier " & FichRTF & " à enregistrer est déjà ouvert et verrouillé par un autre logiciel. Veuillez d'abord le fermer puis revenir ici pour l'enregistrer.", "Erreur système", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Une erreur système est survenue pendant l'enregistrement du fichier." & vbNewLine & vbNewLine & ex.Message, "Erreur système", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Try

        ' Reached on both the success and error paths.
        Me.Cursor = Cursors.Default

    End Sub

End Class
