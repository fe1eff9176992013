''' <summary>
''' Prepares and starts a drive format: initForm fills the drive list and preselects the drive from
''' the active pane's path, and Button1 checks the choice against Form2.WinDir, asks for
''' confirmation and hands the command to the shell. Form2.Fenster "2" picks the second pane's
''' Location_b, otherwise Location is used.
''' </summary>
Public Class Form37

    ''' <summary>
    ''' Lists the ready drives with the active pane's drive selected; NTFS is the default file
    ''' system.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Format Drive"
            Label1.Text = "Drive:"
            Label2.Text = "File system:"
            Label3.Text = "Label:"
            CheckBox1.Text = "&Quick format"
            Button1.Text = "Format"
            Button2.Text = "Cancel"
        End If
        ComboBox1.Items.Clear()
        For Each drv As IO.DriveInfo In IO.DriveInfo.GetDrives()
            If drv.IsReady Then ComboBox1.Items.Add(drv.Name)
        Next
        If Form2.Fenster.Text = "2" Then
            ' The first three characters of a path such as "D:\Data\" give "D:\", the form
            ' DriveInfo.Name has, so it matches a listed entry.
            ComboBox1.Text = Strings.Left(Form2.Location_b.Text, 3)
        Else
            ComboBox1.Text = Strings.Left(Form2.Location.Text, 3)
        End If
        ComboBox2.SelectedIndex = 0
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' The Windows drive is never formatted; any other drive only after a Yes. format.com then
    ''' does the work, e.g. "format E: /FS:NTFS /V:"Backup" /Q /Y".
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Only letter and colon are kept, e.g. "E:\" becomes "E:"; an empty box gives "" and ends
        ' here.
        Dim drv As String = Strings.Left(ComboBox1.Text, 2)
        If drv = "" Then Exit Sub
        ' Both sides are lowercased, so "c:" and "C:" count as the same drive.
        If LCase(drv) = LCase(Strings.Left(Form2.WinDir.Text, 2)) Then
            If Form2.lang.Text = "1" Then
                MsgBox("The drive on which Windows is installed cannot be formatted.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das Laufwerk, auf dem Windows installiert ist, kann nicht formatiert werden.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If
        Dim answer
        If Form2.lang.Text = "1" Then
            answer = MsgBox("All data on drive " & drv & " will be deleted. Do you want to continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
        Else
            answer = MsgBox("Alle Daten auf dem Laufwerk " & drv & " werden gelöscht. Möchten Sie fortfahren?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, Me.Text)
        End If
        If answer <> vbYes Then Exit Sub
        Dim fmt As String = "format " & drv & " /FS:" & ComboBox2.Text & " /V:""" & TextBox1.Text & """"
        If CheckBox1.Checked = True Then fmt = fmt & " /Q"
        ' /Y comes last so format asks no second question; Shell returns at once, so the dialog
        ' closes while format still runs.
        Shell(fmt & " /Y", AppWinStyle.NormalFocus)
        Me.Close()
    End Sub
End Class
