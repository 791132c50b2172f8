''' <summary>Open, merge, and a save read back: Ecran.MenuOuvrir_Click through its callers.</summary>
Public Class OuvrirTests

    ''' <summary>
    ''' Opening a register ends with the Informations dialog, which each test answers with OK.
    ''' </summary>
    Private Shared Function Infos() As Ui.Reponse
        Return Ui.Bouton(DialogResult.OK, "Informations")
    End Function

    <Fact>
    Public Sub OuvrirLitLeRegistreEtMontreLePremierActe()
        Dim chemin = Programme.Copie("N57463.tmt", Programme.Vierge())
        ' The open dialog is answered with the copied file's path.
        Ui.Run(Sub() Programme.Fenetre.MenuOuvrir.PerformClick(), Ui.Fichier(chemin), Infos())
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   ' The header at entry 0, then the four acts of the file.
                   Assert.Equal(5, TabActes.Count)
                   Assert.Equal("Metz", TabActes(0).Sujet.Prenoms)
                   Assert.Equal("Metz 57463", Programme.Accueil.Commune.Text)
                   Assert.Equal("Relevé de Metz" & vbCrLf & "paroisse Saint-Martin", Programme.Accueil.Notes.Text)
                   Assert.Equal("Naissance", Programme.Accueil.TypeActe.Text)
                   ' typ follows the act type: 1 for Naissance here.
                   Assert.Equal(1, typ)
                   Assert.Equal(New Date(1820, 3, 12), TabActes(1).Dat)
                   Assert.Equal(1820S, TabActes(1).Annee)
                   Assert.Equal("né à 5 h" & vbCrLf & "légitime", TabActes(1).Sujet.Info)
                   Assert.Equal("M635", TabActes(1).NomPhon)
                   ' A date whose day is unknown shows ?? in place of the day; one with only its
                   ' year shows the year alone.
                   Assert.Equal("??/05/1821", DateTexte(TabActes(2).Dat))
                   Assert.True(TabActes(2).Sujet2.Feu)
                   Assert.Equal("1822", DateTexte(TabActes(3).Dat))
                   Assert.Equal("06/vent/03", TabActes(4).DateRepu)
                   Assert.Equal("MARTIN", e.Nom1.Text)
                   Assert.Equal("12/03/1820", e.DateActe.Text)
                   ' The last button shows the last act's number: 5 entries less the header give
                   ' 4.
                   Assert.Equal("4", e.BoutonVaDernier.Text)
                   Assert.Equal(chemin, nomFichier2)
                   Assert.False(modifFichier)
                   Assert.EndsWith("(ouvert)", e.Text)
                   Assert.True(e.CadrePers1.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnFichierDeposeSurLaFenetreSOuvre()
        Dim chemin = Programme.Copie("N57463.tmt", Programme.Vierge())
        Ui.Run(Sub()
                   ' A drop carrying one file path, as the desktop gives it; the handler is not
                   ' public, hence reflection.
                   Dim depot As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {chemin}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy)
                   GetType(Ecran).GetMethod("Ecran_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Programme.Fenetre, {Programme.Fenetre, depot})
               End Sub, Infos())
        Ui.Run(Sub()
                   Assert.Equal(5, TabActes.Count)
                   Assert.Equal(chemin, nomFichier)
               End Sub)
    End Sub

    <Fact>
    Public Sub UneDateFausseEstSignaleeEtLaFusionAjouteLesActes()
        Dim chemin = Programme.Ouvre("N57463.tmt")
        Dim autre = Programme.Copie("N57463-2.tmt", IO.Path.GetDirectoryName(chemin))
        ' Act 5 of the merged file has the date 45/13/1823; the program reports it and the test
        ' answers OK.
        Ui.Run(Sub() Programme.Fenetre.MenuFusion_Click(Programme.Fenetre.MenuFusion, EventArgs.Empty),
               Ui.Fichier(autre), Ui.Bouton(DialogResult.OK, "Date de l'acte 5 non valide : 45/13/1823"))
        Ui.Run(Sub()
                   ' 5 entries plus the 2 merged acts make 7, and the header stays the first
                   ' file's.
                   Assert.Equal(7, TabActes.Count)
                   Assert.Equal("Metz", TabActes(0).Sujet.Prenoms)
                   ' The act with the invalid date is kept, its Dat in year 100.
                   Assert.Equal(100, TabActes(5).Dat.Year)
                   Assert.Equal("THIRIET", TabActes(6).Sujet.Nom)
                   Assert.Equal("6", Programme.Fenetre.BoutonVaDernier.Text)
                   Assert.Equal(chemin, nomFichier2)
                   ' The merge keeps the opened file's name and marks the register changed, to be
                   ' saved.
                   Assert.True(modifFichier)
               End Sub)
    End Sub

    <Fact>
    Public Sub UnRegistreEnregistrePuisRouvertDonneLesMemesActes()
        Dim chemin = Programme.Ouvre("N57463.tmt")
        Dim avant As List(Of ActeType) = Nothing
        Ui.Run(Sub()
                   ' A copy of the list taken before the save, to compare with what is read back.
                   avant = New List(Of ActeType)(TabActes)
                   Programme.Fenetre.MenuEnreg.PerformClick()
               End Sub)
        Programme.Rouvre(chemin)
        Ui.Run(Sub()
                   Assert.Equal(avant.Count, TabActes.Count)
                   For i = 1 To avant.Count - 1
                       ' Entry 0, the header, is left out; each act must equal its earlier self.
                       Assert.Equal(avant(i), TabActes(i))
                   Next
               End Sub)
    End Sub

End Class
