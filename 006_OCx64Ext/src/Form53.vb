''' <summary>
''' Builds the index of the indexed search: WorkDir\~indexedsearch.tmp holds line pairs (folder
''' ending in "\", file name) for the files of the user's folder; hidden and system folders are not
''' entered. Settings\Search_Index_Date is then set to the day's DateString.
''' </summary>
Public Class Form53
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    Dim abbruch

    Public Sub initForm()
        On Error Resume Next
        abbruch = 0
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Indexed search"
            Label1.Text = "The index is being created..."
            Button1.Text = "Cancel"
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Cursor = Cursors.AppStarting
        My.Computer.FileSystem.CreateDirectory(WorkDir)
        FileOpen(6, WorkDir & "~indexedsearch.tmp", OpenMode.Output)
        indexFolder(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "\")
        FileClose(6)
        ' A cancelled index is incomplete, so it is removed and built again at the next search.
        If abbruch = 1 Then
            My.Computer.FileSystem.DeleteFile(WorkDir & "~indexedsearch.tmp")
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", DateString)
        End If
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Sub indexFolder(ByVal p As String)
        On Error Resume Next
        My.Application.DoEvents()
        If abbruch = 1 Then Exit Sub
        For Each fi As IO.FileInfo In New IO.DirectoryInfo(p).GetFiles()
            PrintLine(6, p)
            PrintLine(6, fi.Name)
        Next
        For Each d As IO.DirectoryInfo In New IO.DirectoryInfo(p).GetDirectories()
            If (d.Attributes And (IO.FileAttributes.Hidden Or IO.FileAttributes.System)) = 0 Then indexFolder(d.FullName & "\")
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        abbruch = 1
    End Sub

End Class
