Public Class Form34
    Dim adressen As New List(Of String)

    ''' <summary>
    ''' Worldmap holds line pairs: a place, then the address of its webcam picture. The first entry
    ''' only asks for a choice, so Form1 shows the dialog only when there is at least one place.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        ComboBox1.Items.Clear()
        adressen.Clear()
        PictureBox1.Image = Nothing
        Label1.Text = ""
        If Form2.lang.Text = "1" Then
            Me.Text = "Show Webcam"
            ComboBox1.Items.Add("Select a place...")
        Else
            ComboBox1.Items.Add("Ort auswählen...")
        End If
        Dim ort As String
        FileOpen(1, Form2.WorkDir.Text & "Worldmap", OpenMode.Input)
        Do Until EOF(1)
            ort = LineInput(1)
            If EOF(1) Then Exit Do
            adressen.Add(LineInput(1))
            ComboBox1.Items.Add(ort)
        Loop
        FileClose(1)
        ComboBox1.SelectedIndex = 0
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If ComboBox1.SelectedIndex < 1 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        PictureBox1.Image = Nothing
        Label1.Text = ""
        Err.Clear()
        My.Computer.Network.DownloadFile(adressen(ComboBox1.SelectedIndex - 1), Form2.WorkDir.Text & "~webcam.tmp", "", "", False, 10000, True)
        If Err.Number = 0 Then
            ' Read through a stream, so the file stays free for the next download.
            Dim fs As New IO.FileStream(Form2.WorkDir.Text & "~webcam.tmp", IO.FileMode.Open, IO.FileAccess.Read)
            PictureBox1.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(New IO.BinaryReader(fs).ReadBytes(CInt(fs.Length))))
            fs.Close()
        End If
        If PictureBox1.Image Is Nothing Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "The webcam cannot be reached at the moment."
            Else
                Label1.Text = "Die Webcam ist zurzeit nicht erreichbar."
            End If
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
