Public Class Form41

    ''' <summary>
    ''' The caller sets the title, symbol and a target from the other pane first; the title
    ''' "Verschieben"/"Move" makes it a move.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Label1.Text = "Destination folder:"
        End If
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        ' Form1 has already set the start folder of its dialog to the other pane.
        If TextBox1.Text <> "" Then Form1.FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If Form1.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = Form1.FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The destination folder does not exist.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der Zielordner existiert nicht.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        Form2.DateiOpsZielpfad.Text = TextBox1.Text
        If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) <> "\" Then Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"

        ' This dialog stays open but unseen behind the progress dialog.
        Me.Opacity = 0
        Form5.PictureBox1.Image = PictureBox1.Image
        Form5.Text = Me.Text
        If Me.Text = "Verschieben" Or Me.Text = "Move" Then
            Form5.Label1.Text = "Verschieben wird vorbereitet..."
            If Form2.lang.Text = "1" Then Form5.Label1.Text = "Moving is being prepared..."
        Else
            Form5.Label1.Text = "Kopieren wird vorbereitet..."
            If Form2.lang.Text = "1" Then Form5.Label1.Text = "Copying is being prepared..."
        End If
        Form5.initForm()
        Form5.CheckBox1.Visible = (Form5.Text = "Kopieren" Or Form5.Text = "Copy")
        Form5.ShowDialog()
        Me.Close()
    End Sub
End Class
