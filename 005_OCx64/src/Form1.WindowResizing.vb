' Lets the user resize, move, minimise, maximise and close a borderless form, and drives a
' filtered list of applications in the left bar. Each edge or corner handle stores the pointer
' position in the shared oldX and oldY fields on MouseDown, and its MouseMove handler uses the
' offset from that point to change the form's bounds. Handles ending in 2 forward to the primary
' handlers, and most edge handlers do nothing while myWindowState is 1. maximizeWindow toggles on
' isMaximized: it saves the window geometry through SaveSetting before maximising and reads it
' back through GetSetting when restoring. Typing in TextBox2 restarts Timer15, which rebuilds
' ListView4 from the "~apps.tmp" file in the work directory.
Partial Public Class Form1
	Inherits System.Windows.Forms.Form


	''' <summary>
	''' Top-right drag: the top edge follows the pointer's vertical offset and the height shrinks by
	''' the same amount, so the bottom edge stays put, while the width grows with the horizontal
	''' offset.
	''' </summary>
	Private Sub Mover_TR_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR.MouseMove
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
			Me.Top += e.Y - oldY
			Me.Height -= e.Y - oldY
			Me.Width += e.X - oldX
		End If
	End Sub
	Private Sub Mover_TL2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2.MouseDown
		On Error Resume Next
		' The secondary handles reuse the primary logic, so the shared oldX and oldY fields serve
		' both; e still holds coordinates relative to the control that raised the event.
		Mover_TL_MouseDown(Me, e)
	End Sub
	Private Sub Mover_TL2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL2.MouseMove
		On Error Resume Next
		Mover_TL_MouseMove(Me, e)
	End Sub
	Private Sub Mover_TR2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2.MouseDown
		On Error Resume Next
		Mover_TR_MouseDown(Me, e)
	End Sub

	Private Sub Mover_TR2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR2.MouseMove
		On Error Resume Next
		Mover_TR_MouseMove(Me, e)
	End Sub

	Private Sub Mover_B_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_B.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
			oldY = e.Y
			' Clearing the gradient image on press means the panel has no background image during
			' the drag; maximizeWindow sets it again through showColorGradientAgain.
			Panel27.BackgroundImage = Nothing
		End If
	End Sub

	Private Sub Mover_B_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_B.MouseMove
		On Error Resume Next
		If myWindowState = 1 Then Exit Sub
		If e.Button = MouseButtons.Left Then
			' oldY is not updated during the drag, so each move adds the pointer's current offset
			' from the press point to the height.
			Me.Height += e.Y - oldY
		End If
	End Sub
	Private Sub Mover_BL_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
			oldY = e.Y
			oldX = e.X
			Panel27.BackgroundImage = Nothing
		End If
	End Sub
	Private Sub Mover_BL_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL.MouseMove
		On Error Resume Next
		If myWindowState = 1 Then Exit Sub
		If e.Button = MouseButtons.Left Then
			' Bottom-left drag: pressing at X=5 and moving to X=-15 gives an offset of -20, so
			' Left drops by 20 and Width grows by 20, which keeps the right edge fixed.
			Me.Height += e.Y - oldY
			Me.Left += e.X - oldX
			Me.Width -= e.X - oldX
		End If
	End Sub
	Private Sub Mover_BR_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
			oldY = e.Y
			oldX = e.X
			Panel27.BackgroundImage = Nothing
		End If
	End Sub

	Private Sub Mover_BR_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR.MouseMove
		On Error Resume Next
		If myWindowState = 1 Then Exit Sub
		If e.Button = MouseButtons.Left Then
			Me.Height += e.Y - oldY
			Me.Width += e.X - oldX
		End If
	End Sub

	Private Sub Mover_BL2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2.MouseDown
		On Error Resume Next
		Mover_BL_MouseDown(Me, e)
	End Sub

	Private Sub Mover_BL2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BL2.MouseMove
		On Error Resume Next
		Mover_BL_MouseMove(Me, e)
	End Sub

	Private Sub Mover_BR2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2.MouseDown
		On Error Resume Next
		Mover_BR_MouseDown(Me, e)
	End Sub

	Private Sub Mover_BR2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_BR2.MouseMove
		On Error Resume Next
		Mover_BR_MouseMove(Me, e)
	End Sub

	Private Sub Mover_L_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_L.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
			oldX = e.X
			Panel27.BackgroundImage = Nothing
		End If
	End Sub

	Private Sub Mover_L_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_L.MouseMove
		On Error Resume Next
		If myWindowState = 1 Then Exit Sub
		If e.Button = MouseButtons.Left Then
			' Moving Left and shrinking Width by the same offset keeps the right edge fixed while
			' the left edge follows the pointer.
			Me.Left += e.X - oldX
			Me.Width -= e.X - oldX
		End If
	End Sub

	Private Sub Mover_R_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_R.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
			oldX = e.X
			Panel27.BackgroundImage = Nothing
		End If
	End Sub

	Private Sub Mover_R_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Mover_R.MouseMove
		On Error Resume Next
		If myWindowState = 1 Then Exit Sub
		If e.Button = MouseButtons.Left Then
			Me.Width += e.X - oldX
		End If
	End Sub
	Private Sub PictureBox5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox5.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
		Else : Exit Sub : End If
		' When the battery item is checked, Form33 is hidden together with the main window as it
		' minimises.
		If BatteriestandToolStripMenuItem.Checked = True Then Form33.Hide()
		Me.WindowState = FormWindowState.Minimized
	End Sub

	Private Sub PictureBox3_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
		Else : Exit Sub : End If
		' The same toggle runs when the user double-clicks the title label.
		maximizeWindow()
	End Sub

	Sub maximizeWindow()
		On Error Resume Next
		' In full-screen mode this toggle does nothing and returns before touching the background
		' or the saved geometry.
		If GanzerBildschirmToolStripMenuItem.Checked Then Exit Sub
		Panel27.BackgroundImage = Nothing
		If isMaximized = 1 Then ' restore
			isMaximized = 0
			' The saved values come back as strings and are assigned to the integer bounds through
			' implicit conversion.
			Dim formerHeight As String, formerLeft, formerTop As Double, formerWidth As String, screenWidth, screenHeight As Integer
			' screenWidth and screenHeight are the right and bottom edges of the working area, not
			' its size.
			screenWidth = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
			screenHeight = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
			' The defaults apply when nothing is saved yet; with a working area at Left 0 and
			' Width 1920, the window starts at 0 + 1920 × 0.005 = 9.6 and is 1920 − 19.2 = 1900.8
			' wide.
			formerLeft = GetSetting("Operation Center x64 Platform", "Settings", "Window_left", CStr(My.Computer.Screen.WorkingArea.Left + screenWidth * 0.005))
			formerTop = GetSetting("Operation Center x64 Platform", "Settings", "Window_top", CStr(My.Computer.Screen.WorkingArea.Top + screenHeight * 0.005))
			formerWidth = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", CStr(My.Computer.Screen.WorkingArea.Width - screenWidth * 0.01))
			formerHeight = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", CStr(My.Computer.Screen.WorkingArea.Height - screenHeight * 0.01))
			Me.Left = formerLeft
			Me.Top = formerTop
			Me.Width = formerWidth
			Me.Height = formerHeight
			' Restoring shows the four edge handles again and sends them to the back of the
			' z-order.
			Mover_T.Visible = True
			Mover_R.Visible = True
			Mover_B.Visible = True
			Mover_L.Visible = True
			Mover_T.SendToBack()
			Mover_R.SendToBack()
			Mover_B.SendToBack()
			Mover_L.SendToBack()
			resizing(0)
		Else ' maximize
			isMaximized = 1
			' The current bounds must be saved before they are overwritten, because the restore
			' branch reads these four keys to put the window back.
			SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", CStr(Me.Left))
			SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", CStr(Me.Top))
			SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", CStr(Me.Width))
			SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", CStr(Me.Height))
			Me.Left = My.Computer.Screen.WorkingArea.Left
			Me.Width = My.Computer.Screen.WorkingArea.Width
			Me.Top = My.Computer.Screen.WorkingArea.Top
			Me.Height = My.Computer.Screen.WorkingArea.Height
			' Hiding the edge handles stops the user from dragging the edges of the maximised
			' window.
			Mover_T.Visible = False
			Mover_R.Visible = False
			Mover_B.Visible = False
			Mover_L.Visible = False
		End If
		' Both branches end here, so the gradient cleared at the start is restored after either
		' change.
		showColorGradientAgain()
	End Sub


	Sub showColorGradientAgain()
		On Error Resume Next
		' The stored value is a string compared with the number 1, and a missing key counts as
		' enabled. The "Dunkelgrau" and "Schwarz" designs use Verlauf; every other design uses
		' Verlauf2.
		If GetSetting("Operation Center x64 Platform", "Settings", "Color_Gradient", CStr(1)) = 1 Then
			If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
				Panel27.BackgroundImage = Form2.Verlauf.Image
			Else
				Panel27.BackgroundImage = Form2.Verlauf2.Image
			End If
		End If
	End Sub


	Private Sub PictureBox2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox2.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
		Else : Exit Sub : End If
		Ende()
	End Sub

	' Full screen: PictureBox6 minimises, PictureBox7 leaves full screen, PictureBox4 closes.
	Private Sub PictureBox6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox6.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
		Else : Exit Sub : End If
		If BatteriestandToolStripMenuItem.Checked = True Then Form33.Hide()
		Me.WindowState = FormWindowState.Minimized
	End Sub

	Private Sub PictureBox7_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox7.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
		Else : Exit Sub : End If
		vollbildModus()
	End Sub

	Private Sub PictureBox4_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox4.MouseDown
		On Error Resume Next
		If e.Button = MouseButtons.Left Then
		Else : Exit Sub : End If
		Ende()
	End Sub


	Private Sub Label2_DoubleClick(sender As Object, e As System.EventArgs) Handles Label2.DoubleClick
		On Error Resume Next
		maximizeWindow()
	End Sub

	Private Sub Label2_MouseDown1(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
		On Error Resume Next
		' The press point is stored for the drag in Label2_MouseMove. A press in the lower half of
		' the header, below Y=20 for a 40-pixel header, also runs the menu bar's MouseDown and
		' MouseLeave handlers.
		If e.Button = Windows.Forms.MouseButtons.Left Then
			oldX = e.X
			oldY = e.Y
			If e.Y > Header.Height / 2 Then
				showMenuBar_MouseDown(Me, e)
				showMenuBar_MouseLeave(Me, e)
			End If
		End If
	End Sub

	Private Sub Label2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseMove
		On Error Resume Next
		' A maximised window cannot be dragged, but the jump to label 10 still lets the hover test
		' below show or hide the menu bar.
		If isMaximized = 1 Then GoTo 10
		If e.Button = Windows.Forms.MouseButtons.Left Then
			Me.Left += e.X - oldX
			Me.Top += e.Y - oldY
		End If
10:
		If e.Y > Header.Height / 2 Then
			showMenuBar_MouseEnter(Me, e)
		Else
			showMenuBar_MouseLeave(Me, e)
		End If
	End Sub

	Private Sub PictureBox10_DoubleClick(sender As Object, e As System.EventArgs) Handles PictureBox10.DoubleClick
		On Error Resume Next
		Ende()
	End Sub

	Public Sub MenüleisteNichtAusblendenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles MenüleisteNichtAusblendenToolStripMenuItem.Click
		On Error Resume Next
		' The setting is stored only while it is on. Turning it off deletes the key so the default
		' 0 applies, and hides the menu strip; turning it on does not show the strip here.
		If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", CStr(0)) = 1 Then
			DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always")
			MenüleisteNichtAusblendenToolStripMenuItem.Checked = False
			MenuStrip1.Visible = False
		Else
			SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", CStr(1))
			MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
		End If
	End Sub

	Public Sub LesezeichenAnwendungenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LesezeichenAnwendungenToolStripMenuItem.Click
		On Error Resume Next

		' Toggles the left bar: the Left_Bar key is saved when the bar is shown and deleted when
		' it is hidden, and the check mark mirrors that state.
		checkHideMenu()
		If LesezeichenAnwendungenToolStripMenuItem.Checked Then
			DeleteSetting("Operation Center x64 Platform", "Settings", "Left_Bar")
			LesezeichenAnwendungenToolStripMenuItem.Checked = False
			leftContainer.Visible = False
		Else
			SaveSetting("Operation Center x64 Platform", "Settings", "Left_Bar", CStr(1))
			' ListView4 is hidden while the container is shown and the left handle is sent back,
			' then shown again.
			ListView4.Visible = False
			LesezeichenAnwendungenToolStripMenuItem.Checked = True
			leftContainer.Visible = True
			Mover_L.SendToBack()
			ListView4.Visible = True
		End If
		resizing(2)
		If LesezeichenAnwendungenToolStripMenuItem.Checked Then
			' A visible bar gets its list refreshed through updateApps; a hidden bar has its
			' "~apps.tmp" file deleted.
			updateApps()
		Else
			My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~apps.tmp")
		End If
		' Layout defaults to 2 when unset, and only Layout 1 calls layout1Correction, which runs
		' twice in a row.
		If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then
			layout1Correction()
			layout1Correction()
		End If
	End Sub

	Private Sub ListView3_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView3.DoubleClick
		On Error Resume Next
		If ListView3.SelectedItems(0).Text = "" Then Exit Sub
		openFav(ListView3.SelectedItems(0).Text)
	End Sub

	Private Sub ListView3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView3.KeyDown
		On Error Resume Next
		If ListView3.SelectedItems(0).Text = "" Then Exit Sub
		If e.KeyCode = Keys.Enter Then openFav(ListView3.SelectedItems(0).Text)
	End Sub

	Private Sub TextBox2_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox2.GotFocus
		On Error Resume Next
		TextBox2.SelectAll()
	End Sub

	Private Sub TextBox2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
		' The Down arrow selects the first result, scrolls it into view and moves focus to the
		' list; ListView4_KeyDown sends focus back up.
		If e.KeyCode = Keys.Down AndAlso ListView4.Items.Count > 0 Then ListView4.EnsureVisible(0) : ListView4.Items(0).Selected = True : ListView4.Focus()

	End Sub

	Private Sub TextBox2_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox2.TextChanged
		On Error Resume Next
		' Turning the timer off and on again restarts its countdown, so the list is rebuilt once
		' typing pauses rather than on every keystroke.
		Timer15.Enabled = False
		Timer15.Enabled = True
	End Sub

	Private Sub Timer15_Tick(sender As Object, e As System.EventArgs) Handles Timer15.Tick
		On Error Resume Next
		Timer15.Enabled = False
		' After the first tick the interval is set to 500 ms, so later delays use that value
		' whatever the first interval was.
		Timer15.Interval = 500
		ListView4.Items.Clear()
		' If the file cannot be opened, the handler exits after the list has been cleared, which
		' leaves ListView4 empty.
		FileOpen(1, Form2.WorkDir.Text & "~apps.tmp", OpenMode.Input)
		If Err.Number <> 0 Then Exit Sub
		Dim Pfad As String
		Dim Name As String
		Do While Not (EOF(1))
			' Each line of the file is a full path. Dir returns the bare file name only if the
			' file exists, counting hidden, read-only and system files, and lines whose file is
			' missing are skipped.
			Name = LineInput(1)
			Pfad = ""
			Pfad = Dir(Name, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)
			If Len(Pfad) > 0 Then
				Dim matches As Integer
				matches = 0
				If TextBox2.Text = "" Then
					matches = 1
				Else
					' The leading space makes a real match return position 2 or later, so the test
					' is "contains anywhere". For example, the name "Notepad.lnk" becomes "
					' Notepad", and the filter "pad" is found at 5, which counts as a match.
					If InStr(1, " " & Strings.Left(Pfad, Len(Pfad) - 4), TextBox2.Text, CompareMethod.Text) > 1 Then matches = 1
				End If
				If matches = 1 Then
					' The last four characters of the file name are dropped for display. Column 0
					' holds that short name and column 1 the full path used to launch it.
					Pfad = Strings.Left(Pfad, Len(Pfad) - 4)
					ListView4.Items.Add(New ListViewItem(New String() {Pfad, Name}))
				End If
			End If
		Loop
		FileClose(1)
	End Sub

	Private Sub ListView4_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView4.DoubleClick
		On Error Resume Next
		If ListView4.SelectedItems(0).Text = "" Then Exit Sub
		Me.Cursor = Cursors.WaitCursor
		' The full path is quoted so paths with spaces reach explorer as one argument, and Shell
		' does not wait for the launched program.
		Shell("explorer " & Chr(34) & ListView4.SelectedItems(0).SubItems(1).Text & Chr(34), AppWinStyle.NormalFocus, False)
		Me.Cursor = Cursors.Arrow
	End Sub

	Private Sub ListView4_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView4.KeyDown
		On Error Resume Next
		If ListView4.SelectedItems(0).Text = "" Then Exit Sub
		If e.KeyCode = Keys.Enter Then
			Me.Cursor = Cursors.WaitCursor
			Shell("explorer " & Chr(34) & ListView4.SelectedItems(0).SubItems(1).Text & Chr(34), AppWinStyle.NormalFocus, False)
			Me.Cursor = Cursors.Arrow
		End If
		If e.KeyCode = Keys.Up Then
			' The Up arrow on the first item hands focus back to the search box, the reverse of
			' TextBox2_KeyDown.
			If ListView4.SelectedIndices(0) = 0 Then TextBox2.Focus()
		End If
	End Sub


	Private Sub PluginD1ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PluginD1ToolStripMenuItem.Click
		On Error Resume Next
		' The menu item's own text is passed as the plugin to run, so each of these six handlers
		' depends on the caption its item shows.
		ExecutePlugin(PluginD1ToolStripMenuItem.Text)
	End Sub

	Private Sub PluginD2ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PluginD2ToolStripMenuItem.Click
		On Error Resume Next
		ExecutePlugin(PluginD2ToolStripMenuItem.Text)
	End Sub

	Private Sub PluginD3ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PluginD3ToolStripMenuItem.Click
		On Error Resume Next
		ExecutePlugin(PluginD3ToolStripMenuItem.Text)
	End Sub

	Private Sub PluginE1ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PluginE1ToolStripMenuItem.Click
		On Error Resume Next
		ExecutePlugin(PluginE1ToolStripMenuItem.Text)
	End Sub

	Private Sub PluginE2ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PluginE2ToolStripMenuItem.Click
		On Error Resume Next
		ExecutePlugin(PluginE2ToolStripMenuItem.Text)
	End Sub

	Private Sub PluginE3ToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles PluginE3ToolStripMenuItem.Click
		On Error Resume Next
		ExecutePlugin(PluginE3ToolStripMenuItem.Text)
	End Sub

End Class
