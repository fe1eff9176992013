''' <summary>
''' Fills TextBox1 with one line per selected file of the active pane. Each line holds the hash that
''' Form2.CalculateMD5 leaves in Form2.MD5, then two spaces and the name.
''' </summary>
Public Class Form19

    ''' <summary>
    ''' Lists the MD5 of every selected file of the active pane; folders and ".." are left out.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Show MD5"
            Button1.Text = "Close"
        End If
        Dim lv As ListView = Form1.ListView1
        Dim pfad As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then
            lv = Form1.ListView2
            pfad = Form2.Location_b.Text
        End If
        Me.Cursor = Cursors.WaitCursor
        TextBox1.Text = ""
        For i As Integer = 0 To lv.SelectedItems.Count - 1
            ' FileExists is false for folders and "..", so they get no line.
            If My.Computer.FileSystem.FileExists(pfad & lv.SelectedItems(i).Text) Then
                ' The hash is read from Form2.MD5 right after this call, so the two steps must
                ' stay together.
                Form2.CalculateMD5(pfad & lv.SelectedItems(i).Text)
                TextBox1.AppendText(Form2.MD5.Text & "  " & lv.SelectedItems(i).Text & vbCrLf)
            End If
        Next
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
