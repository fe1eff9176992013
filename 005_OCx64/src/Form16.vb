Public Class Form16

    ''' <summary>
    ''' Form1 adds the drive root of the active pane, with an empty child, before this is called.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then Me.Text = "Tree View"
    End Sub

    Private Sub TreeView1_BeforeExpand(sender As Object, e As TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        ' A single empty child stands for subfolders not read yet. Each folder read gets one too,
        ' so it shows as expandable until it is opened; a folder that cannot be read stays empty.
        If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Text = "" Then
            e.Node.Nodes.Clear()
            Try
                Dim ordner() As String = IO.Directory.GetDirectories(e.Node.Tag)
                Array.Sort(ordner)
                For Each d As String In ordner
                    Dim n As New TreeNode(IO.Path.GetFileName(d))
                    n.Tag = e.Node.Tag & n.Text & "\"
                    n.Nodes.Add("")
                    e.Node.Nodes.Add(n)
                Next
            Catch
            End Try
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As TreeViewEventArgs) Handles TreeView1.AfterSelect
        On Error Resume Next
        ' Only a folder chosen by the user opens in the active pane.
        If e.Action = TreeViewAction.Unknown Then Exit Sub
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = e.Node.Tag
        Else
            Form2.Location.Text = e.Node.Tag
        End If
        Form1.EinlesenLokal()
    End Sub
End Class
