''' <summary>
''' Sort dialog. Form2 sets the English texts before initForm. OK sorts the lines of the selection,
''' or of the whole text when nothing is selected; the selection loses its formatting, as Form2's
''' warnings say.
''' </summary>
Public Class Form9

    Sub initForm()
        On Error Resume Next
        RadioButton1.Checked = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If Form2.RichTextBox1.SelectionLength = 0 Then Form2.RichTextBox1.SelectAll()
        Dim text As String = Form2.RichTextBox1.SelectedText
        ' A line break at the end of the selection stays at the end and is not sorted as a line.
        Dim lastBreak As String = ""
        If Strings.Right(text, 1) = vbLf Then
            lastBreak = vbLf
            text = Strings.Left(text, Len(text) - 1)
        End If
        Dim lines() As String = Split(text, vbLf)
        Array.Sort(lines, StringComparer.CurrentCultureIgnoreCase)
        If RadioButton2.Checked = True Then Array.Reverse(lines)
        Form2.RichTextBox1.SelectedText = Join(lines, vbLf) & lastBreak
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
