''' <summary>
''' Runs the program's forms on one thread of their own, with its message loop, and answers the
''' dialogs that the program opens, in the order the test gives. The dialogs answered are kept in Vus.
''' </summary>
Friend Module Ui

    Friend ReadOnly Vus As New List(Of String)
    Private fil As Threading.Thread
    Private porte As Control
    Private minuteur As Timer
    Private ReadOnly reponses As New List(Of Reponse)
    Private ReadOnly enCours As New List(Of Form)
    Private ReadOnly dialogues As New HashSet(Of Form)
    Private attente As Integer
    Private erreurReponse As Exception

    ''' <summary>An answer: the dialog whose title or text holds Contient, and what to do with it.</summary>
    Friend Class Reponse
        Friend Contient As String
        Friend Action As Action(Of Form)
    End Class

    Private Sub Demarre()
        If fil IsNot Nothing Then Return
        Dim pret As New Threading.ManualResetEvent(False)
        fil = New Threading.Thread(Sub()
                                       porte = New Control()
                                       porte.CreateControl()
                                       Dim h = porte.Handle
                                       minuteur = New Timer With {.Interval = 50}
                                       AddHandler minuteur.Tick, AddressOf Repond
                                       minuteur.Start()
                                       pret.Set()
                                       Application.Run()
                                   End Sub)
        ' Every form is disposed on its thread before the test domain goes, dialogs included, so that
        ' no finalizer reaches for the display afterwards.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() porte.Invoke(Sub()
                                                                               For Each f In Application.OpenForms.Cast(Of Form).Concat(dialogues).ToList() : f.Dispose() : Next
                                                                           End Sub)
        fil.SetApartmentState(Threading.ApartmentState.STA)
        fil.IsBackground = True
        fil.Start()
        pret.WaitOne()
    End Sub

    ''' <summary>Runs the action on the forms' thread; each answer takes one dialog, in order.</summary>
    Friend Sub Run(action As Action, ParamArray answers As Reponse())
        Demarre()
        Dim erreur As Exception = Nothing
        erreurReponse = Nothing
        reponses.Clear()
        reponses.AddRange(answers)
        Vus.Clear()
        porte.Invoke(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             erreur = ex
                         End Try
                     End Sub)
        Dim restent = reponses.Count
        reponses.Clear()
        If erreur Is Nothing Then erreur = erreurReponse
        If erreur IsNot Nothing Then Throw New Exception("Erreur dans le programme : " & erreur.ToString() & vbLf & String.Join(vbLf, Vus), erreur)
        Assert.True(restent = 0, restent & " dialogue(s) attendu(s) et non vus ; vus : " & String.Join(" / ", Vus))
        Assert.DoesNotContain(Vus, Function(v) v.StartsWith("INATTENDU"))
    End Sub

    Private Sub Repond(sender As Object, e As EventArgs)
        Dim dialogue As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible AndAlso Not enCours.Contains(f) Then dialogue = f
        Next
        If dialogue Is Nothing Then attente = 0 : Return
        dialogues.Add(dialogue)
        Dim vu = Texte(dialogue)
        If reponses.Count > 0 AndAlso InStr(vu, reponses(0).Contient) > 0 Then
            Dim r = reponses(0)
            reponses.RemoveAt(0)
            Vus.Add(vu)
            attente = 0
            enCours.Add(dialogue)
            ' Mono does not tick a timer again while its Tick runs: a timer of its own answers the
            ' dialogs that this answer opens.
            Dim imbrique As New Timer With {.Interval = 50}
            AddHandler imbrique.Tick, AddressOf Repond
            imbrique.Start()
            Try
                r.Action(dialogue)
            Catch ex As Exception
                ' The test's own failure is kept for Run, and the dialog is cancelled.
                Vus.Add("ECHEC " & ex.ToString())
                If erreurReponse Is Nothing Then erreurReponse = ex
                dialogue.DialogResult = DialogResult.Cancel
            Finally
                imbrique.Dispose()
                enCours.Remove(dialogue)
            End Try
        Else
            ' A dialog nobody expects is cancelled after two seconds, so no test waits on it.
            attente += 1
            If attente > 40 Then
                Vus.Add("INATTENDU " & vu)
                dialogue.DialogResult = DialogResult.Cancel
                attente = 0
            End If
        End If
    End Sub

    ''' <summary>The title of a dialog and, for a message box, its text.</summary>
    Friend Function Texte(f As Form) As String
        Dim champ = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return f.Text & If(champ Is Nothing, "", " : " & CStr(champ.GetValue(f)))
    End Function

    ''' <summary>Answers a message box with the given button.</summary>
    Friend Function Bouton(resultat As DialogResult, Optional contient As String = "") As Reponse
        Return New Reponse With {.Contient = contient, .Action = Sub(f) f.DialogResult = resultat}
    End Function

    ''' <summary>Answers a file dialog with a path, or cancels it when the path is empty.</summary>
    Friend Function Fichier(chemin As String, Optional contient As String = "fichier") As Reponse
        Return New Reponse With {.Contient = contient, .Action = Sub(f)
                                                                     If Len(chemin) = 0 Then f.DialogResult = DialogResult.Cancel : Return
                                                                     For Each c In Tous(f)
                                                                         If c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then c.Text = chemin
                                                                     Next
                                                                     Tous(f).OfType(Of Button).First(Function(b) b.Text = "Open" Or b.Text = "Save").PerformClick()
                                                                 End Sub}
    End Function

    ''' <summary>Lets the test work on the dialog itself (Accueil, an input box).</summary>
    Friend Function Avec(contient As String, travail As Action(Of Form)) As Reponse
        Return New Reponse With {.Contient = contient, .Action = travail}
    End Function

    Friend Function Tous(c As Control) As IEnumerable(Of Control)
        Dim liste As New List(Of Control)
        For Each enfant As Control In c.Controls
            liste.Add(enfant)
            liste.AddRange(Tous(enfant))
        Next
        Return liste
    End Function

End Module
