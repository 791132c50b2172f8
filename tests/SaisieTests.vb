''' <summary>New register, act entry, browsing, saving and quitting, through Ecran's handlers.</summary>
Public Class SaisieTests

    <Fact>
    Public Sub NouveauVerifieTypeEtCommunePuisPrepareLActe1()
        ' Vierge starts with no register open, so Nouveau has to go through the Accueil dialog.
        Programme.Vierge()
        Dim a = Programme.Accueil
        Ui.Run(Sub() Programme.Fenetre.MenuNouveau.PerformClick(),
               Ui.Avec("Informations", Sub(f)
                                           ' OK without a type is refused with "Aucun type". Type
                                           ' 1 without a commune then gives the second message.
                                           ' The two answers are taken in that order.
                                           a.BoutonOK.PerformClick()
                                           a.TypeActe.SelectedIndex = 1
                                           a.BoutonOK.PerformClick()
                                           Dim k As New KeyPressEventArgs("x"c)
                                           ' NumAdh_KeyPress is private, so it is reached by
                                           ' reflection. A letter is cancelled by turning KeyChar
                                           ' into the null character.
                                           GetType(Accueil).GetMethod("NumAdh_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a, {a.NumAdh, k})
                                           Assert.Equal(vbNullChar, k.KeyChar.ToString())
                                           a.TypeActe.SelectedIndex = 1
                                           a.Commune.SelectedItem = "Metz 57463"
                                           a.Notes.Text = "Registre 1820"
                                           a.BoutonOK.PerformClick()
                                       End Sub),
               Ui.Bouton(DialogResult.OK, "Aucun type"), Ui.Bouton(DialogResult.OK, "choisir une commune"))
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   ' Index 1 in the combo gives typ 2. The file name is M followed by the commune
                   ' code.
                   Assert.Equal(2, typ)
                   Assert.Equal("M57463.tmt", nomFichier)
                   ' Entry 0 is the register header: the commune name is stored in the subject's
                   ' given names and the notes in InfoEv. Entry 1 is the first act.
                   Assert.Equal(2, TabActes.Count)
                   Assert.Equal("Metz", TabActes(0).Sujet.Prenoms)
                   Assert.Equal("Registre 1820", TabActes(0).InfoEv)
                   ' The window is laid out for this type: the first frame is titled Époux, and
                   ' the second person's birth date is shown.
                   Assert.Equal("Époux", e.CadrePers1.Text)
                   Assert.True(e.DateNais2.Visible)
                   Assert.Equal("1", e.NumAct.Text)
                   ' The place keeps the commune name and the first two digits of its code, so
                   ' "Metz 57463" becomes "Metz 57".
                   Assert.Equal("Metz 57", e.LieuActe.Text)
                   Assert.Equal("ZENRAZO - M57463 Metz", e.Text)
                   Assert.True(e.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub NouveauPourUneAscendanceDonneLeFichierDeLAdherent()
        ' Vierge returns the data folder, and the saved file's path is built from it.
        Dim chemin = IO.Path.Combine(Programme.Vierge(), "A00042.tmt"), propose As String = Nothing
        Dim a = Programme.Accueil
        Ui.Run(Sub() Programme.Fenetre.MenuNouveau.PerformClick(),
               Ui.Avec("Informations", Sub(f)
                                           ' Index 10 needs a member number. The first OK is
                                           ' refused with the "numéro d'adhérent" message. The
                                           ' second passes with 42, which becomes A00042, padded
                                           ' to five digits.
                                           a.TypeActe.SelectedIndex = 10
                                           a.BoutonOK.PerformClick()
                                           a.TypeActe.SelectedIndex = 10
                                           a.NumAdh.Text = "42"
                                           a.BoutonOK.PerformClick()
                                       End Sub),
               Ui.Bouton(DialogResult.OK, "numéro d'adhérent"))
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   Assert.Equal(2, typ)
                   Assert.Equal("A00042.tmt", nomFichier)
                   Assert.Equal("ZENRAZO - A00042 Ascendance adhérent", e.Text)
                   Assert.Equal("1", e.NumAct.Text)
                   Assert.True(e.Enabled)
                   e.DateActe.Text = "12/03/1850"
                   ' Tape sends each character through the key handler and then calls Leave, so
                   ' the surname is stored in upper case.
                   Programme.Tape(e.Nom1, "dupont", "Nom_KeyPress", "Nom_Leave")
                   e.Prenoms1.Text = "Jean"
                   ' Saving opens a file dialog. The name proposed in its editable combo is read
                   ' before the path is given.
                   e.MenuEnreg.PerformClick()
               End Sub, Ui.Avec("Enregistrer", Sub(f)
                                                   propose = Ui.Tous(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text
                                                   Ui.Fichier(chemin).Action(f)
                                               End Sub))
        Assert.Equal("A00042.tmt", propose)
        ' Reloading the written file brings back the register type as well as the acts.
        Programme.Rouvre(chemin)
        Ui.Run(Sub()
                   Assert.Equal("Ascendance adhérent", a.TypeActe.Text)
                   Assert.Equal("DUPONT", TabActes(1).Sujet.Nom)
               End Sub)
        ' Infos closed with the member number cleared: the dialog stays until it is given.
        Ui.Run(Sub() Programme.Fenetre.MenuInfos.PerformClick(),
               Ui.Avec("Informations", Sub(f)
                                           a.NumAdh.Text = ""
                                           Dim fermeture As New FormClosingEventArgs(CloseReason.UserClosing, False)
                                           GetType(Accueil).GetMethod("Accueil_FormClosing", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(a, {a, fermeture})
                                           Assert.True(fermeture.Cancel)
                                           ' The "numéro d'adhérent" answer goes to the message
                                           ' raised by the closing check. With the number given
                                           ' back, OK closes the dialog.
                                           a.NumAdh.Text = "42"
                                           a.BoutonOK.PerformClick()
                                       End Sub),
               Ui.Bouton(DialogResult.OK, "numéro d'adhérent"))
    End Sub

    <Fact>
    Public Sub UnActeSaisiSuitLesReglesDesChamps()
        Programme.Nouveau(0, "Metz 57463")
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   e.DateActe.Focus()
                   ' "5/br/3" is typed, and then Enter moves the focus on. DoEvents lets the focus
                   ' change happen before it is checked. The date has been converted by then, with
                   ' its republican label rewritten.
                   Programme.Tape(e.DateActe, "5/br/3", "Date_KeyPress")
                   Programme.Gere("Ecran_KeyPress", e.DateActe, New KeyPressEventArgs(ChrW(13)))
                   Application.DoEvents()
                   Assert.Same(e.NotesActe, e.ActiveControl)
                   Assert.Equal("26/10/1794", e.DateActe.Text)
                   Assert.Equal("5/brum/3", e.LabelDateRepu.Text)
                   Programme.Tape(e.Nom1, "dupont", "Nom_KeyPress", "Nom_Leave")
                   ' Leaving the first surname copies it into the second person's surname.
                   Assert.Equal("DUPONT", e.Nom2.Text)
                   Programme.Tape(e.Prenoms1, "jean-marie", "Prenoms_KeyPress", "Prenoms_Leave")
                   ' The sex field keeps one letter: "fx" ends as F, which is what the act stores.
                   Programme.Tape(e.Sexe, "fx", "Sexe_KeyPress")
                   ' Combo_Enter makes Prenoms2 the field the menu acts on, and the menu command
                   ' then puts "Jean" there.
                   Programme.Gere("Combo_Enter", e.Prenoms2)
                   e.MenuPrenomMajJ.PerformClick()
                   ' Leaving the profession adds it to the TemProf3 list with its first word in
                   ' lower case, "tisserand Lin".
                   Programme.Tape(e.Prof2, "Tisserand Lin", "Prof_KeyPress", "Prof_Leave")
                   ' EnregistrerActe writes the fields into TabActes(1), the first act. The
                   ' phonetic code D153 is computed from the surname.
                   Assert.True(EnregistrerActe())
                   Assert.Equal("DUPONT", TabActes(1).Sujet.Nom)
                   Assert.Equal("Jean-Marie", TabActes(1).Sujet.Prenoms)
                   Assert.Equal("F", TabActes(1).Sexe)
                   Assert.Equal("Jean", TabActes(1).Sujet2.Prenoms)
                   Assert.Equal(New Date(1794, 10, 26), TabActes(1).Dat)
                   Assert.Equal("5/brum/3", TabActes(1).DateRepu)
                   Assert.Equal("D153", TabActes(1).NomPhon)
                   Assert.Contains("tisserand Lin", e.TemProf3.Items.Cast(Of String))
                   ' Ajout opens act 2. Its partial date keeps "??", and the year 1821 is still
                   ' stored in Annee.
                   e.BoutonAjout.PerformClick()
                   Programme.Tape(e.DateActe, "??/05/1821", "Date_KeyPress", "Date_Leave")
                   Programme.Tape(e.Prenoms1, "marie", "Prenoms_KeyPress")
                   Assert.True(EnregistrerActe())
                   Assert.Equal("??/05/1821", DateTexte(TabActes(2).Dat))
                   Assert.Equal(1821S, TabActes(2).Annee)
               End Sub)
    End Sub

    <Fact>
    Public Sub AjouterDupliquerSupprimerEtParcourirLesActes()
        Programme.Nouveau(0, "Metz 57463")
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   ' Each Ajout stores the filled act and opens a blank one. The header, three
                   ' acts and blank act 4 make five entries, and the last-act button shows 4.
                   For Each prenom In {"Jean", "Marie", "Pierre"}
                       e.DateActe.Text = "01/02/1820"
                       e.Nom1.Text = "MARTIN"
                       e.Prenoms1.Text = prenom
                       e.BoutonAjout.PerformClick()
                   Next
                   Assert.Equal(5, TabActes.Count)
                   Assert.Equal("4", e.BoutonVaDernier.Text)
                   e.BoutonVa1.PerformClick()
                   Assert.Equal("Jean", e.Prenoms1.Text)
                   ' Browsing wraps around: Prec from act 1 goes to act 4, and Suiv from act 4
                   ' goes back to act 1.
                   e.BoutonPrec.PerformClick()
                   Assert.Equal("4", e.NumAct.Text)
                   e.BoutonSuiv.PerformClick()
                   Assert.Equal("1", e.NumAct.Text)
                   ' "+" typed in the act number moves to the next act. Any other letter is
                   ' cancelled.
                   Programme.Gere("NumAct_KeyPress", e.NumAct, New KeyPressEventArgs("+"c))
                   Assert.Equal("Marie", e.Prenoms1.Text)
                   Dim lettre As New KeyPressEventArgs("x"c)
                   Programme.Gere("NumAct_KeyPress", e.NumAct, lettre)
                   Assert.Equal(vbNullChar, lettre.KeyChar.ToString())
                   ' Setting the number's text loads that act directly.
                   e.NumAct.Text = "3"
                   Assert.Equal("Pierre", e.Prenoms1.Text)
                   ' Dupliquer copies act 3 into a new act 5, which makes six entries.
                   e.BoutonDupliquer.PerformClick()
                   Assert.Equal("5", e.NumAct.Text)
                   Assert.Equal("Pierre", e.Prenoms1.Text)
                   Assert.Equal(6, TabActes.Count)
                   ' Act 2 (Marie) is shown, so the following deletion removes it.
                   e.NumAct.Text = "2"
               End Sub)
        Ui.Run(Sub() Programme.Fenetre.BoutonSuppr.PerformClick(), Ui.Bouton(DialogResult.Yes, "supprimer ce relevé"))
        Ui.Run(Sub()
                   Assert.Equal(5, TabActes.Count)
                   ' The later acts move down one place: Pierre goes from 3 to 2. The act before
                   ' the deleted one is shown, and the file is marked as changed.
                   Assert.Equal("Pierre", TabActes(2).Sujet.Prenoms)
                   Assert.Equal("Jean", Programme.Fenetre.Prenoms1.Text)
                   Assert.Equal("4", Programme.Fenetre.BoutonVaDernier.Text)
                   Assert.True(modifFichier)
               End Sub)
        ' Record 1 deleted, the one now in its place is shown.
        Ui.Run(Sub() Programme.Fenetre.BoutonSuppr.PerformClick(), Ui.Bouton(DialogResult.Yes, "supprimer ce relevé"))
        Ui.Run(Sub()
                   Assert.Equal("Pierre", TabActes(1).Sujet.Prenoms)
                   Assert.Equal("Pierre", Programme.Fenetre.Prenoms1.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub EnregistrerEcritLeFichierEtGardeLaVersionPrecedente()
        ' Nouveau returns the data folder. Type 0 names the file N followed by the commune code.
        Dim chemin = IO.Path.Combine(Programme.Nouveau(0, "Metz 57463"), "N57463.tmt")
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   e.DateActe.Text = "12/03/1820"
                   e.Nom1.Text = "WEBER"
                   e.Prenoms1.Text = "Anne"
                   e.NotesActe.Text = "née à midi" & vbCrLf & "baptisée"
                   ' The act is marked as changed by hand, because its fields were set directly
                   ' rather than typed.
                   modifFiche = True
                   e.MenuEnreg.PerformClick()
               End Sub, Ui.Fichier(chemin, "Enregistrer"))
        ' The file is in code page 1252. It holds a header line, the register line and act 1. Each
        ' act has 94 tab-separated fields. Line breaks in the notes are stored as "|".
        Dim lignes = IO.File.ReadAllLines(chemin, Text.Encoding.GetEncoding(1252))
        Assert.Equal(3, lignes.Length)
        Assert.StartsWith("!Date" & vbTab & "Date répu" & vbTab & "Nom", lignes(0))
        Dim f = lignes(2).Split(ChrW(9))
        Assert.Equal(94, f.Length)
        Assert.Equal({"12/03/1820", "WEBER", "Anne", "née à midi|baptisée", "Metz 57"}, {f(0), f(2), f(3), f(45), f(48)})
        Ui.Run(Sub()
                   Assert.EndsWith("(enregistré)", Programme.Fenetre.Text)
                   Programme.Fenetre.Prenoms1.Text = "Anne Marie"
                   modifFiche = True
                   Assert.True(EnregistrerActe())
                   ' The assertions show that the timer tick between the two saves writes the
                   ' file, moves the previous content to the _bak file and clears modifFichier.
                   Programme.Gere("Tempo_Tick", Programme.Fenetre.Tempo)
                   Assert.True(EnregistrerActe())
                   Assert.False(modifFichier)
               End Sub)
        Assert.Contains(vbTab & "Anne Marie" & vbTab, IO.File.ReadAllText(chemin, Text.Encoding.GetEncoding(1252)))
        Assert.Contains(vbTab & "Anne" & vbTab, IO.File.ReadAllText(chemin.Replace(".tmt", "_bak.tmt"), Text.Encoding.GetEncoding(1252)))
        ' Changed again after the two saves, then Fin with "auto." saves it to the register's own file.
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   e.Prenoms1.Text = "Anne Louise"
                   modifFiche = True
                   Assert.True(EnregistrerActe())
                   ' A change after saving adds "* " and "(modifié)" to the title.
                   Assert.Equal("* ZENRAZO - N57463 Metz (modifié)", e.Text)
                   Assert.True(EnregAutoEnabled())
                   ' With auto-save on, quitting writes the file without asking and hides the act
                   ' frame. The earlier content moves to _bak again.
                   e.MenuQuitter.PerformClick()
                   Assert.False(e.CadreActe.Visible)
               End Sub)
        Assert.Contains(vbTab & "Anne Louise" & vbTab, IO.File.ReadAllText(chemin, Text.Encoding.GetEncoding(1252)))
        Assert.Contains(vbTab & "Anne Marie" & vbTab, IO.File.ReadAllText(chemin.Replace(".tmt", "_bak.tmt"), Text.Encoding.GetEncoding(1252)))
        ' A backup saved asks for a name; given with the program's own extension, the acts are written in its binary form.
        Dim bak = chemin.Replace("N57463.tmt", "N57463-2_bak.tmt"), binaire = chemin.Replace("N57463.tmt", "N57463-2.zenrazo")
        ' The data file is copied under a _bak name. When it is reopened, saving asks for a new
        ' name through the Sauvegarde box instead of writing back to it.
        IO.File.Copy(IO.Path.Combine(Programme.Donnees, "N57463.tmt"), bak)
        Programme.Rouvre(bak)
        Ui.Run(Sub() Programme.Fenetre.MenuEnreg.PerformClick(),
               Ui.Avec("Sauvegarde", Sub(boite)
                                         Ui.Tous(boite).OfType(Of TextBox).First().Text = binaire
                                         Ui.Tous(boite).OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                                     End Sub))
        Assert.True(New IO.FileInfo(binaire).Length > 0)
    End Sub

    <Fact>
    Public Sub QuitterProposeDEnregistrer()
        Programme.Nouveau(0, "Metz 57463")
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   ' Auto-save is switched off so that quitting asks. The last step switches it
                   ' back on.
                   e.MenuEnregAuto.PerformClick()
                   e.DateActe.Text = "12/03/1820"
                   e.Prenoms1.Text = "Anne"
                   modifFiche = True
                   e.MenuQuitter.PerformClick()
               End Sub, Ui.Bouton(DialogResult.Cancel, "Sauvegarder et quitter"))
        Ui.Run(Sub()
                   Assert.True(Programme.Fenetre.CadreActe.Visible)
                   Programme.Fenetre.MenuQuitter.PerformClick()
               End Sub, Ui.Bouton(DialogResult.No, "Sauvegarder et quitter"))
        Ui.Run(Sub()
                   Assert.False(Programme.Fenetre.CadreActe.Visible)
                   Assert.Equal(0, TabActes.Count)
                   Programme.Fenetre.MenuEnregAuto.PerformClick()
               End Sub)
    End Sub

End Class
