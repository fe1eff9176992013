''' <summary>
''' Picture editor of /peditor&lt;path&gt;. PictureBox2 holds the picture being edited, PictureBox1
''' shows it. The correction stamp (Form35) hands its result back to both and calls setChanges and
''' updateInfo. Save writes the picture back to its file in its own format.
''' </summary>
Public Class Form29
    ''' <summary>
    ''' The file the picture was opened from and is saved back to. It is also shown in the title and
    ''' in Label1.
    ''' </summary>
    Dim bildPfad As String
    ''' <summary>
    ''' 1 while there are unsaved edits. It enables Save, adds " *" to Label1 and makes closing ask
    ''' first.
    ''' </summary>
    Dim changes = 0

    Public Sub openPicture(ByVal p As String)
        On Error Resume Next
        bildPfad = p
        changes = 0
        Dim fs As New IO.FileStream(p, IO.FileMode.Open, IO.FileAccess.Read)
        ' Copying into a new Bitmap lets the stream be closed without losing the picture, so the
        ' file is not held open and Save can overwrite it.
        PictureBox2.Image = New Bitmap(Image.FromStream(fs))
        fs.Close()
        ' PictureBox1 gets its own copy, so the shown picture and the edited one are separate
        ' objects.
        PictureBox1.Image = PictureBox2.Image.Clone
        updateInfo()
    End Sub

    Public Sub setChanges()
        changes = 1
        Button2.Enabled = True
    End Sub

    Public Sub updateInfo()
        On Error Resume Next
        ' Backslashes become "/" so GetFileName finds the name on either platform. For example,
        ' "C:\Pics\a.jpg" gives "a.jpg".
        Me.Text = IO.Path.GetFileName(Replace(bildPfad, "\", "/")) & " - " & If(Form1.lang.Text = "1", "Picture editor", "Bildbearbeitung")
        Label1.Text = bildPfad & ", " & PictureBox2.Image.Width & "x" & PictureBox2.Image.Height & If(changes = 1, " *", "")
    End Sub

    Private Sub Form29_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' The Save button follows the current flag, because Load may run after openPicture or
        ' setChanges.
        Button2.Enabled = (changes = 1)
        If Form1.lang.Text = "1" Then
            Button1.Text = "Correction stamp..."
            Button2.Text = "Save"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The stamp works on a clone, so PictureBox2 stays unchanged until Form35 hands its result
        ' back.
        Form35.PictureBox1.Image = PictureBox2.Image.Clone
        Form35.initForm()
        Form35.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' Any extension not matched below, such as ".png", is saved as PNG.
        Dim fmt As Imaging.ImageFormat = Imaging.ImageFormat.Png
        Select Case LCase(IO.Path.GetExtension(bildPfad))
            Case ".jpg", ".jpe", ".jpeg"
                fmt = Imaging.ImageFormat.Jpeg
            Case ".bmp", ".dib"
                fmt = Imaging.ImageFormat.Bmp
            Case ".gif"
                fmt = Imaging.ImageFormat.Gif
            Case ".tif", ".tiff"
                fmt = Imaging.ImageFormat.Tiff
        End Select
        Err.Clear()
        PictureBox2.Image.Save(bildPfad, fmt)
        If Err.Number <> 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The picture could not be saved.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das Bild konnte nicht gespeichert werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        ' The flag clears only after a successful save, so a failed save still prompts on close.
        changes = 0
        Button2.Enabled = False
        updateInfo()
    End Sub

    Private Sub Form29_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If changes = 1 Then
            Dim result
            If Form1.lang.Text = "1" Then
                result = MsgBox("Do you really want to discard the changes?", vbQuestion + vbYesNo, Me.Text)
            Else
                result = MsgBox("Möchten Sie die Änderungen wirklich verwerfen?", vbQuestion + vbYesNo, Me.Text)
            End If
            ' Answering No cancels the close. Yes lets the window close and drops the edits.
            If result = vbNo Then e.Cancel = True
        End If
    End Sub

    Private Sub Form29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
