' Handles keyboard input and startup for the photo browser window. KeyDown moves up one folder in
' Form4.Location on Backspace and tracks Shift and Control in shiftPressed and strgPressed, which
' KeyUp clears again. Letter keys are sent to toolbar click handlers, using an English or German
' key set chosen by Form4.lang, and Enter opens the selected image. Load reads stored settings and
' may end the application depending on the program drive and stored values. It then sets captions,
' scales icons, picks the start folder and restores the window geometry before starting the
' timers.
Imports System.IO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub Form3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any runtime error in this handler is skipped and execution continues with the next
        ' statement, so a failing shortcut handler fails silently.
        On Error Resume Next
        If e.KeyCode = Keys.Back Then
            ' The length test above 3 keeps a drive root such as "C:\" from being shortened. The
            ' scan starts one character before the end, so a trailing backslash is skipped. For
            ' "C:\Pics\2020\" (13 characters) it stops at r = 8 and cuts the path to "C:\Pics\",
            ' then reloads the listing.
            If Len(Form4.Location.Text) > 3 Then
                For r As Integer = Len(Form4.Location.Text) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(Form4.Location.Text, r), 1) = "\" Then
                        Form4.Location.Text = Strings.Left(Form4.Location.Text, r)
                        EinlesenLokal()
                        Exit For
                    End If
                Next
            End If
        ElseIf e.KeyCode = Keys.ShiftKey Then
            ' Stays 1 until Form3_KeyUp sees the Shift key released.
            shiftPressed = 1
        ElseIf e.KeyCode = Keys.ControlKey Then
            strgPressed = 1
        Else
            ' The LayoutMenu and MainMenu checks are separate Ifs, so when both menus are visible
            ' one key such as S or U can fire a handler from each block.
            If LayoutMenu.Visible = True Then
                ' For "1" (English), the letters match the ampersand mnemonics Load puts on these
                ' buttons: F for File Name Display, S for Status Bar and U for Use Thumbnail
                ' Cache.
                If Form4.lang.Text = "1" Then
                    If e.KeyCode = Keys.F Then
                        ToolStripButton34_Click(Me, e)

                    ElseIf e.KeyCode = Keys.S Then
                        ToolStripButton35_Click(Me, e)
                    ElseIf e.KeyCode = Keys.U Then
                        ToolStripButton36_Click(Me, e)
                    End If
                Else
                    If e.KeyCode = Keys.D Then
                        ToolStripButton34_Click(Me, e)

                    ElseIf e.KeyCode = Keys.S Then
                        ToolStripButton35_Click(Me, e)
                    ElseIf e.KeyCode = Keys.T Then
                        ToolStripButton36_Click(Me, e)
                    End If
                End If
            End If
            If MainMenu.Visible = True Then
                ' In the English set, each letter matches the underlined letter of the caption set
                ' in Load. For example, A comes from "Se&arch Photos..." and T from "Edit
                ' Descrip&tion...". The German set below uses different letters for most of the
                ' same handlers.
                If Form4.lang.Text = "1" Then
                    If e.KeyCode = Keys.S Then
                        ToolStripButton10_Click(Me, e)
                    ElseIf e.KeyCode = Keys.A Then
                        ToolStripButton5_Click(Me, e)
                    ElseIf e.KeyCode = Keys.I Then
                        ToolStripButton11_Click(Me, e)
                    ElseIf e.KeyCode = Keys.B Then
                        ToolStripButton12_Click(Me, e)
                    ElseIf e.KeyCode = Keys.Z Then
                        ToolStripButton15_Click(Me, e)
                    ElseIf e.KeyCode = Keys.P Then
                        ToolStripButton16_Click(Me, e)
                    ElseIf e.KeyCode = Keys.E Then
                        ToolStripButton4_Click(Me, e)
                    ElseIf e.KeyCode = Keys.D Then
                        ToolStripButton3_Click(Me, e)
                    ElseIf e.KeyCode = Keys.C Then
                        ToolStripButton1_Click(Me, e)
                    ElseIf e.KeyCode = Keys.M Then
                        ToolStripButton2_Click(Me, e)
                    ElseIf e.KeyCode = Keys.N Then
                        ToolStripButton13_Click(Me, e)
                    ElseIf e.KeyCode = Keys.R Then
                        ToolStripButton9_Click(Me, e)
                    ElseIf e.KeyCode = Keys.X Then
                        ToolStripButton14_Click(Me, e)
                    ElseIf e.KeyCode = Keys.U Then
                        ToolStripButton36_Click(Me, e)
                    ElseIf e.KeyCode = Keys.K Then
                        ToolStripButton17_Click(Me, e)
                    ElseIf e.KeyCode = Keys.T Then
                        ToolStripButton18_Click(Me, e)
                    End If
                Else
                    If e.KeyCode = Keys.D Then
                        ToolStripButton10_Click(Me, e)
                    ElseIf e.KeyCode = Keys.S Then
                        ToolStripButton5_Click(Me, e)
                    ElseIf e.KeyCode = Keys.I Then
                        ToolStripButton11_Click(Me, e)
                    ElseIf e.KeyCode = Keys.P Then
                        ToolStripButton12_Click(Me, e)
                    ElseIf e.KeyCode = Keys.Z Then
                        ToolStripButton15_Click(Me, e)
                    ElseIf e.KeyCode = Keys.R Then
                        ToolStripButton16_Click(Me, e)
                    ElseIf e.KeyCode = Keys.B Then
                        ToolStripButton4_Click(Me, e)
                    ElseIf e.KeyCode = Keys.L Then
                        ToolStripButton3_Click(Me, e)
                    ElseIf e.KeyCode = Keys.K Then
                        ToolStripButton1_Click(Me, e)
                    ElseIf e.KeyCode = Keys.V Then
                        ToolStripButton2_Click(Me, e)
                    ElseIf e.KeyCode = Keys.U Then
                        ToolStripButton13_Click(Me, e)
                    ElseIf e.KeyCode = Keys.N Then
                        ToolStripButton9_Click(Me, e)
                    ElseIf e.KeyCode = Keys.X Then
                        ToolStripButton14_Click(Me, e)
                    ElseIf e.KeyCode = Keys.T Then
                        ToolStripButton36_Click(Me, e)
                    ElseIf e.KeyCode = Keys.H Then
                        ToolStripButton17_Click(Me, e)
                    ElseIf e.KeyCode = Keys.E Then
                        ToolStripButton18_Click(Me, e)
                    End If
                End If
            End If
            ' Enter sets viaF3 to 1 and then passes ImageSelected to DoubleClick.
            If e.KeyCode = Keys.Enter Then
                viaF3 = 1
                DoubleClick(ImageSelected)
            End If

            ' Focus moves to Button1 after every key that reaches this branch, including keys with
            ' no mapping.
            Button1.Focus()
        End If
    End Sub

    Public Sub AlleAuswählen()
        On Error Resume Next
        ' The collection list is cleared first so it ends up as an exact copy of Dateien. If
        ' Dateien is empty, the loop does not run and nothing is selected.
        Form4.Sammelkorb.Items.Clear()
        For r As Integer = 0 To Form4.Dateien.Items.Count - 1
            Form4.Sammelkorb.Items.Add(Form4.Dateien.Items(r).ToString)
        Next
        SelectImages()
    End Sub

    Private Sub Form3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        On Error Resume Next
        ' This resets the modifier flags that KeyDown set, so shiftPressed and strgPressed reflect
        ' whether the key is still held.
        If e.KeyCode = Keys.ShiftKey Then
            shiftPressed = 0
        ElseIf e.KeyCode = Keys.ControlKey Then
            strgPressed = 0
        Else

        End If
    End Sub

    Private Sub Form3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' A stored Quit_all value of 1 ends the application before any other setting is read.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit()
            Exit Sub
        End If
        Dim SW, SH As Integer
        Dim Instl As Integer = 0
        Dim driv As System.IO.DriveInfo
        ' Compares the first two characters of each drive name, such as "C:", with the program
        ' folder. Instl becomes 1 only when the program's drive is not a fixed drive.
        For Each driv In System.IO.DriveInfo.GetDrives
            If LCase(Strings.Left(driv.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then

                If driv.DriveType = IO.DriveType.Fixed Then

                Else
                    Instl = 1

                End If
            End If

        Next
        If Instl = 1 Then
            Dim LiNr As String
            ' Reads the first line of OCx64.inf from the program folder and compares it with a
            ' fixed string; any mismatch exits. Under On Error Resume Next, a missing file leaves
            ' LiNr empty, so that case also exits.
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Input)
            LiNr = LineInput(19)
            FileClose(19)
            If LiNr = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then

            Else
                Application.Exit()
                End
                Exit Sub
            End If
        Else
            ' On a fixed drive, the Day check runs only while Boot/$$$ equals its own default
            ' text. A Day value above 21 then ends the application.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                    Application.Exit()
                    End
                    Exit Sub
                End If
            Else

            End If
        End If
10:
        ' Only the stored value "EN" switches to English. Otherwise Form4.lang keeps whatever it
        ' already holds.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then
            Form4.lang.Text = "1"
        End If

        If Form4.lang.Text = "1" Then


            ' Each ampersand marks the mnemonic letter, and the KeyDown English shortcut table
            ' relies on these letters.
            ToolStripButton10.Text = "&Slide Show..."
            ToolStripButton5.Text = "Se&arch Photos..."
            ToolStripButton11.Text = "&Import Photos..."
            ToolStripButton12.Text = "&Batch Conversion..."
            ToolStripButton15.Text = "Pack in &ZIP Archive..."
            ToolStripButton16.Text = "&Print..."
            ToolStripButton4.Text = "&Edit"
            ToolStripButton3.Text = "&Delete..."
            ToolStripButton1.Text = "&Copy..."
            ToolStripButton2.Text = "&Move..."
            ToolStripButton13.Text = "Re&name..."
            ToolStripButton9.Text = "&Refresh"
            ToolStripButton14.Text = "Show E&xif Data"
            ToolStripButton8.Text = "Select &Folder"
            ToolStripButton7.Text = "&Options"
            ToolStripButton34.Text = "&File Name Display"
            ToolStripButton35.Text = "&Status Bar"
            ToolStripButton36.Text = "&Use Thumbnail Cache"
            ToolStripButton17.Text = "As Des&ktop Wallpaper"
            ToolStripButton18.Text = "Edit Descrip&tion..."
            OrdnerlöschenToolStripMenuItem.Text = "&Delete this Folder..."
        End If

        ' This runs on first start only. It stores the short date text and a checksum: 17 plus the
        ' character codes of that text, times 31. For the two-character text "ab" (97, 98), this
        ' gives (17 + 97 + 98) × 31 = 6572. It also resets PerfTotal to 0.
        If GetSetting("Operation Center x64 Platform", "Boot", "1st_Init", 0) = 0 Then
            SaveSetting("Operation Center x64 Platform", "Boot", "1st_Init", 1)

            Dim lictoday As Date
            Dim lic0 As String
            Dim licnumber, licnumbersum As Integer
            lictoday = Today
            lic0 = lictoday.ToShortDateString()
            licnumber = 17
            SaveSetting("Operation Center x64 Platform", "Boot", "lic0", lic0)
            For licnumbersum = 1 To Len(lic0)
                ' Right(Left(s, n), 1) extracts the character at 1-based position n.
                licnumber = licnumber + Asc(Strings.Right(Strings.Left(lic0, licnumbersum), 1))
            Next
            licnumber = licnumber * 31
            SaveSetting("Operation Center x64 Platform", "Boot", "lic1", licnumber)
            SaveSetting("Operation Center x64 Platform", "Settings", "PerfTotal", 0)
        End If

        Cursor = Cursors.WaitCursor
        'Lade einstellungen
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", 1) = 0 Then
            ToolStripButton34.Checked = 0
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusbar", 1) = 0 Then
            Statusbar.Visible = 0
            Line2.Visible = 0
            ToolStripButton35.Checked = 0
        End If
        ' No_TnCache is inverted: 0 (or missing) means the cache is in use, shown as a checked
        ' button.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 0 Then
            ToolStripButton36.Checked = 1
        Else
            ToolStripButton36.Checked = 0
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            moveResize = 1
        Else
            moveResize = 0
        End If
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        ImageSizePlus = GetSetting("Operation Center x64 Platform", "Settings", "Sym_Size", 2)

        ' The side of the square p_copy box is (screen width + height − NavMenu width) / 32. With
        ' a 1920×1080 screen and a 200-wide NavMenu, this is 2800 / 32 = 87.5, which becomes 88
        ' when stored as an integer size.
        Form4.p_copy.Width = ((My.Computer.Screen.Bounds.Width + My.Computer.Screen.Bounds.Height) - NavMenu.Width) / 32
        Form4.p_copy.Height = ((My.Computer.Screen.Bounds.Width + My.Computer.Screen.Bounds.Height) - NavMenu.Width) / 32

        Line1.Height = 1
        Line2.Height = 1
        ' Only Tn_HiRes = 1 changes thumbnailSize. Otherwise it keeps its existing value.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tn_HiRes", 0) = 1 Then
            thumbnailSize = 1200


        End If
        Dim tempDir As String
        tempDir = FileIO.SpecialDirectories.Temp

        ' Adds a trailing backslash if one is missing, so later concatenations form valid paths.
        If Strings.Right(tempDir, 1) = "\" Then
        Else
            tempDir = tempDir + "\"
        End If

        Dim infoDir As String = My.Application.Info.DirectoryPath
        If Strings.Right(infoDir, 1) = "\" Then
        Else
            infoDir = infoDir & "\"
        End If

        Dim pfadnutzer As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        Form4.Thumbnails.Text = pfadnutzer + "Thumbnails\"

        Dim pfaddocs As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Strings.Right(pfaddocs, 1) = "\" Then
        Else
            pfaddocs = pfaddocs + "\"
        End If
        ' MkDir errors are skipped under On Error Resume Next, so an already existing folder does
        ' not stop loading.
        MkDir(Form4.Thumbnails.Text)
        MkDir(pfaddocs + "Operation Center x64 Platform\App\x64\Example Images\")
        ' A 100×100 measuring control is treated as standard scaling, so the icons just scale to
        ' fit. At other sizes, each icon is rebuilt at 53% of the toolbar height and keeps its
        ' aspect ratio. For example, a 32×32 icon on a 40-pixel toolbar becomes Fix(21.2) = 21
        ' pixels square.
        If Form4.dpiMeasure.Width = (100) And Form4.dpiMeasure.Height = (100) Then

            ToolStripButton7.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton8.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton19.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton32.ImageScaling = ToolStripItemImageScaling.SizeToFit
        Else
            Dim toolbarHeight As Integer = ToolStrip4.Height
            Dim scalefactor
            scalefactor = (ToolStripButton7.Image.Width / ToolStripButton7.Image.Height)
            ToolStripButton7.Image = New Bitmap(ToolStripButton7.Image, Fix(toolbarHeight * 0.53 * scalefactor), Fix(toolbarHeight * 0.53))

            scalefactor = (ToolStripButton8.Image.Width / ToolStripButton8.Image.Height)
            ToolStripButton8.Image = New Bitmap(ToolStripButton8.Image, Fix(toolbarHeight * 0.53 * scalefactor), Fix(toolbarHeight * 0.53))

            scalefactor = (ToolStripButton19.Image.Width / ToolStripButton19.Image.Height)
            ToolStripButton19.Image = New Bitmap(ToolStripButton19.Image, Fix(toolbarHeight * 0.53 * scalefactor), Fix(toolbarHeight * 0.53))

            scalefactor = (ToolStripButton32.Image.Width / ToolStripButton32.Image.Height)
            ToolStripButton32.Image = New Bitmap(ToolStripButton32.Image, Fix(toolbarHeight * 0.53 * scalefactor), Fix(toolbarHeight * 0.53))

        End If

        ' A command-line argument takes priority over the saved Photo_Dir. If the chosen folder
        ' does not exist, the example image folder is used instead.
        If Command() = "" Then
            Form4.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Dir", pfaddocs + "Operation Center x64 Platform\App\x64\Example Images\")
        Else
            Form4.Location.Text = Command()
        End If

        If Directory.Exists(Form4.Location.Text) = False Then
            Form4.Location.Text = pfaddocs + "Operation Center x64 Platform\App\x64\Example Images\"
        End If

        SetImageSize()
        ' The timer handler is called directly once so its work runs immediately, and DoEvents
        ' then lets pending window messages be processed.
        Timer1_Tick(Me, e)


        My.Application.DoEvents()

        VScrollBar1.Width = Form4.DPIScrollbarMeasure.Width

        ' SW and SH are the right and bottom edges of the working area. The defaults leave a
        ' margin of 0.5% of these on each side. For a 1920×1040 area at the origin, the default
        ' width is 1920 − 19.2 ≈ 1901.
        SW = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
        SH = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", My.Computer.Screen.WorkingArea.Left + (SW * 0.005))
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", My.Computer.Screen.WorkingArea.Top + (SH * 0.005))
        Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", My.Computer.Screen.WorkingArea.Width - (SW * 0.01))
        Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", My.Computer.Screen.WorkingArea.Height - (SH * 0.01))

        ' Only the value 1 sets myWindowState here; otherwise it keeps its current value.
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_state", 0) = 1 Then
            myWindowState = 1
        End If
        If Form4.lang.Text = "1" Then
            Me.Text = Form4.Location.Text + " – Show Photos"
        Else
            Me.Text = Form4.Location.Text + " – Fotoverwaltung"
        End If

        ' The German branch sets no ToolStripButton tooltip texts, so those buttons keep their
        ' designer text.
        If Form4.lang.Text = "1" Then
            toolTip0.SetToolTip(Me.PictureBox8, "Change to Folder")
            toolTip0.SetToolTip(Me.optionFilter, "Display Filter")
            ToolStripButton8.ToolTipText = "Select Folder"
            ToolStripButton7.ToolTipText = "Options"
            ToolStripButton32.ToolTipText = "Tree View"

        Else
            toolTip0.SetToolTip(Me.PictureBox8, "Zu Ordner wechseln")
            toolTip0.SetToolTip(Me.optionFilter, "Anzeigefilter")
        End If
        toolTip1.IsBalloon = True

        ' The design is loaded and the timers are started last, after all settings, paths and the
        ' window geometry are in place.
        loadDesign()
        Timer3.Enabled = True
        Timer6.Enabled = True
        Timer7.Enabled = True
    End Sub

End Class
