' Restores the main window's state when it loads, from the per-user settings that GetSetting and
' SaveSetting keep under the "Operation Center x64 Platform" application name. Stored flags are
' replayed by calling the same menu click handlers the user would click, and a few derived values
' (program folder, work folder, DPI-scaled column widths) are written back. Several text fields on
' Form2 (language flag, start paths, home and Windows folders) are filled here as shared state.
' Window bounds are set before the full-screen and layout handlers run, and English captions are
' applied before tbCopy copies Label3. startUpCompleted and then startUpFullyCompleted mark two
' phases before the timers are started.
Imports System.Text
Imports System.IO
Imports System
Imports System.Threading

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Covers the whole handler: any statement that raises an error is skipped and loading goes
        ' on with the next one, so a missing setting, an absent column or a failed conversion
        ' never stops the form from appearing.
        On Error Resume Next

        ' The two defaults differ ("-" against empty), so when neither key exists the values never
        ' match and updateSelftestValues runs; it is skipped only when Update and Last_Update hold
        ' the same stored text.
        If GetSetting("Operation Center x64 Platform", "Boot", "Update", "-") = GetSetting("Operation Center x64 Platform", "Boot", "Last_Update", "") Then

        Else

            updateSelftestValues()

        End If


        ' Clears leftover one-shot flags from an earlier session; if a key is absent,
        ' DeleteSetting raises an error, which On Error Resume Next skips.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Quit_all")
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst")


        ' Both paths are stored with a trailing backslash so that readers can append file or
        ' folder names directly.
        SaveSetting("Operation Center x64 Platform", "Boot", "Dir", My.Application.Info.DirectoryPath & "\")
        SaveSetting("Operation Center x64 Platform", "Boot", "WorkDir", FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\")

        ' Save for later Usage
        navHeight0 = Nav.Height
        ' navHeight is the gap between the bottom of Nav and the top of Panel4, measured from the
        ' designer layout before any resizing below changes it.
        navHeight = Panel4.Top - Nav.Height

        ' Form2.lang.Text = "1" acts as the English flag; the tooltip and caption blocks further
        ' down test it, and any other value keeps the German texts.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then

            Form2.lang.Text = "1"

        End If

        Dim DefaultPath As String = FileIO.SpecialDirectories.MyDocuments

        ' Makes sure DefaultPath ends in a backslash, e.g. "C:\Users\a\Documents" becomes
        ' "C:\Users\a\Documents\", before it serves as the fallback start folder.
        If Strings.Right(DefaultPath, 1) = "\" Then

        Else

            DefaultPath = DefaultPath & "\"

        End If

        'Set Standard Paths
        Form2.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory", DefaultPath)
        ' The second file window falls back to "C:\" when no last folder has been stored for it.
        Form2.Location_b.Text = GetSetting("Operation Center x64 Platform", "Settings", "LastDirectory0", "C:\")

        ' secPath0 and secPath1 keep a copy of the two start folders as they were loaded from the
        ' settings.
        secPath0 = Form2.Location.Text
        secPath1 = Form2.Location_b.Text

        'Status bar
        If GetSetting("Operation Center x64 Platform", "Settings", "Statusbar", 1) = 1 Then

        Else

            ' GetSetting returns a string, so the comparison with 1 relies on implicit conversion;
            ' any stored value other than 1 calls the status bar menu handler once to switch the
            ' bar off.
            StatusleisteToolStripMenuItem_Click(Me, e)

        End If
        'Show Keys
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Keys", 1) = 1 Then

        Else

            ' With Show_Keys not equal to 1, the function-key legend control is hidden; the
            ' default of 1 leaves it visible.
            Tastenbelegung.Visible = False

        End If
        'Show Status
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Status", 1) = 1 Then

        Else

            ' Both status controls are hidden together; no path here hides just one of them.
            Status1.Visible = False
            Status2.Visible = False

        End If

        ' Layout defaults to 2; only layout 1 shows the extra separator lines and Panel12, and it
        ' disables the stacked-windows menu item, which therefore cannot be chosen in that layout.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then

            Line5.Visible = True
            Line6.Visible = True

            Line9.Visible = True
            Line14.Visible = True

            Panel12.Visible = True
            DateifensterÜbereinanderToolStripMenuItem.Enabled = False

        End If

        ' Called after the language flag, start paths and layout-1 controls have been set.
        updateSomeSettings()

        Dim w, x As Integer
        Dim v2 As Integer = 0

        ' Walks the desktop path one character at a time and counts backslashes; at the third one
        ' it keeps the prefix up to and including it, e.g. "C:\Users\a\Desktop" gives HomePath
        ' "C:\Users\a\". With fewer than three backslashes HomePath stays unchanged.
        For w = 1 To Len(FileIO.SpecialDirectories.Desktop)

            If Strings.Right(Strings.Left(FileIO.SpecialDirectories.Desktop, w), 1) = "\" Then

                v2 = v2 + 1

            End If

            If v2 = 3 Then

                Form2.HomePath.Text = Strings.Left(FileIO.SpecialDirectories.Desktop, w)
                Exit For

            End If

        Next

        ' Scans the environment block by position and keeps the value after a "windir=" entry,
        ' matching the name without regard to case; if several entries match, the last one wins,
        ' e.g. "windir=C:\Windows" gives "C:\Windows".
        For w = 0 To 255

            If Strings.Left(LCase(Environ(w)), 7) = "windir=" Then

                Form2.WinDir.Text = Strings.Right(Environ(w), Len(Environ(w)) - 7)

            End If

        Next

        ' If the second character is not a colon, the path has no drive letter and the drive from
        ' HomePath is put in front, e.g. "\Windows" with HomePath "C:\Users\a\" becomes
        ' "C:\Windows".
        If Strings.Right(Strings.Left(Form2.WinDir.Text, 2), 1) = ":" Then

        Else

            Form2.WinDir.Text = Strings.Left(Form2.HomePath.Text, 2) & Form2.WinDir.Text

        End If

        ' Ends the Windows folder with a backslash, so "C:\Windows" becomes "C:\Windows\".
        If Strings.Right(Form2.WinDir.Text, 1) = "\" Then

        Else

            Form2.WinDir.Text = Form2.WinDir.Text & "\"

        End If

        'Status
        Dim b As Integer
        ' These locals share names with form properties; inside this method the bare names mean
        ' the locals, which is why the form's own bounds are always set through Me. below.
        Dim Height As String
        Dim Top As Double
        Dim Width As String
        Dim Left As Double

        ' The width is captured before the menu strip is shown and restored after it is hidden
        ' again, so the z-order pass leaves the form width as it was.
        Dim defWidth As Integer = Me.Width

        MenuStrip1.Visible = True

        ' Each SendToBack puts its control beneath all siblings, so the call order sets the final
        ' stacking: Mover_T ends up lowest, then Header, MenuStrip1, showMenuBar and Nav.
        Nav.SendToBack()
        showMenuBar.SendToBack()
        MenuStrip1.SendToBack()
        Header.SendToBack()
        Mover_T.SendToBack()

        MenuStrip1.Visible = False
        Me.Width = defWidth

        ' The separator lines are forced to one pixel thick; horizontal ones get Height 1 and
        ' vertical ones Width 1.
        Line1.Height = 1
        Line2.Width = 1
        Line3.Width = 1
        Line4.Height = 1
        Line5.Width = 1
        Line6.Height = 1
        Line7.Width = 1
        Line8.Width = 1
        Line9.Width = 1
        Line10.Height = 1
        Line11.Height = 1
        Line12.Height = 1
        Line13.Width = 1
        Line14.Width = 1


        ' Shows the menu strip permanently only when Show_Menu_always is 1; the default of 0
        ' leaves it hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then

            MenuStrip1.Visible = True

        End If

        Dim breite As Integer
        ' breite and hoehe are the right and bottom edges of the working area, not its size, so on
        ' a screen whose working area does not start at 0,0 they are larger than Width and Height.
        breite = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
        Dim hoehe As Integer
        hoehe = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
        ' Stored Window_left and Window_top are absolute, as Me.Left and Me.Top are saved; the
        ' defaults are offset from the working area's origin. With a working area at 0,0 of
        ' 1920x1040, breite is 1920 and hoehe is 1040. The defaults then
        ' give Left 9.6, Top 5.2, Width 1900.8 and Height 1029.6.
        Left = GetSetting("Operation Center x64 Platform", "Settings", "Window_left", My.Computer.Screen.WorkingArea.Left + breite * 0.005)
        Top = GetSetting("Operation Center x64 Platform", "Settings", "Window_top", My.Computer.Screen.WorkingArea.Top + hoehe * 0.005)
        Width = GetSetting("Operation Center x64 Platform", "Settings", "Window_width", My.Computer.Screen.WorkingArea.Width - breite * 0.01)
        Height = GetSetting("Operation Center x64 Platform", "Settings", "Window_height", My.Computer.Screen.WorkingArea.Height - hoehe * 0.01)

        ' Assigning the Double and String values to the integer bounds rounds them to whole
        ' pixels, so the defaults 9.6 and 1900.8 become 10 and 1901.
        Me.Left = Left
        Me.Top = Top
        Me.Width = Width
        Me.Height = Height

        ' A stored maximized state overrides the bounds just set: the form fills the working area
        ' exactly, isMaximized becomes 1, and the four Mover_ edge controls are hidden.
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

        End If


        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then

            ' Runs after the normal bounds are in place, so the full-screen handler starts from
            ' the restored window size.
            GanzerBildschirmToolStripMenuItem_Click(Me, e)

        End If

        ' The "2nd" default is 1; a stored 0 calls the toggle handler once to remove the second
        ' file window.
        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 0 Then

            ZweitesDateifensterToolStripMenuItem1_Click(Me, e)

        End If

        ' Layout 0 is reached by calling the tasks-and-preview handler; layout 1 is handled by the
        ' control changes above and by layout1Correction near the end.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 0 Then

            AufgabenVorschauToolStripMenuItem_Click(Me, e)

        End If

        ' Left_Bar defaults to 0; a stored 1 opens the bookmarks and applications bar through its
        ' menu handler.
        If GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1 Then

            LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)

        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then

            ' showBattStatus and showYear are set before updateHeaderInfos is called below; they
            ' stay 0 when their settings are not 1.
            showBattStatus = 1

        End If

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1) = 1 Then

            showYear = 1

        End If

        updateHeaderInfos()

        ' Jahreszahl is made visible only outside full screen and only if the year or the battery
        ' status is switched on; both settings are read because Or does not short-circuit.
        If GanzerBildschirmToolStripMenuItem.Checked = False Then

            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then

                Jahreszahl.Visible = True

            End If

        End If


        ' Use dpiMeasure of form2 and take it as 
        ' new width of listview columns
        If GetSetting("Operation Center x64 Platform", "Settings", "Windows_Col_DPI", 1) = 1 Then

            ' Runs only while Windows_Col_DPI is 1, which is its default on a first start. A
            ' dpiMeasure width above 100 scales columns 0 to 4 by width/100, e.g. a 200 px column
            ' at 125 becomes 250 px.
            If Form2.dpiMeasure.Width > 100 Then

                For x = 0 To 4

                    ListView1.Columns.Item(x).Width = ListView1.Columns.Item(x).Width * (Form2.dpiMeasure.Width / 100)
                    ListView2.Columns.Item(x).Width = ListView2.Columns.Item(x).Width * (Form2.dpiMeasure.Width / 100)

                Next

                ' The scaled widths of columns 0 to 3 of each list are stored, so the restore
                ' block below picks them up.
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", ListView1.Columns.Item(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", ListView1.Columns.Item(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", ListView1.Columns.Item(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", ListView1.Columns.Item(3).Width)
                '
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col0", ListView2.Columns.Item(0).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col1", ListView2.Columns.Item(1).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col2", ListView2.Columns.Item(2).Width)
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col3", ListView2.Columns.Item(3).Width)

            End If

            ' The flag is cleared whether or not scaling happened, so the DPI adjustment is done
            ' at most once and later starts keep the stored widths.
            SaveSetting("Operation Center x64 Platform", "Settings", "Windows_Col_DPI", 0)

        End If

        'Windows fenstereinstellungen übernehmen (angleichen)
        Dim win1_w0 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col0", 0)
        ' Widths are read as strings with 0 as default; the comparisons below convert them to
        ' numbers, and 0 or a missing key means the designer width of that column is kept.
        Dim win1_w1 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col1", 0)
        Dim win1_w2 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col2", 0)
        Dim win1_w3 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col3", 0)
        Dim win1_w4 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window1_Col4", 0)

        Dim win2_w0 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col0", 0)
        Dim win2_w1 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col1", 0)
        Dim win2_w2 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col2", 0)
        Dim win2_w3 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col3", 0)
        Dim win2_w4 As String = GetSetting("Operation Center x64 Platform", "Settings", "Window2_Col4", 0)

        'Get the Column Widths
        If win1_w0 > 0 Then

            ' Each column is set on its own, so a missing or zero value for one column leaves the
            ' others unaffected.
            ListView1.Columns.Item(0).Width = win1_w0

        End If


        If win1_w1 > 0 Then

            ListView1.Columns.Item(1).Width = win1_w1

        End If


        If win1_w2 > 0 Then

            ListView1.Columns.Item(2).Width = win1_w2

        End If


        If win1_w3 > 0 Then

            ListView1.Columns.Item(3).Width = win1_w3

        End If
        If win1_w4 > 0 Then

            ' Column 4 gets a stored width only through Window1_Col4; the DPI block above does not
            ' write that key.
            ListView1.Columns.Item(4).Width = win1_w4

        End If

        '2

        If win2_w0 > 0 Then

            ' The second file list is restored in the same way and independently of the first.
            ListView2.Columns.Item(0).Width = win2_w0

        End If


        If win2_w1 > 0 Then

            ListView2.Columns.Item(1).Width = win2_w1

        End If


        If win2_w2 > 0 Then

            ListView2.Columns.Item(2).Width = win2_w2

        End If


        If win2_w3 > 0 Then

            ListView2.Columns.Item(3).Width = win2_w3

        End If
        If win2_w4 > 0 Then

            ListView2.Columns.Item(4).Width = win2_w4

        End If


        'Case Input
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 1 Then

            ' The stored flag is reset to 0 before the handler is invoked, so the handler runs
            ' with the setting at 0 whatever value it held before.
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0)

            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)

        End If


        'Tooltips
        If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1) = 1 Then

            ' Reflects the Full_Screen_Show_Nav_Always setting (default 1) as the checked state of
            ' that button; the button is not clicked here.
            ToolStripButton13.Checked = True

        End If

        ' One ToolTip instance serves all six window-button picture boxes; the language flag
        ' chooses between the English and German texts.
        Dim toolTipMnl As New ToolTip

        If Form2.lang.Text = "1" Then

            toolTipMnl.SetToolTip(PictureBox6, "Minimise")
            toolTipMnl.SetToolTip(PictureBox7, "Restore")
            toolTipMnl.SetToolTip(PictureBox4, "Close")

            toolTipMnl.SetToolTip(PictureBox5, "Minimise")
            toolTipMnl.SetToolTip(PictureBox3, "Restore")
            toolTipMnl.SetToolTip(PictureBox2, "Close")

        Else
            toolTipMnl.SetToolTip(PictureBox6, "Minimieren")
            toolTipMnl.SetToolTip(PictureBox7, "Verkleinern")
            toolTipMnl.SetToolTip(PictureBox4, "Schließen")

            toolTipMnl.SetToolTip(PictureBox5, "Minimieren")
            toolTipMnl.SetToolTip(PictureBox3, "Verkleinern")
            toolTipMnl.SetToolTip(PictureBox2, "Schließen")

        End If

        ' Uses the form's own icon as the image in the title area.
        PictureBox10.Image = Icon.ToBitmap

        ' Font_Size defaults to 8 and is passed to setFontArt as the stored string.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))

        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then

            ' Only sets the checked mark on the menu item; the menu strip itself was already made
            ' visible earlier from the same setting.
            MenüleisteNichtAusblendenToolStripMenuItem.Checked = True

        End If

        ' startUpCompleted is set here, before the edge controls, captions and toolbar images are
        ' adjusted; startUpFullyCompleted further down marks the end of the whole sequence.
        startUpCompleted = 1

        ' The Mover_ edge controls are thinned to one pixel; top and bottom pieces get Height 1,
        ' left and right pieces Width 1.
        Mover_Tb.Height = 1
        Mover_TLb.Height = 1
        Mover_TRb.Height = 1
        Mover_Bb.Height = 1
        Mover_BLb.Height = 1
        Mover_BRb.Height = 1
        Mover_Lb.Width = 1
        Mover_TL2.Width = 1
        Mover_BL2.Width = 1
        Mover_Rb.Width = 1
        Mover_TR2.Width = 1
        Mover_BR2.Width = 1

        'englische Zuweisungen
        If Form2.lang.Text = "1" Then

            ' Runs only for the English flag; otherwise the captions keep the texts they already
            ' have. An ampersand marks the following letter as the access key, and a doubled
            ' ampersand shows a literal "&".
            DateiToolStripMenuItem.Text = "&File"
            AnsichtToolStripMenuItem.Text = "&View"
            ExtrasToolStripMenuItem.Text = "E&xtras"
            LaufwerkToolStripMenuItem.Text = "&Drive"
            AssistentenToolStripMenuItem.Text = "&Wizards"
            WechselnZuToolStripMenuItem.Text = "&Go To"
            FotosToolStripMenuItem.Text = "&Photos"
            ToolStripButton14.Text = "&Organise"

            ToolStripButton2.Text = "&Search"
            nav1F.Text = "Further options"
            nav2F.Text = "Further options"
            NavCDrv1.Text = "Documents"

            ' ContextMenu
            ' FileWindow 1
            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            ÖffnenUndParameterÜbergebenToolStripMenuItem.Text = "Open and &pass Parameters..."
            EntpackenToolStripMenuItem.Text = "E&xtract..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            VerschiebenToolStripMenuItem.Text = "&Move..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename"
            AttributeÄndernToolStripMenuItem1.Text = "Change &Attributes..."
            DuplizierenToolStripMenuItem.Text = "&Duplicate"
            SicherLöschenToolStripMenuItem1.Text = "&Secure Delete..."
            InZIPArchivPackenToolStripMenuItem1.Text = "Pack in &ZIP archive..."
            NeuToolStripMenuItem2.Text = "&New"
            OrdnerToolStripMenuItem1.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem1.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem1.Text = "&ZIP Archive"
            BearbeitenToolStripMenuItem1.Text = "&Edit"
            ÖffnenToolStripMenuItem1.Text = "&Open"

            ' File Window 2
            ÖffnenToolStripMenuItem2.Text = "&Open"

            ' FavCM
            LesezeichenverwaltenToolStripMenuItem.Text = "&Manage Bookmarks..."
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "&Create shortcut on Desktop"

            ' Allgemeine Schaltflächen
            ToolStripButton5.Text = "&Copy"
            ToolStripButton6.Text = "&Move"
            ToolStripButton7.Text = "Cancel"



            'ShortInfo
            ToolStripButton4.Text = "&Copy..."
            ToolStripButton9.Text = "&Move..."
            ToolStripButton16.Text = "&Delete..."
            ToolStripButton28.Text = "&Rename"
            ToolStripButton30.Text = "Cat&egorise..."
            ToolStripButton31.Text = "Unca&tegorise"
            ToolStripButton23.Text = "Select &Group..."
            ToolStripButton24.Text = "&Unselect Group..."
            ToolStripButton25.Text = "Select &all"
            ToolStripButton26.Text = "U&nselect all"
            ToolStripButton27.Text = "&Invert selection"
            ToolStripButton36.Text = "Select by T&ype"
            ToolStripButton37.Text = "Select by &Date"
            ToolStripButton12.Text = "&Normal Search"
            ToolStripButton17.Text = "Inside &Descriptions"
            ToolStripButton22.Text = "Using &Indexing"
            ToolStripButton29.Text = "&Applications"

            ToolStripButton10.ToolTipText = "Up one Level"
            ToolStripButton11.ToolTipText = "Root Folder"
            ToolStripButton13.ToolTipText = "Do not hide this bar"
            ToolStripButton14.ToolTipText = "Organise"
            ToolStripButton18.ToolTipText = "Simple List"
            ToolStripButton19.ToolTipText = "Detailed List"
            ToolStripButton1.ToolTipText = "Copy"
            ToolStripButton20.ToolTipText = "Move"
            ToolStripButton3.ToolTipText = "Delete"
            ToolStripButton32.ToolTipText = "Tree View"
            ToolStripButton38.ToolTipText = "History"
            ToolStripButton21.ToolTipText = "Bookmarks"
            ToolStripLabel1.Text = "Execute/www:"


            'TreeView
            AttributeÄndernToolStripMenuItem.Text = "Change &Attributes..."
            DateienvergleichenToolStripMenuItem.Text = "&Compare Files..."
            DuplizierenToolStripMenuItem1.Text = "&Duplicate"
            SicherLöschenToolStripMenuItem.Text = "&Secure Delete..."
            SpeicherbedarfBerechnenToolStripMenuItem.Text = "Calculate &Occupied Space"
            NeuToolStripMenuItem.Text = "&New"
            OrdnerToolStripMenuItem.Text = "&Folder..."
            DateiMitEditorToolStripMenuItem.Text = "File in &Editor"
            ZIPArchivToolStripMenuItem.Text = "&ZIP Archive"
            DruckenToolStripMenuItem1.Text = "&Print"
            DateiinhaltToolStripMenuItem.Text = "&File Content"
            DateilisteToolStripMenuItem.Text = "File &List"
            BearbeitenToolStripMenuItem.Text = "&Edit"
            InZIPArchivPackenToolStripMenuItem.Text = "Pack in &ZIP archive..."
            MD5ZeigenToolStripMenuItem.Text = "Show MD&5"

            ' Optionen - da schon teils in bin raus
            BildschirmAufStandbySchaltenToolStripMenuItem.Text = "Switch Monitor to Standb&y"
            SchließenToolStripMenuItem.Text = "&Close"
            BeendenToolStripMenuItem.Text = "&Quit..."
            ' End Optionen

            ' View
            ZweitesDateifensterToolStripMenuItem1.Text = "&Second File Window"
            ' The doubled ampersand displays as a single "&" in the menu instead of marking an
            ' access key.
            AufgabenVorschauToolStripMenuItem.Text = "&Tasks && Preview"
            MenüleisteNichtAusblendenToolStripMenuItem.Text = "Do not hide &Menu Bar"
            SchriftgrößeToolStripMenuItem.Text = "&Font Size..."
            SortierenNachToolStripMenuItem.Text = "&Sort by"
            GrößeToolStripMenuItem.Text = "&Size"
            TypToolStripMenuItem.Text = "&Type"
            ZuletztGeändertToolStripMenuItem.Text = "&Last modifed"
            BeschreibungToolStripMenuItem.Text = "&Description"
            DateifensterÜbereinanderToolStripMenuItem.Text = "St&acked File Windows"
            GanzerBildschirmToolStripMenuItem.Text = "F&ull Screen"
            DateifensterAusrichtenToolStripMenuItem.Text = "&Order File Windows"
            DateifenstertauschenToolStripMenuItem.Text = "&Change File Windows"
            DateifensterAngleichenToolStripMenuItem.Text = "&Assimilate File Windows"
            LesezeichenAnwendungenToolStripMenuItem.Text = "&Bookmarks && Applications"
            BatteriestandToolStripMenuItem.Text = "Batt&ery Status"

            NeuEinlesenToolStripMenuItem.Text = "&Refresh"
            BeschreibungBearbeitenToolStripMenuItem.Text = "&Edit Description..."
            BaumansichtToolStripMenuItem.Text = "&Tree View"
            OrdnergrößenBerechnenToolStripMenuItem.Text = "&Calculate Folder Sizes"
            OrdnervergleichenToolStripMenuItem.Text = "Compare &Folders"
            ErweiterteZwischenablageToolStripMenuItem.Text = "E&xtended Clipboard"


            ' Extras
            ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII Code Table"
            IPAdresseUndStandortErmittelnToolStripMenuItem.Text = "Determine &IP address and location"
            InformationenZuDiesemPCToolStripMenuItem.Text = "I&nformation about this PC"
            OptionenToolStripMenuItem.Text = "&Options..."
            KopierenToolStripMenuItem1.Text = "&Copy..."
            FormatierenToolStripMenuItem.Text = "&Format..."
            BenennenToolStripMenuItem.Text = "&Label..."
            PrüfenToolStripMenuItem.Text = "C&heck..."
            SpeicherbelegungAnalysierenToolStripMenuItem.Text = "&Analyse Memory Allocation..."
            LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Text = "Open this Folder as &Drive..."
            NetzlaufwerkVerbindenToolStripMenuItem.Text = "Connect to &Network Drive..."
            BereinigenToolStripMenuItem.Text = "Clean&up..."
            OptimierenToolStripMenuItem.Text = "&Optimise..."
            DiaSchauToolStripMenuItem.Text = "S&lide Show..."
            FotoverwaltungToolStripMenuItem.Text = "Show &Photos"
            WebcamBetrachtenToolStripMenuItem.Text = "Show &Webcam..."
            DatenrettungToolStripMenuItem.Text = "&Data Recovery"
            DownloadManagerToolStripMenuItem.Text = "Do&wnload Manager"

            DatenmengenUmrechnenToolStripMenuItem.Text = "Data Volume &Calculator"
            DateilisteExportierenToolStripMenuItem.Text = "E&xport File List"
            MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Text = "&Find multiple existing Files"
            DateienVonUSBGerätHerunterladenToolStripMenuItem.Text = "Download Files from &USB device"

            ' End - Extras

            ' GoTo
            ÜbergeordneterOrdnerToolStripMenuItem.Text = "&Up one Level"
            StammordnerToolStripMenuItem.Text = "&Root Lolder"
            DokumenteToolStripMenuItem.Text = "&Documents"
            ' End GoTo

            ' Wizards
            FarbwertErmittelnToolStripMenuItem.Text = "&Determine Color Value"
            AudioAufzeichnenToolStripMenuItem.Text = "&Audio Recording"
            WebsiteHerunterladenToolStripMenuItem.Text = "Down&load Website"
            ' End Wizards

            ' Help OC
            EingabeaufforderungToolStripMenuItem.Text = "&Command Line"
            ProgrammDeinstallierenToolStripMenuItem.Text = "&Uninstall Apps"
            SystemsteuerungToolStripMenuItem.Text = "Control Panel"
            OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Help"
            AufAktualisierungenPrüfenToolStripMenuItem.Text = "&Check for Updates"
            OperationCenterImWebToolStripMenuItem.Text = "Operation Center on the &Web"
            SelbstdiagnoseToolStripMenuItem.Text = "&Self-Diagnosis"
            FeedbackSendenToolStripMenuItem.Text = "Send &Feedback"
            NewsletterAbonnierenToolStripMenuItem.Text = "Subscribe to &Newsletter"
            DatenschutzerklärungToolStripMenuItem.Text = "&Privacy Statement"
            ÜberOperationCenterToolStripMenuItem.Text = "&About Operation Center..."
            FreischaltcodekaufenToolStripMenuItem.Text = "&Buy Unlock Code"
            FreischaltcodeeingebenToolStripMenuItem.Text = "&Enter Unlock Code..."
            ' End Help OC

            ' Navigation
            Layout0ToolStripButton.Text = "&One file window with preview"
            Layout1ToolStripButton.Text = "&Two file windows without preview"
            Layout2ToolStripButton.Text = "Two file windows with &centered preview"
            Layout3ToolStripButton.Text = "Two file windows with &right-aligned preview"
            Layout4ToolStripButton.Text = "Two file windows with right-aligned &small preview"
            Layout5ToolStripButton.Text = "Two file windows with right-aligned preview (&Portrait Mode)"
            ' Receives the same text as Layout5ToolStripButton without the access-key ampersand.
            Form2.viewMenuMeasure.Text = "Two file windows with right-aligned preview (Portrait Mode)"
            ToolStripButton34.Text = "&Enlarged Font Size"
            ToolStripButton35.Text = "Se&lect Color Scheme..."
            ' The Alt+H shortcut for the history item is assigned only in the English branch.
            VerlaufToolStripMenuItem.ShortcutKeys = Keys.H Or Keys.Alt
            ToolStripButton39.Text = "Clear &History"

            ' Register /Tabs
            ToolStripMenuItem1.Text = "&Close Tab"
            TabschließenToolStripMenuItem.Text = "&Close Tab"

            ' taskSelections
            qTaskSel0.Text = "Copy to clipboard"
            qTaskSel1.Text = "Search"


            ' Form7
            Label10.Text = "Find what:"
            CheckBox1.Text = "Match case"
            LinkLabel7.Text = "Search"
            LinkLabel8.Text = "Close"

            ' Form8 & Form8a
            Label5.Text = "Bookmarks"
            Label6.Text = "Applications"
            Label7.Text = "Search: "

            LesezeichenHinzufügenToolStripButton.Text = "&Add Bookmark..."
            LesezeichenVerwaltenToolStripButton.Text = "&Manage Bookmarks..."

            'Bottom
            USBLink.Text = "Access to USB device"
            networkLink.Text = "Connect to Network Drive"
            sizeNotice.Text = "Files larger than 10 MB will not be displayed as preview. Click this note if you want to disable this setting now."
            ' Label3 lists the function-key bindings; its text is copied into tbCopy right after
            ' this block.
            Label3.Text = "F1: Help     F2: Rename     F3: View     F4: Edit     F5: Copy     F6: Move     F7: New Folder     F8: Delete     F9: Show Photos"

            'Form10
            PfadInZwischenablageKopierenToolStripMenuItem.Text = "Copy &Path to Clipboard"
            PfadInZwischenablageKopierenToolStripMenuItem1.Text = "Copy &Path to Clipboard"

            'Tag2
            ListView1.Columns(1).Text = "Size"
            ListView1.Columns(2).Text = "Type"
            ListView1.Columns(3).Text = "Last modified"
            ListView1.Columns(4).Text = "Description"

            ListView2.Columns(1).Text = "Size"
            ListView2.Columns(2).Text = "Type"
            ListView2.Columns(3).Text = "Last modified"
            ListView2.Columns(4).Text = "Description"

            editDescrLabel.Text = "Edit Description"

        End If
        ' Places qTaskSel1 so the gap between the two task labels equals qTaskSel0's left margin,
        ' e.g. Left 6 and Width 100 give qTaskSel1.Left 112; it runs after the captions are set,
        ' so the width already fits the chosen language.
        qTaskSel1.Left = qTaskSel0.Left * 2 + qTaskSel0.Width

        ' tbCopy is taken after the English texts are applied, so it holds Label3's text in
        ' whichever language is active.
        tbCopy = Label3.Text

        ' The second file window takes the first one's padding so both frames match.
        Dateifenster2.Padding = Dateifenster1.Padding

        ' Exactly 100 by 100 is treated as unscaled and the icons just fit their buttons; any
        ' other measure redraws the icons at a fixed share of the toolbar height.
        If Form2.dpiMeasure.Width = 100 And Form2.dpiMeasure.Height = 100 Then

            ToolStripButton1.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton2.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton3.ImageScaling = ToolStripItemImageScaling.SizeToFit

            ToolStripButton10.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton11.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton13.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton14.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton15.ImageScaling = ToolStripItemImageScaling.SizeToFit

            ToolStripButton18.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton19.ImageScaling = ToolStripItemImageScaling.SizeToFit

            ToolStripButton20.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton21.ImageScaling = ToolStripItemImageScaling.SizeToFit

            ToolStripButton32.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton33.ImageScaling = ToolStripItemImageScaling.SizeToFit
            ToolStripButton38.ImageScaling = ToolStripItemImageScaling.SizeToFit

        Else

            ' Buttons 10, 11, 18, 19, 32 and 33 are sized from ToolStrip8's height, all others
            ' from ToolStrip1's.
            Dim tb1 As Integer = ToolStrip1.Height
            Dim tb8 As Integer = ToolStrip8.Height

            ' newratio keeps each image's width-to-height ratio so the resized icon is not
            ' distorted.
            Dim newratio

            newratio = ToolStripButton1.Image.Width / ToolStripButton1.Image.Height
            ' The new height is 53 percent of the strip height, truncated by Fix, and the width
            ' follows the ratio, e.g. a 16x16 image on a 40 px strip becomes 21x21.
            ToolStripButton1.Image = New Bitmap(ToolStripButton1.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton2.Image.Width / ToolStripButton2.Image.Height
            ToolStripButton2.Image = New Bitmap(ToolStripButton2.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton3.Image.Width / ToolStripButton3.Image.Height
            ToolStripButton3.Image = New Bitmap(ToolStripButton3.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton10.Image.Width / ToolStripButton10.Image.Height
            ToolStripButton10.Image = New Bitmap(ToolStripButton10.Image, Fix(tb8 * 0.53 * newratio), Fix(tb8 * 0.53))

            newratio = ToolStripButton11.Image.Width / ToolStripButton11.Image.Height
            ToolStripButton11.Image = New Bitmap(ToolStripButton11.Image, Fix(tb8 * 0.53 * newratio), Fix(tb8 * 0.53))

            newratio = ToolStripButton13.Image.Width / ToolStripButton13.Image.Height
            ToolStripButton13.Image = New Bitmap(ToolStripButton13.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton14.Image.Width / ToolStripButton14.Image.Height
            ToolStripButton14.Image = New Bitmap(ToolStripButton14.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton15.Image.Width / ToolStripButton15.Image.Height
            ToolStripButton15.Image = New Bitmap(ToolStripButton15.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton18.Image.Width / ToolStripButton18.Image.Height
            ToolStripButton18.Image = New Bitmap(ToolStripButton18.Image, Fix(tb8 * 0.53 * newratio), Fix(tb8 * 0.53))

            newratio = ToolStripButton19.Image.Width / ToolStripButton19.Image.Height
            ToolStripButton19.Image = New Bitmap(ToolStripButton19.Image, Fix(tb8 * 0.53 * newratio), Fix(tb8 * 0.53))

            newratio = ToolStripButton20.Image.Width / ToolStripButton20.Image.Height
            ToolStripButton20.Image = New Bitmap(ToolStripButton20.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton21.Image.Width / ToolStripButton21.Image.Height
            ToolStripButton21.Image = New Bitmap(ToolStripButton21.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))

            newratio = ToolStripButton32.Image.Width / ToolStripButton32.Image.Height
            ToolStripButton32.Image = New Bitmap(ToolStripButton32.Image, Fix(tb8 * 0.53 * newratio), Fix(tb8 * 0.53))

            newratio = ToolStripButton33.Image.Width / ToolStripButton33.Image.Height
            ToolStripButton33.Image = New Bitmap(ToolStripButton33.Image, Fix(tb8 * 0.53 * newratio), Fix(tb8 * 0.53))

            newratio = ToolStripButton38.Image.Width / ToolStripButton38.Image.Height
            ToolStripButton38.Image = New Bitmap(ToolStripButton38.Image, Fix(tb1 * 0.53 * newratio), Fix(tb1 * 0.53))


        End If


        ' Mover_L is moved to the bottom of the z-order before resizing(2) lays out the controls.
        Mover_L.SendToBack()
        ' resizing(2) runs only after the window bounds, layout, column widths and icon sizes are
        ' final.
        resizing(2)
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then

            ' For layout 1, layout1Correction runs once before the menus are brought forward and
            ' again after it.
            layout1Correction()
        End If

        ' The four menu panels are raised above all sibling controls so that no part of the layout
        ' covers them.
        MainMenu.BringToFront()
        SearchMenu.BringToFront()
        ViewMenu.BringToFront()
        FavMenu.BringToFront()

        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            layout1Correction()
            ' In layout 1 combined with full screen, the menu strip is hidden again after the
            ' second correction.
            If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then

                MenuStrip1.Visible = False

            End If
        End If


        ' Marks the end of startup; the timers are enabled only after both completion flags are
        ' set.
        startUpFullyCompleted = 1
        Timer6.Enabled = True
        Timer1.Enabled = True


    End Sub
End Class
