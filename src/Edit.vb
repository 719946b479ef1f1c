''' <summary>
''' Edits one quote: the number in Chosen.txt plus one names the Quotes file, load fills the text
''' box with that file's text, and OK writes the box back over it.
''' </summary>
Public Class Edit

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Dim num As Integer
        Dim sr As New IO.StreamReader("c:/FenvaRex/QuoteCoach/Chosen.txt")
        ' ReadLine returns text, which + 1 turns into a number, so 0 in Chosen.txt means
        ' Quotes1.txt.
        num = sr.ReadLine + 1
        sr.Close()
        ' False overwrites the file instead of appending, and WriteLine adds a line break after
        ' the text.
        Dim sw As New IO.StreamWriter("c:/FenvaRex/QuoteCoach/Quotes" & num & ".txt", False)
        sw.WriteLine(TextBox1.Text)
        sw.Close()
        IO.File.Delete("c:/FenvaRex/QuoteCoach/Chosen.txt")
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' Both buttons delete Chosen.txt, so it has to be written again before this form is opened
        ' again.
        IO.File.Delete("c:/FenvaRex/QuoteCoach/Chosen.txt")
        Me.Close()
    End Sub

    Private Sub Edit_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim num As Integer
        Dim sr As New IO.StreamReader("c:/FenvaRex/QuoteCoach/Chosen.txt")
        num = sr.ReadLine + 1
        sr.Close()
        sr = New IO.StreamReader("c:/FenvaRex/QuoteCoach/Quotes" & num & ".txt")
        TextBox1.Text = sr.ReadToEnd
        sr.Close()

    End Sub
End Class
