''' <summary>
''' Windows Forms form whose Load event handler is empty, so loading it runs no custom code.
''' </summary>
Public Class Form4

    Private Sub Form4_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
