''' <summary>OCHelp: the help viewer, through its own Form1 with the OCx64.och shipped beside it.</summary>
<Collection("UI")>
Public Class OCHelpTests
    Private Function ShownText() As String
        Return OCHelp.My.MyProject.Forms.Form1.RichTextBox1.Text
    End Function

    <Fact>
    Public Sub Topic_from_the_command_line_is_shown()
        Ui.CloseBoxes()
        Dim f = OCHelp.My.MyProject.Forms.Form1
        f.Show()
        Ui.CloseBoxes()
        f.Hilfethema("44")
        Assert.Contains("Der Editor", ShownText())
        f.Hilfethema("44EN")
        Assert.Contains("The Editor", ShownText())
        Assert.Empty(Ui.Seen)
    End Sub
End Class
