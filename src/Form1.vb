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
End Class
