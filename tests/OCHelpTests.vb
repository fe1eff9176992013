''' <summary>OCHelp: the help viewer, through its own Form1 with the OCx64.och shipped beside it.</summary>
<Collection("UI")>
Public Class OCHelpTests
    Implements IDisposable

    ''' <summary>
    ''' The form's default instance; each test gets a new test class instance, and Dispose closes
    ''' the form.
    ''' </summary>
    Private ReadOnly f As OCHelp.Form1
    ''' <summary>
    ''' A left click at (1,1), passed to the MouseDown handlers called directly.
    ''' </summary>
    Private Shared ReadOnly Left As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)

    Public Sub New()
        ' Language and timeout are written before Form1 is first shown, since its start page
        ' follows Boot Language.
        Ui.SetReg("Boot", "Language", "DE")
        Ui.SetReg("Settings", "Longer_Timeout", "0")
        f = OCHelp.My.MyProject.Forms.Form1
        Ui.CloseBoxes()
        f.Show()
        Ui.Seen.Clear() ' Form1_Load took the test host's arguments as a topic id.
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Quit_all is set back to "0" so that a window in a later test is not closed by it.
        Ui.SetReg("Temporary", "Quit_all", "0")
        If Not f.IsDisposed Then f.Close()
        ' Dispose runs even when Close already ran, so the next test's My.Forms access builds a
        ' new Form1.
        f.Dispose()
    End Sub

    ''' <summary>The text on screen, with line breaks counted as Windows' RichTextBox does (Mono keeps CR LF).</summary>
    Private Function Shown() As String
        Return f.RichTextBox1.Text.Replace(vbCr, "")
    End Function

    <Fact>
    Public Sub Start_page_shows_tiles_links_and_search()
        Assert.True(f.Panel8.Visible)
        Assert.False(f.RichTextBox1.Visible)
        ' Form3.lang holds "0" for German; the English test expects "1".
        Assert.Equal("0", OCHelp.My.MyProject.Forms.Form3.lang.Text)
        Assert.True(f.FlowLayoutPanel1.Controls.Contains(f.Panel5))
        Assert.False(f.Button2.Enabled) ' empty search box
    End Sub

    <Fact>
    Public Sub English_start_page_follows_Boot_Language()
        ' The German window is closed so that reading Form1 again creates a new window that loads
        ' with EN.
        f.Close()
        Ui.SetReg("Boot", "Language", "EN")
        Dim g = OCHelp.My.MyProject.Forms.Form1
        g.Show()
        Assert.Equal("The Editor", g.Label5.Text)
        Assert.Equal("1", OCHelp.My.MyProject.Forms.Form3.lang.Text)
        g.Close()
        ' Form3 keeps its lang, so it is set back to German for the other tests.
        OCHelp.My.MyProject.Forms.Form3.lang.Text = "0"
    End Sub

    <Fact>
    Public Sub Topic_by_id_and_unknown_id()
        ' As from the command line: a fresh window with an id that the file lacks.
        f.Hilfethema("99")
        ' An id missing from the file shows the not-found box and leaves the start page in view.
        Assert.Equal({"Das ausgewählte Hilfethema konnte nicht gefunden werden."}, Ui.Seen)
        Assert.True(f.Panel8.Visible)
        Ui.Seen.Clear()
        f.Hilfethema("44")
        Assert.StartsWith(vbLf & "Der Editor", Shown())
        Assert.True(f.RichTextBox1.Visible)
        ' An id with EN appended opens the English text of the same topic.
        f.Hilfethema("44EN")
        Assert.StartsWith(vbLf & "The Editor", Shown())
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Tile_and_EULA_link_open_their_topics()
        ' The Label5 and Label8 tiles and the EULA link open their topics in the text view.
        Ui.CallPrivate(f, "Label5_MouseDown", f, Left)
        Assert.StartsWith(vbLf & "Der Editor", Shown())
        Ui.CallPrivate(f, "Label8_MouseDown", f, Left)
        Assert.StartsWith(vbLf & "Wartung des PCs", Shown())
        Ui.CallPrivate(f, "LinkLabel4_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        Assert.StartsWith(vbLf & "Endbenutzer-Lizenzvertrag", Shown())
    End Sub

    <Fact>
    Public Sub Link_ranges_lie_on_their_text()
        ' Every link the viewer sends out is expected as one line of the file named by
        ' OC_STUB_LOG.
        Dim log = Path.Combine(Ui.TempDir(), "stubs.log"), site = "explorer.exe http://goto.oc-links.example/"
        Environment.SetEnvironmentVariable("OC_STUB_LOG", log)
        ' A click on the first character of each link and just after its last, as the viewer here counts them.
        For Each l In {("00", "Operation Center Website >"), ("00EN", "Operation Center Website"), ("59EN", "See German version (59) >"), ("59EN", "Read the German version here >")}
            ' Offset 0 and offset Length test the first character of the link and the spot just
            ' after its last one; both must hit.
            For Each pos In {0, l.Item2.Length}
                f.Hilfethema(l.Item1)
                f.RichTextBox1.SelectionStart = f.RichTextBox1.Text.IndexOf(l.Item2) + pos
                Ui.CallPrivate(f, "RichTextBox1_MouseDown", f, Left)
                ' The 59EN links open the German EULA topic inside the viewer and add nothing to
                ' the log.
                If l.Item1 = "59EN" Then Assert.StartsWith(vbLf & "Endbenutzer-Lizenzvertrag", Shown())
            Next
        Next
        ' Waits for the launched commands to write their log lines before the variable is cleared.
        Ui.Pump(1500)
        Environment.SetEnvironmentVariable("OC_STUB_LOG", Nothing)
        ' The two clicks on the 00 link give the two 092 lines, and the two on 00EN give the two
        ' 093 lines.
        Assert.Equal({site & "092.html", site & "092.html", site & "093.html", site & "093.html"}, File.ReadAllLines(log))
    End Sub

    <Fact>
    Public Sub Search_lists_titles_and_opens_the_chosen_one()
        f.TextBox1.Text = "suche"
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        Assert.True(f.searchResult.Visible)
        ' "suche" matches two titles, and one of them is a prefix of the other.
        Assert.Equal(2, f.ListBox1.Items.Count)
        ' "Suche" is a prefix of "Suche nach ...": each entry must open its own topic.
        For Each title In {"Suche", "Suche nach mehrfach vorhandenen Dateien"}
            f.ListBox1.SelectedIndex = f.ListBox1.Items.IndexOf(title)
            ' Return in the list opens the selected title and hides the result panel.
            Ui.CallPrivate(f, "ListBox1_KeyDown", f, New KeyEventArgs(Keys.Return))
            Assert.StartsWith(vbLf & title & vbLf, Shown())
            Assert.False(f.searchResult.Visible)
        Next
        f.TextBox1.Text = "zzz"
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        Assert.Empty(f.ListBox1.Items)
    End Sub

    <Fact>
    Public Sub Key_and_extension_tables_go_to_OCx64Ext()
        ' The flag is reset first, so the 1 read afterwards can only come from ll1copy.
        Ui.SetReg("Temporary", "update_helpext", "0")
        f.ll1copy()
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Temporary", "update_helpext"))
        ' ll1copy writes the key table to HelpExt with tab-separated rows; ll5copy replaces it
        ' with the extension table.
        Assert.Contains("F5" & vbTab & "Kopieren", GetSetting("Operation Center x64 Platform", "Temporary", "HelpExt"))
        f.ll5copy()
        Assert.Contains(".zip" & vbTab & "ZIP-Archiv", GetSetting("Operation Center x64 Platform", "Temporary", "HelpExt"))
        Ui.SetReg("Temporary", "update_helpext", "0")
    End Sub

    <Fact>
    Public Sub FAQ_offline_notice_failed_and_done_download()
        ' With Longer_Timeout at 9, the FAQ topic shows only the notice that internet access is
        ' off.
        Ui.SetReg("Settings", "Longer_Timeout", "9")
        f.Hilfethema("N1")
        Assert.Contains("Internet-Zugriff ist zurzeit deaktiviert", Shown())
        Ui.SetReg("Settings", "Longer_Timeout", "0")
        ' As on a fresh home, without the download folder.
        Dim user = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "Operation Center x64 Platform", "User")
        Dim aside = Directory.Exists(user)
        ' The User folder is moved aside, then restored in the Finally block after the one made
        ' here is deleted.
        If aside Then Directory.Move(user, user & "~")
        ' The code's address reaches this machine through a proxy on a free port: first nothing answers there, then a server.
        Dim d = Ui.TempDir(), kept = Net.WebRequest.DefaultWebProxy, l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0), server As Process = Nothing
        l.Start()
        Dim port = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
        ' Through a proxy, the request path is the whole URL, which http.server maps onto folders
        ' named http:, the host and data under d.
        Dim faq = Directory.CreateDirectory(Path.Combine(d, "http:", "www.oc-downloads.example", "data")).FullName
        File.WriteAllText(Path.Combine(faq, "OCx64_FAQ.rtf"), "{\rtf1 Frage: Was ist OCx64?\par Antwort: Ein Dateimanager.\par}")
        Try
            Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", port)
            ' With no server on the port, the download fails and only the not-found box appears.
            Ui.CallPrivate(f, "LinkLabel3_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            Assert.Equal({"Das ausgewählte Hilfethema konnte nicht gefunden werden."}, Ui.Seen)
            ' -u keeps Python's output unbuffered, so the "Serving" line can be read at once and
            ' tells the test that the server is listening.
            server = Process.Start(New ProcessStartInfo("python3", "-u -m http.server " & port & " --bind 127.0.0.1 --directory " & d) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            server.StandardOutput.ReadLine() ' "Serving HTTP on ..."
            Ui.CallPrivate(f, "LinkLabel2_LinkClicked", f, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
            Assert.Contains("Frage: Was ist OCx64?" & vbLf & "Antwort: Ein Dateimanager.", Shown())
        Finally
            Net.WebRequest.DefaultWebProxy = kept
            server?.Kill()
            ' The folder made by the download is deleted before the original one is moved back.
            If aside Then Directory.Delete(user, True) : Directory.Move(user & "~", user)
        End Try
    End Sub

    <Fact>
    Public Sub Esc_returns_to_start_page_or_closes()
        ' noCommand decides what Esc (Button1) does: 1 goes back to the start page and 0 closes
        ' the window.
        Dim noCommand = f.GetType().GetField("noCommand", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        noCommand.SetValue(f, 1)
        f.Hilfethema("01")
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.False(f.RichTextBox1.Visible)
        Assert.True(f.Panel8.Visible)
        noCommand.SetValue(f, 0)
        f.Hilfethema("01")
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        ' Gives the close time to finish before visibility is checked.
        Ui.Pump(200)
        Assert.False(f.Visible)
    End Sub

    <Fact>
    Public Sub Quit_all_closes_the_viewer()
        ' The viewer is expected to notice Quit_all by itself within 2.5 seconds of pumping;
        ' Dispose sets the flag back to "0".
        Ui.SetReg("Temporary", "Quit_all", "1")
        Ui.Pump(2500)
        Assert.False(f.Visible)
    End Sub
End Class
