''' <summary>
''' Disk usage of /speicherbelegung&lt;L&gt;: the size of each folder at the top of the drive
''' (Label1), largest first, with its share of the whole.
''' </summary>
Public Class Form63

    Private Sub Form63_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Disk usage"
            ListView1.Columns(0).Text = "Folder"
            ListView1.Columns(1).Text = "Size"
            ListView1.Columns(2).Text = "Share"
        End If
        ' The scan runs from the timer rather than in Load, so the window can appear before a long
        ' scan; Label1 must already hold the drive path.
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped first so the scan runs only once.
        Timer1.Enabled = False
        scanFolder(Label1.Text)
    End Sub

    Public Sub scanFolder(ByVal p As String)
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Label1.Text = p
        ListView1.Items.Clear()
        Dim namen As New List(Of String)
        Dim groessen As New List(Of Long)
        Dim summe As Long = 0
        Dim di As New IO.DirectoryInfo(p)
        For Each d As IO.DirectoryInfo In di.GetDirectories()
            namen.Add(d.Name)
            ' Each top-level folder is sized with all its subfolders through folderSize.
            groessen.Add(folderSize(d))
        Next
        Dim dateien As Long = 0
        For Each fi As IO.FileInfo In di.GetFiles()
            dateien += fi.Length
        Next
        ' Files lying directly in p get one row of their own, so the shares add up to the whole.
        namen.Add(If(Form1.lang.Text = "1", "(files)", "(Dateien)"))
        groessen.Add(dateien)
        For Each x In groessen
            summe += x
        Next
        Dim g() As Long = groessen.ToArray()
        Dim n() As String = namen.ToArray()
        ' Array.Sort orders the sizes ascending and moves each name along with its size; the loop
        ' below walks backwards for largest first.
        Array.Sort(g, n)
        For i = g.Length - 1 To 0 Step -1
            ' Share is size / sum × 100: sizes 600, 300 and 100 give 60.0 %, 30.0 % and 10.0 %;
            ' with a sum of 0 every row shows "0 %".
            ListView1.Items.Add(New ListViewItem(New String() {n(i), Format(g(i), "#,##0") & " Bytes", If(summe = 0, "0 %", Format(g(i) / summe * 100, "0.0") & " %")}))
        Next
        Me.Cursor = Cursors.Arrow
    End Sub

    Function folderSize(ByVal d As IO.DirectoryInfo) As Long
        Dim s As Long = 0
        ' Any error, such as a folder that may not be read, ends the count of this folder and
        ' returns what was summed until then.
        Try
            For Each fi As IO.FileInfo In d.GetFiles()
                s += fi.Length
            Next
            For Each u As IO.DirectoryInfo In d.GetDirectories()
                ' Links are not followed, so nothing is counted twice.
                If (u.Attributes And IO.FileAttributes.ReparsePoint) = 0 Then s += folderSize(u)
            Next
        Catch
        End Try
        Return s
    End Function

End Class
