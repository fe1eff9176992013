''' <summary>
''' Special characters: inserts the chosen character at the cursor of Form2's editor. The dialog
''' stays open, so several characters can be inserted one after the other.
''' </summary>
Public Class Form6

    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Special Characters"
            Label1.Text = "Characters:"
            Button1.Text = "Insert"
            Button2.Text = "Close"
        End If
        If ListBox1.Items.Count = 0 Then
            For Each c As Char In "©®™§¶†‡•…–—‰€£¥¢°±×÷¹²³¼½¾µαβγδπΣΩ∞≈≠≤≥←→↑↓„“”‚‘’«»‹›¿¡"
                ListBox1.Items.Add(c.ToString)
            Next
        End If
        ListBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        Form2.RichTextBox1.SelectedText = ListBox1.SelectedItem.ToString
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
