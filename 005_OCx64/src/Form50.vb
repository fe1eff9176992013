Public Class Form50

    ''' <summary>
    ''' Form1 starts the timer before Show; the WAV in Form2.openFileWav plays until the window
    ''' is closed.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        My.Computer.Audio.Play(Form2.openFileWav.Text, AudioPlayMode.Background)
    End Sub

    Private Sub Form50_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        My.Computer.Audio.Stop()
    End Sub
End Class
