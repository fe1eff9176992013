''' <summary>
''' Text modules of /textbausteine, one file each in WorkDir\Textbausteine\. Insert puts the
''' module on the clipboard, for OCEdit to paste.
''' </summary>
Public Class Form61
    ''' <summary>
    ''' Every module lives at Ordner &amp; name &amp; ".txt"; the trailing "\" lets the name be
    ''' appended directly.
    ''' </summary>
    Dim Ordner As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Textbausteine\"

    Private Sub Form61_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Text modules"
            Button1.Text = "New"
            Button2.Text = "Save"
            Button3.Text = "Delete"
            Button4.Text = "Insert"
        End If
        loadList()
    End Sub

    Sub loadList()
        On Error Resume Next
        ListBox1.Items.Clear()
        ' Only .txt files are listed, shown without their extension, so each entry maps back to
        ' its file by adding ".txt" again.
        For Each fi As IO.FileInfo In New IO.DirectoryInfo(Ordner).GetFiles("*.txt")
            ListBox1.Items.Add(IO.Path.GetFileNameWithoutExtension(fi.Name))
        Next
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        TextBox2.Text = ListBox1.SelectedItem.ToString
        TextBox1.Text = IO.File.ReadAllText(Ordner & TextBox2.Text & ".txt")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing the selection and both boxes starts a new module; Save then writes it under
        ' whatever name is typed.
        ListBox1.ClearSelected()
        TextBox2.Text = ""
        TextBox1.Text = ""
        TextBox2.Focus()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Or evaluates all three tests; InStr rejects "\" on its own, whether or not
        ' GetInvalidFileNameChars lists it on the running system, because the name is joined
        ' straight to the folder path.
        If Trim(TextBox2.Text) = "" Or TextBox2.Text.IndexOfAny(IO.Path.GetInvalidFileNameChars) >= 0 Or InStr(TextBox2.Text, "\") > 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Enter a valid name for the text module.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Geben Sie einen gültigen Namen für den Textbaustein ein.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        ' CreateDirectory does nothing when the folder exists, so the first save also creates it;
        ' a save under an existing name overwrites that module.
        My.Computer.FileSystem.CreateDirectory(Ordner)
        IO.File.WriteAllText(Ordner & TextBox2.Text & ".txt", TextBox1.Text)
        ' The name is kept before loadList rebuilds the list, so the saved module can be selected
        ' again, which reloads it through SelectedIndexChanged.
        Dim n As String = TextBox2.Text
        loadList()
        ListBox1.SelectedItem = n
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        My.Computer.FileSystem.DeleteFile(Ordner & ListBox1.SelectedItem.ToString & ".txt")
        ' After the file is deleted the boxes are cleared through Button1_Click and the list is
        ' read again without the deleted entry.
        Button1_Click(Me, e)
        loadList()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next
        ' An empty module leaves the clipboard as it is.
        If TextBox1.Text = "" Then Exit Sub
        Clipboard.SetText(TextBox1.Text)
        ' The window stays open (as /ascii's): under X the clipboard's content ends with the program that set it.
    End Sub

End Class
