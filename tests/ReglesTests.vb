''' <summary>The rules of entry: dates, names and case, file names, age and date coherence.</summary>
Public Class ReglesTests

    <Fact>
    Public Sub LesDatesPartiellesEtRepublicainesSeConvertissent()
        ' A date with an unknown month kept as "??" comes back unchanged through Txt2Date and
        ' DateTexte, and a year alone does too.
        Assert.Equal("15/??/1820", DateTexte(Txt2Date("15/??/1820", "")))
        Assert.Equal("??/05/1821", DateTexte(DateIncomplete("??/05/1821")))
        Assert.Equal("1820", DateTexte(Txt2Date("1820", "")))
        ' Txt2Date appends its message to the shared erreurs text, so that text is emptied first
        ' for the exact comparison below to hold.
        erreurs = ""
        ' An impossible day does not throw: the date returned has year 100, and the second
        ' argument is put into the message.
        Assert.Equal(100, Txt2Date("32/01/1820", "de l'acte 1").Year)
        Assert.Equal("Date de l'acte 1 non valide : 32/01/1820" & vbCrLf, erreurs)
        ' Gere calls a window handler by its name. The OK answer for "Date erronée" is taken by
        ' the second, rejected entry, which leaves the text as it was typed.
        Programme.Nouveau(0, "Metz 57463")
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   ' The assertion shows that this republican entry becomes 19/09/1794 and that
                   ' its label is rewritten as "3/comp/2".
                   e.DateActe.Text = "3/jc/2"
                   Programme.Gere("Date_Leave", e.DateActe)
                   Assert.Equal({"19/09/1794", "3/comp/2"}, {e.DateActe.Text, e.LabelDateRepu.Text})
                   e.DateActe.Text = "5/xx/3"
                   Programme.Gere("Date_Leave", e.DateActe)
                   Assert.Equal("5/xx/3", e.DateActe.Text)
               End Sub, Ui.Bouton(DialogResult.OK, "Date erronée"))
    End Sub

    <Fact>
    Public Sub LesNomsEtLesPrenomsPrennentLeurForme()
        ' With mode 1, each hyphenated part of the name gets a capital initial followed by lower
        ' case.
        Assert.Equal("Jean-Marie Dupont", ChangeCasse("jean-marie DUPONT", 1, 0, ""))
        ' The key code is passed by reference. With "J" already typed, an upper-case A comes back
        ' as lower case.
        Dim touche = AscW("A"c)
        ChangeCasse("J", 1, touche, "J")
        Assert.Equal(AscW("a"c), touche)
        ' The first entry is taken off source up to the comma. Its leading "+" gives "Jean†", and
        ' the rest is split into a surname and given names, which leaves source empty.
        Dim source = "+Jean, MARTIN Anne", nom = "", prenoms = ""
        Assert.Equal("Jean†", CoupeNomPrenoms(source, nom, prenoms, True))
        Assert.Equal({"MARTIN", "Anne", ""}, {nom, prenoms, source})
        ' The expected codes show that the particle "LE" and the "D'" elision add nothing to the
        ' code.
        Assert.Equal({"D153", "R200", "A620", "P100"}, {Phonetique("Dupont"), Phonetique("LE ROUX"), Phonetique("D'ARC"), Phonetique("PFAFF")})
    End Sub

    <Fact>
    Public Sub LeNomDuFichierSuitLesMasques()
        Programme.Demarre()
        Ui.Run(Sub()
                   ' A full path is accepted, and a space or a hyphen may follow the number. Only
                   ' the four-digit name is refused, and it raises the one expected dialog.
                   Assert.True(ValideNomFichier(IO.Path.Combine(IO.Path.GetTempPath(), "N12345-Metz.tmt")))
                   Assert.True(ValideNomFichier("M12345A-12.tmt"))
                   Assert.True(ValideNomFichier("N12345 Metz.tmt"))
                   Assert.False(ValideNomFichier("N1234.tmt"))
               End Sub, Ui.Bouton(DialogResult.OK, "Erreur dans le nom du fichier"))
    End Sub

    <Fact>
    Public Sub LAgeEstCompareAuxDates()
        Programme.Nouveau(1, "Metz 57463")
        Ui.Run(Sub()
                   Dim e = Programme.Fenetre
                   e.DateActe.Text = "10/03/1850"
                   e.DateNais1.Text = "15/06/1820"
                   ' With no age typed, the age is computed from the dates: 15/06/1820 to
                   ' 10/03/1850 gives 29, because the birthday is not yet reached.
                   Assert.True(AgeCoherent(1))
                   Assert.Equal("29", e.LabelAgeCalc1.Text)
                   ' "31 ans" against 29 passes, which shows that the suffix is accepted and that
                   ' the age may differ a little. 40 does not pass.
                   e.Age1.Text = "31 ans"
                   Assert.True(AgeCoherent(1))
                   e.Age1.Text = "40"
                   Assert.False(AgeCoherent(1))
                   e.Age1.Text = ""
                   ' A birth year later than the act is incoherent even with no age. Leaving the
                   ' age field then raises the "Incohérence de dates" dialog.
                   e.DateNais1.Text = "1840"
                   Assert.False(AgeCoherent(1))
                   Programme.Gere("Age_Leave", e.Age1)
               End Sub, Ui.Bouton(DialogResult.OK, "Incohérence de dates"))
    End Sub

End Class
