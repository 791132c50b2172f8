''' <summary>
''' Runs the program's forms on one thread of their own, with its message loop, and answers the
''' dialogs that a job opens, in the order the test gives. Every dialog seen is kept in Vus.
''' </summary>
Friend Module Ui

    Friend ReadOnly Vus As New List(Of String)
    Private fil As Threading.Thread
    Private porte As Control
    Private minuteur As Timer
    Private ReadOnly reponses As New Queue(Of Func(Of Form, Boolean))
    Private attente As Integer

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
        ' The forms are disposed on their thread before the test domain goes, so that no finalizer
        ' reaches for the display afterwards.
        AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() porte.Invoke(Sub()
                                                                               For Each f In Application.OpenForms.Cast(Of Form).ToList() : f.Dispose() : Next
                                                                               porte.Dispose()
                                                                           End Sub)
        fil.SetApartmentState(Threading.ApartmentState.STA)
        fil.IsBackground = True
        fil.Start()
        pret.WaitOne()
    End Sub

    ''' <summary>Runs the action on the forms' thread; each answer takes one modal dialog.</summary>
    Friend Sub Run(action As Action, ParamArray answers As Func(Of Form, Boolean)())
        Demarre()
        Dim erreur As Exception = Nothing
        SyncLock reponses
            reponses.Clear()
            For Each r In answers : reponses.Enqueue(r) : Next
        End SyncLock
        Vus.Clear()
        porte.Invoke(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             erreur = ex
                         End Try
                     End Sub)
        Dim restent As Integer
        SyncLock reponses
            restent = reponses.Count
            reponses.Clear()
        End SyncLock
        If erreur IsNot Nothing Then Throw New Exception("Erreur dans le programme : " & erreur.ToString() & vbLf & String.Join(vbLf, Vus), erreur)
        Assert.True(restent = 0, restent & " dialogue(s) attendu(s) et non vus ; vus : " & String.Join(" / ", Vus))
    End Sub

    ''' <summary>Reads a value on the forms' thread.</summary>
    Friend Function Lit(Of T)(f As Func(Of T)) As T
        Demarre()
        Return CType(porte.Invoke(f), T)
    End Function

    Private Sub Repond(sender As Object, e As EventArgs)
        Dim dialogue As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible Then dialogue = f
        Next
        If dialogue Is Nothing Then attente = 0 : Return
        Dim r As Func(Of Form, Boolean) = Nothing
        SyncLock reponses
            If reponses.Count > 0 Then r = reponses.Peek()
        End SyncLock
        Dim vu = Texte(dialogue)
        minuteur.Stop()
        Try
            If r IsNot Nothing AndAlso r(dialogue) Then
                Vus.Add(vu)
                attente = 0
                SyncLock reponses
                    reponses.Dequeue()
                End SyncLock
            Else
                ' A dialog nobody expects is cancelled after two seconds, so no test waits on it.
                attente += 1
                If attente > 40 Then
                    Vus.Add("INATTENDU " & vu)
                    dialogue.DialogResult = DialogResult.Cancel
                    attente = 0
                End If
            End If
        Finally
            minuteur.Start()
        End Try
    End Sub

    ''' <summary>The title of a dialog and, for a message box, its text.</summary>
    Friend Function Texte(f As Form) As String
        Dim champ = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return f.Text & If(champ Is Nothing, "", " : " & CStr(champ.GetValue(f)))
    End Function

    ''' <summary>Answers a message box with the given button.</summary>
    Friend Function Bouton(resultat As DialogResult, Optional contient As String = "") As Func(Of Form, Boolean)
        Return Function(f)
                   If InStr(Texte(f), contient) = 0 Then Return False
                   f.DialogResult = resultat
                   Return True
               End Function
    End Function

    ''' <summary>Answers a file dialog with a path, or cancels it when the path is empty.</summary>
    Friend Function Fichier(chemin As String) As Func(Of Form, Boolean)
        Return Function(f)
                   Dim nom As Control = Nothing, ok As Button = Nothing
                   For Each c In Tous(f)
                       If c.GetType() Is GetType(ComboBox) AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown Then nom = c
                       If TypeOf c Is Button AndAlso (c.Text.Contains("Open") Or c.Text.Contains("Save") Or c.Text.Contains("Ouvrir") Or c.Text.Contains("Enregistrer")) Then ok = CType(c, Button)
                   Next
                   If Len(chemin) = 0 Then
                       f.DialogResult = DialogResult.Cancel
                   Else
                       nom.Text = chemin
                       ok.PerformClick()
                   End If
                   Return True
               End Function
    End Function

    ''' <summary>Lets the test work on the dialog itself (Accueil, an input box).</summary>
    Friend Function Avec(travail As Action(Of Form)) As Func(Of Form, Boolean)
        Return Function(f)
                   travail(f)
                   Return True
               End Function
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
