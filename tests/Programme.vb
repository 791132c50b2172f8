''' <summary>
''' The program started once for all the tests, as My.MyApplication starts it: the default Ecran
''' shown on the forms' thread, its Load running Modul.Main. DateMAJ is set due first, so the
''' update prompt shows; the test runner's command line is no .tmt, so Main's syntax message too.
''' </summary>
Friend Module Programme

    Friend Fenetre As Global.ZENRAZO.Ecran
    Friend AuDemarrage As List(Of String)
    Friend ReadOnly Donnees As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Programme).Assembly.Location), "data")

    Friend Sub Demarre()
        If Fenetre IsNot Nothing Then Return
        Ui.Run(Sub()
                   Global.ZENRAZO.My.MySettings.Default.DateMAJ = "0"
                   Global.ZENRAZO.My.MySettings.Default.Save()
                   Fenetre = Global.ZENRAZO.My.MyProject.Forms.Ecran
                   Fenetre.Show()
               End Sub, Bouton(DialogResult.Cancel, "mise à jour"), Bouton(DialogResult.OK, "Erreur de syntaxe"))
        AuDemarrage = New List(Of String)(Vus)
    End Sub

    Friend ReadOnly Property Accueil As Global.ZENRAZO.Accueil
        Get
            Return Global.ZENRAZO.My.MyProject.Forms.Accueil
        End Get
    End Property

    ''' <summary>Closes any register, as the program does before a new one, in a folder of its own.</summary>
    Friend Function Vierge() As String
        Demarre()
        Ui.Run(Sub() Global.ZENRAZO.FichierFermer())
        Dim dossier = IO.Path.Combine(IO.Path.GetTempPath(), "zenrazo-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dossier)
        Return dossier
    End Function

    ''' <summary>Copies a data file into the folder and gives its path.</summary>
    Friend Function Copie(nom As String, dossier As String) As String
        Dim chemin = IO.Path.Combine(dossier, nom)
        IO.File.Copy(IO.Path.Combine(Donnees, nom), chemin)
        Return chemin
    End Function

End Module
