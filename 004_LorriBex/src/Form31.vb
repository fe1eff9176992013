' Shows a folder tree that loads lazily. Each node keeps its full path in Tag. A node with
' subfolders gets one blank placeholder child so it can be expanded, and expanding swaps the
' placeholder for the real subfolders. Expanding, double-clicking or pressing Button1 writes the
' chosen path into Form4.Location, and the last two also call Form3.EinlesenLokal. Registry
' settings control whether hidden and system folders are shown, always-on-top and window size, and
' a timer re-applies Form3's colours when the Design setting changes.
Imports System.IO
Public Class Form31
    ''' <summary>
    ''' Last Design value whose colours were applied. It starts as Nothing, so the first tick
    ''' recolours.
    ''' </summary>
    Dim oldDesign As String
    ''' <summary>
    ''' When 1, the next BeforeExpand only fills in child nodes and does not overwrite
    ''' Form4.Location. That expansion clears it again.
    ''' </summary>
    Dim firstExpansion
    ''' <summary>
    ''' Path recorded by BeforeSelect and read by Button1; empty until a node has been selected.
    ''' </summary>
    Dim treeCurDir As String

    Sub initForm()
        firstExpansion = 1
    End Sub

    Private Sub TreeView1_BeforeCollapse(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeCollapse
        On Error Resume Next
        ' Drops the loaded children and restores a single placeholder, so the node stays
        ' expandable and is re-read from disk on its next expansion.
        e.Node.Nodes.Clear()
        e.Node.Nodes.Add("")
    End Sub

    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeExpand
        On Error Resume Next
        Dim HiddenSystemBits As Integer
        HiddenSystemBits = 0
        ' 7 means hidden and system folders are shown and 0 means they are filtered out. The code
        ' only compares against these two values.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then HiddenSystemBits = 7
        ' Removes the placeholder (or stale children) before listing the folder named by Tag.
        e.Node.Nodes.Clear()
        Dim DirInfo As New IO.DirectoryInfo(e.Node.Tag.ToString)
        For Each SubDir In DirInfo.GetDirectories()
            If HiddenSystemBits = 0 Then
                ' A folder with either the Hidden or the System attribute is left out entirely.
                If (File.GetAttributes(SubDir.FullName) And FileAttributes.Hidden) = FileAttributes.Hidden Or (File.GetAttributes(SubDir.FullName) And FileAttributes.System) = FileAttributes.System Then GoTo SkipDir
            End If
            Dim SubNode As New TreeNode()
            SubNode.Tag = SubDir.FullName
            SubNode.Text = SubDir.Name
            Dim SubDir2Count As Integer = 0
            Dim DirInfo2 As New DirectoryInfo(SubDir.FullName)
            ' Only whether a grandchild exists matters here, so deeper levels are not read. For
            ' example, with filtering on, a folder whose only subfolder is hidden gets no
            ' placeholder and shows no expand glyph.
            If HiddenSystemBits = 7 Then
                If DirInfo2.GetDirectories.Count > 0 Then SubDir2Count = 1
            Else
                Dim Sub2Count As Integer = 0
                For Each SubDir2 As DirectoryInfo In DirInfo2.GetDirectories()
                    If (File.GetAttributes(SubDir2.FullName) And FileAttributes.Hidden) = FileAttributes.Hidden Or (File.GetAttributes(SubDir2.FullName) And FileAttributes.System) = FileAttributes.System Then GoTo Skip2
                    SubDir2Count = 1
                    ' The first visible subfolder is enough to decide.
                    Exit For
Skip2:
                Next
            End If
            If SubDir2Count = 1 Then SubNode.Nodes.Add("")
            If Len(SubNode.Text) > 0 Then e.Node.Nodes.Add(SubNode)
SkipDir:
        Next
        ' Covers the automatic expansion of the root after a reload, so the user's location is
        ' left as it was.
        If firstExpansion = 1 Then
            firstExpansion = 0
            Exit Sub
        End If
        ' Ensures a trailing backslash: "C:\Data" becomes "C:\Data\", while a drive root such as
        ' "C:\" is left unchanged.
        Form4.Location.Text = e.Node.Tag.ToString
        If Microsoft.VisualBasic.Right$(Form4.Location.Text, 1) = "\" Then Exit Sub
        Form4.Location.Text = Form4.Location.Text + "\"
    End Sub

    Private Sub Form31_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Stops the colour polling once the window closes.
        Timer1.Enabled = False
    End Sub

    Private Sub Form31_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Tree View"
        End If
        Me.Icon = Form3.Icon
        Me.BackColor = Form3.Panel9.BackColor
        TreeView1.BackColor = Form3.Panel9.BackColor
        TreeView1.ForeColor = Form3.ListView1.ForeColor
        ' Font size is Form4.fmaxCopy plus 2, so "10" gives 12 points.
        TreeView1.Font = New Font(TreeView1.Font.Name, CInt(Form4.fmaxCopy.Text) + 2)
        Me.TopMost = False
        ImmerImVordergrundToolStripMenuItem.Checked = False
        ' The setting is stored as "1" when on and deleted when off, so a missing key reads as the
        ' default 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 1 Then
            Me.TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
        End If
        If Form4.lang.Text = "1" Then
            ImmerImVordergrundToolStripMenuItem.Text = "&Always on Top"
        End If
    End Sub

    Private Sub TreeView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TreeView1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Space Then
            TreeView1.SelectedNode.Expand()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Recolours only when the Design setting differs from the last one applied, copying
        ' Form3.Panel9's current colour.
        If oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") Then Exit Sub
        Me.BackColor = Form3.Panel9.BackColor
        TreeView1.BackColor = Form3.Panel9.BackColor
        oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")
    End Sub

    Private Sub Form31_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        On Error Resume Next
        ' Size is saved only in the Normal state, so maximised or minimised dimensions never
        ' overwrite it.
        If Me.WindowState = FormWindowState.Normal Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_Width", Me.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_height", Me.Height)
        End If
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts OCHelp.exe from the application folder with the argument 50. The path is quoted
        ' so spaces in it survive.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 50", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        If treeCurDir = "" Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = True
        Form4.Location.Text = treeCurDir
        If Microsoft.VisualBasic.Right$(Form4.Location.Text, 1) = "\" Then
        Else
            Form4.Location.Text = Form4.Location.Text + "\"
        End If
        Form3.EinlesenLokal()
        Me.Activate()
        TreeView1.Focus()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = False
    End Sub

    Private Sub ImmerImVordergrundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImmerImVordergrundToolStripMenuItem.Click
        On Error Resume Next
        ' Toggling off deletes the key rather than storing 0, which Load and the other handlers
        ' then read as off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 1 Then
            Me.TopMost = False
            ImmerImVordergrundToolStripMenuItem.Checked = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top")
        Else
            Me.TopMost = True
            ImmerImVordergrundToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", "1")
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub TreeView1_BeforeSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles TreeView1.BeforeSelect
        On Error Resume Next
        ' Records the path before the selection completes, for Button1 to use later.
        treeCurDir = e.Node.Tag.ToString
    End Sub

    Private Sub NeuEinlesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        TreeView1.Nodes.Clear()
        ' Set before Expand below so the root's first expansion does not rewrite Form4.Location.
        firstExpansion = 1
        Dim NodeCollection As New TreeNode
        ' For the "Suchergebnis" location, the drive is taken from the first entry in
        ' Form4.Dateien instead of from the location text.
        If Form4.Location.Text = "Suchergebnis" Then
            NodeCollection.Text = Microsoft.VisualBasic.Left(Form4.Dateien.Items.Item(0).ToString, 3)
            NodeCollection.Tag = Microsoft.VisualBasic.Left(Form4.Dateien.Items.Item(0).ToString, 3)
        Else
            ' The first three characters give the drive root, for example "D:\Work\" becomes
            ' "D:\".
            NodeCollection.Text = Microsoft.VisualBasic.Left(Form4.Location.Text, 3)
            NodeCollection.Tag = Microsoft.VisualBasic.Left(Form4.Location.Text, 3)
        End If
        NodeCollection.Nodes.Add("")
        TreeView1.Nodes.Add(NodeCollection)
        ' Triggers BeforeExpand, which replaces the placeholder with the drive's folders.
        TreeView1.Nodes(0).Expand()
    End Sub

    Private Sub TreeView1_NodeMouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseDoubleClick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = True
        ' Unlike expansion and Button1, this path is passed on without a trailing backslash being
        ' added.
        Form4.Location.Text = e.Node.Tag.ToString
        Form3.EinlesenLokal()
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_always_on_top", 0) = 0 Then Me.TopMost = False
    End Sub

End Class
