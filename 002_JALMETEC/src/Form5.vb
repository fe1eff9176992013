''' <summary>
''' Shows the picture that Form1 puts into PictureBox1, zoomed to the window.
''' </summary>
Public Class Form5

    ''' <summary>
    ''' Sizes the window to the picture, at most to nine tenths of the screen's working area.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        Dim maxW As Integer = Fix(Screen.PrimaryScreen.WorkingArea.Width * 0.9)
        Dim maxH As Integer = Fix(Screen.PrimaryScreen.WorkingArea.Height * 0.9)
        Me.ClientSize = New Size(Math.Min(PictureBox1.Image.Width, maxW), Math.Min(PictureBox1.Image.Height, maxH))
    End Sub
End Class
