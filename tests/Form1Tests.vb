Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class Form1Tests
    ''' <summary>Starts each test in an empty working folder holding the given quote lists.</summary>
    Public Shared Sub NewFolder(ParamArray lists As String())
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "c:/FenvaRex/QuoteCoach"))
        Directory.SetCurrentDirectory(folder)
        For i = 0 To lists.Length - 1
            File.WriteAllText("c:/FenvaRex/QuoteCoach/Quotes" & (i + 1) & ".txt", lists(i))
        Next
    End Sub

    <Fact>
    Public Sub ListsEveryStoredTitleInOrder()
        NewFolder("First" & vbLf & "a b c" & vbLf, "Second" & vbLf & "d e f" & vbLf)
        Using f As New QuoteCoach.Form1()
            f.Show()
            Assert.Equal({"First", "Second"}, f.CheckedListBox1.Items.Cast(Of String)())
        End Using
    End Sub
End Class
