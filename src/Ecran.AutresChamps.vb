' Event handlers for the form's age, sex, profession, place, note, check box and LienTem fields.
' The KeyPress handlers filter or rewrite typed characters and set modifFiche, and most of them
' also disable MenuFusion. The Leave handlers close an open dropdown, tidy the text, and for the
' profession and LienTem combos pass the text to AjouteDansListe on every combo of the same group.
' Notes boxes store themselves in curseurdans on Enter, and the Notes, profession and LienTem
' Leave handlers reset it to Nothing. Option Compare Text makes the string comparisons and InStr
' calls here case-insensitive.
Option Compare Text

Partial Friend Class Ecran
    Inherits System.Windows.Forms.Form

#Region "Notes général"

    Private Sub AgeParent_Leave(
        sender As Object, e As EventArgs) Handles AgePere1.Leave,
                AgeMere1.Leave, AgePere2.Leave, AgeMere2.Leave

        Dim boite As TextBox
        boite = CType(sender, TextBox)
        ' Focus jumps to the matching profession box only when an age was typed; an empty age box
        ' lets focus go wherever the user sent it.
        If Len(boite.Text) > 0 Then
            If boite Is AgePere1 Then
                ProfPere1.Focus()

            ElseIf boite Is AgeMere1 Then
                ProfMere1.Focus()

            ElseIf boite Is AgePere2 Then
                ProfPere2.Focus()

            ElseIf boite Is AgeMere2 Then
                ProfMere2.Focus()

            End If
        End If

    End Sub


#Region "Profession Complet"
    Private Sub Sexe_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Sexe.KeyPress, Sexe2.KeyPress
        keyAscii = Asc(e.KeyChar)

        ' Uppercasing first means a typed 'm' becomes 77, which equals Keys.M, so it passes the
        ' filter and is shown as 'M'.
        keyAscii = Asc(UCase(Chr(keyAscii)))


        ' Keys.F and Keys.M equal the codes of 'F' and 'M', and Keys.Back is the backspace code 8;
        ' any other key becomes 0.
        If Not keyAscii = Keys.F And Not keyAscii = Keys.M And Not keyAscii = Keys.Back Then
            keyAscii = 0
        End If

        ' A rejected key is replaced by Chr(0), and an accepted one by its uppercase form.
        e.KeyChar = Chr(keyAscii)



        ' Only accepted keys mark the record modified and disable MenuFusion.
        If keyAscii > 0 Then
            modifFiche = True
            If MenuFusion.Enabled = True Then
                MenuFusion.Enabled = False
            End If
        End If
    End Sub

    Private Sub Prof_KeyPress(
        sender As Object,
        e As KeyPressEventArgs) Handles TemProf4.KeyPress, TemProf1.KeyPress, TemProf2.KeyPress,
        TemProf3.KeyPress, ProfPere1.KeyPress, ProfMere1.KeyPress, ProfVeuv1.KeyPress, ProfVeuv2.KeyPress,
        ProfPere2.KeyPress, ProfMere2.KeyPress, Prof1.KeyPress, Prof2.KeyPress
        keyAscii = Asc(e.KeyChar)

        ' s is the combo text before this key is applied, so the key being typed is not part of
        ' the check below.
        Dim s As String = CType(sender, ComboBox).Text
        Select Case keyAscii
            ' Codes 127 to 191 are turned into 0, so those characters are dropped.
            Case 127 To 191
                keyAscii = 0
            Case Else
                ' While the text holds no espace, each key is lowercased: with "Laboureur" in the
                ' box, a typed 'M' arrives as 'm'; once espace is present, keys keep their case.
                If InStr(s, espace) = 0 Then
                    keyAscii = Asc(LCase(Chr(keyAscii)))
                End If
        End Select

        e.KeyChar = Chr(keyAscii)
        ' Unlike the other KeyPress handlers, this one leaves MenuFusion unchanged.
        If keyAscii > 0 Then modifFiche = True

    End Sub


    Private Sub Prof_Leave(eventSender As Object, eventArgs As EventArgs) Handles TemProf4.Leave, TemProf1.Leave, TemProf2.Leave,
            ProfMere2.Leave, ProfPere2.Leave,
            ProfVeuv2.Leave, ProfMere1.Leave, ProfPere1.Leave, ProfVeuv1.Leave,
            TemProf3.Leave, Prof2.Leave, Prof1.Leave

        Dim tempcombo As ComboBox = DirectCast(eventSender, ComboBox)
        ' An open dropdown is closed through ComboRoule before the text is used.
        If tempcombo.DroppedDown Then ComboRoule(tempcombo, False)
        ' A non-empty value is handed to all twelve profession combos, including the one being
        ' left.
        If Len(tempcombo.Text) > 0 Then
            AjouteDansListe(Prof1, tempcombo.Text)
            AjouteDansListe(Prof2, tempcombo.Text)
            AjouteDansListe(ProfPere1, tempcombo.Text)
            AjouteDansListe(ProfMere1, tempcombo.Text)
            AjouteDansListe(ProfVeuv1, tempcombo.Text)
            AjouteDansListe(ProfPere2, tempcombo.Text)
            AjouteDansListe(ProfMere2, tempcombo.Text)
            AjouteDansListe(ProfVeuv2, tempcombo.Text)
            AjouteDansListe(TemProf1, tempcombo.Text)
            AjouteDansListe(TemProf2, tempcombo.Text)
            AjouteDansListe(TemProf3, tempcombo.Text)
            AjouteDansListe(TemProf4, tempcombo.Text)
        End If
        curseurdans = Nothing
    End Sub

