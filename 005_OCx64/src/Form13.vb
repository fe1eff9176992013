''' <summary>
''' Asks whether an ISO image should be opened as a drive: initForm sets the texts and keeps the
''' path, and Button1 checks that path and passes it to PowerShell's Mount-DiskImage. initForm has
''' to run first, because imgPath starts empty and an empty path fails the ".iso" check.
''' </summary>
Public Class Form13

    Dim imgPath As String = ""

    Public Sub initForm(imgFile As String)
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Open Image as Drive"
            Label1.Text = "Do you want to open the following image as a drive?"
            Button1.Text = "Open"
            Button2.Text = "Cancel"
        End If
        imgPath = imgFile
        Label2.Text = imgFile
    End Sub

    ''' <summary>
    ''' Windows mounts the ISO image itself (Mount-DiskImage); the new drive then appears beside
    ''' the others.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Or evaluates both tests, so the existence check runs even for a path that does not end
        ' in ".iso" (compared without case).
        If LCase(Strings.Right(imgPath, 4)) <> ".iso" Or Not My.Computer.FileSystem.FileExists(imgPath) Then
            If Form2.lang.Text = "1" Then
                MsgBox("The image file could not be found.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Abbilddatei wurde nicht gefunden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' The quotes keep a path with spaces as one argument; Shell returns without waiting, so
        ' the cursor is reset right away.
        Shell("powershell Mount-DiskImage -ImagePath """ & imgPath & """", AppWinStyle.Hide)
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub
End Class
