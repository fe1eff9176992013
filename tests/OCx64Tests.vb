''' <summary>
''' Shared by the OCx64 main-window tests: starts the program as Form30 does once its checks have
''' passed (Form2.initRes, Form1.loadDesign, LoadPlugins, Show), with Timer6's welcome, licence
''' and trial checks off, so the tests begin behind them; and quits it again.
''' </summary>
Friend Module OCx64Start
    ''' <summary>
    ''' Registry values of the keys below, read before the program starts so that Quit can put them
    ''' back; Chr(0) marks a key that had no value at all.
    ''' </summary>
    Private ReadOnly saved As New Dictionary(Of String, String)
    ''' <summary>
    ''' Every Settings key that Start or a test writes: Quit restores exactly these, so a test that
    ''' writes a Settings key missing from this list leaves it changed.
    ''' </summary>
    Private ReadOnly keys As String() = {"LastDirectory", "LastDirectory0", "Layout", "2nd", "Font_Size", "Design", "Sort", "Sort2", "Window1_List", "Show_Menu_always", "Window_left", "Window_top", "Window_width", "Window_height", "Window_maximized", "Full_Screen", "Longer_Timeout", "Show_Batt", "Batt_Left", "Batt_Top", "Multi_Rename", "Multi_Rename_Option", "Dateifenster_übereinander", "Dateifenster_Breite"}

    ''' <summary>
    ''' a is the folder for the first pane and b the one for the second; the returned Form1 shows
    ''' both, with the first pane active.
    ''' </summary>
    Function Start(a As String, b As String) As OCx64.Form1
        ' Cleared first so that a value read for an earlier test cannot be restored in place of
        ' this run's own.
        saved.Clear()
        For Each k In keys
            ' The Chr(0) default tells an absent key apart from one holding an empty string, which
            ' GetSetting would otherwise return in both cases.
            saved(k) = GetSetting("Operation Center x64 Platform", "Settings", k, Chr(0))
        Next
        ' The trailing "/" gives each start folder a closing separator, matching the "\"-ended
        ' form that Linux() builds for the assertions.
        Ui.SetReg("Settings", "LastDirectory", a & "/")
        Ui.SetReg("Settings", "LastDirectory0", b & "/")
        ' "2nd" = "1" turns the second pane on, so ListView2 is filled too.
        Ui.SetReg("Settings", "2nd", "1")
        Ui.CloseBoxes()
        ' Form2 is the My.Forms default instance, so the test class gets this same object back
        ' later and reads the panes' folders (Location, Location_b) and the active pane (Fenster)
        ' from it.
        Dim r = OCx64.My.MyProject.Forms.Form2
        r.initRes()
        Dim f = OCx64.My.MyProject.Forms.Form1
        f.loadDesign()
        f.LoadPlugins()
        f.Show()
        f.Timer6.Enabled = False ' welcome, licence and trial checks
        ' Lets the newly shown window handle its waiting messages before the timers and panes are
        ' touched.
        Ui.Pump(400)
        f.Timer8.Enabled = False ' polls Temporary\Quit_all, which other test runs may set
        ' Other programs' runs share the registry and may have changed LastDirectory meanwhile.
        ' Each pane is read right after its folder is set, as secPathCheck requires.
        r.Fenster.Text = "2" : r.Location_b.Text = b & "/" : f.EinlesenLokal()
        r.Fenster.Text = "1" : r.Location.Text = a & "/" : f.EinlesenLokal()
        Return f
    End Function

    Sub Quit(f As OCx64.Form1)
        ' A test may already have closed and disposed the window, as the Quit_all test does;
        ' closing it again is skipped.
        If Not f.IsDisposed Then f.Close()
        ' Quitting (Ende) ends with Application.Exit, whose quit message would end the next
        ' dialog of a later test at once: a short dialog of the test takes it.
        Using sink As New Form With {.ShowInTaskbar = False, .Opacity = 0}
            ' The timer closes the hidden dialog after 50 ms, so ShowDialog returns on its own,
            ' having taken the pending quit message in its modal loop.
            Dim t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub() sink.Close()
            t.Start() : sink.ShowDialog() : t.Stop()
        End Using
        ' Restores each saved key: a recorded value is written back, and a key that was absent
        ' before is deleted only if a value now exists. DeleteSetting raises an error for a
        ' missing key, hence the GetSetting check.
        For Each k In saved
            If k.Value <> Chr(0) Then Ui.SetReg("Settings", k.Key, k.Value) Else If GetSetting("Operation Center x64 Platform", "Settings", k.Key) <> "" Then DeleteSetting("Operation Center x64 Platform", "Settings", k.Key)
        Next
        ' Lowered again so that a raised flag, as the Quit_all test leaves it, does not stay in
        ' the shared registry.
        Ui.SetReg("Temporary", "Quit_all", "0")
    End Sub

    ''' <summary>The pane form of a Linux folder: backslashes, ending in one.</summary>
    Function Linux(p As String) As String
        ' For example, "/tmp/x/a1b2c3" becomes "\tmp\x\a1b2c3\", the form that Location and
        ' Location_b hold.
        Return p.Replace("/", "\") & "\"
    End Function

    ''' <summary>
    ''' Item texts in display order, ".." included, so assertions can compare a whole pane at once.
    ''' </summary>
    Function Pane(lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function
End Module

''' <summary>OCx64, the two-pane file manager: the main window's jobs, behind the start checks.</summary>
<Collection("UI")>
Public Class OCx64Tests
    Implements IDisposable

    ''' <summary>
    ''' Shared by all instances; every test adds its own two folders under it.
    ''' </summary>
    Private Shared ReadOnly top As String = Ui.TempDir() ' the panes' parent stays small
    ''' <summary>
    ''' A six-character slice of a new GUID gives each test instance fresh folders. xUnit makes one
    ''' instance per test, so no test sees another's files.
    ''' </summary>
    Private ReadOnly a As String = Directory.CreateDirectory(Path.Combine(top, "a" & Guid.NewGuid().ToString("N").Substring(0, 6))).FullName
    Private ReadOnly b As String = Directory.CreateDirectory(Path.Combine(top, "b" & Guid.NewGuid().ToString("N").Substring(0, 6))).FullName
    Private ReadOnly f As OCx64.Form1
    Private ReadOnly r As OCx64.Form2

    ''' <summary>
    ''' The fixture files exist before Start, so the first listing already holds them. eins.txt has
    ''' 5 bytes and the fixed time 2020-01-01 15:30, and Descriptions.oc pairs a file name with its
    ''' description on the following line.
    ''' </summary>
    Public Sub New()
        File.WriteAllText(Path.Combine(a, "eins.txt"), "12345")
        File.SetLastWriteTime(Path.Combine(a, "eins.txt"), New DateTime(2020, 1, 1, 15, 30, 0))
        File.WriteAllText(Path.Combine(a, "zwei.csv"), "1;2")
        Directory.CreateDirectory(Path.Combine(a, "Ordner"))
        File.WriteAllText(Path.Combine(a, "Descriptions.oc"), "eins.txt" & vbCrLf & "Die erste Datei" & vbCrLf)
        f = OCx64Start.Start(a, b)
        ' The same default instance that Start used, kept for the assertions on folders and the
        ' active pane.
        r = OCx64.My.MyProject.Forms.Form2
    End Sub

    ''' <summary>
    ''' xUnit calls this after every test, so each test quits the program and gets its registry
    ''' values back.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        OCx64Start.Quit(f)
    End Sub

    ''' <summary>
    ''' First throws when no item has that name, which fails the test at that point.
    ''' </summary>
    Private Function Item(lv As ListView, name As String) As ListViewItem
        Return lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = name)
    End Function

    <Fact>
    Public Sub Both_panes_list_their_folders_with_size_type_date_description_and_free_space()
        Assert.Equal(Linux(a), r.Location.Text)
        Assert.Equal(Linux(b), r.Location_b.Text)
        ' ".." comes first, then folders, then files by name, and Descriptions.oc is listed as
        ' well.
        Assert.Equal({"..", "Ordner", "Descriptions.oc", "eins.txt", "zwei.csv"}, Pane(f.ListView1)) ' not hidden on Linux
        Dim eins = Item(f.ListView1, "eins.txt")
        ' "12345" is 5 bytes, and the size column shows the plain count.
        Assert.Equal("5", eins.SubItems(1).Text)
        Assert.Equal("Textdatei", eins.SubItems(2).Text)
        ' Column 6 holds yyyyMMddHHmmss: 2020-01-01 15:30:00 gives "20200101153000".
        Assert.Equal("20200101153000", eins.SubItems(6).Text) ' the sort key of the date column, 24-hour clock
        Assert.Equal("Die erste Datei", eins.SubItems(4).Text)
        ' ".." is not counted: Ordner plus three files makes 4 objects.
        Assert.Matches("^4 Objekte, darunter 1 Ordner und 3 Dateien \(.*\), [0-9.,]+ [KMG]B frei\.$", f.Status1.Text)
        ' The b folder is empty, so only ".." is listed and the status line starts with the
        ' no-objects text.
        Assert.Equal({".."}, Pane(f.ListView2))
        Assert.StartsWith("Keine Objekte gefunden, ", f.Status2.Text)

        ' The new file and the folder's new time only show up after the refresh handler runs;
        ' 13:05 gives "20200101130500".
        File.WriteAllText(Path.Combine(a, "drei.txt"), "")
        Directory.SetLastWriteTime(Path.Combine(a, "Ordner"), New DateTime(2020, 1, 1, 13, 5, 0))
        Ui.CallPrivate(f, "NeuEinlesenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Contains("drei.txt", Pane(f.ListView1))
        Assert.Equal("20200101130500", Item(f.ListView1, "Ordner").SubItems(6).Text) ' a folder's date key, 24-hour clock too
    End Sub

    ''' <summary>
    ''' A single left click at (1,1), for handlers that take MouseEventArgs.
    ''' </summary>
    Private Shared ReadOnly Lmb As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)

    ''' <summary>
    ''' Selects exactly the named item and runs that pane's double-click handler, which acts on the
    ''' selection.
    ''' </summary>
    Private Sub Open(lv As ListView, name As String)
        For Each i As ListViewItem In lv.Items : i.Selected = (i.Text = name) : Next
        Ui.CallPrivate(f, If(lv Is f.ListView1, "ListView1_DoubleClick", "ListView2_DoubleClick"), f, EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub Browse_into_a_folder_and_up_by_dotdot_Backspace_parent_and_root()
        ' Reading Handle forces the list's window to be created.
        f.ListView1.Handle.ToString() ' Mono keeps a selection only once the list has its window
        Open(f.ListView1, "Ordner")
        Assert.Equal(Linux(a) & "Ordner\", r.Location.Text)
        ' Ordner is empty, so only ".." remains.
        Assert.Equal({".."}, Pane(f.ListView1))
        Open(f.ListView1, "..")
        Assert.Equal(Linux(a), r.Location.Text)
        Open(f.ListView1, "Ordner")
        ' Backspace in the list leads back to the parent, a.
        Ui.CallPrivate(f, "ListView1_KeyDown", f, New KeyEventArgs(Keys.Back))
        Assert.Equal(Linux(a), r.Location.Text)
        ' Fenster picks the pane on which Übergeordnet and Stammordner act.
        r.Fenster.Text = "1"
        f.Übergeordnet()
        ' The parent of a is the shared top folder.
        Assert.Equal(Linux(Path.GetDirectoryName(a)), r.Location.Text)
        f.Stammordner()
        ' The root is "\". It lists "tmp" and, having no parent, no "..".
        Assert.Equal("\", r.Location.Text)
        Assert.Contains("tmp", Pane(f.ListView1))
        Assert.DoesNotContain("..", Pane(f.ListView1))
        Ui.CallPrivate(f, "DokumenteToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal(Linux(FileIO.SpecialDirectories.MyDocuments), r.Location.Text)
    End Sub

    <Fact>
    Public Sub Address_box_drive_buttons_and_navigation_panel_change_the_folder()
        ' The address box takes a full path, "..", or a name inside the current folder. After b,
        ' ".." leads to top, and a's bare name then resolves inside top back to a.
        f.ToolStripTextBox1.Text = b
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal(Linux(b), r.Location.Text)
        f.ToolStripTextBox1.Text = ".."
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal(Linux(Path.GetDirectoryName(b)), r.Location.Text)
        f.ToolStripTextBox1.Text = Path.GetFileName(a) ' a name in the pane's folder
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal(Linux(a), r.Location.Text)
        ' A missing path gives the not-found message, shown with backslashes and no trailing
        ' separator, and leaves the pane on a.
        f.ToolStripTextBox1.Text = a & "/fehlt"
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal({"Der Pfad """ & Linux(a) & "fehlt"" wurde nicht gefunden."}, Ui.Seen)
        Assert.Equal(Linux(a), r.Location.Text)

        Assert.Equal("/", Strings.Left(f.nav1A.Text, 1)) ' the root mount, as a drive button
        ' The nav2A label moves the second pane to the root.
        Ui.CallPrivate(f, "Label7_MouseDown", f, Lmb) ' nav2A
        Assert.Equal("\", r.Location_b.Text)
        f.showNavLeft()
        Assert.True(f.NavContainer.Visible)
        ' Picking Documents from the navigation panel moves pane 1 there and hides the panel
        ' again.
        f.NavCDrv1cl() ' Documents
        Assert.Equal(Linux(FileIO.SpecialDirectories.MyDocuments), r.Location.Text)
        Assert.False(f.NavContainer.Visible)
    End Sub

    <Fact>
    Public Sub Sort_by_column_and_View_menu_list_or_details_layouts_panes_menu_bar_and_colours_are_kept()
        ' At 3000 bytes, gross.txt sorts after eins.txt (5 bytes) by the size column, column 1.
        File.WriteAllText(Path.Combine(a, "gross.txt"), New String("x"c, 3000))
        Ui.CallPrivate(f, "NeuEinlesenToolStripMenuItem_Click", f, EventArgs.Empty)
        Ui.CallPrivate(f, "ListView1_ColumnClick", f, New ColumnClickEventArgs(1))
        Dim names = Pane(f.ListView1).Where(Function(n) n.EndsWith(".txt")).ToArray()
        Assert.Equal({"eins.txt", "gross.txt"}, names)
        ' The clicked column index is saved as "Sort": column 1 gives "1" and column 0 gives "0".
        ' The type menu item then saves "2".
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Sort"))
        Ui.CallPrivate(f, "ListView1_ColumnClick", f, New ColumnClickEventArgs(0))
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Sort"))
        r.Fenster.Text = "1"
        Ui.CallPrivate(f, "TypToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal("2", GetSetting("Operation Center x64 Platform", "Settings", "Sort"))

        f.Liste()
        Assert.Equal(View.List, f.ListView1.View)
        f.Details()
        Assert.Equal(View.Details, f.ListView1.View)
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Window1_List"))

        ' Layout 3 turns the second pane on; the menu item then turns it off again, saving "2nd" =
        ' "0" and hiding Dateifenster2.
        f.Layout3ToolStripButton_Click(f, EventArgs.Empty)
        Assert.True(f.ZweitesDateifensterToolStripMenuItem1.Checked)
        Ui.CallPrivate(f, "ZweitesDateifensterToolStripMenuItem1_Click", f, EventArgs.Empty)
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "2nd"))
        Assert.False(f.Dateifenster2.Visible)
        Ui.CallPrivate(f, "AufgabenVorschauToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Layout"))
        Assert.False(f.AufgabenVorschauToolStripMenuItem.Checked)

        ' Toggled twice. GetSetting returns "" both for an empty value and for a missing key, so
        ' the last assertion accepts either.
        f.MenüleisteNichtAusblendenToolStripMenuItem_Click(f, EventArgs.Empty)
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always"))
        f.MenüleisteNichtAusblendenToolStripMenuItem_Click(f, EventArgs.Empty)
        Assert.Equal("", GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always"))

        ' The "Blau" design gives backCol2 the colour 57,72,125 once loadDesign runs again.
        Ui.SetReg("Settings", "Design", "Blau")
        f.loadDesign()
        Assert.Equal(Drawing.Color.FromArgb(57, 72, 125), r.backCol2.BackColor)
    End Sub

    <Fact>
    Public Sub History_keeps_each_folder_once_and_opens_one()
        ' Emptied first, so only this test's moves count.
        r.verlaufsListe.Items.Clear()
        f.ToolStripTextBox1.Text = b
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        f.ToolStripTextBox1.Text = a
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        f.ToolStripTextBox1.Text = b
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        ' Three moves over two folders leave two entries, each folder once, in the order asserted.
        Assert.Equal({Linux(a), Linux(b)}, r.verlaufsListe.Items.Cast(Of String).ToArray())
        f.showVerlaufMenu()
        Assert.True(f.VerlaufMenu.Visible)
        ' The entry is chosen by text, since the test does not fix which menu item holds a. Its
        ' handler name is built from the control's Name.
        Dim entry = {f.Verlauf0, f.Verlauf1}.First(Function(v) v.Text = Linux(a))
        Ui.CallPrivate(f, entry.Name & "_Click", f, EventArgs.Empty)
        Assert.Equal(Linux(a), r.Location.Text)
        Assert.False(f.VerlaufMenu.Visible)
    End Sub

    <Fact>
    Public Sub Select_all_none_invert_by_type_by_date_and_compare_folders()
        ' Both lists need a window before selections are kept.
        f.ListView1.Handle.ToString() : f.ListView2.Handle.ToString()
        r.Fenster.Text = "1"
        f.AllesMarkieren()
        ' Select all leaves ".." out, so the count is one less than the pane's items.
        Assert.Equal(Pane(f.ListView1).Length - 1, f.ListView1.SelectedItems.Count) ' all but ".."
        f.MarkierungAufheben()
        Assert.Equal(0, f.ListView1.SelectedItems.Count)
        Item(f.ListView1, "eins.txt").Selected = True
        ' Inverting with only eins.txt selected deselects it and selects the rest.
        f.MarkierungUmkehren()
        Assert.DoesNotContain("eins.txt", f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.Contains("zwei.csv", f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))
        f.MarkierungAufheben()
        Item(f.ListView1, "zwei.csv").Selected = True
        ' The same-type button selects the items of zwei.csv's type; only the .csv file matches.
        Ui.CallPrivate(f, "ToolStripButton36_Click", f, EventArgs.Empty) ' same type
        Assert.Equal({"zwei.csv"}, f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        ' The same-date button, run on zwei.csv written today, takes Descriptions.oc too but not
        ' eins.txt, which is dated 2020.
        Ui.CallPrivate(f, "ToolStripButton37_Click", f, EventArgs.Empty) ' same date: made today, not eins.txt
        Assert.Contains("Descriptions.oc", f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Assert.DoesNotContain("eins.txt", f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))

        ' Same name, content and time in both folders mark eins.txt as identical, while zwei.csv
        ' differs in content, 3 bytes against 6, and stays unmarked.
        File.Copy(Path.Combine(a, "eins.txt"), Path.Combine(b, "eins.txt"))
        For Each d In {a, b}
            File.SetLastWriteTime(Path.Combine(d, "eins.txt"), New DateTime(2020, 1, 1, 12, 0, 0))
        Next
        File.WriteAllText(Path.Combine(b, "zwei.csv"), "anders")
        ' Pane 2 is read again so it lists the new files, then pane 1 is made active for the
        ' compare.
        r.Fenster.Text = "2" : f.EinlesenLokal() : r.Fenster.Text = "1"
        Ui.CallPrivate(f, "OrdnervergleichenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal({"eins.txt"}, f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Assert.Equal({"eins.txt"}, f.ListView2.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray())
        Assert.Equal({"Offensichtlich identische Objekte wurden markiert."}, Ui.Seen)
    End Sub

    ''' <summary>Runs act on the program's form once the job has shown it (modally).</summary>
    Private Sub WhenShown(frm As Func(Of Form), act As Action(Of Form))
        ' Polls every 20 ms because the job shows its dialog modally and blocks the test's call.
        ' The ticks still run inside the modal loop, and stopping before act runs it once.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               ' frm is evaluated on each tick, so it reads the form as it is at
                               ' that moment.
                               If frm().Visible Then t.Stop() : act(frm())
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub Folder_sizes_go_into_the_size_column_and_can_be_cancelled()
        ' Ordner now holds 2000 bytes, plus 1000 in a subfolder, for 3000 in all. The expected
        ' text is formatted with "n0" in the same culture.
        File.WriteAllText(Path.Combine(a, "Ordner", "x.bin"), New String("x"c, 2000))
        Directory.CreateDirectory(Path.Combine(a, "Ordner", "innen"))
        File.WriteAllText(Path.Combine(a, "Ordner", "innen", "y.bin"), New String("y"c, 1000))
        f.ListView1.Handle.ToString()
        r.Fenster.Text = "1"
        f.ordnergrößenBerechnen(0) ' no folder selected: all folders of the pane
        Assert.Equal(3000L.ToString("n0"), Item(f.ListView1, "Ordner").SubItems(1).Text)
        Assert.Empty(Ui.Seen)

        ' The refresh clears the sizes written above, so the cancelled run is seen on an empty
        ' column.
        Ui.CallPrivate(f, "NeuEinlesenToolStripMenuItem_Click", f, EventArgs.Empty)
        Dim dlg = OCx64.My.MyProject.Forms.Form11
        ' Button1 of the progress dialog cancels; the column stays empty and the cancel message is
        ' recorded.
        WhenShown(Function() dlg, Sub(x) Ui.CallPrivate(x, "Button1_Click", x, EventArgs.Empty))
        f.ordnergrößenBerechnen(0)
        Assert.Equal({"Abbruch durch Nutzer."}, Ui.Seen)
        Assert.Equal("", Item(f.ListView1, "Ordner").SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub Batch_rename_gives_one_name_with_numbers_or_changes_the_case()
        f.ListView1.Handle.ToString()
        r.Fenster.Text = "1"
        ' Selects eins.txt and zwei.csv: Ordner has no dot, and ".." and Descriptions.oc are
        ' excluded.
        For Each i As ListViewItem In f.ListView1.Items : i.Selected = i.Text.Contains(".") And i.Text <> ".." And i.Text <> "Descriptions.oc" : Next
        Dim dlg = OCx64.My.MyProject.Forms.Form42
        dlg.initForm()
        ' One name with numbers: "Bild" gives "Bild (1).txt" and "Bild (2).csv", numbered in pane
        ' order with extensions kept.
        dlg.RadioButton1.Checked = True
        dlg.TextBox1.Text = "Bild"
        Ui.CallPrivate(dlg, "Button1_Click", dlg, EventArgs.Empty)
        Assert.Equal({"Bild (1).txt", "Bild (2).csv"}, Directory.GetFiles(a, "Bild*").Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x).ToArray())

        ' The pane is read again so it holds the new names before they are selected.
        f.EinlesenLokal()
        For Each i As ListViewItem In f.ListView1.Items : i.Selected = i.Text.StartsWith("Bild") : Next
        dlg = OCx64.My.MyProject.Forms.Form42
        dlg.initForm()
        ' The case option with full upper case turns "Bild (1).txt" into "BILD (1).TXT" and saves
        ' the option as "1".
        dlg.RadioButton2.Checked = True
        dlg.ComboBox1.Text = "Dateinamen komplett großschreiben"
        Ui.CallPrivate(dlg, "Button1_Click", dlg, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(a, "BILD (1).TXT")))
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Multi_Rename_Option"))
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Batch_rename_tells_when_a_file_could_not_be_renamed()
        f.ListView1.Handle.ToString()
        r.Fenster.Text = "1"
        For Each i As ListViewItem In f.ListView1.Items : i.Selected = i.Text = "eins.txt" Or i.Text = "zwei.csv" : Next
        ' eins.txt is still selected but gone, so only zwei.csv is renamed. It keeps number 2,
        ' since the files are numbered by position.
        File.Delete(Path.Combine(a, "eins.txt")) ' gone since the folder was listed
        Dim dlg = OCx64.My.MyProject.Forms.Form42
        dlg.initForm()
        dlg.RadioButton1.Checked = True
        dlg.TextBox1.Text = "Bild"
        Ui.CallPrivate(dlg, "Button1_Click", dlg, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(a, "Bild (2).csv")))
        Assert.Equal({"Mindestens eine Datei konnte nicht umbenannt werden."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Batch_rename_in_the_second_pane_needs_a_name()
        ' In the second pane with the name box left empty, nothing is renamed and the must-fill
        ' message is recorded.
        File.WriteAllText(Path.Combine(b, "c.txt"), "c")
        r.Fenster.Text = "2" : f.EinlesenLokal()
        f.ListView2.Handle.ToString()
        For Each i As ListViewItem In f.ListView2.Items : i.Selected = i.Text = "c.txt" : Next
        Dim dlg = OCx64.My.MyProject.Forms.Form42
        dlg.initForm()
        dlg.RadioButton1.Checked = True
        Ui.CallPrivate(dlg, "Button1_Click", dlg, EventArgs.Empty)
        Assert.Equal({"c.txt"}, Directory.GetFiles(b).Select(Function(x) Path.GetFileName(x)))
        Assert.Equal({"Sie müssen das Feld ""Neuer Dateiname"" ausfüllen, bevor Sie fortfahren können."}, Ui.Seen)
    End Sub

    ''' <summary>Empty stand-ins for those of the 22 program files that are not beside the program here (no build makes OCx64A.exe, few make a manifest).</summary>
    Private Function StandIns() As List(Of String)
        ' Twenty-two names looked for in the running program's folder.
        Dim names = {"OCx64.exe", "OCx64.exe.manifest", "OCx64A.exe", "OCx64A.exe.manifest", "OCx64Ext.exe", "OCx64Ext.exe.manifest", "OCCmpr.exe", "OCCmpr.exe.manifest", "OCEdit.exe", "OCEdit.exe.manifest", "OCFix.exe", "JALMETEC.exe", "JALMETEC.exe.manifest", "OCHelp.exe", "OCHelp.exe.manifest", "LorriBex.exe", "LorriBex.exe.manifest", "OCPreviewExt.exe", "OCSZ.exe", "OCSZ.exe.manifest", "zip", "OCx64.och"}
        ' Only files that did not exist are created and returned, so cleanup deletes nothing that
        ' was there before.
        Dim made = names.Select(Function(n) Path.Combine(My.Application.Info.DirectoryPath, n)).Where(Function(p) Not File.Exists(p)).ToList()
        For Each p In made : File.WriteAllText(p, "") : Next
        Return made
    End Function

    <Fact>
    Public Sub Self_diagnosis_reports_a_missing_program_file()
        Ui.SetReg("Settings", "Longer_Timeout", "9")
        Dim made = StandIns()
        Try
            ' The values stored here include the empty file that is deleted next, so the diagnosis
            ' finds it missing.
            f.updateSelftestValues()
            File.Delete(made(0))
            Ui.CallPrivate(f, "SelbstdiagnoseToolStripMenuItem_Click", f, EventArgs.Empty)
        Finally
            ' File.Delete does not complain about a file that is already gone, so the deleted
            ' made(0) does no harm here.
            For Each p In made : File.Delete(p) : Next
        End Try
        Assert.Equal({"Es wurden Fehler festgestellt. Um mögliche Fehlfunktionen zu vermeiden, sollten Sie Operation Center umgehend neu installieren."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Self_diagnosis_finds_a_changed_program_file()
        Ui.SetReg("Settings", "Longer_Timeout", "9")
        ' had records whether the file existed, so the Finally block either restores it or removes
        ' it.
        Dim zip = Path.Combine(My.Application.Info.DirectoryPath, "OCx64.och") ' the last of the 22 files
        Dim had = File.Exists(zip)
        If Not had Then File.WriteAllText(zip, "Hilfe")
        Dim made = StandIns()
        ' The original bytes are kept to undo the one-byte change below.
        Dim orig = File.ReadAllBytes(zip)
        f.updateSelftestValues() ' as an installed update stores them
        ' Right after the values are stored, the diagnosis finds nothing and records no message.
        Ui.CallPrivate(f, "SelbstdiagnoseToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Empty(Ui.Seen)
        Try
            ' Appending one byte changes the file after its values were stored, so the diagnosis
            ' reports an error.
            File.WriteAllBytes(zip, orig.Concat({CByte(1)}).ToArray())
            Ui.CallPrivate(f, "SelbstdiagnoseToolStripMenuItem_Click", f, EventArgs.Empty)
        Finally
            If had Then File.WriteAllBytes(zip, orig) Else File.Delete(zip)
            For Each p In made : File.Delete(p) : Next
        End Try
        Assert.Equal({"Es wurden Fehler festgestellt. Um mögliche Fehlfunktionen zu vermeiden, sollten Sie Operation Center umgehend neu installieren."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Welcome_window_sets_layout_font_and_menu_bar_and_the_battery_widget_keeps_its_place()
        ' Starting from 8, CheckBox1 saves 9, and the panes get 9 + 2 = 11.
        Ui.SetReg("Settings", "Font_Size", "8")
        Ui.SetReg("Settings", "Show_Menu_always", "0")
        Dim w = OCx64.My.MyProject.Forms.Form54
        w.Show()
        ' The welcome window's layout button acts on the main form, turning its second pane on.
        Ui.CallPrivate(w, "Layout3ToolStripButton_Click", w, EventArgs.Empty)
        Assert.True(f.ZweitesDateifensterToolStripMenuItem1.Checked)
        w.CheckBox1.Checked = True
        Assert.Equal("9", GetSetting("Operation Center x64 Platform", "Settings", "Font_Size"))
        Assert.Equal(11.0!, f.ListView1.Font.Size) ' the panes get Font_Size + 2
        ' CheckBox2 shows the main menu bar and saves "1".
        w.CheckBox2.Checked = True
        Assert.True(f.MenuStrip1.Visible)
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always"))
        w.Close()

        OCx64.My.MyProject.Forms.Form9.initForm()
        Assert.Equal(f.Icon.Width, OCx64.My.MyProject.Forms.Form9.PictureBox1.Image.Width) ' the program icon in the About box

        ' The battery window opens at the saved position 40,50. Toggling again hides it and clears
        ' Show_Batt.
        Ui.SetReg("Settings", "Batt_Left", "40")
        Ui.SetReg("Settings", "Batt_Top", "50")
        Ui.CallPrivate(f, "BatteriestandToolStripMenuItem_Click", f, EventArgs.Empty)
        Dim batt = OCx64.My.MyProject.Forms.Form33
        Assert.True(batt.Visible)
        Assert.Equal(New Drawing.Point(40, 50), batt.Location)
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt"))
        Ui.CallPrivate(f, "BatteriestandToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.False(batt.Visible)
        Assert.Equal("", GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt"))
    End Sub

    <Fact>
    Public Sub Update_check_asked_for_monthly_honours_the_offline_setting()
        Ui.SetReg("Settings", "Longer_Timeout", "9")
        Dim ask = OCx64.My.MyProject.Forms.Form12
        ask.initForm()
        ask.Show()
        ' Two messages are expected: the offline notice, then the question about the update page.
        Ui.CallPrivate(ask, "Button1_Click", ask, EventArgs.Empty) ' Yes: Timer18 starts the check
        Dim till = Now.AddSeconds(10)
        ' Pumps for up to 10 seconds until both messages arrive, since the check starts from a
        ' timer.
        Do While Ui.Seen.Count < 2 And Now < till : Ui.Pump(50) : Loop
        Assert.Equal({"Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.",
                      "Möchten Sie jetzt zu unserer Update-Seite weitergeleitet werden?"}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Quit_by_Quit_all_or_the_menu_saves_the_window_state()
        ' Quit_all = "1" makes Timer8's tick close the window and save its position, width and
        ' full-screen state.
        f.Left = 33 : f.Width = 900
        Ui.SetReg("Temporary", "Quit_all", "1")
        Ui.CallPrivate(f, "Timer8_Tick", f, EventArgs.Empty)
        Assert.True(f.IsDisposed)
        Assert.Equal("33", GetSetting("Operation Center x64 Platform", "Settings", "Window_left"))
        Assert.Equal("900", GetSetting("Operation Center x64 Platform", "Settings", "Window_width"))
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen"))

        ' Lowered first, so the new window's timer does not quit it at once. Because f is
        ' disposed, My.Forms hands out a new Form1.
        Ui.SetReg("Temporary", "Quit_all", "0")
        Dim g = OCx64.My.MyProject.Forms.Form1
        g.Show()
        g.Timer6.Enabled = False
        g.Left = 44
        ' Closing through the menu saves the window state in the same way.
        Ui.CallPrivate(g, "SchließenToolStripMenuItem_Click", g, EventArgs.Empty)
        Assert.True(g.IsDisposed)
        Assert.Equal("44", GetSetting("Operation Center x64 Platform", "Settings", "Window_left"))
    End Sub
End Class
