' Event handlers for a file search form's result list: each row holds a file name in its text and
' its folder (ending in a backslash) in sub-item 1, and every file action rebuilds the full path
' by joining the two. The menu handlers view, edit, open, copy, rename or delete the selected
' file, mostly by starting external programs with Shell. Other handlers sort the list, keep the
' hidden columns 6 to 8 at zero width, and switch between the result view and the search fields
' through backButton and gotoBack. Each handler starts with On Error Resume Next, so a failing
' statement (for example, no selected row) is skipped and the next one runs.
Imports System.Drawing.Imaging
Imports System.IO

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks a viewer by file extension: image types are decoded and shown in Form2, and any other
    ''' file goes to OCEdit.exe with "/v". The comparison is case-insensitive through LCase, so
    ''' "Photo.JPEG" gives Right(5) = ".JPEG", then ".jpeg", and typeBild becomes 1.
    ''' </summary>
    Private Sub BetrachtenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BetrachtenToolStripMenuItem.Click
        On Error Resume Next
        Dim typeBild As Integer = 0
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then typeBild = 1

        If typeBild = 1 Then
            ' The whole file is read into a MemoryStream before decoding, so the FileStream can be
            ' closed at once and the file stays unlocked while Form2 shows the image.
            Dim fs As New FileStream(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileMode.Open, FileAccess.Read)
            Dim br As New BinaryReader(fs)
            Form2.PictureBox1.Image = Image.FromStream(New MemoryStream(br.ReadBytes(CInt(fs.Length))))
            fs.Close()
            Form2.initForm()
            ' Dir with the System, Hidden and ReadOnly flags returns just the file name even for
            ' such files, and that name is used in the window title.
            Form2.Text = Dir(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.System Or FileAttribute.Hidden Or FileAttribute.ReadOnly) & " - Betrachten"
            Me.Cursor = Cursors.Arrow
            Form2.ShowDialog()
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The path is passed unquoted and "/v" is joined straight after the file name.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & "/v", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Uses the same extension test as the view handler, then routes the file by the registry value
    ''' Internal_Editor (default 1). With 1, images go to OCx64Ext.exe with "/peditor" and other
    ''' files go to OCEdit.exe. With any other value, explorer.exe opens the quoted path.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        Dim typeBild As Integer = 0
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then typeBild = 1
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then typeBild = 1

        Me.Cursor = Cursors.WaitCursor
        ' GetSetting returns the string stored under the application's registry key, or the
        ' default 1 if nothing is stored, and CDbl turns it into a number for the comparison.
        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1)) = 1 Then
            If typeBild = 1 Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /peditor" & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            Shell("explorer.exe " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Starts the help program with the fixed argument 47.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 47", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ComboBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.GotFocus
        On Error Resume Next
        ' While the combo box has focus, pressing Enter triggers Button2 instead of the form's
        ' previous accept button.
        Me.AcceptButton = Me.Button2
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        ' Keeps only the drive letter and colon from the combo text and adds a backslash, so a
        ' text starting with "D:" sets selPath to "D:\".
        selPath = Strings.Left(ComboBox1.Text, 2) & "\"
    End Sub

    ''' <summary>
    ''' Sorts by the clicked column through ListViewItemComparer. Visible column 2 sorts by hidden
    ''' column 6, and column 4 sorts by hidden column 7. Clicking the column that is already the
    ''' sort column does nothing, so the order cannot be reversed. Clicks on columns above 5 leave
    ''' the sorter and LastColumn unchanged.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        If e.Column = LastColumn Then Exit Sub
        If e.Column = 0 Then
            LastColumn = 0
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(0)
        End If
        If e.Column = 1 Then
            LastColumn = 1
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(1)
        End If
        If e.Column = 2 Then
            LastColumn = 2
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(6)
        End If
        If e.Column = 3 Then
            LastColumn = 3
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(3)
        End If
        If e.Column = 4 Then
            LastColumn = 4
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(7)
        End If
        If e.Column = 5 Then
            LastColumn = 5
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(5)
        End If
    End Sub

    ''' <summary>
    ''' Any attempt to widen hidden column 6, 7 or 8 resets all three to zero. Setting the widths
    ''' here raises this event again, but the widths are then all 0, so the inner test fails and the
    ''' repeat stops.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then
                ListView1.Columns(6).Width = 0
                ListView1.Columns(7).Width = 0
                ListView1.Columns(8).Width = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same reset as the width-changed handler, applied while the user is still dragging.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Or ListView1.Columns(8).Width > 0 Then
                ListView1.Columns(6).Width = 0
                ListView1.Columns(7).Width = 0
                ListView1.Columns(8).Width = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' In large-icon view only the containing folder is opened in Explorer; in the other views the
    ''' full file path is passed to Explorer, which opens the file.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' An empty joined path means there is no usable row, so nothing is started.
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If ListView1.View = View.LargeIcon Then
            Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enter does the same as a double-click, including the different large-icon behavior.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Enter Then
            If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
            Me.Cursor = Cursors.WaitCursor
            If ListView1.View = View.LargeIcon Then
                Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & Chr(34), AppWinStyle.NormalFocus)
            Else
                Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
            End If
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Acts on the innermost visible state first: it hides the info panel, else cancels while
    ''' Label11 shows, else goes back to the search fields while Label12 shows. Only if none of
    ''' these apply does it exit the whole application.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If infoPanel.Visible Then
            infoPanel.Visible = False
        ElseIf Label11.Visible Then
            gotoCancel()
        ElseIf Label12.Visible = True Then
            backButton()
        Else
            System.Windows.Forms.Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Looks up a description for file name dn in "Descriptions.oc" inside folder path. The file
    ''' must alternate a name line and a description line. Names are matched case-insensitively, so
    ''' the lines "Report.txt" and "Quarterly figures" return "Quarterly figures" for dn
    ''' "report.TXT". A missing file, an empty file, no match, or a final name line without a
    ''' description all return an empty string. The result has no declared type, so it is returned
    ''' as Object.
    ''' </summary>
    Function getDescrFromFile(ByVal path As String, ByVal dn As String)
        On Error Resume Next
        Dim rs As String = ""
        If My.Computer.FileSystem.FileExists(path & "Descriptions.oc") = False Then
            ' Jumps past FileClose because nothing was opened.
            GoTo 20
        End If
        ' Uses the fixed file number 1, so no other file may be open under number 1 while this
        ' runs.
        FileOpen(1, path & "Descriptions.oc", OpenMode.Input)
        Do While Not EOF(1)
            If LOF(1) = 0 Then Exit Do
            Dim a1 As String = LineInput(1)
            ' A name line with no following description line ends the loop and falls through to
            ' the empty result.
            If EOF(1) Then Exit Do
            rs = LineInput(1)
            If LCase(a1) = LCase(dn) Then
                GoTo 10
            End If
        Loop
        ' Reached only when the loop ends without a match; a match jumps over this line and keeps
        ' the found description.
        rs = ""
10:
        FileClose(1)
20:
        getDescrFromFile = rs
    End Function

    ''' <summary>
    ''' Deletes the selected file permanently after a Yes/No prompt. The prompt is in English when
    ''' Form1.lang.Text is "1" and in German otherwise. The action is blocked in large-icon view.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.View = View.LargeIcon Then Exit Sub
        Dim buttonText As String
        Dim buttonMsg As String
        If Form1.lang.Text = "1" Then
            buttonText = "Delete"
            buttonMsg = "Do you want to delete this file?" & Chr(13) & Chr(10) & "Recovering from the Recycle Bin is not possible." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        Else
            buttonText = "Löschen"
            buttonMsg = "Möchten Sie diese Datei löschen?" & Chr(13) & Chr(10) & "Eine Wiederherstellung über den Papierkorb ist nicht möglich." & Chr(13) & Chr(10) & Chr(13) & Chr(10) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        End If
        Dim antw = MsgBox(buttonMsg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, buttonText)
        If antw = MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Resets the attributes to Normal first so that read-only, hidden or system files can
            ' also be deleted.
            File.SetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
            ' This DeleteFile overload deletes directly, without the Recycle Bin, which matches
            ' the prompt's warning.
            My.Computer.FileSystem.DeleteFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text)
            Me.Cursor = Cursors.Arrow
            ' Success is judged by whether the file still exists, not by the call. The row is
            ' removed only when the file is gone.
            If My.Computer.FileSystem.FileExists(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be deleted.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Delete")
                Else
                    MsgBox("Die Datei konnte nicht gelöscht werden.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Löschen")
                End If
            Else
                ListView1.SelectedItems(0).Remove()
            End If
        End If
    End Sub

    Private Sub UmbenennenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        ' Both Form12 text boxes get the current name before the dialog opens.
        Form12.TextBox1.Text = ListView1.SelectedItems(0).Text
        Form12.TextBox2.Text = ListView1.SelectedItems(0).Text
        Form12.initForm()
        Form12.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same open behavior as a double-click on the list.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If ListView1.View = View.LargeIcon Then
            Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Copies the selected file into a folder chosen by the user. It keeps the file name and the
    ''' source attributes, and it asks before overwriting.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If Form1.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Where do you want to copy this file?"
        Else
            FolderBrowserDialog1.Description = "Wohin möchten Sie diese Datei kopieren?"
        End If
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim antw
            Dim pfad = FolderBrowserDialog1.SelectedPath
            ' Makes sure the chosen folder ends in a backslash, so "D:\Backup" becomes
            ' "D:\Backup\" while a root such as "D:\" stays unchanged. This is needed both for
            ' joining the path and for the comparison with the source folder.
            If Strings.Right(pfad, 1) = "\" Then
            Else
                pfad = pfad & "\"
            End If
            ' This is an exact, case-sensitive string comparison, so it only catches the same
            ' folder when it is spelled identically.
            If ListView1.SelectedItems(0).SubItems(1).Text = pfad Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Copy")
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, "Kopieren")
                End If
                Exit Sub
            End If
            If My.Computer.FileSystem.FileExists(pfad & ListView1.SelectedItems(0).Text) = True Then
                If Form1.lang.Text = "1" Then
                    antw = MsgBox("A file with the name " & Chr(34) & pfad & ListView1.SelectedItems(0).Text & Chr(34) & " already exists. Should it be overwritten?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "File already exists")
                Else
                    antw = MsgBox("Es existiert bereits eine Datei mit dem Namen " & Chr(34) & pfad & ListView1.SelectedItems(0).Text & Chr(34) & ". Soll sie überschrieben werden?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Datei existiert bereits")
                End If
                If antw = MsgBoxResult.Yes Then
                    ' Clears the existing target's attributes so that a read-only copy can be
                    ' overwritten.
                    File.SetAttributes(pfad & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
                Else
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.WaitCursor
            My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, pfad & ListView1.SelectedItems(0).Text, True)
            ' The copy then gets the source file's attributes, so a read-only or hidden source
            ' gives a read-only or hidden copy.
            File.SetAttributes(pfad & ListView1.SelectedItems(0).Text, File.GetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text))
            Me.Cursor = Cursors.Arrow
            ' As with delete, success is checked by whether the target file now exists.
            If My.Computer.FileSystem.FileExists(pfad & ListView1.SelectedItems(0).Text) = False Then
                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be copied.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Copy")
                Else
                    MsgBox("Die Datei konnte nicht kopiert werden.", MsgBoxStyle.Critical Or MsgBoxStyle.OkOnly, "Kopieren")
                End If
            End If
        End If
    End Sub

    Private Sub ÖffnenmitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        ' Calls the shell32 OpenAs_RunDLL entry through RUNDLL32, which shows the Windows "Open
        ' with" dialog for the path.
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Second menu entry for rename: it is blocked in large-icon view, then reuses the main rename
    ''' handler.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        If ListView1.View = View.LargeIcon Then Exit Sub
        UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Second menu entry for copy: it is blocked in large-icon view, then reuses the main copy
    ''' handler.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        If ListView1.View = View.LargeIcon Then Exit Sub
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Second menu entry for delete: it is blocked in large-icon view, then reuses the main delete
    ''' handler.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        If ListView1.View = View.LargeIcon Then Exit Sub
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Label12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label12.MouseDown
        On Error Resume Next
        ' The empty Then branch lets only a left click continue.
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        backButton()
    End Sub

    ''' <summary>
    ''' Shows the search input controls again and hides the index panel. It then restores Panel1 to
    ''' the height stored in heightFull and finishes with makeFieldsVisible and gotoBack.
    ''' </summary>
    Sub backButton()
        On Error Resume Next
        Button1.Visible = True
        Button2.Visible = True
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        ComboBox1.Visible = True
        ComboBox2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        Label10.Visible = True
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        TextBox4.Visible = True
        Me.indexPanel.Visible = False

        Me.Panel1.Height = heightFull.Height
        makeFieldsVisible()
        gotoBack()
    End Sub

    ''' <summary>
    ''' Swaps the result list for the search background. It also hides Label12, so Button3 no longer
    ''' routes to backButton.
    ''' </summary>
    Sub gotoBack()
        On Error Resume Next
        Me.indexPanel.Visible = False
        ListView1.Visible = False
        searchBackground.Visible = True

        Label12.Visible = False
        Label1.Visible = True
        Label2.Visible = True
        Label13.Visible = True
        Label15.Visible = True
    End Sub

    Private Sub Label13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label13.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        ' abbruchIndex is set to 1 before search2 is called, so search2 runs with that value.
        abbruchIndex = 1
        search2()
    End Sub

End Class
