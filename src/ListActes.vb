''' <summary>
''' Acts list window: it is hidden instead of closed, and its width is fixed at 700 while
''' Ecran.CadreActe is visible. Enter or a double-click loads the selected entry through ChargeActe,
''' reading a number from the end of the item text, then hides the window; Escape only hides it.
''' </summary>
Friend Class ListActes

    Private Sub ListActes_FormClosing(
        eventSender As Object,
        eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing

        Me.Hide()
        ' Every close request, including Me.Close in this class, ends here and only hides the
        ' form.
        eventArgs.Cancel = True 'permet juste de masquer sans fermer
    End Sub

    Private Sub ListActes_Resize(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Resize
        If My.Forms.Ecran.CadreActe.Visible Then
            Width = 700
            Liste.Height = ClientRectangle.Height
        End If
    End Sub

    Private Sub Liste_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles Liste.KeyPress
        Dim Keyascii As Integer = Asc(eventArgs.KeyChar)
        Select Case Keyascii
            Case Keys.Enter
                ' Enter (code 13) runs the same load-and-hide path as a double-click.
                Liste_DoubleClick(Liste, New EventArgs)
            Case Keys.Escape
                Me.Close()
        End Select
        eventArgs.KeyChar = Chr(Keyascii)

    End Sub
    Private Sub Liste_DoubleClick(eventSender As Object, eventArgs As EventArgs) Handles Liste.DoubleClick

        If Liste.SelectedIndex >= 0 Then
            ' Val parses the last lgNum characters of the item: with lgNum 5 and an item ending
            ' "00042", ChargeActe receives 42.
            ChargeActe(CInt(Val(Strings.Right(Liste.Items(Liste.SelectedIndex).ToString, lgNum))))
            Me.Close()
        End If


    End Sub


End Class
