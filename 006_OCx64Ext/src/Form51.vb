''' <summary>
''' Lists files with their folder, size, type and modification time, and lets the user open, open
''' with, view, edit, copy, delete or rename the selected one, or re-sort the list. Every file
''' action builds the full path as subitem 1 (the folder, ending in a backslash) followed by the
''' item text (the file name), so rows must be filled that way. No handler here adds rows. initForm
''' is meant to run before the form is shown: it applies language, colours and font, and starts
''' Timer2, which keeps following the font setting. The sort handlers from column clicks and from
''' the menu share LastColumn. Load and Timer1 keep a time stamp in the settings store, and closing
''' removes it.
''' </summary>
Public Class Form51

    Dim col As Object = 0
    ''' <summary>
    ''' Index of the column the list is currently sorted by. It starts at 0, so a first click on the
    ''' file name column does nothing and rows keep the order they were added in.
    ''' </summary>
    Dim LastColumn As Object = 0
    ''' <summary>
    ''' Font_Size value last applied to the list, which Timer2 compares against the stored setting
    ''' to detect a change.
    ''' </summary>
    Dim lastFontArt As Object
    ''' <summary>
    ''' Hour and minute ("HH:mm", the first five characters of TimeString) last written to the
    ''' Timestamp/multiple setting.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Folder below My Documents, with a trailing backslash so file names can be appended directly.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    'Spaltenweise sortieren

    Public Class ListViewItemComparer
        Implements IComparer
        Dim col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        ''' <summary>
        ''' Compares the two items by the text of subitem col with String.Compare, so the order is
        ''' always ascending and purely textual. The comparer holds no direction flag, and the
        ''' handlers below never re-sort a column that is already active, so a second click cannot
        ''' reverse the order.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function

    End Class ' Ende: Spaltenweise sortieren

    ''' <summary>
    ''' Prepares the form before it is shown. All setting reads fall back to the defaults given
    ''' here, and On Error Resume Next means a failing step is skipped rather than stopping the
    ''' setup.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next

        ' Only language "1" replaces the menu and column captions. Any other value keeps the
        ' captions set in the designer.
        If Form1.lang.Text = "1" Then
            Me.Text = "Find multiple existing Files"

            Me.ÖffnenToolStripMenuItem.Text = "&Open"
            Me.ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            Me.KopierenToolStripMenuItem.Text = "&Copy..."
            Me.LöschenToolStripMenuItem.Text = "&Delete..."
            Me.UmbenennenToolStripMenuItem.Text = "&Rename..."
            Me.ListView1.Columns.Item(0).Text = "File name"
            Me.ListView1.Columns.Item(1).Text = "Folder"
            Me.ListView1.Columns.Item(2).Text = "Size"
            Me.ListView1.Columns.Item(3).Text = "Type"
            Me.ListView1.Columns.Item(4).Text = "Last modified"
        End If

        ' Colours are read as strings and converted to numbers implicitly by FromArgb. With no
        ' stored values the form gets RGB 38,38,42.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        Dim R As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim G As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim B As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)
        Dim R2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim G2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim B2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)
        Dim R3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim G3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim B3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)

        Dim R0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim G0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim B0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)
        Me.BackColor = System.Drawing.Color.FromArgb(R, G, B)

        ' The line controls use the separate R0/G0/B0 colour set.
        Me.Line1.BackColor = System.Drawing.Color.FromArgb(R0, G0, B0)
        Me.Line2.BackColor = System.Drawing.Color.FromArgb(R0, G0, B0)

        ' The list takes the second colour set and white text only for the designs "Dunkelgrau"
        ' (also the default when none is stored) and "Schwarz". Other designs keep the designer
        ' colours.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", _
                "Dunkelgrau") = "Schwarz" Then
            Me.ListView1.BackColor = System.Drawing.Color.FromArgb(R2, G2, B2)
            Me.ListView1.ForeColor = Color.White
        End If

        ' Keeps the two line controls at one pixel so they draw as thin separators.
        Me.Line1.Height = 1
        Me.Line2.Height = 1

        Dim fA As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        ' The stored string is added to 2 numerically, so a Font_Size of 8 gives a 10-point font
        ' in the list's current font family.
        Me.ListView1.Font = New System.Drawing.Font(Me.ListView1.Font.Name, fA + 2)
        ' Recorded so that Timer2 reacts only when the setting later differs from this value.
        Me.lastFontArt = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)

        Me.Icon = Form1.Icon

        ' Starts polling for font-size changes, which Timer2_Tick applies while the form is open.
        Me.Timer2.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets a comparer for the clicked column, and assigning ListViewItemSorter re-sorts the list
    ''' at once. The size and modified columns sort on the hidden subitems 6 and 7 rather than on
    ''' their visible text. Column 5 keeps its own index.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick

        On Error Resume Next

        ' Clicking the column that is already sorted does nothing, because the comparer only sorts
        ' ascending.
        If e.Column = LastColumn Then Exit Sub

        If e.Column = 0 Then

            ' Datei
            LastColumn = 0
            ListView1.ListViewItemSorter = New ListViewItemComparer(0)

        End If

        If e.Column = 1 Then

            ' Ordner
            LastColumn = 1
            ListView1.ListViewItemSorter = New ListViewItemComparer(1)

        End If

        If e.Column = 2 Then

            ' Größe
            LastColumn = 2
            ' Visible column 2 is sorted by subitem 6, one of the zero-width columns.
            ListView1.ListViewItemSorter = New ListViewItemComparer(6)

        End If

        If e.Column = 3 Then

            ' Typ
            LastColumn = 3
            ListView1.ListViewItemSorter = New ListViewItemComparer(3)

        End If

        If e.Column = 4 Then

            ' geändert
            LastColumn = 4
            ' Visible column 4 is sorted by subitem 7, another zero-width column.
            ListView1.ListViewItemSorter = New ListViewItemComparer(7)

        End If

        If e.Column = 5 Then

            ' Beschreibung
            LastColumn = 5
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)

        End If

    End Sub

    ''' <summary>
    ''' Keeps columns 6 to 8 hidden. Whenever one of them is resized and any of them has a width
    ''' above zero, all three are set back to 0.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView1.ColumnWidthChanged
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If Me.ListView1.Columns.Item(6).Width > 0 Or Me.ListView1.Columns.Item(7).Width > 0 Or Me.ListView1.Columns.Item(8).Width > 0 Then
                Me.ListView1.Columns.Item(6).Width = 0
                Me.ListView1.Columns.Item(7).Width = 0
                Me.ListView1.Columns.Item(8).Width = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same rule as ColumnWidthChanged, applied while the drag is still in progress so the hidden
    ''' columns do not show up during it.
    ''' </summary>
    Private Sub ListView1_ColumnWidthChanging(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView1.ColumnWidthChanging
        On Error Resume Next
        If e.ColumnIndex = 6 Or e.ColumnIndex = 7 Or e.ColumnIndex = 8 Then
            If Me.ListView1.Columns.Item(6).Width > 0 Or Me.ListView1.Columns.Item(7).Width > 0 Or Me.ListView1.Columns.Item(8).Width > 0 Then
                Me.ListView1.Columns.Item(6).Width = 0
                Me.ListView1.Columns.Item(7).Width = 0
                Me.ListView1.Columns.Item(8).Width = 0
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the selected file by passing its quoted full path to explorer, which hands it to the
    ''' program registered for that file type.
    ''' </summary>
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' Skips the action when both folder and name are empty, since the joined path would then
        ' be an empty string.
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Enter opens the selected file the same way a double-click does, and Escape closes the form,
    ''' which also runs FormClosing.
    ''' </summary>
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Enter Then

            If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

            Me.Cursor = Cursors.WaitCursor
            Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow

        End If

        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If
    End Sub

    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged

    End Sub

    Private Sub ÖffnenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Shell("explorer " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Deletes the selected file permanently after a Yes/No prompt. The row is removed only when
    ''' the file is really gone.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click

        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        ' Deleting is refused while the list is in large-icon view.
        If Me.ListView1.View = View.LargeIcon Then Exit Sub

        Dim title As String
        Dim question As String

        'Sprache wählen
        If Form1.lang.Text = "1" Then
            title = "Delete"
            question = "Do you want to delete this file?" & vbNewLine & "Recovering from the Recycle Bin is not possible." & vbNewLine & vbNewLine & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        Else
            title = "Löschen"
            question = "Möchten Sie diese Datei löschen?" & vbNewLine & "Eine Wiederherstellung über den Papierkorb ist nicht möglich." & vbNewLine & vbNewLine & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text
        End If

        Dim ask As Microsoft.VisualBasic.MsgBoxResult = MsgBox(question, MsgBoxStyle.Question + MsgBoxStyle.YesNo, title)
        If ask = Microsoft.VisualBasic.MsgBoxResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            ' Clears read-only, hidden and system attributes first so that the delete is not
            ' refused because of them.
            System.IO.File.SetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
            My.Computer.FileSystem.DeleteFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text)
            Me.Cursor = Cursors.Arrow
            ' Checks the outcome by looking at the disk instead of relying on the delete call. If
            ' the file still exists, an error is shown and the row stays.
            If My.Computer.FileSystem.FileExists(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text) = True Then

                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be deleted.", MsgBoxStyle.Critical, "Delete")
                Else
                    MsgBox("Die Datei konnte nicht gelöscht werden.", MsgBoxStyle.Critical, "Löschen")
                End If
            Else
                ListView1.SelectedItems(0).Remove()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hands the file name to Form52 as the starting value of both text boxes, then shows it
    ''' modally. Form52 does the renaming itself.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        Form52.initForm()
        Form52.TextBox1.Text = ListView1.SelectedItems(0).Text
        Form52.TextBox2.Text = ListView1.SelectedItems(0).Text
        ' Turning the timer off and on again restarts its interval from zero.
        Form52.Timer1.Enabled = False
        Form52.Timer1.Enabled = True
        Form52.ShowDialog()

    End Sub

    ''' <summary>
    ''' Copies the selected file into a folder chosen with Form49's folder dialog, keeping the file
    ''' name and the source attributes.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        If Form1.lang.Text = "1" Then
            Form49.FolderBrowserDialog1.Description = "Where do you want to copy this file?"
        Else
            Form49.FolderBrowserDialog1.Description = "Wohin möchten Sie diese Datei kopieren?"
        End If

        If Form49.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

            Dim newFolder As String = Form49.FolderBrowserDialog1.SelectedPath

            ' Adds a trailing backslash if missing. For example, "D:\Backup" becomes "D:\Backup\",
            ' so it can be compared with subitem 1 and joined with the file name.
            If Strings.Right(newFolder, 1) = "\" Then
            Else
                newFolder = newFolder & "\"
            End If

            ' Copying a file onto itself is refused. The comparison is an exact string match
            ' against the stored folder text.
            If ListView1.SelectedItems(0).SubItems(1).Text = newFolder Then

                If Form1.lang.Text = "1" Then
                    MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Information, "Copy")
                Else
                    MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Information, "Kopieren")
                End If

                Exit Sub
            End If
            ' If the target name already exists, the user must agree to overwrite it. Otherwise
            ' the copy is abandoned.
            If My.Computer.FileSystem.FileExists(newFolder & ListView1.SelectedItems(0).Text) = True Then

                Dim antwort As Object
                If Form1.lang.Text = "1" Then
                    antwort = MsgBox("A file with the name " & Chr(34) & newFolder & ListView1.SelectedItems(0).Text & Chr(34) & " already exists. Should it be overwritten?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "File already exists")
                Else
                    antwort = MsgBox("Es existiert bereits eine Datei mit dem Namen " & Chr(34) & newFolder & ListView1.SelectedItems(0).Text & Chr(34) & ". Soll sie überschrieben werden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Datei existiert bereits")
                End If

                If antwort = Microsoft.VisualBasic.MsgBoxResult.Yes Then
                    ' Clears the existing target's attributes so that a read-only target can still
                    ' be overwritten.
                    System.IO.File.SetAttributes(newFolder & ListView1.SelectedItems(0).Text, FileAttribute.Normal)
                Else
                    Exit Sub
                End If

            End If
            Me.Cursor = Cursors.WaitCursor

            ' Overwrite is true here because any existing target was already approved above.
            My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, newFolder & ListView1.SelectedItems(0).Text, True)
            ' Gives the copy the same attributes as the source, such as read-only or hidden.
            IO.File.SetAttributes(newFolder & ListView1.SelectedItems(0).Text, System.IO.File.GetAttributes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text))
            Me.Cursor = Cursors.Arrow

            ' Success is judged only by whether the target file exists afterwards.
            If Not My.Computer.FileSystem.FileExists(newFolder & ListView1.SelectedItems(0).Text) Then

                If Form1.lang.Text = "1" Then
                    MsgBox("The file could not be copied.", MsgBoxStyle.Critical, "Copy")
                Else
                    MsgBox("Die Datei konnte nicht kopiert werden.", MsgBoxStyle.Critical, "Kopieren")
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the Windows "Open with" dialog for the selected file through rundll32 and shell32's
    ''' OpenAs_RunDLL entry point.
    ''' </summary>
    Private Sub ÖffnenmitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text = "" Then Exit Sub

        Me.Cursor = Cursors.WaitCursor
        Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Starts OCHelp.exe from the application folder, passing the argument 46.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCHelp.exe"" 46", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Second menu entry for copying, which runs the same handler as the first.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        Call KopierenToolStripMenuItem_Click(Me, e)

    End Sub

    ''' <summary>
    ''' Second menu entry for deleting, which runs the same handler as the first.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        Call LöschenToolStripMenuItem_Click(Me, e)

    End Sub

    ''' <summary>
    ''' Second menu entry for renaming, which runs the same handler as the first.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem1.Click
        On Error Resume Next
        Call UmbenennenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Shows the file read-only. Picture types open in Form2, and everything else opens in
    ''' OCEdit.exe with "/v" appended.
    ''' </summary>
    Private Sub BetrachtenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BetrachtenToolStripMenuItem.Click

        On Error Resume Next
        Dim pic As Boolean


        pic = False
        ' The extension is taken from the file name in lower case. Four-character extensions such
        ' as ".png" are matched with Right(...,4), while ".jpeg" and ".tiff" need Right(...,5).
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then pic = True
        If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then pic = True

        If pic = True Then
            ' The bytes are read into memory first and the image is built from that stream, so the
            ' file on disk is not kept open by the picture box.
            Dim fs As New System.IO.MemoryStream(System.IO.File.ReadAllBytes(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text))
            Form2.PictureBox1.Image = Image.FromStream(fs)

            Form2.initForm()
            ' Dir with the read-only, hidden and system flags still returns the name of such files
            ' for the window title.
            Form2.Text = Dir(ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " - Betrachten"

            Me.Cursor = Cursors.Arrow
            Form2.ShowDialog()

        Else

            Me.Cursor = Cursors.WaitCursor
            ' "/v" is appended directly to the unquoted path with no space in between.
            Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCEdit.exe"" " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & "/v", AppWinStyle.NormalFocus)
            Me.Cursor = Cursors.Arrow

        End If

    End Sub

    ''' <summary>
    ''' Opens the file for editing. With the Internal_Editor setting at 1 (also the default),
    ''' pictures go to OCx64Ext.exe with "/peditor" and other files go to OCEdit.exe. Any other
    ''' value passes the file to explorer.exe.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click

        On Error Resume Next

        Dim pic As Boolean

        pic = False
        ' Unlike the view handler, these checks run on the full path, but only its last four or
        ' five characters matter.
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".bmp" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".dib" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".gif" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".jpg" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".jpe" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 5)) = ".jpeg" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".png" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".tif" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 5)) = ".tiff" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".wmf" Then pic = True
        If LCase(Strings.Right((ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text), 4)) = ".rle" Then pic = True

        Me.Cursor = Cursors.WaitCursor

        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then

            If pic = True Then
                ' The path follows "/peditor" with no separating space.
                Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCx64Ext.exe"" /peditor" & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCEdit.exe"" " & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If

        Else
            Shell("explorer.exe " & Chr(34) & ListView1.SelectedItems(0).SubItems(1).Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)

        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Sets the list font to the given size plus 2 points, for example 8 gives 10, and gives
    ''' Form1.iconSizeMeasure the same font.
    ''' </summary>
    Public Sub setFontArt(ByVal f As Object)
        On Error Resume Next
        Dim w As Object
        w = f
        Me.ListView1.Font = New System.Drawing.Font(Me.ListView1.Font.Name, w + 2)
        Form1.iconSizeMeasure.Font = Me.ListView1.Font

    End Sub

    ''' <summary>
    ''' Menu equivalent of clicking the file name column. It does nothing if that column is already
    ''' the sort column.
    ''' </summary>
    Private Sub DateinameToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateinameToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 0 Then Exit Sub
        LastColumn = 0
        ListView1.ListViewItemSorter = New ListViewItemComparer(0)

    End Sub

    ''' <summary>
    ''' Menu equivalent of clicking the size column, which sorts on hidden subitem 6.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 2 Then Exit Sub
        LastColumn = 2
        ListView1.ListViewItemSorter = New ListViewItemComparer(6)

    End Sub

    ''' <summary>
    ''' Menu equivalent of clicking the type column.
    ''' </summary>
    Private Sub TypToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 3 Then Exit Sub
        LastColumn = 3
        ListView1.ListViewItemSorter = New ListViewItemComparer(3)

    End Sub

    ''' <summary>
    ''' Menu equivalent of clicking the last-modified column, which sorts on hidden subitem 7.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 4 Then Exit Sub
        LastColumn = 4
        ListView1.ListViewItemSorter = New ListViewItemComparer(7)

    End Sub

    Private Sub BeschreibungToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next
        ' Sorting by column 5 is offered only while that column is wider than one pixel.
        If Me.ListView1.Columns.Item(5).Width > 1 Then Else Exit Sub

        If LastColumn = 5 Then Exit Sub
        LastColumn = 5
        ListView1.ListViewItemSorter = New ListViewItemComparer(5)

    End Sub


    ''' <summary>
    ''' Stops the time-stamp timer before removing the stored time stamp, so a late tick cannot
    ''' write it back.
    ''' </summary>
    Private Sub Form51_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next
        Timer1.Enabled = False
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "multiple")
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit() 'Mono raises FormClosing again from Exit
    End Sub

    ''' <summary>
    ''' Stores the current hour and minute as soon as the form loads, and Timer1 refreshes it from
    ''' then on.
    ''' </summary>
    Private Sub Form51_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)

        ' dpiMeasure.Width is read as a percentage. Above 100, the widths of columns 0 to 4 are
        ' scaled by that factor, so at 125 a 200-pixel column becomes 250. Column 5 and the hidden
        ' columns 6 to 8 keep their widths.
        If Form1.dpiMeasure.Width > 100 Then
            Dim i As Integer = 0
            Do
                Me.ListView1.Columns(i).Width = Me.ListView1.Columns(i).Width * (Form1.dpiMeasure.Width / 100)
                i += 1
            Loop Until i > 4
        End If

        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Rewrites the stored time stamp only when the hour or minute has changed, so the setting is
    ''' written at most once per minute however often the timer fires.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
    End Sub

    ''' <summary>
    ''' Rebuilds the list font whenever the stored Font_Size differs from the last applied value, so
    ''' a change made elsewhere shows up without reopening the form.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = lastFontArt Then Exit Sub

        Dim fA As String = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        Me.ListView1.Font = New System.Drawing.Font(Me.ListView1.Font.Name, fA + 2)
        Form1.iconSizeMeasure.Font = Me.ListView1.Font
        Me.lastFontArt = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
    End Sub
End Class
