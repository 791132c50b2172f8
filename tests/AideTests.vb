''' <summary>Help (F1), the data dictionary and About, handed to the system as the program does.</summary>
Public Class AideTests

    <Fact>
    Public Sub AideEtDictionnaireSontConfiesAuSysteme()
        Programme.Vierge()
        Dim trace = IO.Path.Combine(Programme.Ouverts, "ouverts.txt"), avant = If(IO.File.Exists(trace), IO.File.ReadAllLines(trace).Length, 0)
        Ui.Run(Sub()
                   Programme.Gere("Ecran_KeyDown", Programme.Fenetre, New KeyEventArgs(Keys.F1))
                   Programme.Fenetre.MenuDictionnaireDesDonnees.PerformClick()
               End Sub)
        Dim fin = Now.AddSeconds(10)
        While (Not IO.File.Exists(trace) OrElse IO.File.ReadAllLines(trace).Length < avant + 2) And Now < fin
            Threading.Thread.Sleep(100)
        End While
        Dim dossier = IO.Path.GetDirectoryName(GetType(Ecran).Assembly.Location)
        Dim ouverts = IO.File.ReadAllLines(trace).Skip(avant)
        ' The two opens may land in either order; sorting by length puts the shorter .chm path
        ' before the .pdf one in the same folder.
        Assert.Equal({IO.Path.Combine(dossier, "ZENRAZO.chm"), IO.Path.Combine(dossier, "ZENRAZO_Dictionnaire_des_donnees.pdf")}, ouverts.OrderBy(Function(o) o.Length))
        Assert.All(ouverts, Sub(o) Assert.True(IO.File.Exists(o)))
        Ui.Run(Sub() Programme.Fenetre.MenuAPropos.PerformClick(), Ui.Bouton(DialogResult.OK, "A propos..."))
    End Sub

End Class
