''' <summary>Infos, search and replace, list, statistics, print and send on an open register.</summary>
Public Class ExportsTests

    ''' <summary>
    ''' The program's exports (.tmt, csv, rtf, eml) are read back in code page 1252, so accented
    ''' text such as Année compares.
    ''' </summary>
    Private Shared ReadOnly Ansi As Text.Encoding = Text.Encoding.GetEncoding(1252)

    <Fact>
    Public Sub InfosMontreLesNotesEtLesStatistiques()
        Programme.Ouvre("N57463.tmt")
        Dim stats As String = Nothing
        Ui.Run(Sub() Programme.Fenetre.MenuInfos.PerformClick(),
               Ui.Avec("Informations", Sub(f)
                                           stats = Programme.Accueil.Stats.Text
                                           f.Close()
                                       End Sub))
        ' The five entries less the header at 0 give 4 acts; the years run from the earliest act
        ' to the latest.
        Assert.Equal("4 relevés de 1795 à 1822", stats)
    End Sub

    <Fact>
    Public Sub ChercherListeLesActesEtRemplacerLesCompte()
        Dim chemin = Programme.Ouvre("N57463.tmt")
        Dim r As RechRemp = Nothing, trouves As String = Nothing, liste As New List(Of String)
        Ui.Run(Sub()
                   ' An act typed through the form, left on it when Chercher is chosen.
                   Dim e = Programme.Fenetre
                   ' Going to the last act before Ajout puts the new act after the four read from
                   ' the file, as entry 5.
                   e.BoutonVaDernier.PerformClick()
                   e.BoutonAjout.PerformClick()
                   e.DateActe.Text = "01/01/1830"
                   ' Typed in lower case through Nom_KeyPress; the list below shows it as MARTIN,
                   ' so the name reaches the act in capitals.
                   Programme.Tape(e.Nom1, "martin", "Nom_KeyPress", "Nom_Leave")
                   e.Prenoms1.Text = "Paul"
                   e.MenuRechRemp.PerformClick()
               End Sub,
               Ui.Avec("Chercher-Remplacer", Sub(f)
                                                 r = CType(f, RechRemp)
                                                 ' With no search text the program answers with a
                                                 ' message, taken by the taper du texte answer below.
                                                 r.BoutonChercher.PerformClick()
                                                 r.TextRech.Text = "martin"
                                                 r.OptionNom.Checked = False : r.OptionPrenom.Checked = False : r.OptionProf.Checked = False : r.OptionNotes.Checked = False : r.OptionLieu.Checked = False
                                                 ' With no field ticked, the cocher au moins message
                                                 ' comes instead.
                                                 r.BoutonChercher.PerformClick()
                                                 r.OptionNom.Checked = True
                                                 r.BoutonChercher.PerformClick()
                                                 ' Case respected: the lower-case martin matches none
                                                 ' of the capitalised names.
                                                 Assert.Equal("0 actes trouvés", r.LabelNb.Text)
                                                 r.OptionRespCasse.Checked = False
                                                 ' Case ignored, the register's MARTIN Jean and the
                                                 ' act just typed make 2, and the search fills the
                                                 ' list window read next.
                                                 r.BoutonChercher.PerformClick()
                                                 trouves = r.LabelNb.Text
                                                 liste.AddRange(Programme.Liste.Liste.Items.Cast(Of String))
                                                 r.TextRech.Text = "MARTAN"
                                                 r.OptionCorrespPhon.Checked = True
                                                 ' A sound match finds the same two acts from a
                                                 ' misspelt name.
                                                 r.BoutonChercher.PerformClick()
                                                 Assert.Equal("2 actes trouvés", r.LabelNb.Text)
                                                 r.OptionCorrespPhon.Checked = False
                                                 r.OptionCorrespTout.Checked = True
                                                 r.TextRech.Text = "martin"
                                                 r.TextRemp.Text = "MARTINY"
                                                 r.BoutonRemplacer.PerformClick()
                                                 ' The count is of fields replaced, not of acts, so
                                                 ' the two acts found give 4.
                                                 Assert.Equal("4 remplacements faits", r.LabelNb.Text)
                                                 ' The options the dialog opens with, Âge ticked too.
                                                 r.OptionPrenom.Checked = True : r.OptionAge.Checked = True : r.OptionProf.Checked = True : r.OptionNotes.Checked = True : r.OptionLieu.Checked = True
                                                 r.OptionRespCasse.Checked = True
                                                 r.OptionCorrespTexte.Checked = True
                                                 r.TextRech.Text = "MARTINY"
                                                 r.TextRemp.Text = "MARTINEZ"
                                                 ' A text match with case respected turns the four
                                                 ' MARTINY fields into MARTINEZ, checked once the
                                                 ' dialog is closed.
                                                 r.BoutonRemplacer.PerformClick()
                                                 f.Close()
                                             End Sub),
               Ui.Bouton(DialogResult.OK, "taper du texte"), Ui.Bouton(DialogResult.OK, "cocher au moins"))
        Assert.Equal("2 actes trouvés", trouves)
        Assert.StartsWith("MARTIN Jean", liste(0))
        Assert.EndsWith("12/03/1820   A00001", liste(0))
        Assert.StartsWith("MARTIN Paul", liste(1))
        Ui.Run(Sub()
                   ' LabelNb still shows the second replacement's count.
                   Assert.Equal("4 remplacements faits", r.LabelNb.Text)
                   Assert.Equal("MARTINEZ", TabActes(1).Sujet.Nom)
                   Assert.Equal("MARTINEZ", TabActes(1).Sujet2.Nom)
                   ' NomTri follows the replaced surname too.
                   Assert.Equal("MARTINEZ", TabActes(1).NomTri)
                   Assert.Equal("MARTINEZ", TabActes(5).Sujet.Nom)
                   Assert.True(modifFichier)
                   ' Saving writes the register; the text read back must hold the new name and no
                   ' field equal to MARTIN.
                   Programme.Fenetre.MenuEnreg.PerformClick()
               End Sub)
        Dim texte = IO.File.ReadAllText(chemin, Ansi)
        Assert.Contains(vbTab & "MARTINEZ" & vbTab & "Paul" & vbTab, texte)
        Assert.DoesNotContain("MARTIN" & vbTab, texte)
        ' On a marriage register, the whole-field sound search also reads the bride's father.
        Programme.Ouvre("M57463.tmt")
        Ui.Run(Sub()
                   ' The bride's father on the current act is given LAMBERT through the key
                   ' handler.
                   Programme.Tape(Programme.Fenetre.NomPere2, "lambert", "Nom_KeyPress", "Nom_Leave")
                   Programme.Fenetre.MenuRechRemp.PerformClick()
               End Sub,
               Ui.Avec("Chercher-Remplacer", Sub(f)
                                                 r = CType(f, RechRemp)
                                                 r.TextRech.Text = "LAMBERT"
                                                 r.OptionCorrespTout.Checked = True
                                                 r.OptionCorrespPhon.Checked = True
                                                 r.BoutonChercher.PerformClick()
                                                 trouves = r.LabelNb.Text
                                                 f.Close()
                                             End Sub))
        ' One act only: the one just given that name.
        Assert.Equal("1 actes trouvés", trouves)
    End Sub

    <Fact>
    Public Sub LaListeRangeLeRegistreDansLOrdreChoisi()
        Programme.Ouvre("N57463.tmt")
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   ' The list sorts TabActes itself, entry 0 staying the header; index 4 gives
                   ' this order, index 0 the surnames in alphabetical order.
                   e.ComboTri.SelectedIndex = 4
                   e.MenuListe.PerformClick()
                   Assert.True(Programme.Liste.Visible)
                   Assert.Equal({"HENRION", "MARTIN", "DUPONT", "LAMBERT"}, TabActes.Skip(1).Select(Function(a) a.Sujet.Nom).ToArray())
                   e.ComboTri.SelectedIndex = 0
                   e.MenuListe.PerformClick()
                   Assert.Equal({"DUPONT", "HENRION", "LAMBERT", "MARTIN"}, TabActes.Skip(1).Select(Function(a) a.Sujet.Nom).ToArray())
                   ' List row 2 is the third act after the header, TabActes(3), LAMBERT in surname
                   ' order.
                   Programme.Liste.Liste.SelectedIndex = 2
                   Dim k As New KeyPressEventArgs(ChrW(13))
                   ' Liste_KeyPress is not public, so Enter is delivered through reflection; it
                   ' shows the chosen act on the form and hides the list.
                   GetType(ListActes).GetMethod("Liste_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Programme.Liste, {Programme.Liste.Liste, k})
                   Assert.Equal("LAMBERT", e.Nom1.Text)
                   Assert.False(Programme.Liste.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub StatsEcritLeNombreDActesParAnnee()
        Dim csv = Programme.Ouvre("N57463.tmt").Replace(".tmt", "_stats.csv")
        ' The save dialog is answered with the csv path next to the register.
        Ui.Run(Sub() Programme.Fenetre.MenuStats.PerformClick(), Ui.Fichier(csv, "Enregistrer"))
        Dim lignes = IO.File.ReadAllLines(csv, Ansi)
        Assert.Equal("Année" & vbTab & "nb actes", lignes(0))
        Assert.Equal(29, lignes.Length)
        Assert.Equal({"1795" & vbTab & "1", "1796" & vbTab & "0", "1820" & vbTab & "1", "1822" & vbTab & "1"}, {lignes(1), lignes(2), lignes(26), lignes(28)})
    End Sub

    <Fact>
    Public Sub ImprimerEcritLeTableauEtLaTableDesEpouses()
        Dim rtf = Programme.Ouvre("M57463.tmt").Replace(".tmt", ".rtf")
        Ui.Run(Sub() Programme.Fenetre.MenuImprim.PerformClick(), Ui.Fichier(rtf, "RTF"))
        Dim texte = IO.File.ReadAllText(rtf, Ansi)
        Assert.StartsWith("{\rtf1\ansi", texte)
        Assert.Contains("Table des actes de mariage", texte)
        ' Each marriage row gives husband and wife, each with the age in brackets, then the date,
        ' separated by RTF tabs.
        Assert.Contains("MARTIN Pierre (25)\tab WEBER Anne (20)\tab 10/01/1830", texte)
        Assert.Contains("3 actes", texte)
        ' The second table, from its heading on, is ordered by the wife's surname: SCHMITT, WEBER,
        ' ZELLER.
        Dim epouses = texte.Substring(texte.IndexOf("Liste classée par épouses"))
        Assert.True(epouses.IndexOf("SCHMITT Marie") < epouses.IndexOf("WEBER Anne") And epouses.IndexOf("WEBER Anne") < epouses.IndexOf("ZELLER Odile"))
        Assert.Contains("\par WEBER Anne\tab MARTIN Pierre\tab 10/01/1830", epouses)
        ' The document ends by closing its open groups.
        Assert.True(texte.EndsWith("}}}"))
    End Sub

    <Fact>
    Public Sub EnvoiEmballeLeFichierDansUnMessage()
        Dim chemin = Programme.Ouvre("N57463.tmt")
        Ui.Run(Sub() Programme.Fenetre.MenuEnvoi.PerformClick())
        Dim eml = IO.File.ReadAllText(chemin & ".eml", Ansi)
        ' The boundary is the 36 characters that follow boundary=" (10 characters); each part and
        ' the closing line are matched against it.
        Dim limite = eml.Substring(eml.IndexOf("boundary=""") + 10, 36)
        Assert.StartsWith("MIME-Version: 1.0" & vbCrLf & "Subject: Fichier de saisie ZENRAZO", eml)
        Assert.Contains("--" & limite & vbCrLf & "Content-Type: text/plain;" & vbCrLf & " name=""N57463.tmt""", eml)
        ' The register's text goes into the message unchanged.
        Assert.Contains(IO.File.ReadAllText(chemin, Ansi), eml)
        Assert.EndsWith("--" & limite & "--" & vbCrLf & vbCrLf, eml)
        ' A new register, in a program just started, whose file is already there: the save is
        ' cancelled, and nothing is sent.
        Dim dossier = Programme.Nouveau(0, "Metz 57463")
        ' Nouveau names the register in this folder, so after the copy its file is already there.
        Programme.Copie("N57463.tmt", dossier)
        Ui.Run(Sub()
                   ' Marking the register new and its act changed makes Envoi save before sending.
                   Programme.Fenetre.nouveauFichier = True
                   Programme.Fenetre.DateActe.Text = "01/02/1830"
                   Programme.Fenetre.Prenoms1.Text = "Paul"
                   modifFiche = True
                   Programme.Fenetre.MenuEnvoi.PerformClick()
               End Sub, Ui.Fichier("", "Enregistrer"))
        Assert.Empty(IO.Directory.GetFiles(dossier, "*.eml"))
    End Sub

End Class
