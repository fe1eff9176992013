' Holds the main window's file actions: startup loading of both file panes, building the list of
' selected paths, and the copy, move, delete and secure-delete commands. Shared text fields on
' Form2 carry the state: Fenster marks the active pane ("1" or "2"), Location and Location_b hold
' the pane folders, lang picks English ("1") or German, and DateiOps receives the full paths. Each
' file command first calls prepareFileOPs to fill DateiOps from the active pane's selection. It
' then checks that list and hands off to a modal dialog (Form41 for copy and move, Form7 for
' delete), or works on the list itself for secure delete.
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Partial Public Class Form1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Tries to maximize Form23 on a second monitor by placing it past the right edge, then left,
    ''' then above, then below the primary screen, maximizing after each try. The code treats a
    ''' position of 0,0 after maximizing as landing on the primary screen and moves on to the next
    ''' direction. If all four tries end at 0,0, the form is hidden and quickviewOn2ndScreen is
    ''' reset to 0.
    ''' </summary>
    Public Sub Activate2ndScreen()
        ' On Error Resume Next
        Form23.Opacity = 0
        ' Form23 stays fully transparent while being moved around, so the placement tries do not
        ' flash on screen.
        Form23.WindowState = FormWindowState.Normal
        Form23.Show()
        Form23.Left = My.Computer.Screen.Bounds.Width + 300
        Form23.Top = 300
        ' Maximizing snaps the window to whichever monitor contains it, so the result shows
        ' whether a monitor exists in that direction.
        Form23.WindowState = FormWindowState.Maximized
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = -300
            Form23.WindowState = FormWindowState.Maximized
        End If
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = 300
            Form23.Top = -300
            Form23.WindowState = FormWindowState.Maximized
        End If
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.WindowState = FormWindowState.Normal
            Form23.Left = 300
            Form23.Top = My.Computer.Screen.Bounds.Height + 300
            Form23.WindowState = FormWindowState.Maximized
        End If
        If Form23.Left = 0 And Form23.Top = 0 Then
            Form23.Hide()
            quickviewOn2ndScreen = 0
        Else
            ' A second monitor was found: the form is made visible and the main window's own
            ' preview controls are hidden, since the preview now shows on the other screen.
            Form23.Opacity = 1
            DataGridView1.Visible = False
            PictureBox1.Visible = False
            RichTextBox1.Visible = False
            qTaskSel0.Visible = False
            qTaskSel1.Visible = False
            SecondMonitorSymbolDisplay.Image = Form23.SecondMonitorSymbol.Image
        End If

    End Sub
    ''' <summary>
    ''' Stores the given mask text in the shared maskSlot field with no checks.
    ''' </summary>
    Public Sub setMaskSlot(ByVal m As String)
        ' On Error Resume Next
        maskSlot = m
    End Sub

    ''' <summary>
    ''' Works as a one-shot startup step: the timer turns itself off first, so the body runs only
    ''' once. It loads favourites, then sets up and fills pane 1, and then pane 2 if the "2nd"
    ''' setting is 1. The sort menu handlers act on whichever pane Fenster names, which is why
    ''' Fenster is set to "1" or "2" before each group of sort settings.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' On Error Resume Next
        Timer1.Enabled = False
        ' Settings are read from the registry via GetSetting, and the last argument is the default
        ' used when the key is absent. With no saved value, for example, no battery display is
        ' shown and the panes default to the details view.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt", 0) = 1 Then
            BatteriestandToolStripMenuItem_Click(Me, e)
            Form33.Refresh()
        End If
        EinlesenFavoriten()
        Form2.Fenster.Text = "1"
        ' Sort code 1 sorts by size, 2 by type, 3 by last change, and 5 switches the list to
        ' descending order and refreshes the highlighting. Any other value, including the default
        ' 0, keeps the current order.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 1 Then GrößeToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 2 Then TypToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 3 Then ZuletztGeändertToolStripMenuItem_Click(Me, e)
        If GetSetting("Operation Center x64 Platform", "Settings", "Sort", 0) = 5 Then ListView1.Sorting = SortOrder.Descending : setHighlight()
        If GetSetting("Operation Center x64 Platform", "Settings", "Window1_List", 1) = 0 Then
            ListView1.View = View.List
        End If
        ' Refresh sounds stay off while the panes are filled at startup and are turned back on
        ' below.
        noRefreshSoundNow = 1

        EinlesenLokal()
        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 1 Then
            ' Pane 1 is repainted before pane 2 is loaded, so it appears at once instead of
            ' waiting for the second load.
            ListView1.Refresh()
            Status1.Refresh()
            Form2.Fenster.Text = "2"

            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 1 Then GrößeToolStripMenuItem_Click(Me, e)
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 2 Then TypToolStripMenuItem_Click(Me, e)
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 3 Then ZuletztGeändertToolStripMenuItem_Click(Me, e)
            If GetSetting("Operation Center x64 Platform", "Settings", "Sort2", 0) = 5 Then ListView2.Sorting = SortOrder.Descending : setHighlight()
            If GetSetting("Operation Center x64 Platform", "Settings", "Window2_List", 1) = 0 Then
                ListView2.View = View.List
            End If

            EinlesenLokal()
            noRefreshSoundNow = 0
        End If
        noRefreshSoundNow = 0
        ' Pane 1 is left as the active pane with focus once startup finishes.
        Form2.Fenster.Text = "1"
        ListView1.Focus()
    End Sub
    ''' <summary>
    ''' Fills Form2.DateiOps with one full path for each selected item of the active pane, leaving
    ''' out the ".." parent entry. Folders get a trailing backslash and files do not, and later
    ''' steps such as secure delete rely on this to tell them apart. Paths are plain joins of pane
    ''' folder and item text, so the folder text must already end with a separator. For example,
    ''' "C:\Data\" plus the folder "Docs" gives "C:\Data\Docs\".
    ''' </summary>
    Public Sub prepareFileOPs()
        ' On Error Resume Next
        Form2.DateiOps.Items.Clear()
        If Form2.Fenster.Text = "2" Then
            Dim i As Integer

            ' Runs backwards because deselecting an item removes it from SelectedItems, which
            ' would shift the indexes of items not yet checked in a forward loop.
            For i = ListView2.SelectedItems.Count - 1 To 0 Step -1
                If ListView2.SelectedItems.Item(i).Text = ".." Then
                    ListView2.SelectedItems.Item(i).Selected = False
                End If
            Next
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems.Item(i).Text <> ".." Then
                    If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text) Then
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text & "\")
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.SelectedItems.Item(i).Text)
                    End If
                End If
            Next
        Else
            Dim i As Integer

            For i = ListView1.SelectedItems.Count - 1 To 0 Step -1
                If ListView1.SelectedItems.Item(i).Text = ".." Then
                    ListView1.SelectedItems.Item(i).Selected = False
                End If
            Next
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(i).Text <> ".." Then
                    If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems.Item(i).Text) Then
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.SelectedItems.Item(i).Text & "\")
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.SelectedItems.Item(i).Text)
                    End If
                End If
            Next
        End If

    End Sub
    ''' <summary>
    ''' Does only the ".." deselection of prepareFileOPs and leaves DateiOps as it is, for callers
    ''' that need a clean selection but no path list.
    ''' </summary>
    Public Sub prepareFileOPsMini()
        ' On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            Dim i As Integer

            For i = ListView2.SelectedItems.Count - 1 To 0 Step -1
                If ListView2.SelectedItems.Item(i).Text = ".." Then
                    ListView2.SelectedItems.Item(i).Selected = False
                End If
            Next
        Else
            Dim i As Integer

            For i = ListView1.SelectedItems.Count - 1 To 0 Step -1
                If ListView1.SelectedItems.Item(i).Text = ".." Then
                    ListView1.SelectedItems.Item(i).Selected = False
                End If
            Next
        End If

    End Sub


    ''' <summary>
    ''' Prepares and opens the copy dialog Form41 for the active pane's selection. When nothing is
    ''' left after ".." is removed, it only resets the cursor and returns.
    ''' </summary>
    Public Sub Kopieren()
        ' On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Form2.Temp.Text = ""


        prepareFileOPs()

        ' If the marker differs after preparation, the application ends at once through End, and
        ' no copy is started.
        If Form2.Fenster_Copy.Text <> Form2.Fenster.Text Then
            End
        End If
        If Form2.DateiOps.Items.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        secPathCheck()
        ' When both panes are shown, the folder browser starts in the other pane's folder, which
        ' is the usual copy target.
        If Dateifenster2.Visible Then
            If Form2.Fenster.Text = "2" Then
                FolderBrowserDialog1.SelectedPath = Form2.Location.Text
            Else
                FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
            End If
        End If

        ' Form41 is closed first so it starts fresh, and its target box is preset to the other
        ' pane's folder only while the second-pane menu option is checked.
        Form41.Close()
        If ZweitesDateifensterToolStripMenuItem1.Checked Then
            If Form2.Fenster.Text = "2" Then
                Form41.TextBox1.Text = Form2.Location.Text
            Else
                Form41.TextBox1.Text = Form2.Location_b.Text
            End If
        End If
        Form41.Opacity = 1

        If Form2.lang.Text = "1" Then
            Form41.Text = "Copy"
            Form41.Button2.Text = "Cancel"
        Else
            Form41.Text = "Kopieren"

        End If
        Form41.PictureBox1.Image = Form2.copySym.Image


        Me.Cursor = Cursors.Arrow

        ' initForm runs before ShowDialog, so the dialog is set up with the title, image and
        ' target chosen above before it appears. The copy itself happens in the modal dialog.
        Form41.initForm()
        Form41.ShowDialog()

    End Sub

    ''' <summary>
    ''' Works like Kopieren step by step, but gives Form41 the move title and move image, so the
    ''' same dialog runs a move instead of a copy.
    ''' </summary>
    Public Sub Verschieben()
        ' On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Form2.Temp.Text = ""

        prepareFileOPs()

        If Form2.Fenster_Copy.Text <> Form2.Fenster.Text Then
            End
        End If
        If Form2.DateiOps.Items.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        secPathCheck()
        ' With both panes shown, the default move target is the other pane's path.
        If Dateifenster2.Visible Then
            If Form2.Fenster.Text = "2" Then
                FolderBrowserDialog1.SelectedPath = Form2.Location.Text
            Else
                FolderBrowserDialog1.SelectedPath = Form2.Location_b.Text
            End If
        End If

        Form41.Close()
        If ZweitesDateifensterToolStripMenuItem1.Checked Then
            If Form2.Fenster.Text = "2" Then
                Form41.TextBox1.Text = Form2.Location.Text
            Else
                Form41.TextBox1.Text = Form2.Location_b.Text
            End If
        End If
        Form41.Opacity = 1

        If Form2.lang.Text = "1" Then
            Form41.Text = "Move"
            Form41.Button2.Text = "Cancel"
        Else
            Form41.Text = "Verschieben"

        End If
        Form41.PictureBox1.Image = Form2.moveSym.Image


        Me.Cursor = Cursors.Arrow

        Form41.initForm()
        Form41.ShowDialog()

    End Sub
    ''' <summary>
    ''' Checks the selection and then opens the delete confirmation dialog Form7. It stops early
    ''' when nothing is selected, the drive is optical, any selected item no longer exists, or the
    ''' list holds the Users, Windows or Windows.old folder at the top of the drive.
    ''' </summary>
    Public Sub Löschen()
        ' On Error Resume Next
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Form7.Close()

        Form2.Temp.Text = ""

        prepareFileOPs()

        If Form2.Fenster_Copy.Text <> Form2.Fenster.Text Then
            End
        End If
        If Form2.DateiOps.Items.Count = 0 Then
            Me.Cursor = Cursors.Arrow
            Exit Sub
        End If

        Dim objectExists
        Dim objectMissing As Integer
        Dim del
        Dim zwpath As String

        If Form2.Fenster.Text = "2" Then
            zwpath = (Form2.Location_b.Text)
        Else
            zwpath = (Form2.Location.Text)
        End If

        ' Only the first two characters of the pane folder are passed, which is the drive part,
        ' for example "D:" from "D:\Music\".
        checkIfOptical(Strings.Left(zwpath, 2))
        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Delete")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Löschen")
            End If
            Exit Sub
        End If


        secPathCheck()


        objectMissing = 0

        ' A single selected name that is neither an existing file nor an existing folder stops the
        ' whole deletion, so no partial delete starts from an outdated listing.
        If Form2.Fenster.Text = "2" Then
            For l As Integer = 0 To ListView2.SelectedItems.Count - 1

                objectExists = 0
                If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(l).Text) Then
                    objectExists = 1
                End If
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(l).Text) Then
                    objectExists = 1
                End If


                If objectExists = 0 Then
                    objectMissing = 1
                    Exit For
                End If

            Next
        Else
            For l As Integer = 0 To ListView1.SelectedItems.Count - 1

                objectExists = 0
                If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems.Item(l).Text) Then
                    objectExists = 1
                End If
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems.Item(l).Text) Then
                    objectExists = 1
                End If

                If objectExists = 0 Then
                    objectMissing = 1
                    Exit For
                End If

            Next
        End If
        If objectMissing = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("At least one of the selected objects does not exist anymore. The process was cancelled.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "Löschen")
            End If

            Exit Sub
        End If
        For i = 0 To Form2.DateiOps.Items.Count - 1
            If LCase(Form2.DateiOps.Items(i).ToString) = LCase(Strings.Left(Form2.HomePath.Text, 2)) & "\users\" Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("Deleting the ""Users"" folder was blocked for security reasons.", MsgBoxStyle.Information, "Delete")
                Else
                    MsgBox("Das Löschen des ""Users""-Ordners wurde aus Sicherheitsgründen blockiert.", MsgBoxStyle.Information, "Löschen")
                End If

                Exit Sub
            End If
            If LCase(Form2.DateiOps.Items(i).ToString) = LCase(Strings.Left(Form2.WinDir.Text, 2)) & "\windows\" Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("Deleting the ""Windows"" folder was blocked for security reasons.", MsgBoxStyle.Information, "Delete")
                Else
                    MsgBox("Das Löschen des ""Windows""-Ordners wurde aus Sicherheitsgründen blockiert.", MsgBoxStyle.Information, "Löschen")
                End If

                Exit Sub
            End If
            ' Windows.old is never deleted here. The user can only choose to start the Windows
            ' Disk Cleanup tool, and the method returns either way.
            If LCase(Form2.DateiOps.Items(i).ToString) = LCase(Strings.Left(Form2.WinDir.Text, 2)) & "\windows.old\" Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    del = MsgBox("The folder """ & Form2.DateiOps.Items(i).ToString & """ can only be deleted by using the Windows Disk Cleanup." & vbCrLf & "Do you want to run it now?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete")
                Else
                    del = MsgBox("Der Ordner """ & Form2.DateiOps.Items(i).ToString & """ kann nur über die Windows-Datenträgerbereinigung gelöscht werden." & vbCrLf & "Möchten Sie diese jetzt aufrufen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen")
                End If

                If del = MsgBoxResult.Yes Then
                    If Form2.lang.Text = "1" Then
                        MsgBox("In Windows Disk Cleanup select ""Clean up system files"". Then select in the following list ""Previous Windows Installation(s)"".", MsgBoxStyle.Information, "Delete")
                    Else
                        MsgBox("Wählen Sie in der Windows-Datenträgerbereinigung ""Systemdateien bereinigen"". Wählen Sie anschließend in der Auswahlliste ""Vorherige Windows-Installation(en)"".", MsgBoxStyle.Information, "Löschen")
                    End If
                    Me.Cursor = Cursors.WaitCursor
                    Shell("cleanmgr.exe", AppWinStyle.NormalFocus)
                End If
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If

        Next

        ' With one item, the message names the first selected item, and ".." has already been
        ' deselected by prepareFileOPs. With several items, it gives the count, and the extra link
        ' label is shown.
        If Form2.DateiOps.Items.Count = 1 Then
            If Form2.Fenster.Text = "2" Then
                If Form2.lang.Text = "1" Then
                    Form7.Label1.Text = """" & ListView2.SelectedItems.Item(0).Text & """ will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."

                Else

                    Form7.Label1.Text = """" & ListView2.SelectedItems.Item(0).Text & """ wird gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                End If
            Else
                If Form2.lang.Text = "1" Then
                    Form7.Label1.Text = """" & ListView1.SelectedItems.Item(0).Text & """ will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."
                Else

                    Form7.Label1.Text = """" & ListView1.SelectedItems.Item(0).Text & """ wird gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                End If
            End If
        Else
            If Form2.lang.Text = "1" Then
                ' Str puts a leading space before non-negative numbers, so the rightmost Len-1
                ' characters drop it. For example, Str(3) is " 3", which becomes "3".
                Form7.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " elements will be deleted." & vbCrLf & "Recovering from the Recycle Bin is not possible."

            Else
                Form7.Label1.Text = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1) & " Elemente werden gelöscht." & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
            End If

            Form7.LinkLabel1.Visible = True
        End If


        ' The active pane folder is given to Form7 with a trailing backslash added if missing, so
        ' "C:\Temp" becomes "C:\Temp\".
        If Form2.Fenster.Text = "2" Then
            Form2.DateiOpsZielpfad.Text = Form2.Location_b.Text
        Else
            Form2.DateiOpsZielpfad.Text = (Form2.Location.Text)

        End If

        If Strings.Right(Form2.DateiOpsZielpfad.Text, 1) = "\" Then
        Else
            Form2.DateiOpsZielpfad.Text = Form2.DateiOpsZielpfad.Text & "\"
        End If

        Form7.PictureBox1.Image = ToolStripButton3.Image

        Me.Cursor = Cursors.Arrow
        Me.Opacity = 1
        ' The deletion itself is left to Form7, which is set up through initForm and then shown
        ' modally.
        Form7.initForm()
        Form7.ShowDialog()

    End Sub

    ''' <summary>
    ''' Secure delete: every file of the selection, also inside selected folders, is overwritten
    ''' with zeros of its own length before it is deleted.
    ''' </summary>
    Public Sub SicherLöschen()
        ' With this error mode, any failing statement is skipped and the next one runs. A file
        ' that cannot be overwritten is therefore still passed to the delete call, and the loop
        ' goes on with the remaining items.
        On Error Resume Next
        prepareFileOPs()
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub

        Dim del
        ' anz uses the same Str trim as the delete message, turning a count such as " 12" into
        ' "12".
        Dim anz As String = Strings.Right(Str(Form2.DateiOps.Items.Count), Len(Str(Form2.DateiOps.Items.Count)) - 1)
        If Form2.lang.Text = "1" Then
            del = MsgBox(anz & " element(s) will be overwritten and deleted." & vbCrLf & "Recovering is not possible. Do you want to continue?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Secure Delete")
        Else
            del = MsgBox(anz & " Element(e) werden überschrieben und gelöscht." & vbCrLf & "Eine Wiederherstellung ist nicht möglich. Möchten Sie fortfahren?", MsgBoxStyle.Exclamation + MsgBoxStyle.YesNo, "Sicher löschen")
        End If
        ' Any answer other than Yes, including closing the box, ends the method before anything is
        ' changed.
        If del <> MsgBoxResult.Yes Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Dim p As String
        For i = 0 To Form2.DateiOps.Items.Count - 1
            p = Form2.DateiOps.Items(i).ToString
            ' The trailing backslash set by prepareFileOPs marks a folder. Every file in it and
            ' its subfolders is overwritten before the folder and all its contents are removed.
            If Strings.Right(p, 1) = "\" Then
                For Each f As String In My.Computer.FileSystem.GetFiles(p, FileIO.SearchOption.SearchAllSubDirectories)
                    ' FileLen(f) - 1 is the array's upper bound, so the array holds exactly
                    ' FileLen bytes. A 0-byte file gives an empty array. Passing False for append
                    ' replaces the file's content instead of adding to it.
                    My.Computer.FileSystem.WriteAllBytes(f, New Byte(FileLen(f) - 1) {}, False)
                Next
                My.Computer.FileSystem.DeleteDirectory(p, FileIO.DeleteDirectoryOption.DeleteAllContents)
            Else
                My.Computer.FileSystem.WriteAllBytes(p, New Byte(FileLen(p) - 1) {}, False)
                My.Computer.FileSystem.DeleteFile(p)
            End If
        Next
        ' The pane is reloaded afterwards, so deleted items drop out of the listing.
        EinlesenLokal()
        Me.Cursor = Cursors.Arrow

    End Sub


End Class
