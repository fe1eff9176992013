Public Class Form35

    ''' <summary>
    ''' Form1.Timer5 opens this window; nothing enables that timer, and the window's content is
    ''' not known.
    ''' </summary>
    Public Sub initForm()
    End Sub

    Public Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    End Sub
End Class
