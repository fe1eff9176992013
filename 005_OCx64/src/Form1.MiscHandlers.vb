' Event handlers for the form's menu items, toolbar buttons, timers and edge controls. Most
' handlers choose one of two file panes by testing whether Form2.Fenster.Text equals "2". If it
' does, they use ListView2, Form2.Location_b and LastColumn2; otherwise they use ListView1,
' Form2.Location and LastColumn. Many items simply call another item's Click handler, and several
' one-shot timers switch themselves off on their first tick and then run a handler, so the work
' happens after the event that armed them. The helper OCx64Ext.exe in the application folder is
' started either directly with Shell or by filling the shared execStr field and enabling Timer3.
' Every handler starts with On Error Resume Next, so a failing step, such as reading
' SelectedItems(0) with nothing selected, is skipped and the next line still runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the check marks of the sort submenu each time it opens, so they match the sort
    ''' column remembered for the active pane. All five items are cleared first and then at most one
    ''' is checked: values 0 to 4 map to name, size, type, modified and description, and any other
    ''' value leaves none checked.
    ''' </summary>
    Private Sub SortierenNachToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SortierenNachToolStripMenuItem.DropDownOpening
        On Error Resume Next
        NameToolStripMenuItem.Checked = False
        GrößeToolStripMenuItem.Checked = False
        TypToolStripMenuItem.Checked = False
        ZuletztGeändertToolStripMenuItem.Checked = False
        BeschreibungToolStripMenuItem.Checked = False

        ' The pane test uses the exact text "2"; any other value, including empty, falls through
        ' to the first pane.
        If Form2.Fenster.Text = "2" Then
            If LastColumn2 = 0 Then NameToolStripMenuItem.Checked = True
            If LastColumn2 = 1 Then GrößeToolStripMenuItem.Checked = True
            If LastColumn2 = 2 Then TypToolStripMenuItem.Checked = True
            If LastColumn2 = 3 Then ZuletztGeändertToolStripMenuItem.Checked = True
            If LastColumn2 = 4 Then BeschreibungToolStripMenuItem.Checked = True
            ' The description entry is enabled only while column 4 of the pane's list is wider
            ' than 1 pixel, so a collapsed column of width 0 or 1 disables it.
            If ListView2.Columns(4).Width > 1 Then
                BeschreibungToolStripMenuItem.Enabled = True
            Else
                BeschreibungToolStripMenuItem.Enabled = False
            End If
        Else
            If LastColumn = 0 Then NameToolStripMenuItem.Checked = True
            If LastColumn = 1 Then GrößeToolStripMenuItem.Checked = True
            If LastColumn = 2 Then TypToolStripMenuItem.Checked = True
            If LastColumn = 3 Then ZuletztGeändertToolStripMenuItem.Checked = True
            If LastColumn = 4 Then BeschreibungToolStripMenuItem.Checked = True
            If ListView1.Columns(4).Width > 1 Then
                BeschreibungToolStripMenuItem.Enabled = True
            Else
                BeschreibungToolStripMenuItem.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the Click handler of the matching item and passes Me as sender, so both items
    ''' share one implementation. The next several handlers follow the same pattern.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem1.Click
        On Error Resume Next
        BearbeitenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub AttributeÄndernToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AttributeÄndernToolStripMenuItem1.Click
        On Error Resume Next
        AttributeÄndernToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DuplizierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DuplizierenToolStripMenuItem.Click
        On Error Resume Next
        DuplizierenToolStripMenuItem1_Click(Me, e)
    End Sub

    Private Sub SicherLöschenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SicherLöschenToolStripMenuItem1.Click
        On Error Resume Next
        SicherLöschenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub OrdnerToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdnerToolStripMenuItem1.Click
        On Error Resume Next
        OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub DateiMitEditorToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateiMitEditorToolStripMenuItem1.Click
        On Error Resume Next
        DateiMitEditorToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ZIPArchivToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZIPArchivToolStripMenuItem1.Click
        On Error Resume Next
        ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' One-shot timer: it is disabled first so it cannot tick again, and then it runs the same
    ''' handler as OrdnerToolStripMenuItem, outside the event that enabled it.
    ''' </summary>
    Private Sub Timer23_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer23.Tick
        On Error Resume Next
        Timer23.Enabled = False
        OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Copies the file whose full path is in subitem 1 of the first selected ListView4 item to the
    ''' Desktop. Dir, called with the ReadOnly, Hidden and System attributes, returns the bare file
    ''' name even for hidden or system files, and that name becomes the target. For example,
    ''' C:\Data\a.txt is copied to Desktop\a.txt. The cursor is reset afterwards, even if the copy
    ''' fails.
    ''' </summary>
    Private Sub VerknüpfungAufDemDesktopErstellenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        My.Computer.FileSystem.CopyFile(ListView4.SelectedItems(0).SubItems(1).Text, FileIO.SpecialDirectories.Desktop + "\" + Dir(ListView4.SelectedItems(0).SubItems(1).Text, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System))
        Cursor = Cursors.Arrow
    End Sub

    Private Sub LesezeichenverwaltenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LesezeichenverwaltenToolStripMenuItem.Click
        On Error Resume Next
        LesezeichenVerwaltenToolStripButton_Click(Me, e)
    End Sub

    Private Sub ÖffnenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem1.Click
        On Error Resume Next
        ' Stops when both the path subitem and the item text are empty.
        If ListView4.SelectedItems(0).SubItems(1).Text + ListView4.SelectedItems(0).Text = "" Then Exit Sub
        Cursor = Cursors.WaitCursor
        ' The path is wrapped in Chr(34) quotes, so explorer receives a path with spaces as a
        ' single argument.
        Shell("explorer " + Chr(34) + ListView4.SelectedItems(0).SubItems(1).Text + Chr(34), AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ÖffnenToolStripMenuItem2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem2.Click
        On Error Resume Next
        ListView3_DoubleClick(Me, e)
    End Sub

    ''' <summary>
    ''' Takes the drive letter as the first character of the active pane's location and appends it
    ''' directly to the switch. For example, D:\Foto\ gives "/bereinigenD". checkHideMenu runs
    ''' first. execStr is set before Timer3 is enabled, so the command string is complete before
    ''' that timer can tick.
    ''' </summary>
    Private Sub BereinigenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BereinigenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim driveLetter As String = ""
        If Form2.Fenster.Text = "2" Then
            driveLetter = Strings.Left(Form2.Location_b.Text, 1)
        Else
            driveLetter = Strings.Left(Form2.Location.Text, 1)
        End If
        execStr = My.Application.Info.DirectoryPath + "\OCx64Ext.exe /bereinigen" + driveLetter
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Stores 4 as the remembered sort column for the active pane, which is the value the sort
    ''' submenu reads to place its check mark. Assigning a new ListViewItemComparer(4) to
    ''' ListViewItemSorter makes the ListView re-sort immediately on the description column.
    ''' </summary>
    Private Sub BeschreibungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeschreibungToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 4
            Me.ListView2.ListViewItemSorter = New ListViewItemComparer(4)
        Else
            LastColumn = 4
            Me.ListView1.ListViewItemSorter = New ListViewItemComparer(4)
        End If
    End Sub

    Private Sub editDescrLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles editDescrLabel.MouseDown
        On Error Resume Next
        ' Only the left mouse button opens the description editor; any other button leaves the
        ' handler.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        BeschreibungBearbeitenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' One-shot timer that runs the ZIP archive handler once, after the event that armed it.
    ''' </summary>
    Private Sub Timer24_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer24.Tick
        On Error Resume Next
        Timer24.Enabled = False
        ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    Private Sub NeuerTabToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuerTabToolStripMenuItem.Click
        On Error Resume Next
        ' A new tab is opened only when the active pane's tab caption is exactly "Tab +"; any
        ' other caption does nothing.
        If Form2.Fenster.Text = "2" Then
            If Tab2.Text = "Tab +" Then tab2click()
        Else
            If Tab1.Text = "Tab +" Then tab1click()
        End If
    End Sub

    ''' <summary>
    ''' Disabling and then re-enabling Timer25 restarts its interval, so the drag-and-drop menu
    ''' hides one full interval after the most recent loss of focus.
    ''' </summary>
    Private Sub DragDropMenu_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DragDropMenu.LostFocus
        On Error Resume Next
        Timer25.Enabled = False
        Timer25.Enabled = True
    End Sub

    Private Sub Timer25_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer25.Tick
        On Error Resume Next
        ' The timer is stopped before the menu is hidden, so the menu is hidden only once for each
        ' restart.
        Timer25.Enabled = False
        DragDropMenu.Visible = False
    End Sub

    ''' <summary>
    ''' One-shot timer. It stores 0 under the Feedback_Reminder setting before starting the helper
    ''' with /feedback. The helper path is quoted, so an application folder whose name contains
    ''' spaces stays one argument.
    ''' </summary>
    Private Sub Timer26_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer26.Tick
        On Error Resume Next
        Timer26.Enabled = False
        SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 0)
        Cursor = Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\OCx64Ext.exe"" /feedback", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Starts the helper directly with /checkdrive followed by the active pane's drive letter. For
    ''' example, a location beginning "C:\" gives "/checkdriveC". Unlike the cleanup command, this
    ''' one does not go through execStr and Timer3.
    ''' </summary>
    Private Sub PrüfenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrüfenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim driveLetter As String = ""
        If Form2.Fenster.Text = "2" Then
            driveLetter = Strings.Left(Form2.Location_b.Text, 1)
        Else
            driveLetter = Strings.Left(Form2.Location.Text, 1)
        End If
        Shell("""" + My.Application.Info.DirectoryPath + "\OCx64Ext.exe"" /checkdrive" + driveLetter, AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Vorschau_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Vorschau.Paint
    End Sub

    ''' <summary>
    ''' Builds the archive path by joining the pane location and the selected item's name without
    ''' adding a separator. For example, "C:\Temp\" and "a.zip" give "C:\Temp\a.zip", so the result
    ''' is a full path only when the location text ends with a backslash.
    ''' </summary>
    Private Sub EntpackenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles EntpackenToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            extrahiereZIP(Form2.Location_b.Text + ListView2.SelectedItems(0).Text)
        Else
            extrahiereZIP(Form2.Location.Text + ListView1.SelectedItems(0).Text)
        End If
    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
    End Sub

    ''' <summary>
    ''' Releasing the mouse over any of the Mover controls below calls showColorGradientAgain once;
    ''' each handler differs only in the control it handles.
    ''' </summary>
    Private Sub Mover_Bb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Bb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BL2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BL2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BLb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BLb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BR2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BR2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_BRb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_BRb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_L_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_L.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_Lb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Lb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_R_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_R.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_Rb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Rb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_Tb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_Tb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TL_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TL2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TL2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TLb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TLb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TR_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TR2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TR2b_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2b.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_TRb_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TRb.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    ''' <summary>
    ''' One-shot timer that calls layout1Correction once and then stays off until it is enabled
    ''' again.
    ''' </summary>
    Private Sub Timer27_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer27.Tick
        On Error Resume Next
        Timer27.Enabled = False
        layout1Correction()
    End Sub

    Private Sub ToolStripButton32_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton32.Click
    End Sub

    ''' <summary>
    ''' Opens a purchase page through explorer. When Form2.lang.Text is "1" the English page is
    ''' used, and any other value selects the German page. The same language test decides the dialog
    ''' texts further down.
    ''' </summary>
    Private Sub FreischaltcodekaufenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreischaltcodekaufenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("explorer " + Chr(34) + "https://www.shop.example/operationcenter/x64/buy.php" + Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " + Chr(34) + "https://www.shop.example/operationcenter/x64/kaufen.php" + Chr(34), AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' One-shot timer. It does nothing if the window-align item is disabled; otherwise it runs that
    ''' item's Click handler.
    ''' </summary>
    Private Sub Timer28_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer28.Tick
        On Error Resume Next
        Timer28.Enabled = False
        If DateifensterAngleichenToolStripMenuItem.Enabled = False Then Exit Sub
        DateifensterAngleichenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub HeaderTitle1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderTitle1.Click
    End Sub

    ''' <summary>
    ''' Releasing the mouse on either header title stops Timer28, which cancels an align tick that
    ''' has not fired yet.
    ''' </summary>
    Private Sub HeaderTitle1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle1.MouseUp
        On Error Resume Next
        Timer28.Enabled = False
    End Sub

    Private Sub HeaderTitle2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HeaderTitle2.Click
    End Sub

    Private Sub HeaderTitle2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle2.MouseUp
        On Error Resume Next
        Timer28.Enabled = False
    End Sub

    Private Sub ToolStrip1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStrip1.LostFocus
    End Sub

    ''' <summary>
    ''' Saves Form2.Fenster.Text before hiding SearchMenu and writes it back afterwards, so hiding
    ''' the menu cannot change which pane is active. leaveQuickview is 1 only while the menu is
    ''' being hidden. The pane's list gets focus before SucheMitIndexierung runs.
    ''' </summary>
    Private Sub ToolStripButton22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton22.Click
        On Error Resume Next
        Dim ltext As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = ltext
        If ltext = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        SucheMitIndexierung()
    End Sub

    ''' <summary>
    ''' Sets the save dialog's title and filter for the current language. Only when the user
    ''' confirms the dialog is the chosen path stored as the ZIP_Pfad setting, and that happens
    ''' before addToZIP is called. Cancelling skips both steps.
    ''' </summary>
    Private Sub InZIPArchivPackenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InZIPArchivPackenToolStripMenuItem.Click
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            SaveFileDialog1.Title = "Pack in ZIP archive"
            SaveFileDialog1.Filter = "ZIP archives (*.zip)|*.zip|All files (*.*)|*.*"
        Else
            SaveFileDialog1.Title = "In ZIP-Archiv packen"
            SaveFileDialog1.Filter = "ZIP-Archive (*.zip)|*.zip|Alle Dateien (*.*)|*.*"
        End If
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", SaveFileDialog1.FileName)
            addToZIP()
        End If
    End Sub

    ''' <summary>
    ''' Adds to the selection every item in the active pane that has the same extension as the
    ''' single selected file. The handler leaves without changes when zero or several items are
    ''' selected, or when the selected name is a folder under the pane location. Items that are
    ''' already selected stay selected.
    ''' </summary>
    Private Sub ToolStripButton36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton36.Click
        On Error Resume Next
        Dim Count, Count2, Count3, Count4 As Integer
        Dim ltext As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = ltext
        Dim wasIst As String = ""
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then Exit Sub
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text + ListView2.SelectedItems(0).Text) = True Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' Scans the name from its last character backwards until it finds a dot, so only the
            ' text after the last dot counts. For example, "bild.final.JPG" has 14 characters and
            ' the dot at position 11, so wasIst becomes "." plus the last 3 characters, which is
            ' ".JPG".
            For Count = Len(ListView2.SelectedItems(0).Text) To 1 Step -1
                If Strings.Right(Strings.Left(ListView2.SelectedItems(0).Text, Count), 1) = "." Then
                    wasIst = "." + Strings.Right(ListView2.SelectedItems(0).Text, Len(ListView2.SelectedItems(0).Text) - Count)
                    GoTo 10
                End If
            Next
            ' Reached only when the loop finds no dot, because the GoTo skips it. In that case
            ' wasIst is empty, so the cursor is reset and the handler exits.
            If wasIst = "" Or wasIst = "." Then Cursor = Cursors.Arrow : Exit Sub
10:
            ' Compares the last Len(wasIst) characters of every item case-insensitively. For
            ' example, ".JPG" also selects "x.jpg", but not "x.jpeg".
            For Count2 = 0 To ListView2.Items.Count - 1
                If LCase(Strings.Right(ListView2.Items(Count2).Text, Len(wasIst))) = LCase(wasIst) Then ListView2.Items(Count2).Selected = True
            Next
        Else
            ' Same steps for the first pane, using Form2.Location and ListView1.
            ListView1.Focus()
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count > 1 Then Exit Sub
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text + ListView1.SelectedItems(0).Text) = True Then Exit Sub
            Cursor = Cursors.WaitCursor
            For Count3 = Len(ListView1.SelectedItems(0).Text) To 1 Step -1
                If Strings.Right(Strings.Left(ListView1.SelectedItems(0).Text, Count3), 1) = "." Then
                    wasIst = "." + Strings.Right(ListView1.SelectedItems(0).Text, Len(ListView1.SelectedItems(0).Text) - Count3)
                    GoTo 20
                End If
            Next
            If wasIst = "" Or wasIst = "." Then Cursor = Cursors.Arrow : Exit Sub
20:
            For Count4 = 0 To ListView1.Items.Count - 1
                If LCase(Strings.Right(ListView1.Items(Count4).Text, Len(wasIst))) = LCase(wasIst) Then ListView1.Items(Count4).Selected = True
            Next
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Adds to the selection every item in the active pane whose subitem 6 begins with the same
    ''' first 8 characters as the single selected item's subitem 6. Zero or several selected items
    ''' leave the handler unchanged.
    ''' </summary>
    Private Sub ToolStripButton37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton37.Click
        On Error Resume Next
        Dim Count, Count2 As Integer
        Dim ltext As String = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = ltext
        Dim wasIst As String = ""
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' Strings.Left returns the whole text when it is shorter than 8 characters, so short
            ' values are compared in full.
            wasIst = Strings.Left(ListView2.SelectedItems(0).SubItems(6).Text, 8)
            For Count = 0 To ListView2.Items.Count - 1
                If LCase(Strings.Left(ListView2.Items(Count).SubItems(6).Text, 8)) = wasIst Then ListView2.Items(Count).Selected = True
            Next
        Else
            ListView1.Focus()
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count > 1 Then Exit Sub
            Cursor = Cursors.WaitCursor
            ' Same comparison for the first pane, using ListView1.
            wasIst = Strings.Left(ListView1.SelectedItems(0).SubItems(6).Text, 8)
            For Count2 = 0 To ListView1.Items.Count - 1
                If LCase(Strings.Left(ListView1.Items(Count2).SubItems(6).Text, 8)) = wasIst Then ListView1.Items(Count2).Selected = True
            Next
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' initForm runs before ShowDialog, so Form32 is prepared before it opens as a modal dialog.
    ''' </summary>
    Private Sub DateienVonUSBGerätHerunterladenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateienVonUSBGerätHerunterladenToolStripMenuItem.Click
        On Error Resume Next
        Form32.initForm()
        Form32.ShowDialog()
    End Sub

    Private Sub DateilisteExportierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateilisteExportierenToolStripMenuItem.Click
        On Error Resume Next
        ' Restarting Timer29 moves the export into the timer's tick, after this click event has
        ' finished.
        Timer29.Enabled = False
        Timer29.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot timer. It appends the active pane's full location directly to /export, for example
    ''' "/exportC:\Temp\", stores the result in execStr, and only then enables Timer3.
    ''' </summary>
    Private Sub Timer29_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer29.Tick
        On Error Resume Next
        Timer29.Enabled = False
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            execStr = My.Application.Info.DirectoryPath + "\OCx64Ext.exe /export" + Form2.Location_b.Text
        Else
            execStr = My.Application.Info.DirectoryPath + "\OCx64Ext.exe /export" + Form2.Location.Text
        End If
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' The menu item's check state serves as the on/off switch for Form33. When the switch turns
    ''' on, one Timer1 tick runs immediately so the form shows values before the first interval, and
    ''' then the timer is enabled and the form is shown. When it turns off, the Show_Batt setting is
    ''' deleted and Form33 is closed.
    ''' </summary>
    Private Sub BatteriestandToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BatteriestandToolStripMenuItem.Click
        On Error Resume Next
        If BatteriestandToolStripMenuItem.Checked = False Then
            BatteriestandToolStripMenuItem.Checked = True
            Form33.initForm()
            Form33.Timer1_Tick(Me, e)
            Form33.Timer1.Enabled = True
            Form33.Show()
        Else
            BatteriestandToolStripMenuItem.Checked = False
            DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Batt")
            Form33.Close()
        End If
    End Sub

    Private Sub PictureBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
    End Sub

    Private Sub USBLink_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles USBLink.Click
    End Sub

End Class
