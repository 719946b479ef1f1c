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
        ' With no list chosen, Game would have no quote to ask.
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

    Private Sub NewButton_Click(sender As Object, e As EventArgs) Handles NewButton.Click
        Dim num As Integer = CheckedListBox1.Items.Count + 1
        IO.File.Create("c:/FenvaRex/QuoteCoach/Quotes" & num & ".txt").Close()
        ' A new list that is not saved would stay empty, so it is deleted again.
        If EditList(num - 1) <> DialogResult.OK Then IO.File.Delete("c:/FenvaRex/QuoteCoach/Quotes" & num & ".txt")
        Form1_Load(sender, e)
    End Sub

    Private Sub EditButton_Click(sender As Object, e As EventArgs) Handles EditButton.Click
        If CheckedListBox1.SelectedIndex = -1 Then
            MsgBox("Select a list of quotes first.")
            Exit Sub
        End If
        EditList(CheckedListBox1.SelectedIndex)
        Form1_Load(sender, e)
    End Sub

    Private Sub DeleteButton_Click(sender As Object, e As EventArgs) Handles DeleteButton.Click
        Using d As New Dialog2
            d.ShowDialog(Me)
        End Using
        Form1_Load(sender, e)
    End Sub

    ''' <summary>
    ''' Opens a fresh Edit on the list with the given zero-based index, which it reads from Chosen.txt.
    ''' </summary>
    Private Function EditList(index As Integer) As DialogResult
        IO.File.WriteAllText("c:/FenvaRex/QuoteCoach/Chosen.txt", index & vbCrLf)
        Using f As New Edit
            Return f.ShowDialog(Me)
        End Using
    End Function
End Class
