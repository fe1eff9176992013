' Event handlers for the main form's toolbars, menus, timers and drag splitter: font-size and
' preview-limit toggles, resizing the quick-view panel, a hover-triggered chain that puts the
' monitor on standby, context-menu enabling, mirroring one file pane into the other, comparing the
' two panes' folders, and choosing a sort order. Most handlers read Form2.Fenster.Text to pick the
' active pane: "2" means ListView2 with path Form2.Location_b, anything else means ListView1 with
' Form2.Location. Preferences are saved with SaveSetting under the "Operation Center x64 Platform"
' / "Settings" key and read back with GetSetting.
Imports System.IO.Ports
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.IO
Imports System.Threading
Imports System.IO.Compression
Imports System.Security.Permissions
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 by the exit menu item just before it delegates to the close handler; declared As
    ''' Object, so it holds a boxed Integer rather than a Boolean.
    ''' </summary>
    Private insideQuitting As Object

    ''' <summary>
    ''' A left click clears the preview limit, both in the saved setting and in the field, and then
    ''' reopens the current quick view without that limit.
    ''' </summary>
    Public Sub sizeNotice_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles sizeNotice.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", "0")
        quickviewPreviewLimit = 0
        ' The saved path is kept in a local, and the field is overwritten with a marker that
        ' differs from it, so the Quickview call receives a path that no longer equals
        ' lastQuickviewDn.
        Dim lastDn As String = lastQuickviewDn
        lastQuickviewDn = ":/?"
        Quickview(lastDn, 0)
    End Sub

    Private Sub ToolStripLabel1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripLabel1.Click
        On Error Resume Next
        ToolStripTextBox1.Focus()
    End Sub

    Private Sub ToolStripLabel1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ToolStripLabel1.DoubleClick
        On Error Resume Next
        ToolStripTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Toggles the list font size between 8 and 9, mirrors the state on the button's check mark,
    ''' relayouts the form and refocuses the pane that was active before.
    ''' </summary>
    Public Sub ToolStripButton34_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton34.Click
        On Error Resume Next
        ' The active-pane marker is read before hideMenus runs, so the focus at the end goes back
        ' to that pane.
        Dim lastFensterText As String = Form2.Fenster.Text
        leaveQuickview = 1
        hideMenus()
        leaveQuickview = 0
        ' GetSetting returns a string, and the comparison with 9 converts it to a number: a stored
        ' "8" fails the test, so 9 is saved and the button is checked; a stored "9" or "10" resets
        ' the size to 8.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8") >= 9 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8")
            setFontArt(8)
            ToolStripButton34.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", "9")
            setFontArt(9)
            ToolStripButton34.Checked = True
        End If
        resizing(0)
        If lastFensterText = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Hides the view menu, restores the active pane and its focus, then opens Form25 modally with
    ''' list entry 5 preselected.
    ''' </summary>
    Private Sub ToolStripButton35_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton35.Click
        On Error Resume Next
        Dim lastFensterText As String = Form2.Fenster.Text
        leaveQuickview = 1
        ViewMenu.Visible = False
        leaveQuickview = 0
        ' The pane marker saved before hiding the menu is written back, so a change to it while
        ' the menu closes does not alter which pane gets focus.
        Form2.Fenster.Text = lastFensterText
        If lastFensterText = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form25.initForm()
        Form25.ListBox1.SelectedIndex = 5
        Form25.ShowDialog()
    End Sub

    Private Sub NavCDrv2_Click(sender As System.Object, e As System.EventArgs) Handles NavCDrv2.Click
        On Error Resume Next
        ' Acts only when the drive navigation was opened from the keyboard; navOpenedByKey is set
        ' to 1 by the two drive-change menu handlers below.
        If navOpenedByKey = 1 Then
            NavCDrv2cl()
        End If
    End Sub

    Private Sub FavMenu_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles FavMenu.Paint
    End Sub

    ''' <summary>
    ''' Marks the form as quitting through this menu item, then runs the same close handler as the
    ''' other close command.
    ''' </summary>
    Private Sub BeendenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles BeendenToolStripMenuItem1.Click
        On Error Resume Next
        insideQuitting = 1
        SchließenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub LaufwerkWechselnLinksToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LaufwerkWechselnLinksToolStripMenuItem.Click
        On Error Resume Next
        ' The flag is set before the navigation opens, so NavCDrv2_Click will respond while this
        ' navigation is showing.
        navOpenedByKey = 1
        showNavLeft()
        ToolStrip2.Focus()
    End Sub

    Private Sub LaufwerkWechselnRechtsToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LaufwerkWechselnRechtsToolStripMenuItem.Click
        On Error Resume Next
        navOpenedByKey = 1
        showNavRight()
        ToolStrip2.Focus()
    End Sub

    Private Sub SuchenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SuchenToolStripMenuItem.Click
        On Error Resume Next
        showSearchMenu()
    End Sub

    Private Sub OrganisierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OrganisierenToolStripMenuItem.Click
        On Error Resume Next
        showMainMenu()
    End Sub

    Private Sub LayoutToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles LayoutToolStripMenuItem.Click
        On Error Resume Next
        showLayoutMenu()
    End Sub

    Private Sub NeuToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles NeuToolStripMenuItem1.Click
        On Error Resume Next
        ' The value of tbCopy is copied into Label3 before Form15 is initialised and shown as a
        ' non-modal window.
        Label3.Text = tbCopy
        Form15.initForm()
        Form15.Show()
    End Sub

    Private Sub ÖffnenUndParameterÜbergebenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÖffnenUndParameterÜbergebenToolStripMenuItem.Click
        On Error Resume Next
        Form22.initform()
        Form22.ShowDialog()
    End Sub

    ''' <summary>
    ''' All three special entries start disabled or hidden and are turned on only for exactly one
    ''' selected item, so zero or several selected items leave them off.
    ''' </summary>
    Private Sub ContextMenuStrip6_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip6.Opening
        On Error Resume Next
        ÖffnenmitToolStripMenuItem.Enabled = False
        ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = False
        EntpackenToolStripMenuItem.Visible = False
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            ElseIf ListView2.SelectedItems.Count > 1 Then
                Exit Sub
            Else
                ' The pane's folder path is joined directly with the item text; "Open with" is
                ' enabled whenever that joined path is not an existing directory.
                If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) = False Then
                    ÖffnenmitToolStripMenuItem.Enabled = True
                End If
                ' The extension test takes the last four characters in lower case, so "Setup.EXE"
                ' gives ".exe" and enables the parameter entry, while a name shorter than four
                ' characters cannot match.
                If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".exe" Then
                    ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True
                End If
                If LCase(Strings.Right(ListView2.SelectedItems(0).Text, 4)) = ".zip" Then
                    EntpackenToolStripMenuItem.Visible = True
                End If
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            ElseIf ListView1.SelectedItems.Count > 1 Then
                Exit Sub
            Else
                If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) = False Then
                    ÖffnenmitToolStripMenuItem.Enabled = True
                End If
                If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".exe" Then
                    ÖffnenUndParameterÜbergebenToolStripMenuItem.Enabled = True
                End If
                If LCase(Strings.Right(ListView1.SelectedItems(0).Text, 4)) = ".zip" Then
                    EntpackenToolStripMenuItem.Visible = True
                End If
            End If
        End If
    End Sub

    Private Sub networkLink_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles networkLink.MouseDown
        On Error Resume Next
        ' Only a left click opens the network-drive dialog, through the same handler as the menu
        ' command.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        NetzlaufwerkVerbindenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Label2_MouseLeave(sender As System.Object, e As System.EventArgs) Handles Label2.MouseLeave
        On Error Resume Next
        showMenuBar_MouseLeave(Me, e)
    End Sub

    ''' <summary>
    ''' A left press starts a drag on the splitter: the press X position is stored in oldX, and
    ''' Panel27's background image is cleared for the duration of the drag.
    ''' </summary>
    Private Sub Panel12_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel12.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            oldX = e.X
            Panel27.BackgroundImage = Nothing
        End If

    End Sub

    ''' <summary>
    ''' oldX is not updated during the drag, so each move event measures the pointer against the
    ''' press point and keeps resizing while the pointer stays more than 2 pixels away from it.
    ''' </summary>
    Private Sub Panel12_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel12.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' The difference is clamped to the range -4 to 4 and applied only when it is 3 or 4 in
            ' either direction, so each event changes the width by at most 4 pixels and small
            ' jitter is ignored; moving left of the press point gives a positive value, which
            ' narrows the container.
            Dim DifferenceX = oldX - e.X
            If DifferenceX < -4 Then
                DifferenceX = -4
            End If
            If DifferenceX > 4 Then
                DifferenceX = 4
            End If
            If DifferenceX < -2 Or DifferenceX > 2 Then
                ' The width never drops below four toolbar-button widths, truncated: with a
                ' 25-pixel button the minimum is 100, so a width of 102 minus 4 is snapped to 100,
                ' and a container already at 100 is left unchanged without a relayout.
                If rightContainer.Width - DifferenceX < Fix(ToolStripButton1.Width * 4) Then
                    If rightContainer.Width = Fix(ToolStripButton1.Width * 4) Then
                        Exit Sub
                    End If
                    rightContainer.Width = Fix(ToolStripButton1.Width * 4)
                    resizingQuickview()
                Else
                    rightContainer.Width = rightContainer.Width - DifferenceX
                    resizingQuickview()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' On release, the preview width is stored as a fraction of Nav's width rather than in pixels,
    ''' e.g. 300 / 1200 saves 0.25.
    ''' </summary>
    Private Sub Panel12_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel12.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim ratioChanger As Double = rightContainer.Width / Nav.Width
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", ratioChanger)
            ' When the Layout setting equals 1, the align handler runs again so the file panes
            ' follow the new preview width.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", "2") = 1 Then
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If
            showColorGradientAgain()
        End If
    End Sub

    ''' <summary>
    ''' One-shot timer: it disables itself on its first tick and records that the welcome window has
    ''' been handled.
    ''' </summary>
    Private Sub Timer20_Tick(sender As System.Object, e As System.EventArgs) Handles Timer20.Tick
        On Error Resume Next
        Timer20.Enabled = False
        SaveSetting("Operation Center x64 Platform", "Settings", "Welcome_Window", "1")
    End Sub

    ''' <summary>
    ''' Only a left click runs the task whose name is the label's current text.
    ''' </summary>
    Private Sub taskSel4_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles taskSel4.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        taskselExec(taskSel4.Text)
    End Sub

    Private Sub BildschirmAufStandbySchaltenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BildschirmAufStandbySchaltenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' The helper program next to the executable is started with the /power argument, and Shell
        ' does not wait for it, so the wait cursor is shown only briefly.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /power", AppWinStyle.MinimizedFocus, False)
        Me.Cursor = Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' First stage of the hover chain: it stops itself, plays the power-off sound if the Sound
    ''' setting equals 1, and then arms Timer22, which triggers the standby.
    ''' </summary>
    Private Sub Timer21_Tick(sender As System.Object, e As System.EventArgs) Handles Timer21.Tick
        On Error Resume Next
        Timer21.Enabled = False
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", "1") = 1 Then
            My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Monitor_Power_Off")
        End If
        Timer22.Enabled = True
    End Sub

    ''' <summary>
    ''' Disabling and re-enabling Timer21 restarts its countdown, and Timer22 is stopped, so every
    ''' fresh hover waits the full interval of both timers before standby.
    ''' </summary>
    Private Sub monitorOffField_MouseEnter(sender As System.Object, e As System.EventArgs) Handles monitorOffField.MouseEnter
        On Error Resume Next
        Timer21.Enabled = False
        Timer22.Enabled = False
        Timer21.Enabled = True
    End Sub

    ''' <summary>
    ''' Leaving the field before both timers have fired cancels the whole chain, so no sound plays
    ''' and no standby happens.
    ''' </summary>
    Private Sub monitorOffField_MouseLeave(sender As System.Object, e As System.EventArgs) Handles monitorOffField.MouseLeave
        On Error Resume Next
        Timer21.Enabled = False
        Timer22.Enabled = False
    End Sub

    ''' <summary>
    ''' Second stage of the hover chain: it fires once and then runs the same standby command as the
    ''' menu item.
    ''' </summary>
    Private Sub Timer22_Tick(sender As System.Object, e As System.EventArgs) Handles Timer22.Tick
        On Error Resume Next
        Timer22.Enabled = False
        BildschirmAufStandbySchaltenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Copies the active pane's folder into the other pane and reselects the same item positions
    ''' there; it does nothing unless the second file window is turned on.
    ''' </summary>
    Private Sub DateifensterAngleichenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DateifensterAngleichenToolStripMenuItem.Click
        On Error Resume Next
        If Not ZweitesDateifensterToolStripMenuItem1.Checked Then
            Exit Sub
        End If
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        checkHideMenu()
        Dim SelX, Sel1, Sel2 As Integer
        ' Holds one flag per item index, 0 through 99999; slots that were never set stay Nothing
        ' and therefore do not equal 1.
        Dim SelXArray(99999)
        If Form2.Fenster.Text = "2" Then
            For Sel1 = 0 To ListView2.Items.Count - 1
                If ListView2.Items(Sel1).Selected = True Then
                    SelXArray(Sel1) = 1
                End If
            Next
            ' The folder is copied and the marker is switched to the other pane before
            ' EinlesenLokal runs, and the marker is left on that pane afterwards.
            Form2.Location.Text = Form2.Location_b.Text
            Form2.Fenster.Text = "1"
            EinlesenLokal()
            ' Selections are carried over by index, not by name, so item 3 in the source pane
            ' becomes item 3 in the target; this matches only while both listings come out in the
            ' same order.
            For Sel2 = 0 To ListView2.Items.Count - 1
                If SelXArray(Sel2) = 1 Then
                    ListView1.Items(Sel2).Selected = True
                End If
            Next
        Else
            For Sel1 = 0 To ListView1.Items.Count - 1
                If ListView1.Items(Sel1).Selected = True Then
                    SelXArray(Sel1) = 1
                End If
            Next
            Form2.Location_b.Text = Form2.Location.Text
            Form2.Fenster.Text = "2"
            EinlesenLokal()
            For Sel2 = 0 To ListView1.Items.Count - 1
                If SelXArray(Sel2) = 1 Then
                    ListView2.Items(Sel2).Selected = True
                End If
            Next
        End If
        Me.Cursor = Windows.Forms.Cursors.Arrow
    End Sub

    Private Sub AnsichtToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AnsichtToolStripMenuItem.Click

    End Sub

    Private Sub DateiToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DateiToolStripMenuItem.Click

    End Sub

    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click

    End Sub

    Private Sub WebsiteHerunterladenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WebsiteHerunterladenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Me.Cursor = Windows.Forms.Cursors.WaitCursor
        ' Starts the helper program with the /website argument in a normal focused window, without
        ' waiting for it.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /website", AppWinStyle.NormalFocus, False)
        Me.Cursor = Windows.Forms.Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Selects, in both panes, every entry whose name, length and timestamp match an entry in the
    ''' other pane, then reports whether any were found.
    ''' </summary>
    Private Sub OrdnervergleichenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OrdnervergleichenToolStripMenuItem.Click
        On Error Resume Next
        If Not ZweitesDateifensterToolStripMenuItem1.Checked Then
            If Form2.lang.Text = "1" Then
                MsgBox("The second file window must be activated to compare folders.", vbCritical, "Compare Folders")
            Else
                MsgBox("Das zweite Dateifenster muss eingeschaltet sein, um Ordner vergleichen zu können.", vbCritical, "Ordner vergleichen")
            End If
            Exit Sub
        End If
        ' Comparing a folder with itself would mark every entry, so the same path in both panes is
        ' rejected with a message in the current language.
        If Form2.Location.Text = Form2.Location_b.Text Then
            If Form2.lang.Text = "1" Then
                MsgBox("Please select different folders.", MsgBoxStyle.Information, "Compare Folders")
            Else
                MsgBox("Bitte wählen Sie unterschiedliche Ordner aus.", MsgBoxStyle.Information, "Ordner vergleichen")
            End If
            Exit Sub
        End If
        Dim lastFenster = Form2.Fenster.Text
        Dim itemsFound As Integer = 0
        Dim x1, x2, sel1, sel2, sel3, sel4, sel5, sel6, sel7 As Integer
        ' All existing selections are cleared first, so only the matches found below stay
        ' selected.
        For x1 = 0 To ListView1.Items.Count - 1
            ListView1.Items(x1).Selected = False
        Next
        For x2 = 0 To ListView2.Items.Count - 1
            ListView2.Items(x2).Selected = False
        Next
        Dim sel7MaxValue As Integer
        ' The nested loops compare every item of one list with every item of the other; an item is
        ' selected only when its name is equal, FileLen gives the same size and FileDateTime
        ' compares equal on both full paths.
        For sel1 = 0 To ListView1.Items.Count - 1
            sel7MaxValue = ListView2.Items.Count - 1
            For sel2 = 0 To sel7MaxValue
                If ListView1.Items(sel1).Text = ListView2.Items(sel2).Text Then
                    If FileSystem.FileLen(Form2.Location.Text & ListView1.Items(sel1).Text) = FileSystem.FileLen(Form2.Location_b.Text & ListView2.Items(sel2).Text) Then
                        If CDate(FileSystem.FileDateTime(Form2.Location.Text & ListView1.Items(sel1).Text)).CompareTo(CDate(FileSystem.FileDateTime(Form2.Location_b.Text & ListView2.Items(sel2).Text))) = 0 Then
                            ' The ".." parent entry is never marked, even when the two sides
                            ' match.
                            If ListView1.Items(sel1).Text = ".." Then Continue For
                            ListView1.Items(sel1).Selected = True
                            itemsFound = itemsFound + 1
                        End If
                    End If
                End If
            Next
        Next
        ' The second pass repeats the test from ListView2's side, so each matching pair is
        ' selected in both panes and adds 2 to itemsFound; only whether the count is zero affects
        ' the message shown.
        For sel3 = 0 To ListView2.Items.Count - 1
            sel7MaxValue = ListView1.Items.Count - 1
            For sel4 = 0 To sel7MaxValue
                If ListView2.Items(sel3).Text = ListView1.Items(sel4).Text Then
                    If FileSystem.FileLen(Form2.Location_b.Text & ListView2.Items(sel3).Text) = FileSystem.FileLen(Form2.Location.Text & ListView1.Items(sel4).Text) Then
                        If CDate(FileSystem.FileDateTime(Form2.Location_b.Text & ListView2.Items(sel3).Text)).CompareTo(CDate(FileSystem.FileDateTime(Form2.Location.Text & ListView1.Items(sel4).Text))) = 0 Then
                            If ListView2.Items(sel3).Text = ".." Then Continue For
                            ListView2.Items(sel3).Selected = True
                            itemsFound = itemsFound + 1
                        End If
                    End If
                End If
            Next
        Next
        If itemsFound = 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("No identical objects were found.", MsgBoxStyle.Information, "Compare Folders")
            Else
                MsgBox("Es wurden keine identischen Objekte gefunden.", MsgBoxStyle.Information, "Ordner vergleichen")
            End If
        Else
            If Form2.lang.Text = "1" Then
                MsgBox("Obviously identical objects were marked.", MsgBoxStyle.Information, "Compare Folders")
            Else
                MsgBox("Offensichtlich identische Objekte wurden markiert.", MsgBoxStyle.Information, "Ordner vergleichen")
            End If
        End If
        ' The pane marker saved at the start is written back before focus is set, so the pane that
        ' was active before the comparison gets focus again.
        Form2.Fenster.Text = lastFenster
        If Form2.Fenster.Text = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Name order is restored by clearing the list, cycling the Sorting property and ending on
    ''' None, and then reloading the folder, so the items keep the order in which EinlesenLokal adds
    ''' them.
    ''' </summary>
    Private Sub NameToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NameToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 0
            ListView2.Items.Clear()
            ListView2.Sorting = System.Windows.Forms.SortOrder.None
            ListView2.Sorting = System.Windows.Forms.SortOrder.Descending
            ListView2.Sorting = System.Windows.Forms.SortOrder.None
            ListView2.Sorting = System.Windows.Forms.SortOrder.Descending
            ListView2.Sorting = System.Windows.Forms.SortOrder.None
            EinlesenLokal()
            ' "Sort2" stores the right pane's choice and "Sort" the left one's; 0 stands for name
            ' order.
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
        Else
            LastColumn = 0
            ListView1.Items.Clear()
            ListView1.Sorting = System.Windows.Forms.SortOrder.None
            ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
            ListView1.Sorting = System.Windows.Forms.SortOrder.None
            ListView1.Sorting = System.Windows.Forms.SortOrder.Descending
            ListView1.Sorting = System.Windows.Forms.SortOrder.None
            EinlesenLokal()
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 0)
        End If
    End Sub

    ''' <summary>
    ''' The saved code 1 for size is not the column passed to the comparer: size sorts by column 5;
    ''' assigning ListViewItemSorter makes the ListView sort at once.
    ''' </summary>
    Private Sub GrößeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GrößeToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 1
            ListView2.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 1)
        Else
            LastColumn = 1
            ListView1.ListViewItemSorter = New ListViewItemComparer(5)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 1)
        End If
    End Sub

    ''' <summary>
    ''' Type order uses code 2 and sorts by column 2, through the same sorter assignment as the size
    ''' order.
    ''' </summary>
    Private Sub TypToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TypToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 2
            ListView2.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 2)
        Else
            LastColumn = 2
            ListView1.ListViewItemSorter = New ListViewItemComparer(2)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 2)
        End If
    End Sub

    ''' <summary>
    ''' Last-modified order is saved as code 3 and sorts by column 6, so LastColumn holds the menu
    ''' code, not the column index.
    ''' </summary>
    Private Sub ZuletztGeändertToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ZuletztGeändertToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then
            LastColumn2 = 3
            ListView2.ListViewItemSorter = New ListViewItemComparer(6)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 3)
        Else
            LastColumn = 3
            ListView1.ListViewItemSorter = New ListViewItemComparer(6)
            SaveSetting("Operation Center x64 Platform", "Settings", "Sort", 3)
        End If
    End Sub

    ''' <summary>
    ''' The parent sort item has no action of its own; each sort handler above records its own
    ''' LastColumn code and saved setting.
    ''' </summary>
    Private Sub SortierenNachToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SortierenNachToolStripMenuItem.Click

    End Sub
End Class
