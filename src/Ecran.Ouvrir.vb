Option Compare Text

Partial Class Ecran
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads a .tmt file as MenuEnreg_Click writes it: the column names, the header notes, then one
    ''' act a line. The file is nomFichier2, or the one chosen when nomFichier2 is empty. From
    ''' MenuFusion the acts are appended to the register; otherwise the register is replaced, unless
    ''' one is already shown, and then the file opens in a new instance of the program.
    ''' </summary>
    Friend Sub MenuOuvrir_Click(sender As Object, e As EventArgs) Handles MenuOuvrir.Click
        ' A merge always asks for the file, and so does a call while an act frame is shown or with
        ' no name in nomFichier2; an empty answer ends the call with nothing changed.
        Dim fusion As Boolean = sender Is MenuFusion
        Dim fichier As String = nomFichier2
        Dim f As String()
        Dim a As ActeType
        If fusion Or CadrePers1.Visible Or Len(fichier) = 0 Then
            fichier = GetFileName("Ouvrir le fichier...", "Fichier texte tabulé (*.tmt)|*.tmt", Dossier(nomFichier), texteVide, New OpenFileDialog)
        End If
        If Len(fichier) = 0 Then Exit Sub
        If CadrePers1.Visible And Not fusion Then
            LanceFichier(My.Application.Info.AssemblyName & ".exe", fichier, True, False)
            Exit Sub
        End If
        Cursor = Cursors.WaitCursor
        ' The file is read with the system default encoding, the one MenuEnreg_Click writes with.
        Dim lecteur As New IO.StreamReader(fichier, System.Text.Encoding.Default)
        ' The column-name line is skipped. The second line's first field holds the header notes,
        ' which are ignored when merging.
        lecteur.ReadLine()
        f = Split(lecteur.ReadLine(), vbTab)
        If Not fusion Then
            ' The header as TMAO2ZENRAZO builds it: the file code, the commune found by its INSEE
            ' code (or the record type for a member's ascendance) and the notes.
            TabActes.Clear()
            a.InfoEv = f(0)
            ' Takes the name after the last backslash, up to the first point, uppercased:
            ' C:\r\c12.tmt gives C12. The point appended to ligne makes a name without an
            ' extension work too.
            ligne = Mid(fichier, InStrRev(antislash & fichier, antislash))
            a.Sujet.Nom = UCase(Strings.Left(ligne, InStr(ligne & point, point) - 1))
            ' The first letter of the file name selects the act type through lettreTypeAct.
            Accueil.TypeActe.SelectedIndex = Array.IndexOf(lettreTypeAct, UCase(Strings.Left(ligne, 1)))
            If lettreTypeAct(Accueil.TypeActe.SelectedIndex) = "A" Then
                a.Sujet.Prenoms = libelleTypeAct(Accueil.TypeActe.SelectedIndex)
            Else
                For boucle = 0 To Accueil.Commune.Items.Count - 1
                    ligne = Accueil.Commune.Items.Item(boucle).ToString
                    ' A commune entry matches when its last lgNum characters equal those after the
                    ' type letter. Prenoms then takes the entry minus that code and the one
                    ' character before it.
                    If Strings.Right(ligne, lgNum) = Mid(a.Sujet.Nom, 2, lgNum) Then
                        a.Sujet.Prenoms = Strings.Left(ligne, Len(ligne) - lgNum - 1)
                        Accueil.Commune.SelectedIndex = boucle
                        Exit For
                    End If
                Next
            End If
            Accueil.Notes.Text = PipeToNewLine(a.InfoEv)
            ' The header act goes to index 0, ahead of the acts read below.
            TabActes.Add(a)
            ' typ comes from the chosen type and later decides whether MenuEnreg_Click writes the
            ' Veuvage3 columns.
            typ = numTypeAct(Accueil.TypeActe.SelectedIndex)
            ' Both names point at the opened file, so a later save overwrites it after the _bak
            ' rotation, without the dialog.
            nomFichier = fichier
            nomFichier2 = fichier
            nouveauFichier = False
        End If
        ' erreurs is cleared before reading and shown at the end under Dates erronées when not
        ' empty.
        erreurs = texteVide
        Do Until lecteur.EndOfStream
            f = Split(lecteur.ReadLine(), vbTab)
            ' A line with no tab, such as an empty one, is skipped.
            If UBound(f) > 0 Then
                a = New ActeType
                ' TabActes.Count is the index this act will take, and it names the act in date
                ' messages.
                a.Dat = Txt2Date(f(0), "de l'acte " & TabActes.Count)
                ' The year is the value of the date text's last four characters: 12/05/1792 gives
                ' 1792.
                a.Annee = CShort(Val(Strings.Right(f(0), 4)))
                a.DateRepu = f(1)
                a.Sujet.Nom = f(2)
                a.Sujet.Prenoms = f(3)
                a.NaisLieu = f(4)
                a.NaisDate = Txt2Date(f(5), "de naissance de l'acte " & TabActes.Count)
                a.Sexe = f(6)
                a.Sujet.Age = f(7)
                a.Sujet.Profession = f(8)
                ' Columns 9 and 20 are skipped because the writer always leaves them empty.
                a.Sujet.Info = PipeToNewLine(f(10))
                a.Pere.Prenoms = f(11)
                a.Mere.Nom = f(12)
                a.Mere.Prenoms = f(13)
                a.Sujet2.Nom = f(14)
                a.Sujet2.Prenoms = f(15)
                a.NaisLieu2 = f(16)
                a.NaisDate2 = Txt2Date(f(17), "de naissance 2 de l'acte " & TabActes.Count)
                a.Sujet2.Age = f(18)
                a.Sujet2.Profession = f(19)
                a.Sujet2.Info = PipeToNewLine(f(21))
                a.Pere2.Prenoms = f(22)
                a.Mere2.Nom = f(23)
                a.Mere2.Prenoms = f(24)
                a.Temoin1.Nom = f(25)
                a.Temoin1.Prenoms = f(26)
                a.Temoin1.Age = f(27)
                a.Temoin1.Profession = f(28)
                a.Temoin1.Info = f(29)
                a.Temoin2.Nom = f(30)
                a.Temoin2.Prenoms = f(31)
                a.Temoin2.Age = f(32)
                a.Temoin2.Profession = f(33)
                a.Temoin2.Info = f(34)
                a.Temoin3.Nom = f(35)
                a.Temoin3.Prenoms = f(36)
                a.Temoin3.Age = f(37)
                a.Temoin3.Profession = f(38)
                a.Temoin3.Info = f(39)
                a.Temoin4.Nom = f(40)
                a.Temoin4.Prenoms = f(41)
                a.Temoin4.Age = f(42)
                a.Temoin4.Profession = f(43)
                a.Temoin4.Info = f(44)
                a.InfoEv = PipeToNewLine(f(45))
                a.DateCree = Txt2Date(f(46), "de création de l'acte " & TabActes.Count)
                a.DateModif = Txt2Date(f(47), "de modification de l'acte " & TabActes.Count)
                a.Lieu = f(48)
                a.SousLieu = f(49)
                a.Source = f(50)
                a.CleUnique = f(51)
                a.NaisDateRepu = f(52)
                a.NaisDateRepu2 = f(53)
                a.Sujet2.Feu = Txt2Bool(f(54))
                a.Sexe2 = f(55)
                a.Pere.Nom = f(56)
                a.Pere.Feu = Txt2Bool(f(57))
                a.Pere.Age = f(58)
                a.Pere.Profession = f(59)
                a.Pere.DateDeces = f(60)
                a.Pere.LieuDeces = f(61)
                a.Pere.Info = PipeToNewLine(f(62))
                a.Mere.Feu = Txt2Bool(f(63))
                a.Mere.Age = f(64)
                a.Mere.Profession = f(65)
                a.Mere.DateDeces = f(66)
                a.Mere.LieuDeces = f(67)
                a.Mere.Info = PipeToNewLine(f(68))
                a.Pere2.Nom = f(69)
                a.Pere2.Feu = Txt2Bool(f(70))
                a.Pere2.Age = f(71)
                a.Pere2.Profession = f(72)
                a.Pere2.DateDeces = f(73)
                a.Pere2.LieuDeces = f(74)
                a.Pere2.Info = PipeToNewLine(f(75))
                a.Mere2.Feu = Txt2Bool(f(76))
                a.Mere2.Age = f(77)
                a.Mere2.Profession = f(78)
                a.Mere2.DateDeces = f(79)
                a.Mere2.LieuDeces = f(80)
                a.Mere2.Info = PipeToNewLine(f(81))
                a.Veuvage1.Nom = f(82)
                a.Veuvage1.Prenoms = f(83)
                a.Veuvage1.Profession = f(84)
                a.Veuvage1.DateDeces = f(85)
                a.Veuvage1.LieuDeces = f(86)
                a.Veuvage1.Info = PipeToNewLine(f(87))
                a.Veuvage2.Nom = f(88)
                a.Veuvage2.Prenoms = f(89)
                a.Veuvage2.Profession = f(90)
                a.Veuvage2.DateDeces = f(91)
                a.Veuvage2.LieuDeces = f(92)
                a.Veuvage2.Info = PipeToNewLine(f(93))
                ' Only kind 3 writes the six Veuvage3 columns.
                If UBound(f) >= 99 Then
                    a.Veuvage3.Nom = f(94)
                    a.Veuvage3.Prenoms = f(95)
                    a.Veuvage3.Profession = f(96)
                    a.Veuvage3.DateDeces = f(97)
                    a.Veuvage3.LieuDeces = f(98)
                    a.Veuvage3.Info = PipeToNewLine(f(99))
                End If
                ' The sort and sound keys as EnregistrerActe makes them.
                a.NomTri = a.Sujet.Nom
                a.NomPhon = Phonetique(a.NomTri)
                a.NomTri2 = a.Sujet2.Nom
                a.NomPhon2 = Phonetique(a.NomTri2)
                TabActes.Add(a)
            End If
        Loop
        lecteur.Close()
        Cursor = Cursors.Default
        If Len(erreurs) > 0 Then MsgBox(erreurs, MsgBoxStyle.Exclamation, "Dates erronées")
        ' The last-act button shows the act count, not counting the header.
        BoutonVaDernier.Text = TabActes.Count - 1
        ' Only a replaced register loads act 1, clears modifFichier and refreshes the title and
        ' Accueil; after a merge, MenuFusion_Click flags the register as modified instead.
        If Not fusion Then
            FichierOuvert(typ)
            ChargeActe(1)
            modifFichier = False
            AppTitleUpdate(nomFichier, "ouvert")
            MenuInfos_Click(MenuOuvrir, e)
        End If
    End Sub

End Class
