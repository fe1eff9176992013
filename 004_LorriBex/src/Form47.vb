Public Class Form47

    ''' <summary>
    ''' Form3 fills TextBox1 with the current folder and places the box under its navigation panel.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Change to Folder"
            Button1.Text = "Change"
        End If
        Me.ActiveControl = TextBox1
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' A folder that does not exist is refused and the box stays open.
        If IO.Directory.Exists(Trim(TextBox1.Text)) = False Then
            If Form4.lang.Text = "1" Then
                MsgBox("The folder does not exist.", MsgBoxStyle.Exclamation, Me.Text)
            Else
                MsgBox("Der Ordner existiert nicht.", MsgBoxStyle.Exclamation, Me.Text)
            End If
            TextBox1.SelectAll()
            Exit Sub
        End If
        Timer1.Enabled = False
        Me.Close()
        ' EinlesenLokal adds the closing "\" itself.
        Form4.Location.Text = Trim(TextBox1.Text)
        Form3.EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Like a drop-down, the box goes away once another window is active.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If Form.ActiveForm Is Me Then Exit Sub
        Timer1.Enabled = False
        Me.Close()
    End Sub

End Class
