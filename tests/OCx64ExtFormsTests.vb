Imports System.Drawing
Imports System.Reflection
Imports OCx64Ext.My.MyProject

''' <summary>OCx64Ext: the forms its jobs open (editor, viewer, rename, applications, quality, index).</summary>
<Collection("UI")>
Public Class OCx64ExtFormsTests

    ''' <summary>Runs act while a modal form of type T is open, once it shows.</summary>
    Private Sub WhenShown(Of T As Form)(act As Action(Of T))
        ' The WinForms timer ticks on the UI thread and so runs while the modal loop of ShowDialog
        ' pumps messages. That is how act reaches a form whose Show call is still blocking the
        ' test.
        Dim tm As New Timer With {.Interval = 100}
        AddHandler tm.Tick, Sub()
                                ' OpenForms is copied with ToList because act may close a form and
                                ' change the collection during the loop.
                                For Each f In Application.OpenForms.OfType(Of T)().ToList()
                                    ' The timer stops before act runs, so a later tick cannot
                                    ' repeat it.
                                    If f.Visible Then tm.Stop() : act(f)
                                Next
                            End Sub
        tm.Start()
    End Sub

    <Fact>
    Public Sub Peditor_stamps_with_the_correction_stamp_and_saves()
        Ui.CloseBoxes()
        Dim p = Path.Combine(Ui.TempDir(), "bild.png")
        ' The 80×80 picture is blue with a red 40×40 square at the top left, so a point tells by
        ' its colour whether it came from the source.
        Using b As New Bitmap(80, 80)
            Using g = Graphics.FromImage(b)
                g.Clear(Color.Blue)
                g.FillRectangle(Brushes.Red, 0, 0, 40, 40)
            End Using
            b.Save(p, Imaging.ImageFormat.Png)
        End Using
        ' With a stamp size of 30, the stamp reaches about 15 pixels from its centre, so (60,76),
        ' 16 below the centre (60,60), stays blue.
        Ui.SetReg("Settings", "Stamp_Size", "30")
        Dim ed = Forms.Form29
        ed.openPicture(p)
        ed.Show()
        Ui.CallPrivate(ed, "Button1_Click", ed, EventArgs.Empty)
        Dim st = Forms.Form35
        Assert.True(st.Visible)
        st.Timer1.Enabled = False
        ' Shift held during the click at (20,20) picks the source. The click at (60,60) after
        ' Shift is released stamps it onto the blue area.
        Ui.CallPrivate(st, "Form35_KeyDown", st, New KeyEventArgs(Keys.ShiftKey))
        Ui.CallPrivate(st, "PictureBox1_MouseDown", st, New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
        Ui.CallPrivate(st, "Form35_KeyUp", st, New KeyEventArgs(Keys.ShiftKey))
        Ui.CallPrivate(st, "PictureBox1_MouseDown", st, New MouseEventArgs(MouseButtons.Left, 1, 60, 60, 0))
        ' A source at the left edge: where it runs past the picture, the target keeps its colour.
        Ui.CallPrivate(st, "Form35_KeyDown", st, New KeyEventArgs(Keys.ShiftKey))
        ' The second source at (2,20) lies near the left edge. At the target (60,20), point
        ' (70,20) maps to source (12,20), which is red. Point (50,20) maps to (-8,20), outside the
        ' picture, so it stays blue.
        Ui.CallPrivate(st, "PictureBox1_MouseDown", st, New MouseEventArgs(MouseButtons.Left, 1, 2, 20, 0))
        Ui.CallPrivate(st, "Form35_KeyUp", st, New KeyEventArgs(Keys.ShiftKey))
        Ui.CallPrivate(st, "PictureBox1_MouseDown", st, New MouseEventArgs(MouseButtons.Left, 1, 60, 20, 0))
        Ui.CallPrivate(st, "Button6_Click", st, EventArgs.Empty)
        Ui.CallPrivate(ed, "Button2_Click", ed, EventArgs.Empty)
        ed.Hide()
        ' The picture is read back from the file, so the check covers what Button2 of the editor
        ' saved, not only what is on screen.
        Using saved As New Bitmap(p)
            ' The middle of the stamp is the source's colour, its edge is untouched.
            Assert.Equal(Color.Red.ToArgb(), saved.GetPixel(60, 60).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), saved.GetPixel(60, 76).ToArgb())
            Assert.Equal(Color.Red.ToArgb(), saved.GetPixel(70, 20).ToArgb())
            Assert.Equal(Color.Blue.ToArgb(), saved.GetPixel(50, 20).ToArgb())
        End Using
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Rename_and_view_from_the_search_and_duplicate_lists()
        Ui.CloseBoxes()
        Dim d = Ui.TempDir()
        File.WriteAllText(Path.Combine(d, "alt.txt"), "x")
        Using b As New Bitmap(5, 7)
            b.Save(Path.Combine(d, "bild.png"), Imaging.ImageFormat.Png)
        End Using
        ' Setting the default instance to Nothing makes the next access to Forms.Form36 build a
        ' fresh form, free of state from earlier tests.
        Forms.Form36 = Nothing
        Dim s = Forms.Form36
        s.Show()
        ' selPath must end in "\" because the list items are joined to it as plain file names.
        SetField(s, "selPath", d & "\")
        s.TextBox1.Text = "alt"
        Ui.CallPrivate(s, "Button2_Click", s, EventArgs.Empty)
        s.ListView1.Items(0).Selected = True
        ' The rename menu opens Form12 modally, so the answer is registered before the click.
        ' Afterwards the file is renamed on disk and the list row shows the new name.
        WhenShown(Of OCx64Ext.Form12)(Sub(f)
                                          f.TextBox2.Text = "neu.txt"
                                          f.Button1.PerformClick()
                                      End Sub)
        Ui.CallPrivate(s, "UmbenennenToolStripMenuItem_Click", s, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(d, "neu.txt")))
        Assert.Equal("neu.txt", s.ListView1.Items(0).Text)
        ' The duplicate list: rename through Form52, view a picture in Form2.
        Dim l = Forms.Form51
        l.Show()
        ' Each duplicate row has eight columns: the name first, then the folder with a trailing
        ' "\", and the rest empty.
        l.ListView1.Items.Add(New ListViewItem(New String() {"neu.txt", d & "\", "", "", "", "", "", ""}))
        l.ListView1.Items.Add(New ListViewItem(New String() {"bild.png", d & "\", "", "", "", "", "", ""}))
        l.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "neu.txt").Selected = True
        WhenShown(Of OCx64Ext.Form52)(Sub(f)
                                          f.TextBox2.Text = "dritte.txt"
                                          f.Button1.PerformClick()
                                      End Sub)
        Ui.CallPrivate(l, "UmbenennenToolStripMenuItem_Click", l, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(d, "dritte.txt")))
        ' The selection is cleared so that only bild.png is viewed. The size captured from Form2,
        ' 5×7, matches the bitmap written above.
        l.ListView1.SelectedItems.Clear()
        l.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "bild.png").Selected = True
        Dim shown As Size
        WhenShown(Of OCx64Ext.Form2)(Sub(f)
                                         shown = f.PictureBox1.Image.Size
                                         f.Close()
                                     End Sub)
        Ui.CallPrivate(l, "BetrachtenToolStripMenuItem_Click", l, EventArgs.Empty)
        Assert.Equal(New Size(5, 7), shown)
        l.ListView1.Items.Clear()
        l.Hide()
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Search2_lists_the_applications_of_the_start_menu()
        Ui.CloseBoxes()
        Dim cfg = Ui.TempDir()
        ' The old value is saved so the Finally block can restore it even when an assertion fails.
        Dim old = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim menu = Path.Combine(cfg, "Microsoft", "Windows", "Start Menu", "Programs")
        Directory.CreateDirectory(Path.Combine(menu, "Zubehör"))
        File.WriteAllText(Path.Combine(menu, "Editor.lnk"), "")
        File.WriteAllText(Path.Combine(menu, "Zubehör", "Rechner.lnk"), "")
        File.WriteAllText(Path.Combine(menu, "liesmich.txt"), "")
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", cfg)
        Try
            Ui.SetReg("Settings", "App_Notice_Done", "1")
            Forms.Form36 = Nothing
            Dim s = Forms.Form36
            s.Show()
            s.search2()
            ' Rechner.lnk in the subfolder is found as well, names come without the extension, and
            ' liesmich.txt, which is not a .lnk, is left out.
            Assert.Equal({"Editor", "Rechner"}, s.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(x) x))
            Assert.Equal(View.LargeIcon, s.ListView1.View)
            ' Column 1 of each entry holds the path of an existing file, here the .lnk itself.
            Assert.True(File.Exists(s.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Rechner").SubItems(1).Text))
        Finally
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", old)
        End Try
    End Sub

    <Fact>
    Public Sub Recording_quality_is_chosen_and_kept()
        Ui.SetReg("Settings", "Rec_Quality", "")
        Dim f = Forms.Form38
        f.initForm()
        f.ComboBox1.SelectedIndex = 0
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        ' Index 0 of the list is stored as its text, and a fresh initForm selects that text again.
        Assert.Equal("11.025 kHz, 8 Bit, Mono", GetSetting("Operation Center x64 Platform", "Settings", "Rec_Quality"))
        Forms.Form38.initForm()
        Assert.Equal("11.025 kHz, 8 Bit, Mono", Forms.Form38.ComboBox1.Text)
        Ui.SetReg("Settings", "Rec_Quality", "")
    End Sub

    <Fact>
    Public Sub Search3_builds_the_index_and_searches_it_as_typed()
        Ui.CloseBoxes()
        ' The folder sits under the user profile so that building the index reaches it. The random
        ' suffix keeps runs apart.
        Dim d = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "octest_index_" & Guid.NewGuid().ToString("N").Substring(0, 6))
        Directory.CreateDirectory(Path.Combine(d, "alt"))
        File.WriteAllText(Path.Combine(d, "Bericht2024.txt"), "x")
        File.WriteAllText(Path.Combine(d, "alt", "bericht_alt.txt"), "x")
        File.WriteAllText(Path.Combine(d, "notiz.md"), "x")
        Try
            Ui.SetReg("Settings", "Search_Index_Date", "")
            Forms.Form36 = Nothing
            Dim s = Forms.Form36
            s.Show()
            s.search3()
            Assert.Equal(DateString, GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date"))
            ' The index file also lists the file in the subfolder "alt", so building the index
            ' goes into subfolders.
            Assert.Contains("bericht_alt.txt", File.ReadAllText(OCx64ExtTests.WorkDir & "~indexedsearch.tmp"))
            s.TextBox5.Text = "bericht"
            ' Timer4_Tick is called by hand to run the search for the typed text. Both
            ' "Bericht2024.txt" and "bericht_alt.txt" match "bericht", so matching ignores case,
            ' while notiz.md does not match.
            Ui.CallPrivate(s, "Timer4_Tick", s, EventArgs.Empty)
            ' Ordinal order sorts the upper-case B first, which makes the expected sequence fixed.
            Assert.Equal({"Bericht2024.txt", "bericht_alt.txt"}, s.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(x) x, StringComparer.Ordinal))
        Finally
            Directory.Delete(d, True)
            File.Delete(OCx64ExtTests.WorkDir & "~indexedsearch.tmp")
            Ui.SetReg("Settings", "Search_Index_Date", "")
        End Try
    End Sub

End Class
