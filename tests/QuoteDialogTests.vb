''' <summary>The Add, Edit and Delete jobs, through Form1's buttons and the dialogs they open.</summary>
Public Class QuoteDialogTests

    ''' <summary>
    ''' Fills the dialog's quote box and presses OK, as the Add dialog expects.
    ''' </summary>
    Private Shared Sub TypeAndOk(dialog As Form, quote As String)
        Find(Of TextBox)(dialog, "textBoxNewQuote").Text = quote
        Find(Of Button)(dialog, "ButtonOK").PerformClick()
    End Sub

    ''' <summary>OK on the dialog as it opens, then Cancel: the messages shown, and whether OK left it open.</summary>
    Private Shared Function OkOnTheUntouchedDialog(main As Form1, button As String) As (Shown As List(Of String), StayedOpen As Boolean)
        Dim stayedOpen As Boolean
        Dim shown = Click(main, button,
                          Sub(d)
                              Find(Of Button)(d, "ButtonOK").PerformClick()
                              ' Read between OK and Cancel: an OK that closed the dialog leaves it
                              ' hidden, while one that refused leaves it visible. Cancel then
                              ' closes it in either case so the click on the main form can return.
                              stayedOpen = d.Visible
                              Find(Of Button)(d, "ButtonCancel").PerformClick()
                          End Sub)
        Return (shown, stayedOpen)
    End Function

    <Fact>
    Sub AddAppendsTheQuoteToTheUserFile()
        Using main = OpenMain()
            ' Only the first add's messages are checked; the second opens the same dialog and
            ' appends after it.
            Assert.Equal({"Quote added successfully!"}, Click(main, "ButtonAddQuote", Sub(d) TypeAndOk(d, "First own quote.")))
            Click(main, "ButtonAddQuote", Sub(d) TypeAndOk(d, "Second own quote."))
        End Using
        ' The user file holds both quotes in the order they were added.
        Assert.Equal({"First own quote.", "Second own quote."}, File.ReadAllLines(PathOf("quotes-user.txt")))
    End Sub

    <Fact>
    Sub AddWithAnEmptyBoxKeepsTheDialogOpen()
        Using main = OpenMain()
            Dim result = OkOnTheUntouchedDialog(main, "ButtonAddQuote")
            Assert.Equal({"Please enter a quote to add."}, result.Shown)
            Assert.True(result.StayedOpen)
        End Using
        ' A refused add must not create the user file at all.
        Assert.False(File.Exists(PathOf("quotes-user.txt")))
    End Sub

    <Fact>
    Sub EditReplacesThePickedQuoteAndRebuildsTheSchedule()
        Using main = OpenMain("Alpha quote.", "Beta quote.", "Gamma quote.")
            Dim shown = Click(main, "ButtonEditQuote",
                              Sub(d)
                                  ' Index 1 is the second user quote, Beta, because the list
                                  ' follows the file's order.
                                  Find(Of ListBox)(d, "listBoxQuotes").SelectedIndex = 1
                                  Find(Of TextBox)(d, "textBoxEditQuote").Text = "Beta quote, edited."
                                  Find(Of Button)(d, "ButtonOK").PerformClick()
                              End Sub)
            Assert.Equal({"Quote edited successfully!"}, shown)
        End Using
        ' Only the picked line changes; its neighbours keep their places.
        Assert.Equal({"Alpha quote.", "Beta quote, edited.", "Gamma quote."}, File.ReadAllLines(PathOf("quotes-user.txt")))
        Dim days = ReadSchedule()
        ' The schedule is written anew, so the edited text appears on exactly one day and the old
        ' text on none.
        Assert.Single(days.Values, "Beta quote, edited.")
        Assert.DoesNotContain("Beta quote.", days.Values)
    End Sub

    <Fact>
    Sub EditWithNoQuotePickedKeepsTheDialogOpen()
        Using main = OpenMain("Alpha quote.")
            Dim result = OkOnTheUntouchedDialog(main, "ButtonEditQuote")
            Assert.Equal({"Please select a quote to edit."}, result.Shown)
            Assert.True(result.StayedOpen)
        End Using
        ' With nothing picked, the user file is left as it was.
        Assert.Equal({"Alpha quote."}, File.ReadAllLines(PathOf("quotes-user.txt")))
    End Sub

    <Fact>
    Sub DeleteRemovesThePickedQuoteAndRebuildsTheSchedule()
        Using main = OpenMain("Alpha quote.", "Beta quote.", "Gamma quote.")
            Dim shown = Click(main, "ButtonDeleteQuote",
                              Sub(d)
                                  Find(Of ListBox)(d, "listBoxQuotes").SelectedIndex = 1
                                  Find(Of Button)(d, "ButtonOK").PerformClick()
                              End Sub)
            Assert.Equal({"Quote deleted successfully!"}, shown)
        End Using
        ' Deleting the middle line closes the gap, leaving the other two in order.
        Assert.Equal({"Alpha quote.", "Gamma quote."}, File.ReadAllLines(PathOf("quotes-user.txt")))
        Dim days = ReadSchedule()
        Assert.DoesNotContain("Beta quote.", days.Values)
        ' Gamma, which followed the deleted quote, still holds exactly one day in the rebuilt
        ' schedule.
        Assert.Single(days.Values, "Gamma quote.")
    End Sub
End Class
