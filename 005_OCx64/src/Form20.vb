''' <summary>
''' Copies a whole drive into a folder. initForm lists the ready drives and preselects the active
''' pane's drive, Button3 picks the destination, and Button1 checks both choices and copies with
''' My.Computer.FileSystem.CopyDirectory. The form closes only if the copy raises no error;
''' otherwise it stays open and shows the error text.
''' </summary>
Public Class Form20

    ''' <summary>
    ''' Lists the ready drives, the active pane's drive first selected.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Copy Drive"
            Label1.Text = "Drive:"
            Label2.Text = "Destination folder:"
            Button1.Text = "Copy"
            Button2.Text = "Cancel"
        End If
        ComboBox1.Items.Clear()
        For Each drv As IO.DriveInfo In IO.DriveInfo.GetDrives()
            ' Drives that are not ready, such as an empty card reader, are not listed.
            If drv.IsReady Then ComboBox1.Items.Add(drv.Name)
        Next
        If Form2.Fenster.Text = "2" Then
            ' The first three characters of "D:\Data\" give "D:\", the same form as
            ' DriveInfo.Name, so the text matches a list entry.
            ComboBox1.Text = Strings.Left(Form2.Location_b.Text, 3)
        Else
            ComboBox1.Text = Strings.Left(Form2.Location.Text, 3)
        End If
        TextBox1.Text = ""
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Select the folder into which the drive is copied."
        Else
            FolderBrowserDialog1.Description = "Wählen Sie den Ordner aus, in den das Laufwerk kopiert werden soll."
        End If
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Copies the whole content of the drive into the destination folder, which must not lie on
    ''' that drive itself.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Or checks both; an empty drive or an empty destination stops here.
        If ComboBox1.Text = "" Or TextBox1.Text = "" Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select a drive and a destination folder.", MsgBoxStyle.Exclamation, Me.Text)
            Else
                MsgBox("Bitte wählen Sie ein Laufwerk und einen Zielordner aus.", MsgBoxStyle.Exclamation, Me.Text)
            End If
            Exit Sub
        End If
        ' This is a prefix test without case: with drive "D:\", the destination "d:\backup" is
        ' refused, since that would copy the drive into itself.
        If LCase(TextBox1.Text).StartsWith(LCase(ComboBox1.Text)) Then
            If Form2.lang.Text = "1" Then
                MsgBox("The destination folder must not be on the drive to copy.", MsgBoxStyle.Exclamation, Me.Text)
            Else
                MsgBox("Der Zielordner darf nicht auf dem zu kopierenden Laufwerk liegen.", MsgBoxStyle.Exclamation, Me.Text)
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Err is cleared so the test below sees only an error from CopyDirectory; On Error Resume
        ' Next still lets the cursor be reset first.
        Err.Clear()
        ' True overwrites files that already exist in the destination.
        My.Computer.FileSystem.CopyDirectory(ComboBox1.Text, TextBox1.Text, True)
        Me.Cursor = Cursors.Arrow
        If Err.Number <> 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The drive could not be copied completely." & vbNewLine & Err.Description, MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das Laufwerk konnte nicht vollständig kopiert werden." & vbNewLine & Err.Description, MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        Me.Close()
    End Sub
End Class
