''' <summary>Shared by the OCx64 tests: the program's forms, two pane folders, and answers to modal dialogs.</summary>
Friend Module OCx64T
    ''' <summary>
    ''' Every timer OnceShown starts, so StopWaiting can stop those whose form never appeared;
    ''' otherwise they would keep polling during the next test.
    ''' </summary>
    Private ReadOnly waiting As New List(Of Timer)

    ''' <summary>
    ''' Form1 runs the file jobs. Form2's text boxes hold the state those jobs read: work folder,
    ''' language, both pane folders, active pane and target path.
    ''' </summary>
    Function F1() As OCx64.Form1
        Return OCx64.My.MyProject.Forms.Form1
    End Function

    Function F2() As OCx64.Form2
        Return OCx64.My.MyProject.Forms.Form2
    End Function

    ''' <summary>Lists both panes (folders end in "\", as the program keeps them), pane 1 active.</summary>
    Sub Panes(d1 As String, d2 As String)
        ' initRes runs only while WorkDir is still empty, so repeated Panes calls do not
        ' reinitialise it.
        If F2.WorkDir.Text = "" Then F2.initRes() ' as Form30 does at start
        ' lang is set to "0" on every call, so each test runs with the same setting that the
        ' expected message texts are written for.
        F2.lang.Text = "0"
        F2.Location.Text = d1 : F2.Location_b.Text = d2
        ' Form1_Load records both folders for secPathCheck; the tests begin after it.
        Dim bf = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Private fields, so they are written by reflection.
        GetType(OCx64.Form1).GetField("secPath0", bf).SetValue(F1, d1)
        GetType(OCx64.Form1).GetField("secPath1", bf).SetValue(F1, d2)
        ' Mono keeps a list view's selection only once its window exists.
        F1.ListView1.Handle.ToString() : F1.ListView2.Handle.ToString()
        ' Pane 2 is listed first and pane 1 last, so pane 1 stays the active pane.
        F2.Fenster.Text = "2" : F1.EinlesenLokal()
        F2.Fenster.Text = "1" : F1.EinlesenLokal()
    End Sub

    ''' <summary>Selects exactly these names in the active pane.</summary>
    Sub Sel(ParamArray names() As String)
        ' Fenster "2" means ListView2; any other value means ListView1.
        Dim lv = If(F2.Fenster.Text = "2", F1.ListView2, F1.ListView1)
        For Each it As ListViewItem In lv.Items
            ' Every item is set, so names not given are deselected, and Sel() with no names clears
            ' the selection.
            it.Selected = names.Contains(it.Text)
        Next
    End Sub

    ''' <summary>Runs act on the form the job opens modally, as soon as it is shown.</summary>
    Sub OnceShown(frm As Func(Of Form), act As Action(Of Form))
        ' frm is a function so the default instance is read afresh on each 50 ms tick, since the
        ' job may create a new instance.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim x = frm()
                               ' The timer stops before act runs, so act runs once even if it
                               ' leaves the dialog open. act runs inside the dialog's modal loop.
                               If x IsNot Nothing AndAlso x.Visible Then t.Stop() : act(x)
                           End Sub
        waiting.Add(t)
        t.Start()
    End Sub

    Sub StopWaiting()
        For Each t In waiting : t.Stop() : Next
        waiting.Clear()
    End Sub

    ''' <summary>
    ''' Names ending in "/" become folders; every other name becomes a file whose content is its own
    ''' name, which tests compare against. A parent folder must come before the names inside it.
    ''' </summary>
    Function Make(d As String, ParamArray names() As String) As String
        For Each n In names
            If n.EndsWith("/") Then Directory.CreateDirectory(Path.Combine(d, n)) Else File.WriteAllText(Path.Combine(d, n), n)
        Next
        ' Returned with a trailing "\", the form Panes expects.
        Return d & "\"
    End Function
End Module

''' <summary>OCx64: the file-operation dialogs, reached through Form1's own file jobs on two pane folders.</summary>
<Collection("UI")>
Public Class OCx64FileOpsTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test gets two new folders; only f, the
    ''' shared Form1, carries over.
    ''' </summary>
    Private ReadOnly a As String = Ui.TempDir()
    Private ReadOnly b As String = Ui.TempDir()
    Private ReadOnly f As OCx64.Form1 = F1()

    Public Sub New()
        ' Runs before each test.
        Ui.CloseBoxes()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopWaiting()
        ' Attributes are reset to Normal so files made read-only in folder a can be removed later.
        For Each x In Directory.GetFiles(a, "*", SearchOption.AllDirectories) : File.SetAttributes(x, FileAttributes.Normal) : Next
    End Sub

    <Fact>
    Public Sub Copy_F5_to_a_chosen_folder()
        Panes(Make(a, "a.txt", "sub/", "sub/b.txt"), Make(b))
        Dim c = Ui.TempDir()
        Sel("a.txt", "sub")
        OnceShown(Function() OCx64.My.MyProject.Forms.Form41, Sub(x)
                                                                   Dim g = CType(x, OCx64.Form41)
                                                                   ' A target that does not exist is refused with a
                                                                   ' message and the dialog stays open, so the second
                                                                   ' click with c is what starts the copy.
                                                                   g.TextBox1.Text = c & "/fehlt"
                                                                   g.Button1.PerformClick() ' refused; the dialog stays
                                                                   g.TextBox1.Text = c
                                                                   g.Button1.PerformClick()
                                                               End Sub)
        ' Kopieren returns only after the dialog has been answered by the queued action.
        f.Kopieren()
        Assert.Equal("a.txt", File.ReadAllText(Path.Combine(c, "a.txt")))
        ' The selected folder is copied with its contents, and the sources stay in place.
        Assert.True(File.Exists(Path.Combine(c, "sub", "b.txt")))
        Assert.True(File.Exists(Path.Combine(a, "a.txt")))
        Assert.Equal({"Der Zielordner existiert nicht."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Copy_to_other_pane_asks_before_replacing()
        File.WriteAllText(Path.Combine(b, "a.txt"), "old")
        ' b gets its trailing "\" by hand because Make is not used for it.
        Panes(Make(a, "a.txt", "c.txt"), b & "\")
        F2.DateiOpsZielpfad.Text = b ' the hidden second pane keeps the earlier target
        Sel("a.txt", "c.txt")
        Dim g = OCx64.My.MyProject.Forms.Form5
        ' With CheckBox1 off, an existing file leads to a question.
        g.CheckBox1.Checked = False
        f.copyToOtherWindow()
        ' A closed question counts as Cancel: nothing is replaced and the rest is left.
        Assert.Equal({"Es existiert bereits eine Datei mit dem Namen """ & b & "\a.txt"". Soll sie überschrieben werden?", "Abbruch durch Nutzer."}, Ui.Seen)
        Assert.Equal("old", File.ReadAllText(Path.Combine(b, "a.txt")))
        ' After the cancel, c.txt is not copied either: the rest of the selection is abandoned.
        Assert.False(File.Exists(Path.Combine(b, "c.txt")))

        ' The copy dialog's CheckBox1 replaces without asking.
        Ui.Seen.Clear()
        Sel("a.txt", "c.txt")
        g.CheckBox1.Checked = True
        f.copyToOtherWindow()
        ' Unticked at once, so later steps ask again.
        g.CheckBox1.Checked = False
        Assert.Empty(Ui.Seen)
        Assert.Equal("a.txt", File.ReadAllText(Path.Combine(b, "a.txt")))
        Assert.True(File.Exists(Path.Combine(b, "c.txt")))

        ' The parent entry ".." in the selection is left out; the rest is still copied.
        File.Delete(Path.Combine(b, "c.txt"))
        ' ".." is selected along with c.txt to show it is skipped.
        Sel("..", "c.txt")
        f.copyToOtherWindow()
        Assert.True(File.Exists(Path.Combine(b, "c.txt")))
    End Sub

    <Fact>
    Public Sub Move_to_other_pane_and_pack_into_ZIP_folder()
        Panes(Make(a, "a.txt", "m.txt"), Make(b))
        F2.DateiOpsZielpfad.Text = b
        Sel("m.txt")
        f.moveToOtherWindow()
        Assert.False(File.Exists(Path.Combine(a, "m.txt")))
        Assert.True(File.Exists(Path.Combine(b, "m.txt")))
        ' After the move the pane is read again, and a.txt is listed exactly once.
        Assert.Equal(1, f.ListView1.Items.Cast(Of ListViewItem).Count(Function(i) i.Text = "a.txt"))

        Sel("a.txt")
        f.addToZIP()
        ' The ZIP folder sits under the same user folder as WorkDir; packing leaves the source
        ' file where it is.
        Dim zip = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "Operation Center x64 Platform", "User", "ZIP")
        Assert.Equal({"a.txt"}, Directory.GetFiles(zip).Select(Function(x) Path.GetFileName(x)))
        Assert.True(File.Exists(Path.Combine(a, "a.txt")))
    End Sub

    <Fact>
    Public Sub Delete_one_and_several()
        ' First one file, then a file together with a folder that has contents.
        Panes(Make(a, "a.txt", "b.txt", "sub/", "sub/c.txt"), Make(b))
        Sel("a.txt")
        OnceShown(Function() OCx64.My.MyProject.Forms.Form7, Sub(x) CType(x, OCx64.Form7).Button1.PerformClick())
        f.Löschen()
        Assert.False(File.Exists(Path.Combine(a, "a.txt")))
        ' The confirmation for a single object names it in Label1.
        Assert.StartsWith("""a.txt"" wird gelöscht.", OCx64.My.MyProject.Forms.Form7.Label1.Text)

        Sel("b.txt", "sub")
        Dim shown = False
        OnceShown(Function() OCx64.My.MyProject.Forms.Form7, Sub(x)
                                                                  ' LinkLabel1 is shown when several objects are
                                                                  ' selected.
                                                                  shown = CType(x, OCx64.Form7).LinkLabel1.Visible
                                                                  CType(x, OCx64.Form7).Button1.PerformClick()
                                                              End Sub)
        f.Löschen()
        Assert.True(shown)
        ' The folder is deleted together with its contents.
        Assert.Empty(Directory.GetFileSystemEntries(a))
        ' Only the ".." entry may remain in the list.
        Assert.Empty(f.ListView1.Items.Cast(Of ListViewItem).Where(Function(i) i.Text <> ".."))
    End Sub

    <Fact>
    Public Sub New_folder_F7_and_existing_name()
        ' An existing name is refused with a message and the dialog stays, so the second name is
        ' the one created.
        Panes(Make(a, "Projekt/"), Make(b))
        OnceShown(Function() OCx64.My.MyProject.Forms.Form40, Sub(x)
                                                                   Dim g = CType(x, OCx64.Form40)
                                                                   g.TextBox1.Text = "Projekt"
                                                                   g.Button1.PerformClick() ' answered by a message; the dialog stays
                                                                   g.TextBox1.Text = "Neu"
                                                                   g.Button1.PerformClick()
                                                               End Sub)
        ' The menu handler is public, so it is called directly.
        f.OrdnerToolStripMenuItem_Click(f, EventArgs.Empty)
        Assert.Equal({"Ein Objekt mit diesem Namen existiert bereits."}, Ui.Seen)
        Assert.True(Directory.Exists(Path.Combine(a, "Neu")))
        Assert.Contains("Neu", f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
    End Sub

    <Fact>
    Public Sub Select_and_unselect_by_mask()
        ' b.TXT is included so the mask is shown to match without regard to case.
        Panes(Make(a, "a.txt", "b.TXT", "c.doc", "d/"), Make(b))
        Sel()
        OnceShown(Function() OCx64.My.MyProject.Forms.Form4, Sub(x)
                                                                  CType(x, OCx64.Form4).TextBox1.Text = "*.txt"
                                                                  CType(x, OCx64.Form4).Button1.PerformClick()
                                                              End Sub)
        f.GruppeAuswählen()
        ' The folder d and c.doc do not match "*.txt".
        Assert.Equal({"a.txt", "b.TXT"}, f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s))

        ' AllesMarkieren selects every entry except "..", as the later counts show.
        f.AllesMarkieren()
        Dim prefilled = ""
        OnceShown(Function() OCx64.My.MyProject.Forms.Form4, Sub(x)
                                                                  prefilled = CType(x, OCx64.Form4).TextBox1.Text
                                                                  CType(x, OCx64.Form4).Button1.PerformClick()
                                                              End Sub)
        f.GruppenauswahlAufheben()
        Assert.Equal("*.txt", prefilled)
        ' The unselect dialog is prefilled with the last mask, and confirming it removes the two
        ' text files from the selection.
        Assert.Equal({"c.doc", "d"}, f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s))

        ' "*.*" means every object, as in Windows, also a folder without a dot.
        OnceShown(Function() OCx64.My.MyProject.Forms.Form4, Sub(x)
                                                                  CType(x, OCx64.Form4).TextBox1.Text = "*.*"
                                                                  CType(x, OCx64.Form4).Button1.PerformClick()
                                                              End Sub)
        f.GruppeAuswählen()
        ' 4 is a.txt, b.TXT, c.doc and d; ".." is not selected.
        Assert.Equal(4, f.ListView1.SelectedItems.Count)
    End Sub

    <Fact>
    Public Sub Change_attributes()
        Panes(Make(a, "a.txt"), Make(b))
        Sel("a.txt")
        ' Starts True, so the assertion proves that CheckBox1 was read as off.
        Dim was As Boolean = True
        OnceShown(Function() OCx64.My.MyProject.Forms.Form17, Sub(x)
                                                                   Dim g = CType(x, OCx64.Form17)
                                                                   was = g.CheckBox1.Checked
                                                                   g.CheckBox1.Checked = True
                                                                   g.Button1.PerformClick()
                                                               End Sub)
        Ui.CallPrivate(f, "AttributeÄndernToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.False(was)
        ' CheckBox1 sets the read-only attribute; Dispose clears it again.
        Assert.True(File.GetAttributes(Path.Combine(a, "a.txt")).HasFlag(FileAttributes.ReadOnly))
    End Sub

    <Fact>
    Public Sub Duplicate_ShiftF5()
        ' The first run duplicates a file and a folder; the second duplicates a.txt again, which
        ' needs the "(2)" suffix.
        Panes(Make(a, "a.txt", "sub/", "sub/x.txt"), Make(b))
        Sel("a.txt", "sub")
        f.Duplizieren()
        Sel("a.txt")
        f.Duplizieren()
        Assert.Equal("a.txt", File.ReadAllText(Path.Combine(a, "a - Kopie.txt")))
        Assert.True(File.Exists(Path.Combine(a, "a - Kopie (2).txt")))
        Assert.True(File.Exists(Path.Combine(a, "sub - Kopie", "x.txt")))
        ' 5 entries: a.txt, a - Kopie.txt, a - Kopie (2).txt, sub and sub - Kopie.
        Assert.Equal(5, f.ListView1.Items.Cast(Of ListViewItem).Count(Function(i) i.Text <> ".."))
    End Sub
    <Fact>
    Public Sub Rename_several_in_a_chosen_order()
        ' c.doc is not selected and must keep its name.
        Panes(Make(a, "a.txt", "b.jpg", "c.doc"), Make(b))
        Sel("a.txt", "b.jpg")
        Dim rows As String() = Nothing
        OnceShown(Function() OCx64.My.MyProject.Forms.Form42, Sub(x)
                                                                   Dim r = CType(x, OCx64.Form42)
                                                                   r.TextBox1.Text = "Urlaub"
                                                                   OnceShown(Function() OCx64.My.MyProject.Forms.Form29, Sub(y)
                                                                                                                             Dim o = CType(y, OCx64.Form29)
                                                                                                                             ' Selecting row 1 and pressing Button3 moves b.jpg
                                                                                                                             ' ahead of a.txt, as the rows show.
                                                                                                                             o.ListView1.Items(1).Selected = True
                                                                                                                             o.Button3.PerformClick()
                                                                                                                             rows = o.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & ">" & i.SubItems(1).Text).ToArray()
                                                                                                                             o.Button1.PerformClick()
                                                                                                                         End Sub)
                                                                   Ui.CallPrivate(r, "LinkLabel1_LinkClicked", r, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
                                                               End Sub)
        f.Umbenennen()
        ' Numbers follow the chosen order, and each file keeps its own extension.
        Assert.Equal({"b.jpg>Urlaub (1).jpg", "a.txt>Urlaub (2).txt"}, rows)
        Assert.Equal("b.jpg", File.ReadAllText(Path.Combine(a, "Urlaub (1).jpg")))
        Assert.Equal("a.txt", File.ReadAllText(Path.Combine(a, "Urlaub (2).txt")))
        ' No file is added or lost.
        Assert.Equal(3, Directory.GetFiles(a).Length)
    End Sub

    <Fact>
    Public Sub Rename_one_by_one_keeps_a_name_that_is_taken()
        ' RadioButton3 chooses renaming one by one, with each new name typed as a label edit.
        Panes(Make(a, "a.txt", "b.txt", "c.doc"), Make(b))
        Sel("a.txt", "b.txt")
        OnceShown(Function() OCx64.My.MyProject.Forms.Form42, Sub(x)
                                                                   Dim r = CType(x, OCx64.Form42)
                                                                   OnceShown(Function() OCx64.My.MyProject.Forms.Form29, Sub(y)
                                                                                                                             Dim o = CType(y, OCx64.Form29)
                                                                                                                             ' c.doc already exists, so row 0 keeps its old name
                                                                                                                             ' a.txt.
                                                                                                                             Ui.CallPrivate(o, "ListView1_AfterLabelEdit", o.ListView1, New LabelEditEventArgs(0, "c.doc"))
                                                                                                                             Ui.CallPrivate(o, "ListView1_AfterLabelEdit", o.ListView1, New LabelEditEventArgs(1, "d.txt"))
                                                                                                                             o.Button1.PerformClick()
                                                                                                                         End Sub)
                                                                   r.RadioButton3.Checked = True
                                                                   r.Button1.PerformClick()
                                                               End Sub)
        f.Umbenennen()
        ' One message covers every name that could not be used.
        Assert.Equal({"Mindestens eine Datei konnte nicht umbenannt werden."}, Ui.Seen)
        ' a.txt keeps its name, b.txt becomes d.txt, and c.doc is unchanged.
        Assert.Equal({"a.txt", "c.doc", "d.txt"}, Directory.GetFiles(a).Select(Function(x) Path.GetFileName(x)).OrderBy(Function(x) x))
        Assert.Equal("b.txt", File.ReadAllText(Path.Combine(a, "d.txt")))
    End Sub

    <Fact>
    Public Sub Edit_description_of_one_and_several()
        ' a.txt gets a description first; then both files are edited together.
        Panes(Make(a, "a.txt", "b.txt"), Make(b))
        Sel("a.txt")
        OnceShown(Function() OCx64.My.MyProject.Forms.Form24, Sub(x)
                                                                   CType(x, OCx64.Form24).TextBox1.Text = "Urlaubsfoto"
                                                                   CType(x, OCx64.Form24).Button1.PerformClick()
                                                               End Sub)
        Ui.CallPrivate(f, "BeschreibungBearbeitenToolStripMenuItem_Click", f, EventArgs.Empty)
        Dim row = f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "a.txt")
        ' The description appears in one of the row's columns.
        Assert.Contains("Urlaubsfoto", row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(si) si.Text))

        ' Several: one that has a description keeps it while CheckBox1 is off.
        Sel("a.txt", "b.txt")
        OnceShown(Function() OCx64.My.MyProject.Forms.Form24, Sub(x)
                                                                   CType(x, OCx64.Form24).TextBox1.Text = "Reise"
                                                                   CType(x, OCx64.Form24).Button1.PerformClick()
                                                               End Sub)
        Ui.CallPrivate(f, "BeschreibungBearbeitenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' getDescrFromFile takes the folder with its trailing "\" and the bare file name.
        Assert.Equal("Urlaubsfoto", f.getDescrFromFile(a & "\", "a.txt"))
        Assert.Equal("Reise", f.getDescrFromFile(a & "\", "b.txt"))
    End Sub

    <Fact>
    Public Sub Add_bookmark()
        Panes(Make(a, "Projekte/"), Make(b))
        ' The bookmark file lies in Form2's work folder and is deleted first so the first add
        ' finds no bookmark by that name.
        Dim bm = F2.WorkDir.Text & "Projekte.Bookmark"
        File.Delete(bm)
        Sel("Projekte")
        Dim proposed = ""
        OnceShown(Function() OCx64.My.MyProject.Forms.Form26, Sub(x)
                                                                   ' The proposed bookmark name is the selected
                                                                   ' folder's name.
                                                                   proposed = CType(x, OCx64.Form26).TextBox2.Text
                                                                   CType(x, OCx64.Form26).Button1.PerformClick()
                                                               End Sub)
        Try
            Ui.CallPrivate(f, "LesezeichenHinzufügenToolStripButton_Click", f, EventArgs.Empty)
            Assert.Equal("Projekte", proposed)
            ' The first line is the folder path with a trailing separator; slashes are normalised
            ' so either separator passes.
            Assert.Equal(a & "/Projekte/", File.ReadAllLines(bm)(0).Replace("\", "/"))
            Assert.Contains("Projekte", f.ListView3.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
            OnceShown(Function() OCx64.My.MyProject.Forms.Form26, Sub(x)
                                                                       CType(x, OCx64.Form26).Button1.PerformClick()
                                                                       ' After the refusal the dialog stays open, so it is
                                                                       ' closed here.
                                                                       x.Close()
                                                                   End Sub)
            Ui.CallPrivate(f, "LesezeichenHinzufügenToolStripButton_Click", f, EventArgs.Empty)
            Assert.Equal({"Ein Lesezeichen mit diesem Namen existiert bereits."}, Ui.Seen)
        Finally
            ' Removed even on failure, so the next run's first add does not find it.
            File.Delete(bm)
        End Try
    End Sub

    <Fact>
    Public Sub Compare_two_files_and_MD5()
        ' b's x.txt has the same content Make gives a's x.txt, so the two files compare as
        ' identical.
        File.WriteAllText(Path.Combine(b, "x.txt"), "x.txt")
        Panes(Make(a, "x.txt", "y.txt"), b & "\")
        ' The second pane is made visible so each pane can hold its own selection.
        f.ZweitesDateifensterToolStripMenuItem1.Checked = True
        F2.Fenster.Text = "2" : Sel("x.txt")
        F2.Fenster.Text = "1" : Sel("x.txt")
        OnceShown(Function() OCx64.My.MyProject.Forms.Form18, Sub(x)
                                                                   Dim c = CType(x, OCx64.Form18)
                                                                   c.Button1.PerformClick()
                                                                   ' y.txt differs in content; z.txt does not exist,
                                                                   ' which produces the third message.
                                                                   c.TextBox2.Text = a & "\y.txt"
                                                                   c.Button1.PerformClick()
                                                                   c.TextBox2.Text = a & "\z.txt"
                                                                   c.Button1.PerformClick()
                                                                   c.Close()
                                                               End Sub)
        Ui.CallPrivate(f, "DateienvergleichenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' One message per click, in click order.
        Assert.Equal({"Die Dateien sind identisch.", "Die Dateien sind unterschiedlich.", "Wählen Sie zwei vorhandene Dateien aus."}, Ui.Seen)

        Sel("x.txt", "y.txt")
        Dim shown = ""
        OnceShown(Function() OCx64.My.MyProject.Forms.Form19, Sub(x)
                                                                   shown = CType(x, OCx64.Form19).TextBox1.Text
                                                                   x.Close()
                                                               End Sub)
        Ui.CallPrivate(f, "MD5ZeigenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' Each line is the hash, two spaces, the file name and CRLF, in selection order.
        Assert.Equal("2b32e6296668ae68b59297072dd20d94  x.txt" & vbCrLf & "41f27b3c1337586d45796eceeb38691a  y.txt" & vbCrLf, shown)
    End Sub
End Class
