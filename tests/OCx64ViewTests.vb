Imports System.Net

''' <summary>OCx64: the viewing and tool dialogs, opened through Form1's own menu handlers.</summary>
<Collection("UI")>
Public Class OCx64ViewTests
    Implements IDisposable

    ''' <summary>
    ''' A new empty folder under the temp path for this test; the constructor points the panes at
    ''' it, and the tests write their files into it.
    ''' </summary>
    Private ReadOnly a As String = Ui.TempDir()
    Private ReadOnly f As OCx64.Form1 = F1()

    ''' <summary>
    ''' Each test starts with Seen cleared and boxes being closed, and with a listing built from the
    ''' folder and the entries sub/, sub/inner/ and x.txt, which the tree-view test later expects to
    ''' find.
    ''' </summary>
    Public Sub New()
        ' Clears Seen and keeps the 100 ms box closer running, so a later check of Seen sees only
        ' the boxes that this test opened.
        Ui.CloseBoxes()
        Panes(Make(a, "sub/", "sub/inner/", "x.txt"), a & "\")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        StopWaiting()
    End Sub

    ''' <summary>
    ''' Writes a 4 by 3 pixel PNG to p and returns p, so a call can be nested in ReadAllBytes; the
    ''' picture tests check for width 4 or area 12. The Using block disposes the bitmap before
    ''' anything reads the file.
    ''' </summary>
    Private Function Png(p As String) As String
        Using bm As New Drawing.Bitmap(4, 3)
            bm.Save(p, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return p
    End Function

    ''' <summary>
    ''' The About item shows Form55 together with Form9. The action for Form9 records whether Form55
    ''' was visible while the box was up, then sends Escape. Afterwards both forms must be hidden,
    ''' so closing the box also hides the backdrop.
    ''' </summary>
    <Fact>
    Public Sub About_backdrop_and_box_open_and_close()
        Dim seen = False
        OnceShown(Function() OCx64.My.MyProject.Forms.Form9, Sub(x)
                                                                  seen = OCx64.My.MyProject.Forms.Form55.Visible
                                                                  Ui.Pump(500) ' the fade-in runs first
                                                                  Ui.CallPrivate(x, "Form9_KeyDown", x, New KeyEventArgs(Keys.Escape))
                                                              End Sub)
        ' The asserts below depend on the Form9 action having run by the time this call returns.
        Ui.CallPrivate(f, "ÜberOperationCenterToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.True(seen)
        Assert.False(OCx64.My.MyProject.Forms.Form55.Visible)
        Assert.False(OCx64.My.MyProject.Forms.Form9.Visible)
    End Sub

    ''' <summary>
    ''' Timer1_Tick prepares the fade-in, and t is set back to 0 so that no step of it has run.
    ''' Enter must then still close the box, and Timer3 must have stopped within one second.
    ''' </summary>
    <Fact>
    Public Sub About_box_closes_on_Enter_before_its_fade_in()
        Dim faded = False
        OnceShown(Function() OCx64.My.MyProject.Forms.Form9, Sub(x)
                                                                  Ui.CallPrivate(x, "Timer1_Tick", x, EventArgs.Empty) ' sets up the fade-in
                                                                  Ui.SetField(x, "t", 0) ' its first step has not run
                                                                  Ui.CallPrivate(x, "Form9_KeyDown", x, New KeyEventArgs(Keys.Enter))
                                                                  Ui.Pump(1000)
                                                                  faded = Not CType(x, OCx64.Form9).Timer3.Enabled
                                                                  ' Closing the form directly lets the menu call below
                                                                  ' return, so the failure shows as faded being False
                                                                  ' and the test does not hang.
                                                                  If Not faded Then x.Close() ' the fade would run on for ever
                                                              End Sub)
        Ui.CallPrivate(f, "ÜberOperationCenterToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.True(faded)
        Assert.False(OCx64.My.MyProject.Forms.Form9.Visible)
    End Sub

    ''' <summary>
    ''' Two rounds: the fade-in must reach opacity 1.0 on the second opening as well. Any state left
    ''' over from the first close that cut the fade short would show as a value below 1.0.
    ''' </summary>
    <Fact>
    Public Sub About_box_fades_in_each_time_it_opens()
        For n = 1 To 2
            Dim shown = 0.0
            OnceShown(Function() OCx64.My.MyProject.Forms.Form9, Sub(x)
                                                                      Ui.Pump(800) ' the fade-in runs first
                                                                      shown = x.Opacity
                                                                      Ui.CallPrivate(x, "Form9_KeyDown", x, New KeyEventArgs(Keys.Escape))
                                                                      Ui.Pump(800)
                                                                      ' A Timer3 still running after Escape means the
                                                                      ' fade-out cannot end, so the form is closed
                                                                      ' directly and the next round can start.
                                                                      If CType(x, OCx64.Form9).Timer3.Enabled Then x.Close() ' a fade that cannot end
                                                                  End Sub)
            Ui.CallPrivate(f, "ÜberOperationCenterToolStripMenuItem_Click", f, EventArgs.Empty)
            Assert.Equal(1.0, shown)
        Next
    End Sub

    ''' <summary>
    ''' Form15 makes a folder with Button1, named through Form40's text box, and a ZIP file with
    ''' Button3. A ZIP file with no entries holds only its 22-byte end-of-central-directory record,
    ''' so length 22 means an empty archive.
    ''' </summary>
    <Fact>
    Public Sub New_chooser_makes_folder_and_ZIP()
        Ui.CallPrivate(f, "NeuToolStripMenuItem1_Click", f, EventArgs.Empty)
        ' The action is registered before the click, because Form40 opens from inside Button1's
        ' handler.
        OnceShown(Function() OCx64.My.MyProject.Forms.Form40, Sub(x)
                                                                   CType(x, OCx64.Form40).TextBox1.Text = "Ordner A"
                                                                   CType(x, OCx64.Form40).Button1.PerformClick()
                                                               End Sub)
        OCx64.My.MyProject.Forms.Form15.Button1.PerformClick()
        Assert.True(Directory.Exists(Path.Combine(a, "Ordner A")))

        Ui.CallPrivate(f, "NeuToolStripMenuItem1_Click", f, EventArgs.Empty)
        ' Button3 opens no name dialog; the archive gets the fixed name asserted below.
        OCx64.My.MyProject.Forms.Form15.Button3.PerformClick()
        Assert.Equal(22, New FileInfo(Path.Combine(a, "Neues ZIP-Archiv.zip")).Length)
        ' Neither creation may have raised a message box.
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Tree_view_expands_and_opens_a_folder_in_the_pane()
        Ui.CallPrivate(f, "BaumansichtToolStripMenuItem_Click", f, EventArgs.Empty)
        Dim t = OCx64.My.MyProject.Forms.Form16.TreeView1
        Dim node = t.Nodes(0)
        ' The path contains both separators, and RemoveEmptyEntries drops the empty piece in front
        ' of a leading "/". For example, "/tmp/octest_1\sub" gives tmp, octest_1 and sub, and the
        ' walk down the tree matches those node texts level by level.
        For Each part In (a & "\sub").Split({"/"c, "\"c}, StringSplitOptions.RemoveEmptyEntries)
            node.Expand()
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) n.Text = part)
        Next
        node.Expand()
        ' Under sub, only the folder inner may be listed; x.txt lies one level higher.
        Assert.Equal({"inner"}, node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        ' Raises AfterSelect as a mouse selection would, which should open the folder in the pane.
        Ui.CallPrivate(OCx64.My.MyProject.Forms.Form16, "TreeView1_AfterSelect", t, New TreeViewEventArgs(node, TreeViewAction.ByMouse))
        ' Backslashes are mapped to "/" so that the check holds whichever separator the location
        ' text uses.
        Assert.Equal(a & "/sub/", F2.Location.Text.Replace("\", "/"))
        ' The ".." entry is left out; apart from it, the pane must list only inner.
        Assert.Equal({"inner"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).Where(Function(s) s <> ".."))
        OCx64.My.MyProject.Forms.Form16.Close()
    End Sub

    ''' <summary>
    ''' The program is a shell script that writes its arguments to the file out, so the content of
    ''' out shows exactly what Form22 passed on.
    ''' </summary>
    <Fact>
    Public Sub Open_program_with_parameters()
        Dim prog = Path.Combine(a, "prog")
        File.WriteAllText(prog, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & a & "/out""" & vbLf)
        ' chmod must finish before the listing is reread and the script started; a script that is
        ' not executable could not be run.
        Diagnostics.Process.Start("chmod", "+x " & prog).WaitForExit()
        F1.EinlesenLokal()
        Sel("prog")
        OnceShown(Function() OCx64.My.MyProject.Forms.Form22, Sub(x)
                                                                   CType(x, OCx64.Form22).TextBox1.Text = "-v eins"
                                                                   CType(x, OCx64.Form22).Button1.PerformClick()
                                                               End Sub)
        Ui.CallPrivate(f, "ÖffnenUndParameterÜbergebenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' The script is started and not waited for, so this pause gives it time to write out.
        Ui.Pump(1500)
        Assert.Equal("-v eins", File.ReadAllText(Path.Combine(a, "out")).Trim())
    End Sub

    <Fact>
    Public Sub Second_screen_preview_of_picture_text_and_CSV()
        Dim g = OCx64.My.MyProject.Forms.Form23
        ' Xvfb has no window manager to pull the maximized window back, so Activate2ndScreen
        ' finds it beyond the first screen, as on a second monitor.
        Ui.SetReg("Settings", "Preview_on_2nd_Screen", "1")
        ' With the setting at 1, this call opens Form23. The setting is put back to 0 at once, and
        ' the second call further down runs with 0 before the form is closed.
        f.updateSomeSettings()
        Ui.SetReg("Settings", "Preview_on_2nd_Screen", "0")
        Assert.True(g.Visible)
        File.WriteAllText(Path.Combine(a, "t.txt"), "Hallo Welt")
        ' Trailing semicolons end each row. With the header line in row 0 and "1;2" in row 1,
        ' Item(1, 1), which is column 1 of row 1, must be "2".
        File.WriteAllText(Path.Combine(a, "t.csv"), "a;b;" & vbCrLf & "1;2;")
        Png(Path.Combine(a, "p.png"))
        F1.EinlesenLokal()
        Sel("t.txt")
        f.Quickview(Path.Combine(a, "t.txt"), 0)
        Assert.Equal("Hallo Welt", g.RichTextBox1.Text)
        Sel("t.csv")
        f.Quickview(Path.Combine(a, "t.csv"), 0)
        Assert.Equal("2", g.DataGridView1.Item(1, 1).Value)
        Sel("p.png")
        f.Quickview(Path.Combine(a, "p.png"), 0)
        ' 4 × 3 = 12, so the preview shows the picture that Png wrote.
        Assert.Equal(12, g.PictureBox1.Image.Width * g.PictureBox1.Image.Height)
        ' The pane's own picture box stays empty, so the picture went only to the second-screen
        ' preview.
        Assert.Null(f.PictureBox1.Image)
        f.updateSomeSettings()
        g.Close()
    End Sub

    <Fact>
    Public Sub Webcam_viewer_lists_places_and_shows_one()
        ' A random port between 20000 and 40000 makes a clash with a port already in use unlikely.
        Dim port = New Random().Next(20000, 40000)
        Dim srv As New HttpListener()
        srv.Prefixes.Add("http://127.0.0.1:" & port & "/")
        srv.Start()
        Dim pic = File.ReadAllBytes(Png(Path.Combine(a, "cam.png")))
        Dim th As New Threading.Thread(Sub()
                                           ' GetContext answers exactly one request; only the
                                           ' Hafen entry is expected to reach this listener.
                                           Dim c = srv.GetContext()
                                           c.Response.OutputStream.Write(pic, 0, pic.Length)
                                           c.Response.Close()
                                       End Sub)
        ' As a background thread, a listener still blocked in GetContext cannot keep the test
        ' process alive.
        th.IsBackground = True
        th.Start()
        Dim wm = F2.WorkDir.Text & "Worldmap"
        ' The file alternates name lines and URL lines. Berg points at port 1, where nothing is
        ' expected to answer.
        File.WriteAllText(wm, "Hafen" & vbCrLf & "http://127.0.0.1:" & port & "/cam.png" & vbCrLf & "Berg" & vbCrLf & "http://127.0.0.1:1/x.png" & vbCrLf)
        Ui.SetReg("Temporary", "Update_Worldmap", Now.Month.ToString)
        Ui.SetReg("Settings", "Longer_Timeout", "0")
        Dim places As String() = Nothing
        Dim shown As Drawing.Image = Nothing
        Dim gone = ""
        OnceShown(Function() OCx64.My.MyProject.Forms.Form34, Sub(x)
                                                                   Dim w = CType(x, OCx64.Form34)
                                                                   places = w.ComboBox1.Items.Cast(Of String).ToArray()
                                                                   ' Index 0 is the prompt "Ort auswählen...", so index
                                                                   ' 1 is Hafen and index 2 is Berg.
                                                                   w.ComboBox1.SelectedIndex = 1
                                                                   shown = w.PictureBox1.Image
                                                                   w.ComboBox1.SelectedIndex = 2 ' nothing answers there
                                                                   gone = w.Label1.Text
                                                                   w.Close()
                                                               End Sub)
        ' Stopping the listener and deleting the Worldmap file in Finally keeps them from
        ' outliving a failed run; the file sits in the work folder, not in this test's temp
        ' folder.
        Try
            Ui.CallPrivate(f, "WebcamBetrachtenToolStripMenuItem_Click", f, EventArgs.Empty)
        Finally
            srv.Stop()
            File.Delete(wm)
        End Try
        Assert.Equal({"Ort auswählen...", "Hafen", "Berg"}, places)
        ' Width 4 matches the PNG that the listener served.
        Assert.Equal(4, shown.Width)
        Assert.Equal("Die Webcam ist zurzeit nicht erreichbar.", gone)
    End Sub

    <Fact>
    Public Sub Font_size_slider_sets_panes_font_and_keeps_it()
        ' The current value is kept and written back in Finally, because Font_Size stays in the
        ' registry after this test.
        Dim before = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8")
        Try
            Ui.SetReg("Settings", "Font_Size", "10")
            Ui.CallPrivate(f, "SchriftgrößeToolStripMenuItem_Click", f, EventArgs.Empty)
            Dim s = OCx64.My.MyProject.Forms.Form43
            Dim size = f.ListView1.Font.Size
            Assert.Equal(10, s.TrackBar1.Value)
            ' Setting Value raises the slider's change handling, which the next three asserts
            ' check: the stored setting, the label and a larger pane font.
            s.TrackBar1.Value = 12
            Assert.Equal("12", GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", "8"))
            Assert.Equal("Schriftgröße: 12", s.Label1.Text)
            Assert.True(f.ListView1.Font.Size > size)
            s.Close()
        Finally
            Ui.SetReg("Settings", "Font_Size", before)
        End Try
    End Sub
    <Fact>
    Public Sub View_image_from_the_USB_wizard()
        Dim u = OCx64.My.MyProject.Forms.Form32
        ' initForm is called by hand because the wizard form is not shown here.
        u.initForm()
        Dim d = u.OpenFileDialog1
        ' The open button, the file name box and the dialog's form are private fields of
        ' FileDialog, so the dialog is driven through reflection.
        Dim bf = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim p = Png(Path.Combine(a, "p.png"))
        ' Both actions are registered before the link is clicked, because the file dialog and then
        ' Form47 open from inside its handler.
        OnceShown(Function() CType(GetType(FileDialog).GetField("form", bf).GetValue(d), Form), Sub(x)
                                                                                                   CType(GetType(FileDialog).GetField("fileNameComboBox", bf).GetValue(d), ComboBox).Text = p
                                                                                                   CType(GetType(FileDialog).GetField("openSaveButton", bf).GetValue(d), Button).PerformClick()
                                                                                               End Sub)
        Dim title = ""
        Dim shown As Drawing.Image = Nothing
        OnceShown(Function() OCx64.My.MyProject.Forms.Form47, Sub(x)
                                                                   title = x.Text
                                                                   shown = CType(x, OCx64.Form47).PictureBox1.Image
                                                                   x.Close()
                                                               End Sub)
        Ui.CallPrivate(u, "LinkLabel2_LinkClicked", u, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        ' The title is the file name followed by " - Betrachten".
        Assert.Equal("p.png - Betrachten", title)
        Assert.Equal(4, shown.Width)
    End Sub

    <Fact>
    Public Sub Play_WAV_from_the_preview_and_stop()
        ' The WAV file is a copy of Sound_ChDir from the program folder, named x.wav in this
        ' test's folder, so the preview plays a known file.
        F2.openFileWav.Text = Path.Combine(a, "x.wav")
        File.Copy(Path.Combine(OCx64.My.MyProject.Application.Info.DirectoryPath, "Sound_ChDir"), F2.openFileWav.Text)
        Ui.CallPrivate(f, "wavePanel_MouseDown", f, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Dim w = OCx64.My.MyProject.Forms.Form50
        Assert.True(w.Visible)
        Ui.Pump(300)
        Assert.False(w.Timer1.Enabled) ' playback started
        w.Close()
        ' Closing Form50 must also dispose it.
        Assert.True(w.IsDisposed)
    End Sub

    <Fact>
    Public Sub Down_from_an_app_filter_without_hits_keeps_running()
        f.ListView4.Items.Clear()
        Ui.CallPrivate(f, "TextBox2_KeyDown", f.TextBox2, New KeyEventArgs(Keys.Down))
        Assert.Empty(f.ListView4.Items)
    End Sub

    <Fact>
    Public Sub Convert_data_sizes_and_refuse_no_number()
        Dim res As String() = Nothing
        Dim left = -1
        OnceShown(Function() OCx64.My.MyProject.Forms.Form53, Sub(x)
                                                                   Dim c = CType(x, OCx64.Form53)
                                                                   c.TextBox1.Text = "1"
                                                                   c.ComboBox1.SelectedIndex = 3 ' GB
                                                                   c.Button1.PerformClick()
                                                                   res = c.ListBox1.Items.Cast(Of String).ToArray()
                                                                   c.TextBox1.Text = "zwei"
                                                                   c.Button1.PerformClick()
                                                                   left = c.ListBox1.Items.Count
                                                                   x.Close()
                                                               End Sub)
        Ui.CallPrivate(f, "DatenmengenUmrechnenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' Format follows the current culture's group separator, just as the form is expected to. 1
        ' GB is 1024³ = 1,073,741,824 byte, 1024² KB and 1024 MB, and 1/1024 = 0.0009765625 TB,
        ' which rounds to 0.000977 with six decimals.
        Assert.Equal({Format(1073741824, "#,##0") & " Byte", Format(1048576, "#,##0") & " KB", Format(1024, "#,##0") & " MB", "1 GB", Format(1 / 1024, "#,##0.######") & " TB"}, res)
        Assert.Equal({"Geben Sie eine Zahl ein."}, Ui.Seen)
        ' The refused input also leaves the result list empty.
        Assert.Equal(0, left)
    End Sub
End Class
