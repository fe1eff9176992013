''' <summary>
''' OCx64: the main window's members and handlers that its callers and twins imply (bookmarks,
''' tabs, move, secure delete, view, right-pane rename and sort, splitter, full-screen buttons,
''' print), started as Form30 starts it behind its checks.
''' </summary>
<Collection("UI")>
Public Class OCx64MembersTests
    Implements IDisposable

    ''' <summary>
    ''' One scratch root shared by every instance of the class; each test instance then makes its
    ''' own two folders under it, so no two tests share pane contents.
    ''' </summary>
    Private Shared ReadOnly top As String = Ui.TempDir()
    ''' <summary>
    ''' Left pane's folder. The six-character GUID suffix keeps it apart from every other instance's
    ''' folder under the shared root.
    ''' </summary>
    Private ReadOnly a As String = Directory.CreateDirectory(Path.Combine(top, "a" & Guid.NewGuid().ToString("N").Substring(0, 6))).FullName
    ''' <summary>
    ''' Right pane's folder, created empty; the move and tab tests expect files and folder changes
    ''' to land here.
    ''' </summary>
    Private ReadOnly b As String = Directory.CreateDirectory(Path.Combine(top, "b" & Guid.NewGuid().ToString("N").Substring(0, 6))).FullName
    ''' <summary>
    ''' Every timer that WhenShown starts is kept here so Dispose can stop it. A timer whose form
    ''' never showed would otherwise keep ticking after the test ends.
    ''' </summary>
    Private ReadOnly timers As New List(Of Timer)
    ''' <summary>
    ''' The main window under test. It comes from OCx64Start.Start, so it runs behind the same
    ''' checks as a real start.
    ''' </summary>
    Private ReadOnly f As OCx64.Form1
    ''' <summary>
    ''' Form2 default instance whose text boxes the program uses as shared state: pane paths in
    ''' Location and Location_b, the active pane in Fenster, and WorkDir.
    ''' </summary>
    Private ReadOnly r As OCx64.Form2
    ''' <summary>
    ''' A left click at (1, 1) reused for each MouseDown handler the tests call directly.
    ''' </summary>
    Private Shared ReadOnly Lmb As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)

    ''' <summary>
    ''' Each test starts from the same left pane: files of 5 and 1 bytes and one folder. The move
    ''' test reads back the 5-byte content.
    ''' </summary>
    Public Sub New()
        File.WriteAllText(Path.Combine(a, "eins.txt"), "12345")
        File.WriteAllText(Path.Combine(a, "zwei.txt"), "1")
        Directory.CreateDirectory(Path.Combine(a, "Ordner"))
        f = OCx64Start.Start(a, b)
        r = OCx64.My.MyProject.Forms.Form2
        ' The native handles are created here, before any test calls Sel, so each selection made
        ' later holds.
        f.ListView1.Handle.ToString() : f.ListView2.Handle.ToString() ' Mono keeps a selection only then
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The timers are stopped before Quit so that no pending tick acts on a form that Quit is
        ' closing.
        For Each t In timers : t.Stop() : Next
        OCx64Start.Quit(f)
    End Sub

    ''' <summary>
    ''' Makes the selection exactly the named items and clears every other item, so a selection left
    ''' by an earlier step never carries over. Matching is case-sensitive on item text, and names
    ''' that match no item are ignored.
    ''' </summary>
    Private Sub Sel(lv As ListView, ParamArray names() As String)
        For Each i As ListViewItem In lv.Items : i.Selected = names.Contains(i.Text) : Next
    End Sub

    ''' <summary>Runs act on the program's form once the job has shown it (modally).</summary>
    Private Sub WhenShown(frm As Func(Of Form), act As Action(Of Form))
        ' Polls every 10 ms because the handler under test blocks in ShowDialog. The modal loop
        ' still dispatches timer ticks, so act runs inside it. frm is re-read at each tick because
        ' a default-instance form may be a new object by then.
        Dim t As New Timer With {.Interval = 10}
        AddHandler t.Tick, Sub()
                               ' The timer stops before act runs, so act runs once even if it
                               ' pumps messages or opens another dialog. There is no time limit: a
                               ' form that never shows keeps the timer going until Dispose.
                               If frm().Visible Then t.Stop() : act(frm())
                           End Sub
        timers.Add(t)
        t.Start()
    End Sub

    <Fact>
    Public Sub Bookmark_is_added_listed_opened_and_managed()
        ' A random name keeps this bookmark apart from any file already in the work folder; the
        ' Finally block removes the file again.
        Dim name = "T" & Guid.NewGuid().ToString("N").Substring(0, 8)
        ' The bookmark is expected as name.Bookmark in the work folder. The backslashes in WorkDir
        ' are turned into slashes to form a path the file system accepts.
        Dim file = Path.Combine(r.WorkDir.Text.Replace("\", "/"), name & ".Bookmark")
        Try
            Sel(f.ListView1, "Ordner")
            WhenShown(Function() OCx64.My.MyProject.Forms.Form26, Sub(x)
                                                                     CType(x, OCx64.Form26).TextBox2.Text = name
                                                                     CType(x, OCx64.Form26).Button1.PerformClick()
                                                                 End Sub)
            Ui.CallPrivate(f, "LesezeichenHinzufügenToolStripButton_Click", f, EventArgs.Empty)
            Assert.True(IO.File.Exists(file))
            ' The new toolbar button is found by its Fav name prefix and the chosen text. First
            ' throws if no such button was added.
            Dim fav = f.ToolStrip12.Items.Cast(Of ToolStripItem).First(Function(i) i.Name.StartsWith("Fav") And i.Text = name)
            Assert.True(fav.Available)
            Assert.Contains(name, Pane(f.ListView3))

            f.ToolStripTextBox1.Text = b
            Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
            ' The bookmark button's Click handler is called by its name plus _Click.
            Ui.CallPrivate(f, fav.Name & "_Click", f, EventArgs.Empty)
            ' The expected value is a in the program's notation with a trailing backslash,
            ' followed by the bookmarked subfolder.
            Assert.Equal(Linux(a) & "Ordner\", r.Location.Text)

            ' Managing bookmarks shows the work folder in the left pane, and the new .Bookmark
            ' file is listed there.
            Ui.CallPrivate(f, "LesezeichenVerwaltenToolStripButton_Click", f, EventArgs.Empty)
            Assert.Equal(r.WorkDir.Text.Replace("/", "\"), r.Location.Text)
            Assert.Contains(name & ".Bookmark", Pane(f.ListView1))
        Finally
            ' The file lives in the shared work folder rather than a test folder, so it is removed
            ' even when an assertion fails.
            IO.File.Delete(file)
        End Try
        ' Rereading favorites after the file is gone must drop the entry, which shows that the
        ' list is built from the files in the work folder.
        f.EinlesenFavoriten()
        Assert.DoesNotContain(name, Pane(f.ListView3))
    End Sub

    <Fact>
    Public Sub Second_tab_in_each_pane_keeps_its_own_folder()
        ' The selection is made before the new tab opens, so that returning to the first tab can
        ' be checked to restore it.
        Sel(f.ListView1, "eins.txt")
        Ui.CallPrivate(f, "NeuerTabToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.True(f.Tab1b.Visible)
        f.ToolStripTextBox1.Text = b
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty) ' the second tab goes to b
        ' Switching back to the first tab restores both its folder a and its selection.
        Ui.CallPrivate(f, "Tab1_MouseDown", f, Lmb)
        Assert.Equal(Linux(a), r.Location.Text)
        Assert.Equal({"eins.txt"}, f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Ui.CallPrivate(f, "Tab1b_MouseDown", f, Lmb)
        Assert.Equal(Linux(b), r.Location.Text)
        Ui.CallPrivate(f, "TabschließenToolStripMenuItem_Click", f, EventArgs.Empty) ' closes the shown second tab
        Assert.False(f.Tab1b.Visible)
        Assert.Equal(Linux(a), r.Location.Text)

        ' Fenster "2" makes the right pane active, so the next new tab is Tab2b.
        r.Fenster.Text = "2"
        Ui.CallPrivate(f, "NeuerTabToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.True(f.Tab2b.Visible)
        ' The second right tab is pointed at a by writing Location_b and rereading. Switching tabs
        ' must then swap between b for the first tab and a for the second.
        r.Location_b.Text = Linux(a) : f.EinlesenLokal()
        Ui.CallPrivate(f, "Tab2_MouseDown", f, Lmb)
        Assert.Equal(Linux(b), r.Location_b.Text)
        Ui.CallPrivate(f, "Tab2b_MouseDown", f, Lmb)
        Assert.Equal(Linux(a), r.Location_b.Text)
    End Sub

    <Fact>
    Public Sub Move_F6_goes_to_the_other_pane_or_a_chosen_folder()
        ' A third folder for the case where the destination is typed in, apart from both panes.
        Dim c = Directory.CreateDirectory(Path.Combine(top, "c" & Guid.NewGuid().ToString("N").Substring(0, 6))).FullName
        Sel(f.ListView1, "eins.txt")
        ' The dialog's title is checked to confirm it is the move dialog. OK then accepts the
        ' prefilled destination, which is b.
        WhenShown(Function() OCx64.My.MyProject.Forms.Form41, Sub(x)
                                                                 Assert.Equal("Verschieben", x.Text)
                                                                 CType(x, OCx64.Form41).Button1.PerformClick() ' the other pane, filled in
                                                             End Sub)
        f.hotkeyInFileWindow(Keys.F6)
        ' After the move the source is gone, the content has arrived intact in b, and the left
        ' list no longer shows the file.
        Assert.False(File.Exists(Path.Combine(a, "eins.txt")))
        Assert.Equal("12345", File.ReadAllText(Path.Combine(b, "eins.txt")))
        Assert.DoesNotContain("eins.txt", Pane(f.ListView1))

        ' A file and a folder move together to the typed folder c, this time through Verschieben
        ' directly; the whole folder leaves a.
        Sel(f.ListView1, "zwei.txt", "Ordner")
        WhenShown(Function() OCx64.My.MyProject.Forms.Form41, Sub(x)
                                                                 CType(x, OCx64.Form41).TextBox1.Text = c
                                                                 CType(x, OCx64.Form41).Button1.PerformClick()
                                                             End Sub)
        f.Verschieben()
        Assert.True(File.Exists(Path.Combine(c, "zwei.txt")))
        Assert.True(Directory.Exists(Path.Combine(c, "Ordner")))
        Assert.False(Directory.Exists(Path.Combine(a, "Ordner")))
    End Sub

    <Fact>
    Public Sub Secure_delete_overwrites_then_deletes_only_when_confirmed()
        ' The nested folder and file make the delete recurse below the selected folder and
        ' overwrite the files it finds there.
        Directory.CreateDirectory(Path.Combine(a, "Ordner", "innen"))
        File.WriteAllText(Path.Combine(a, "Ordner", "innen", "geheim.txt"), "geheim")
        Sel(f.ListView1, "eins.txt")
        ' Ui.Seen holds exactly the one confirm text, with the count 1 for the single selected
        ' item. The file stays untouched.
        Ui.CallPrivate(f, "SicherLöschenToolStripMenuItem_Click", f, EventArgs.Empty) ' box closed: No
        Assert.Equal({"1 Element(e) werden überschrieben und gelöscht." & vbCrLf & "Eine Wiederherstellung ist nicht möglich. Möchten Sie fortfahren?"}, Ui.Seen)
        Assert.Equal("12345", File.ReadAllText(Path.Combine(a, "eins.txt")))

        ' A second name for the same data shows what was written before the delete.
        Dim link = Path.Combine(top, Path.GetFileName(a) & ".link")
        ' WaitForExit ensures the hard link exists before the delete runs.
        Diagnostics.Process.Start("ln", """" & Path.Combine(a, "Ordner", "innen", "geheim.txt") & """ """ & link & """").WaitForExit()
        Sel(f.ListView1, "eins.txt", "Ordner")
        ' AnswerYes answers the confirm box with Yes while the handler runs.
        Ui.AnswerYes(Sub() Ui.CallPrivate(f, "SicherLöschenToolStripMenuItem_Click", f, EventArgs.Empty))
        Assert.False(File.Exists(Path.Combine(a, "eins.txt")))
        Assert.False(Directory.Exists(Path.Combine(a, "Ordner")))
        ' Pane lists the parent entry first, then the one file left.
        Assert.Equal({"..", "zwei.txt"}, Pane(f.ListView1))
        ' New Byte(5) is six zero bytes, the length of "geheim". So the data was overwritten at
        ' full length with zeros before the names were removed.
        Assert.Equal(New Byte(5) {}, File.ReadAllBytes(link))
    End Sub

    <Fact>
    Public Sub Ctrl_key_help_follows_the_active_panes_description_column()
        ' The description column is hidden in the left pane and shown in the right pane. The key
        ' help must follow whichever pane is active.
        f.ListView1.Columns(4).Width = 0
        f.ListView2.Columns(4).Width = 80
        Dim bf = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(OCx64.Form1).GetField("Taste", bf).SetValue(f, 2)
        f.hotkeyInFileWindow(Keys.ControlKey)
        Assert.DoesNotContain("Strg+F7", f.Label3.Text)
        ' With the right pane active, the description column has width, so the Ctrl+F7 entry
        ' appears.
        r.Fenster.Text = "2"
        f.hotkeyInFileWindow(Keys.ControlKey)
        Assert.Contains("Strg+F7 Sortieren nach Beschreibung", f.Label3.Text)
    End Sub

    ''' <summary>
    ''' Writes a blank 6×4 PNG into a and returns its path. The width 6 is what the viewer test
    ''' reads back.
    ''' </summary>
    Private Function Png(name As String) As String
        Dim p = Path.Combine(a, name)
        Using bm As New Drawing.Bitmap(6, 4)
            bm.Save(p, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    <Fact>
    Public Sub View_with_F3_and_from_the_preview()
        Png("bild.png")
        ' The list is reread so the new file can be selected.
        f.EinlesenLokal()
        Sel(f.ListView1, "bild.png")
        Dim seen As New List(Of String)
        Dim viewer = OCx64.My.MyProject.Forms.Form47
        ' Each time the viewer shows, its title and picture width are recorded. Close is queued
        ' with BeginInvoke so it runs after Shown returns, which lets the viewer's show return to
        ' the caller.
        AddHandler viewer.Shown, Sub()
                                     seen.Add(viewer.Text & " " & viewer.PictureBox1.Image.Width)
                                     viewer.BeginInvoke(New Action(AddressOf viewer.Close))
                                 End Sub
        f.hotkeyInFileWindow(Keys.F3)
        f.Quickview(Path.Combine(a, "bild.png").Replace("/", "\"), 1) ' the preview of the file (1: without loading the picture)
        Dim v = CStr(GetType(OCx64.Form1).GetField("lastQuickviewDn", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
        Ui.CallPrivate(f, "PictureBox1_DoubleClick", f, EventArgs.Empty)
        Assert.True(seen.Count = 2, String.Join("|", seen) & " last=" & v)
        ' Both views show the same title and the full width 6, so the preview's double-click opens
        ' the previewed file in the viewer.
        Assert.Equal({"bild.png - Betrachten 6", "bild.png - Betrachten 6"}, seen)

        ' A .csv that another program holds locked leaves the preview at once.
        File.WriteAllText(Path.Combine(a, "daten.csv"), "a;b;" & vbCrLf)
        ' The task preview is switched on so that Quickview actually tries to load the .csv.
        f.AufgabenVorschauToolStripMenuItem.Checked = True
        ' FileShare.None holds the file for the whole Quickview call; the grid must stay hidden.
        Using lock As New FileStream(Path.Combine(a, "daten.csv"), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            f.Quickview(Path.Combine(a, "daten.csv").Replace("/", "\"), 0)
        End Using
        Assert.False(f.DataGridView1.Visible)
    End Sub

    <Fact>
    Public Sub Left_preview_follows_the_selection_and_the_right_pane_renames_and_sorts()
        Sel(f.ListView1, "eins.txt")
        ' Polls for up to 3 seconds, with Ui.Pump letting the handlers run, because the left
        ' preview label does not change at once on selection.
        Dim till = Now.AddSeconds(3)
        Do While f.Label1.Text <> "eins.txt" And Now < till : Ui.Pump(50) : Loop
        Assert.Equal("eins.txt", f.Label1.Text)

        File.WriteAllText(Path.Combine(b, "alt.txt"), "123")
        File.WriteAllText(Path.Combine(b, "klein.txt"), "1")
        ' The right pane is made active and reread so ListView2 holds alt.txt and klein.txt.
        r.Fenster.Text = "2" : f.EinlesenLokal()
        Dim it = f.ListView2.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "alt.txt")
        ' A user rename is reproduced by calling the before and after label-edit handlers with the
        ' item index and the new text; the file is renamed on disk.
        Ui.CallPrivate(f, "ListView2_BeforeLabelEdit", f, New LabelEditEventArgs(it.Index))
        Ui.CallPrivate(f, "ListView2_AfterLabelEdit", f, New LabelEditEventArgs(it.Index, "neu.txt"))
        Assert.True(File.Exists(Path.Combine(b, "neu.txt")))
        Assert.False(File.Exists(Path.Combine(b, "alt.txt")))
        ' At 500 bytes this file is larger than the 1-byte and 3-byte files, so sorting by column
        ' 1 orders them klein (1), neu (3), gross (500).
        File.WriteAllText(Path.Combine(b, "gross.txt"), New String("x"c, 500))
        f.EinlesenLokal()
        Ui.CallPrivate(f, "ListView2_ColumnClick", f, New ColumnClickEventArgs(1))
        ' Only .txt names are compared, which leaves out the parent entry.
        Assert.Equal({"klein.txt", "neu.txt", "gross.txt"}, Pane(f.ListView2).Where(Function(n) n.EndsWith(".txt")).ToArray())
        ' The chosen sort column is stored as Sort2.
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Sort2"))
    End Sub

    <Fact>
    Public Sub Splitter_resizes_stacked_panes_full_screen_buttons_and_toolbar_delete()
        ' The stored layout is set to "0" before the menu click, so the click starts from a known
        ' state; the click shows the splitter Panel5.
        Ui.SetReg("Settings", "Dateifenster_übereinander", "0")
        Ui.CallPrivate(f, "DateifensterÜbereinanderToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.True(f.Panel5.Visible)
        Dim h = f.Dateifenster2.Height
        ' Mouse down at y = 10, then move and up at y = -30, is a 40-pixel drag upward. The lower
        ' pane grows by exactly that amount.
        Ui.CallPrivate(f, "Panel5_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 5, 10, 0))
        Ui.CallPrivate(f, "Panel5_MouseMove", f, New MouseEventArgs(MouseButtons.Left, 0, 5, -30, 0))
        Ui.CallPrivate(f, "Panel5_MouseUp", f, New MouseEventArgs(MouseButtons.Left, 1, 5, -30, 0))
        Assert.Equal(h + 40, f.Dateifenster2.Height)
        ' The saved value is the lower pane's share of both heights, compared to three decimals.
        Assert.Equal(f.Dateifenster2.Height / (f.Dateifenster1.Height + f.Dateifenster2.Height), CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite")), 3)

        Sel(f.ListView1, "zwei.txt")
        ' The delete confirm Form7 is accepted from inside its modal loop. The toolbar button acts
        ' on MouseDown.
        WhenShown(Function() OCx64.My.MyProject.Forms.Form7, Sub(x) CType(x, OCx64.Form7).Button1.PerformClick())
        Ui.CallPrivate(f, "ToolStripButton3_MouseDown", f, Lmb)
        Assert.False(File.Exists(Path.Combine(a, "zwei.txt")))

        ' Full-screen mode shows windowPanel, which holds the window buttons pressed below.
        f.vollbildModus()
        Assert.True(f.windowPanel.Visible)
        Ui.CallPrivate(f, "PictureBox7_MouseDown", f, Lmb) ' restore
        Assert.False(f.GanzerBildschirmToolStripMenuItem.Checked)
        ' Full screen is entered again before the battery widget and minimise steps.
        f.vollbildModus()
        Ui.CallPrivate(f, "BatteriestandToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.True(OCx64.My.MyProject.Forms.Form33.Visible)
        Ui.CallPrivate(f, "PictureBox6_MouseDown", f, Lmb) ' minimise (no window manager here), with the battery widget
        Assert.False(OCx64.My.MyProject.Forms.Form33.Visible)
        ' The window is set back to Normal so the close button is pressed on a normal window.
        f.WindowState = FormWindowState.Normal
        Ui.CallPrivate(f, "PictureBox4_MouseDown", f, Lmb) ' close
        Assert.True(f.IsDisposed)
        ' Closing through the panel's button still records Full_Screen as "1".
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen"))
    End Sub

    ''' <summary>
    ''' A white 200×140 page whose margin box starts at (10, 10) and is 180×120. The print handler
    ''' draws on this bitmap's Graphics.
    ''' </summary>
    Private Function Page(bm As Drawing.Bitmap) As Drawing.Printing.PrintPageEventArgs
        Dim g = Drawing.Graphics.FromImage(bm)
        g.Clear(Drawing.Color.White)
        Return New Drawing.Printing.PrintPageEventArgs(g, New Drawing.Rectangle(10, 10, 180, 120), New Drawing.Rectangle(0, 0, 200, 140), New Drawing.Printing.PageSettings())
    End Function

    ''' <summary>
    ''' Counts dark pixels, those with red below 128, as a measure of how much the page handler
    ''' drew.
    ''' </summary>
    Private Function Inked(bm As Drawing.Bitmap) As Integer
        Dim n = 0
        For x = 0 To bm.Width - 1
            For y = 0 To bm.Height - 1
                If bm.GetPixel(x, y).R < 128 Then n += 1
            Next
        Next
        Return n
    End Function

    <Fact>
    Public Sub Print_page_draws_the_selected_file_over_as_many_pages_as_it_needs_and_the_task_link_prints()
        ' Forty lines of text are more than the 120-pixel-high margin box holds, so the document
        ' must continue on further pages.
        File.WriteAllText(Path.Combine(a, "lang.txt"), String.Join(vbCrLf, Enumerable.Range(1, 40).Select(Function(i) "Zeile " & i)))
        f.EinlesenLokal()
        Sel(f.ListView1, "lang.txt")
        ' p2 is redrawn for each later page; only the first page's ink is counted.
        Dim p1 As New Drawing.Bitmap(200, 140), p2 As New Drawing.Bitmap(200, 140)
        Dim e1 = Page(p1)
        Ui.CallPrivate(f, "PrintDocument1_PrintPage", f.PrintDocument1, e1)
        Assert.True(e1.HasMorePages)
        Dim e2 As Drawing.Printing.PrintPageEventArgs
        Dim pages = 1
        ' Pages are printed until HasMorePages turns false, with a cap at 20 calls. If the cap is
        ' hit, pages is 20 and InRange fails.
        Do
            e2 = Page(p2)
            Ui.CallPrivate(f, "PrintDocument1_PrintPage", f.PrintDocument1, e2)
            pages += 1
        Loop While e2.HasMorePages And pages < 20
        Assert.InRange(pages, 2, 19)
        Assert.True(Inked(p1) > 20)

        Using bm As New Drawing.Bitmap(4, 4)
            Using g = Drawing.Graphics.FromImage(bm) : g.Clear(Drawing.Color.Black) : End Using
            bm.Save(Path.Combine(a, "schwarz.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        f.EinlesenLokal()
        Sel(f.ListView1, "schwarz.png")
        Dim p3 As New Drawing.Bitmap(200, 140)
        Dim e3 = Page(p3)
        Ui.CallPrivate(f, "PrintDocument1_PrintPage", f.PrintDocument1, e3)
        Assert.False(e3.HasMorePages)
        ' The 4×4 square is scaled to the margin height of 120, so it spans 10 to 130 on both
        ' axes; (60, 60) lies inside it.
        Assert.Equal(Drawing.Color.FromArgb(255, 0, 0, 0).ToArgb(), p3.GetPixel(60, 60).ToArgb()) ' fitted: 120 px high from (10, 10)

        ' The task panel's German link reaches Drucken, which refuses while the trial has expired.
        f.DateiinhaltToolStripMenuItem.Enabled = False
        ' Ui.Seen holds exactly this one box, so nothing else was shown.
        f.taskselExec("Diese Datei drucken")
        Assert.Equal({"Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!"}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Plug_ins_show_their_own_menu_separators_only()
        ' The folder under My Documents from which LoadPlugins reads .ocpl files.
        Dim dir = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "Operation Center x64 Platform", "Plug-Ins")
        Dim pl = Path.Combine(dir, "t" & Guid.NewGuid().ToString("N").Substring(0, 8) & ".ocpl")
        Try
            Directory.CreateDirectory(dir)
            ' A header line, then the plug-in's own lines. The two menue_ flags ask for entries in
            ' the file menu and the context menu.
            File.WriteAllLines(pl, {"#Operation Center Plug-In/Platform x64", "Test", "Test-Plug-In", "/bin/true", "menue_file=true", "menue_context=true", ""})
            f.LoadPlugins()
            Assert.True(f.PluginD1ToolStripMenuItem.Available)
            Assert.True(f.ToolStripMenuItem17.Available) ' above the file menu's plug-ins
            Assert.True(f.ToolStripMenuItem23.Available) ' above the context menu's plug-ins
        Finally
            ' Deleted in Finally. The next LoadPlugins, run without the file, must hide both
            ' plug-in separators while the context menu's own separator stays.
            File.Delete(pl)
        End Try
        f.LoadPlugins()
        Assert.False(f.ToolStripMenuItem17.Available)
        Assert.False(f.ToolStripMenuItem23.Available)
        Assert.True(f.ToolStripMenuItem12.Available) ' the context menu's own separator stays
    End Sub
End Class
