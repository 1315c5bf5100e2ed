Public Class FormAddQuote
    Public Property NewQuote As String

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        ' Without any text there is nothing to add, so the dialog stays open.
        If Not String.IsNullOrWhiteSpace(textBoxNewQuote.Text) Then
            NewQuote = textBoxNewQuote.Text
            DialogResult = DialogResult.OK
            Close()
        Else
            MessageBox.Show("Please enter a quote to add.")
        End If
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
