''' <summary>
''' Confirms and deletes the paths listed in Form2.DateiOps. The caller sets the question, and the
''' link shows the paths. Button1 deletes each path, notes whether any failed, reports that once,
''' rereads Form1's local listing and closes.
''' </summary>
Public Class Form7

    ''' <summary>
    ''' The caller sets the question in Label1, the symbol and, for several objects, LinkLabel1.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Delete"
            Button1.Text = "Delete"
            Button2.Text = "Cancel"
            LinkLabel1.Text = "Show elements"
        End If
        Button2.Select()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Dim liste As String = ""
        ' Shows one path per line, in list order. An empty list gives an empty message box.
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            liste = liste & Form2.DateiOps.Items(i).ToString & vbCrLf
        Next
        MsgBox(liste, MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim fehler As Integer = 0
        Me.Cursor = Cursors.WaitCursor
        ' Folders end in "\" and are deleted with all their contents; nothing goes to the Recycle
        ' Bin.
        For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
            ' Err is cleared for each item, so a flagged failure belongs to that item alone, and
            ' Resume Next lets the loop go on to the rest.
            Err.Clear()
            If Strings.Right(Form2.DateiOps.Items(i).ToString, 1) = "\" Then
                My.Computer.FileSystem.DeleteDirectory(Form2.DateiOps.Items(i).ToString, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                ' Resetting the attributes to Normal first lets DeleteFile remove files that are
                ' read-only.
                SetAttr(Form2.DateiOps.Items(i).ToString, FileAttribute.Normal)
                My.Computer.FileSystem.DeleteFile(Form2.DateiOps.Items(i).ToString)
            End If
            ' Once set, fehler stays 1, so a single failure anywhere is enough to show the
            ' message.
            If Err.Number <> 0 Then fehler = 1
        Next
        Me.Cursor = Cursors.Arrow
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("At least one object could not be deleted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Objekt konnte nicht gelöscht werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        ' The listing is reread even after failures, so it shows what actually remains.
        Form1.EinlesenLokal()
        Me.Close()
    End Sub
End Class
