''' <summary>
''' Rename dialog for the list in Form51: TextBox1 holds the old name, TextBox2 the new one. The file
''' in the folder of the selected row is renamed, and the row follows.
''' </summary>
Public Class Form52

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Rename"
            Label1.Text = "Old name:"
            Label2.Text = "New name:"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form12.renameSelected(Me, Form51.ListView1, TextBox1, TextBox2)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Selects the name without its extension once the dialog is open.
        Timer1.Enabled = False
        TextBox2.Focus()
        TextBox2.SelectionStart = 0
        If InStrRev(TextBox2.Text, ".") > 1 Then TextBox2.SelectionLength = InStrRev(TextBox2.Text, ".") - 1 Else TextBox2.SelectAll()
    End Sub

End Class
