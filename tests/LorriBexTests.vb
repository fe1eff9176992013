Imports System.Drawing
Imports System.Reflection

''' <summary>Shared by the LorriBex tests: the program's forms, photo folders, and logged hand-offs.</summary>
Friend Module LorriT
    Function F3() As LorriBex.Form3
        Return LorriBex.My.MyProject.Forms.Form3
    End Function

    Function F4() As LorriBex.Form4
        Return LorriBex.My.MyProject.Forms.Form4
    End Function

    ''' <summary>Writes small photos of these names into d; a name with "hoch" is portrait.</summary>
    Function Photos(d As String, ParamArray names() As String) As String
        For Each n In names
            Using b As New Bitmap(If(n.Contains("hoch"), 30, 40), If(n.Contains("hoch"), 40, 30))
                b.Save(Path.Combine(d, n), If(n.ToLower.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
            End Using
        Next
        Return d
    End Function

    ''' <summary>The folder as the program keeps it: "\" separators and a closing "\".</summary>
    Function Kept(d As String) As String
        Return Replace(d, "/", "\") & "\"
    End Function

    ''' <summary>
    ''' What Form3_Load does after its licence check for a start folder, Timer3's read, and the
    ''' layout after the window's first resize, whose Timer2 loads the page.
    ''' </summary>
    Sub Open(d As String)
        Directory.CreateDirectory(FileIO.SpecialDirectories.MyDocuments & "/Operation Center x64 Platform/App/x64/Example Images")
        F4.lang.Text = "0"
        F4.Thumbnails.Text = Ui.TempDir() & "\"
        F4.Location.Text = d
        F3.SetImageSize()
        Ui.CallPrivate(F3, "Timer1_Tick", F3, EventArgs.Empty)
        Ui.CallPrivate(F3, "Timer3_Tick", F3, EventArgs.Empty)
        Ui.CallPrivate(F3, "Timer1_Tick", F3, EventArgs.Empty)
        Ui.Pump(700)
    End Sub

    ''' <summary>Chooses entry i of the folder list, as a click does (the list needs its window for that).</summary>
    Sub Pick(i As Integer)
        Dim h = F3.ListView1.Handle
        F3.ListView1.SelectedItems.Clear()
        F3.ListView1.Items(i).Selected = True
    End Sub

    Function Form3Field(name As String) As Object
        Return GetField(F3, name)
    End Function

    ''' <summary>The tooltip of a tile: its file name first.</summary>
    Function Tip(p As PictureBox) As String
        Return CType(Form3Field("toolTip1"), ToolTip).GetToolTip(p)
    End Function

    Function Click(b As MouseButtons) As MouseEventArgs
        Return New MouseEventArgs(b, 1, 1, 1, 0)
    End Function

    ''' <summary>
    ''' Runs act with a script in the program folder under the name of a suite program; it logs
    ''' its arguments. A real program of that name is put back afterwards.
    ''' </summary>
    Function Logged(exe As String, act As Action) As String
        Dim p = Path.Combine(Path.GetDirectoryName(GetType(LorriBex.Form3).Assembly.Location), exe)
        Dim log = Path.Combine(Ui.TempDir(), "log")
        If File.Exists(p) Then File.Move(p, p & ".real")
        Try
            File.WriteAllText(p, "#!/bin/sh" & vbLf & "printf '%s\n' ""$*"" >> '" & log & "'" & vbLf)
            Process.Start("chmod", "+x """ & p & """").WaitForExit()
            act()
            Ui.Pump(300)
            For i = 1 To 50
                If File.Exists(log) Then Return File.ReadAllText(log).Trim()
                Ui.Pump(100)
            Next
            Return Nothing
        Finally
            File.Delete(p)
            If File.Exists(p & ".real") Then File.Move(p & ".real", p)
        End Try
    End Function
End Module

''' <summary>LorriBex: the photo grid of Form3, reached through its own jobs on temporary folders.</summary>
<Collection("UI")>
Public Class LorriBexTests
    Private ReadOnly f As LorriBex.Form3 = F3()
    Private ReadOnly d As String = Ui.TempDir()

    Public Sub New()
        Ui.SetReg("Settings", "No_TnCache", "0")
        Ui.SetReg("Settings", "Sym_Size", "2")
        Ui.CloseBoxes()
    End Sub

    <Fact>
    Public Sub Start_folder_shows_its_photos_with_count_and_size_and_fills_the_cache()
        Photos(d, "a.png", "b.jpg", "C.JPG", "hoch.png")
        Open(d)
        Assert.Equal(Kept(d), F4.Location.Text)
        Assert.Equal(4, F4.Dateien.Items.Count)
        Assert.Matches("^Dieser Ordner enthält 4 Fotos, [0-9.,]+ MB insgesamt\.$", f.Label1.Text)
        Assert.StartsWith("a.png", Tip(f.P0))
        Assert.NotSame(F4.Clear.Image, f.P3.Image)
        ' A thumbnail and its .info per photo; the portrait one stays portrait.
        Assert.Equal(8, Directory.GetFiles(F4.Thumbnails.Text).Length)
        Assert.True(f.P3.Image.Height > f.P3.Image.Width)
        ' The background builder makes upright thumbnails too: 640 high for a 700x900 photo.
        Using b As New Bitmap(700, 900)
            b.Save(Path.Combine(d, "gross.png"), Imaging.ImageFormat.Png)
        End Using
        f.EinlesenLokal()
        For Each c In Directory.GetFiles(F4.Thumbnails.Text)
            File.Delete(c)
        Next
        f.createThumbnailsInBackground()
        Using t = Image.FromFile(Path.Combine(F4.Thumbnails.Text.TrimEnd("\"c), Replace(Kept(d), "\", "-") & "gross.png"))
            Assert.Equal(New Size(498, 640), t.Size)
        End Using
        ' A folder that is gone falls back to the example images.
        Open(d & "/fehlt")
        Assert.EndsWith("\Operation Center x64 Platform\App\x64\Example Images\", F4.Location.Text)
        ' With the example images gone too, that folder is shown empty.
        Directory.Delete(FileIO.SpecialDirectories.MyDocuments & "/Operation Center x64 Platform/App/x64/Example Images")
        F4.Location.Text = d & "/fehlt"
        f.EinlesenLokal()
        Assert.Equal("Dieser Ordner enthält keine Fotos.", f.Label1.Text)
    End Sub

    <Fact>
    Public Sub An_unreadable_photo_does_not_get_the_tile_before_it()
        Photos(d, "a.png")
        File.WriteAllText(d & "/b.png", "kein Bild")
        Open(d)
        Assert.DoesNotContain("40x30", Tip(f.P1))
        Assert.Equal(New Size(40, 30), f.P0.Image.Size)
    End Sub

    <Fact>
    Public Sub Navigate_subfolder_up_backspace_drive_and_tree_view()
        Directory.CreateDirectory(Path.Combine(d, "Urlaub"))
        Photos(Path.Combine(d, "Urlaub"), "x.png")
        Open(d)
        Dim names = f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToList()
        Assert.Equal({"..", "Urlaub"}, names.Take(2))
        Assert.Equal({"/", "Desktop", "Bilder"}, names.Skip(2))
        ' Timer6 reads the list again only when a folder or drive came or went.
        Dim kept1 = f.ListView1.Items(1)
        Ui.CallPrivate(f, "Timer6_Tick", f, EventArgs.Empty)
        Assert.Same(kept1, f.ListView1.Items(1))
        Directory.CreateDirectory(Path.Combine(d, "Zug"))
        Ui.CallPrivate(f, "Timer6_Tick", f, EventArgs.Empty)
        Assert.Equal("Zug", f.ListView1.Items(2).Text)
        Pick(1)
        f.listboxAction()
        Assert.Equal(Kept(d) & "Urlaub\", F4.Location.Text)
        Assert.Equal(1, F4.Dateien.Items.Count)
        Pick(0)
        f.listboxAction()
        Assert.Equal(Kept(d), F4.Location.Text)
        Ui.CallPrivate(f, "Form3_KeyDown", f, New KeyEventArgs(Keys.Back))
        Assert.Equal(Kept(Path.GetDirectoryName(d)), F4.Location.Text)
        Pick(f.ListView1.Items.Count - 3)
        f.listboxAction()
        Assert.Equal("\", F4.Location.Text)
        Assert.Equal("tmp", f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "tmp").Text)
        ' The tree view starts at the root; a chosen folder is read.
        Dim t = LorriBex.My.MyProject.Forms.Form31
        Ui.CallPrivate(f, "ToolStripButton32_Click", f, EventArgs.Empty)
        Try
            Dim node = t.TreeView1.Nodes(0)
            For Each name In d.Split("/"c).Where(Function(x) x <> "")
                node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = name)
                node.Expand()
            Next
            t.TreeView1.SelectedNode = node
            Ui.CallPrivate(t, "Button1_Click", t, EventArgs.Empty)
            Assert.Equal(Kept(d), F4.Location.Text)
        Finally
            t.Close()
        End Try
    End Sub

    <Fact>
    Public Sub Refresh_reads_the_folder_again_and_its_sound_is_beside_the_program()
        Photos(d, "a.png")
        Open(d)
        Photos(d, "b.png")
        Ui.CallPrivate(f, "ToolStripButton9_Click", f, EventArgs.Empty)
        Assert.StartsWith("Dieser Ordner enthält 2 Fotos", f.Label1.Text)
        ' Every read but the first plays Read.wav. Mono loads it on a pool thread, where a missing
        ' file ends the program; the test host's legacy exception policy hides that, so load it here.
        Dim sound As Media.SoundPlayer = GetField(LorriBex.My.MyProject.Computer.Audio, "m_Player")
        Assert.EndsWith("Read.wav", sound.SoundLocation)
        sound.Load()
    End Sub

    <Fact>
    Public Sub Pages_down_and_zooms_the_tiles()
        For i = 1 To 40
            Photos(d, "p" & Format(i, "00") & ".png")
        Next
        Open(d)
        Dim page As Integer = Form3Field("ImagesVisibleUntil")
        Assert.InRange(page, 1, 38)
        f.onePageDown()
        Ui.Pump(700)
        Dim start As Integer = Form3Field("ImagesStart")
        Assert.True(start > 0)
        Assert.StartsWith(Path.GetFileName(F4.Dateien.Items(start).ToString), Tip(f.P0))
        Dim unit = F4.p_copy.Width
        Assert.Equal(unit * 2, f.P199.Width)
        Ui.CallPrivate(f, "ToolStripButton30_MouseDown", f, Click(MouseButtons.Left))
        Assert.Equal(CInt(unit * 1.75), f.P199.Width)
        Assert.Equal(CInt(unit * 1.75), f.P0.Width)
        Ui.CallPrivate(f, "ToolStripButton31_MouseDown", f, Click(MouseButtons.Left))
        Ui.CallPrivate(f, "ToolStripButton31_MouseDown", f, Click(MouseButtons.Left))
        Assert.Equal(CInt(F4.p_copy.Height * 2.25), f.P0.Height)
        Assert.Equal("2.25", GetSetting("Operation Center x64 Platform", "Settings", "Sym_Size"))
    End Sub

    <Fact>
    Public Sub Select_mark_and_select_all_show_in_the_status_line()
        Photos(d, "a.png", "b.png", "c.png")
        File.WriteAllLines(Path.Combine(d, "Descriptions.oc"), {"B.PNG", "Am See"})
        Open(d)
        Ui.CallPrivate(f, "P0_MouseUp", f, Click(MouseButtons.Left))
        Assert.Equal("a.png", f.lastClickedStatus.Text)
        Ui.CallPrivate(f, "P1_MouseUp", f, Click(MouseButtons.Right))
        Assert.Equal("b.png – Am See", f.lastClickedStatus.Text)
        Assert.Equal({Kept(d) & "b.png"}, F4.Sammelkorb.Items.Cast(Of String))
        Assert.StartsWith("2 Fotos ausgewählt, ", f.Label1.Text)
        Ui.CallPrivate(f, "Form3_KeyDown", f, New KeyEventArgs(Keys.ShiftKey))
        Ui.CallPrivate(f, "P2_MouseUp", f, Click(MouseButtons.Left))
        Ui.CallPrivate(f, "Form3_KeyUp", f, New KeyEventArgs(Keys.ShiftKey))
        Assert.Equal(2, F4.Sammelkorb.Items.Count)
        Ui.CallPrivate(f, "P1_MouseUp", f, Click(MouseButtons.Right))
        Assert.Equal({Kept(d) & "c.png"}, F4.Sammelkorb.Items.Cast(Of String))
        Ui.CallPrivate(f, "SelallToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal(3, F4.Sammelkorb.Items.Count)
        Assert.StartsWith("3 Fotos ausgewählt, ", f.Label1.Text)
    End Sub

    <Fact>
    Public Sub Deletes_an_empty_folder_and_switches_layout_options()
        Directory.CreateDirectory(Path.Combine(d, "leer"))
        Directory.CreateDirectory(Path.Combine(d, "voll"))
        Photos(Path.Combine(d, "voll"), "x.png")
        Photos(d, "a.png")
        Open(d)
        Ui.CloseBoxes()
        Pick(2) ' "voll"
        Ui.CallPrivate(f, "OrdnerlöschenToolStripMenuItem_Click", f, EventArgs.Empty)
        Ui.Pump(300)
        Assert.True(Directory.Exists(Path.Combine(d, "voll")))
        Assert.Equal({"Dieser Ordner enthält Dateien. Es können nur leere Ordner gelöscht werden."}, Ui.Seen)
        Pick(1) ' "leer"
        AnswerYes(Sub() Ui.CallPrivate(f, "OrdnerlöschenToolStripMenuItem_Click", f, EventArgs.Empty))
        Assert.False(Directory.Exists(Path.Combine(d, "leer")))
        Assert.Equal({"..", "voll"}, f.ListView1.Items.Cast(Of ListViewItem).Take(2).Select(Function(i) i.Text))
        ' File names, status bar and thumbnail cache (off clears it).
        Ui.CallPrivate(f, "ToolStripButton34_Click", f, EventArgs.Empty)
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige"))
        Ui.CallPrivate(f, "ToolStripButton34_Click", f, EventArgs.Empty)
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige"))
        Ui.CallPrivate(f, "ToolStripButton35_Click", f, EventArgs.Empty)
        Assert.False(f.ToolStripButton35.Checked)
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusbar"))
        Ui.CallPrivate(f, "ToolStripButton35_Click", f, EventArgs.Empty)
        Assert.True(f.ToolStripButton35.Checked)
        Assert.NotEmpty(Directory.GetFiles(F4.Thumbnails.Text))
        Ui.CallPrivate(f, "ToolStripButton36_Click", f, EventArgs.Empty)
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache"))
        Assert.Empty(Directory.GetFiles(F4.Thumbnails.Text))
        Ui.CallPrivate(f, "ToolStripButton36_Click", f, EventArgs.Empty)
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache"))
    End Sub

    <Fact>
    Public Sub Hands_slide_show_edit_wallpaper_and_help_to_the_suite()
        Photos(d, "a.png", "b.png")
        Open(d)
        Dim user = FileIO.SpecialDirectories.MyDocuments & "/Operation Center x64 Platform/User/"
        Directory.CreateDirectory(user) ' as Form3_Load's MkDir of the cache does
        Ui.CallPrivate(f, "P1_MouseUp", f, Click(MouseButtons.Left))
        Assert.Equal("/slideshow", Logged("OCx64Ext.exe", Sub() Ui.CallPrivate(f, "ToolStripButton10_Click", f, EventArgs.Empty)))
        Assert.Equal({Kept(d) & "a.png", Kept(d) & "b.png"}, File.ReadAllLines(user & "~slideshow.tmp"))
        Ui.SetReg("Settings", "Internal_Editor", "1")
        Assert.Equal("/peditor" & Kept(d) & "b.png", Logged("OCx64Ext.exe", Sub() Ui.CallPrivate(f, "ToolStripButton4_Click", f, EventArgs.Empty)))
        ' The photo's turn is asked first (the wallpaper job waits up to 5 s for the answer).
        Assert.Equal("/chkorientation" & vbLf & "/wallpaper", Logged("OCx64Ext.exe", Sub() Ui.CallPrivate(f, "ToolStripButton17_Click", f, EventArgs.Empty)))
        Using w = Image.FromFile(user & "Operation Center Wallpaper.png")
            Assert.Equal(New Size(40, 30), w.Size)
        End Using
        Assert.Equal("50", Logged("OCHelp.exe", Sub() Ui.CallPrivate(f, "HelpToolStripMenuItem_Click", f, EventArgs.Empty)))
    End Sub

    <Fact>
    Public Sub F11_fills_the_working_area_and_back_and_Quit_all_closes_at_start()
        f.Bounds = New Rectangle(40, 30, 500, 400)
        Ui.CallPrivate(f, "FullScreenToolStripMenuItem_Click", f, EventArgs.Empty)
        Ui.CallPrivate(f, "Timer7_Tick", f, EventArgs.Empty)
        Assert.Equal(Screen.PrimaryScreen.WorkingArea, f.Bounds)
        Ui.CallPrivate(f, "FullScreenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal(New Rectangle(40, 30, 500, 400), f.Bounds)
        Ui.CallPrivate(f, "Timer7_Tick", f, EventArgs.Empty)
        Assert.Equal(New Rectangle(40, 30, 500, 400), f.Bounds)
        ' Quit_all ends the start before anything else, the licence check included.
        Ui.SetReg("Temporary", "Quit_all", "1")
        Try
            f.Show()
        Finally
            Ui.SetReg("Temporary", "Quit_all", "0")
        End Try
        Ui.Pump(200)
        Assert.False(f.Visible)
    End Sub
End Class
