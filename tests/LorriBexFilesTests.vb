Imports System.Drawing

''' <summary>LorriBex: the file jobs on the basket and the folder, through Form3 and the dialogs it opens.</summary>
<Collection("UI")>
Public Class LorriBexFilesTests
    ''' <summary>
    ''' f is the default Form3 instance, shared by every test in the class, while d is a new
    ''' temporary folder for each test instance.
    ''' </summary>
    Private ReadOnly f As LorriBex.Form3 = F3()
    Private ReadOnly d As String = Ui.TempDir()

    ''' <summary>
    ''' The registry values are written before Open so the page it loads already reads them.
    ''' Afterwards a.png, b.png and c.png fill d, so that P0, P1 and P2 show them in that order.
    ''' </summary>
    Public Sub New()
        Ui.SetReg("Settings", "No_TnCache", "0")
        Ui.SetReg("Settings", "Sym_Size", "2")
        Photos(d, "a.png", "b.png", "c.png")
        Open(d)
        Ui.CloseBoxes()
    End Sub

    Private Function Names(folder As String) As String()
        ' Ordinal order compares character codes, which gives fixed arrays to assert against. For
        ' example, "a - Kopie.png" sorts before "a.png" because a space (32) comes before "."
        ' (46).
        Return Directory.GetFiles(folder).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x, StringComparer.Ordinal).ToArray()
    End Function

    ''' <summary>Photo a is selected and b is marked: the basket the jobs work on.</summary>
    Private Sub SelectAB()
        ' The sender is f itself, as when the form raises the event. A left release on P0 selects
        ' a, and a right release on P1 marks b.
        Ui.CallPrivate(f, "P0_MouseUp", f, Click(MouseButtons.Left))
        Ui.CallPrivate(f, "P1_MouseUp", f, Click(MouseButtons.Right))
    End Sub

    ''' <summary>Runs act, chooses the folder in the first folder dialog it opens and cancels any later one.</summary>
    Private Sub ChooseFolder(act As Action, folder As String)
        ' n counts clicks: the first button found is taken as OK and every later one as Cancel.
        ' Even within one tick, any dialog found after the OK click gets Cancel.
        Dim n = 0
        ' SelectedPath is set before act opens the dialog, so OK confirms this folder.
        f.FolderBrowserDialog1.SelectedPath = folder
        ' The timer ticks while act is blocked in a modal dialog, because that dialog pumps the
        ' same message loop.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               ' Only forms whose type lives in System.Windows.Forms are searched,
                               ' so the program's own forms are never clicked. ToList copies the
                               ' open forms first, because a click can close one during the loop.
                               For Each x In Application.OpenForms.Cast(Of Form).Where(Function(y) y.GetType().Namespace = "System.Windows.Forms").ToList()
                                   ' Replace drops the "&" of a mnemonic, so "&OK" matches "OK".
                                   Dim ok = x.Controls.OfType(Of Button).FirstOrDefault(Function(c) c.Text.Replace("&", "") = If(n = 0, "OK", "Cancel"))
                                   If ok IsNot Nothing Then ok.PerformClick() : n += 1
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            ' Stopping in Finally means a throwing act leaves no timer behind to click into the
            ' dialogs of a later test.
            t.Stop()
        End Try
    End Sub

    ''' <summary>Runs act; once the dialog g is shown (modally), use does its part on it.</summary>
    Private Sub WhenShown(Of T As Form)(g As Func(Of T), act As Action, use As Action(Of T))
        ' g is called on each tick rather than once, so the instance it returns at that moment is
        ' the one checked.
        Dim w As New Timer With {.Interval = 100}
        AddHandler w.Tick, Sub()
                               If Not g().Visible Then Exit Sub
                               ' The timer stops before use runs, so a modal use that pumps
                               ' messages cannot receive a second tick and run again.
                               w.Stop()
                               use(g())
                           End Sub
        w.Start()
        Try
            act()
        Finally
            w.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub Copies_duplicates_and_moves_the_basket()
        ' t starts empty, so after each copy it holds exactly what that copy wrote.
        Dim t = Ui.TempDir()
        SelectAB()
        ' The folder of the photos itself is refused and the dialog comes again.
        ChooseFolder(AddressOf f.Kopieren, d)
        Assert.Equal({"Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus."}, Ui.Seen)
        Assert.Empty(Names(t))
        ' Only the basket is copied: a and b go, and c stays behind.
        ChooseFolder(AddressOf f.Kopieren, t)
        Assert.Equal({"a.png", "b.png"}, Names(t))
        ' Names already in the target are not overwritten.
        File.WriteAllText(Path.Combine(t, "a.png"), "alt")
        ' Boxes are closed here so that Ui.Seen at the next assert shows only the one message from
        ' this copy.
        Ui.CloseBoxes()
        ChooseFolder(AddressOf f.Kopieren, t)
        Assert.Equal({"Mindestens ein Foto konnte nicht verarbeitet werden. Möglicherweise existiert im Zielordner bereits eine Datei mit diesem Namen."}, Ui.Seen)
        Assert.Equal("alt", File.ReadAllText(Path.Combine(t, "a.png")))
        f.Duplizieren()
        Assert.Equal({"a - Kopie.png", "a.png", "b - Kopie.png", "b.png", "c.png"}, Names(d))
        ' Dateien now lists five entries, so the duplicates were read into the folder list as
        ' well.
        Assert.Equal(5, F4.Dateien.Items.Count)
        SelectAB()
        ' The names are taken from Dateien rather than assumed, because the duplicates changed
        ' which files P0 and P1 show.
        Dim moved = {Path.GetFileName(F4.Dateien.Items(0).ToString), Path.GetFileName(F4.Dateien.Items(1).ToString)}
        Dim t2 = Ui.TempDir()
        ChooseFolder(AddressOf f.Verschieben, t2)
        Assert.Equal(moved.OrderBy(Function(x) x, StringComparer.Ordinal), Names(t2))
        ' Five files minus the two moved leaves three.
        Assert.Equal(3, Names(d).Length)
        Assert.Equal(3, F4.Dateien.Items.Count)
    End Sub

    <Fact>
    Public Sub Renames_one_photo_and_several_by_pattern()
        ' Only a is selected, so Umbenennen opens Form19 for a single name.
        Ui.CallPrivate(f, "P0_MouseUp", f, Click(MouseButtons.Left))
        WhenShown(Function() LorriBex.My.MyProject.Forms.Form19, AddressOf f.Umbenennen,
                  Sub(g)
                      Assert.Equal("a.png", g.TextBox1.Text)
                      ' A name that is taken is refused and the dialog stays.
                      g.TextBox2.Text = "b.png"
                      Ui.CallPrivate(g, "Button1_Click", g, EventArgs.Empty)
                      Assert.True(g.Visible)
                      g.TextBox2.Text = "neu.png"
                      Ui.CallPrivate(g, "Button1_Click", g, EventArgs.Empty)
                  End Sub)
        Assert.Equal({"Das Foto konnte nicht umbenannt werden. Möglicherweise existiert bereits eine Datei mit diesem Namen."}, Ui.Seen)
        Assert.Equal({"b.png", "c.png", "neu.png"}, Names(d))
        Ui.CallPrivate(f, "SelallToolStripMenuItem_Click", f, EventArgs.Empty)
        ' With all three selected, Umbenennen opens Form20 for a name pattern.
        WhenShown(Function() LorriBex.My.MyProject.Forms.Form20, AddressOf f.Umbenennen,
                  Sub(g)
                      Assert.Equal("3 Fotos zur Umbenennung ausgewählt.", g.Label1.Text)
                      g.TextBox1.Text = "Urlaub"
                      Ui.CallPrivate(g, "Button1_Click", g, EventArgs.Empty)
                  End Sub)
        ' The pattern "Urlaub" is followed by a five-digit counter that starts at 00001, one
        ' number per photo.
        Assert.Equal({"Urlaub00001.png", "Urlaub00002.png", "Urlaub00003.png"}, Names(d))
        Assert.Equal(3, F4.Dateien.Items.Count)
    End Sub

    <Fact>
    Public Sub Deletes_the_basket_after_asking()
        SelectAB()
        AnswerYes(AddressOf f.Löschen)
        Assert.Equal({"c.png"}, Names(d))
        ' Dateien keeps full paths in the program's own form, a "\" separated folder followed by
        ' the name.
        Assert.Equal({Kept(d) & "c.png"}, F4.Dateien.Items.Cast(Of String))
    End Sub

    <Fact>
    Public Sub Makes_a_new_folder_and_goes_to_a_typed_one()
        ' The second pass proposes "Neuer Ordner" again, which now exists and is refused. g.Close
        ' ends each pass either way.
        For i = 1 To 2
            WhenShown(Function() LorriBex.My.MyProject.Forms.Form49, Sub() Ui.CallPrivate(f, "NewFolderToolStripMenuItem_Click", f, EventArgs.Empty),
                      Sub(g)
                          Assert.Equal("Neuer Ordner", g.TextBox1.Text)
                          Ui.CallPrivate(g, "Button1_Click", g, EventArgs.Empty)
                          g.Close()
                      End Sub)
        Next
        Assert.True(Directory.Exists(Path.Combine(d, "Neuer Ordner")))
        Assert.Equal({"Ein Objekt mit diesem Namen existiert bereits."}, Ui.Seen)
        ' Entry 0 of the list is "..", so the new folder appears as entry 1.
        Assert.Equal("Neuer Ordner", f.ListView1.Items(1).Text)
        Ui.CallPrivate(f, "PictureBox8_MouseDown", f, Click(MouseButtons.Left))
        Dim g47 = LorriBex.My.MyProject.Forms.Form47
        Assert.Equal(Kept(d), g47.TextBox1.Text)
        ' The typed path uses "/" while the program stores "\" with a closing "\", as the next two
        ' asserts show.
        g47.TextBox1.Text = d & "/fehlt"
        Ui.CallPrivate(g47, "Button1_Click", g47, EventArgs.Empty)
        Assert.Equal("Der Ordner existiert nicht.", Ui.Seen.Last())
        Assert.Equal(Kept(d), F4.Location.Text)
        g47.TextBox1.Text = d & "/Neuer Ordner"
        Ui.CallPrivate(g47, "Button1_Click", g47, EventArgs.Empty)
        Assert.Equal(Kept(d) & "Neuer Ordner\", F4.Location.Text)
        Assert.False(g47.Visible)
    End Sub

    <Fact>
    Public Sub Edits_the_description_of_one_photo_and_of_several()
        Ui.CallPrivate(f, "P0_MouseUp", f, Click(MouseButtons.Left))
        WhenShown(Function() LorriBex.My.MyProject.Forms.Form35, Sub() Ui.CallPrivate(f, "ToolStripButton18_Click", f, EventArgs.Empty),
                  Sub(g)
                      Assert.False(g.CheckBox1.Visible)
                      g.TextBox1.Text = "Am Strand"
                      Ui.CallPrivate(g, "Button1_Click", g, EventArgs.Empty)
                  End Sub)
        ' Descriptions.oc holds alternating lines: a file name, then its description.
        Assert.Equal({"a.png", "Am Strand"}, File.ReadAllLines(Path.Combine(d, "Descriptions.oc")))
        Ui.CallPrivate(f, "P0_MouseUp", f, Click(MouseButtons.Left))
        Assert.Equal("a.png – Am Strand", f.lastClickedStatus.Text)
        SelectAB()
        ' Several photos raise a question before Form35 opens, so AnswerYes wraps the opener
        ' inside WhenShown.
        WhenShown(Function() LorriBex.My.MyProject.Forms.Form35, Sub() AnswerYes(Sub() Ui.CallPrivate(f, "ToolStripButton18_Click", f, EventArgs.Empty)),
                  Sub(g)
                      Assert.True(g.CheckBox1.Checked)
                      Assert.Equal("", g.TextBox1.Text)
                      g.TextBox1.Text = "Urlaub"
                      Ui.CallPrivate(g, "Button1_Click", g, EventArgs.Empty)
                  End Sub)
        ' The description of a is replaced, and a pair for b is added after it.
        Assert.Equal({"a.png", "Urlaub", "b.png", "Urlaub"}, File.ReadAllLines(Path.Combine(d, "Descriptions.oc")))
        Ui.CallPrivate(f, "P2_MouseUp", f, Click(MouseButtons.Right))
        ' A photo without a description shows only its name.
        Assert.Equal("c.png", f.lastClickedStatus.Text)
        Ui.CallPrivate(f, "P1_MouseUp", f, Click(MouseButtons.Left))
        Assert.Equal("b.png – Urlaub", f.lastClickedStatus.Text)
    End Sub

    <Fact>
    Public Sub Shows_the_Exif_data_of_a_photo()
        ' A JPEG whose Exif block names the maker and the model of the camera.
        Dim ms As New MemoryStream()
        Using b As New Bitmap(40, 30)
            b.Save(ms, Imaging.ImageFormat.Jpeg)
        End Using
        Dim tiff As Byte() = {&H49, &H49, &H2A, 0, 8, 0, 0, 0, 2, 0,
                              &HF, 1, 2, 0, 8, 0, 0, 0, 38, 0, 0, 0,
                              &H10, 1, 2, 0, 3, 0, 0, 0, &H58, &H31, 0, 0,
                              0, 0, 0, 0}
        Dim app1 = System.Text.Encoding.ASCII.GetBytes("Exif" & vbNullChar & vbNullChar).Concat(tiff).Concat(System.Text.Encoding.ASCII.GetBytes("TestCam" & vbNullChar)).ToArray()
        ' A segment length counts its own two bytes, hence the +2, split into a high byte (\ 256)
        ' and a low byte (Mod 256). For the 54 bytes of app1 this gives 56, written as 0 and 56.
        Dim head As Byte() = {&HFF, &HD8, &HFF, &HE1, CByte((app1.Length + 2) \ 256), CByte((app1.Length + 2) Mod 256)}
        ' Skip(2) drops the first two bytes that the encoder wrote, since head already begins the
        ' file. The content is JPEG, even though the name stays a.png.
        File.WriteAllBytes(Path.Combine(d, "a.png"), head.Concat(app1).Concat(ms.ToArray().Skip(2)).ToArray())
        Dim lines As String() = Nothing
        Ui.CallPrivate(f, "P0_MouseUp", f, Click(MouseButtons.Left))
        WhenShown(Function() LorriBex.My.MyProject.Forms.Form13, Sub() Ui.CallPrivate(f, "ToolStripButton14_Click", f, EventArgs.Empty),
                  Sub(g)
                      lines = g.ListBox1.Items.Cast(Of String).ToArray()
                      g.Close()
                  End Sub)
        Assert.Equal({"Kamerahersteller: TestCam", "Kameramodell: X1", "Softwareversion: "}, lines.Take(3))
        ' Seven lines are listed in all; only the first three are checked by content.
        Assert.Equal(7, lines.Length)
    End Sub
End Class
