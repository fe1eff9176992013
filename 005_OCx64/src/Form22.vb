Public Class Form22
    Dim programm As String

    ''' <summary>
    ''' The program is the first selected object of the active pane.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Open and Pass Parameters"
            Label2.Text = "Parameters:"
            Button1.Text = "Open"
            Button2.Text = "Cancel"
        End If
        programm = ""
        If Form2.Fenster.Text = "2" Then
            programm = Form2.Location_b.Text & Form1.ListView2.SelectedItems(0).Text
        Else
            programm = Form2.Location.Text & Form1.ListView1.SelectedItems(0).Text
        End If
        Label1.Text = programm
        TextBox1.Text = ""
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If programm = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' The panes keep "\" also on Linux, where a program is started by its "/" path.
        Shell("""" & Replace(programm, "\", IO.Path.DirectorySeparatorChar) & """ " & TextBox1.Text, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub
End Class
