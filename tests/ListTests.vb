Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class ListTests
    ''' <summary>
    ''' Reads Quotes1.txt up to QuotesN.txt, where N counts every file in the folder, so it needs no
    ''' other file there and no gap in the numbers.
    ''' </summary>
    Private Shared Function Files() As String()
        Return Enumerable.Range(1, Directory.GetFiles("c:/FenvaRex/QuoteCoach").Length).
            Select(Function(n) File.ReadAllText("c:/FenvaRex/QuoteCoach/Quotes" & n & ".txt")).ToArray()
    End Function

    ''' <summary>Presses button on the main window and, in the Edit it opens, records the text shown, types text and
    ''' presses OK, or Cancel where text is Nothing.</summary>
    Private Shared Function EditWith(f As QuoteCoach.Form1, button As Button, text As String) As String
        ' Stays Nothing if no Edit was opened.
        Dim shown As String = Nothing
        Answer(f, AddressOf button.PerformClick, Sub(w)
                                                     Dim ed = DirectCast(w, QuoteCoach.Edit)
                                                     shown = ed.TextBox1.Text
                                                     ' Nothing stands for Cancel, so the text is not
                                                     ' typed.
                                                     If text Is Nothing Then ed.Cancel_Button.PerformClick() : Return
                                                     ed.TextBox1.Text = text
                                                     ed.OK_Button.PerformClick()
                                                 End Sub)
        Return shown
    End Function

    <Fact>
    Public Sub EditShowsTheFileAndOkSavesIt()
        NewFolder("First" & vbLf & "a b c" & vbLf, "Second" & vbLf & "d e f" & vbLf)
        Using f As New QuoteCoach.Form1()
            f.Show()
            f.CheckedListBox1.SelectedIndex = 1
            ' Edit shows the file as stored, with its LF endings intact.
            Assert.Equal("Second" & vbLf & "d e f" & vbLf, EditWith(f, f.EditButton, "Renamed" & vbCrLf & "g h i"))
            ' The saved file is the typed text plus Environment.NewLine, and Quotes1.txt is
            ' untouched.
            Assert.Equal({"First" & vbLf & "a b c" & vbLf, "Renamed" & vbCrLf & "g h i" & Environment.NewLine}, Files())
            ' After OK, the Chosen.txt that EditList wrote is no longer there.
            Assert.False(File.Exists("c:/FenvaRex/QuoteCoach/Chosen.txt"))
            ' The list is selected again because the reload in EditButton_Click clears and refills
            ' it.
            f.CheckedListBox1.SelectedIndex = 1
            ' Cancel keeps the saved text, which Edit shows again.
            Assert.Equal("Renamed" & vbCrLf & "g h i" & Environment.NewLine, EditWith(f, f.EditButton, Nothing))
            Assert.Equal({"First", "Renamed"}, f.CheckedListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub NewAddsTheNextListOnOkAndNoneOnCancel()
        NewFolder("First" & vbLf & "a b c" & vbLf)
        Using f As New QuoteCoach.Form1()
            f.Show()
            ' NewButton_Click creates Quotes2.txt empty before Edit opens, so Edit shows an empty
            ' text.
            Assert.Equal("", EditWith(f, f.NewButton, "Added" & vbCrLf & "d e f"))
            Assert.Equal({"First" & vbLf & "a b c" & vbLf, "Added" & vbCrLf & "d e f" & Environment.NewLine}, Files())
            ' On Cancel, EditList returns something other than OK, so Quotes3.txt is deleted
            ' again.
            EditWith(f, f.NewButton, Nothing)
            Assert.Equal(2, Files().Length)
            Assert.Equal({"First", "Added"}, f.CheckedListBox1.Items.Cast(Of String)())
        End Using
    End Sub

    <Fact>
    Public Sub DeleteKeepsTheFilesNumberedWithoutGap()
        ' Eleven lists make the numbering reach two digits with Quotes10.txt and Quotes11.txt.
        Dim lists = Enumerable.Range(1, 11).Select(Function(n) "L" & n & vbLf & "quote " & n & vbLf).ToList()
        NewFolder(lists.ToArray())
        Using f As New QuoteCoach.Form1()
            f.Show()
            ' Closing Edit with its X leaves Chosen.txt behind.
            f.CheckedListBox1.SelectedIndex = 0
            Answer(f, AddressOf f.EditButton.PerformClick, Sub(w) w.Close())
            ' The first, a middle and the last two titles are deleted; Nothing presses OK with no
            ' selection.
            For Each title In {"L1", "L6", "L10", "L11", Nothing}
                Answer(f, AddressOf f.DeleteButton.PerformClick,
                       Sub(w)
                           Dim d = DirectCast(w, QuoteCoach.Dialog2)
                           If title IsNot Nothing Then d.ListBox1.SelectedIndex = d.ListBox1.Items.IndexOf(title)
                           d.OK_Button.PerformClick()
                       End Sub)
                ' "L6" rebuilds its contents as "L6", LF, "quote 6", LF; with Nothing, no list is
                ' removed.
                If title IsNot Nothing Then lists.Remove(title & vbLf & "quote " & title.Substring(1) & vbLf)
                ' Files fails on a numbering gap, and sorting ignores which file number each
                ' remaining list moved to.
                Assert.Equal(lists.OrderBy(Function(l) l), Files().OrderBy(Function(l) l))
                ' The reload in Form1_Load shows one title per remaining file.
                Assert.Equal(lists.Count, f.CheckedListBox1.Items.Count)
            Next
        End Using
    End Sub
End Class