#End Region

#Region "Lieu"

    Private Sub Lieu_Leave(sender As Object, e As EventArgs) Handles LieuOri2.Leave, LieuOri1.Leave, SousLieuActe.Leave,
            SourceActe.Leave, LieuDecesVeuv2.Leave, LieuDecesVeuv1.Leave, LieuDecesPere2.Leave, LieuDecesPere1.Leave,
            LieuDecesMere2.Leave, LieuDecesMere1.Leave, LieuActe.Leave

        Dim tempcombo As ComboBox = DirectCast(sender, ComboBox)
        If tempcombo.DroppedDown Then
            ComboRoule(tempcombo, False)
        End If


        ' Of all the place combos, only SousLieuActe passes its text to AjouteDansListe, and with
        ' no length check; the others only close their dropdown.
        If tempcombo Is SousLieuActe Then
            AjouteDansListe(SousLieuActe, tempcombo.Text)
        End If


    End Sub

#End Region

#End Region

#Region "Notes spécifiques"
    Friend Sub Notes_Enter(sender As Object, e As EventArgs) Handles NotePere2.Enter, NoteMere2.Enter, Note2.Enter,
            NoteVeuv2.Enter, NoteMere1.Enter, NotePere1.Enter, Note1.Enter, NoteVeuv1.Enter, NotesActe.Enter
        ' curseurdans records the notes box that has focus; Notes_Leave sets it back to Nothing.
        curseurdans = DirectCast(sender, TextBox)
    End Sub

    Private Sub Notes_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Note1.KeyPress,
        NoteVeuv1.KeyPress, NoteVeuv2.KeyPress, Note2.KeyPress, NoteMere2.KeyPress, NotePere2.KeyPress,
        NoteMere1.KeyPress, NotePere1.KeyPress, NotesActe.KeyPress

        ' The plusFeu key is stored as croixFeu. Every key press, control keys included, marks the
        ' record modified.
        If e.KeyChar = plusFeu Then e.KeyChar = croixFeu
        modifFiche = True
        ' Any change in a note disables MenuFusion.
        If MenuFusion.Enabled = True Then
            MenuFusion.Enabled = False
        End If
    End Sub


    Private Sub Notes_Leave(sender As Object, e As EventArgs) Handles Note2.Leave, NoteVeuv2.Leave, NotePere2.Leave,
            NoteMere2.Leave, NoteVeuv1.Leave, NoteMere1.Leave, NotePere1.Leave, Note1.Leave, NotesActe.Leave


        Dim tempTextBox As TextBox = DirectCast(sender, TextBox)
        ' Only one leading and one trailing vbCrLf are removed: a text of vbCrLf & "abc" & vbCrLf
        ' & vbCrLf becomes "abc" & vbCrLf.
        If Strings.Left(tempTextBox.Text, 2) = vbCrLf Then tempTextBox.Text = Mid(tempTextBox.Text, 3)
        ' If the text was a single vbCrLf, the line above has already emptied it, so this test
        ' fails and Len never goes negative.
        If Strings.Right(tempTextBox.Text, 2) = vbCrLf Then tempTextBox.Text = Strings.Left(tempTextBox.Text, Len(tempTextBox.Text) - 2)

        curseurdans = Nothing


    End Sub

#End Region

#Region "Case Feu"


    Private Sub CheckFeu_CheckedChanged(sender As Object, e As EventArgs) _
        Handles CheckDecede2.CheckedChanged, CheckPereDecede1.CheckedChanged,
        CheckMereDecede2.CheckedChanged, CheckMereDecede1.CheckedChanged,
        CheckPereDecede2.CheckedChanged

        ' Both ticking and unticking a box count as a change to the record.
        modifFiche = True
        If MenuFusion.Enabled = True Then
            MenuFusion.Enabled = False
        End If
    End Sub


#End Region

#Region "LienTem"
    Private Sub LienTem_KeyPress(sender As Object, e As KeyPressEventArgs) Handles LienTem4.KeyPress,
        LienTem3.KeyPress, LienTem2.KeyPress, LienTem1.KeyPress

        ' This uses the same plusFeu to croixFeu substitution as the notes, and any key press
        ' marks the record modified.
        If e.KeyChar = plusFeu Then e.KeyChar = croixFeu
        modifFiche = True
        If MenuFusion.Enabled = True Then
            MenuFusion.Enabled = False
        End If
    End Sub
    Private Sub LienTem_Leave(sender As Object, e As EventArgs) Handles LienTem4.Leave, LienTem3.Leave,
        LienTem2.Leave, LienTem1.Leave


        Dim tempcombo As ComboBox = DirectCast(sender, ComboBox)
        If tempcombo.DroppedDown Then ComboRoule(tempcombo, False)
        ' A non-empty value goes to all four LienTem combos, so each of them gets the same text.
        If Len(tempcombo.Text) > 0 Then
            AjouteDansListe(LienTem1, tempcombo.Text)
            AjouteDansListe(LienTem2, tempcombo.Text)
            AjouteDansListe(LienTem3, tempcombo.Text)
            AjouteDansListe(LienTem4, tempcombo.Text)
        End If
        curseurdans = Nothing
    End Sub


#End Region


End Class
