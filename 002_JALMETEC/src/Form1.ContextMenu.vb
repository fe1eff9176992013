' Builds the left navigation drop-down of drive buttons and handles the context menu, sort menu
' and mouse events for the two file list panes. showNavLeft fills the NavCDrv buttons from the
' machine's drive list and places NavContainer over the left pane. It also sets
' navContainerFenster to 1, and the sort handlers read that value to choose ListView1 or ListView2
' (2 means ListView2). The context-menu handlers work on ListView1's selection and build paths by
' appending item names to Form3.locationLocal.Text, then reread the listing with EinlesenLokal.
' Sort choices are saved with SaveSetting under FTP_Sort or FTP_Sort2 and read back with
' GetSetting when the sort drop-down opens. Nearly every handler runs under On Error Resume Next,
' so a failing statement is skipped rather than ending the handler.
Imports System.Threading
imports System.IO
imports System.Net.FtpWebRequest
imports System.Net.FtpWebResponse
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills and shows the drive drop-down for the left pane. There are 26 slots, NavCDrv2 through
    ''' NavCDrv27, and drive index x goes into slot NavCDrv(x+2). Drives past the 26th get no
    ''' button.
    ''' </summary>
    Public Sub showNavLeft()
        On Error Resume Next
        ' Records that the drop-down belongs to the left pane; the sort menu handlers check this
        ' value and only a value of 2 sends them to ListView2.
        navContainerFenster = 1
        ' All slots are hidden first, so a drive removed since the last call leaves no stale
        ' button behind. Only slots matched by the loop below become visible again.
        NavCDrv2.Visible = False
        NavCDrv3.Visible = False
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        Dim x As Integer
        Dim drvLabel As String
        ' The loop walks My.Computer.FileSystem.Drives in the order the framework returns them. No
        ' drive count means no iterations, and then every slot stays hidden.
        For x = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' The first two characters of the drive's root string form the base label, for example
            ' "C:" from "C:\".
            drvLabel = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives(x).ToString, 2)
            ' An empty volume label leaves the bare letter. Otherwise the label is added in
            ' brackets, so drive "C:\" labelled "System" shows "C: [System]".
            If My.Computer.FileSystem.Drives(x).VolumeLabel = "" Then
            Else
                drvLabel = drvLabel & " [" & My.Computer.FileSystem.Drives(x).VolumeLabel & "]"
            End If
            ' Each If matches exactly one index, so each pass writes a single slot and makes it
            ' visible.
            If x = 0 Then
                NavCDrv2.Text = drvLabel
                NavCDrv2.Visible = True
            End If
            If x = 1 Then
                NavCDrv3.Text = drvLabel
                NavCDrv3.Visible = True
            End If
            If x = 2 Then
                NavCDrv4.Text = drvLabel
                NavCDrv4.Visible = True
            End If
            If x = 3 Then
                NavCDrv5.Text = drvLabel
                NavCDrv5.Visible = True
            End If
            If x = 4 Then
                NavCDrv6.Text = drvLabel
                NavCDrv6.Visible = True
            End If
            If x = 5 Then
                NavCDrv7.Text = drvLabel
                NavCDrv7.Visible = True
            End If
            If x = 6 Then
                NavCDrv8.Text = drvLabel
                NavCDrv8.Visible = True
            End If
            If x = 7 Then
                NavCDrv9.Text = drvLabel
                NavCDrv9.Visible = True
            End If
            If x = 8 Then
                NavCDrv10.Text = drvLabel
                NavCDrv10.Visible = True
            End If
            If x = 9 Then
                NavCDrv11.Text = drvLabel
                NavCDrv11.Visible = True
            End If
            If x = 10 Then
                NavCDrv12.Text = drvLabel
                NavCDrv12.Visible = True
            End If
            If x = 11 Then
                NavCDrv13.Text = drvLabel
                NavCDrv13.Visible = True
            End If
            If x = 12 Then
                NavCDrv14.Text = drvLabel
                NavCDrv14.Visible = True
            End If
            If x = 13 Then
                NavCDrv15.Text = drvLabel
                NavCDrv15.Visible = True
            End If
            If x = 14 Then
                NavCDrv16.Text = drvLabel
                NavCDrv16.Visible = True
            End If
            If x = 15 Then
                NavCDrv17.Text = drvLabel
                NavCDrv17.Visible = True
            End If
            If x = 16 Then
                NavCDrv18.Text = drvLabel
                NavCDrv18.Visible = True
            End If
            If x = 17 Then
                NavCDrv19.Text = drvLabel
                NavCDrv19.Visible = True
            End If
            If x = 18 Then
                NavCDrv20.Text = drvLabel
                NavCDrv20.Visible = True
            End If
            If x = 19 Then
                NavCDrv21.Text = drvLabel
                NavCDrv21.Visible = True
            End If
            If x = 20 Then
                NavCDrv22.Text = drvLabel
                NavCDrv22.Visible = True
            End If
            If x = 21 Then
                NavCDrv23.Text = drvLabel
                NavCDrv23.Visible = True
            End If
            If x = 22 Then
                NavCDrv24.Text = drvLabel
                NavCDrv24.Visible = True
            End If
            If x = 23 Then
                NavCDrv25.Text = drvLabel
                NavCDrv25.Visible = True
            End If
            If x = 24 Then
                NavCDrv26.Text = drvLabel
                NavCDrv26.Visible = True
            End If
            If x = 25 Then
                NavCDrv27.Text = drvLabel
                NavCDrv27.Visible = True
            End If

        Next

        ' The container is lined up with the left list panel, offset by nav1F inside it, and then
        ' raised above sibling controls so the file list cannot cover it.
        NavContainer.Left = Panel14.Left + nav1F.Left
        ToolStrip2.Enabled = True
        NavContainer.Top = Dateifenster1.Top + HeaderTitle1.Top - Line1.Height
        NavContainer.BringToFront()
        networkNoticePanel.Enabled = True
        NavContainer.Visible = True
        ' The height runs down to the bottom of ToolStrip2, minus the spacer's height and both its
        ' vertical margins, plus networkNoticePanel's height. This sizes the container to the
        ' visible drive buttons plus the network notice.
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
    End Sub

    ''' <summary>
    ''' Any selection change in the left list goes through objSelected, the same routine the right
    ''' list uses.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        objSelected()
    End Sub

    ''' <summary>
    ''' Pressing the mouse in the left panel first closes open menus through hideMenus, then moves
    ''' keyboard focus to ListView1 so later key input goes to that list.
    ''' </summary>
    Private Sub Panel14_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel14.MouseDown
        On Error Resume Next
        hideMenus()
        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' hideMenus runs on every mouse movement over the panel, so menus close as soon as the pointer
    ''' moves over the list area.
    ''' </summary>
    Private Sub Panel14_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel14.MouseMove
        On Error Resume Next
        hideMenus()
    End Sub

    Private Sub Panel15_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel15.MouseDown
        On Error Resume Next
        hideMenus()
        ListView2.Focus()
    End Sub

    Private Sub Panel15_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel15.MouseMove
        On Error Resume Next
        hideMenus()
    End Sub

    ''' <summary>
    ''' Only a left click on the header moves focus to the list; other buttons do nothing here.
    ''' </summary>
    Private Sub HeaderTitle1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ListView1.Focus()
        End If

    End Sub

    Private Sub HeaderTitle2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle2.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ListView2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Closes the drive drop-down without changing the labels set by showNavLeft.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        NavContainer.Visible = False
    End Sub


    ''' <summary>
    ''' The wait cursor is set here, but the command does not run in this handler. Timer4 starts it
    ''' on its next tick, so the cursor change can appear before Shell blocks.
    ''' </summary>
    Private Sub networkLink_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles networkLink.MouseDown
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        execStr = "RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect"
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' The timer turns itself off first, so each MouseDown runs execStr at most once.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        ' With no command stored, the handler only restores the arrow cursor, so the cursor never
        ' stays stuck on the wait icon.
        If execStr = "" Then
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            Exit Sub
        End If
        ' Shell starts the stored command line in a normal, focused window, and the cursor is
        ' reset right after it returns.
        Shell(execStr, AppWinStyle.NormalFocus)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow

    End Sub

    Private Sub networkLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles networkLink.Click

    End Sub

    Private Sub ListView2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        On Error Resume Next
        objSelected()
    End Sub


#Region "Gemeinsamer Code"

    ''' <summary>
    ''' The menu entries in this region forward to the main menu's handlers with Me as sender, so
    ''' the context menu and the main menu share one copy, delete, rename and new-folder code path.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LöschenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem2.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub UmbenennenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub OrdnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdnerToolStripMenuItem.Click
        On Error Resume Next
        NeuerOrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Starts OCEdit.exe from the application's own folder. The path is wrapped in quotes so folder
    ''' names with spaces still work. No file is passed to it.
    ''' </summary>
    Private Sub DateiMitEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiMitEditorToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe""", AppWinStyle.NormalFocus)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Creates an empty ZIP archive in the current local folder by copying the template file "zip"
    ''' from the application folder. The new name avoids any existing file, then the listing is
    ''' reread and the new entry selected.
    ''' </summary>
    Private Sub ZIPArchivToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZIPArchivToolStripMenuItem.Click
        On Error Resume Next
        Dim x As Integer
        Dim c As Integer
        Dim zipCheckLen As Integer
        zipCheckLen = 0

        ' FileLen raises an error when the file is missing. Under On Error Resume Next the
        ' assignment is then skipped and zipCheckLen keeps its 0, so a missing template fails the
        ' 22-byte check just as a wrongly sized one does.
        zipCheckLen = FileLen(My.Application.Info.DirectoryPath & "\zip")
        ' The template must be exactly 22 bytes long. Any other length shows the repair message,
        ' in English when Form3.lang.Text is "1" and in German otherwise.
        If zipCheckLen <> 22 Then
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred. Please repair this installation of Operation Center.", 16, "Error")
            Else
                MsgBox("Ein Fehler trat auf. Bitte reparieren Sie diese Installation von Operation Center.", 16, "Fehler")
            End If
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Dim newName As String = "Neues ZIP-Archiv"
        If Form3.lang.Text = "1" Then
            newName = "New ZIP archive"
        End If

        ' This uses the same FileLen behaviour: existingLen stays -1 only when the base name does
        ' not exist, and any real length, even 0, starts the search for a numbered name.
        Dim existingLen As Integer = -1
        '>>prüfen, ob Dateiname bereits existiert, wenn ja, so werden Ziffern angehängt
        existingLen = FileLen(Form3.locationLocal.Text & newName & ".zip")
        If existingLen >= 0 Then
            ' Tries numbered names from (1) to (99) and keeps the first one FileLen cannot find.
            ' If all 99 exist, newName stays the bare base name, and the existence check below
            ' then takes the error branch.
            For x = 1 To 99
                newName = "Neues ZIP-Archiv"
                If Form3.lang.Text = "1" Then
                    newName = "New ZIP archive"
                End If
                Dim fLen As Integer = -1
                ' Str gives positive numbers a leading space, and Right with Len-1 strips it. For
                ' x = 3, Str gives " 3", which becomes "3", and the candidate is "New ZIP archive
                ' (3).zip".
                fLen = FileLen(Form3.locationLocal.Text & newName & " (" & Microsoft.VisualBasic.Right(Str(x), Len(Str(x)) - 1) & ").zip")
                If fLen = -1 Then
                    'die letzte ziffer ist eine verfügbare endziffer
                    newName = newName & " (" & Microsoft.VisualBasic.Right(Str(x), Len(Str(x)) - 1) & ")"
                    Exit For
                End If
            Next
        End If
        ' The extension is added only here, after the search, so the ListView match below compares
        ' against the full file name.
        newName = newName & ".zip"

        Dim fileLen2 As Integer = -1
        '>>prüfen, ob Dateiname bereits existiert, wenn ja, so werden Ziffern angehängt
        fileLen2 = FileLen(Form3.locationLocal.Text & newName)

        ' The copy runs only when the final name still has no file; otherwise the "could not be
        ' created" message is shown and nothing is written.
        If fileLen2 = -1 Then
            Dim newFile As String = Form3.locationLocal.Text & newName
            Dim myFile As New System.IO.FileStream(My.Application.Info.DirectoryPath & "\zip", IO.FileMode.Open, IO.FileAccess.Read)
            Dim myFileTo As New System.IO.FileStream(newFile, IO.FileMode.Create)
            Dim myBuffer(myFile.Length) As Byte
            myFile.Read(myBuffer, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            myFileTo.Write(myBuffer, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            myFile.Close()
            myFileTo.Close()
        Else 'Fehler
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            If Form3.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", 16, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", 16, "Neues ZIP-Archiv erstellen")

            End If
            Exit Sub
        End If

        ' archiveMissing is set to 1 when the archive is NOT on disk after the copy. This catches a
        ' copy that failed silently under On Error Resume Next.
        Dim archiveMissing As Integer = 0
        If Not My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & newName) Then
            archiveMissing = 1
        End If

        If archiveMissing = 1 Then 'Fehler
            Me.Cursor = System.Windows.Forms.Cursors.Arrow
            If Form3.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", 16, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", 16, "Neues ZIP-Archiv erstellen")

            End If
            Exit Sub
        End If

        ' The local listing is reread so the new archive appears before the list is searched for
        ' it.
        EinlesenLokal()

        ' Scans for the item whose text equals the new file name, scrolls it into view and selects
        ' it. The first match ends the loop.
        For c = 0 To ListView1.Items.Count - 1
            If ListView1.Items(c).Text = newName Then
                ListView1.EnsureVisible(c)
                ListView1.Items(c).Selected = True
                Exit For
            End If
        Next c

        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub KopierenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem2.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LöschenToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem3.Click
        On Error Resume Next
        LöschenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Opens the shell32 "Open with" dialog for the selected local file. An empty name, or a type
    ''' column reading "Ordner" or "Folder", ends the handler first.
    ''' </summary>
    Private Sub ÖffnenMitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenMitToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        ' Folders are recognised by the text of subitem 2, the type column, in either language.
        ' The check compares that text, not the file system.
        If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or _
            ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
            Exit Sub
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' The path is the current folder text joined directly to the item name, so
        ' Form3.locationLocal.Text is expected to end with a backslash.
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Form8 is prepared with initform before it is shown modally, and this handler waits until
    ''' that dialog closes.
    ''' </summary>
    Private Sub ÖffnenUndParameterÜbergebenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenUndParameterÜbergebenToolStripMenuItem.Click
        On Error Resume Next
        Form8.initform()
        Form8.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the selected entry. Folders are entered by extending the current path and rereading
    ''' the listing; files are passed to explorer in quotes, so Windows opens them with their
    ''' associated program.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).Text = "" Then
            Exit Sub
        End If

        If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or _
            ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
            If ListView1.SelectedItems(0).Text = ".." Then
                Übergeordnet()
            Else
                ' A trailing backslash is added, so the folder path keeps ending in "\" and later
                ' joins with item names still form valid paths.
                Form3.locationLocal.Text = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & "\"
                EinlesenLokal()
                Exit Sub
            End If
        End If

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Shell("explorer """ & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus)
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Every time the menu opens, the three selection-dependent entries are reset to disabled or
    ''' hidden first. If no item or several items are selected, they stay that way.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        On Error Resume Next
        ÖffnenMitToolStripMenuItem.Enabled = False
        ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = False
        EntpackenToolStripMenuItem.Visible = False
        If ListView1.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        If ListView1.SelectedItems.Count > 1 Then
            Exit Sub
        End If
        ' Here the decision comes from the file system, not the type column: any selected name
        ' that is not an existing directory enables "Open with".
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) Then

        Else
            ÖffnenMitToolStripMenuItem.Enabled = True
        End If
        ' The last four characters of the name, lower-cased, decide the rest. ".exe" enables
        ' opening with parameters, and ".zip" shows the unpack entry, so "Setup.EXE" and "a.Zip"
        ' both match.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".exe" Then
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True
        End If
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".zip" Then
            EntpackenToolStripMenuItem.Visible = True
        End If

    End Sub

#End Region

#Region "Lokaler und Remote-Modus"

    ''' <summary>
    ''' Sorting by name means restoring the listing's own order: the list is cleared, Sorting is
    ''' cycled back to None, and the pane is reread instead of being given a comparer.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem.Click

        On Error Resume Next

        ' With navContainerFenster at 2 the right list and EinlesenServer are used, with
        ' LastColumn2 and FTP_Sort2. Any other value uses the left list, EinlesenLokal, LastColumn
        ' and FTP_Sort.
        If navContainerFenster = 2 Then
            LastColumn2 = 0
            ListView2.Items.Clear()
            ListView2.Sorting = SortOrder.None 'kein Sortiervorgang ausgelöst; bei zwei- oder dreifachem Anklicken zurücksetzen
            ListView2.Sorting = SortOrder.Descending 'sonst fängt beim dritten Mal sortieren wieder die alte Reihenfolge an
            ListView2.Sorting = SortOrder.None
            ListView2.Sorting = SortOrder.Descending
            ListView2.Sorting = SortOrder.None
            EinlesenServer()
            ' The stored number is the menu choice, not the comparer column: 0 name, 1 size, 2
            ' type, 3 date. ToolStripDropDownButton1_DropDownOpening reads it back to set the
            ' check marks.
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0)
        Else
            LastColumn = 0
            ListView1.Items.Clear()
            ListView1.Sorting = SortOrder.None 'kein Sortiervorgang ausgelöst; bei zwei- oder dreifachem Anklicken zurücksetzen
            ListView1.Sorting = SortOrder.Descending 'sonst fängt beim dritten Mal sortieren wieder die alte Reihenfolge an
            ListView1.Sorting = SortOrder.None
            ListView1.Sorting = SortOrder.Descending
            ListView1.Sorting = SortOrder.None
            EinlesenLokal()
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0)
        End If
    End Sub

    ''' <summary>
    ''' Size sorting uses ListViewItemComparer on column 4, while LastColumn and the stored value
    ''' are 1. These stay two separate numberings.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next
        If navContainerFenster = 2 Then
            LastColumn2 = 1
            ' Assigning ListViewItemSorter is what re-sorts the list here; the items themselves
            ' are not reread.
            ListView2.ListViewItemSorter = New ListViewItemComparer(4)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 1)
        Else
            LastColumn = 1
            ListView1.ListViewItemSorter = New ListViewItemComparer(4)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 1)
        End If
    End Sub

    ''' <summary>
    ''' Type sorting uses column 2, the same type column the open handlers check for "Ordner" or
    ''' "Folder".
    ''' </summary>
    Private Sub TypToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        If navContainerFenster = 2 Then
            LastColumn2 = 2
            ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 2)
        Else
            LastColumn = 2
            ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 2)
        End If
    End Sub

    ''' <summary>
    ''' Sorting by date changed uses comparer column 5, and it applies to the left list only.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        ' The right pane has no date sort, so this returns without changing anything; the
        ' drop-down also disables this entry in that case.
        If navContainerFenster = 2 Then
            Exit Sub
        End If
        LastColumn = 3
        ListView1.ListViewItemSorter = New ListViewItemComparer(5)
        SaveSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 3)
    End Sub

    ''' <summary>
    ''' Check marks are rebuilt from the stored settings each time the menu opens, so they show the
    ''' last saved choice and not a cached menu state.
    ''' </summary>
    Private Sub ToolStripDropDownButton1_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripDropDownButton1.DropDownOpening
        On Error Resume Next
        ' Every check is cleared first, so a stored value that matches no case leaves all four
        ' entries unchecked.
        NameToolStripMenuItem.Checked = False
        GrößeToolStripMenuItem.Checked = False
        TypToolStripMenuItem.Checked = False
        ZuletztGeändertToolStripMenuItem.Checked = False

        If navContainerFenster = 2 Then
            ZuletztGeändertToolStripMenuItem.Enabled = False
            ' GetSetting defaults to 0 when nothing is stored, so a fresh setup shows Name
            ' checked.
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 0 Then
                NameToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 1 Then
                GrößeToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 2 Then
                TypToolStripMenuItem.Checked = True
            End If
            ' A stored 5 is also shown as Name in both panes, although none of the sort handlers
            ' here writes that value.
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort2", 0) = 5 Then
                NameToolStripMenuItem.Checked = True
            End If
        Else
            ZuletztGeändertToolStripMenuItem.Enabled = True
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 0 Then
                NameToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 1 Then
                GrößeToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 2 Then
                TypToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 3 Then
                ZuletztGeändertToolStripMenuItem.Checked = True
            End If
            If GetSetting("Operation Center x64 Platform", "Settings", "FTP_Sort", 0) = 5 Then
                NameToolStripMenuItem.Checked = True
            End If
        End If
    End Sub

    Private Sub nav2F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nav2F.Click

    End Sub

    ''' <summary>
    ''' Passes the full path of the first selected item, the current folder text plus the item name,
    ''' to extrahiereZIP. The entry is only visible when the opening check found a single ".zip"
    ''' item.
    ''' </summary>
    Private Sub EntpackenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EntpackenToolStripMenuItem.Click
        On Error Resume Next
        extrahiereZIP(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
    End Sub

#End Region

End Class
