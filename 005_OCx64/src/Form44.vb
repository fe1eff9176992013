Public Class Form44

    ''' <summary>
    ''' Offers every letter from D to Z that no drive uses yet, for the active pane's folder.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Create Drive from this Folder"
            Label1.Text = "The following folder will be used as a drive:"
            Label3.Text = "Drive letter:"
            Button1.Text = "Create"
            Button2.Text = "Cancel"
        End If
        If Form2.Fenster.Text = "2" Then
            Label2.Text = Form2.Location_b.Text
        Else
            Label2.Text = Form2.Location.Text
        End If
        Dim used As String = ""
        For Each drv As IO.DriveInfo In IO.DriveInfo.GetDrives()
            used = used & UCase(Strings.Left(drv.Name, 1))
        Next
        ComboBox1.Items.Clear()
        For l As Integer = Asc("D") To Asc("Z")
            If InStr(used, Chr(l)) = 0 Then ComboBox1.Items.Add(Chr(l) & ":")
        Next
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' subst maps the letter to the folder, which it takes without its closing backslash, e.g.
    ''' "subst X: "C:\Daten"".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim folder As String = Label2.Text
        If ComboBox1.Text = "" Or Not My.Computer.FileSystem.DirectoryExists(folder) Then
            If Form2.lang.Text = "1" Then
                MsgBox("The folder could not be found.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Der Ordner wurde nicht gefunden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        If Strings.Right(folder, 1) = "\" And Len(folder) > 3 Then folder = Strings.Left(folder, Len(folder) - 1)
        Shell("subst " & ComboBox1.Text & " """ & folder & """", AppWinStyle.Hide)
        Me.Close()
    End Sub
End Class
