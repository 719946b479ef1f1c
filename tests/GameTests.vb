Imports System.Windows.Forms
Imports Xunit

''' <summary>
''' Plays through Form1's Start button, answers Game from the timer in Answer, and checks the score
''' and answer labels.
''' </summary>
Public Class GameTests
    ''' <summary>Ticks the given lists and plays one game from Start, answering each quote with reply(quote, shown
    ''' words); returns the Game and the windows left open after it, and for each Check the quote, the score and both answer labels.</summary>
    Private Shared Function Play(lists As String(), ticked As Integer(), reply As Func(Of String, String, String),
                                 rounds As List(Of String())) As List(Of Form)
        NewFolder(lists)
        ' These are the lines after each list's title, from ticked and unticked lists alike, so a
        ' shown prefix must match exactly one quote.
        Dim quotes = lists.SelectMany(Function(l) l.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Skip(1)).ToList()
        Dim seen As New List(Of Form)
        Using f As New QuoteCoach.Form1()
            f.Show()
            For Each i In ticked
                f.CheckedListBox1.SetItemChecked(i, True)
            Next
            ' Start blocks in ShowDialog while Game is open, so each step of the game runs in this
            ' handler on a timer tick.
            Answer(f, AddressOf f.StartButton.PerformClick,
                   Sub(w)
                       Dim g = TryCast(w, QuoteCoach.Game)
                       If g Is Nothing Then Return
                       If Not seen.Contains(g) Then seen.Add(g)
                       ' A visible Check is taken as the asking state; otherwise NextButton is
                       ' pressed to move on.
                       If g.Check.Visible Then
                           ' Quote shows the opening words in double quotes. For "one two three
                           ' four five", shown is "one two three", and Single finds the quote by
                           ' that prefix plus a space.
                           Dim shown = g.Quote.Text.Trim(""""c).Trim()
                           Dim quote = quotes.Single(Function(q) q.StartsWith(shown & " "))
                           g.TextBox1.Text = reply(quote, shown)
                           g.Check.PerformClick()
                           ' Each row holds the quote, the score from Label3, the right answer
                           ' from Label1, and Label2 only when it is visible, else an empty
                           ' string.
                           rounds.Add({quote, g.Label3.Text, g.Label1.Text, If(g.Label2.Visible, g.Label2.Text, "")})
                       Else
                           g.NextButton.PerformClick()
                       End If
                   End Sub)
            Assert.True(f.Visible)
            ' End_of_Quotes is shown as Game closes, so it is still open here.
            seen.AddRange(Application.OpenForms.OfType(Of QuoteCoach.End_of_Quotes)().ToList())
            ' Pressing OK closes End_of_Quotes so no window is left open for the next test.
            seen.OfType(Of QuoteCoach.End_of_Quotes).ToList().ForEach(Sub(e) e.OK_Button.PerformClick())
        End Using
        Return seen
    End Function

    <Fact>
    Public Sub RightAnswerScoresAndWrongOneShowsBothAnswers()
        Dim rounds As New List(Of String())
        Play({"Famous" & vbLf & "one two three four five" & vbLf & "six seven eight nine ten" & vbLf}, {0},
             Function(q, shown) If(rounds.Count = 0, q.Substring(shown.Length + 1), "wrong words"), rounds)
        Assert.Equal(2, rounds.Count)
        ' For "one two three four five", Label1 is "... four five " and Label2 stays hidden, with
        ' a score of 1.
        Assert.Equal({"1", "... " & String.Join(" ", rounds(0)(0).Split(" "c).Skip(3)) & " ", ""}, rounds(0).Skip(1))
        ' A wrong answer keeps the score at 1 and shows the typed words in Label2 in the same
        ' dotted form.
        Assert.Equal({"1", "... " & String.Join(" ", rounds(1)(0).Split(" "c).Skip(3)) & " ", "... wrong words "}, rounds(1).Skip(1))
    End Sub

    <Fact>
    Public Sub AsksEveryQuoteOfTheTickedListsOnceThenEnds()
        Dim rounds As New List(Of String())
        Dim seen = Play({"One" & vbLf & "alpha beta gamma" & vbLf, "Unticked" & vbLf & "never asked here" & vbLf,
                         "Three" & vbLf & "delta epsilon zeta" & vbLf & "eta theta iota kappa" & vbLf & "lambda mu" & vbLf},
                        {0, 2}, Function(q, shown) "", rounds)
        ' The quotes are sorted because the order of asking is not fixed; each quote of lists 0
        ' and 2 appears once, and none from Unticked.
        Assert.Equal({"alpha beta gamma", "delta epsilon zeta", "eta theta iota kappa", "lambda mu"},
                     rounds.Select(Function(r) r(0)).OrderBy(Function(q) q))
        ' One Game, then End_of_Quotes, already closed by OK in Play.
        Assert.Equal(2, seen.Count)
        Assert.IsType(Of QuoteCoach.End_of_Quotes)(seen(1))
        Assert.False(seen(1).Visible)
    End Sub

    <Fact>
    Public Sub SkipsOneWordQuotesAndEndsAtOnceWhenNoQuoteIsLeft()
        Dim rounds As New List(Of String())
        ' "single" has only one word, so it never becomes a round.
        Play({"Mixed" & vbLf & "single" & vbLf & "two words here" & vbLf}, {0}, Function(q, shown) "", rounds)
        Assert.Equal({"two words here"}, rounds.Select(Function(r) r(0)))
        rounds.Clear()
        ' A list holding only its title gives no round, and End_of_Quotes still ends the game.
        Dim seen = Play({"Only a title" & vbLf}, {0}, Function(q, shown) "", rounds)
        Assert.Empty(rounds)
        Assert.IsType(Of QuoteCoach.End_of_Quotes)(seen.Last())
    End Sub

    <Fact>
    Public Sub StartWithNothingTickedOpensNoGame()
        NewFolder("Famous" & vbLf & "to be or not to be" & vbLf)
        Dim seen As New List(Of Form)
        Using f As New QuoteCoach.Form1()
            f.Show()
            Answer(f, AddressOf f.StartButton.PerformClick, Sub(w)
                                                               seen.Add(w)
                                                               w.Close()
                                                           End Sub)
        End Using
        ' StartButton_Click shows its message and exits before writing Chosen.txt, so the one
        ' window seen is not a Game.
        Assert.Single(seen)
        Assert.IsNotType(Of QuoteCoach.Game)(seen(0))
    End Sub
End Class
