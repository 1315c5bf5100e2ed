''' <summary>
''' Checks the main window's start-up schedule, random pick, saving and searching by driving Form1
''' through the Ui helpers. Each test opens the window with OpenMain, which first deletes
''' quotes2.txt and quotes-user.txt. A start with no schedule must therefore write a new one from
''' quotes.txt and from any user quotes given. The schedule is read back from quotes2.txt as day
''' number to quote, and the two labels are checked together with AssertShows. Click returns the
''' texts of the message boxes a button raised, so an empty list means the action finished without
''' telling the user anything.
''' </summary>
Public Class Form1Tests

    <Fact>
    Sub StartWritesTheYearsScheduleAndShowsTodaysQuote()
        Dim bundled = File.ReadAllLines(PathOf("quotes.txt"))
        Using main = OpenMain()
            Dim days = ReadSchedule()
            ' Days 1 to 365 in order, each with one quote, no two alike, all drawn from the
            ' bundled file.
            Assert.Equal(Enumerable.Range(1, 365), days.Keys)
            Assert.All(days.Values, Sub(q) Assert.Contains(q, bundled))
            Assert.Equal(365, days.Values.Distinct().Count())
            ' The schedule stops at day 365, so on day 366 of a leap year there is no entry and
            ' the fallback text is expected instead.
            If days.ContainsKey(Date.Now.DayOfYear) Then
                AssertShows(main, days(Date.Now.DayOfYear), 80)
            Else
                Assert.Equal("No quote For today. Come back tomorrow!", Find(Of Label)(main, "Label1").Text)
            End If
        End Using

        ' A later start keeps the schedule it finds, and a long quote takes both labels.
        Dim longQuote = bundled.First(Function(q) q.Length > 80)
        ' A schedule of one line, for today only, keyed with the separator character that
        ' ReadSchedule splits on; the next start must read it as it stands rather than replace it,
        ' which the single-line check below confirms.
        File.WriteAllText(PathOf("quotes2.txt"), $"{Date.Now.DayOfYear}{ChrW(129)} {longQuote}" & vbCrLf)
        Using again As New Form1()
            again.Show()
            ' The chosen quote is over 80 characters, so Label1 holds at most 80 of them and
            ' Label2 the rest, beginning at a space.
            AssertShows(again, longQuote, 80)
            Assert.Single(File.ReadAllLines(PathOf("quotes2.txt")))
        End Using
    End Sub

    <Fact>
    Sub NewPutsEachUserQuoteOnADayOfItsOwn()
        Dim bundled = File.ReadAllLines(PathOf("quotes.txt"))
        Dim user = {"Own quote one.", "Own quote two.", "Own quote three."}
        Using main = OpenMain()
            File.WriteAllLines(PathOf("quotes-user.txt"), user)
            Click(main, "Button1")
            Dim days = ReadSchedule()
            ' Three user quotes take three days, each exactly once, and the other 362 of the 365
            ' days get distinct bundled quotes.
            Assert.Equal(365, days.Count)
            For Each quote In user
                Assert.Single(days.Values, quote)
            Next
            Dim others = days.Values.Where(Function(q) Not user.Contains(q)).ToList()
            Assert.Equal(362, others.Distinct().Count())
            Assert.All(others, Sub(q) Assert.Contains(q, bundled))
            If days.ContainsKey(Date.Now.DayOfYear) Then AssertShows(main, days(Date.Now.DayOfYear), 80)

            ' With more user quotes than days, every day gets a different one of them.
            Dim many = Enumerable.Range(1, 366).Select(Function(i) $"Own quote {i}.").ToArray()
            File.WriteAllLines(PathOf("quotes-user.txt"), many)
            Click(main, "Button1")
            days = ReadSchedule()
            ' With 366 user quotes for 365 days, every day holds a user quote and none repeats, so
            ' no bundled quote is used.
            Assert.Equal(365, days.Values.Distinct().Count())
            Assert.All(days.Values, Sub(q) Assert.Contains(q, many))
        End Using
    End Sub

    <Fact>
    Sub RandomShowsALineOfEitherFileAndSplitsALongOne()
        Dim longQuote = "A long quote of the user's own, written so that it needs the second label to be shown whole."
        Dim all = File.ReadAllLines(PathOf("quotes.txt")).Concat({"A short quote of the user's."}).ToList()
        ' At 92 characters the long quote is over the 85 limit used here; repeated 300 times
        ' beside one short quote, it makes a pick from the user file land on it nearly every time.
        Using main = OpenMain(Enumerable.Repeat(longQuote, 300).Concat({"A short quote of the user's."}).ToArray())
            Dim split = False
            For attempt = 1 To 30
                Click(main, "ButtonRandomQuote")
                ' Joining both labels gives the whole quote whether or not it was split.
                Dim shown = Find(Of Label)(main, "Label1").Text & Find(Of Label)(main, "Label2").Text
                If shown = longQuote Then
                    AssertShows(main, longQuote, 85)
                    split = True
                    Exit For
                End If
                Assert.Contains(shown, all)
                AssertShows(main, shown, 85)
            Next
            ' Thirty clicks must show the split long quote at least once.
            Assert.True(split)
        End Using
    End Sub

    <Fact>
    Sub SaveWritesBundledThenUserQuotes()
        Dim target = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".txt")
        Using main = OpenMain("Own quote one.", "Own quote two.")
            Dim shown = Click(main, "ButtonSaveQuotes",
                              Sub(dialog)
                                  ' The save dialog opens with the file name AllQuotes.txt; it is
                                  ' replaced by a unique temp path so the test writes nowhere
                                  ' shared.
                                  dialog.Controls.OfType(Of ComboBox)().Single(Function(c) c.Text = "AllQuotes.txt").Text = target
                                  dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = "Save").PerformClick()
                              End Sub)
            Assert.Equal({"Quotes saved successfully!"}, shown)
        End Using
        ' The saved file holds every bundled line first, then the user lines, each in file order.
        Assert.Equal(File.ReadAllLines(PathOf("quotes.txt")).Concat({"Own quote one.", "Own quote two."}), File.ReadAllLines(target))
        File.Delete(target)
    End Sub

    <Fact>
    Sub SearchListsMatchesOfBothFilesInAnyCaseWithTheTermInRed()
        Dim user = {"The RIVER of my own.", "Nothing to find here."}
        Dim expected = File.ReadAllLines(PathOf("quotes.txt")).Concat(user).Where(Function(q) q.ToLower().Contains("river")).ToList()
        Using main = OpenMain(user)
            ' Spaces around the term and mixed case must not matter, since the expected matches
            ' come from a lower-cased compare of the untrimmed files.
            Find(Of TextBox)(main, "TextBoxSearch").Text = " River "
            Assert.Empty(Click(main, "ButtonSearch"))
            Dim results = Find(Of RichTextBox)(main, "RichTextBoxResults")
            ' Blank lines between results are ignored; the remaining lines are the matches in
            ' bundled-then-user order.
            Assert.Equal(expected, results.Lines.Where(Function(l) l <> ""))
            Dim text = results.Text.ToLower()
            ' Every case-insensitive occurrence of the term, all five characters of it, must be
            ' coloured red.
            Dim at = text.IndexOf("river")
            While at >= 0
                results.Select(at, 5)
                Assert.Equal(Color.Red.ToArgb(), results.SelectionColor.ToArgb())
                at = text.IndexOf("river", at + 5)
            End While
            results.Select(0, 3)
            Assert.NotEqual(Color.Red.ToArgb(), results.SelectionColor.ToArgb())

            ' Clear empties the box and the results.
            Click(main, "btnClear")
            Assert.Equal("", Find(Of TextBox)(main, "TextBoxSearch").Text)
            Assert.Equal("", results.Text)
        End Using
    End Sub

    <Fact>
    Sub SearchTellsOfAnEmptyOrUnmatchedTerm()
        Using main = OpenMain("Own quote one.")
            Dim box = Find(Of TextBox)(main, "TextBoxSearch")
            box.Text = "   "
            ' A blank term and a term with no match each raise one message, and the results stay
            ' empty.
            Assert.Equal({"Please enter a search term."}, Click(main, "ButtonSearch"))
            box.Text = "zqxj"
            Assert.Equal({"No quotes found matching your search term."}, Click(main, "ButtonSearch"))
            Assert.Equal("", Find(Of RichTextBox)(main, "RichTextBoxResults").Text)
        End Using
    End Sub
End Class
