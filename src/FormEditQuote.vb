' Lists each line of quotes-user.txt in a list box, copies the clicked line into a text box for
' editing, and on OK hands back the text box contents through SelectedQuote.
Imports System.IO

Public Class FormEditQuote
    Public Property SelectedQuote As String
    Private Sub FormEditQuote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim userQuotes As List(Of String) = File.ReadAllLines(Path.Combine(Application.StartupPath, "quotes-user.txt")).ToList()
        For Each quote As String In userQuotes
            listBoxQuotes.Items.Add(quote)
        Next
    End Sub

    Private Sub listBoxQuotes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listBoxQuotes.SelectedIndexChanged
        If listBoxQuotes.SelectedItem IsNot Nothing Then
            ' Picking another line replaces any unsaved changes in the text box with that line's
            ' text.
            textBoxEditQuote.Text = listBoxQuotes.SelectedItem.ToString()
            EditedQuote = textBoxEditQuote.Text
        End If
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        If listBoxQuotes.SelectedItem IsNot Nothing Then
            ' This is the edited text rather than the original list entry, so it may differ from
            ' the line that was selected.
            SelectedQuote = textBoxEditQuote.Text
            DialogResult = DialogResult.OK
            Close()
        Else
            MessageBox.Show("Please select a quote to edit.")
        End If
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub
End Class
