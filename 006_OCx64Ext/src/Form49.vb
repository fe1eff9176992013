''' <summary>
''' Start of the duplicate finder (/multiplefiles&lt;folder&gt;): the folder (TextBox1) and the file
''' pattern (TextBox2). Search starts Form50, which scans through Form3 and shows Form51. Only one
''' finder runs at a time: Timestamp\multiple holds the minute of the running one.
''' </summary>
Public Class Form49

    Private Sub Form49_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' TimeString has the form "HH:mm:ss", so its first five characters give the minute. At
        ' 14:05:33 this compares the stored value with "14:05", and a match counts as a finder
        ' already running.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "multiple", "") = Strings.Left(TimeString, 5) Then
            ' This ends the whole application, not only this form, and Exit Sub skips the rest of
            ' Load.
            Application.Exit()
            Exit Sub
        End If
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Find multiple existing Files"
            Label1.Text = "Folder:"
            Label2.Text = "Files (e.g. ""*"", ""*.jpg""):"
            Button1.Text = "Folder..."
            Button2.Text = "Search"
            Button3.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Which folder do you want to search?"
        Else
            FolderBrowserDialog1.Description = "Welcher Ordner soll durchsucht werden?"
        End If
        ' The dialog opens at the typed folder. On Cancel, TextBox1 keeps its text.
        FolderBrowserDialog1.SelectedPath = TextBox1.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then TextBox1.Text = FolderBrowserDialog1.SelectedPath
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        ' The folder is checked before the form hides, so a bad path leaves this dialog open.
        If My.Computer.FileSystem.DirectoryExists(TextBox1.Text) = False Then
            If Form1.lang.Text = "1" Then
                MsgBox("The folder does not exist.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der Ordner existiert nicht.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        ' An empty pattern becomes "*".
        If TextBox2.Text = "" Then TextBox2.Text = "*"
        Me.Hide()
        ' Form50 is set up before Show, and its timer is enabled last.
        Form50.initForm()
        Form50.Icon = Form1.Icon
        Form50.Show()
        Form50.Timer1.Enabled = True
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub

End Class
