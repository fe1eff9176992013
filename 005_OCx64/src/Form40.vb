''' <summary>
''' Creates a folder in the active pane: initForm proposes a default name in the current language,
''' and Button1 builds the path from Form2.Location or Location_b, refuses a name already in use,
''' creates the folder and has Form1 read the pane again.
''' </summary>
Public Class Form40

    Public Sub initForm()
        On Error Resume Next
        TextBox1.Text = "Neuer Ordner"
        If Form2.lang.Text = "1" Then
            Me.Text = "New Folder"
            Label1.Text = "Name of the new folder:"
            Button2.Text = "Cancel"
            TextBox1.Text = "New folder"
        End If
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim pfad As String
        ' A name of only spaces counts as empty, and the trimmed name is used, so "  Photos "
        ' becomes "Photos".
        If Trim(TextBox1.Text) = "" Then Exit Sub
        ' The new folder goes into the active pane's folder, which ends in "\".
        If Form2.Fenster.Text = "2" Then
            pfad = Form2.Location_b.Text & Trim(TextBox1.Text)
        Else
            pfad = Form2.Location.Text & Trim(TextBox1.Text)
        End If
        ' An existing file or folder of that name keeps the dialog open for another name.
        If My.Computer.FileSystem.DirectoryExists(pfad) Or My.Computer.FileSystem.FileExists(pfad) Then
            If Form2.lang.Text = "1" Then
                MsgBox("An object with this name already exists.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Ein Objekt mit diesem Namen existiert bereits.", MsgBoxStyle.Information, Me.Text)
            End If
            TextBox1.SelectAll()
            Exit Sub
        End If
        ' Cleared so that only a failure of MkDir, which On Error Resume Next would pass over,
        ' shows the message and keeps the dialog open.
        Err.Clear()
        MkDir(pfad)
        If Err.Number <> 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The folder could not be created.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Ordner konnte nicht erstellt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        Form1.EinlesenLokal()
        Me.Close()
    End Sub
End Class
