' Handles the events of the first file pane's ListView. These cover renaming files and folders
' through label editing, sorting by column with the choice saved, keeping columns 5 to 7 collapsed
' and saving the other column widths, moving into or up out of folders, opening files, dragging
' items between panes, and extracting a ZIP. The current folder is Form2.Location.Text, which is
' joined directly to item names. Form2.Fenster.Text marks the active pane, and most handlers set
' it to "1". BeforeLabelEdit stores the old name in labelEditOld for AfterLabelEdit. EinlesenLokal
' rereads the listing after each change of folder.
Imports System.Math
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.IO
Imports System.Security.AccessControl
Imports System.Security.Principal
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "ListView Events"

    ''' <summary>
    ''' A Nothing label means the user cancelled the edit. An unchanged label is also cancelled, so
    ''' no rename is attempted.
    ''' </summary>
    Private Sub ListView1_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        On Error Resume Next
        If e.Label Is Nothing Then e.CancelEdit = True : Exit Sub
        If labelEditOld = e.Label.ToString Then e.CancelEdit = True : Exit Sub
        Dim NewIsFilefolder As Integer = 0
        Dim OldIsFilefolder As Integer = 0
        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & labelEditOld) Then OldIsFilefolder = 1
        ' When only letter case differs, for example "readme.txt" to "README.txt", the existence
        ' checks for the new name would find the old item itself on a case-insensitive file
        ' system, so they are skipped.
        Dim caseOnly As Boolean = String.Equals(labelEditOld, e.Label.ToString, StringComparison.OrdinalIgnoreCase)
        If Not caseOnly AndAlso My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & e.Label.ToString) Then NewIsFilefolder = 1
        If Not caseOnly AndAlso My.Computer.FileSystem.FileExists(Form2.Location.Text & e.Label.ToString) Then NewIsFilefolder = 1

        ' Rename runs only when no other file or folder with the new name exists; otherwise the old
        ' item stays and the message below reports the failure.
        If NewIsFilefolder = 0 Then
            ' The rename goes through a temporary name in two steps, so a case-only change such as
            ' "a.txt" to "A.txt" still produces a real rename.
            Rename(Form2.Location.Text & labelEditOld, Form2.Location.Text & "___RENAME___TEMP")
            Rename(Form2.Location.Text & "___RENAME___TEMP", Form2.Location.Text & e.Label.ToString)
            ' If the temporary name still exists, the second step failed, and the item is moved
            ' back to its old name.
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "___RENAME___TEMP") Or My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & "___RENAME___TEMP") Then Rename(Form2.Location.Text & "___RENAME___TEMP", Form2.Location.Text & labelEditOld)
        End If

        ' Under On Error Resume Next a failed Rename raises nothing, so success is judged by
        ' whether the old path is gone, or for a change of letter case only, by its spelling on disk.
        If OldIsFilefolder = 1 Then
            ' For a case-only rename that worked, the folder still exists under a case-insensitive
            ' check, but oldNameOnDisk returns False because the spelling now differs, so no error
            ' is shown.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & labelEditOld) AndAlso (Not caseOnly OrElse oldNameOnDisk(Form2.Location.Text, labelEditOld)) Then
                e.CancelEdit = True
                If Form2.lang.Text = "1" Then
                    MsgBox("The folder could not be renamed.", vbCritical, "Rename")
                Else
                    MsgBox("Der Ordner konnte nicht umbenannt werden.", vbCritical, "Umbenennen")
                End If
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & labelEditOld) AndAlso (Not caseOnly OrElse oldNameOnDisk(Form2.Location.Text, labelEditOld)) Then
                e.CancelEdit = True
                If Form2.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", vbCritical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", vbCritical, "Umbenennen")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Uses the name as a search pattern in the folder and compares the first entry's spelling
    ''' ordinally. This tells whether the item is still stored under exactly the old letter case.
    ''' </summary>
    Private Function oldNameOnDisk(ByVal folder As String, ByVal name As String) As Boolean
        On Error Resume Next
        Dim entries() As String = Directory.GetFileSystemEntries(folder, name)
        Return entries.Length > 0 AndAlso String.Equals(Path.GetFileName(entries(0)), name, StringComparison.Ordinal)
    End Function
    ''' <summary>
    ''' Editing is refused while Timer11 is enabled. GotFocus restarts Timer11 whenever focus
    ''' arrives from the other pane. Editing is also refused while a leftover temporary rename file
    ''' exists, since a new rename would collide with it, and for the ".." entry.
    ''' </summary>
    Private Sub ListView1_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView1.BeforeLabelEdit
        On Error Resume Next
        If Timer11.Enabled = True Then e.CancelEdit = True : Exit Sub
        If My.Computer.FileSystem.FileExists(Form2.Location.Text & "___RENAME___TEMP") Then e.CancelEdit = True : Exit Sub
        If ListView1.Items(e.Item).Text = ".." Then e.CancelEdit = True : Exit Sub
        labelEditOld = ListView1.Items(e.Item).Text
    End Sub

    ''' <summary>
    ''' Column 0 switches between the listing's load order (Sorting None plus a reload) and
    ''' descending order. Columns 1 to 4 install a ListViewItemComparer. The "Sort" setting stores 0
    ''' for load order, 1 to 4 for those columns and 5 for descending.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        On Error Resume Next
        Form2.Fenster.Text = "1"
        If e.Column = 0 Then
            ' Coming from another column, for example column 2, the column 0 branch always ends at
            ' Sorting None, reloads the listing and saves Sort 0.
            If LastColumn = 0 Then : Else
                LastColumn = 0
                ListView1.Sorting = System.Windows.Forms.SortOrder.None
                ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                ListView1.Sorting = System.Windows.Forms.SortOrder.None
                ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                ListView1.Sorting = System.Windows.Forms.SortOrder.None
                EinlesenLokal()
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
                Exit Sub
            End If
            LastColumn = 0
            ' A repeated click on column 0 toggles the order. Descending goes back to None with a
            ' reload, and anything else becomes Descending.
            If ListView1.Sorting = System.Windows.Forms.SortOrder.Descending Then
                ListView1.Sorting = System.Windows.Forms.SortOrder.None
                EinlesenLokal()
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
            Else
                ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
                setHighlight()
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 5)
            End If
            Exit Sub
        End If
        ' Clicking the column that is already sorted does nothing, so these columns have no
        ' reverse order. The comparer's key index does not equal the column index for columns 1
        ' and 3.
        If e.Column = LastColumn Then Exit Sub
        If e.Column = 1 Then LastColumn = 1 : ListView1.ListViewItemSorter = New ListViewItemComparer(5) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 1)
        If e.Column = 2 Then LastColumn = 2 : ListView1.ListViewItemSorter = New ListViewItemComparer(2) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 2)
        If e.Column = 3 Then LastColumn = 3 : ListView1.ListViewItemSorter = New ListViewItemComparer(6) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 3)
        If e.Column = 4 Then LastColumn = 4 : ListView1.ListViewItemSorter = New ListViewItemComparer(4) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 4)
        setHighlight()
    End Sub

    ''' <summary>
    ''' Columns 5 to 7 are snapped back to width 0 whenever any of them changes width.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Then
            If ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Then
                ListView1.Columns(5).Width = 0
                ListView1.Columns(6).Width = 0
                ListView1.Columns(7).Width = 0
            End If
        End If
        ' Widths are saved only after startUpCompleted is set, so applying the stored widths
        ' during startup does not write them back.
        If startUpCompleted = 0 Then Exit Sub
        ' A change to column 5 or later saves nothing.
        If e.ColumnIndex >= 5 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", ListView1.Columns(0).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", ListView1.Columns(1).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", ListView1.Columns(2).Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", ListView1.Columns(3).Width)
        ' Column 4 is saved only while it is visible, so hiding it keeps its last width in the
        ' settings.
        If ListView1.Columns(4).Width > 0 Then SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col4", ListView1.Columns(4).Width)
    End Sub
    ''' <summary>
    ''' Applies the same collapse to columns 5 to 7 during the drag, so they cannot be widened.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Then
            If ListView1.Columns(5).Width > 0 Or ListView1.Columns(6).Width > 0 Or ListView1.Columns(7).Width > 0 Then
                ListView1.Columns(5).Width = 0
                ListView1.Columns(6).Width = 0
                ListView1.Columns(7).Width = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts the selected items and keeps the last name seen. The action runs only when exactly
    ''' one item is selected.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        Dim itemsSelected : Dim selectedItemName As String
        Dim lvi : Dim lvic As IEnumerator = ListView1.SelectedItems.GetEnumerator
        While lvic.MoveNext()
            lvi = lvic.Current
            itemsSelected = itemsSelected + 1
            selectedItemName = lvi.Text
        End While
        If itemsSelected <> 1 Then Exit Sub

        Dim stellen
        If selectedItemName = ".." Then
            ' Walks back from the second-to-last character to the previous backslash. For example,
            ' "C:\Data\Sub\" becomes "C:\Data\". At a root such as "C:\" no backslash is found and
            ' nothing changes.
            For stellen = Len(Form2.Location.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location.Text, stellen), 1) = "\" Then
                    Form2.Location.Text = Strings.Left(Form2.Location.Text, stellen)
                    EinlesenLokal()
                    Exit Sub
                End If
            Next
            Exit Sub
        End If

        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & selectedItemName) Then
            ' A trailing backslash is added so later item names can be joined directly to the
            ' path.
            Form2.Location.Text = Form2.Location.Text & selectedItemName & "\" : EinlesenLokal() : Exit Sub
        Else
            Me.Cursor = Cursors.WaitCursor
            ' The file is handed to explorer.exe in quotes, so paths with spaces stay one
            ' argument.
            Shell("explorer.exe """ & Form2.Location.Text & selectedItemName & """", vbNormalFocus)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    ''' <summary>
    ''' Works only when prepareFileOPs leaves exactly one entry in Form2.DateiOps. Label 10 is where
    ''' the user returns to choose another destination.
    ''' </summary>
    Sub extrahiereZIP(ByVal dn As String)
        On Error Resume Next
        prepareFileOPs()
        If Form2.DateiOps.Items.Count <> 1 Then Exit Sub
10:
        ' With the second pane visible, the dialog starts in the folder of the pane that is not
        ' active.
        If Dateifenster2.Visible = True Then
            If Form2.Fenster.Text = "2" Then
                FolderBrowserDialog1.SelectedPath = Form2.Location.Text
            Else
                FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
            End If
        End If

        If Form2.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Select the destination path where you want the files to be extracted."
        Else
            FolderBrowserDialog1.Description = "Wählen Sie den Zielordner aus, in welchen die Dateien extrahiert werden sollen."
        End If
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim targetFile As String
            targetFile = FolderBrowserDialog1.SelectedPath
            If Strings.Right(targetFile, 1) = "\" Then : Else : targetFile = targetFile & "\" : End If
            Dim fileExisting As Integer = 0
            ' The Dir loop sets fileExisting if the destination holds any entry other than "." and
            ' "..", including hidden and system entries.
            Dim filenameReal = Dir(targetFile, vbReadOnly + vbHidden + vbSystem + vbDirectory)
            Do While filenameReal <> ""
                If filenameReal = "." Or filenameReal = ".." Then : GoTo nochmal
                Else
                    fileExisting = 1
                End If
nochmal:
                filenameReal = Dir()
            Loop

            If fileExisting = 1 Then
                Dim gefunden
                If Form2.lang.Text = "1" Then
                    ' The button flags add up to vbYesNoCancel. Yes returns to the folder dialog,
                    ' Cancel aborts and No extracts into the non-empty folder.
                    gefunden = MsgBox("The selected destination folder is not empty. Existing files will not be replaced." & vbNewLine & vbNewLine & "Do you want to select another destination folder now?", vbAbortRetryIgnore + vbQuestion + vbOKCancel, "Extract")
                Else
                    gefunden = MsgBox("Der ausgewählte Zielordner ist nicht leer. Bereits vorhandene Dateien werden nicht überschrieben." & vbNewLine & vbNewLine & "Möchten Sie einen anderen Zielordner auswählen?", vbAbortRetryIgnore + vbQuestion + vbOKCancel, "Extrahieren")
                End If
                If gefunden = vbCancel Then : Exit Sub : Else : If gefunden = vbYes Then GoTo 10
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            If Form2.Fenster.Text = "2" Then
                ' Source and destination go to OCCmpr.exe through the "Temporary" settings
                ' section. The source is the first selected item of the active pane. The settings
                ' must be written before the Shell call.
                SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
            Else
                SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form2.Location.Text & ListView1.SelectedItems(0).Text)
            End If
            SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", targetFile)

            Err.Clear()
            ' Shell does not wait for the program, so the wait cursor is reset immediately and the
            ' extraction runs on after this method returns.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /unzip", 1)

            Me.Cursor = Cursors.Arrow
        End If
    End Sub
    ''' <summary>
    ''' ItemDrag sets startDragIn, so a drop back onto this same pane only clears the flag. The menu
    ''' appears only for drags that started in pane 2 and only when the two panes show different
    ''' folders.
    ''' </summary>
    Private Sub ListView1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragDrop
        On Error Resume Next
        If startDragIn = 1 Then startDragIn = 0 : Exit Sub
        startDragIn = 0
        If ddStartFenster <> "2" Then Exit Sub
        If Form2.Location.Text = Form2.Location_b.Text Then Exit Sub
        ' The menu is placed offset from the drop coordinates by 40 and 45.
        DragDropMenu.Left = e.X - 40
        DragDropMenu.Top = e.Y - 45
        DragDropMenu.Visible = True

        DragDropMenu.Focus()
    End Sub

    Private Sub ListView1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView1.DragEnter
        On Error Resume Next
        ' Accepts only the custom format that ItemDrag puts on the data object. The drag sound
        ' plays only when pane 2 is active.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then
            e.Effect = DragDropEffects.Move
            If Form2.Fenster.Text = "2" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView1_DragLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DragLeave
        On Error Resume Next
        ' In this single-line If, the Else belongs to the inner check. So the flag is cleared only
        ' when it was 1 and pane 2 is not active.
        If playDragLeaveSound = 1 Then If Form2.Fenster.Text = "2" Then dragLeavingSound() Else playDragLeaveSound = 0
    End Sub

    Public Sub ListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.GotFocus
        On Error Resume Next
        ' Timer11 restarts only when focus comes from another pane, which makes BeforeLabelEdit
        ' refuse editing for the timer's run.
        If Form2.Fenster.Text <> "1" Then Timer11.Enabled = False : Timer11.Enabled = True
        Form2.Fenster.Text = "1"
        HeaderTitle1.BackColor = Color.FromArgb(153, 180, 209)
        HeaderTitle2.BackColor = Color.FromArgb(191, 205, 219)
        scrollViaKeys = 0
        Dim Datei As String
        ' Shows a quick view of the first selected item each time the pane gains focus.
        Datei = Form2.Location.Text & ListView1.SelectedItems(0).Text
        Quickview(Datei, 0)
    End Sub

    Private Sub ListView1_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView1.ItemDrag
        On Error Resume Next
        startDragIn = 1
        ' The data object carries only the format name with an empty payload. The receiving pane
        ' acts on the panes' own selections.
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)
    End Sub

    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        Form2.Fenster.Text = "1"
        If e.KeyCode = Keys.Back Then
            ' Backspace goes up one folder, except at a three-character drive root such as "C:\".
            ' It uses the same backslash search as "..".
            If Len(Form2.Location.Text) = 3 Then Exit Sub
            Dim stellen As Integer
            For stellen = Len(Form2.Location.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form2.Location.Text, stellen), 1) = "\" Then
                    Form2.Location.Text = Strings.Left(Form2.Location.Text, stellen)
                    EinlesenLokal()
                    Exit Sub
                End If
            Next
            Exit Sub
        End If
        ' Enter acts as a double-click only while Taste is 0.
        If Taste = 0 And e.KeyCode = Keys.Enter Then ListView1_DoubleClick(Me, e)
        If e.KeyCode = Keys.Menu Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And MenuStrip1.Visible = True Then Exit Sub
            If GanzerBildschirmToolStripMenuItem.Checked = False Then
                If MenuStrip1.Visible = True Then Exit Sub
                ' The Alt key shows the menu strip outside full-screen mode. The width is saved
                ' first and restored afterwards, keeping the form's width unchanged while the
                ' strip is shown.
                Dim stzWidth = Me.Width
                hideMenus()
                MenuStrip1.Visible = True
                MenuStrip1.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                Me.Width = stzWidth
            End If
        End If
        ' Arrow keys set scrollViaKeys, so KeyUp checks whether the newly selected entry still
        ' exists.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then scrollViaKeys = 1
        If insideQuitting = 1 Then Exit Sub
        hotkey(e.KeyCode)
        hotkeyInFileWindow(e.KeyCode)
    End Sub
    Private Sub ListView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next
        If scrollViaKeys = 1 Then
            scrollViaKeys = 0
            Dim datei = 0
            ' If the entry reached by arrow keys no longer exists on disk and is not "..", the
            ' listing is reread.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then datei = 1
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then datei = 1
            If ListView1.SelectedItems(0).Text = ".." Then datei = 1
            If datei = 0 Then EinlesenLokal() : Exit Sub
        End If
        If e.KeyCode = Keys.ShiftKey Then Taste = 0
        ' Releasing Ctrl or Alt clears Taste and restores Label3 from tbCopy. Releasing Shift only
        ' clears Taste.
        If e.KeyCode = Keys.ControlKey Then Taste = 0 : Label3.Text = tbCopy
        If e.KeyCode = Keys.Menu Then Taste = 0 : Label3.Text = tbCopy
    End Sub

#End Region

#Region "MainMenu"

    Private Sub ListView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        ddStartFenster = "1"
        Form2.Fenster.Text = "1"
        hideMenus()
    End Sub

    Public Sub hideMenus()
        On Error Resume Next
        ' dontHideMainBarNow skips the menu strip check once and is cleared, so only the pop-up
        ' menus close.
        If dontHideMainBarNow = 1 Then dontHideMainBarNow = 0 : GoTo 10
        ' Hides the menu strip unless the "Show_Menu_always" setting is on, then calls itself
        ' again. On that second call the strip is already hidden, so it falls through to closing
        ' the pop-up menus.
        If MenuStrip1.Visible = True And GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then MenuStrip1.Visible = False : hideMenus() : Exit Sub
10:
        kategSelector.Visible = False
        NavContainer.Visible = False
        MainMenu.Visible = False
        ViewMenu.Visible = False
        SearchMenu.Visible = False
        FavMenu.Visible = False
        VerlaufMenu.Visible = False
    End Sub

    Private Sub ListView1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.MouseLeave
        On Error Resume Next
        playDragLeaveSound = 0
    End Sub


    Private Sub ListView1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        On Error Resume Next
        ' The navigation panel stays open on mouse movement only when it was opened by keyboard.
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = False
    End Sub

#End Region

End Class
