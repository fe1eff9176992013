' Drives two search views of Form36: an application list shown through Form28, and a file search
' over a prebuilt index file that fills ListView1 in details view. A left click on Label15
' switches to the index view. Edits to TextBox5 or the filter check boxes set abbruchIndex to 1
' and restart Timer4, so each burst of input leads to one Timer4_Tick that reads
' ~indexedsearch.tmp in WorkDir. The sort menu items hand ListViewItemComparer a column index, and
' the hidden columns written in Timer4_Tick make text order match size and date order. LastColumn,
' insideHiddenChange, lastFontSize and abbruchIndex hold state across the handlers.
Imports System.IO

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sorts ListView items by the plain text of one subitem, so numbers and dates only sort
    ''' correctly when their text is padded, as in columns 6 and 7 written by Timer4_Tick.
    ''' </summary>
    Public Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' Subitem index to compare; index 0 is the item's own text, which holds the file name in
        ''' the index view.
        ''' </summary>
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            ' String.Compare is culture-aware and case-sensitive; a column index past an item's
            ' last subitem raises an error in the sort.
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class

    ''' <summary>
    ''' Guard flag for mirroring CheckBox5 and CheckBox2 into each other, so setting one from the
    ''' other's handler does not bounce back.
    ''' </summary>
    Dim insideHiddenChange
    ''' <summary>
    ''' Remembers which sort menu item was chosen last, so picking the same one again does not
    ''' re-sort. It holds sort keys, not column indexes: 2 stands for column 6 and 4 for column 7.
    ''' </summary>
    Dim LastColumn
    ''' <summary>
    ''' Last value passed to setFontArt; Timer1_Tick compares the stored setting against it so the
    ''' font is only rebuilt when the setting changes.
    ''' </summary>
    Dim lastFontSize

    ''' <summary>
    ''' Timer2 runs once after startup to pick a view from the command line; Timer3 hides the notice
    ''' panel; Timer4 delays the index search; Timer5 hides the progress bar.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents infoPanel As System.Windows.Forms.Panel
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents ImageList2 As System.Windows.Forms.ImageList
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Shows the application list: it hides the index and file-edit controls, shrinks Panel1, then
    ''' opens Form28 modally and reshapes the context menu after Form28 closes.
    ''' </summary>
    Sub search2()
        ' Each failing statement is skipped, so one error does not stop the remaining UI setup.
        On Error Resume Next
        ' GetSetting returns a string, and the late-bound comparison with 0 matches the default
        ' "0", so the notice shows until the flag below is saved.
        If GetSetting("Operation Center x64 Platform", "Settings", "App_Notice_Done", 0) = 0 Then
            If Form1.lang.Text = "1" Then
                ' Only the English text is set here; in other languages the label keeps its
                ' designer text.
                Label14.Text = "Type the first letter of an applications name to find it faster."
            End If
            infoPanel.Visible = True
            ' Timer3 hides the notice panel again on its first tick.
            Timer3.Enabled = True
            SaveSetting("Operation Center x64 Platform", "Settings", "App_Notice_Done", 1)
        End If
        indexPanel.Visible = False
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = activeColor
        Label15.BackColor = Panel1.BackColor
        ListView1.Items.Clear()
        ListView1.View = View.LargeIcon
        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        Panel1.Height = heightReduced.Height
        ' Form28's timer is enabled before ShowDialog because ShowDialog blocks this method until
        ' Form28 closes.
        Form28.Timer1.Enabled = True
        Form28.ShowDialog()
        ÖffnenmitToolStripMenuItem.Visible = False
        KopierenToolStripMenuItem.Visible = False
        LöschenToolStripMenuItem.Visible = False
        UmbenennenToolStripMenuItem.Visible = False
        VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = True
        searchBackground.Visible = False
        ListView1.Visible = True
        ' Clearing AcceptButton stops Enter from pressing Button2 while the list has focus.
        AcceptButton = Nothing
        ListView1.Focus()
    End Sub

    ''' <summary>
    ''' Takes the raw setting value; with late binding a stored "8" plus 2 gives 10, so the list
    ''' font is two points larger than the setting.
    ''' </summary>
    Sub setFontArt(ByVal f)
        On Error Resume Next
        lastFontSize = f
        Dim wert = f
        ListView1.Font = New System.Drawing.Font(ListView1.Font.Name, CSng(wert + 2))
        ' Form1.iconSizeMeasure gets the same font because Timer4_Tick sizes its icons from that
        ' control's height.
        Form1.iconSizeMeasure.Font = ListView1.Font
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Polling check: with the default setting of 8 and lastFontSize already 8, the tick
        ' returns without building a new font.
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) Then
            Exit Sub
        End If
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
    End Sub

    ''' <summary>
    ''' Runs once: the timer disables itself first, then matches the whole command line, lowercased,
    ''' against each switch. "/Search2" works, but any extra argument prevents a match.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        If LCase(Command()) = "/search1" Then
            search1()
        End If
        If LCase(Command()) = "/search2" Then
            search2()
        End If
        If LCase(Command()) = "/search3" Then
            search3()
        End If
    End Sub

    ''' <summary>
    ''' Entering any of the edit fields makes Button2 the form's Enter target and selects the
    ''' existing text for overwriting.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub TextBox2_GotFocus(sender As Object, e As EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub TextBox3_GotFocus(sender As Object, e As EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        TextBox3.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub TextBox4_GotFocus(sender As Object, e As EventArgs) Handles TextBox4.GotFocus
        On Error Resume Next
        TextBox4.SelectAll()
        AcceptButton = Button2
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        AcceptButton = Button2
    End Sub

    Private Sub CheckBox2_GotFocus(sender As Object, e As EventArgs) Handles CheckBox2.GotFocus
        On Error Resume Next
        AcceptButton = Button2
    End Sub

    Private Sub ComboBox2_GotFocus(sender As Object, e As EventArgs) Handles ComboBox2.GotFocus
        On Error Resume Next
        AcceptButton = Button2
    End Sub

    ''' <summary>
    ''' Copies the file whose path is in the second column to the desktop, keeping the file name
    ''' that Dir returns. The attribute flags let Dir also find hidden, system and read-only files.
    ''' With no selection the error is skipped and the cursor is reset.
    ''' </summary>
    Private Sub VerknüpfungAufDemDesktopErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        My.Computer.FileSystem.CopyFile(ListView1.SelectedItems(0).SubItems(1).Text, Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop & "\" & Dir(ListView1.SelectedItems(0).SubItems(1).Text, FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly))
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Setting ListViewItemSorter makes the ListView sort at once; the early exit skips re-sorting
    ''' by the same key.
    ''' </summary>
    Private Sub DateinameToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateinameToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 0 Then
            Exit Sub
        End If
        LastColumn = 0
        Dim sorter As New ListViewItemComparer(0)
        Dim listViewSorter As System.Collections.IComparer = sorter
        Me.ListView1.ListViewItemSorter = listViewSorter
    End Sub

    Private Sub GrößeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 2 Then
            Exit Sub
        End If
        LastColumn = 2
        ' Sorts on column 6, the zero-padded size, rather than on the displayed size with group
        ' separators, so text order equals numeric order.
        Dim sorter As New ListViewItemComparer(6)
        Dim listViewSorter As System.Collections.IComparer = sorter
        Me.ListView1.ListViewItemSorter = listViewSorter
    End Sub

    Private Sub TypToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 3 Then
            Exit Sub
        End If
        LastColumn = 3
        ' The type column is sorted as shown, for example "PDF file" before "Text file".
        Dim sorter As New ListViewItemComparer(3)
        Dim listViewSorter As System.Collections.IComparer = sorter
        Me.ListView1.ListViewItemSorter = listViewSorter
    End Sub

    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        If LastColumn = 4 Then
            Exit Sub
        End If
        LastColumn = 4
        ' Sorts on column 7, the yyyyMMddHHmmss stamp, so text order is chronological regardless
        ' of the displayed date format.
        Dim sorter As New ListViewItemComparer(7)
        Dim listViewSorter As System.Collections.IComparer = sorter
        Me.ListView1.ListViewItemSorter = listViewSorter
    End Sub

    Private Sub BeschreibungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next
        ' The description sort is only offered while column 5 is wider than one pixel, that is,
        ' while it is shown.
        If Not (ListView1.Columns(5).Width > 1) Then Exit Sub
        If LastColumn = 5 Then
            Exit Sub
        End If
        LastColumn = 5
        Dim sorter As New ListViewItemComparer(5)
        Dim listViewSorter As System.Collections.IComparer = sorter
        Me.ListView1.ListViewItemSorter = listViewSorter
    End Sub

    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' One-shot: disabling first keeps the notice from being hidden repeatedly.
        Timer3.Enabled = False
        infoPanel.Visible = False
    End Sub

    ''' <summary>
    ''' Switches to the index search view on a left click only. It hides the edit controls, marks
    ''' Label15 as active and grows Panel1, then reruns the search if a query is already typed.
    ''' </summary>
    Private Sub Label15_MouseDown(sender As Object, e As MouseEventArgs) Handles Label15.MouseDown
        On Error Resume Next
        If Not (e.Button = MouseButtons.Left) Then Exit Sub
        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        indexPanel.Visible = True
        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = activeColor
        indexPanel.Enabled = True
        ListView1.Items.Clear()
        ListView1.Visible = False
        searchBackground.Visible = True
        ' Panel1 becomes 2.8 times the reduced height, truncated: with a reduced height of 100 it
        ' becomes 280.
        Panel1.Height = Fix(heightReduced.Height * 2.8)
        makeFieldsVisible()
        AcceptButton = Button2
        search3()
        ' Restarting Timer4 reruns the last query; an empty TextBox5 leaves the results empty.
        If Len(TextBox5.Text) > 0 Then
            Timer4.Enabled = False
            Timer4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs the index search. The first pass counts records for the progress bar and the second
    ''' pass filters them. Each record is two lines: the folder part, then the file name, which
    ''' concatenate to the full path.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        ' An empty query leaves the current results as they are.
        If TextBox5.Text = "" Then Exit Sub
        Me.Cursor = Cursors.AppStarting
        Dim sort_value
        Dim filetyp As String
        Dim fileIcon As Icon
        Dim fast_open As Integer = 0
        ' With the Fast_read setting on, every row uses the generic file icon and no per-file
        ' icons are shown.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            fast_open = 1
        End If
        ' Check box states are persisted as 1, or removed when unchecked, so a missing value means
        ' off.
        If CheckBox3.Checked Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin")
        End If
        If CheckBox4.Checked Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders")
        End If
        searchBackground.Visible = False
        ListView1.Visible = True
        Dim str_ausgabe
        Dim name_start_uninstall As Double
        Dim filepath_uninstallkey As String
        Dim filetitle_path_uninstallkey As String
        Dim anzahlZeilen As Integer = 0
        ' Counts records, not lines: a file of 6 lines gives 3, which becomes
        ' ProgressBar1.Maximum.
        FileOpen(9, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
        Do While Not EOF(9)
            filetitle_path_uninstallkey = LineInput(9)
            filepath_uninstallkey = LineInput(9)
            anzahlZeilen += 1
        Loop
        FileClose(9)
        Dim Zeile_Name As String
        ProgressBar1.Maximum = anzahlZeilen
        ProgressBar1.Value = 0
        Timer5.Enabled = False
        ProgressBar1.Visible = True
        Me.Refresh()
        ListView1.Items.Clear()
        ListView1.View = View.Details
        ImageList2.ColorDepth = ColorDepth.Depth32Bit
        ListView1.SmallImageList = ImageList2
        ' Icons are sized to the font-measuring control: a height of 24 gives 20 by 20 pixel
        ' icons.
        ImageList2.ImageSize = New Size(Fix(Form1.iconSizeMeasure.Height / 1.2), Fix(Form1.iconSizeMeasure.Height / 1.2))
        ' The generic icon under key "Datei" is taken from the File_ext file in the application
        ' folder and is used for files without an extension or in fast mode.
        fileIcon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        ImageList2.Images.Add("Datei", fileIcon)
        ' Milliseconds since a fixed reference date; only the difference matters, for throttling
        ' DoEvents.
        name_start_uninstall = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
        ' Reset before the loop; text or filter changes set it to 1 during DoEvents, which ends
        ' this pass so the restarted Timer4 can begin a fresh one.
        abbruchIndex = 0
        Dim Zeile_Path As String
        anzahlZeilen = 0
        FileOpen(9, WorkDir & "~indexedsearch.tmp", OpenMode.Input)
        Do While Not EOF(9)
            filetitle_path_uninstallkey = LineInput(9)
            filepath_uninstallkey = LineInput(9)
            anzahlZeilen += 1
            Zeile_Name = filetitle_path_uninstallkey
            Zeile_Path = filepath_uninstallkey
            'ProgressBar Notwendig
            ProgressBar1.Value = anzahlZeilen
            ' Yields to the UI at most once per second, which keeps the window responsive and is
            ' the only point where a cancelling change can arrive.
            If name_start_uninstall + 1000 <= DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                My.Application.DoEvents()
                name_start_uninstall = DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            End If
            If abbruchIndex = 1 Then
                Exit Do
            End If
            ' With CheckBox4 on, the query is searched anywhere in the full path; with only
            ' CheckBox3 on, the file name must start with it; with neither, it is searched
            ' anywhere in the file name. The prepended space lets a query such as " rep" match
            ' "report.txt" at its start.
            str_ausgabe = 0
            If CheckBox3.Checked = True Then
                If CheckBox4.Checked = True Then
                    If InStr(" " & LCase(Zeile_Name & Zeile_Path), LCase(TextBox5.Text), CompareMethod.Text) > 0 Then
                        str_ausgabe = 1
                    End If
                Else
                    If LCase(Strings.Left(Zeile_Path, Len(TextBox5.Text))) = LCase(TextBox5.Text) Then
                        str_ausgabe = 1
                    End If
                End If
            Else
                If CheckBox4.Checked = True Then
                    If InStr(" " & LCase(Zeile_Name & Zeile_Path), LCase(TextBox5.Text), CompareMethod.Text) > 0 Then
                        str_ausgabe = 1
                    End If
                Else
                    If InStr(" " & LCase(Zeile_Path), LCase(TextBox5.Text), CompareMethod.Text) > 0 Then
                        str_ausgabe = 1
                    End If
                End If
            End If
            If str_ausgabe = 1 Then
                ' The index can be stale, so matches whose file no longer exists are dropped.
                If My.Computer.FileSystem.FileExists(Zeile_Name & Zeile_Path) = False Then
                    str_ausgabe = 0
                End If
                ' Unless CheckBox5 is checked, hidden or system files are left out.
                If CheckBox5.Checked = False Then
                    If (File.GetAttributes(Zeile_Name & Zeile_Path) And _
                       FileAttributes.Hidden) = FileAttributes.Hidden Or (File.GetAttributes(Zeile_Name & Zeile_Path) And _
                       FileAttributes.System) = FileAttributes.System Then
                        str_ausgabe = 0
                    End If
                End If
            End If
            If str_ausgabe = 1 Then
                Dim objFile As FileInfo = My.Computer.FileSystem.GetFileInfo(Zeile_Name & Zeile_Path)
                'assoziierten Dateityp ausgeben
                If objFile.Extension = "" Then
                    If Form1.lang.Text = "1" Then
                        filetyp = "File"
                    Else
                        filetyp = "Datei"
                    End If
                Else
                    If Form1.lang.Text = "1" Then
                        filetyp = "" & UCase(Strings.Right(objFile.Extension, Len(objFile.Extension) - 1)) & " " & "file"
                    Else
                        filetyp = "" & UCase(Strings.Right(objFile.Extension, Len(objFile.Extension) - 1)) & "-Datei"
                    End If
                End If
                ' TXT and EXE get friendlier labels in place of the generic pattern.
                If Form1.lang.Text = "1" Then
                    If filetyp = "TXT file" Then
                        filetyp = "Text file"
                    End If
                    If filetyp = "EXE file" Then
                        filetyp = "Application"
                    End If
                Else
                    If filetyp = "TXT-Datei" Then
                        filetyp = "Textdatei"
                    End If
                    If filetyp = "EXE-Datei" Then
                        filetyp = "Anwendung"
                    End If
                End If
                Dim str_size As String
                str_size = objFile.Length.ToString
                For counter = 1 To 20 - Len(str_size)
                    str_size = "0" & str_size
                Next
                ' Display size with digit grouping by the current culture, for example 1234567 as
                ' "1,234,567".
                str_size = objFile.Length.ToString("n0")
                Dim str_sort As String
                sort_value = 0
                ' Pads to 20 digits, giving "00000000000001234567" for 1234567, so column 6 sorts
                ' numerically as text.
                Dim str_size_sort As String = objFile.Length.ToString("D20")
                Dim strModified As String = (FormatDateTime(objFile.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(objFile.LastWriteTime, DateFormat.ShortTime))
                Dim strModified_sort As String = objFile.LastWriteTime.ToString("yyyyMMddHHmmss")
                ' The icon cache is keyed by lowercase extension, so the first file found with an
                ' extension supplies the icon for all files with that extension.
                If ImageList2.Images.ContainsKey(objFile.Extension.ToLower) = False Then
                    fileIcon = Icon.ExtractAssociatedIcon(objFile.FullName)
                    ImageList2.Images.Add(objFile.Extension.ToLower, fileIcon)
                End If
                ' Column layout: 0 file name, 1 folder, 2 size, 3 type, 4 modified, 5 str_sort, 6
                ' padded size, 7 date stamp; the sort handlers use these indexes.
                If fast_open = 1 Then
                    ListView1.Items.Add(New ListViewItem(New String() {Zeile_Path, Zeile_Name, str_size, filetyp, strModified, str_sort, str_size_sort, strModified_sort}, "Datei"))
                Else
                    If objFile.Extension = "" Then
                        'Image Datei zuweisen zum speedup
                        ListView1.Items.Add(New ListViewItem(New String() {Zeile_Path, Zeile_Name, str_size, filetyp, strModified, str_sort, str_size_sort, strModified_sort}, "Datei"))
                    Else
                        ListView1.Items.Add(New ListViewItem(New String() {Zeile_Path, Zeile_Name, str_size, filetyp, strModified, str_sort, str_size_sort, strModified_sort}, objFile.Extension.ToLower))
                    End If
                End If
            End If
        Loop
        FileClose(9)
        searchBackground.Visible = False
        ListView1.Visible = True
        ' Timer5 hides the progress bar on its first tick, so the full bar stays visible briefly
        ' after the search ends.
        Timer5.Enabled = True
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox5_GotFocus(sender As Object, e As EventArgs) Handles TextBox5.GotFocus
        On Error Resume Next
        TextBox5.SelectAll()
    End Sub

    ''' <summary>
    ''' Each keystroke stops a running pass and restarts Timer4, so only the pause after the last
    ''' keystroke starts a new search.
    ''' </summary>
    Private Sub TextBox5_TextChanged(sender As Object, e As EventArgs) Handles TextBox5.TextChanged
        On Error Resume Next
        abbruchIndex = 1
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If Not (e.Button = Windows.Forms.MouseButtons.Left) Then Exit Sub
        ' Removes the stored index date before Form53 opens modally.
        DeleteSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date")
        Form53.initForm()
        Form53.Timer1.Enabled = True
        Form53.ShowDialog()
    End Sub

    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        abbruchIndex = 1
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' With CheckBox4 on, both branches of the match search the full path, so CheckBox3 has no
    ''' effect and is disabled.
    ''' </summary>
    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        On Error Resume Next
        abbruchIndex = 1
        If CheckBox4.Checked = True Then
            CheckBox3.Enabled = False
        Else
            CheckBox3.Enabled = True
        End If
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirrors the hidden-files choice into CheckBox2, with the guard set so CheckBox2's handler
    ''' does not write back, then reruns the search.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        On Error Resume Next
        If insideHiddenChange = 1 Then
            Exit Sub
        End If
        insideHiddenChange = 1
        CheckBox2.Checked = CheckBox5.Checked
        insideHiddenChange = 0
        abbruchIndex = 1
        Timer4.Enabled = False
        Timer4.Enabled = True
    End Sub

    ''' <summary>
    ''' Mirrors back into CheckBox5 under the guard, so CheckBox5's handler exits at once and no new
    ''' search starts from this side.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        If insideHiddenChange = 1 Then
            Exit Sub
        End If
        insideHiddenChange = 1
        CheckBox5.Checked = CheckBox2.Checked
        insideHiddenChange = 0
    End Sub

    Private Sub Timer5_Tick(sender As Object, e As EventArgs) Handles Timer5.Tick
        On Error Resume Next
        ' One-shot: disabling first means the bar is hidden once per finished search.
        Timer5.Enabled = False
        ProgressBar1.Visible = False
    End Sub

    Private Sub Label13_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label15_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub

    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click

    End Sub
End Class
