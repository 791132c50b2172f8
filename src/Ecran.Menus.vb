Option Compare Text
Option Explicit On
Option Strict On

Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Partial Friend Class Ecran
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Merging calls MenuOuvrir_Click with MenuFusion as sender. That call always asks for the file
    ''' and appends its acts after those already in TabActes instead of replacing them.
    ''' </summary>
    Friend Sub MenuFusion_Click(sender As Object, e As EventArgs) Handles MenuFusion.Click
        MenuOuvrir_Click(MenuFusion, New EventArgs)
        ' MenuOuvrir_Click resets modifFichier only when it replaces the register, so the appended
        ' acts are flagged here as unsaved; Tempo_Tick and the save condition of MenuEnreg_Click
        ' both depend on this flag.
        modifFichier = True
        EnregistrerActe()
    End Sub

    ''' <summary>
    ''' Saves TabActes to nomFichier2, asking for a name when needed: TMT gives one tab-separated
    ''' line per act, ZENRAZO a binary image of the whole list. A save from the menu, or of a
    ''' modified register, first needs EnregistrerActe to succeed. A call with Tempo as sender and
    ''' tempoEcoule set saves without calling EnregistrerActe, and so does a call from MenuOuvrir.
    ''' </summary>
    Friend Sub MenuEnreg_Click(sender As Object, e As EventArgs) Handles MenuEnreg.Click
        ' From MenuOuvrir (TMAO2ZENRAZO), the converted register is saved to the target already set.
        If (sender Is Tempo And tempoEcoule) OrElse sender Is MenuOuvrir OrElse ((modifFichier Or sender Is MenuEnreg) AndAlso EnregistrerActe()) Then
            ' The dialog opens when no target is known, or when a new register's default name
            ' already exists on disk, so that file is not overwritten unasked. The suggested name
            ' is what follows the last backslash; the backslash put in front makes a bare name
            ' work too: M12.tmt becomes \M12.tmt, InStrRev gives 1 and Mid returns M12.tmt.
            If Len(nomFichier2) = 0 Or (nouveauFichier And sender IsNot MenuOuvrir And Len(Dir(nomFichier, FileAttribute.Normal)) > 0) Then
                nomFichier2 = GetFileName("Enregistrer le fichier...", "Fichier texte tabulé (*.tmt)|*.tmt", Dossier(nomFichier), Mid(antislash & nomFichier, InStrRev(antislash & nomFichier, antislash, , CompareMethod.Text) + 1), New SaveFileDialog)
            End If

            ' An empty name after the dialog ends the save without writing anything.
            If Len(nomFichier2) > 0 Then
                ' ValideNomFichier must accept the name, otherwise nothing is written and every
                ' flag stays as it is.
                If ValideNomFichier(nomFichier2) Then
                    Cursor = Cursors.WaitCursor
                    ' Called with MenuEnreg as sender, MenuInfos_Click fills the Accueil fields
                    ' from the header act but neither reinserts that act into TabActes nor shows
                    ' Accueil.
                    MenuInfos_Click(MenuEnreg, e)
                    If File.Exists(nomFichier2) Then
                        ' Two generations are kept before overwriting: an existing _bak copy moves
                        ' to _bak2 and the current file becomes _bak. The suffix goes before the
                        ' last four characters, taken as the extension: C:\r\M12.tmt gives
                        ' C:\r\M12_bak.tmt and C:\r\M12_bak2.tmt. nomFichier and ligne are
                        ' borrowed to hold these names.
                        nomFichier = Strings.Left(nomFichier2, Len(nomFichier2) - 4) & "_bak" & Strings.Right(nomFichier2, 4)
                        ligne = Strings.Left(nomFichier, Len(nomFichier) - 4) & "2" & Strings.Right(nomFichier, 4)
                        Try
                            If Len(Dir(nomFichier, FileAttribute.Normal)) > 0 Then
                                ' File.Delete raises no error when no _bak2 exists yet; the old
                                ' one must go first because File.Copy fails on an existing target.
                                File.Delete(ligne)
                                File.Copy(nomFichier, ligne)
                                File.Delete(nomFichier)
                            End If
                            File.Copy(nomFichier2, nomFichier)
                        Catch ex As Exception
                            ' A failed backup is reported but does not stop the save below.
                            MessageBox.Show("Une erreur système est survenue pendant l'archivage de la version précédente du fichier." & vbCrLf & vbCrLf & ex.Message, "Erreur système", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        End Try
                        ' Saving under a backup's name is turned back: every _bak, in any case, is
                        ' removed from the name and InputBox offers the result for correction; its
                        ' answer becomes the target.
                        If InStr(nomFichier2, "_bak", CompareMethod.Text) > 0 Then
                            nomFichier2 = Replace(nomFichier2, "_bak", texteVide, , -1, CompareMethod.Text)
                            nomFichier2 = InputBox("Vous voulez enregistrer un fichier de sauvegarde (contenant _bak), veuillez corriger le nom du fichier :", "Sauvegarde", nomFichier2)
                        End If
                    End If
                    Try
                        ' The format is chosen by the text after the target's last point,
                        ' uppercased: M12.tmt gives TMT and M12.zenrazo gives ZENRAZO; any other
                        ' extension matches no case and writes no file.
                        Select Case UCase(Mid(nomFichier2, InStrRev(nomFichier2, point) + 1))
                            Case "TMT"
                                ' False overwrites any existing file; MenuOuvrir_Click and
                                ' MenuEnvoi_Click read the file back with the same system default
                                ' encoding.
                                Dim ObjStreamWriter As StreamWriter = New StreamWriter(nomFichier2, False, System.Text.Encoding.Default)
                                ' The first line holds the column names, tab-separated once the
                                ' pipes are replaced, and MenuOuvrir_Click skips it. Kind 3 (typ)
                                ' adds six Veuvage3 columns, giving 100 columns instead of 94.
                                ObjStreamWriter.WriteLine(Replace("!Date|Date répu|Nom|Prénoms|Lieu origine|Date naissance|Sexe|Age|Profession|(Veuvage, à répartir)|Notes|Père prénoms|Mère nom|Mère prénoms|Nom2|Prénoms2|Lieu origine2|Date naissance2|Age2|Profession2|(Veuvage2, à répartir)|Notes2|Père prénoms2|Mère nom2|Mère prénoms2|Témoin1 nom|Prénoms|Age|Profession|Notes|Témoin2 nom|Prénoms|Age|Profession|Notes|Témoin3 nom|Prénoms|Age|Profession|Notes|Témoin4 nom|Prénoms|Age|Profession|Notes|Note relevé|DateCréé|DateModif|Lieu|Lieu-dit, paroisse|Source|Clé unique|Date naiss répu|Date naiss répu2|Conjoint décédé|Sexe conjoint|Père nom|Père décédé|Père âge|Père profession|Père date décès|Père lieu décès|Père note|Mère décédée|Mère âge|Mère profession|Mère date décès|Mère lieu décès|Mère note|Père2 nom|Père2 décédé|Père2 âge|Père2 profession|Père2 date décès|Père2 lieu décès|Père2 note|Mère2 décédée|Mère2 âge|Mère2 profession|Mère2 date décès|Mère2 lieu décès|Mère2 note|Veuvage Nom|Veuvage prénoms|Veuvage profession|Veuvage date décès|Veuvage lieu décès|Veuvage Notes|Veuvage2 Nom|Veuvage2 prénoms|Veuvage2 profession|Veuvage2 date décès|Veuvage2 lieu décès|Veuvage2 notes" & CStr(IIf(typ = 3, "|Veuvage3 Nom|Veuvage3 prénoms|Veuvage3 profession|Veuvage3 date décès|Veuvage3 lieu décès|Veuvage3 notes", "")), "|", vbTab, , , CompareMethod.Text))
                                ' The second line holds the header notes from TabActes(0), passed
                                ' through NewLineToPipe, then 47 tabs, so the program version
                                ' falls in column 47; MenuOuvrir_Click keeps only column 0.
                                ObjStreamWriter.WriteLine(NewLineToPipe(TabActes(0).InfoEv) & StrDup(47, vbTab) & Application.ProductVersion)
                                ' Index 0 is the header act, so the acts run from 1 to Count - 1,
                                ' each written as one line in the column order above.
                                boucle = 1
                                Dim a As ActeType
                                While boucle < TabActes.Count
                                    a = TabActes(boucle)
                                    ' The empty field after each subject's profession fills the
                                    ' '(Veuvage, à répartir)' columns 9 and 20, which
                                    ' MenuOuvrir_Click skips. A creation or modification date with
                                    ' a year of 1899 or less is written empty, so an unset Date
                                    ' (year 1) leaves its column blank. Feu flags become oui or an
                                    ' empty field. The Veuvage3 part starts with its own tab so
                                    ' its six fields line up with the extra header columns.
                                    ObjStreamWriter.WriteLine(DateTexte(a.Dat, False) & vbTab &
                                      a.DateRepu & vbTab &
                                      a.Sujet.Nom & vbTab &
                                      a.Sujet.Prenoms & vbTab &
                                      a.NaisLieu & vbTab &
                                      DateTexte(a.NaisDate, False) & vbTab &
                                      a.Sexe & vbTab &
                                      a.Sujet.Age & vbTab &
                                      a.Sujet.Profession & vbTab &
                                      vbTab &
                                      NewLineToPipe(a.Sujet.Info) & vbTab &
                                      a.Pere.Prenoms & vbTab &
                                      a.Mere.Nom & vbTab &
                                      a.Mere.Prenoms & vbTab &
                                      a.Sujet2.Nom & vbTab &
                                      a.Sujet2.Prenoms & vbTab &
                                      a.NaisLieu2 & vbTab &
                                      DateTexte(a.NaisDate2, False) & vbTab &
                                      a.Sujet2.Age & vbTab &
                                      a.Sujet2.Profession & vbTab &
                                      vbTab &
                                      NewLineToPipe(a.Sujet2.Info) & vbTab &
                                      a.Pere2.Prenoms & vbTab &
                                      a.Mere2.Nom & vbTab &
                                      a.Mere2.Prenoms & vbTab &
                                      a.Temoin1.Nom & vbTab &
                                      a.Temoin1.Prenoms & vbTab &
                                      a.Temoin1.Age & vbTab &
                                      a.Temoin1.Profession & vbTab &
                                      a.Temoin1.Info & vbTab &
                                      a.Temoin2.Nom & vbTab &
                                      a.Temoin2.Prenoms & vbTab &
                                      a.Temoin2.Age & vbTab &
                                      a.Temoin2.Profession & vbTab &
                                      a.Temoin2.Info & vbTab &
                                      a.Temoin3.Nom & vbTab &
                                      a.Temoin3.Prenoms & vbTab &
                                      a.Temoin3.Age & vbTab &
                                      a.Temoin3.Profession & vbTab &
                                      a.Temoin3.Info & vbTab &
                                      a.Temoin4.Nom & vbTab &
                                      a.Temoin4.Prenoms & vbTab &
                                      a.Temoin4.Age & vbTab &
                                      a.Temoin4.Profession & vbTab &
                                      a.Temoin4.Info & vbTab &
                                      NewLineToPipe(a.InfoEv) & vbTab &
                                      CStr(IIf(a.DateCree.Year > 1899, DateTexte(a.DateCree, False), texteVide)) & vbTab &
                                      CStr(IIf(a.DateModif.Year > 1899, DateTexte(a.DateModif, False), texteVide)) & vbTab &
                                      a.Lieu & vbTab &
                                      a.SousLieu & vbTab &
                                      a.Source & vbTab &
                                      a.CleUnique & vbTab &
                                      a.NaisDateRepu & vbTab &
                                      a.NaisDateRepu2 & vbTab &
                                      CStr(IIf(a.Sujet2.Feu, "oui", texteVide)) & vbTab &
                                      a.Sexe2 & vbTab &
                                      a.Pere.Nom & vbTab &
                                      CStr(IIf(a.Pere.Feu, "oui", texteVide)) & vbTab &
                                      a.Pere.Age & vbTab &
                                      a.Pere.Profession & vbTab &
                                      a.Pere.DateDeces & vbTab &
                                      a.Pere.LieuDeces & vbTab &
                                      NewLineToPipe(a.Pere.Info) & vbTab &
                                      CStr(IIf(a.Mere.Feu, "oui", texteVide)) & vbTab &
                                      a.Mere.Age & vbTab &
                                      a.Mere.Profession & vbTab &
                                      a.Mere.DateDeces & vbTab &
                                      a.Mere.LieuDeces & vbTab &
                                      NewLineToPipe(a.Mere.Info) & vbTab &
                                      a.Pere2.Nom & vbTab &
                                      CStr(IIf(a.Pere2.Feu, "oui", texteVide)) & vbTab &
                                      a.Pere2.Age & vbTab &
                                      a.Pere2.Profession & vbTab &
                                      a.Pere2.DateDeces & vbTab &
                                      a.Pere2.LieuDeces & vbTab &
                                      NewLineToPipe(a.Pere2.Info) & vbTab &
                                      CStr(IIf(a.Mere2.Feu, "oui", texteVide)) & vbTab &
                                      a.Mere2.Age & vbTab &
                                      a.Mere2.Profession & vbTab &
                                      a.Mere2.DateDeces & vbTab &
                                      a.Mere2.LieuDeces & vbTab &
                                      NewLineToPipe(a.Mere2.Info) & vbTab &
                                      a.Veuvage1.Nom & vbTab &
                                      a.Veuvage1.Prenoms & vbTab &
                                      a.Veuvage1.Profession & vbTab &
                                      a.Veuvage1.DateDeces & vbTab &
                                      a.Veuvage1.LieuDeces & vbTab &
                                      NewLineToPipe(a.Veuvage1.Info) & vbTab &
                                      a.Veuvage2.Nom & vbTab &
                                      a.Veuvage2.Prenoms & vbTab &
                                      a.Veuvage2.Profession & vbTab &
                                      a.Veuvage2.DateDeces & vbTab &
                                      a.Veuvage2.LieuDeces & vbTab &
                                      NewLineToPipe(a.Veuvage2.Info) &
                                      CStr(IIf(typ = 3, vbTab & a.Veuvage3.Nom & vbTab &
                                      a.Veuvage3.Prenoms & vbTab &
                                      a.Veuvage3.Profession & vbTab &
                                      a.Veuvage3.DateDeces & vbTab &
                                      a.Veuvage3.LieuDeces & vbTab &
                                      NewLineToPipe(a.Veuvage3.Info), ""))
                                                    )
                                    boucle += 1
                                End While
                                ' Close flushes the buffered lines to disk.
                                ObjStreamWriter.Close()

                            Case "ZENRAZO"
                                ' The binary format stores the whole TabActes, header act
                                ' included, as one object graph; FileMode.Create replaces any
                                ' existing file.
                                Dim binFormat As BinaryFormatter = New BinaryFormatter
                                Dim fSwap As New FileStream(nomFichier2, FileMode.Create)
                                binFormat.Serialize(fSwap, TabActes)
                                fSwap.Close()

                        End Select
                        Application.DoEvents()

                        ' This point is reached only when writing raised no exception, so a failed
                        ' save leaves modifFichier set, and MenuEnvoi_Click checks that flag
                        ' before mailing.
                        modifFichier = False
                        ' nomFichier held the backup's name above: the register goes by the file saved.
                        nomFichier = nomFichier2
                        ' Merging becomes available once the register has been saved to a file.
                        MenuFusion.Enabled = True
                        ' A save made with MenuOuvrir as sender leaves the window title unchanged.
                        If sender IsNot MenuOuvrir Then AppTitleUpdate(nomFichier2, "enregistré")

                    Catch ex As Exception
                        ' An IOException with Err.Number 57 gets the message for a file locked by
                        ' another program; any other error shows its own text.
                        If TypeOf (ex) Is IOException And Err.Number = 57 Then
                            MessageBox.Show("Le fichier " & nomFichier2 & " à enregistrer est déjà ouvert et verrouillé par un autre logiciel. Veuillez d'abord le fermer puis revenir ici pour l'enregistrer.", "Erreur système", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        Else
                            MessageBox.Show("Une erreur système est survenue pendant l'enregistrement du fichier." & vbCrLf & vbCrLf & ex.Message, "Erreur système", MessageBoxButtons.OK, MessageBoxIcon.Stop)
                        End If
                    End Try
                    Cursor = Cursors.Default
                    ' nouveauFichier is cleared even after an error, so later saves of this
                    ' register write straight to nomFichier2 without the dialog.
                    nouveauFichier = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Flips the marker in the first character of the item's text between optionMenuActive and
    ''' optionMenuInactive and keeps the rest of the text; a text starting with neither marker is
    ''' left as it is.
    ''' </summary>
    Private Sub MenuOptionToggle_Click(sender As Object, e As EventArgs) Handles MenuEnregAuto.Click, MenuImprTablEp.Click
        Dim s As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        If Mid(s.Text, 1, 1) = optionMenuActive Then
            s.Text = optionMenuInactive & Mid(s.Text, 2)
        ElseIf Mid(s.Text, 1, 1) = optionMenuInactive Then
            s.Text = optionMenuActive & Mid(s.Text, 2)
        End If
        ' The autosave timer follows the new state of MenuEnregAuto as EnregAutoEnabled reports
        ' it.
        If s Is MenuEnregAuto Then Tempo.Enabled = EnregAutoEnabled()
    End Sub

    ''' <summary>
    ''' The tick saves nothing itself. It only raises tempoEcoule while there are unsaved changes,
    ''' for MenuEnreg_Click, which saves without calling EnregistrerActe when sender is Tempo and
    ''' this flag is set.
    ''' </summary>
    Private Sub Tempo_Tick(sender As Object, e As EventArgs) Handles Tempo.Tick
        If modifFichier Then tempoEcoule = True
    End Sub

    ''' <summary>
    ''' Saves the register as a .tmt file, then writes a MIME message with that file inline in it.
    ''' The message is written beside the file under the same name plus .eml and handed to
    ''' LanceFichier.
    ''' </summary>
    Private Sub MenuEnvoi_Click(sender As Object, e As EventArgs) Handles MenuEnvoi.Click
        If EnregistrerActe() Then
            ' Without a target, the name is built from nomFichier by replacing its last three
            ' characters with TMT, so C:\r\M12.tmt gives C:\r\M12.TMT; the extension test in
            ' MenuEnreg_Click ignores case.
            If Len(nomFichier2) = 0 Then nomFichier2 = Strings.Left(nomFichier, Len(nomFichier) - 3) & "TMT"
            ' With MenuEnreg as sender the save runs even when nothing changed, once
            ' EnregistrerActe has succeeded.
            MenuEnreg_Click(MenuEnreg, New EventArgs)
            ' A save that failed or was cancelled leaves the register modified or its file missing.
            If modifFichier Or Not File.Exists(nomFichier2) Then Exit Sub

            texteFichier = texteVide
            texteFichier += "MIME-Version: 1.0" & vbCrLf
            texteFichier += "Subject: Fichier de saisie ZENRAZO" & vbCrLf
            texteFichier += "Content-Type: multipart/mixed;" & vbCrLf
            ' Randomize seeds Rnd from the system timer. Each of twelve rounds appends texteZero
            ' and a random value formatted with texteZero, which gives each message its own
            ' boundary that the attached text is unlikely to contain.
            Randomize()
            ligne = "------------"
            boucle = 1
            Do
                ligne = ligne & texteZero & Format(Rnd() * 9, texteZero)
                boucle += 1
            Loop While boucle < 13
            ' The boundary parameter continues the Content-Type header on an indented line; the
            ' text/plain greeting part comes first, then the file part.
            texteFichier += " boundary=""" & ligne & """" & vbCrLf & vbCrLf
            texteFichier += "This is a multi-part message in MIME format." & vbCrLf
            texteFichier += "--" & ligne & vbCrLf
            texteFichier += "Content-Type: text/plain; charset=ISO-8859-15; format=flowed" & vbCrLf
            texteFichier += "Content-Transfer-Encoding: 7bit" & vbCrLf & vbCrLf
            texteFichier += "Bonjour," & vbCrLf
            texteFichier += "veuillez trouver ci-joint un fichier saisi avec le logiciel ZENRAZO." & vbCrLf
            texteFichier += "cordialement," & vbCrLf & vbCrLf
            texteFichier += "--" & ligne & vbCrLf
            texteFichier += "Content-Type: text/plain;" & vbCrLf
            ' After a successful save nomFichier equals nomFichier2, so the attachment takes the
            ' saved file's name, the part of its path after the last backslash.
            texteFichier += " name=""" & Mid(nomFichier, InStrRev(nomFichier, antislash, , CompareMethod.Text) + 1) & """" & vbCrLf
            texteFichier += "Content-Transfer-Encoding: 8bit" & vbCrLf
            texteFichier += "Content-Disposition: inline;" & vbCrLf
            texteFichier += " filename=""" & Mid(nomFichier, InStrRev(nomFichier, antislash, , CompareMethod.Text) + 1) & """" & vbCrLf & vbCrLf

            ' The saved file is read whole with the default encoding it was written with and
            ' pasted unchanged under the 8bit transfer encoding.
            Dim ObjStreamReader As StreamReader = New StreamReader(nomFichier2, System.Text.Encoding.Default)
            texteFichier += ObjStreamReader.ReadToEnd() & vbCrLf
            ObjStreamReader.Close()

            ' The boundary followed by -- closes the multipart body.
            texteFichier += "--" & ligne & "--" & vbCrLf & vbCrLf

            ' The message sits next to the file: C:\r\M12.TMT becomes C:\r\M12.TMT.eml.
            nomFichier2 = nomFichier2 & ".eml"

            Dim ObjStreamWriter As StreamWriter = New StreamWriter(nomFichier2, False, System.Text.Encoding.Default)
            ObjStreamWriter.Write(texteFichier)
            ObjStreamWriter.Close()
            texteFichier = texteVide

            LanceFichier(nomFichier2, texteVide, True, True)

            ' nomFichier2 now holds the .eml path; clearing it makes the next MenuEnreg_Click ask
            ' for a name rather than target the message.
            nomFichier2 = texteVide
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the header act TabActes(0), which keeps register-wide data in act fields. Annee
    ''' holds the act count and Dat today's date; NaisDate and NaisDate2 hold the first of January
    ''' of the earliest and latest act years. NomTri holds the sort and print settings. Unless the
    ''' caller is MenuEnreg, the refreshed header replaces index 0 and Accueil is shown modally.
    ''' </summary>
    Private Sub MenuInfos_Click(sender As Object, e As EventArgs) Handles MenuInfos.Click
        Dim a As ActeType = New ActeType, an1 As Integer, an2 As Integer, i As Integer
        ' Called from MenuOuvrir, MenuEnreg or its own menu item, the method always runs; from any
        ' other sender it runs only when the register is modified and the form's act can be
        ' stored.
        If sender Is MenuOuvrir Or sender Is MenuEnreg Or sender Is MenuInfos OrElse (modifFichier AndAlso EnregistrerActe()) Then
            a = TabActes(0)
            a.Annee = CType(TabActes.Count - 1, Short)
            a.Dat = Today
            ' Both bounds start from the last entry, which is the header itself when there is no
            ' act. Acts of 1792, 1788 and 1801 give an1 1788 and an2 1801, so NaisDate becomes 1
            ' January 1788 and NaisDate2 1 January 1801.
            an1 = TabActes(TabActes.Count - 1).Annee
            an2 = TabActes(TabActes.Count - 1).Annee
            i = 1
            While i < TabActes.Count
                If TabActes(i).Annee < an1 Then
                    an1 = TabActes(i).Annee
                End If
                If TabActes(i).Annee > an2 Then
                    an2 = TabActes(i).Annee
                End If
                i += 1
            End While
            a.NaisDate = DateSerial(an1, 1, 1)
            a.NaisDate2 = DateSerial(an2, 1, 1)
            ' NomTri gets the sort index as text, empty when nothing is selected, followed by 1 or
            ' texteZero from ImprimerTableEpousesEnabled: index 2 with the option on gives 21.
            a.NomTri = CStr(IIf(ComboTri.SelectedIndex >= 0, ComboTri.SelectedIndex.ToString, texteVide)) & CStr(IIf(ImprimerTableEpousesEnabled(), "1", texteZero))

            With Accueil
                ' Keeps the part after the last backslash. The backslash put in front shifts
                ' InStrRev by one, so Mid starts just past it: C:\r\C12 gives C12, and a bare C12
                ' stays whole. A leading non-digit is then dropped, so C12 becomes 12; a name that
                ' already starts with a digit is kept whole.
                a.Sujet.Nom = Mid(a.Sujet.Nom, InStrRev(antislash & a.Sujet.Nom, antislash, , CompareMethod.Text))
                If Not IsNumeric(Mid(a.Sujet.Nom, 1, 1)) Then a.Sujet.Nom = Mid(a.Sujet.Nom, 2)
                ' An empty Commune gets the header's Prenoms and reduced Nom; otherwise a commune
                ' chosen beyond the first entry locks the act type.
                If Len(.Commune.Text) = 0 Then
                    .Commune.Text = a.Sujet.Prenoms & espace & a.Sujet.Nom
                Else
                    If .Commune.SelectedIndex > 0 Then .TypeActe.Enabled = False
                End If
                ' For a type whose label starts with Asc, an empty NumAdh takes the reduced Nom.
                If Len(.NumAdh.Text) = 0 And .TypeActe.SelectedIndex > -1 AndAlso Strings.Left(.TypeActe.SelectedItem.ToString, 3) = "Asc" Then
                    .NumAdh.Text = a.Sujet.Nom
                End If
                ' An empty header note leaves the Notes box as it is.
                If Len(a.InfoEv) > 0 Then
                    .Notes.Text = PipeToNewLine(a.InfoEv)
                End If
                ' Insert then RemoveAt(1) puts the refreshed header at index 0 in place of the old
                ' one; a call from a save never shows the dialog.
                If Not sender.Equals(MenuEnreg) Then
                    TabActes.Insert(0, a)
                    TabActes.RemoveAt(1)
                    ' The plural s is added for more than one act; the two years come from
                    ' NaisDate and NaisDate2 through texte4y.
                    .Stats.Text = CStr(a.Annee) & " relevé" & CStr(IIf(a.Annee > 1, "s", texteVide)) &
                      " de " & Format(a.NaisDate, texte4y) & " à " & Format(a.NaisDate2, texte4y)
                    .ShowDialog()
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' If the act on the form cannot be stored, focus returns to DateActe, so the sort cannot be
    ''' changed while that act is not stored.
    ''' </summary>
    Private Sub ComboTri_GotFocus(sender As Object, e As EventArgs) Handles ComboTri.GotFocus
        If Not EnregistrerActe() Then DateActe.Focus()
    End Sub

    Private Sub ComboTri_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboTri.SelectedIndexChanged
        ' Indexes 2 and 3 sort on the second subject (NomTri2), and the spouses-table print option
        ' is disabled for them.
        If MenuImprTablEp.Visible Then MenuImprTablEp.Enabled = ComboTri.SelectedIndex <> 2 And ComboTri.SelectedIndex <> 3
    End Sub

    Private Sub MenuRechRemp_Click(sender As Object, e As EventArgs) Handles MenuRechRemp.Click
        ' The act on the form is stored first, as the dialog shows an act of TabActes when it closes.
        EnregistrerActe()
        RechRemp.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sorts the acts by the key chosen in ComboTri, rewrites TabActes in that order and fills
    ''' ListActes.Liste with one display line per act. Each key ends with the act's index formatted
    ''' with maskNum, so Val over its last lgNum characters recovers the index after sorting, and
    ''' two acts with the same name and date still get distinct keys.
    ''' </summary>
    Private Sub MenuListe_Click(sender As Object, e As EventArgs) Handles MenuListe.Click
        If EnregistrerActe() Then
            Cursor = Cursors.WaitCursor
            With ListActes.Liste
                .BeginUpdate()
                .Items.Clear()
                .Sorted = True
                ' Keys by index: 0 uses name, first names and date; 1 uses name and date; 2 and 3
                ' do the same on the second subject; 4 uses the date only. Any other index leaves
                ' the list empty and TabActes unchanged.
                Select Case ComboTri.SelectedIndex
                    Case 0
                        boucle = 1
                        Do While boucle < TabActes.Count
                            .Items.Add(TabActes(boucle).NomTri & espace & TabActes(boucle).Sujet.Prenoms & espace & Format(TabActes(boucle).Dat, formatDateCourteEnvers) & Format(boucle, maskNum))
                            boucle += 1
                        Loop
                    Case 1
                        boucle = 1
                        Do While boucle < TabActes.Count
                            .Items.Add(TabActes(boucle).NomTri & Format(TabActes(boucle).Dat, formatDateCourteEnvers) & Format(boucle, maskNum))
                            boucle += 1
                        Loop
                    Case 2
                        boucle = 1
                        Do While boucle < TabActes.Count
                            .Items.Add(TabActes(boucle).NomTri2 & espace & TabActes(boucle).Sujet2.Prenoms & espace & Format(TabActes(boucle).Dat, formatDateCourteEnvers) & Format(boucle, maskNum))
                            boucle += 1
                        Loop
                    Case 3
                        boucle = 1
                        Do While boucle < TabActes.Count
                            .Items.Add(TabActes(boucle).NomTri2 & Format(TabActes(boucle).Dat, formatDateCourteEnvers) & Format(boucle, maskNum))
                            boucle += 1
                        Loop
                    Case 4
                        boucle = 1
                        Do While boucle < TabActes.Count
                            .Items.Add(Format(TabActes(boucle).Dat, formatDateCourteEnvers) & Format(boucle, maskNum))
                            boucle += 1
                        Loop
                End Select
                .EndUpdate()
                ' Only the menu command shows the list window and flags the reordered register as
                ' modified.
                If sender.Equals(MenuListe) Then
                    .Parent.Show()
                    .BringToFront()
                    modifFichier = True
                End If
                ' Mono sorts the list again each time an item is replaced: it stays in key order
                ' while the keys give way to the display text.
                .Sorted = False
                boucle = 0
                Do While boucle < .Items.Count
                    ' n is the act's current index in TabActes, read back from the key.
                    n = CInt(Val(Strings.Right(.Items(boucle).ToString, lgNum)))
                    ' Each line shows both subjects padded or cut to 25 characters and the date
                    ' right-aligned in 10, then A and the act's new number.
                    .Items.Item(boucle) = LSet(TabActes(n).Sujet.Nom & espace & TabActes(n).Sujet.Prenoms, 25) & espace &
                                              LSet(TabActes(n).Sujet2.Nom & espace & TabActes(n).Sujet2.Prenoms, 25) & espace &
                                              RSet(DateTexte(TabActes(n).Dat, True), 10) & "   " & "A" & Format(boucle + 1, maskNum)
                    ' The act is appended in sorted order behind the old ones, and the act shown
                    ' in NumAct is selected at its new place.
                    TabActes.Add(TabActes(n))
                    If n = Val(NumAct.Text) Then .SelectedIndex = boucle
                    boucle += 1
                Loop
                ' Removing Items.Count entries at index 1 drops the old order and leaves the
                ' header followed by the sorted copies. With acts H, B, C, A sorting to A, B, C,
                ' the appends give H, B, C, A, A, B, C and three removals leave H, A, B, C.
                boucle = 1
                While boucle < .Items.Count + 1
                    TabActes.RemoveAt(1)
                    boucle += 1
                End While
            End With
            Cursor = Cursors.Default
        End If
    End Sub

End Class
