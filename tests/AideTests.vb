''' <summary>Help (F1), the data dictionary and About, handed to the system as the program does.</summary>
Public Class AideTests

    <Fact>
    Public Sub AideEtDictionnaireSontConfiesAuSysteme()
        Dim dossier = Programme.Vierge(), trace = IO.Path.Combine(dossier, "ouverts.txt")
        ' A stand-in for the desktop's xdg-open, first on the PATH, notes what it is given.
        IO.File.WriteAllText(IO.Path.Combine(dossier, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> " & trace & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(dossier, "xdg-open")).WaitForExit()
        Dim chemin = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", dossier & ":" & chemin)
        Try
            Ui.Run(Sub()
                       Programme.Gere("Ecran_KeyDown", Programme.Fenetre, New KeyEventArgs(Keys.F1))
                       Programme.Fenetre.MenuDictionnaireDesDonnees.PerformClick()
                   End Sub)
            Dim fin = Now.AddSeconds(10)
            While (Not IO.File.Exists(trace) OrElse IO.File.ReadAllLines(trace).Length < 2) And Now < fin
                Threading.Thread.Sleep(100)
            End While
        Finally
            Environment.SetEnvironmentVariable("PATH", chemin)
        End Try
        Dim ouverts = IO.File.ReadAllLines(trace)
        Dim dossierProgramme = IO.Path.GetDirectoryName(GetType(Ecran).Assembly.Location)
        Assert.Contains(IO.Path.Combine(dossierProgramme, "ZENRAZO.chm"), ouverts)
        Assert.Contains(IO.Path.Combine(dossierProgramme, "ZENRAZO_Dictionnaire_des_donnees.pdf"), ouverts)
        Assert.True(IO.File.Exists(IO.Path.Combine(dossierProgramme, "ZENRAZO.chm")))
        Ui.Run(Sub() Programme.Fenetre.MenuAPropos.PerformClick(), Ui.Bouton(DialogResult.OK, "A propos..."))
    End Sub

End Class
