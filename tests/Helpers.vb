Imports System.IO
Imports System.Windows.Forms

Public Module Helpers
    ''' <summary>Starts a test in an empty working folder holding the given quote lists.</summary>
    Public Sub NewFolder(ParamArray lists As String())
        Dim folder = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Path.Combine(folder, "c:/FenvaRex/QuoteCoach"))
        Directory.SetCurrentDirectory(folder)
        For i = 0 To lists.Length - 1
            File.WriteAllText("c:/FenvaRex/QuoteCoach/Quotes" & (i + 1) & ".txt", lists(i))
        Next
    End Sub

    ''' <summary>Runs click while a timer hands each window opened above main to answer, as a learner would;
    ''' after ten seconds it closes them instead, so a broken dialog fails the test rather than hanging it.</summary>
    Public Sub Answer(main As Form, click As Action, answer As Action(Of Form))
        Dim ticks = 0
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   Dim top = Application.OpenForms(Application.OpenForms.Count - 1)
                                   ticks += 1
                                   If top Is main Then Return
                                   If ticks > 200 Then top.Close() Else answer(top)
                               End Sub
            t.Start()
            click()
        End Using
    End Sub
End Module
