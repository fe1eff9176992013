Public Class Form47

    ''' <summary>
    ''' Form32 sets the picture first, and the title after this.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        ' A picture smaller than the window keeps its size; a larger one is scaled down.
        If PictureBox1.Image.Width <= PictureBox1.Width And PictureBox1.Image.Height <= PictureBox1.Height Then
            PictureBox1.SizeMode = PictureBoxSizeMode.CenterImage
        Else
            PictureBox1.SizeMode = PictureBoxSizeMode.Zoom
        End If
    End Sub

    Private Sub Form47_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
