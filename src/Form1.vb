Imports System.IO

''' <summary>
''' Main window: shows the quote scheduled for today's day of the year and handles adding, editing,
''' deleting, random display, search, export and font settings. All files are resolved against
''' Application.StartupPath.
''' </summary>
Public Class Form1

    Private Const QuotesFilePath As String = "quotes.txt"
    ''' <summary>
    ''' Schedule file. Each line is "&lt;day&gt;&lt;ChrW(129)&gt; &lt;quote&gt;", with day 1 to 365,
    ''' and it is read back into Quotes.
    ''' </summary>
    Private Const QuotesOutputFilePath As String = "quotes2.txt"
    Private Const UserQuotesFilePath As String = "quotes-user.txt" ' File for user-added quotes
    Private Quotes As New Dictionary(Of Integer, String)()
    Private rand As New Random()
    ''' <summary>
    ''' Guards Button1_Click so a rebuild cannot be started while quotes are being loaded or
    ''' rebuilt.
    ''' </summary>
    Private isLoading As Boolean

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim savedFontSize As Integer = My.Settings.FontSize
        Dim savedFontStyle As FontStyle = My.Settings.FontStyle
        ' The setting is stored as a whole ARGB integer, so alpha is restored along with the
        ' colour.
        Dim savedTextColor As Color = Color.FromArgb(My.Settings.TextColor)

        ' ApplySettings already calls ShowDailyQuote. Quotes is still empty here, so the fallback
        ' text shows until the call below replaces it.
        ApplySettings(savedFontSize, savedFontStyle, savedTextColor)


        ToggleLoadingState(True) ' Disable Button1

        ' Passing False keeps an existing schedule, so the same quote stays on the same day across
        ' restarts.
        CreateQuoteFile(False) ' Create quotes2.txt if it doesn't exist
        InitializeQuotes() ' Load quotes from quotes2.txt
        ShowDailyQuote() ' Show today's quote

        ToggleLoadingState(False) ' Enable Button1
    End Sub

    Private Sub ToggleLoadingState(isLoadingState As Boolean)
        isLoading = isLoadingState
        Button1.Enabled = Not isLoadingState
    End Sub

    Private Sub InitializeQuotes()
        Try
            Quotes.Clear() ' A day the new schedule leaves out must not keep the old quote
            Dim outputFilePath As String = Path.Combine(Application.StartupPath, QuotesOutputFilePath)

            If File.Exists(outputFilePath) Then
                Dim quoteLines As String() = File.ReadAllLines(outputFilePath)

                For Each line In quoteLines
                    ' A quote that contains this separator splits into more than two parts, and
                    ' its line is skipped.
                    Dim parts = line.Split(New Char() {ChrW(129)}) ' Use ChrW(129) as the separator
                    Dim dayOfYear As Integer

                    If parts.Length = 2 AndAlso Integer.TryParse(parts(0).Trim(), dayOfYear) Then
                        ' Trim drops the space written after the separator. If a day number
                        ' repeats, the later line wins.
                        Quotes(dayOfYear) = parts(1).Trim()
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Error loading quotes: " & ex.Message)
        End Try
    End Sub

    Private Sub ShowDailyQuote()
        ' DayOfYear is 1 to 366. The schedule only has days 1 to 365, so day 366 falls to the "no
        ' quote" text.
        Dim day As Integer = DateTime.Now.DayOfYear ' Get the current day of the year
        Dim quoteText As String = String.Empty

        If Quotes.TryGetValue(day, quoteText) Then
            If quoteText.Length > 80 Then
                Label1.Text = BreakQuote(quoteText)
                ' Label2 gets the remainder, starting at the space where the break was made.
                Label2.Text = quoteText.Substring(Label1.Text.Length)
            Else
                Label1.Text = quoteText
                Label2.Text = String.Empty
            End If
        Else
            Label1.Text = "No quote For today. Come back tomorrow!"
            Label2.Text = String.Empty
        End If

        CenterLabels() ' Center labels initially
    End Sub

    Private Function BreakQuote(ByVal quote As String) As String
        ' The search runs backward from index 80, so the quote must be longer than 80 characters.
        ' Both callers check this first. If the only space is at 0 or there is none, the whole
        ' quote goes to Label1 and the remainder is empty.
        Dim breakIndex = quote.LastIndexOf(" ", 80)
        Return If(breakIndex > 0, quote.Substring(0, breakIndex), quote)
    End Function

    Private Sub CenterLabels()
        CenterControl(Label1, -120)
        CenterControl(Label2, -95)
    End Sub

    Private Sub CenterControl(control As Control, offset As Integer)
        ' "/" gives a Double, which is rounded when assigned to Left.
        control.Left = (Me.ClientSize.Width - control.Width) / 2
        ' Example: client height 450, label height 24, offset -120 gives Top = 225 - 12 - 120 =
        ' 93. Label2 sits 25 px lower, just below a 24 px label.
        control.Top = ((Me.ClientSize.Height / 2) - (control.Height / 2)) + offset
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Not isLoading Then
            CreateQuoteFile(True) ' Create new quotes2.txt assigning a random date to each quote and saving the user quotes
            ShowDailyQuote() ' Show today's quote immediately
        End If
    End Sub

    Private Sub CreateQuoteFile(isNew As Boolean)
        Dim outputFilePath As String = Path.Combine(Application.StartupPath, QuotesOutputFilePath)

        ' Rebuilds when forced or when no schedule exists yet. Otherwise nothing is written.
        If isNew OrElse Not File.Exists(outputFilePath) Then
            isLoading = True
            Button1.Enabled = False

            ' Finally frees Button1 again even when the rebuild fails partway.
            Try
                ' Load user-added quotes
                Dim userQuotesPath As String = Path.Combine(Application.StartupPath, UserQuotesFilePath)
                Dim userQuotes As List(Of String) = If(File.Exists(userQuotesPath),
                                                   File.ReadAllLines(userQuotesPath).ToList(),
                                                   New List(Of String)())

                ' Pick one distinct random day (0 to 364) for each user quote
                Dim randomDays As HashSet(Of Integer) = New HashSet(Of Integer)()
                Dim randomGenerator As New Random()

                ' Collects one distinct day per user quote, for at most the 365 days; later user quotes
                ' get no day. With no user quotes the loop never runs.
                While randomDays.Count <= Math.Min(userQuotes.Count, 365) - 1
                    Dim randomDay As Integer = randomGenerator.Next(365)
                    If Not randomDays.Contains(randomDay) Then
                        randomDays.Add(randomDay)
                    End If
                End While

                ' Load needed lines from quotes.txt
                Dim quotesFromFile As List(Of String) = File.ReadAllLines(Path.Combine(Application.StartupPath, QuotesFilePath)).ToList()

                ' Create a new file to save the quotes for 365 days
                Using writer As New StreamWriter(outputFilePath)
                    Dim usedIndexes As HashSet(Of Integer) = New HashSet(Of Integer)()

                    ' Day index 0 to 364 is written as day number 1 to 365.
                    For dayIndex As Integer = 0 To 364
                        Dim quote As String = String.Empty
                        Dim quoteAssigned As Boolean = False


                        ' If the current day index is part of the random days, use a user-added quote
                        If randomDays.Contains(dayIndex) Then
                            ' The day's position in the set's enumeration selects which user quote
                            ' goes on it.
                            Dim userQuoteIndex As Integer = randomDays.ToList().IndexOf(dayIndex)
                            If userQuoteIndex >= 0 AndAlso userQuoteIndex < userQuotes.Count Then
                                quote = userQuotes(userQuoteIndex)
                                quoteAssigned = True
                            End If
                        End If

                        ' If not part of the random days or user quote not assigned, use a random quote from quotes.txt
                        If Not quoteAssigned Then
                            Dim randomIndex As Integer
                            ' usedIndexes keeps each bundled line to at most one day per rebuild.
                            Do
                                randomIndex = randomGenerator.Next(quotesFromFile.Count)
                            Loop While usedIndexes.Contains(randomIndex)
                            quote = quotesFromFile(randomIndex)
                            usedIndexes.Add(randomIndex)
                        End If

                        ' An empty line from either file leaves that day without an entry.
                        If Not String.IsNullOrEmpty(quote) Then
                            writer.WriteLine($"{dayIndex + 1}{ChrW(129)} {quote}")
                        End If
                    Next
                End Using

                ' Reload quotes from the new file
                InitializeQuotes()
            Finally
                isLoading = False
                Button1.Enabled = True
            End Try
        End If
    End Sub


    Private Sub ButtonAddQuote_Click(sender As Object, e As EventArgs) Handles ButtonAddQuote.Click
        Using add As New FormAddQuote()
            If add.ShowDialog() = DialogResult.OK Then
                ' The new quote joins the daily schedule only on the next rebuild, from New, Edit
                ' or Delete.
                AddUserQuote(add.NewQuote)
            End If
        End Using
    End Sub

    Private Sub AddUserQuote(quote As String)
        Try
            Dim userQuotesPath As String = Path.Combine(Application.StartupPath, UserQuotesFilePath)

            ' Append the new quote to the quotes-user.txt file
            Using writer As New StreamWriter(userQuotesPath, True)
                writer.WriteLine(quote)
            End Using

            ' Refresh today's quote
            ShowDailyQuote()

            MessageBox.Show("Quote added successfully!")
        Catch ex As Exception
            MessageBox.Show("Error adding quote: " & ex.Message)
        End Try
    End Sub

    Private Sub ButtonEditQuote_Click(sender As Object, e As EventArgs) Handles ButtonEditQuote.Click

        Using edit As New FormEditQuote()
            If edit.ShowDialog() = DialogResult.OK Then
                EditUserQuote(edit.SelectedQuote)
            End If
        End Using
    End Sub

    ' Edit a user-added quote
    Private Sub EditUserQuote(newQuote As String)
        Try
            Dim userQuotesPath As String = Path.Combine(Application.StartupPath, UserQuotesFilePath)

            ' Read all user quotes from the file
            Dim userQuotes As List(Of String) = File.ReadAllLines(userQuotesPath).ToList()

            ' Replace the quote to be edited with the new quote
            Dim index As Integer = userQuotes.IndexOf(EditedQuote)
            ' If the quote is not found, IndexOf gives -1 and this assignment throws. The Catch
            ' below reports it.
            userQuotes(index) = newQuote

            ' Write all quotes back to the file
            File.WriteAllLines(userQuotesPath, userQuotes)

            ' Rebuild the quote file
            CreateQuoteFile(True)

            ' Display today's quote
            ShowDailyQuote()

            MessageBox.Show("Quote edited successfully!")
        Catch ex As Exception
            MessageBox.Show("Error editing quote: " & ex.Message)
        End Try
    End Sub

    Private Sub ButtonDeleteQuote_Click(sender As Object, e As EventArgs) Handles ButtonDeleteQuote.Click
        Using del As New FormDeleteQuote()
            If del.ShowDialog() = DialogResult.OK Then
                DeleteUserQuote(del.SelectedQuote)
            End If
        End Using
    End Sub

    Private Sub DeleteUserQuote(quoteToDelete As String)
        Try
            Dim userQuotesPath As String = Path.Combine(Application.StartupPath, UserQuotesFilePath)

            ' Read all user quotes from the file
            Dim userQuotes As List(Of String) = File.ReadAllLines(userQuotesPath).ToList()

            ' Remove the quote to be deleted
            If userQuotes.Remove(quoteToDelete) Then
                ' Write all quotes back to the file
                File.WriteAllLines(userQuotesPath, userQuotes)

                ' Rebuild the quote file
                CreateQuoteFile(True)

                ' Display today's quote
                ShowDailyQuote()

                MessageBox.Show("Quote deleted successfully!")
            Else
                MessageBox.Show("Quote not found!")
            End If
        Catch ex As Exception
            MessageBox.Show("Error deleting quote: " & ex.Message)
        End Try
    End Sub

    Private Sub ButtonRandomQuote_Click(sender As Object, e As EventArgs) Handles ButtonRandomQuote.Click
        ShowRandomQuote()
    End Sub

    Private Sub ShowRandomQuote()
        Dim userQuotesPath As String = Path.Combine(Application.StartupPath, UserQuotesFilePath)
        Dim quoteFilePath As String = Path.Combine(Application.StartupPath, QuotesFilePath)

        ' Load user-added quotes
        Dim userQuotes As List(Of String) = If(File.Exists(userQuotesPath), File.ReadAllLines(userQuotesPath).ToList(), New List(Of String)())

        ' Load quotes from the main quote file
        Dim quotesFromFile As List(Of String) = File.ReadAllLines(quoteFilePath).ToList()

        ' Combine user-added quotes and quotes from the file
        Dim allQuotes As List(Of String) = New List(Of String)(quotesFromFile)
        ' Bundled quotes come first, then user quotes. Each line is equally likely, so a
        ' duplicated quote is picked more often.
        allQuotes.AddRange(userQuotes)

        If allQuotes.Count > 0 Then
            Dim randomIndex As Integer = rand.Next(allQuotes.Count)
            DisplayQuote(allQuotes(randomIndex))
        Else
            Label1.Text = "No quotes available!"
            Label2.Text = String.Empty
        End If

        CenterLabels() ' Center labels initially
    End Sub

    Private Sub DisplayQuote(quote As String)
        ' The limit here is 85, against 80 in ShowDailyQuote, so quotes of 81 to 85 characters
        ' stay on one line. BreakQuote still gets only quotes longer than 80.
        If quote.Length > 85 Then
            Label1.Text = BreakQuote(quote)
            Label2.Text = quote.Substring(Label1.Text.Length)
        Else
            Label1.Text = quote
            Label2.Text = String.Empty
        End If
    End Sub

    ' Settings
    Private Sub ButtonSettings_Click(sender As Object, e As EventArgs) Handles ButtonSettings.Click
        Using [set] As New FormSettings()
            If [set].ShowDialog() = DialogResult.OK Then
                ApplySettings([set].SelectedFontSize, [set].SelectedFontStyle, [set].SelectedTextColor)
            End If
        End Using
    End Sub

    Private Sub ApplySettings(fontSize As Integer, fontStyle As FontStyle, textColor As Color)
        ' Create a font using the provided font properties
        Dim newLabelFont As New Font(Label1.Font.FontFamily, fontSize, fontStyle)

        ' Set the font
        Label1.Font = newLabelFont
        Label1.ForeColor = textColor
        Label2.Font = New Font(Label2.Font.FontFamily, fontSize, fontStyle)
        Label2.ForeColor = textColor

        ' The labels auto-size, so a new font changes their size and they must be re-centred.
        ShowDailyQuote()
    End Sub

    ' Save all quotes button
    Private Sub ButtonSaveQuotes_Click(sender As Object, e As EventArgs) Handles ButtonSaveQuotes.Click
        Using saveFileDialog As New SaveFileDialog()
            saveFileDialog.Filter = "Text Files|*.txt|All Files|*.*"
            saveFileDialog.Title = "Save Quotes File"
            saveFileDialog.FileName = "AllQuotes.txt"

            If saveFileDialog.ShowDialog() = DialogResult.OK Then
                Try
                    SaveAllQuotesToFile(saveFileDialog.FileName)
                    MessageBox.Show("Quotes saved successfully!")
                Catch ex As Exception
                    MessageBox.Show("Error saving quotes: " & ex.Message)
                End Try
            End If
        End Using
    End Sub

    Private Sub SaveAllQuotesToFile(filePath As String)
        Dim allQuotes As New List(Of String)

        ' Load quotes from quotes.txt
        Dim quotesFromFile As List(Of String) = File.ReadAllLines(Path.Combine(Application.StartupPath, QuotesFilePath)).ToList()
        allQuotes.AddRange(quotesFromFile)

        ' Load user-added quotes from quotes-user.txt
        If File.Exists(Path.Combine(Application.StartupPath, UserQuotesFilePath)) Then
            Dim userQuotes As List(Of String) = File.ReadAllLines(Path.Combine(Application.StartupPath, UserQuotesFilePath)).ToList()
            allQuotes.AddRange(userQuotes)
        End If

        ' Write all quotes to the selected file
        File.WriteAllLines(filePath, allQuotes)
    End Sub

    ' Search button
    Private Sub ButtonSearch_Click(sender As Object, e As EventArgs) Handles ButtonSearch.Click
        Dim searchTerm As String = TextBoxSearch.Text.Trim()

        If String.IsNullOrEmpty(searchTerm) Then
            MessageBox.Show("Please enter a search term.")
            Return
        End If

        ' The term is lowercased here and each line in PerformSearch, so matching ignores case.
        PerformSearch(searchTerm.ToLower())
    End Sub

    Private Sub PerformSearch(searchTerm As String)
        ' Clear previous results
        RichTextBoxResults.Clear()

        Dim found As Boolean = False

        ' Search in quotes.txt
        Dim quotesFromFile As List(Of String) = File.ReadAllLines(Path.Combine(Application.StartupPath, QuotesFilePath)).ToList()

        ' Search in quotes-user.txt
        Dim userQuotesPath As String = Path.Combine(Application.StartupPath, UserQuotesFilePath)
        Dim userQuotes As List(Of String) = If(File.Exists(userQuotesPath), File.ReadAllLines(userQuotesPath).ToList(), New List(Of String)())

        ' Combine both lists
        Dim allQuotes As List(Of String) = New List(Of String)()
        allQuotes.AddRange(quotesFromFile)
        allQuotes.AddRange(userQuotes)

        ' Search for the term
        For Each line In allQuotes
            If line.ToLower().Contains(searchTerm) Then
                found = True
                HighlightAndAddQuote(line, searchTerm)
            End If
        Next

        If Not found Then
            MessageBox.Show("No quotes found matching your search term.")
        End If
    End Sub

    ' Clear button
    Private Sub btnClear_Click(sender As Object, e As EventArgs) Handles btnClear.Click
        TextBoxSearch.Text = ""
        RichTextBoxResults.Text = ""
    End Sub

    ' Append a quote and highlight the search term in it
    Private Sub HighlightAndAddQuote(quote As String, searchTerm As String)
        ' Store the current length of RichTextBoxResults.Text
        Dim currentLength = RichTextBoxResults.TextLength

        ' Append the quote to RichTextBoxResults
        RichTextBoxResults.AppendText(quote & Environment.NewLine)

        ' Highlight the search term in the newly added quote
        Dim startIndex As Integer = currentLength
        Dim quoteLength As Integer = quote.Length

        ' Stops once the search passes the end of the quote just appended, so earlier results are
        ' not searched again.
        While startIndex < currentLength + quoteLength
            ' RichTextBoxFinds.None does not match case, so highlighting agrees with the
            ' case-insensitive test in PerformSearch.
            startIndex = RichTextBoxResults.Find(searchTerm, startIndex, RichTextBoxResults.TextLength, RichTextBoxFinds.None)

            If startIndex = -1 Then
                Exit While
            End If

            RichTextBoxResults.Select(startIndex, searchTerm.Length)
            RichTextBoxResults.SelectionColor = Color.Red
            ' Skipping past the match avoids finding it again. Matches do not overlap: "aa" in
            ' "aaa" marks only the first two letters.
            startIndex += searchTerm.Length
        End While

        ' Reset the selection color
        RichTextBoxResults.Select(RichTextBoxResults.TextLength, 0)
        RichTextBoxResults.SelectionColor = Color.Black ' Set to default text color
    End Sub

End Class
