''' <summary>
''' Import from a folder or memory card: Form8 (Action "2") copies every photo below TextBox1 to
''' TextBox3 as TextBox2 &amp; NNNNN.ext, with CheckBox1 only those dated today.
''' </summary>
Public Class Form11

    Sub initForm()
        On Error Resume Next
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            TextBox3.Text = Form4.Location.Text
        End If
        If Form4.lang.Text = "1" Then
            Me.Text = "Import Photos"
            Label1.Text = "Import from (folder or memory card):"
            Label3.Text = "Import to:"
            Label2.Text = "New file names begin with:"
            CheckBox1.Text = "Import only photos of today"
            Button1.Text = "Import"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If Not System.IO.Directory.Exists(TextBox1.Text) Or Not System.IO.Directory.Exists(TextBox3.Text) Then
            If Form4.lang.Text = "1" Then MsgBox("The folder does not exist.", MsgBoxStyle.Exclamation, Me.Text) Else MsgBox("Der Ordner existiert nicht.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        ' The copies are named TempField & prefix & number, so the target ends in "\".
        If Strings.Right(TextBox3.Text, 1) = "\" Then
        Else
            TextBox3.Text = TextBox3.Text & "\"
        End If
        ' A used Form8 would close the main form (cmdSearch), so a fresh one is taken.
        Form8.Close()
        ' Form8 compares the subfolders it finds, written with "\", against dirPath.
        Form8.dirPath.Text = Replace(TextBox1.Text, "/", "\")
        Form8.TempField.Text = TextBox3.Text
        Form8.MinSizeX.Text = "0"
        Form8.MinSizeY.Text = "0"
        Form8.MaxSizeX.Text = "99999"
        Form8.MaxSizeY.Text = "99999"
        Form8.SelColor.Text = ""
        Form8.Action.Text = "2"
        Me.Close()
        Form12.initForm()
        If Form4.lang.Text = "1" Then Form12.Text = "Import Photos" Else Form12.Text = "Fotos importieren"
        Form12.Timer1.Enabled = True
        Form12.ShowDialog()
    End Sub
End Class
