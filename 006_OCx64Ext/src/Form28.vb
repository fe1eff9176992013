''' <summary>
''' Application scanner for the search window (Form36). Timer1 lists the shortcuts (*.lnk) of the
''' user's and the common start menu programs in Form36.ListView1: Text = application name,
''' SubItems(1) = the shortcut's path. Then it closes.
''' </summary>
Public Class Form28
    Dim il As ImageList

    Private Sub Form28_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Applications"
            Label1.Text = "Searching applications..."
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        il = New ImageList
        il.ColorDepth = ColorDepth.Depth32Bit
        il.ImageSize = New Size(32, 32)
        Form36.ListView1.Items.Clear()
        Form36.ListView1.LargeImageList = il
        scanShortcuts(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Microsoft\Windows\Start Menu\Programs\")
        scanShortcuts(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\Microsoft\Windows\Start Menu\Programs\")
        Me.Cursor = Cursors.Arrow
        Me.Close()
    End Sub

    Sub scanShortcuts(ByVal p As String)
        On Error Resume Next
        If My.Computer.FileSystem.DirectoryExists(p) = False Then Exit Sub
        For Each fi As IO.FileInfo In New IO.DirectoryInfo(p).GetFiles("*.lnk", IO.SearchOption.AllDirectories)
            il.Images.Add(fi.FullName, Icon.ExtractAssociatedIcon(fi.FullName))
            Dim item As New ListViewItem(New String() {Strings.Left(fi.Name, Len(fi.Name) - 4), fi.FullName}, fi.FullName)
            Form36.ListView1.Items.Add(item)
        Next
    End Sub

End Class
