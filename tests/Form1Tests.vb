Imports Xunit

Public Class Form1Tests
    <Fact>
    Public Sub ListsEveryStoredTitleInOrder()
        NewFolder("First" & vbLf & "a b c" & vbLf, "Second" & vbLf & "d e f" & vbLf)
        Using f As New QuoteCoach.Form1()
            f.Show()
            ' Form1_Load reads each file's first line in number order, so Quotes1.txt gives First
            ' and Quotes2.txt gives Second.
            Assert.Equal({"First", "Second"}, f.CheckedListBox1.Items.Cast(Of String)())
        End Using
    End Sub
End Class
