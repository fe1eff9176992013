''' <summary>
''' Cell editor of the CSV table. Form2 puts the current cell's value into TextBox1 before it shows
''' the dialog; OK writes the text back into that cell and marks the document as changed.
''' </summary>
Public Class Form10

    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Edit Field"
            Button2.Text = "Cancel"
        End If
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Form2.DataGridView1.CurrentCell.Value = TextBox1.Text
        Form2.afterFieldEdit()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
