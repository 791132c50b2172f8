Option Compare Text

Imports System.IO
Imports System.Drawing.Printing

Partial Class Ecran
    Inherits System.Windows.Forms.Form

    Private Sub MenuStats_Click(sender As Object, e As EventArgs) Handles MenuStats.Click

        Dim f As String

        ' Prefixing antislash lets InStrRev find a match even without a folder, so
        ' "C:\x\Registre.tmt" suggests "Registre_stats.csv".
        f = GetFileName("Enregistrer le fichier...", "Fichier texte tabulé (*.csv)|*.csv", Dossier(nomFichier), Replace(Mid(antislash & nomFichier, InStrRev(antislash & nomFichier, antislash) + 1), ".tmt", "_stats.csv"), New SaveFileDialog())

        ' Nothing is computed or written when f is empty.
        If Len(f) > 0 Then
            Dim MinAnnee, MaxAnnee As Integer
            Dim NbActesParAnnee() As Integer

            'on parcourt les actes et on rept les annèes min et max
            MinAnnee = TabActes(TabActes.Count - 1).Annee
            MaxAnnee = TabActes(TabActes.Count - 1).Annee
            For boucle = 1 To TabActes.Count - 1
                If TabActes(boucle).Annee < MinAnnee Then MinAnnee = TabActes(boucle).Annee
                If TabActes(boucle).Annee > MaxAnnee Then MaxAnnee = TabActes(boucle).Annee
            Next

            'on redimenssionn le tableau selon le min et le max
            ReDim NbActesParAnnee(MaxAnnee)

            'on commence par met  tout à zéro pour initialiser le tableau
            For boucle = MinAnnee To MaxAnnee
                NbActesParAnnee(boucle) = 0
            Next

            'on compte les actes de chaque année
            For boucle = 1 To TabActes.Count - 1
                NbActesParAnnee(TabActes(boucle).Annee) += 1
            Next

            'on écrit le résultat dans un fichier CSV
            Try
                ' False overwrites any existing file rather than appending.
                Using sw As New StreamWriter(f, False, System.Text.Encoding.Default)
                    sw.WriteLine(Replace("Année|nb actes", "|", vbTab))
                    For boucle = MinAnnee To MaxAnnee
                        sw.WriteLine(boucle.ToString & vbTab & NbActesParAnnee(boucle).ToString)
                    Next
                End Using

            Catch ex As Exception
                ' And evaluates both sides, and the locked-file message needs both to hold.
                If TypeOf (ex) Is IOException And Err.Number = 57 Then
                    MessageBox.Show("Le fichier " & f & " à enregistrer est déjà ouvert et verrouillé par un autre logiciel. Veuillez d'abord le fermer puis revenir ici pour l'enregistrer.", "Erreur système", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    MessageBox.Show("Une erreur système est survenue pendant l'enregistrement du fichier." & vbNewLine & vbNewLine & ex.Message, "Erreur système", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                ' The file is not opened after an error.
                Exit Sub
            End Try

            Application.DoEvents()

            LanceFichier(f, texteVide, True, False)
        End If

    End Sub

End Class
