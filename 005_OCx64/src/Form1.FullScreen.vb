' Switches the main form between a normal window and a layout with no header, menus or resize
' edges that fills the screen's working area, and handles menu commands for the two file lists.
' vollbildModus picks the direction from the check mark on GanzerBildschirmToolStripMenuItem:
' going full screen writes the window geometry through SaveSetting, and coming back reads it with
' GetSetting, which falls back to defaults. The other handlers close open menus with
' checkHideMenu. They use Form2.Fenster.Text to pick the active list ("2" means the second list,
' any other value the first), change Form2.Location or Location_b, and reload through
' EinlesenLokal. Every method starts with On Error Resume Next, so a failing statement is skipped
' and the next one runs.
Imports Win32 = Microsoft.Win32
Imports IO = System.IO


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A checked menu item means the form is full screen now, so the first branch restores the
    ''' window and clears the check, and the second branch saves the geometry and fills the working
    ''' area. Both branches then size the search box and end with showColorGradientAgain.
    ''' </summary>
    Public Sub vollbildModus()
        On Error Resume Next
        Panel27.BackgroundImage = Nothing
        checkHideMenu()
        MainMenu.Visible = False
        ViewMenu.Visible = False
        SearchMenu.Visible = False
        Dim width, height As String
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            GanzerBildschirmToolStripMenuItem.Checked = False
            windowPanel.Visible = False
            Panel4.Refresh()
            ' The flag was written the last time full screen was entered. isMaximized keeps it so
            ' that the next switch to full screen saves only the flag and not the geometry.
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
                isMaximized = 1
                Me.Left = My.Computer.Screen.WorkingArea.Left
                Me.Width = My.Computer.Screen.WorkingArea.Width
                Me.Top = My.Computer.Screen.WorkingArea.Top
                Me.Height = My.Computer.Screen.WorkingArea.Height
                Mover_T.Visible = False
                Mover_R.Visible = False
                Mover_B.Visible = False
                Mover_L.Visible = False
            Else
                isMaximized = 0
                Dim r As Int32, l, o As Double, u As Int32
                r = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
                u = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
                ' Saved left and top are absolute; the defaults are offset from the working-area
                ' origin. Default example: area at 0 with width 1920 gives r = 1920 and a left of
                ' 0 + 1920 * 0.005 = 9.6.
                l = GetSetting("Operation Center x64 Platform", "Settings", "Window_left", My.Computer.Screen.WorkingArea.Left + (r * 0.005))
                o = GetSetting("Operation Center x64 Platform", "Settings", "Window_top", My.Computer.Screen.WorkingArea.Top + (u * 0.005))
                ' With the default area of 1920 at origin 0, the width default is 1920 - 1920 *
                ' 0.01 = 1900.8. With the left default of 9.6 this leaves a margin of about 9.6 on
                ' each side. Height and top follow the same pattern using u.
                width = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", My.Computer.Screen.WorkingArea.Width - (r * 0.01))
                height = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", My.Computer.Screen.WorkingArea.Height - (u * 0.01))
                ' The stored values come back as strings or doubles and are converted to integers
                ' when they are assigned to the bounds.
                Me.Left = l
                Me.Top = o
                Me.Width = width
                Me.Height = height
            End If
            Header.Visible = True
            MenuStrip1.Enabled = True
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                Dim stopwidth As Integer
                ' The width is recorded before the menu strip is shown and reassigned afterwards,
                ' so the form keeps its width after the z-order changes. After these calls Mover_T
                ' is at the back, then Header, then MenuStrip1.
                stopwidth = Me.Width
                MenuStrip1.Visible = True
                MenuStrip1.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Me.Width = stopwidth
            End If
            ' This setting defaults to the string "1" and is compared as a string. The other flags
            ' here are compared as numbers.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", "1") = "1" Then
                Tastenbelegung.Visible = True
            End If
            ToolStripButton13.Visible = False
            Timer13.Enabled = 0
            Timer14.Enabled = 0
            ' Nav returns to its windowed height, and Panel4 is placed navHeight below it.
            Nav.Height = navHeight0
            Panel4.Top = Nav.Height + navHeight
            monitorOffField.Visible = False
            Mover_T.Visible = True
            Mover_R.Visible = True
            Mover_B.Visible = True
            Mover_L.Visible = True
            Mover_T.SendToBack()
            Mover_R.SendToBack()
            Mover_B.SendToBack()
            Mover_L.SendToBack()
            Dim used_space As Integer
            Dim totalwidth As Integer
            ' The search box gets whatever header width the right container and the fixed toolbar
            ' items and margins leave over. Example: header 1600, right container 300, used space
            ' 900 gives 400. Used space of 1200 gives 100, which is raised to the 200 minimum.
            totalwidth = Me.Header.Width - rightContainer.Width
            used_space = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + _
            ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width
            totalwidth = totalwidth - used_space
            If totalwidth < 200 Then
                totalwidth = 200
            End If
            ToolStripTextBox1.Width = totalwidth
            ' Or evaluates both settings. The year label shows if either one is 1, and this branch
            ' never hides it.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", "0") = 1 Then Jahreszahl.Visible = True
        Else
            Jahreszahl.Visible = False
            Panel4.Refresh()
            windowPanel.Visible = True
            GanzerBildschirmToolStripMenuItem.Checked = True
            monitorOffField.Visible = True
            Header.Visible = False
            Mover_T.Visible = False
            Mover_R.Visible = False
            Mover_B.Visible = False
            Mover_L.Visible = False
            MenuStrip1.Visible = False
            MenuStrip1.Enabled = False
            Tastenbelegung.Visible = False
            ' Geometry is saved before the form is stretched at the end of this branch, so the
            ' stored values are the windowed ones the restore branch reads. A maximized window
            ' stores only the flag.
            If isMaximized = 1 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", CInt(1))
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", CInt(Me.Left))
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", CInt(Me.Top))
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", CInt(Me.Width))
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", CInt(Me.Height))
                SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", CInt(0))
            End If
            ToolStripButton13.Visible = True
            ' Unless the navigation should stay visible in full screen, Timer14 is restarted.
            ' Disabling it first makes the 500 ms count begin again from now.
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 0) = 0 Then
                Timer14.Enabled = 0
                Timer14.Interval = 500
                Timer14.Enabled = 1
            End If
            ' The form is set back to Normal first, so the following bounds assignments resize the
            ' form itself and not its restore size.
            Me.WindowState = FormWindowState.Normal
            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Width = My.Computer.Screen.WorkingArea.Width
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Height = My.Computer.Screen.WorkingArea.Height
            Dim used_space As Integer
            Dim totalwidth As Integer
            ' Header is hidden in this branch, so the form width takes its place in the same
            ' calculation and 200 minimum used above.
            totalwidth = Me.Width - rightContainer.Width
            used_space = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + _
            ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width
            totalwidth = totalwidth - used_space
            If totalwidth < 200 Then
                totalwidth = 200
            End If
            ToolStripTextBox1.Width = totalwidth
        End If
        showColorGradientAgain()
    End Sub
    Private Sub DateifensterAusrichtenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DateifensterAusrichtenToolStripMenuItem.Click
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        checkHideMenu()
        Dim diff
        ' With the second list docked at the bottom, the combined height is split evenly. Example:
        ' 300 + 501 = 801, half is 400.5, and Fix gives 400 to each list.
        If Dateifenster2.Dock = DockStyle.Bottom Then
            diff = Fix((Dateifenster1.Height + Dateifenster2.Height) / 2)
            Dateifenster1.Height = diff
            Dateifenster2.Height = diff
        Else
            Dim linksb = 0
            ' Side by side, the width available is Nav's width minus the left bar when it is
            ' enabled. When AufgabenVorschau is checked, the right container and Panel3 are also
            ' taken off. Example: Nav 1600, left bar 200, preview off gives 700 each.
            If GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1 Then linksb = leftContainer.Width
            If AufgabenVorschauToolStripMenuItem.Checked = True Then
                diff = Fix((Nav.Width - rightContainer.Width - linksb - Panel3.Width) / 2)
            Else
                diff = Fix((Nav.Width - linksb) / 2)
            End If
            Dateifenster1.Width = diff
            Dateifenster2.Width = diff
        End If
        ' The split is stored as the ratio 0.5, not as pixels, so it keeps meaning if the form is
        ' resized later.
        SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", CDbl(0.5))
        ' Only layout 1 reorders the docked bars here, restoring the form width afterwards. Other
        ' layouts, including the default 2, go through resizing(2).
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            Dim stopwidth As Integer
            stopwidth = Me.Width
            MenuStrip1.Visible = True
            Line1.SendToBack()
            Nav.SendToBack()
            showMenuBar.SendToBack()
            MenuStrip1.SendToBack()
            Header.SendToBack()
            Mover_T.SendToBack()
            ' This branch is empty on purpose: the menu strip shown above stays visible only when
            ' Show_Menu_always is 1.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            Else
                MenuStrip1.Visible = 0
            End If
            Dateifenster2.Padding = New Padding(10, 9, 10, 12)
            Line10.Visible = True
            Me.Width = stopwidth
        Else
            resizing(2)
        End If
    End Sub
    Private Sub DateifenstertauschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateifenstertauschenToolStripMenuItem.Click
        On Error Resume Next
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The active list and both paths are captured before anything changes, because Fenster and
        ' the locations are overwritten during the swap.
        Dim curWindow = Form2.Fenster.Text, oldLocation = Form2.Location.Text, oldLocation_b = Form2.Location_b.Text
        Dim x, y, ix1, ix2, i, j As Integer
        ' Each array marks selected item indices (slots 0 to 99999) of one list. A 1 means that
        ' index was selected before the reload.
        Dim ar1(99999), ar2(99999)
        ix1 = ListView1.Items.Count - 1
        ix2 = ListView2.Items.Count - 1
        For i = 0 To ListView1.Items.Count - 1
            If ListView1.Items(i).Selected = True Then
                ar1(i) = 1
            End If
        Next i
        For j = 0 To ListView2.Items.Count - 1
            If ListView2.Items(j).Selected = True Then
                ar2(j) = 1
            End If
        Next j
        ' The two paths are exchanged. Fenster.Text points EinlesenLokal at one list at a time, as
        ' in the Desktop handler, so it runs once for each list, and Fenster ends as "1".
        secPath0 = oldLocation_b : secPath1 = oldLocation
        Form2.Location.Text = oldLocation_b
        Form2.Location_b.Text = oldLocation
        Form2.Fenster.Text = "2"
        EinlesenLokal()
        Form2.Fenster.Text = "1"
        EinlesenLokal()
        ' Selections are applied crosswise, so the second list gets the first list's old indices
        ' and the reverse. The loops use the old counts, so an index past the reloaded list raises
        ' an error that is skipped.
        For x = 0 To ix1
            If ar1(x) = 1 Then
                ListView2.Items(x).Selected = True
            End If
        Next x
        For y = 0 To ix2
            If ar2(y) = 1 Then
                ListView1.Items(y).Selected = True
            End If
        Next y
        ' Focus follows the folder: if the second list was active, its folder now shows in
        ' ListView1.
        If curWindow = "2" Then
            ListView1.Focus()
        Else
            ListView2.Focus()
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub ÜbergeordneterOrdnerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ÜbergeordneterOrdnerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Übergeordnet()
    End Sub
    Private Sub StammordnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StammordnerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Stammordner()
    End Sub
    Private Sub DesktopToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DesktopToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = FileIO.SpecialDirectories.Desktop
            ' A trailing backslash is added when missing, because item names are appended straight
            ' onto this path, as Timer9_Tick does.
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = FileIO.SpecialDirectories.Desktop
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        EinlesenLokal()
    End Sub
    Private Sub NavCDrv0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv0.Click
        On Error Resume Next
        ' The click acts only when the navigation was opened from the keyboard.
        If navOpenedByKey = 1 Then
            NavCDrv0cl()
        End If
    End Sub
    Private Sub DokumenteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DokumenteToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyDocuments
            If Strings.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text & "\"
            End If
        Else
            Form2.Location.Text = FileIO.SpecialDirectories.MyDocuments
            If Strings.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text & "\"
            End If
        End If
        EinlesenLokal()
    End Sub
    Private Sub SchließenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchließenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Application.Exit()
    End Sub
    Private Sub ToolStripButton20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton20.MouseDown
        On Error Resume Next
        ' Only the left mouse button starts Verschieben; other buttons return without doing
        ' anything.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        Verschieben()
    End Sub
    Private Sub NeuEinlesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        EinlesenLokal()
    End Sub
    Private Sub OptionenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The options dialog is modal. updateSomeSettings runs after it closes, so the cached
        ' flags pick up any changes made in it.
        Form25.initForm()
        Form25.ShowDialog()
        updateSomeSettings()
    End Sub
    Public Sub updateSomeSettings()
        On Error Resume Next
        ' Every flag is reset to 0 first, so a setting that was switched off in the dialog is
        ' cleared and not left at its old value.
        MoveResize = 0
        quickviewPreviewLimit = 0
        quickviewOn2ndScreen = 0
        showBattStatus = 0
        showYear = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_Limit", 1) = 1 Then
            quickviewPreviewLimit = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Preview_on_2nd_Screen", 0) = 1 Then
            quickviewOn2ndScreen = 1
            ' The second screen is activated every time this runs while the setting is 1, not only
            ' when the setting changes.
            Activate2ndScreen()
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
            showBattStatus = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1) = 1 Then
            showYear = 1
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            MoveResize = 1
        End If
        updateHeaderInfos()
    End Sub
    Public Sub checkHideMenu()
        On Error Resume Next
        ' The menu strip stays when it is set to show always. The drop-down menus and the
        ' navigation container are always hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            MenuStrip1.Visible = False
        End If
        MainMenu.Visible = False
        ViewMenu.Visible = False
        FavMenu.Visible = False
        NavContainer.Visible = False
    End Sub
    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        On Error Resume Next
        ' The timer turns itself off first, so each time it is enabled gives one Quickview call.
        ' The path is built from the active list's folder plus the name of the first selected
        ' item.
        Timer9.Enabled = False
        Dim checkPath As String
        If Form2.Fenster.Text = "2" Then
            checkPath = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
        Else
            checkPath = Form2.Location.Text & ListView1.SelectedItems(0).Text
        End If
        Quickview(checkPath, 0)
    End Sub
    Public Sub setShown()
        On Error Resume Next
        ' Sets wasShown to 1.
        wasShown = 1
    End Sub
End Class
