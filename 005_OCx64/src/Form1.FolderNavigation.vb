' The Form1 code here moves the active file pane up a level, to its drive root, or to the Desktop
' or Documents folder, fills a drive drop-down, and handles the splitters that resize the preview
' column and the two file panes. Form2.Fenster.Text picks the active pane: "2" means the second
' pane with its path in Form2.Location_b, anything else the first pane with Form2.Location.
' Navigation writes the new path into that text box and then calls EinlesenLokal to reload.
' Splitter drags store a start coordinate in oldX or oldY on MouseDown, resize on MouseMove while
' restarting Timer2, and save a size ratio with SaveSetting on MouseUp.
Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.Linq
Imports System.Windows.Forms

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Works out the preview height from the right column's width as width/0.72, times a further
    ''' 1.5 in the tall stacked layout. It then clamps the result to at most the space above Panel11
    ''' and at least Form2.previewMinHeight.Height, with the minimum winning. Example, normal
    ''' layout: width 360 gives 500; with 400 pixels free the height becomes 400, but a minimum of
    ''' 450 would lift it to 450.
    ''' </summary>
    Public Sub resizingQuickview()
        On Error Resume Next
        ' us43 becomes 1 only when the stacked-panes menu item is checked, the saved Layout is 2
        ' (also the default when unset), and the screen is taller than it is wide.
        Dim us43 As Integer = 0
        Dim layout43 As Boolean = 0
        If DateifensterÜbereinanderToolStripMenuItem.Checked = True And GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
            layout43 = 1
        End If
        If layout43 = True And My.Computer.Screen.Bounds.Height > My.Computer.Screen.Bounds.Width Then
            us43 = 1
        End If

        If us43 = 1 Then
            If rightContainer.Width / 0.72 * 1.5 > rightContainer.Height - Panel11.Height Then
                If rightContainer.Height - Panel11.Height < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = rightContainer.Height - Panel11.Height
                End If
            Else
                If rightContainer.Width / 0.72 * 1.5 < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    ' The Double result is converted to a whole pixel count when assigned to
                    ' Height.
                    Vorschau.Height = rightContainer.Width / 0.72 * 1.5
                End If
            End If
        Else
            If rightContainer.Width / 0.72 > rightContainer.Height - Panel11.Height Then
                If rightContainer.Height - Panel11.Height < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = rightContainer.Height - Panel11.Height
                End If
            Else
                If rightContainer.Width / 0.72 < Form2.previewMinHeight.Height Then
                    Vorschau.Height = Form2.previewMinHeight.Height
                Else
                    Vorschau.Height = rightContainer.Width / 0.72
                End If
            End If
        End If

        ' Once the height is known, the border lines are moved to the preview's new edges and
        ' Panel11 is placed one pixel below it, so these steps must follow the height calculation.
        Line14.Left = Vorschau.Width - 1
        Line12.Top = Vorschau.Height - 1
        Panel11.Top = Vorschau.Top + Vorschau.Height + 1
        Line5.Left = rightContainer.Width - 1
        rightContainer.Refresh()
    End Sub


    ''' <summary>
    ''' Moves the active pane to its parent folder by scanning backward for the previous backslash.
    ''' The scan starts one character before the end, so a trailing backslash is skipped. Example:
    ''' "C:\Users\Bob\" has 13 characters; the scan finds "\" at position 9 and the path becomes
    ''' "C:\Users\". At a root such as "C:\" no backslash is found, and nothing is changed or
    ''' reloaded.
    ''' </summary>
    Public Sub Übergeordnet()
        On Error Resume Next

        If Form2.Fenster.Text = "2" Then
            For x = Len(Form2.Location_b.Text) - 1 To 1 Step -1

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location_b.Text, x), 1) = "\" Then
                    Form2.Location_b.Text = Microsoft.VisualBasic.Left(Form2.Location_b.Text, x)
                    EinlesenLokal()
                    Exit For
                End If
            Next
        Else

            For x = Len(Form2.Location.Text) - 1 To 1 Step -1

                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, x), 1) = "\" Then
                    Form2.Location.Text = Microsoft.VisualBasic.Left(Form2.Location.Text, x)
                    EinlesenLokal()
                    Exit For
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Keeps the first two characters, the drive letter and colon, and adds a backslash, so
    ''' "D:\Music\Rock\" becomes "D:\". It then always reloads the pane.
    ''' </summary>
    Public Sub Stammordner()
        On Error Resume Next

        If Form2.Fenster.Text = "2" Then

            Form2.Location_b.Text = Microsoft.VisualBasic.Left(Form2.Location_b.Text, 2) & "\"
        Else

            Form2.Location.Text = Microsoft.VisualBasic.Left(Form2.Location.Text, 2) & "\"
        End If


        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' The timer turns itself off first so it fires only once per start. It then launches the
    ''' command line in execStr with a normal, focused window. The cursor is set back to the arrow
    ''' on both paths, and also when Shell fails, because the error is skipped.
    ''' </summary>
    Private Sub Timer3_Tick_1(sender As Object, e As EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False

        If execStr = "" Then
            Cursor = Cursors.Arrow
            Exit Sub
        End If
        Shell(execStr, AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Finds the drive whose name starts with the same two characters as drv, ignoring case, and
    ''' writes "1" to Form2.isOptical.Text if it is a CD-ROM type drive, else "0". Callers read the
    ''' answer from that text box after the call. This method has no error trap, so an exception
    ''' from GetDrives goes to the caller.
    ''' </summary>
    Public Sub checkIfOptical(drv As String)
        Dim isOpt As Integer = 0
        Dim drvs() As System.IO.DriveInfo = System.IO.DriveInfo.GetDrives()
        For Each d As System.IO.DriveInfo In drvs
            If LCase(Microsoft.VisualBasic.Left(d.Name, 2)) = LCase(Microsoft.VisualBasic.Left(drv, 2)) Then
                If d.DriveType = System.IO.DriveType.CDRom Then
                    isOpt = 1
                    Exit For
                End If
            End If
        Next
        Form2.isOptical.Text = isOpt.ToString
    End Sub
    Private Sub Panel2_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel2.MouseDown
        On Error Resume Next
        hideMenus()
        If e.Button = Windows.Forms.MouseButtons.Left Then

            oldX = e.X

            ' Panel27's background image stays cleared during the drag; MouseUp calls
            ' showColorGradientAgain once the drag ends.
            Panel27.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub Panel2_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel2.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then


            oldX0 = e.X
            ' oldX is not updated while moving, so the offset is measured from the press point,
            ' and a change of 2 pixels or less either way is ignored. Dragging left makes oldX -
            ' e.X positive and widens the right column.
            If oldX - e.X < -2 Or oldX - e.X > 2 Then
                ' The minimum width is four toolbar-button widths. Example: a 30-pixel button
                ' gives 120; a 150-wide column dragged 50 to the right would fall to 100, so it is
                ' set to 120 instead, or left alone if it is already 120.
                If rightContainer.Width + (oldX - e.X) < Fix(ToolStripButton1.Width * 4) Then
                    If rightContainer.Width = Fix(ToolStripButton1.Width * 4) Then

                    Else
                        rightContainer.Width = Fix(ToolStripButton1.Width * 4)
                        resizingQuickview()

                    End If
                Else
                    rightContainer.Width = rightContainer.Width + (oldX - e.X)
                    resizingQuickview()

                End If

            End If
            ' Turning the timer off and on restarts its interval, so Timer2 ticks only after the
            ' mouse has stopped moving for one full interval.
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Panel2_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel2.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim bWidth As Double
            ' Saves the right column's width as a fraction of Nav's width, so 300 of 1200 is
            ' stored as 0.25.
            bWidth = rightContainer.Width / CDbl(Nav.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", bWidth)

            ' Only in Layout 1 are the file panes realigned by running the menu item's handler,
            ' before the gradient is redrawn and the form is resized.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
            End If

            showColorGradientAgain()
            resizing(0)
        End If
    End Sub

    Private Sub PictureBox1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles PictureBox1.DoubleClick
        On Error Resume Next

        Betrachten("")
    End Sub

    ''' <summary>
    ''' Refuses to rename anything on an optical drive, showing the message in English when
    ''' Form2.lang.Text is "1" and in German otherwise. A single selected item is renamed in place
    ''' by editing its label, after Timer11 is stopped. Several selected items go to the Form42
    ''' dialog, after secPathCheck and prepareFileOPs. With nothing selected, the method returns
    ''' without doing anything.
    ''' </summary>
    Public Sub Umbenennen()
        On Error Resume Next

        checkHideMenu()
        Dim dr As String
        If Form2.Fenster.Text = "2" Then
            dr = Form2.Location_b.Text
        Else
            dr = Form2.Location.Text
        End If
        ' checkIfOptical must run before the next line reads Form2.isOptical, because it reports
        ' its result through that text box.
        checkIfOptical(Microsoft.VisualBasic.Left(dr, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, Title:="Rename")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Title:="Umbenennen")
            End If
            Exit Sub
        End If

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView2.SelectedItems.Count > 1 Then
                ' secPathCheck runs before any file operation is prepared, because if either pane
                ' path has changed it ends the program.
                secPathCheck()
                prepareFileOPs()

                Form42.Opacity = 1
                Form42.initForm()
                Form42.ShowDialog()

            Else
                Timer11.Enabled = False
                ListView2.SelectedItems(0).BeginEdit()
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView1.SelectedItems.Count > 1 Then
                secPathCheck()
                prepareFileOPs()

                Form42.Opacity = 1
                Form42.initForm()
                Form42.ShowDialog()

            Else
                Timer11.Enabled = False
                ListView1.SelectedItems(0).BeginEdit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns only when secPath0 still equals the first pane's path and secPath1 the second's. Any
    ''' mismatch reaches End, which stops the program at once.
    ''' </summary>
    Public Sub secPathCheck()
        On Error Resume Next
        Dim msgB As Integer = 0
        If secPath0 = Form2.Location.Text Then
        Else
            msgB = 1
        End If
        If secPath1 = Form2.Location_b.Text Then
        Else
            msgB = 1
        End If
        If msgB = 0 Then Exit Sub
        End
        Application.Exit()
    End Sub
    Private Sub Panel3_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel3.MouseDown
        On Error Resume Next
        hideMenus()
        If e.Button = Windows.Forms.MouseButtons.Left Then

            oldX = e.X

        End If
    End Sub

    Private Sub Panel3_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel3.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' The step is skipped when the first pane's width minus the drag offset would drop
            ' below zero; otherwise the offset from the press point is added to the second pane.
            If Dateifenster1.Width - (oldX - e.X) < 0 Then
            Else
                Dateifenster2.Width = Dateifenster2.Width + (oldX - e.X)
            End If
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Panel3_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel3.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim bWidth As Double
            Dim aWidth As Integer
            ' Saves the second pane's share of the combined width, so 400 of 600 + 400 is stored
            ' as 0.4. Dividing by a Double means a combined width of 0 gives a non-number rather
            ' than an error.
            aWidth = Dateifenster1.Width + Dateifenster2.Width
            bWidth = Dateifenster2.Width / CDbl(aWidth)
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", bWidth)
        End If
    End Sub
    ' Panel5 is the splitter of the stacked panes, as Panel3 is of the side-by-side ones.
    Private Sub Panel5_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel5.MouseDown
        On Error Resume Next
        hideMenus()
        If e.Button = Windows.Forms.MouseButtons.Left Then

            ' Panel5 uses vertical offsets in the same way Panel3 uses horizontal ones, through
            ' oldY.
            oldY = e.Y

        End If
    End Sub

    Private Sub Panel5_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel5.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

            If Dateifenster1.Height - (oldY - e.Y) < 0 Then
            Else
                Dateifenster2.Height = Dateifenster2.Height + (oldY - e.Y)
            End If
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    Private Sub Panel5_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Panel5.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim bHeight As Double
            Dim aHeight As Integer
            aHeight = Dateifenster1.Height + Dateifenster2.Height
            bHeight = Dateifenster2.Height / CDbl(aHeight)
            ' This uses the same setting key as the side-by-side splitter, so whichever splitter
            ' was released last decides the stored ratio for both layouts.
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", bHeight)
        End If
    End Sub
    Private Sub NavCDrv0_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv0.MouseDown
        On Error Resume Next
        ' Only the left mouse button navigates; other buttons leave the drop-down open.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        NavCDrv0cl()
    End Sub

    ''' <summary>
    ''' navContainerFenster picks the pane the drop-down was opened for. Setting Fenster makes that
    ''' pane the active one before its path is replaced with the Desktop folder. A backslash is
    ''' added when missing, matching the trailing-backslash form that Stammordner produces and that
    ''' Übergeordnet's backward scan skips. The drop-down is hidden after the reload.
    ''' </summary>
    Public Sub NavCDrv0cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = FileIO.SpecialDirectories.Desktop
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text + "\"
            End If
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = FileIO.SpecialDirectories.Desktop
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text + "\"
            End If

        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv1_Click(sender As Object, e As EventArgs) Handles NavCDrv1.Click
        On Error Resume Next
        ' When the drop-down was opened from the keyboard, navigation happens on Click. When it
        ' was opened with the mouse, MouseDown has already navigated, so the Click that follows a
        ' mouse press does nothing.
        If navOpenedByKey = 1 Then
            NavCDrv1cl()
        End If
        Exit Sub
    End Sub

    Private Sub NavCDrv1_MouseDown(sender As Object, e As MouseEventArgs) Handles NavCDrv1.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
            NavCDrv1cl()
        End If
    End Sub

    ''' <summary>
    ''' Works like NavCDrv0cl but goes to the Documents folder.
    ''' </summary>
    Public Sub NavCDrv1cl()
        On Error Resume Next
        If navContainerFenster = 2 Then
            Form2.Fenster.Text = "2"
            Form2.Location_b.Text = FileIO.SpecialDirectories.MyDocuments
            If Microsoft.VisualBasic.Right(Form2.Location_b.Text, 1) = "\" Then
            Else
                Form2.Location_b.Text = Form2.Location_b.Text + "\"
            End If
        Else
            Form2.Fenster.Text = "1"
            Form2.Location.Text = FileIO.SpecialDirectories.MyDocuments
            If Microsoft.VisualBasic.Right(Form2.Location.Text, 1) = "\" Then
            Else
                Form2.Location.Text = Form2.Location.Text + "\"
            End If
        End If
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    ''' <summary>
    ''' Runs once per start and removes from Form2.DateiOps every entry that does not end in one of
    ''' the listed image extensions, ignoring case. Four characters are compared, or five for
    ''' ".jpeg" and ".tiff".
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False
        Dim g0 As Integer = 0
10:
        For x = g0 To Form2.DateiOps.Items.Count - 1
            ' g is set back to 0 on every pass, because a Dim with an initializer inside a loop
            ' runs again each time.
            Dim g As Object = 0
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".bmp" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".dib" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".gif" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".jpg" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".jpe" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 5)) = ".jpeg" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".png" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".tif" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 5)) = ".tiff" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".wmf" Then
                g = 1
            End If
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items.Item(x).ToString, 4)) = ".rle" Then
                g = 1
            End If

            ' The For bound was fixed when the loop began and the later items move down after
            ' RemoveAt, so the loop restarts at the same index. Example: "a.jpg", "b.txt",
            ' "c.png": "b.txt" is removed at index 1, the loop restarts at 1 with two items left,
            ' keeps "c.png", and ends.
            If g = 0 Then
                Form2.DateiOps.Items.RemoveAt(x)
                g0 = x
                GoTo 10
            End If
        Next
    End Sub

    ''' <summary>
    ''' Opens the drive drop-down for the first pane and returns at once if it is already open for
    ''' that pane. It fills up to 26 entries, NavCDrv2 to NavCDrv27, in the order
    ''' My.Computer.FileSystem.Drives lists the drives, then places the drop-down under the
    ''' navigation bar. Focus then goes back to the list of the pane that was active before.
    ''' </summary>
    Public Sub showNavLeft()
        On Error Resume Next
        If NavContainer.Visible = True And navContainerFenster = 1 Then
            Exit Sub
        End If
        Dim lastViewFenster As String
        ' The active pane is saved before hideMenus runs, so focus can be given back to the same
        ' list at the end.
        lastViewFenster = Form2.Fenster.Text
        navContainerFenster = 1
        hideMenus()
        ' Every drive entry is hidden first, so entries left over from drives that have since gone
        ' stay hidden; only drives found now are shown again.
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

        For x = 0 To My.Computer.FileSystem.Drives.Count - 1
            Dim locName As String = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(x).ToString, 2)
            ' An entry reads like "C: [System]", or just "C:" when the label is empty. If reading
            ' the label fails, for example on a drive that is not ready, the error is skipped and
            ' the entry shows only the drive letter.
            If My.Computer.FileSystem.Drives.Item(x).VolumeLabel = "" Then
            Else
                locName = locName + " [" & My.Computer.FileSystem.Drives.Item(x).VolumeLabel & "]"
            End If

            If x = 0 Then
                NavCDrv2.Text = locName
                NavCDrv2.Visible = True
            End If
            If x = 1 Then
                NavCDrv3.Text = locName
                NavCDrv3.Visible = True
            End If
            If x = 2 Then
                NavCDrv4.Text = locName
                NavCDrv4.Visible = True
            End If
            If x = 3 Then
                NavCDrv5.Text = locName
                NavCDrv5.Visible = True
            End If
            If x = 4 Then
                NavCDrv6.Text = locName
                NavCDrv6.Visible = True
            End If
            If x = 5 Then
                NavCDrv7.Text = locName
                NavCDrv7.Visible = True
            End If
            If x = 6 Then
                NavCDrv8.Text = locName
                NavCDrv8.Visible = True
            End If
            If x = 7 Then
                NavCDrv9.Text = locName
                NavCDrv9.Visible = True
            End If
            If x = 8 Then
                NavCDrv10.Text = locName
                NavCDrv10.Visible = True
            End If
            If x = 9 Then
                NavCDrv11.Text = locName
                NavCDrv11.Visible = True
            End If
            If x = 10 Then
                NavCDrv12.Text = locName
                NavCDrv12.Visible = True
            End If
            If x = 11 Then
                NavCDrv13.Text = locName
                NavCDrv13.Visible = True
            End If
            If x = 12 Then
                NavCDrv14.Text = locName
                NavCDrv14.Visible = True
            End If
            If x = 13 Then
                NavCDrv15.Text = locName
                NavCDrv15.Visible = True
            End If
            If x = 14 Then
                NavCDrv16.Text = locName
                NavCDrv16.Visible = True
            End If
            If x = 15 Then
                NavCDrv17.Text = locName
                NavCDrv17.Visible = True
            End If
            If x = 16 Then
                NavCDrv18.Text = locName
                NavCDrv18.Visible = True
            End If
            If x = 17 Then
                NavCDrv19.Text = locName
                NavCDrv19.Visible = True
            End If
            If x = 18 Then
                NavCDrv20.Text = locName
                NavCDrv20.Visible = True
            End If
            If x = 19 Then
                NavCDrv21.Text = locName
                NavCDrv21.Visible = True
            End If
            If x = 20 Then
                NavCDrv22.Text = locName
                NavCDrv22.Visible = True
            End If
            If x = 21 Then
                NavCDrv23.Text = locName
                NavCDrv23.Visible = True
            End If
            If x = 22 Then
                NavCDrv24.Text = locName
                NavCDrv24.Visible = True
            End If
            If x = 23 Then
                NavCDrv25.Text = locName
                NavCDrv25.Visible = True
            End If
            If x = 24 Then
                NavCDrv26.Text = locName
                NavCDrv26.Visible = True
            End If
            If x = 25 Then
                NavCDrv27.Text = locName
                NavCDrv27.Visible = True
            End If
        Next
        ' The bookmarks column's width is added only when its menu item is checked, because the
        ' drop-down is then shifted right by that column.
        Dim lCont As Integer = 0
        If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
            lCont = leftContainer.Width
        End If
        NavContainer.Left = nav1F.Left + Dateifenster1.Padding.Left + lCont
        NavContainer.BringToFront()
        Dim nca As Integer = 0
        ' Mover_T's height is counted only when the window is not maximized.
        If isMaximized = 0 Then
            nca = Mover_T.Height
        End If

        ' The menu strip's height is counted only when the menu is set to show always and the
        ' window is not full screen. In full screen the next block replaces the whole top
        ' position, leaving out the header and Mover_T.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            NavContainer.Top = Header.Height + MenuStrip1.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + nca
        Else
            NavContainer.Top = Header.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + nca
        End If
        If GanzerBildschirmToolStripMenuItem.Checked = True Then
            NavContainer.Top = Nav.Height + Dateifenster1.Padding.Top + Panel14.Height
        End If

        ' The height runs down to the bottom of ToolStrip2, minus the spacer and its margins, plus
        ' the network notice panel.
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
        NavContainer.Visible = True
        If lastViewFenster = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
    End Sub
End Class
