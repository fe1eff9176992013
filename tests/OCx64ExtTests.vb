Imports System.Reflection
Imports OCx64Ext.My.MyProject

''' <summary>OCx64Ext: each switch's job, through the program's own forms.</summary>
<Collection("UI")>
Public Class OCx64ExtTests
    ''' <summary>
    ''' Folder under My Documents where the program keeps user files; the website test deletes it to
    ''' start as on a fresh home, and the slide show tests write their picture list into it as
    ''' ~slideshow.tmp.
    ''' </summary>
    Friend Shared ReadOnly WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>Answers the next message box with the button that has this text.</summary>
    Friend Shared Sub AnswerBox(answer As String)
        ' Ui's closer would close the box first: it rests until this box is answered.
        Dim closer = CType(GetType(Ui).GetField("_closer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Timer)
        ' The closer is only paused here and is restarted the moment this box is found, so boxes
        ' opened later are handled as before.
        If closer IsNot Nothing Then closer.Stop()
        ' A Windows Forms timer ticks on the UI thread, and a modal message box runs its own
        ' message loop, so ticks still arrive while the call that opened the box is blocked.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               ' The list is copied with ToList because clicking a button closes
                               ' the box, which would change Application.OpenForms during the
                               ' loop.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' The box is found by its form's type name, so any other open
                                   ' form is passed over.
                                   If f.GetType().Name = "MessageBoxForm" Then
                                       ' The timer stops before the click, so one AnswerBox call
                                       ' answers exactly one box; a second box needs a second
                                       ' call, as the delete step does with "No" and then "Yes".
                                       t.Stop()
                                       If closer IsNot Nothing Then closer.Start()
                                       ' Ampersands are removed because button texts mark access
                                       ' keys with "&"; First throws if no button carries the
                                       ' answer, for example "Yes" on a box that has only OK.
                                       f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = answer).PerformClick()
                                   End If
                               Next
                           End Sub
        ' Polling begins now, so the caller must call AnswerBox before it runs the code that opens
        ' the box.
        t.Start()
    End Sub

    ''' <summary>Serves a folder over HTTP on 127.0.0.1; url gets its address.</summary>
    Friend Shared Function Serve(folder As String, ByRef url As String) As Process
        ' Port 0 lets the system choose a free loopback port; the listener stops at once so the
        ' Python server can bind that number.
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        ' python3 must be on the path. Both output streams are redirected, so the server's request
        ' log stays out of the test output.
        Dim p = Process.Start(New ProcessStartInfo("python3", "-m http.server " & port & " --bind 127.0.0.1 --directory " & folder) With {.UseShellExecute = False, .RedirectStandardError = True, .RedirectStandardOutput = True})
        url = "http://127.0.0.1:" & port & "/"
        ' Polls the root listing up to 50 times, 100 ms apart, which is about five seconds. The
        ' process is returned after that even if the server never answered, and the test's own
        ' requests then fail.
        For i = 1 To 50
            Try
                Using c As New Net.WebClient
                    c.DownloadString(url)
                End Using
                Exit For
            Catch
                Threading.Thread.Sleep(100)
            End Try
        Next
        Return p
    End Function

    ''' <summary>Runs OCx64Ext.exe with a switch, as the other programs start it.</summary>
    Friend Shared Function Run(args As String) As Process
        ' The exe is taken from the test's application folder and wrapped in Chr(34) quotes, so a
        ' path with spaces stays one argument; args follows after a space, for example
        ' "/dotnet452".
        Return Process.Start(New ProcessStartInfo("mono", Chr(34) & Path.Combine(OCx64Ext.My.Application.Info.DirectoryPath, "OCx64Ext.exe") & Chr(34) & " " & args) With {.UseShellExecute = False})
    End Function

    ''' <summary>Waits for a registry value that another process writes.</summary>
    Friend Shared Function WaitReg(section As String, key As String, ms As Integer) As String
        ' The deadline is wall-clock time: with ms = 20000 the setting is re-read between 100 ms
        ' waits for up to 20 seconds.
        Dim till = Now.AddMilliseconds(ms)
        Do While Now < till
            ' An empty string means "not written yet", so callers must clear the value before
            ' starting the other process, as the dotnet452 test does; otherwise an old value would
            ' be returned at once.
            Dim v = GetSetting("Operation Center x64 Platform", section, key, "")
            If v <> "" Then Return v
            Ui.Pump(100)
        Loop
        Return ""
    End Function

    ''' <summary>
    ''' Opens the search form on a folder and runs its search button. selPath gets a trailing
    ''' backslash because the results join it directly with file names, as the File.Exists check on
    ''' SubItems(1) &amp; Text shows.
    ''' </summary>
    Private Function Search36(folder As String, text As String) As ListView
        Dim f = Forms.Form36
        f.Show()
        SetField(f, "selPath", folder & "\")
        f.TextBox1.Text = text
        ' The click handler is private, so it is run by reflection with the form as sender. The
        ' assertions read the list right after this returns, so they depend on the search filling
        ' it before the handler ends.
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        Return f.ListView1
    End Function

    ''' <summary>
    ''' Item texts in list order; tests that do not depend on the order sort them first.
    ''' </summary>
    Private Function Names(lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    <Fact>
    Public Sub Search0_finds_names_in_subfolders_with_the_filters()
        Ui.CloseBoxes()
        Dim d = Ui.TempDir()
        ' Urlaub1.txt sits at the top, urlaub2.txt one level down, other.txt has "Urlaub" only in
        ' its content, and .urlaub3.txt starts with a dot.
        Directory.CreateDirectory(Path.Combine(d, "sub"))
        File.WriteAllText(Path.Combine(d, "Urlaub1.txt"), "Strand")
        File.WriteAllText(Path.Combine(d, "sub", "urlaub2.txt"), New String("x"c, 3000))
        File.WriteAllText(Path.Combine(d, "other.txt"), "Urlaub")
        File.WriteAllText(Path.Combine(d, ".urlaub3.txt"), "")
        ' Setting a My.Forms default instance to Nothing disposes it, so the next Forms.Form36
        ' access builds a new form with empty filter boxes.
        Forms.Form36 = Nothing
        Dim lv = Search36(d, "urlaub")
        ' Only the two names that contain "urlaub" in any case are found, including the one in the
        ' subfolder. other.txt (content only) and the dot-prefixed name are left out.
        Assert.Equal({"Urlaub1.txt", "urlaub2.txt"}, Names(lv).OrderBy(Function(s) s.ToLower()))
        Dim it = lv.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "urlaub2.txt")
        Assert.True(File.Exists(it.SubItems(1).Text & it.Text))
        ' The size column (index 6) is padded with zeros to 20 digits, so a text sort orders sizes
        ' by number: 3000 becomes sixteen zeros followed by 3000.
        Assert.Equal("00000000000000003000", it.SubItems(6).Text)
        ' With TextBox3 set to "2", only urlaub2.txt remains. The box is then cleared so the next
        ' search is not narrowed.
        Forms.Form36.TextBox3.Text = "2"
        Assert.Equal({"urlaub2.txt"}, Names(Search36(d, "urlaub")))
        Forms.Form36.TextBox3.Text = ""
        ' TextBox2 matches file contents regardless of case: with "*.txt" as the name pattern
        ' every text file qualifies, but only Urlaub1.txt contains "Strand".
        Forms.Form36.TextBox2.Text = "strand"
        Assert.Equal({"Urlaub1.txt"}, Names(Search36(d, "*.txt")))
        Forms.Form36.TextBox2.Text = ""
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Search0_result_list_views_deletes_and_sorts()
        Ui.CloseBoxes()
        Dim d = Ui.TempDir()
        ' A real 4x3 PNG, so the viewer can load it and its size can be checked.
        Using b As New Drawing.Bitmap(4, 3)
            b.Save(Path.Combine(d, "b.png"), Drawing.Imaging.ImageFormat.Png)
        End Using
        ' a.txt holds 10 bytes and c.txt holds 9; the PNG is larger than both.
        File.WriteAllText(Path.Combine(d, "a.txt"), New String("x"c, 10))
        File.WriteAllText(Path.Combine(d, "c.txt"), New String("x"c, 9))
        Forms.Form36 = Nothing
        Dim lv = Search36(d, "*")
        Dim f = Forms.Form36
        ' Size sorts by the padded key: 9 bytes before 10 bytes.
        Ui.CallPrivate(f, "ListView1_ColumnClick", f, New ColumnClickEventArgs(2))
        ' Sorting by the padded size key gives c.txt (9), a.txt (10), then b.png, the largest.
        lv.Sort()
        Assert.Equal({"c.txt", "a.txt", "b.png"}, Names(lv))
        ' View: a picture opens in the viewer Form2.
        lv.Items(2).Selected = True
        Dim shown As Drawing.Size
        ' The assertion reads shown right after the menu call, so this tick has to record the
        ' image size and close Form2 before that call returns.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               If Forms.Form2.Visible Then t.Stop() : shown = Forms.Form2.PictureBox1.Image.Size : Forms.Form2.Close()
                           End Sub
        t.Start()
        Ui.CallPrivate(f, "BetrachtenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal(New Drawing.Size(4, 3), shown)
        ' Delete asks first, then removes the file and its row.
        lv.Items(0).Selected = True
        ' The answer is queued before the delete call; "No" must leave c.txt and its row in place.
        AnswerBox("No")
        Ui.CallPrivate(f, "LöschenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.True(File.Exists(Path.Combine(d, "c.txt")))
        ' The second delete gets its own queued answer, "Yes".
        AnswerBox("Yes")
        Ui.CallPrivate(f, "LöschenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.False(File.Exists(Path.Combine(d, "c.txt")))
        ' Only the deleted row is gone; the other rows keep their order.
        Assert.Equal({"a.txt", "b.png"}, Names(lv))
        ' Copy: to the folder chosen in the folder dialog.
        Dim ziel = Ui.TempDir()
        lv.Items(0).Selected = True
        ' The dialog's path is preset, and the timer below presses OK on the window titled "Browse
        ' For Folder", so that preset path is the one taken.
        f.FolderBrowserDialog1.SelectedPath = ziel
        Dim ok As New Timer With {.Interval = 200}
        AddHandler ok.Tick, Sub()
                                ' ToList again, because pressing OK closes the dialog while its
                                ' list is being walked.
                                For Each x In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Text = "Browse For Folder").ToList()
                                    ok.Stop()
                                    x.Controls.OfType(Of Button)().First(Function(o) o.Text = "OK").PerformClick()
                                Next
                            End Sub
        ok.Start()
        Ui.CallPrivate(f, "KopierenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' After the delete, item 0 is a.txt, and its copy must keep the same ten bytes.
        Assert.Equal(New String("x"c, 10), File.ReadAllText(Path.Combine(ziel, "a.txt")))
    End Sub

    <Fact>
    Public Sub Search1_lists_files_whose_description_matches()
        Ui.CloseBoxes()
        Dim d = Ui.TempDir()
        Directory.CreateDirectory(Path.Combine(d, "fotos"))
        File.WriteAllText(Path.Combine(d, "fotos", "a.jpg"), "")
        File.WriteAllText(Path.Combine(d, "fotos", "b.jpg"), "")
        ' Descriptions.oc alternates a file-name line with a description line. gone.jpg matches
        ' "Meer" but has no file, so it must not be listed.
        File.WriteAllLines(Path.Combine(d, "fotos", "Descriptions.oc"), {"a.jpg", "Ferien am Meer", "b.jpg", "Steuer", "gone.jpg", "Meer ohne Datei"})
        Forms.Form36 = Nothing
        Forms.Form36.Show()
        ' search1 is called on the new form before Search36, which shows and runs the same default
        ' instance, so the description search is in force for that run.
        Forms.Form36.search1()
        Dim lv = Search36(d, "meer")
        ' "meer" matches "Meer" regardless of case; b.jpg's "Steuer" does not match.
        Assert.Equal({"a.jpg"}, Names(lv))
        Assert.Equal("Ferien am Meer", lv.Items(0).SubItems(5).Text)
        ' In this mode the description column 5 is made visible.
        Assert.True(lv.Columns(5).Width > 0)
    End Sub

    <Fact>
    Public Sub Download_fetches_the_URLs_into_the_folder()
        Ui.CloseBoxes()
        Dim src = Ui.TempDir(), dst = Ui.TempDir()
        File.WriteAllText(Path.Combine(src, "eins.txt"), "erste Datei")
        Dim url As String = ""
        ' The server serves src, and url ends in "/", so file names are simply appended to it.
        Dim server = Serve(src, url)
        Try
            ' The stored target path is blanked before Show, so TextBox2 has to fall back to the
            ' Downloads default.
            Ui.SetReg("Timestamp", "download", "")
            Ui.SetReg("Temporary", "Download_Pfad", "")
            Dim f = Forms.Form16
            f.Show()
            Assert.Equal(FileIO.SpecialDirectories.MyDocuments & "\Downloads\", f.TextBox2.Text) ' the default target, a full path
            ' eins.txt exists in src and fehlt.txt does not, so one download succeeds and one
            ' fails.
            f.TextBox1.Text = url & "eins.txt" & vbCrLf & url & "fehlt.txt"
            f.TextBox2.Text = dst & "\"
            Ui.CallPrivate(f, "LinkLabel3_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            Assert.Equal("erste Datei", File.ReadAllText(Path.Combine(dst, "eins.txt")))
            ' A failed download leaves no file behind and produces one message for the whole run.
            Assert.False(File.Exists(Path.Combine(dst, "fehlt.txt")))
            Assert.Equal({"Mindestens ein Download ist fehlgeschlagen."}, Ui.Seen)
            ' The target used is stored afterwards, so the next Show proposes it.
            Assert.Equal(dst & "\", GetSetting("Operation Center x64 Platform", "Temporary", "Download_Pfad"))
            ' A blank line between two URLs: each status lands in its own URL's row.
            f.TextBox1.Text = url & "fehlt.txt" & vbCrLf & vbCrLf & url & "eins.txt"
            ' A new, empty target folder, so this run does not start with the file from the first
            ' run.
            f.TextBox2.Text = Ui.TempDir() & "\"
            Ui.CallPrivate(f, "LinkLabel3_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            ' Two rows for the two URLs: the blank line makes no row, and each status sits in
            ' SubItems(1) of its own URL's row.
            Assert.Equal({"fehlgeschlagen", "abgeschlossen"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text))
        Finally
            ' Killed in Finally, so no Python process outlives a failed assertion.
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Website_crawls_with_robots_txt_and_downloads_the_pages()
        Ui.CloseBoxes()
        Dim site = Ui.TempDir(), dst = Ui.TempDir()
        ' The work folder is removed so the crawl also has to work when that folder does not exist
        ' yet.
        If Directory.Exists(WorkDir) Then Directory.Delete(WorkDir, True) ' as on a fresh home
        Directory.CreateDirectory(Path.Combine(site, "privat"))
        ' robots.txt uses LF line ends only and has one Disallow rule with a trailing slash.
        File.WriteAllText(Path.Combine(site, "robots.txt"), "User-agent: *" & vbLf & "Disallow: /privat/" & vbLf)
        Directory.CreateDirectory(Path.Combine(site, "unter"))
        ' neu/fehlt.html does not exist; unter/ is a folder link from a page that is not a folder.
        File.WriteAllText(Path.Combine(site, "index.html"), "<html><a href=""privat/x.html"">x</a> <a href=""a.html"">a</a> <a href=""neu/fehlt.html"">n</a></html>")
        File.WriteAllText(Path.Combine(site, "a.html"), "<html><a href=""b.html"">b</a> <a href=""unter/"">u</a></html>")
        File.WriteAllText(Path.Combine(site, "unter", "index.html"), "<html>U</html>")
        File.WriteAllText(Path.Combine(site, "b.html"), "<html>B</html>")
        File.WriteAllText(Path.Combine(site, "privat", "x.html"), "<html>X</html>")
        Dim url As String = ""
        Dim server = Serve(site, url)
        Try
            Ui.SetReg("Timestamp", "website", "")
            Ui.SetReg("Settings", "Website_Pfad", "")
            ' Opens Form40 through the same switch handling the program uses for "/website".
            Forms.Form1.startSwitch("/website")
            Dim f = Forms.Form40
            Assert.Equal(FileIO.SpecialDirectories.MyDocuments & "\Downloads\", f.TextBox2.Text) ' the default target, a full path
            f.TextBox1.Text = url
            ' LinkLabel3 starts the crawl at the address in TextBox1.
            Ui.CallPrivate(f, "LinkLabel3_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            ' The disallowed page is neither read nor listed; the missing one adds no links.
            Assert.Equal({url & "a.html", url & "neu/fehlt.html", url & "b.html", url & "unter/"}, f.CheckedListBox1.Items.Cast(Of Object).Select(Function(o) o.ToString))
            ' listDone records each URL the crawl has handled, start page first, then in the order
            ' found. neu/fehlt.html, which the server answers with an error, is in both lists;
            ' privat/x.html is in neither.
            Assert.Equal({url, url & "a.html", url & "neu/fehlt.html", url & "b.html", url & "unter/"}, Forms.Form41.listDone.Items.Cast(Of Object).Select(Function(o) o.ToString))
            f.TextBox2.Text = dst & "\"
            ' LinkLabel4 downloads the listed pages into TextBox2's folder.
            Ui.CallPrivate(f, "LinkLabel4_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            Assert.Equal("<html>B</html>", File.ReadAllText(Path.Combine(dst, "b.html")))
            Assert.True(File.Exists(Path.Combine(dst, "a.html")))
            Assert.False(Directory.Exists(Path.Combine(dst, "privat")))
            ' The folder link unter/ is saved as unter\index.html.
            Assert.Equal("<html>U</html>", File.ReadAllText(Path.Combine(dst, "unter", "index.html")))
            Assert.Equal({"Mindestens ein Download ist fehlgeschlagen."}, Ui.Seen) ' neu/fehlt.html
        Finally
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Website_keeps_to_each_of_several_robots_rules()
        Ui.CloseBoxes()
        Dim site = Ui.TempDir()
        ' Each disallowed folder exists and holds a page that links on to a root page, so finding
        ' g2.html or i2.html would prove the disallowed page had been read.
        For Each d In {"geheim", "intern", "z"}
            Directory.CreateDirectory(Path.Combine(site, d))
        Next
        ' Rules with "*" pass the link filter and are judged page by page; the last two have no trailing slash.
        File.WriteAllText(Path.Combine(site, "robots.txt"), "User-agent: *" & vbLf & "Disallow: /privat/" & vbLf & "Disallow: /*geheim/" & vbLf & "Disallow: /*intern" & vbLf & "Disallow: /alt/b" & vbLf)
        File.WriteAllText(Path.Combine(site, "index.html"), "<html><a href=""geheim/g.html"">g</a> <a href=""intern/i.html"">i</a> <a href=""z/b.html"">b</a></html>")
        File.WriteAllText(Path.Combine(site, "geheim", "g.html"), "<html><a href=""/g2.html"">g2</a></html>")
        File.WriteAllText(Path.Combine(site, "intern", "i.html"), "<html><a href=""/i2.html"">i2</a></html>")
        File.WriteAllText(Path.Combine(site, "z", "b.html"), "<html><a href=""/c.html"">c</a></html>")
        Dim url As String = ""
        Dim server = Serve(site, url)
        Try
            Ui.SetReg("Timestamp", "website", "")
            Forms.Form1.startSwitch("/website")
            Dim f = Forms.Form40
            f.TextBox1.Text = url
            Ui.CallPrivate(f, "LinkLabel3_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            Dim found = f.CheckedListBox1.Items.Cast(Of Object).Select(Function(o) o.ToString).ToList()
            ' Disallowed pages are not read, so their links are not found; /z/b.html is outside /alt/b.
            Assert.DoesNotContain(url & "g2.html", found)
            Assert.DoesNotContain(url & "i2.html", found)
            ' c.html is found because /z/b.html does not begin with /alt/b.
            Assert.Contains(url & "c.html", found)
        Finally
            server.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Helpext_shows_the_handed_over_text_and_follows_updates()
        Ui.CloseBoxes()
        Ui.SetReg("Timestamp", "helpext", "")
        ' The Temporary value holds RTF; the RichTextBox shows only its plain text.
        Ui.SetReg("Temporary", "HelpExt", "{\rtf1 Erster Text}")
        Dim f = Forms.Form48
        f.initForm()
        Assert.Equal("Erster Text", f.RichTextBox1.Text.Trim())
        Ui.SetReg("Temporary", "HelpExt", "{\rtf1 Zweiter Text}")
        ' update_helpext is set with the new text, and Timer1_Tick is called directly instead of
        ' waiting for the timer.
        Ui.SetReg("Temporary", "update_helpext", "1")
        Ui.CallPrivate(f, "Timer1_Tick", f, EventArgs.Empty)
        Assert.Equal("Zweiter Text", f.RichTextBox1.Text.Trim())
        ' Always on top, turned off, stays off at the next start.
        Ui.CallPrivate(f, "ImmerImVordergrundToolStripMenuItem_Click", f, EventArgs.Empty)
        ' Blanked again before the second initForm, the same state as before the first; it is
        ' blanked once more at the end for later tests.
        Ui.SetReg("Timestamp", "helpext", "")
        f.initForm()
        Assert.False(f.TopMost)
        Ui.SetReg("Timestamp", "helpext", "")
    End Sub

    <Fact>
    Public Sub Dotnet452_answers_in_the_registry()
        ' Cleared first, so WaitReg returns only this run's answer.
        Ui.SetReg("Temporary", ".net452", "")
        Dim p = Run("/dotnet452")
        Try
            ' Mono has no .NET Framework setup key: the running run-time (4.5.2 or later) answers 1.
            Assert.Equal("1", WaitReg("Temporary", ".net452", 20000))
        Finally
            ' Killed only if still running, since the process may exit on its own after it writes
            ' the value.
            If Not p.HasExited Then p.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub Multiplefiles_lists_every_location_of_names_found_twice()
        Ui.CloseBoxes()
        ' The work folder is created because an earlier test may have deleted it.
        Directory.CreateDirectory(WorkDir)
        Dim d = Ui.TempDir()
        ' a.txt and c.txt each occur twice and b.txt once, so b.txt must not appear in the result.
        For Each p In {"x/a.txt", "y/a.txt", "x/b.txt", "y/c.txt", "z/c.txt"}
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(d, p)))
            File.WriteAllText(Path.Combine(d, p), p)
        Next
        Ui.SetReg("Timestamp", "multiple", "")
        Dim rows As String() = Nothing
        ' Form51 appears while Button2's job runs; this timer polls every 200 ms and takes the
        ' rows as soon as the form is visible.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If Not Forms.Form51.Visible Then Exit Sub
                               t.Stop()
                               ' Each row becomes name|last folder name. The trailing separator is
                               ' trimmed so GetFileName returns the folder, and the rows are
                               ' sorted so the comparison does not depend on scan order.
                               rows = Forms.Form51.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "|" & Path.GetFileName(i.SubItems(1).Text.TrimEnd("\"c, "/"c))).OrderBy(Function(r) r).ToArray()
                               ' Form51's own timer is stopped so nothing in it keeps running
                               ' after it is hidden.
                               Forms.Form51.Timer1.Enabled = False
                               ' Closing the list ends the program (Application.Exit): the test only hides it.
                               RemoveHandler Forms.Form51.FormClosing, CType([Delegate].CreateDelegate(GetType(FormClosingEventHandler), Forms.Form51, GetType(OCx64Ext.Form51).GetMethod("Form51_FormClosing", BindingFlags.NonPublic Or BindingFlags.Instance)), FormClosingEventHandler)
                               Forms.Form51.Hide()
                           End Sub
        t.Start()
        Dim f = Forms.Form49
        f.TextBox1.Text = d
        f.Show()
        ' The loop below waits up to 100 rounds of 100 ms, about ten seconds, for the tick to set
        ' rows.
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        For i = 1 To 100
            If rows IsNot Nothing Then Exit For
            Ui.Pump(100)
        Next
        Assert.Equal({"a.txt|x", "a.txt|y", "c.txt|y", "c.txt|z"}, rows)
        Ui.SetReg("Timestamp", "multiple", "")
    End Sub

    ''' <summary>A 6x4 JPEG, grey, whose EXIF (Intel byte order, else Motorola) says "turn 90 degrees clockwise" (orientation 6).</summary>
    Friend Shared Sub TurnedJpeg(file As String, Optional intel As Boolean = True)
        ' The picture is 6 wide and 4 high, so a viewer that obeys the orientation shows it 4 wide
        ' and 6 high.
        Using b As New Drawing.Bitmap(6, 4), ms As New MemoryStream
            Using g = Drawing.Graphics.FromImage(b)
                g.Clear(Drawing.Color.FromArgb(100, 100, 100))
            End Using
            b.Save(ms, Drawing.Imaging.ImageFormat.Jpeg)
            Dim j = ms.ToArray()
            Dim app1 As Byte() = {&HFF, &HE1, 0, 34, AscW("E"c), AscW("x"c), AscW("i"c), AscW("f"c), 0, 0, AscW("I"c), AscW("I"c), &H2A, 0, 8, 0, 0, 0, 1, 0, &H12, 1, 3, 0, 1, 0, 0, 0, 6, 0, 0, 0, 0, 0, 0, 0}
            ' The same segment in the other byte order, used when intel is False.
            If Not intel Then app1 = {&HFF, &HE1, 0, 34, AscW("E"c), AscW("x"c), AscW("i"c), AscW("f"c), 0, 0, AscW("M"c), AscW("M"c), 0, &H2A, 0, 0, 0, 8, 0, 1, 1, &H12, 0, 3, 0, 0, 0, 1, 0, 6, 0, 0, 0, 0, 0, 0}
            ' Inserted after the first two bytes, the JPEG start-of-image marker, so the APP1
            ' segment comes before everything the encoder wrote.
            IO.File.WriteAllBytes(file, j.Take(2).Concat(app1).Concat(j.Skip(2)).ToArray())
        End Using
    End Sub

    Private Sub WriteSlideshow(ParamArray pictures() As String)
        ' One full picture path per line. The folder is created first because the website test may
        ' have removed it.
        Directory.CreateDirectory(WorkDir)
        File.WriteAllLines(WorkDir & "~slideshow.tmp", pictures)
    End Sub

    <Fact>
    Public Sub Slideshow_shows_the_pictures_turned_and_Esc_ends_it()
        Ui.CloseBoxes()
        Dim d = Ui.TempDir()
        TurnedJpeg(Path.Combine(d, "p1.jpg"))
        ' p2.jpg has a .jpg name but is not a picture.
        File.WriteAllText(Path.Combine(d, "p2.jpg"), "no picture")
        WriteSlideshow(Path.Combine(d, "p1.jpg"), Path.Combine(d, "p2.jpg"))
        ' With "kein", startSlideshow leads to Form42; the fire test sets "Feuer" and gets Form56.
        Ui.SetReg("Settings", "Dia_Schau_Effekt", "kein")
        Forms.Form1.startSlideshow()
        Dim f = Forms.Form42
        ' Waits up to 150 rounds of 100 ms for the first picture.
        For i = 1 To 150
            If f.Leinwand.Image IsNot Nothing Then Exit For
            Ui.Pump(100)
        Next
        ' 6x4 shown as 4x6 shows that the EXIF turn was applied.
        Assert.Equal(New Drawing.Size(4, 6), f.Leinwand.Image.Size)
        ' A picture that cannot be read does not show the previous one again.
        Ui.CallPrivate(f, "Form42_KeyDown", f, New KeyEventArgs(Keys.Right))
        For i = 1 To 150
            ' Waits until bildPos reaches 2, the unreadable second entry.
            If CInt(Ui.GetField(f, "bildPos")) = 2 Then Exit For
            Ui.Pump(100)
        Next
        ' The canvas is left empty instead of keeping p1.
        Assert.Null(f.Leinwand.Image)
        ' Escape has to close and dispose the form within the one-second pump below.
        Ui.CallPrivate(f, "Form42_KeyDown", f, New KeyEventArgs(Keys.Escape))
        Ui.Pump(1000)
        Assert.True(f.IsDisposed)
        ' The list is removed so it does not reach later slide shows.
        File.Delete(WorkDir & "~slideshow.tmp")
    End Sub

    <Fact>
    Public Sub Slideshow_with_fire_effect_tints_the_pictures_and_closes_the_fire()
        Ui.CloseBoxes()
        Dim d = Ui.TempDir()
        TurnedJpeg(Path.Combine(d, "p1.jpg"))
        WriteSlideshow(Path.Combine(d, "p1.jpg"))
        Ui.SetReg("Settings", "Dia_Schau_Effekt", "Feuer")
        ' Fire_Start is reset to "0" before the slide show starts.
        Ui.SetReg("Temporary", "Dia_Schau_Fire_Start", "0")
        Try
            Forms.Form1.startSlideshow()
            Dim f = Forms.Form56
            For i = 1 To 200
                If f.Leinwand.Image IsNot Nothing Then Exit For
                Ui.Pump(100)
            Next
            ' The picture is an even grey of 100,100,100, so red above green above blue at (1,1)
            ' can only come from the fire tint.
            Dim px = CType(f.Leinwand.Image, Drawing.Bitmap).GetPixel(1, 1)
            Assert.True(px.R > px.G AndAlso px.G > px.B, px.ToString)
            Ui.CallPrivate(f, "Form56_KeyDown", f, New KeyEventArgs(Keys.Escape))
            Ui.Pump(1000)
            Assert.True(f.IsDisposed)
            ' The fire window has seen the close signal and taken it away.
            For i = 1 To 50
                ' Polls up to 50 times, 100 ms apart, for the fire window to clear Fire_Close.
                If GetSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Close", "") = "" Then Exit For
                Ui.Pump(100)
            Next
            Assert.Equal("", GetSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Close", ""))
        Finally
            File.Delete(WorkDir & "~slideshow.tmp")
            ' Reset to "kein" even on failure, so later slide show tests get Form42.
            Ui.SetReg("Settings", "Dia_Schau_Effekt", "kein")
        End Try
    End Sub

    <Fact>
    Public Sub Audiorec_starts_recording_up_to_the_Windows_call()
        Ui.CloseBoxes()
        Dim f = Forms.Form37
        f.Show()
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        ' winmm is absent here: the call fails and is skipped, the recording state is kept.
        Assert.True(f.Timer1.Enabled)
        Assert.False(f.LinkLabel3.Visible)
        ' The test turns the timer and recordingNow back off itself, so later tests do not find a
        ' recording in progress.
        f.Timer1.Enabled = False
        SetField(f, "recordingNow", 0)
        f.Hide()
    End Sub

    <Fact>
    Public Sub Switches_with_glued_arguments_reach_their_jobs()
        Ui.CloseBoxes()
        Dim p = Path.Combine(Ui.TempDir(), "bild.png")
        Using b As New Drawing.Bitmap(9, 5)
            b.Save(p, Drawing.Imaging.ImageFormat.Png)
        End Using
        ' The path follows the switch with no space between them.
        Forms.Form1.startSwitch("/peditor" & p)
        Assert.True(Forms.Form29.Visible)
        Assert.Equal(New Drawing.Size(9, 5), Forms.Form29.PictureBox2.Image.Size)
        Forms.Form29.Close()
        Ui.SetReg("Timestamp", "multiple", "")
        ' /multiplefiles with a glued path puts that path into Form49's TextBox1.
        Forms.Form1.startSwitch("/multiplefiles" & p)
        Assert.Equal(p, Forms.Form49.TextBox1.Text)
        Forms.Form49.Close()
        ' /slideshow_fireeffect is its own job, not the slide show.
        Forms.Form1.startSwitch("/slideshow_fireeffect")
        Assert.True(Forms.Form57.Visible)
        ' Starting the fire switch writes Fire_Start "1".
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Start", ""))
        ' Writing Fire_Close "1" must make Form57 close itself within the 500 ms pump.
        Ui.SetReg("Temporary", "Dia_Schau_Fire_Close", "1")
        Dim fire = Forms.Form57
        Ui.Pump(500)
        Assert.True(fire.IsDisposed)
        ' Fire_Start is reset to "0" for later tests.
        Ui.SetReg("Temporary", "Dia_Schau_Fire_Start", "0")
    End Sub

End Class
