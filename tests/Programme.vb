''' <summary>
''' The program started once for all the tests, as My.MyApplication starts it: the default Ecran
''' shown on the forms' thread, its Load running Modul.Main. DateMAJ is set due first, so the
''' update prompt shows; the test runner's command line is no .tmt, so Main's syntax message too.
''' </summary>
Friend Module Programme

    Friend Fenetre As Global.ZENRAZO.Ecran
    Friend Accueil As Global.ZENRAZO.Accueil

    ''' <summary>The list window, as the program's default instance (on the forms' thread).</summary>
    Friend ReadOnly Property Liste As ListActes
        Get
            Return Global.ZENRAZO.My.MyProject.Forms.ListActes
        End Get
    End Property
    Friend AuDemarrage As List(Of String)
    Friend ReadOnly Donnees As String = IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Programme).Assembly.Location), "data")

    ''' <summary>What the program handed to the desktop's opener, one path a line.</summary>
    Friend ReadOnly Ouverts As String = IO.Path.Combine(IO.Path.GetTempPath(), "zenrazo-ouverts-" & Guid.NewGuid().ToString("N"))

    Friend Sub Demarre()
        If Fenetre IsNot Nothing Then Return
        ' A stand-in for the desktop's xdg-open, first on the PATH, notes the files it is given.
        IO.Directory.CreateDirectory(Ouverts)
        IO.File.WriteAllText(IO.Path.Combine(Ouverts, "xdg-open"), "#!/bin/sh" & vbLf & "echo ""$1"" >> " & Ouverts & "/ouverts.txt" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & IO.Path.Combine(Ouverts, "xdg-open")).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", Ouverts & ":" & Environment.GetEnvironmentVariable("PATH"))
        Ui.Run(Sub()
                   Global.ZENRAZO.My.MySettings.Default.DateMAJ = "0"
                   Global.ZENRAZO.My.MySettings.Default.Save()
                   Fenetre = Global.ZENRAZO.My.MyProject.Forms.Ecran
                   Fenetre.Show()
                   ' The window opens maximized; with no window manager under Xvfb, the test gives it the screen.
                   Fenetre.Bounds = Screen.PrimaryScreen.WorkingArea
                   Accueil = Global.ZENRAZO.My.MyProject.Forms.Accueil
               End Sub, Bouton(DialogResult.Cancel, "mise à jour"), Bouton(DialogResult.OK, "Erreur de syntaxe"))
        AuDemarrage = New List(Of String)(Vus)
    End Sub

    ''' <summary>
    ''' Closes any register, as the program does before a new one, in a folder of its own made the
    ''' current one: Nouveau names the new register there, as for a user working in that folder.
    ''' </summary>
    Friend Function Vierge() As String
        Demarre()
        Ui.Run(Sub() Global.ZENRAZO.FichierFermer())
        Dim dossier = IO.Path.Combine(IO.Path.GetTempPath(), "zenrazo-" & Guid.NewGuid().ToString("N"))
        ' Mono's Dir lists no "." entry, so Dossier would take an empty current folder for a missing
        ' one; a user's working folder is not empty, and this one holds a folder of its own.
        IO.Directory.CreateDirectory(IO.Path.Combine(dossier, "archives"))
        IO.Directory.SetCurrentDirectory(dossier)
        Return dossier
    End Function

    ''' <summary>Copies a data file into the folder and gives its path.</summary>
    Friend Function Copie(nom As String, dossier As String) As String
        Dim chemin = IO.Path.Combine(dossier, nom)
        IO.File.Copy(IO.Path.Combine(Donnees, nom), chemin)
        Return chemin
    End Function

    ''' <summary>Calls one of Ecran's event handlers by name, as its event does.</summary>
    Friend Sub Gere(nom As String, sender As Object, Optional e As EventArgs = Nothing)
        GetType(Global.ZENRAZO.Ecran).GetMethod(nom, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Fenetre, {sender, If(e, EventArgs.Empty)})
    End Sub

    ''' <summary>Types the text key by key through the field's KeyPress handler, then leaves it.</summary>
    Friend Sub Tape(champ As Control, texte As String, touche As String, Optional sortie As String = Nothing)
        For Each c In texte
            Dim e As New KeyPressEventArgs(c)
            Gere(touche, champ, e)
            If e.KeyChar <> vbNullChar Then champ.Text &= e.KeyChar
            If TypeOf champ Is ComboBox Then CType(champ, ComboBox).SelectionStart = champ.Text.Length
        Next
        If sortie IsNot Nothing Then Gere(sortie, champ)
    End Sub

    ''' <summary>A new register through Nouveau and the Accueil dialog; gives a folder for its files.</summary>
    Friend Function Nouveau(type As Integer, commune As String) As String
        Dim dossier = Vierge()
        Ui.Run(Sub() Fenetre.MenuNouveau.PerformClick(), Ui.Avec("Informations", Sub(f)
                                                                                   Accueil.TypeActe.SelectedIndex = type
                                                                                   Accueil.Commune.SelectedItem = commune
                                                                                   Accueil.BoutonOK.PerformClick()
                                                                               End Sub))
        Return dossier
    End Function

    ''' <summary>Opens a copy of a data file as Main does for the command line; gives its path.</summary>
    Friend Function Ouvre(nom As String) As String
        Return Rouvre(Copie(nom, Vierge()))
    End Function

    ''' <summary>Closes any register and opens the file as Main does for the command line.</summary>
    Friend Function Rouvre(chemin As String) As String
        Ui.Run(Sub()
                   FichierFermer()
                   nomFichier2 = chemin
                   Fenetre.MenuOuvrir_Click(Fenetre.MenuOuvrir, EventArgs.Empty)
               End Sub, Ui.Bouton(DialogResult.OK, "Informations"))
        Return chemin
    End Function

    ''' <summary>Starts the program as a process of its own, its settings in the folder given.</summary>
    Friend Function Lance(reglages As String, Optional argument As String = "") As Diagnostics.Process
        Dim p As New ProcessStartInfo("mono", """" & GetType(Global.ZENRAZO.Ecran).Assembly.Location & """" & If(argument = "", "", " """ & argument & """")) With {.UseShellExecute = False}
        p.EnvironmentVariables("XDG_DATA_HOME") = reglages
        Return Diagnostics.Process.Start(p)
    End Function

End Module
