''' <summary>An old .TM file, made here in its format, converted by TMAO2ZENRAZO.</summary>
Public Class ConversionTests

    ''' <summary>
    ''' Shared buffer that FichierTM fills from empty on each call and Champ appends to.
    ''' </summary>
    Private Shared ReadOnly Octets As New List(Of Byte)

    ''' <summary>A string of the .TM file: its length in one byte, then its bytes (code page 850).</summary>
    Private Shared Sub Champ(ParamArray valeur As Byte())
        ' The length takes a single byte, so CByte throws on a field longer than 255 bytes.
        Octets.Add(CByte(valeur.Length))
        Octets.AddRange(valeur)
    End Sub

    Private Shared Sub Champ(texte As String)
        ' Texts outside ASCII are given as byte lists through the other overload.
        Champ(Text.Encoding.ASCII.GetBytes(texte))
    End Sub

    ''' <summary>Writes M57463.tm in the folder: two records and the notes; the second in the month given.</summary>
    Friend Shared Function FichierTM(dossier As String, Optional mois As Byte = 3) As String
        Octets.Clear()
        Octets.AddRange({2, 0, 0, 0, 0, 0})
        For Each c In {"MARTIN", "Pierre (25)", "Jean, WEBER Anne"} : Champ(c) : Next
        Champ(&HF8, 49, 50, 47, 48, 51, 47, 49, 55, 57, 53, 32, 77, 101, 116, 122)
        For Each c In {"", "", "BERNARD"} : Champ(c) : Next
        Champ(65, 105, 109, &H82, 101, 32, 50, 48, 32, 97, 110, 115)
        For Each c In {"+Louis, SCHMITT Marie", "", "", ""} : Champ(c) : Next
        Champ(16, 2, 5, 0)
        For Each c In {"voisin", "", "", ""} : Champ(c) : Next
        Octets.AddRange({0, 0})
        For Each c In {"DUPONT", "Louis", "", "", "", "", "HENRION", "Marie", "", "", "", ""} : Champ(c) : Next
        ' The month parameter is the second byte of this date field; UnFichierTMDevientUnRegistre
        ' gives 3 first, then 0.
        Champ(12, mois, &H1C, 7)
        For Each c In {"", "", "", ""} : Champ(c) : Next
        Octets.AddRange({27, 0, 0})
        Champ("mariages")
        Dim tm = IO.Path.Combine(dossier, "M57463.tm")
        IO.File.WriteAllBytes(tm, Octets.ToArray())
        Return tm
    End Function

    <Fact>
    Public Sub UnFichierTMDevientUnRegistre()
        Dim dossier = Programme.Vierge()
        Dim tm = FichierTM(dossier), tmt = IO.Path.Combine(dossier, "M57463.tmt")
        Ui.Run(Sub()
                   Assert.True(TMAO2ZENRAZO(tm, tmt, False))
                   ' Entry 0 is the register's header, built from the file name and the place,
                   ' then one entry per record: 1 + 2 = 3.
                   Assert.Equal(3, TabActes.Count)
                   Dim a = TabActes(1)
                   Assert.Equal({"M57463", "Metz"}, {TabActes(0).Sujet.Nom, TabActes(0).Sujet.Prenoms})
                   ' The age in brackets is split off the first names into Age; the second
                   ' person's age text is kept whole.
                   Assert.Equal({"MARTIN", "Pierre", "25", "BERNARD", "Aimee", "20 ans"}, {a.Sujet.Nom, a.Sujet.Prenoms, a.Sujet.Age, a.Sujet2.Nom, a.Sujet2.Prenoms, a.Sujet2.Age})
                   ' The parents field is split at the comma into the father's first names and the
                   ' mother's surname and first names; a leading + becomes † after the first
                   ' names.
                   Assert.Equal({"Jean", "WEBER", "Anne", "Louis†", "SCHMITT", "Marie"}, {a.Pere.Prenoms, a.Mere.Nom, a.Mere.Prenoms, a.Pere2.Prenoms, a.Mere2.Nom, a.Mere2.Prenoms})
                   Assert.Equal("16/brum/05", a.DateRepu)
                   Assert.Equal(New Date(1796, 11, 6), a.Dat)
                   Assert.Equal(New Date(1795, 3, 12), a.NaisDate)
                   Assert.Equal("Metz", a.NaisLieu)
                   Assert.Equal(New Date(1820, 3, 12), TabActes(2).Dat)
                   ' Converting leaves the register marked unmodified.
                   Assert.False(modifFichier)
               End Sub)
        VerifieTMT(tmt)
        ' A date with no month: its day goes to the top of the notes, and nothing else.
        dossier = Programme.Vierge()
        Ui.Run(Sub()
                   Assert.True(TMAO2ZENRAZO(FichierTM(dossier, 0), IO.Path.Combine(dossier, "M57463.tmt"), False))
                   Assert.Equal("le 12", TabActes(2).InfoEv)
               End Sub)
    End Sub

    Private Shared Sub VerifieTMT(tmt As String)
        Dim lignes = IO.File.ReadAllLines(tmt, Text.Encoding.GetEncoding(1252))
        Assert.Equal(4, lignes.Length)
        Assert.StartsWith("06/11/1796" & vbTab & "16/brum/05" & vbTab & "MARTIN" & vbTab & "Pierre", lignes(2))
    End Sub

    <Fact>
    Public Sub LaLigneDeCommandeConvertitSansFenetreEtSArrete()
        Dim dossier = Programme.Vierge()
        Dim tm = FichierTM(dossier), tmt = IO.Path.Combine(dossier, "M57463.tmt"), reglages = IO.Path.Combine(dossier, "reglages")
        ' Lance wraps the whole argument in one pair of quotes, so both paths reach the program as
        ' one argument holding a space.
        Dim lance = Function() Programme.Lance(reglages, tm & " " & tmt)
        ' The first start of the month saves DateMAJ, then asks about the update: it is stopped there.
        Dim premier = lance()
        Dim fin = Now.AddSeconds(30)
        ' The settings land under XDG_DATA_HOME, which Lance points at reglages, so a user.config
        ' there shows DateMAJ was saved.
        While Not (IO.Directory.Exists(reglages) AndAlso IO.Directory.GetFiles(reglages, "user.config", IO.SearchOption.AllDirectories).Any()) And Now < fin
            Threading.Thread.Sleep(200)
        End While
        premier.Kill()
        Dim second = lance()
        ' With DateMAJ saved, the second start has no prompt to stop at and must convert and end
        ' within a minute; one still running is killed.
        Dim fini = second.WaitForExit(60000)
        If Not fini Then second.Kill()
        Assert.True(fini)
        VerifieTMT(tmt)
    End Sub

End Class
