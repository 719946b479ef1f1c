''' <summary>
''' The main window: lists the stored quote lists by their first line.
''' </summary>
Public Class Form1

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        IO.Directory.CreateDirectory("c:/FenvaRex/QuoteCoach")
        CheckedListBox1.Items.Clear()
        Dim i As Integer
        Dim di As New IO.DirectoryInfo("c:/FenvaRex/QuoteCoach")
        ' Only the quote lists are counted, so a Chosen.txt left behind is not taken for one.
        i = di.GetFiles("Quotes*.txt").Length
        For j = 0 To i - 1
            Dim R As New IO.StreamReader("c:/FenvaRex/QuoteCoach/Quotes" & (j + 1) & ".txt")
            CheckedListBox1.Items.Add(R.ReadLine)
            R.Close()
        Next
    End Sub

    Private Sub StartButton_Click(sender As Object, e As EventArgs) Handles StartButton.Click
        ' Game would look for ever for a quote when no list is chosen.
        If CheckedListBox1.CheckedIndices.Count = 0 Then
            MsgBox("Tick a list of quotes first.")
            Exit Sub
        End If
        ' Game reads the zero-based index of each ticked list, one a line, and deletes the file.
        Dim sw As New IO.StreamWriter("c:/FenvaRex/QuoteCoach/Chosen.txt", False)
        For Each i As Integer In CheckedListBox1.CheckedIndices
            sw.WriteLine(i)
        Next
        sw.Close()
        Using g As New Game
            g.ShowDialog(Me)
        End Using
    End Sub
End Class
