' Handles the main window's view controls: closing the menu, the task and quickview toolbar
' buttons, the layout presets, and the toggles for the second file window, the task preview,
' stacked file windows and full screen. The presets and view toggles write their choices to the
' application's settings ("Layout", "Preview_Width", "2nd", "Dateifenster_übereinander",
' "Dateifenster_Breite") and then apply them with resizing(2). Most handlers read the old "Layout"
' value before writing the new one, because the presets switch to or away from stored value 1 only
' by calling restartApp. Form2.Fenster.Text is the shared marker of the active file list, where
' "2" means ListView2.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton28_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton28.Click
        On Error Resume Next
        ' The active-window marker is saved here and restored after the menu is hidden, so focus
        ' goes back to the same list whatever the hide does to Fenster.Text.
        Dim before As String = Form2.Fenster.Text
        ' leaveQuickview is 1 only while MainMenu is being hidden, so code that runs during the
        ' hide can tell this case apart.
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = before
        If before = "2" Then ListView2.Focus() Else ListView1.Focus()
        ' Umbenennen runs only after focus is back on the list that was active.
        Umbenennen()
    End Sub

    'Tasksel click customize
    Private Sub taskSel0_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles taskSel0.MouseDown
        On Error Resume Next
        ' Only the left button goes on; any other button leaves the handler at once.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Else Exit Sub
        ' The button's own caption is the key passed to taskselExec. The same pattern repeats for
        ' taskSel1 to taskSel3.
        taskselExec(taskSel0.Text)
    End Sub
    Private Sub taskSel1_Click(sender As System.Object, e As System.EventArgs) Handles taskSel1.Click

    End Sub
    Private Sub taskSel1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles taskSel1.MouseDown
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Else Exit Sub
        taskselExec(taskSel1.Text)
    End Sub
    Private Sub taskSel2_Click(sender As System.Object, e As System.EventArgs) Handles taskSel2.Click

    End Sub
    Private Sub taskSel2_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles taskSel2.MouseDown
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Else Exit Sub
        taskselExec(taskSel2.Text)
    End Sub
    Private Sub taskSel3_Click(sender As System.Object, e As System.EventArgs) Handles taskSel3.Click

    End Sub
    Private Sub taskSel3_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles taskSel3.MouseDown
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Else Exit Sub
        taskselExec(taskSel3.Text)
    End Sub

    'Quickview klick customize
    Private Sub qTaskSel0_Click(sender As System.Object, e As System.EventArgs) Handles qTaskSel0.Click

    End Sub

    'menu
    Private Sub qTaskSel0_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles qTaskSel0.MouseDown
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Else Exit Sub
        Cursor = Cursors.WaitCursor
        ' The checks are independent. If more than one view is visible, each later SetText or
        ' SetImage replaces what an earlier one put on the clipboard.
        If RichTextBox1.Visible = True Then
            ' With no selection the whole text is copied. Clipboard.SetText raises an error on an
            ' empty string, and that error is skipped here.
            If RichTextBox1.SelectionLength = 0 Then
                Clipboard.SetText(RichTextBox1.Text)
            Else
                Clipboard.SetText(RichTextBox1.SelectedText)
            End If
        End If
        If DataGridView1.Visible = True Then
            Clipboard.SetText(quickviewCurrCellContent)
        End If
        If PictureBox1.Visible = True Then
            Clipboard.SetImage(PictureBox1.Image)
        End If
        Cursor = Cursors.Arrow
    End Sub

    'menu
    'suchen
    Private Sub qTaskSel1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles qTaskSel1.MouseDown
        On Error Resume Next
        If e.Button = System.Windows.Forms.MouseButtons.Left Then Else Exit Sub
        ' The button works as a toggle. A second press hides the open search box and returns
        ' before the box is repositioned.
        If suchContainer.Visible = True Then suchContainer.Visible = False : Exit Sub
        ' The box is placed just above the button by adding the offsets of Vorschau, Panel9 and
        ' the button, then subtracting its height and 1. Example: offsets 100, 400 and 5 with a
        ' height of 30 give Top = 474, so its bottom edge is one pixel above the button.
        suchContainer.Top = Vorschau.Top + Panel9.Top + qTaskSel1.Top - suchContainer.Height - 1
        suchContainer.Visible = True
        TextBox1.Focus()
    End Sub

    'Menü -> ansicht -> layout 0
    Public Sub Layout0ToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles Layout0ToolStripButton.Click
        On Error Resume Next
        Dim rst As Integer
        rst = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then rst = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.45)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "0")
        ' The stacked-windows toggle flips the stored value, so calling it while the value is 1
        ' brings the windows back side by side before any restart.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        ' The restart happens after every setting has been written, so the new process starts in
        ' the chosen layout. No controls are changed in this case.
        If rst = 1 Then restartApp() : Exit Sub
        If quickviewOn2ndScreen = 1 Then
            Activate2ndScreen()
        End If
        ' Fix truncates the fraction. On a screen 1920 pixels wide, 1920 × 0.45 = 864, which
        ' matches the Preview_Width just saved.
        rightContainer.Width = Fix(My.Computer.Screen.Bounds.Width * 0.45)
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = False
        AufgabenVorschauToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        ' resizing(2) runs last, after widths, visibility and menu checks are set.
        resizing(2)
    End Sub

    'Menü -> ansicht -> layout 1
    Public Sub Layout1ToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles Layout1ToolStripButton.Click
        On Error Resume Next
        Dim rst As Integer
        rst = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then rst = 1
        ' This preset stores Layout "0" and turns the second file window on ("2nd" = "1") without
        ' writing Preview_Width.
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "0")
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        If rst = 1 Then restartApp() : Exit Sub
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = False
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        ' Each BringToFront puts its control above those raised before it. FavMenu ends on top and
        ' Panel3 lowest of this group, so the menus stay above the file windows.
        Panel3.BringToFront()
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)
    End Sub

    'Menü -> ansicht -> layout 2
    Public Sub Layout2ToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles Layout2ToolStripButton.Click
        On Error Resume Next
        Dim rst As Integer
        rst = 0
        ' The condition is the reverse of the other presets: here a restart happens unless the
        ' stored layout is already 1, because this preset switches to value 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then Else rst = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "1")
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.28)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        ' The value is also written as "0" directly, so it ends at 0 even if the toggle call above
        ' did not run.
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0")
        If rst = 1 Then restartApp() : Exit Sub
        resizing(2)
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            layout1Correction()
            layout1Correction()
        End If
    End Sub

    'Menü -> ansicht -> layout 3
    Public Sub Layout3ToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles Layout3ToolStripButton.Click
        On Error Resume Next
        Dim rst As Integer
        rst = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then rst = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")
        ' Same steps as the first preset, but with a 0.28 width and the second file window on. On
        ' a 1920-pixel screen the width is Fix(537.6) = 537.
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.28)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        If rst = 1 Then restartApp() : Exit Sub
        If quickviewOn2ndScreen = 1 Then
            Activate2ndScreen()
        End If
        rightContainer.Width = Fix(My.Computer.Screen.Bounds.Width * 0.28)
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        Panel3.BringToFront()
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)
    End Sub

    'Menü -> ansicht -> layout 4
    Public Sub Layout4ToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles Layout4ToolStripButton.Click
        On Error Resume Next
        Dim rst As Integer
        rst = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then rst = 1
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")
        ' Same steps again with 0.17. On a 1920-pixel screen the width is Fix(326.4) = 326.
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.17)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        If rst = 1 Then restartApp() : Exit Sub
        If quickviewOn2ndScreen = 1 Then
            Activate2ndScreen()
        End If
        rightContainer.Width = Fix(My.Computer.Screen.Bounds.Width * 0.17)
        Line2.Visible = True
        ZweitesDateifensterToolStripMenuItem1.Checked = True
        AufgabenVorschauToolStripMenuItem.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
        Panel3.BringToFront()
        MainMenu.BringToFront()
        DragDropMenu.BringToFront()
        SearchMenu.BringToFront()
        NavContainer.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()
        resizing(2)
    End Sub

    'Menü -> ansicht -> zweites dateifenster
    Private Sub ZweitesDateifensterToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ZweitesDateifensterToolStripMenuItem1.Click
        On Error Resume Next
        checkHideMenu()
        Dim rst As Integer
        rst = 0

        ' The menu check mark holds the current state, so each click flips between the two
        ' branches.
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "0")
            ZweitesDateifensterToolStripMenuItem1.Checked = False

            resizing(2)
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then rst = 1

        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "2nd", "1")
            ZweitesDateifensterToolStripMenuItem1.Checked = True
            ' Switching the second window on makes it the active list before the windows are
            ' aligned and its content is read by EinlesenLokal.
            Form2.Fenster.Text = "2"
            Panel3.BringToFront()
            MainMenu.BringToFront()
            DragDropMenu.BringToFront()
            SearchMenu.BringToFront()
            NavContainer.BringToFront()
            ViewMenu.BringToFront()
            FavMenu.BringToFront()
            DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            EinlesenLokal()
        End If

        ' startUpCompleted is 0 while the program is still starting, so a click during startup
        ' never restarts.
        If startUpCompleted = 0 Then rst = 0
        If rst = 1 Then
            ' Before the restart the layout is set to the first preset's values ("2" with width
            ' 0.45), so the new process does not start in stored layout 1.
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.45)
            restartApp()
            Exit Sub
        End If
    End Sub
    'Menü -> ansicht -> Aufgabenvorschau
    Private Sub AufgabenVorschauToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AufgabenVorschauToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()

        Dim rst As Integer
        rst = 0
        ' The panel's background image is cleared on every click. When the preview is turned on,
        ' showColorGradientAgain is then called.
        Panel27.BackgroundImage = Nothing

        If AufgabenVorschauToolStripMenuItem.Checked = True Then
            ' The preview of the active list is sent an empty name before the preview is switched
            ' off.
            If Form2.Fenster.Text = "2" Then Quickview("", 2) Else Quickview("", 1)

            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then rst = 1
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "0")
            AufgabenVorschauToolStripMenuItem.Checked = False
            If quickviewOn2ndScreen = 1 Then
                ' Form23 shows the preview on a second screen, so it is closed only when that mode
                ' is on. On turning the preview on, Activate2ndScreen is called instead.
                Form23.Close()
            End If
            ' lastQuickviewDn is cleared so the last previewed name is not kept while the preview
            ' is off.
            lastQuickviewDn = ""

        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Layout", "2")
            AufgabenVorschauToolStripMenuItem.Checked = True

            If quickviewOn2ndScreen = 1 Then
                Activate2ndScreen()
            End If

            showColorGradientAgain()
        End If

        ' Resizing runs before the restart check, so the current window is rearranged even if it
        ' is about to restart.
        resizing(2)

        If rst = 1 Then
            restartApp()
            Exit Sub
        End If

        ' Turning the timer off and on again restarts its interval from zero instead of keeping
        ' the time already counted.
        Timer2.Enabled = False
        Timer2.Enabled = True

    End Sub
    'Menü -> ansicht -> Dateifenster übereinander
    Private Sub DateifensterÜbereinanderToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DateifensterÜbereinanderToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The stored setting decides the direction here, not the check mark, so calls from the
        ' layout presets flip the layout correctly even when the menu was not clicked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then
            ' Docking Dateifenster2 on the right puts the file windows side by side. Line7 and
            ' Panel5 belong to the stacked layout and Panel3 to the side-by-side one, so they are
            ' switched in opposite pairs.
            Dateifenster2.Dock = DockStyle.Right
            Line7.Visible = False
            Panel3.Visible = True
            Panel5.Visible = False
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "0")
            DateifensterÜbereinanderToolStripMenuItem.Checked = False
        Else
            Dateifenster2.Dock = DockStyle.Bottom
            Line7.Visible = True
            Panel3.Visible = False
            Panel5.Visible = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", "1")
            DateifensterÜbereinanderToolStripMenuItem.Checked = True
        End If

        resizing(2)
    End Sub
    'Menü -> ansicht -> ganzer bildschirm
    Private Sub GanzerBildschirmToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles GanzerBildschirmToolStripMenuItem.Click
        On Error Resume Next
        ' Full-screen mode is handled entirely by vollbildModus. Nothing is saved to the settings
        ' here.
        vollbildModus()
    End Sub

End Class
