Imports System.IO

Public Class Game
    'Creates a 2D array (matrix) to stores the quote, [0,x], and if it has been used, [1,x]. Dimentions: x = quoteinteger. These are added when the form loads.
    Public quotesArray(1, 0) As String
    ''' <summary>
    ''' splitPoint is the index of the last word shown, so the hidden part starts at splitPoint + 1.
    ''' </summary>
    Public splitPoint As Integer                'Stores a point which works out the middle which you would have to right the first half. Used for grading.
    ''' <summary>
    ''' splitquote is kept between game and Check_Click, which reads the hidden words from it.
    ''' </summary>
    Public splitquote() As String               'Splits the quote into an array.
    Public Score As Integer                     'Stores the score.
    Private Sub Game_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        NextButton.Hide()                                   'Next Button
        Label1.Hide()                                       'Label1 is for the Users correct work
        Label2.Hide()                                       'Label2 is for the wrong worked inputed by the user.
        Label1.ForeColor = System.Drawing.Color.Green       'Makes Label1 Green
        ' TextBox1 is multiline, but Enter still presses Check as long as AcceptsReturn is left
        ' False.
        Me.AcceptButton = Check

        'Diemnsions the array as the number of Quotes lists selected.
        'Reads the quotes list randomizer.
        Dim noOfLines As Integer = File.ReadAllLines("c:/FenvaRex/QuoteCoach/Chosen.txt").Length
        Dim chosenListArray(noOfLines - 1) As Integer
        'Reads the quotes list randomizer.
        Dim chosenList As New StreamReader("c:/FenvaRex/QuoteCoach/Chosen.txt")
        For i = 0 To noOfLines - 1
            ' Each line is converted to Integer, so a non-numeric line in Chosen.txt throws here.
            chosenListArray(i) = chosenList.ReadLine
        Next
        'Next line is to close the document!!!
        chosenList.Close()
        'Adds the quotes to the array
        Dim noOfQuotesInChoosenList As Integer
        For i = 0 To chosenListArray.Length - 1           'Reads how many quotes there are to be read. (each quotesList)
            'Finds out how many location are going to be input and redimenstions the array to hold them.
            noOfQuotesInChoosenList = File.ReadAllLines("c:/FenvaRex/QuoteCoach/Quotes" & chosenListArray(i) + 1 & ".txt").Length
            ' The first line of each list is a header, skipped below, so it is not counted as a
            ' quote.
            noOfQuotesInChoosenList -= 1
            ' Length counts both rows, so half of it is the number of quote columns.
            Dim markEnd As Integer = quotesArray.Length / 2    'Sets an End Marker for the end of the quotes.
            If i = 0 Then                                       'Nothing is queued before the first list.
                ' ReDim Preserve can only change the last dimension, which is why quotes are
                ' indexed by the second dimension and the row by the first.
                ReDim Preserve quotesArray(1, noOfQuotesInChoosenList - 1)
            Else
                ' Example: with 3 quotes stored and a list of 4, the upper bound becomes 3 + 4 - 1
                ' = 6. markEnd becomes 4, so the new quotes go into columns 3 to 6.
                ReDim Preserve quotesArray(1, (quotesArray.Length / 2) + noOfQuotesInChoosenList - 1)
                markEnd += 1                                    'New quotes go after the ones already stored.
            End If
            'Opens the first quote collection
            Dim quotes As New StreamReader("c:/FenvaRex/QuoteCoach/Quotes" & chosenListArray(i) + 1 & ".txt")
            quotes.ReadLine()                          'Throw away the first line.
            For s = 0 To noOfQuotesInChoosenList - 1        'Reads the QuotesLists, if there is 5 quotes they are is doing this 5 times
                quotesArray(0, (markEnd + s) - 1) = quotes.ReadLine 'Rewrite 1st Quote to Array for no1, when s=1 rewrite to no2 etc.
            Next
            'Each group of lists go here. Starts in side the array then the next start.
            quotes.Close()                              'Closes the Current .txt file thats been read.
        Next
        'This code deletes the Chosen.txt list because of saftey and cybercrime reasons don your like that other people can type in words that you are going to eventually read. Could be silly wording or theft.
        File.Delete("c:/FenvaRex/QuoteCoach/Chosen.txt")

        'This for next makes the second array a, if forexample array 1 is " " then the array 2 will be a ' n ' .. This is used for the next section so you do get the same quote twice.
        For i = 0 To quotesArray.Length / 2 - 1
            ' Empty slots and one-word quotes, which game cannot split, are marked "y" so the
            ' random pick in game never lands on them.
            If Split(quotesArray(0, i), " ").Length >= 2 Then
                quotesArray(1, i) = "n"
            Else
                quotesArray(1, i) = "y"
            End If
        Next
        NextButton_Click(sender, e)                         'Activates the Games, or ends them at once if no quote is left
    End Sub
    Private Sub game()
        'The Game
        'Creates 'Easy Pull Quote'
        Dim quoteChoosen As Integer                         'Holds a number which is used to decide which quote will be displayed next.
        Dim r As New Random()
        Dim quoteUsed As Boolean = False
        ' This loop only ends if an "n" remains. NextButton_Click checks for one before calling
        ' game.
        Do While quoteUsed = False                                   'Randomly choses a quote
            ' The upper bound of Random.Next is exclusive, so the pick is 0 to columns - 1.
            quoteChoosen = r.Next(0, (quotesArray.Length / 2))      'Choses a number for the random function to generate.
            If quotesArray(1, quoteChoosen) = "n" Then quoteUsed = True 'If the value in (1, x) is n then the quote has not been used and therefore can be used and then is flaged as been used.
        Loop
        If Split(quotesArray(0, quoteChoosen), " ").Length >= 2 Then      'If the quote is greater than 2 words it does this code
            'Spilits the quote up into a 1D Array
            splitquote = Split(quotesArray(0, quoteChoosen), " ")
            'Adds the quote in parts so the user can fill in the blank text
            Quote.Text = """"
            ' CInt rounds halves to even, so 4 words give (3)/2 = 1.5 → 2 and 6 words give 2.5 →
            ' 2. With 5 words, 4/2 = 2 shows words 0 to 2 and hides words 3 and 4.
            splitPoint = CInt((splitquote.Length - 1) / 2)
            For i = 0 To splitPoint
                Quote.Text += splitquote(i) & Space(1)
            Next
            Quote.Text += """"
            quotesArray(1, quoteChoosen) = "y"
        End If
    End Sub
    Private Sub Check_Click(sender As Object, e As EventArgs) Handles Check.Click
        'Checking
        'Set up Buttons and stops as the first thing you will have to press next, this could be set dim to false later if you want to make a revise type thing.
        TextBox1.Hide()
        Label1.Show()
        Label2.Show()
        ' Answers are appended with +=, so both labels keep this prefix.
        Label1.Text = "... "
        Label2.Text = "... "

        'Change the Index of all the arrays to be coorent so it will always be 0 - ... for each array.
        'Removes spaces, An array Which can have many quotes.
        Dim answerWords() As String = Split(TextBox1.Text, " ")
        'Holds all the missing words in a 1D Array
        Dim missingWordArray((splitquote.Length - 1) - (splitPoint + 1)) As String
        Dim allCorrect As Boolean = True
        'Adds the missing words to the array
        For i = 0 To missingWordArray.Length - 1
            ' The i-th hidden word sits at splitPoint + 1 + i, the word after the last one shown.
            missingWordArray(i) = splitquote(splitPoint + 1 + i)          'Adds the missing words to the array.
        Next
        'Holds whether each word the user typed is correct.
        Dim checkArray(answerWords.Length - 1) As Boolean

        ' When the word counts differ, checkArray stays all False and no point is given. Splitting
        ' on single spaces means a double space adds an empty word and changes the count.
        If answerWords.Length = missingWordArray.Length Then           'Checks in the lengonc is the same for both the document and the missing array.

            'For to check if each word is correct
            For i = 0 To answerWords.Length - 1
                If answerWords(i) = missingWordArray(i) Then checkArray(i) = True         'Marks the word as correct
            Next
        End If

        'For Next to check if there are any missing
        For i = 0 To checkArray.Length - 1
            If checkArray(i) = False Then allCorrect = False
        Next
        If allCorrect = True Then
            'Sets up Score
            Score += 1
            Label3.Text = Score
        End If
        For i = 0 To missingWordArray.Length - 1        'Puts gap fdilling words into the correct answer place
            Label1.Text += missingWordArray(i) & " "
        Next
        ' Label2 is still filled below but stays hidden when every word matched.
        If allCorrect = True Then Label2.Hide()        'Hides the if the answer is fully correct
        For i = 0 To answerWords.Length - 1                'Shows the users answer
            Label2.Text += answerWords(i) & " "
        Next
        Check.Hide()                                    'Sets up Buttons
        NextButton.Show()
        Me.AcceptButton = NextButton
    End Sub
    Private Sub NextButton_Click(sender As Object, e As EventArgs) Handles NextButton.Click
        TextBox1.Show()                                 'Changes Text boxes back
        Label1.Hide()
        Label2.Hide()
        Dim noMoreQuotes As Boolean = True
        For i = 0 To quotesArray.Length / 2 - 1         'Defines if the user is out of quotes. so if quotesArray(1, x) there is still a "n" in than continue.
            If quotesArray(1, i) = "n" Then noMoreQuotes = False
        Next
        If noMoreQuotes = False Then
            NextButton.Hide()
            Check.Show()
            Me.AcceptButton = Check
            Quote.Text = ""
            TextBox1.Text = ""
            game()
        Else
            'You have no more left so, goes to the end of quotes part
            End_of_Quotes.Show()
            Close()
        End If
    End Sub
End Class
