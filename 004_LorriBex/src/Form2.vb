''' <summary>
''' Import from the internet: Form12 (title with a trailing space) downloads each checked address
''' to TextBox2 as TextBox3 &amp; NNNNN.ext and then shows that folder.
''' </summary>
Public Class Form2

    Sub initForm()
        On Error Resume Next
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            TextBox2.Text = Form4.Location.Text
        End If
        If Form4.lang.Text = "1" Then
            Me.Text = "Import Photos"
            Label1.Text = "Address (URL) of a photo:"
            Button3.Text = "Add"
            Label2.Text = "Save in:"
            Label3.Text = "New file names begin with:"
            Button1.Text = "Import"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If Trim(TextBox1.Text) = "" Then Exit Sub
        CheckedListBox1.Items.Add(Trim(TextBox1.Text), True)
        TextBox1.Text = ""
        TextBox1.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If CheckedListBox1.CheckedItems.Count = 0 Then Exit Sub
        If Not System.IO.Directory.Exists(TextBox2.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The folder does not exist.", MsgBoxStyle.Exclamation, Me.Text) Else MsgBox("Der Ordner existiert nicht.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' Form12 appends prefix and number directly to the folder.
        If Strings.Right(TextBox2.Text, 1) = "\" Then
        Else
            TextBox2.Text = TextBox2.Text & "\"
        End If
        Me.Close()
        ' The trailing space selects the download in Form12; initForm would overwrite the title.
        Form12.initForm()
        If Form4.lang.Text = "1" Then Form12.Text = "Import Photos " Else Form12.Text = "Fotos importieren "
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub
End Class
