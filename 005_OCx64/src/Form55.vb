Public Class Form55

    ''' <summary>
    ''' Form1 shows this backdrop at opacity 0 with the timer restarted; Form9 fades both in and out
    ''' and closes itself, then the backdrop closes too.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Form9.initForm()
        Form9.ShowDialog()
        Me.Close()
    End Sub
End Class
