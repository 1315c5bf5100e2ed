Imports System.Reflection

''' <summary>
''' Drives QuoteView's windows as a user would. The runner starts from the build folder, so
''' Application.StartupPath is where QuoteView.exe and quotes.txt lie, and the program's other
''' files are written there. Modal windows are answered from inside their own modal loop.
''' </summary>
Friend Module Ui

    Friend Function PathOf(name As String) As String
        Return Path.Combine(Application.StartupPath, name)
    End Function

    ''' <summary>Opens Form1 as the program does, with no schedule and these user quotes.</summary>
    Friend Function OpenMain(ParamArray userQuotes() As String) As Form1
        File.Delete(PathOf("quotes2.txt"))
        File.Delete(PathOf("quotes-user.txt"))
        If userQuotes.Length > 0 Then File.WriteAllLines(PathOf("quotes-user.txt"), userQuotes)
        Dim main As New Form1()
        main.Show()
        Return main
    End Function

    Friend Function Find(Of T As Control)(form As Control, name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>
    ''' Clicks the named button. Each other window that opens meanwhile goes, in turn, to the next
    ''' answer; message boxes are closed. Returns the texts of the message boxes shown. A window
    ''' whose answer fails is closed and the failure thrown when the click returns.
    ''' </summary>
    Friend Function Click(form As Form, button As String, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim handled As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim messages As New List(Of String)
        Dim failure As Exception = Nothing
        Using timer As New Timer() With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso Not handled.Contains(f)).ToList()
                        handled.Add(window)
                        Dim text = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then
                            messages.Add(CStr(text.GetValue(window)))
                            window.BeginInvoke(New Action(AddressOf window.Close))
                        ElseIf pending.Count > 0 Then
                            Dim answer = pending.Dequeue()
                            window.BeginInvoke(New Action(Sub()
                                                              Try
                                                                  answer(window)
                                                              Catch ex As Exception
                                                                  failure = ex
                                                                  window.Close()
                                                              End Try
                                                          End Sub))
                        End If
                    Next
                End Sub
            timer.Start()
            Find(Of Button)(form, button).PerformClick()
        End Using
        If failure IsNot Nothing Then Throw failure
        Assert.Empty(pending)
        Return messages
    End Function

    ''' <summary>Reads quotes2.txt: day number to quote.</summary>
    Friend Function ReadSchedule() As Dictionary(Of Integer, String)
        Dim days As New Dictionary(Of Integer, String)
        For Each line In File.ReadAllLines(PathOf("quotes2.txt"))
            Dim parts = line.Split(ChrW(129))
            Assert.StartsWith(" ", parts(1))
            days.Add(Integer.Parse(parts(0)), parts(1).Substring(1))
        Next
        Return days
    End Function

    ''' <summary>Label1 and Label2 together show the quote, split at a space when it is long.</summary>
    Friend Sub AssertShows(main As Form1, quote As String, limit As Integer)
        Dim first = Find(Of Label)(main, "Label1").Text
        Dim rest = Find(Of Label)(main, "Label2").Text
        Assert.Equal(quote, first & rest)
        If quote.Length > limit Then
            Assert.InRange(first.Length, 1, 80)
            Assert.StartsWith(" ", rest)
        Else
            Assert.Equal("", rest)
        End If
    End Sub
End Module
