''' <summary>
''' Asks for a bookmark name and saves it in the work directory as a one-line ".Bookmark" file
''' holding a folder path. initForm sets the English texts when lang is "1" and selects the proposed
''' name. Button1_Click checks the name, picks the path from the active pane, writes the file, then
''' has Form1 reload its bookmarks and closes.
''' </summary>
Public Class Form26

    ''' <summary>
    ''' Form1 proposes the name of the selected object or of the pane's folder.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Add Bookmark"
            Label1.Text = "Name of the bookmark:"
            Button2.Text = "Cancel"
        End If
        ' Selecting everything lets typing replace the proposed name at once.
        TextBox2.SelectAll()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim name As String = Trim(TextBox2.Text)
        If name = "" Then Exit Sub
        ' The bookmark leads to the selected folder, else to the folder of the active pane.
        Dim pfad As String = Form2.Location.Text
        Dim lv As ListView = Form1.ListView1
        If Form2.Fenster.Text = "2" Then
            pfad = Form2.Location_b.Text
            lv = Form1.ListView2
        End If
        If lv.SelectedItems.Count > 0 Then
            ' ".." is skipped so the parent entry never becomes the target; a selected file fails
            ' DirectoryExists and keeps the pane's folder.
            If lv.SelectedItems(0).Text <> ".." And My.Computer.FileSystem.DirectoryExists(pfad & lv.SelectedItems(0).Text) Then
                pfad = pfad & lv.SelectedItems(0).Text & "\"
            End If
        End If
        ' An existing name is refused, because Output mode would overwrite that file.
        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & name & ".Bookmark") Then
            If Form2.lang.Text = "1" Then
                MsgBox("A bookmark with this name already exists.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Ein Lesezeichen mit diesem Namen existiert bereits.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        ' Line 1 of the file is the folder that openFav opens.
        Err.Clear()
        FileOpen(1, Form2.WorkDir.Text & name & ".Bookmark", OpenMode.Output)
        PrintLine(1, pfad)
        FileClose(1)
        If Err.Number <> 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The bookmark could not be saved. Choose another name.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das Lesezeichen konnte nicht gespeichert werden. Wählen Sie einen anderen Namen.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        Form1.EinlesenFavoriten()
        Me.Close()
    End Sub
End Class
