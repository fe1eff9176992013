Public Class Form13

    ''' <summary>
    ''' Form3 fills ListBox1 with the prepared Exif lines before this call.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Exif Data"
        End If
    End Sub

End Class
