''' <summary>
''' Picture viewer for the search and duplicate lists. The caller sets PictureBox1.Image, calls
''' initForm, sets the title and shows it modally. Esc closes it.
''' </summary>
Public Class Form2

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        Me.Size = My.Computer.Screen.WorkingArea.Size
    End Sub

    Private Sub Form2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

End Class
