''' <summary>
''' "Import photos": chooses between a folder or memory card (Form11) and photo addresses from
''' the internet (Form2).
''' </summary>
Public Class Form1

    Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Import Photos"
            Label1.Text = "Where should the photos be imported from?"
            RadioButton1.Text = "From a folder or a memory card"
            RadioButton2.Text = "From the internet (addresses of photos)"
            Button1.Text = "Next"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Hidden while the next dialog is open; Form3 sets Opacity back to 1 before the next use.
        Me.Opacity = 0
        If RadioButton1.Checked Then
            Form11.initForm()
            Form11.ShowDialog()
        Else
            Form2.initForm()
            Form2.ShowDialog()
        End If
        Me.Close()
    End Sub
End Class
