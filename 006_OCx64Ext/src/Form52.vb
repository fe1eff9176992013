''' <summary>
''' Rename dialog for the list in Form51: TextBox1 holds the old name, TextBox2 the new one. The file
''' in the folder of the selected row is renamed, and the row follows.
''' </summary>
Public Class Form52

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Rename"
            Label1.Text = "Old name:"
            Label2.Text = "New name:"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If TextBox2.Text = "" Or TextBox2.Text = TextBox1.Text Then
            Me.Close()
            Exit Sub
        End If
        Dim pfad As String = Form51.ListView1.SelectedItems(0).SubItems(1).Text
        If My.Computer.FileSystem.FileExists(pfad & TextBox2.Text) Then
            If Form1.lang.Text = "1" Then
                MsgBox("A file with this name already exists.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Es existiert bereits eine Datei mit diesem Namen.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        System.IO.File.Move(pfad & TextBox1.Text, pfad & TextBox2.Text)
        ' As with delete and copy, success is judged by whether the new file exists.
        If My.Computer.FileSystem.FileExists(pfad & TextBox2.Text) Then
            Form51.ListView1.SelectedItems(0).Text = TextBox2.Text
            Me.Close()
        Else
            If Form1.lang.Text = "1" Then
                MsgBox("The file could not be renamed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Selects the name without its extension once the dialog is open.
        Timer1.Enabled = False
        TextBox2.Focus()
        TextBox2.SelectionStart = 0
        If InStrRev(TextBox2.Text, ".") > 1 Then TextBox2.SelectionLength = InStrRev(TextBox2.Text, ".") - 1 Else TextBox2.SelectAll()
    End Sub

End Class
