' Form1's bookmark menu, pane headers, drive buttons and header clock. Files are opened or viewed
' in helper programs or in Form47. The active pane is shared through Form2.Fenster.Text ("1" or
' "2"), with each pane's folder in Form2.Location or Form2.Location_b. Bookmarks are counted as
' the *.Bookmark files in Form2.WorkDir. Handlers that change the pane or its folder set Form2
' first and then call EinlesenLokal, so those values must be in place before the reload. Timer8
' polls registry flags and the drive list and refreshes the header text on every tick.
Imports System.Security.Permissions

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the single selected file of the active pane for editing. Empty names, "..", multiple
    ''' selections and folders are skipped. Which program opens it depends on the Internal_Editor
    ''' setting and on whether the name ends in a picture extension.
    ''' </summary>
    Public Sub Bearbeiten()
        On Error Resume Next

        Dim passOn As Integer = 0

        ' Pane 2 is handled with ListView2 and Location_b; the Else branch repeats the same steps
        ' for pane 1 with ListView1 and Location.
        If Form2.Fenster.Text = "2" Then

            If ListView2.SelectedItems(0).Text = "" Then
                Exit Sub
            End If

            If ListView2.SelectedItems.Count > 1 Then
                Exit Sub
            End If

            If ListView2.SelectedItems(0).Text = ".." Then
                Exit Sub
            End If

            ' The folder path is expected to end in a backslash, so appending the item text gives
            ' the full path, e.g. "C:\Data\" & "a.png" gives "C:\Data\a.png".
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then
                Exit Sub
            End If

            ' Each test lowercases the last 4 or 5 characters, so "Photo.JPEG" matches ".jpeg"
            ' through Right(...,5). Unlike Betrachten, ".ico" is not in this list.
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".bmp" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".dib" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".gif" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".jpg" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".jpe" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 5)) = ".jpeg" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".png" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".tif" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 5)) = ".tiff" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".wmf" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView2.SelectedItems(0).Text, 4)) = ".rle" Then passOn = 1

            Me.Cursor = Cursors.WaitCursor

            ' The setting defaults to 1, so the bundled programs are used unless it has been
            ' stored as something else; any other value hands the quoted path to explorer.exe.
            If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then

                If passOn = 1 Then
                    ' Picture files go to OCx64Ext.exe with the /peditor switch followed by the
                    ' path; all other files go to OCEdit.exe.
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /peditor" & Form2.Location_b.Text & ListView2.SelectedItems(0).Text, AppWinStyle.NormalFocus)
                Else
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & Form2.Location_b.Text & ListView2.SelectedItems(0).Text, AppWinStyle.NormalFocus)
                End If
            Else
                Shell("explorer.exe " & Chr(34) & Form2.Location_b.Text & ListView2.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
            End If

            Me.Cursor = Cursors.Arrow

        Else
            If ListView1.SelectedItems(0).Text = "" Then
                Exit Sub
            End If

            If ListView1.SelectedItems.Count > 1 Then
                Exit Sub
            End If

            If ListView1.SelectedItems(0).Text = ".." Then
                Exit Sub
            End If

            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then
                Exit Sub
            End If

            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then passOn = 1
            If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then passOn = 1

            Me.Cursor = Cursors.WaitCursor

            If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
                If passOn = 1 Then
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /peditor" & Form2.Location.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
                Else
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & Form2.Location.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
                End If
            Else
                Shell("explorer.exe " & Chr(34) & Form2.Location.Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
            End If

            Me.Cursor = Cursors.Arrow
        End If


    End Sub

    ''' <summary>
    ''' Views a file as the USB wizard (Form32) does: pictures in Form47, all other files in OCEdit.exe
    ''' with "/v". An empty name views the file shown in the preview.
    ''' </summary>
    Public Sub Betrachten(ByVal dn As String)
        On Error Resume Next
        ' An empty argument falls back to lastQuickviewDn, the file last shown in the preview; a
        ' path that does not exist ends the call.
        If dn = "" Then dn = lastQuickviewDn
        If My.Computer.FileSystem.FileExists(dn) = False Then Exit Sub

        Dim imageType As Integer = 2
        ' Each extension is compared over its own length, so ".jpeg" checks the last five
        ' characters and ".jpg" the last four; any match makes imageType 1.
        For Each ext As String In New String() {".bmp", ".dib", ".gif", ".jpg", ".jpe", ".jpeg", ".png", ".tif", ".tiff", ".wmf", ".rle", ".ico"}
            If LCase(Microsoft.VisualBasic.Right(dn, Len(ext))) = ext Then imageType = 1
        Next

        If imageType = 2 Then
            ' Non-pictures start OCEdit.exe without waiting for it to exit (Wait False, timeout
            ' -1).
            Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & dn & "/v", AppWinStyle.NormalFocus, False, -1)
        Else
            Dim Str2 = "Betrachten"
            If Form2.lang.Text = "1" Then
                Str2 = "View"
            End If
            ' The whole file is copied into a MemoryStream before decoding. Image.FromStream needs
            ' its stream for the life of the image, so the file handle can be closed on the next
            ' lines without breaking the picture.
            Dim fs As New IO.FileStream(dn, IO.FileMode.Open, IO.FileAccess.Read)
            Form47.PictureBox1.Image = System.Drawing.Image.FromStream(New IO.MemoryStream(New IO.BinaryReader(fs).ReadBytes(CInt(fs.Length))))
            fs.Close()
            Form47.initForm()
            ' Dir with the read-only, hidden and system attributes returns just the file name,
            ' also for such files, which is used in the title before the language-dependent word.
            Form47.Text = Dir(dn, vbReadOnly Or vbHidden Or vbSystem) & " - " & Str2
            Form47.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Copies pane 1's current folder; the handler further down copies pane 2's.
    ''' </summary>
    Private Sub PfadInZwischenablageKopierenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        Clipboard.SetText(Form2.Location.Text)

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Double-clicking a pane header makes that pane active before ToolStripButton25's handler
    ''' runs, so that handler works on this pane, then returns focus to its list.
    ''' </summary>
    Private Sub HeaderTitle1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeaderTitle1.DoubleClick
        On Error Resume Next

        Form2.Fenster.Text = "1"
        ToolStripButton25_Click(Me, e)
        ListView1.Focus()
    End Sub

    Private Sub HeaderTitle1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle1.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            ' Turning Timer28 off and on again restarts its countdown from zero on each left
            ' press.
            Timer28.Enabled = False
            Timer28.Enabled = True
            ListView1.Focus()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Same as the pane 1 header, but marks pane 2 active and focuses ListView2.
    ''' </summary>
    Private Sub HeaderTitle2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles HeaderTitle2.DoubleClick
        On Error Resume Next

        Form2.Fenster.Text = "2"
        ToolStripButton25_Click(Me, e)
        ListView2.Focus()
    End Sub

    Private Sub HeaderTitle2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles HeaderTitle2.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            Timer28.Enabled = False
            Timer28.Enabled = True
            ListView2.Focus()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub PfadInZwischenablageKopierenToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem1.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        Clipboard.SetText(Form2.Location_b.Text)

        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' While the toolbar text box has focus, Enter triggers Button1; LostFocus clears AcceptButton
    ''' again so Enter returns to normal elsewhere.
    ''' </summary>
    Private Sub ToolStripTextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.GotFocus
        On Error Resume Next

        Me.AcceptButton = Button1
        ToolStripTextBox1.SelectAll()
    End Sub

    Private Sub ToolStripTextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyDown
        On Error Resume Next

        ' MenuStrip1 is disabled while Ctrl is down, and the KeyUp handler enables it on any key
        ' release. Every key is also passed to hotkey.
        If e.KeyCode = Keys.ControlKey Then MenuStrip1.Enabled = False
        hotkey(e.KeyCode)
    End Sub

    Private Sub ToolStripTextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStripTextBox1.KeyUp
        On Error Resume Next

        MenuStrip1.Enabled = True
        ' Key releases in the text box are forwarded to ListView1's KeyUp handler, so they get the
        ' same release handling as the list.
        ListView1_KeyUp(Me, e)
    End Sub

    Private Sub ToolStripTextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.LostFocus
        On Error Resume Next

        MenuStrip1.Enabled = True
        Me.AcceptButton = Nothing
    End Sub

    Private Sub Label15_MouseDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1C.MouseDown
        On Error Resume Next

        ' Only the left button continues; the empty Then branch makes every other button leave.
        If e.Button = MouseButtons.Left Then Else Exit Sub

        hideMenus()
        Me.Refresh()

        Form2.Fenster.Text = "1"

        ' The first two characters of the button text are the drive letter and colon, e.g. "C:
        ' [System]" becomes "C:\". Fenster is set to "1" before EinlesenLokal reloads.
        Form2.Location.Text = Microsoft.VisualBasic.Left(nav1C.Text, 2) & "\"
        EinlesenLokal()
    End Sub

    Private Sub Label18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2C.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then Else Exit Sub

        hideMenus()
        Me.Refresh()

        Form2.Fenster.Text = "2"

        ' Same as the pane 1 drive button, but fills Location_b after marking pane 2 active.
        Form2.Location_b.Text = Microsoft.VisualBasic.Left(nav2C.Text, 2) & "\"
        EinlesenLokal()
    End Sub

    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        On Error Resume Next

        ' A Quit_all flag in the Temporary registry section ends the application on the next tick;
        ' the remaining checks are skipped.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If

        Dim LaufwerkePLUS As String = ""

        Dim iLW As Integer
        Dim sTemp As String

        ' Builds a signature of all drives as letter and colon plus " [label]" when a label
        ' exists, e.g. "C: [System]D:". Any drive added, removed or relabelled changes the text
        ' and triggers EinlesenLaufwerke.
        For iLW = 0 To My.Computer.FileSystem.Drives.Count - 1
            sTemp = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(iLW).ToString, 2)
            If My.Computer.FileSystem.Drives.Item(iLW).VolumeLabel = "" Then Else sTemp = sTemp & " [" & My.Computer.FileSystem.Drives.Item(iLW).VolumeLabel & "]"
            LaufwerkePLUS = LaufwerkePLUS & sTemp
        Next iLW

        If LaufwerkePLUS = laufwerksListe Then
        Else
            EinlesenLaufwerke()
        End If

        updateHeaderInfos()

        ' The OC_on_Top flag is deleted before the window is restored and activated, so one
        ' request brings the window forward only once.
        If GetSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top", 0) = 1 Then
            DeleteSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top")

            If Me.WindowState = FormWindowState.Minimized Then Me.WindowState = FormWindowState.Normal
            Me.Activate()
        End If

    End Sub

    ''' <summary>
    ''' Shows the battery level and, if showYear is 1, the current year in Jahreszahl.
    ''' </summary>
    Public Sub updateHeaderInfos()
        On Error Resume Next

        Dim passOn As String = ""

        ' BatteryLifePercent is a fraction from 0 to 1; Fix truncates after scaling, e.g. 0.456
        ' gives 45.6 and then "45%".
        passOn = Fix(SystemInformation.PowerStatus.BatteryLifePercent * 100.0F) & "%"

        ' On mains power or an unknown line status the battery part is dropped, leaving only the
        ' year or nothing.
        If SystemInformation.PowerStatus.PowerLineStatus = System.Windows.Forms.PowerLineStatus.Online Then passOn = ""
        If SystemInformation.PowerStatus.PowerLineStatus = System.Windows.Forms.PowerLineStatus.Unknown Then passOn = ""

        If showYear = 1 Then
            If passOn = "" Then Else passOn = passOn & " "

            passOn = passOn & Now.Year.ToString
        End If

        ' Returning when the text is unchanged skips the repositioning on timer ticks where
        ' nothing changed.
        If passOn = Jahreszahl.Text Then Exit Sub
        Jahreszahl.Text = passOn

        ' The label's right edge is placed at 70% of PictureBox4's width. For example, with
        ' windowPanel0.Left 10, PictureBox4.Left 100 and width 200, the right edge is at 250 and
        ' Left becomes 250 minus the label width.
        Jahreszahl.Left = windowPanel0.Left + PictureBox4.Left + Fix(PictureBox4.Width * 0.7) - Jahreszahl.Width
    End Sub

    Private Sub ToolStripButton21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton21.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then Else Exit Sub

        showFavMenu()
    End Sub

    ''' <summary>
    ''' Toggles the bookmark drop-down. If it is visible it is hidden and focus returns to the
    ''' active pane. Otherwise it is placed under ToolStripButton21, sized by the number of bookmark
    ''' files and shown. leaveQuickview is 1 while this runs and is reset on both exits.
    ''' </summary>
    Public Sub showFavMenu()
        On Error Resume Next

        leaveQuickview = 1

        If FavMenu.Visible Then
            Dim curWnd As String = Form2.Fenster.Text
            FavMenu.Visible = False
            If curWnd = "2" Then ListView2.Focus() Else ListView1.Focus()
            leaveQuickview = 0
            Exit Sub
        End If

        Dim curWindow As String = Form2.Fenster.Text
        ' hideMenus can change Fenster, so the active pane is saved first and written back
        ' afterwards.
        hideMenus()
        Form2.Fenster.Text = curWindow

        If GanzerBildschirmToolStripMenuItem.Checked Then
            ' The widths and margins of the toolbar items up to and including ToolStripButton21
            ' give that button's right edge. Subtracting FavMenu.Width right-aligns the menu under
            ' it; outside full screen, Mover_L's width is added because the toolbar starts after
            ' it.
            FavMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width + ToolStripButton21.Margin.Right - FavMenu.Width
        Else
            FavMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width + ToolStripButton21.Margin.Right + Mover_L.Width - FavMenu.Width
        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And Not GanzerBildschirmToolStripMenuItem.Checked Then
            ' The menu's top is moved up by half the height difference between Nav and its
            ' buttons, so it starts at the buttons' lower edge. For example, Nav 40 and button 30
            ' give 35 below Nav's top. MenuStrip1's height counts only when the menu is always
            ' shown outside full screen.
            FavMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        Else
            FavMenu.Top = Header.Height + Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        End If
        ' In full screen the header and menu bar are left out, so the position is measured from
        ' Nav alone.
        If GanzerBildschirmToolStripMenuItem.Checked Then FavMenu.Top = Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)

        Dim cntA As Integer = 0
        ' Dir with a pattern starts the search and each Dir() without arguments returns the next
        ' match until "", counting the bookmark files.
        Dim passO As String = Dir(Form2.WorkDir.Text & "*.Bookmark")
        While Not passO = ""
            cntA = cntA + 1
            passO = Dir()
        End While
        EinlesenFavoriten()

        If cntA > 0 Then
            ' With at least one bookmark the menu takes ToolStrip12's height, minus the spacer.
            ' EinlesenFavoriten is called just before this, so that height is read after the list
            ' is reloaded.
            FavMenu.Height = ToolStrip12.Height - favSpacer.Height - favSpacer.Margin.Top - favSpacer.Margin.Bottom
        Else
            ' With no bookmarks only the add and manage buttons, with their margins, are left
            ' visible.
            FavMenu.Height = LesezeichenHinzufügenToolStripButton.Height + LesezeichenVerwaltenToolStripButton.Height + LesezeichenHinzufügenToolStripButton.Margin.Top + LesezeichenHinzufügenToolStripButton.Margin.Bottom * 3 + LesezeichenVerwaltenToolStripButton.Margin.Top
        End If

        FavMenu.Visible = True
        If curWindow = "2" Then ListView2.Focus() Else ListView1.Focus()
        ' The pane gets focus first, then ToolStrip12, so the menu takes keyboard focus.
        ToolStrip12.Focus()

        leaveQuickview = 0

    End Sub

    ''' <summary>
    ''' Hides the bookmark menu, checks the 35-bookmark limit, fills Form26.TextBox2 with a
    ''' suggested name and opens Form26 as a dialog.
    ''' </summary>
    Private Sub LesezeichenHinzufügenToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LesezeichenHinzufügenToolStripButton.Click
        On Error Resume Next

        Dim curWindow As String = Form2.Fenster.Text

        FavMenu.Visible = False
        Form2.Fenster.Text = curWindow
        If curWindow = "2" Then ListView2.Focus() Else ListView1.Focus()

        Dim currentDirectory As String

        Dim cntA As Integer = 0
        Dim passO As String = Dir(Form2.WorkDir.Text & "*.Bookmark")
        While Not passO = ""
            cntA = cntA + 1
            passO = Dir()
        End While


        ' The limit counts *.Bookmark files in WorkDir with the same Dir loop as showFavMenu; at
        ' 35 or more a message in the current language is shown and nothing is added.
        If cntA >= 35 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The maximum number of bookmarks has been reached. Delete another bookmark to add a new one.", MsgBoxStyle.Information, "Add Bookmark")
            Else
                MsgBox("Die maximale Anzahl an Lesezeichen ist erreicht. Löschen Sie ein bestehendes Lesezeichen, um ein neues hinzufügen zu können.", MsgBoxStyle.Information, "Lesezeichen hinzufügen")
            End If

            Exit Sub
        End If

        If Form2.Fenster.Text = "2" Then

            If ListView2.Items.Count > 0 Then
                ' A selected item's name longer than 39 characters is cut to 39 and "..." is
                ' appended.
                If Len(ListView2.SelectedItems(0).Text) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(ListView2.SelectedItems(0).Text, 39) & "..."
                Else
                    Form26.TextBox2.Text = ListView2.SelectedItems(0).Text
                End If
            End If

            ' With nothing selected, the suggestion is the last folder name of the pane's path;
            ' this overwrites anything set above.
            If ListView2.SelectedItems.Count = 0 Then
                ' The scan starts at Len-1 to skip the trailing backslash and walks back to the
                ' one before it. For "C:\Data\Projects\" (17 characters) it stops at i=8 and takes
                ' the remaining 9 characters "Projects\" without their last, giving "Projects". A
                ' drive root like "C:\" has no earlier backslash, so the suggestion stays empty.
                For i As Integer = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location_b.Text, i), 1) = "\" Then
                        currentDirectory = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - i), Len(Microsoft.VisualBasic.Right(Form2.Location_b.Text, Len(Form2.Location_b.Text) - i)) - 1)
                        Form26.TextBox2.Text = currentDirectory
                        Exit For
                    End If
                Next i

                If Len(currentDirectory) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(currentDirectory, 39) & "..."
                Else
                    Form26.TextBox2.Text = currentDirectory
                End If
            End If

        Else

            ' Pane 1 version of the same naming rules, using ListView1 and Location.
            If ListView1.Items.Count > 0 Then
                If Len(ListView1.SelectedItems(0).Text) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).Text, 39) & "..."
                Else
                    Form26.TextBox2.Text = ListView1.SelectedItems(0).Text
                End If
            End If

            If ListView1.SelectedItems.Count = 0 Then
                For i As Integer = Len(Form2.Location.Text) - 1 To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location.Text, i), 1) = "\" Then
                        currentDirectory = Microsoft.VisualBasic.Left(Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - i), Len(Microsoft.VisualBasic.Right(Form2.Location.Text, Len(Form2.Location.Text) - i)) - 1)
                        Form26.TextBox2.Text = currentDirectory
                        Exit For
                    End If
                Next i

                If Len(currentDirectory) > 39 Then
                    Form26.TextBox2.Text = Microsoft.VisualBasic.Left(currentDirectory, 39) & "..."
                Else
                    Form26.TextBox2.Text = currentDirectory
                End If
            End If
        End If

        ' initForm runs before ShowDialog, so Form26 is prepared with the suggested name already
        ' in TextBox2.
        Form26.initForm()
        Form26.ShowDialog()

    End Sub

    ''' <summary>
    ''' The bookmarks are the *.Bookmark files in WorkDir; the active pane opens that folder, where
    ''' they are renamed or deleted like any file.
    ''' </summary>
    Private Sub LesezeichenVerwaltenToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LesezeichenVerwaltenToolStripButton.Click
        On Error Resume Next
        ' The active pane is read before the menu is hidden and written back afterwards, so that
        ' pane is the one switched to WorkDir.
        Dim curWindow As String = Form2.Fenster.Text
        FavMenu.Visible = False
        Form2.Fenster.Text = curWindow
        If curWindow = "2" Then
            Form2.Location_b.Text = Form2.WorkDir.Text
            ListView2.Focus()
        Else
            Form2.Location.Text = Form2.WorkDir.Text
            ListView1.Focus()
        End If
        EinlesenLokal()
    End Sub

End Class
