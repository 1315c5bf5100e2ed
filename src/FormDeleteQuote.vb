' Shows each line of quotes-user.txt from the application folder in a list box and keeps the
' highlighted line in SelectedQuote for the caller to read after OK.
Imports System.IO

Public Class FormDeleteQuote
    Public Property SelectedQuote As String


    Private Sub FormDeleteQuote_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Load user quotes 
        LoadUserQuotes()
    End Sub

    'load user quotes
    Private Sub LoadUserQuotes()
        ' Each line, blank ones included, becomes one entry; ReadAllLines throws if the file is
        ' missing.
        Dim userQuotes As List(Of String) = File.ReadAllLines(Path.Combine(Application.StartupPath, "quotes-user.txt")).ToList()
        listBoxQuotes.DataSource = userQuotes
    End Sub

    Private Sub ListBoxQuotes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles listBoxQuotes.SelectedIndexChanged
        SelectedQuote = listBoxQuotes.SelectedItem?.ToString()
    End Sub

    Private Sub ButtonOK_Click(sender As Object, e As EventArgs) Handles ButtonOK.Click
        DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Close()
    End Sub
End Class
