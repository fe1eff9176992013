''' <summary>
''' Rename dialog for the list in Form36: TextBox1 holds the old name, TextBox2 the new one. The file
''' in the folder of the selected row is renamed, and the row follows.
''' </summary>
Public Class Form12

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
        renameSelected(Me, Form36.ListView1, TextBox1, TextBox2)
    End Sub

    ''' <summary>
    ''' Renames the file of the list's selected row (folder in column 1) from oldName to newName;
    ''' the row follows. Form52 does the same for the duplicate list in Form51.
    ''' </summary>
    Public Shared Sub renameSelected(ByVal dlg As Form, ByVal list As ListView, ByVal oldName As TextBox, ByVal newName As TextBox)
        On Error Resume Next
        If newName.Text = "" Or newName.Text = oldName.Text Then
            dlg.Close()
            Exit Sub
        End If
        Dim pfad As String = list.SelectedItems(0).SubItems(1).Text
        If My.Computer.FileSystem.FileExists(pfad & newName.Text) Then
            If Form1.lang.Text = "1" Then
                MsgBox("A file with this name already exists.", MsgBoxStyle.Information, dlg.Text)
            Else
                MsgBox("Es existiert bereits eine Datei mit diesem Namen.", MsgBoxStyle.Information, dlg.Text)
            End If
            Exit Sub
        End If
        System.IO.File.Move(pfad & oldName.Text, pfad & newName.Text)
        ' As with delete and copy, success is judged by whether the new file exists.
        If My.Computer.FileSystem.FileExists(pfad & newName.Text) Then
            list.SelectedItems(0).Text = newName.Text
            dlg.Close()
        Else
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, dlg.Text)
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, dlg.Text)
            End If
        End If
    End Sub

End Class
