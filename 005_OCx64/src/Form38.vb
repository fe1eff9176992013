Public Class Form38

    ''' <summary>
    ''' Lists the ready drives with the active pane's drive selected and shows its current label.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Name Drive"
            Label1.Text = "Drive:"
            Label2.Text = "New label:"
            Button2.Text = "Cancel"
        End If
        ComboBox1.Items.Clear()
        For Each drv As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If drv.IsReady Then ComboBox1.Items.Add(drv.Name)
        Next
        If Form2.Fenster.Text = "2" Then
            ComboBox1.Text = Strings.Left(Form2.Location_b.Text, 3)
        Else
            ComboBox1.Text = Strings.Left(Form2.Location.Text, 3)
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        TextBox1.Text = ""
        TextBox1.Text = New IO.DriveInfo(ComboBox1.Text).VolumeLabel
    End Sub

    ''' <summary>
    ''' A label may not hold the characters Windows refuses in volume names; label.exe then sets
    ''' it, e.g. "label E: Backup".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim drv As String = Strings.Left(ComboBox1.Text, 2)
        If drv = "" Then Exit Sub
        If TextBox1.Text.IndexOfAny("*?/\|.,;:+=[]<>""".ToCharArray) >= 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("A drive label cannot contain any of the following characters:" & vbNewLine & "* ? / \ | . , ; : + = [ ] < > """, MsgBoxStyle.Exclamation, Me.Text)
            Else
                MsgBox("Eine Laufwerksbezeichnung darf keines der folgenden Zeichen enthalten:" & vbNewLine & "* ? / \ | . , ; : + = [ ] < > """, MsgBoxStyle.Exclamation, Me.Text)
            End If
            Exit Sub
        End If
        Shell("label " & drv & " " & TextBox1.Text, AppWinStyle.NormalFocus)
        Me.Close()
    End Sub
End Class
