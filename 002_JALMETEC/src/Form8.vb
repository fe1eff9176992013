''' <summary>
''' Starts the one selected *.exe of the local pane with the parameters typed in.
''' </summary>
Public Class Form8

    Public Sub initform()
        On Error Resume Next
        Me.Icon = Form1.Icon
        TextBox1.Text = ""
        If Form3.lang.Text = "1" Then
            Me.Text = "Open and pass Parameters"
            Label1.Text = "Parameters:"
            Button1.Text = "Open"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
        Shell(Form3.locationLocal.Text & Form1.ListView1.SelectedItems(0).Text & " " & TextBox1.Text, AppWinStyle.NormalFocus)
    End Sub
End Class
