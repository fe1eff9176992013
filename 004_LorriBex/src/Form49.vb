''' <summary>
''' Asks for a name and creates that folder inside the current folder. initForm fills a default name
''' for the language. Button1 refuses a blank or taken name, creates the folder and then refreshes
''' Form3's folder list.
''' </summary>
Public Class Form49

    Public Sub initForm()
        On Error Resume Next
        ' The German default is set first, and the English branch overwrites it.
        TextBox1.Text = "Neuer Ordner"
        If Form4.lang.Text = "1" Then
            Me.Text = "New Folder"
            Label1.Text = "Name of the new folder:"
            Button2.Text = "Cancel"
            TextBox1.Text = "New folder"
        End If
        Me.ActiveControl = TextBox1
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The new folder goes into the current folder, which ends in "\".
        Dim pfad As String = Form4.Location.Text & Trim(TextBox1.Text)
        ' A blank name does nothing, without a message, and the dialog stays open.
        If Trim(TextBox1.Text) = "" Then Exit Sub
        ' A name that is taken keeps the dialog open for another one.
        If IO.Directory.Exists(pfad) Or IO.File.Exists(pfad) Then
            If Form4.lang.Text = "1" Then
                MsgBox("An object with this name already exists.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Ein Objekt mit diesem Namen existiert bereits.", MsgBoxStyle.Information, Me.Text)
            End If
            TextBox1.SelectAll()
            Exit Sub
        End If
        ' Errors are only noted under On Error Resume Next, so the old value is cleared to let
        ' Err.Number reflect MkDir alone. On failure the dialog stays open.
        Err.Clear()
        MkDir(pfad)
        If Err.Number <> 0 Then
            If Form4.lang.Text = "1" Then
                MsgBox("The folder could not be created.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Ordner konnte nicht erstellt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        ' Only the folder list changes.
        Form3.EinlesenLaufwerke()
        Me.Close()
    End Sub

End Class
