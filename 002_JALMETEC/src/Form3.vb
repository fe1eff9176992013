''' <summary>
''' Handles this form's Load event with an empty handler, so loading runs no extra setup.
''' </summary>
Public Class Form3

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
