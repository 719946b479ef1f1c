''' <summary>
''' Lists the saved quotes and removes the chosen one while keeping the numbered Quotes files in an
''' unbroken run. Load shows the first line of Quotes1.txt upward, so a list index plus one is the
''' file number. OK deletes that file and Chosen.txt, then moves the highest-numbered quote into the
''' hole. The load loop and the Edit form both open files by number, so they depend on that run
''' staying unbroken.
''' </summary>
Public Class Dialog2

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        IO.File.Delete("c:/FenvaRex/QuoteCoach/Chosen.txt")

        Dim x As Integer
        Dim di As New IO.DirectoryInfo("c:/FenvaRex/QuoteCoach")
        x = di.GetFiles().Length
        For i = 0 To x - 1
            ' SelectedIndex is zero-based, so selecting the first entry deletes Quotes1.txt.
            IO.File.Delete("c:/FenvaRex/QuoteCoach/Quotes" & ListBox1.SelectedIndex + 1 & ".txt")
        Next

        Dim num As Integer
        Dim filename As String
        Dim sr As IO.StreamReader
        Dim sw As IO.StreamWriter
        ' Read after the deletions, so only the remaining files are listed; each full name starts
        ' with the 29-character prefix c:/FenvaRex/QuoteCoach/Quotes before its number.
        Dim arrays As String() = IO.Directory.GetFiles("c:/FenvaRex/QuoteCoach/")
        ' The gap search needs the files in number order, Quotes2 before Quotes10; GetFiles gives no set order on Linux.
        Array.Sort(arrays, Function(a, b) Val(a.Substring(29)).CompareTo(Val(b.Substring(29))))
        Dim prevnum As Integer
        If arrays.Length > 0 Then
            ' Drops the first 29 and the last 4 characters, then parses the rest; Convert.ToInt32
            ' throws on non-digit text.
            filename = arrays(0).Substring(29, arrays(0).Length - 29)
            filename = filename.Substring(0, filename.Length - 4)
            num = Convert.ToInt32(filename)
            ' A lowest number of 2 means Quotes1 was removed; the n files left are then numbered 2
            ' to n+1, and Quotes(n+1), the last one, is moved to Quotes1.
            If num = 2 Then
                sr = New IO.StreamReader("c:/FenvaRex/QuoteCoach/Quotes" & arrays.Length + 1 & ".txt")
                Dim L As String = sr.ReadToEnd
                sr.Close()
                IO.File.Delete("c:/FenvaRex/QuoteCoach/Quotes" & arrays.Length + 1 & ".txt")
                sw = New IO.StreamWriter("c:/FenvaRex/QuoteCoach/Quotes1.txt")
                sw.Write(L)
                sw.Close()

            Else
                For j = 1 To di.GetFiles().Length - 1
                    prevnum = num
                    filename = arrays(j).Substring(29, arrays(j).Length - 29)
                    filename = filename.Substring(0, filename.Length - 4)
                    num = Convert.ToInt32(filename)
                    ' A step above one marks the hole; e.g. with 1, 2, 4 and 5 left after deleting
                    ' Quotes3, arrays.Length is 4, so Quotes5 is moved to (2+4)/2, which is
                    ' Quotes3.
                    If num - prevnum <> 1 Then
                        sr = New IO.StreamReader("c:/FenvaRex/QuoteCoach/Quotes" & arrays.Length + 1 & ".txt")
                        Dim L As String = sr.ReadToEnd
                        sr.Close()
                        IO.File.Delete("c:/FenvaRex/QuoteCoach/Quotes" & arrays.Length + 1 & ".txt")
                        sw = New IO.StreamWriter("c:/FenvaRex/QuoteCoach/Quotes" & (num + prevnum) / 2 & ".txt")
                        sw.Write(L)
                        sw.Close()
                    End If
                Next
            End If
        End If
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Dialog2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        OK_Button.Show()
        ListBox1.Items.Clear()
        Dim i As Integer
        Dim di As New IO.DirectoryInfo("c:/FenvaRex/QuoteCoach")
        ' Only the quote lists are counted, so a Chosen.txt left behind is not taken for one.
        i = di.GetFiles("Quotes*.txt").Length
        ' With no quote files the list holds only the message, and OK is hidden so nothing can be
        ' deleted.
        If i = 0 Then
            ListBox1.Items.Add("There are no quotes!")
            OK_Button.Hide()
        End If
        For j = 0 To i - 1
            Dim R As New IO.StreamReader("c:/FenvaRex/QuoteCoach/Quotes" & (j + 1) & ".txt")
            ListBox1.Items.Add(R.ReadLine)
            R.Close()
        Next
    End Sub
End Class
