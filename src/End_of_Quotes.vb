''' <summary>
''' Tells the learner that every quote of the game has been asked.
''' </summary>
Public Class End_of_Quotes

    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub
End Class
