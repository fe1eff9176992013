Imports System.Drawing
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection

''' <summary>
''' The FTP server of the JALMETEC tests: Debian's python3-pyftpdlib on 127.0.0.1 on a free port,
''' serving a temporary folder to the user "tester" with password "geheim".
''' </summary>
Public Class JALMETECFtpServer
    Implements IDisposable

    ''' <summary>
    ''' The folder the server shares; each test empties it in its constructor and fills it with
    ''' ServerFile.
    ''' </summary>
    Public ReadOnly Root As String = Ui.TempDir()
    Public ReadOnly Port As Integer
    Private ReadOnly server As Process

    Public Sub New()
        ' Binding to port 0 lets the system choose a free port; the listener is stopped again so
        ' pyftpdlib can bind that port.
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Port = CType(l.LocalEndpoint, IPEndPoint).Port
        l.Stop()
        ' pyftpdlib's switches: -i and -p set address and port, -w grants write access, -u and -P
        ' set the one login, -d the shared folder; Root is quoted for paths with spaces.
        server = Process.Start(New ProcessStartInfo("/usr/bin/python3", "-m pyftpdlib -i 127.0.0.1 -p " & Port & " -w -u tester -P geheim -d """ & Root & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
        ' Both output streams are redirected and read asynchronously, so the server never stalls
        ' on a full pipe.
        server.BeginOutputReadLine()
        server.BeginErrorReadLine()
        ' Up to 100 attempts 100 ms apart, about 10 s, until a TCP connection succeeds; if none
        ' does, the constructor still returns and the first login fails.
        For i = 1 To 100
            Try
                Using c As New TcpClient("127.0.0.1", Port)
                End Using
                Exit For
            Catch ex As SocketException
                Threading.Thread.Sleep(100)
            End Try
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Kill then WaitForExit, so the process has ended before another server is started.
        server.Kill()
        server.WaitForExit()
    End Sub
End Class

''' <summary>JALMETEC: the FTP client's Form1 and its dialogs, behind the trial check (Form1_Load is not run).</summary>
<Collection("UI")>
Public Class JALMETECTests
    Implements IClassFixture(Of JALMETECFtpServer), IDisposable

    Private ReadOnly srv As JALMETECFtpServer
    Private ReadOnly f As JALMETEC.Form1
    Private ReadOnly res As JALMETEC.Form3
    Private ReadOnly local As String
    ''' <summary>
    ''' A left-button press with one click, passed as the event arguments of the *_MouseDown
    ''' handlers.
    ''' </summary>
    Private Shared ReadOnly Left As New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)
    ''' <summary>
    ''' The settings these tests change; their values are saved in kept and restored in Dispose.
    ''' </summary>
    Private Shared ReadOnly Keys As String() = {"LastDirectory_FTP", "FTP_Sort", "FTP_Sort2", "Window1_List_FTP", "Window2_List_FTP", "Longer_Timeout", "Internal_Editor"}
    Private ReadOnly kept As New Dictionary(Of String, String)

    ''' <summary>
    ''' xUnit builds a new instance for every test while the server fixture is shared by the class,
    ''' so the server folder is emptied here each time.
    ''' </summary>
    Public Sub New(s As JALMETECFtpServer)
        srv = s
        For Each d In Directory.GetDirectories(srv.Root)
            Directory.Delete(d, True)
        Next
        For Each x In Directory.GetFiles(srv.Root)
            File.Delete(x)
        Next
        For Each k In Keys
            kept(k) = GetSetting("Operation Center x64 Platform", "Settings", k, "")
        Next
        ' My.Forms default instances live until disposed; Dispose disposes them, so each test gets
        ' fresh forms.
        f = JALMETEC.My.MyProject.Forms.Form1
        ' Selections need the lists' window handles; the form itself is not shown, so Form1_Load
        ' with its trial check does not run.
        Dim h = f.ListView1.Handle.ToInt64() + f.ListView2.Handle.ToInt64()
        ' Form3 holds the pane paths (locationLocal, locationServer) and Fenster, which the tests
        ' set to "1" or "2" before acting on the local or server pane.
        res = JALMETEC.My.MyProject.Forms.Form3
        ' One level below a temp folder of its own, so "up" lists a small folder.
        local = Directory.CreateDirectory(Path.Combine(Ui.TempDir(), "lokal")).FullName
        ' The local path is kept with a trailing "\", as the assertions on locationLocal expect.
        res.locationLocal.Text = local & "\"
        Ui.CloseBoxes()
        ' As Timer1 does at start: the local pane is read before any server listing.
        f.EinlesenLokal()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each k In Keys
            ' A key that had no value is deleted rather than saved empty; the Try covers a key
            ' that was never created, for which DeleteSetting throws.
            If kept(k) = "" Then
                Try
                    DeleteSetting("Operation Center x64 Platform", "Settings", k)
                Catch
                End Try
            Else
                SaveSetting("Operation Center x64 Platform", "Settings", k, kept(k))
            End If
        Next
        With JALMETEC.My.MyProject.Forms
            ' Disposing all eight forms makes the next access to each build a new instance.
            For Each d As Form In {.Form1, .Form2, .Form3, .Form4, .Form5, .Form6, .Form7, .Form8}
                d.Dispose()
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills the login form with the fixture's address, user and password; the optional password
    ''' lets a test try a wrong one.
    ''' </summary>
    Private Sub Login(Optional password As String = "geheim")
        Dim l = JALMETEC.My.MyProject.Forms.Form2
        l.ComboBox1.Text = "ftp://127.0.0.1:" & srv.Port & "/"
        l.TextBox2.Text = "tester"
        l.TextBox4.Text = password
        Ui.CallPrivate(l, "Button1_Click", l, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Item texts in display order, so assertions check sorting as well as content.
    ''' </summary>
    Private Shared Function Names(lv As ListView) As String()
        Return lv.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
    End Function

    ''' <summary>
    ''' Every item is set, so passing no names clears the selection.
    ''' </summary>
    Private Shared Sub Pick(lv As ListView, ParamArray names() As String)
        For Each i As ListViewItem In lv.Items
            i.Selected = names.Contains(i.Text)
        Next
    End Sub

    ''' <summary>
    ''' Parent folders are created first, so names such as "a/b/c.txt" work; the file holds size
    ''' zero bytes, e.g. 2048 bytes for "2 KB".
    ''' </summary>
    Private Sub ServerFile(name As String, size As Integer)
        Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(srv.Root, name)))
        File.WriteAllBytes(Path.Combine(srv.Root, name), New Byte(size - 1) {})
    End Sub

    ''' <summary>
    ''' A modal dialog blocks the caller until it closes, so the action has to run from timer ticks
    ''' while it is shown; act runs once, on the first tick that finds d visible.
    ''' </summary>
    Private Sub WhenShown(d As Form, act As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Not d.Visible Then Exit Sub
                               t.Stop()
                               act()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>A script with this name in folder that logs its arguments; a file already there is kept aside.</summary>
    Private Shared Function HostLog(folder As String, name As String) As String
        Dim exe = Path.Combine(folder, name)
        ' An existing program of that name is renamed to .kept and put back by HostGone.
        If File.Exists(exe) Then File.Move(exe, exe & ".kept")
        Dim log = Path.Combine(Ui.TempDir(), "host.log")
        ' The script appends "$*", all its arguments joined by spaces, as one line per run.
        File.WriteAllText(exe, "#!/bin/sh" & vbLf & "printf '%s\n' ""$*"" >> '" & log & "'" & vbLf)
        ' chmod +x makes the script startable; WaitForExit ensures that is done before a test
        ' starts it.
        Process.Start("chmod", "+x """ & exe & """").WaitForExit()
        Return log
    End Function

    Private Shared Sub HostGone(folder As String, name As String)
        Dim exe = Path.Combine(folder, name)
        File.Delete(exe)
        If File.Exists(exe & ".kept") Then File.Move(exe & ".kept", exe)
    End Sub

    ''' <summary>The arguments the logged host was started with, once it ran.</summary>
    Private Shared Function Asked(log As String) As String
        ' Up to 50 rounds with Ui.Pump(100) between them; Nothing is returned if the log never
        ' appears, which makes the caller's assertion fail.
        For i = 1 To 50
            If File.Exists(log) Then Return File.ReadAllText(log).Trim()
            Ui.Pump(100)
        Next
        Return Nothing
    End Function

    Private Function Index(lv As ListView, name As String) As Integer
        ' -1 when the name is not listed.
        Return Array.IndexOf(Names(lv), name)
    End Function

    <Fact>
    Public Sub Start_shows_the_login_as_a_dialog_that_lists_the_server_on_OK()
        ServerFile("x.txt", 1)
        Ui.SetReg("Settings", "Longer_Timeout", "0") ' 9 would mean: internet access switched off
        Dim l = JALMETEC.My.MyProject.Forms.Form2
        ' Form1 on screen, as the dialog finds it, without Form1_Load and its trial check.
        RemoveHandler f.Load, CType([Delegate].CreateDelegate(GetType(EventHandler), f, "Form1_Load"), EventHandler)
        f.Show()
        ' The login is filled in only once Form2 is on screen, since Timer1_Tick opens it and
        ' waits for it.
        WhenShown(l, Sub() Login())
        Ui.CallPrivate(f, "Timer1_Tick", f, EventArgs.Empty)
        ' After a successful login the dialog must be gone and Form1 usable again.
        Assert.False(l.Visible)
        Assert.True(f.Enabled) ' else Form1 stays grey and takes no click
        Assert.Equal({"x.txt"}, Names(f.ListView2))
        Assert.Equal(local & "\", res.locationLocal.Text)
    End Sub

    <Fact>
    Public Sub Login_lists_the_server_folder_and_a_wrong_password_reopens_the_login()
        ServerFile("a/b/c.txt", 1)
        ServerFile("x.txt", 2048)
        ServerFile("y.bin", 3072)
        Dim l = JALMETEC.My.MyProject.Forms.Form2
        ' A wrong password must leave the login open with the connection message; the second login
        ' with the right one must then succeed.
        Login("falsch")
        Assert.Equal({"Es konnte keine Verbindung zum FTP-Server hergestellt werden. Prüfen Sie, ob eine Internetverbindung besteht und die Zugangsdaten korrekt sind."}, Ui.Seen)
        Assert.True(l.Visible)
        Login()
        Assert.False(l.Visible)
        ' The address is kept without its trailing "/".
        Assert.Equal("ftp://127.0.0.1:" & srv.Port, l.ComboBox1.Text)
        Assert.Equal({"a", "x.txt", "y.bin"}, Names(f.ListView2))
        Assert.Equal("Ordner", f.ListView2.Items(0).SubItems(2).Text)
        ' 2048 + 3072 bytes = 5120 bytes = 5 KB; c.txt inside folder a is not counted.
        Assert.Equal("3 Objekte, darunter 1 Ordner und 2 Dateien (5 KB).", f.Status2.Text)
        res.Fenster.Text = "2"
        Pick(f.ListView2, "x.txt", "y.bin")
        Ui.CallPrivate(f, "ListView2_SelectedIndexChanged", f, EventArgs.Empty)
        ' Two files selected: 2048 + 3072 bytes again give 5 KB.
        Assert.Equal("2 Objekte ausgewählt, 5 KB.", f.Status2.Text)
        Pick(f.ListView2)
        Ui.CallPrivate(f, "ListView2_SelectedIndexChanged", f, EventArgs.Empty)
        ' With nothing selected the status returns to the summary of the whole folder.
        Assert.Equal("3 Objekte, darunter 1 Ordner und 2 Dateien (5 KB).", f.Status2.Text)
    End Sub
    <Fact>
    Public Sub Browse_local_folders_enter_up_and_root()
        Directory.CreateDirectory(Path.Combine(local, "sub"))
        File.WriteAllText(Path.Combine(local, "sub", "in.txt"), "x")
        f.EinlesenLokal()
        ' A press in the local list comes first, as with a user, before the selection and the
        ' double-click.
        Ui.CallPrivate(f, "ListView1_MouseDown", f, Left)
        Pick(f.ListView1, "sub")
        Ui.CallPrivate(f, "ListView1_DoubleClick", f, EventArgs.Empty)
        Assert.Equal(local & "\sub\", res.locationLocal.Text)
        ' A subfolder lists ".." first, the way back up.
        Assert.Equal({"..", "in.txt"}, Names(f.ListView1))
        Pick(f.ListView1, "..")
        Ui.CallPrivate(f, "ListView1_DoubleClick", f, EventArgs.Empty)
        Assert.Equal(local & "\", res.locationLocal.Text)
        f.showNavLeft()
        Ui.CallPrivate(f, "ToolStripButton10_MouseDown", f, Left)
        ' ToolStripButton10 goes one level up; the expected path ends in "/" because
        ' Path.GetDirectoryName returns the system's separators.
        Assert.Equal(Path.GetDirectoryName(local) & "/", res.locationLocal.Text)
        Assert.Contains(Path.GetFileName(local), Names(f.ListView1))
        ' ToolStripButton11 goes to the root, which on this system lists tmp.
        Ui.CallPrivate(f, "ToolStripButton11_MouseDown", f, Left)
        Assert.Equal("/", res.locationLocal.Text)
        Assert.Contains("tmp", Names(f.ListView1))
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Browse_server_folders_enter_up_and_root()
        ServerFile("a/b/c.txt", 1)
        Login()
        Ui.CallPrivate(f, "ListView2_MouseDown", f, Left)
        Pick(f.ListView2, "a")
        Ui.CallPrivate(f, "ListView2_DoubleClick", f, EventArgs.Empty)
        Assert.Equal("/a/", res.locationServer.Text)
        Pick(f.ListView2, "b")
        Ui.CallPrivate(f, "ListView2_DoubleClick", f, EventArgs.Empty)
        Assert.Equal({"..", "c.txt"}, Names(f.ListView2))
        Assert.Equal("/a/b/", f.HeaderTitle2.Text)
        Pick(f.ListView2, "..")
        Ui.CallPrivate(f, "ListView2_DoubleClick", f, EventArgs.Empty)
        Assert.Equal("/a/", res.locationServer.Text)
        Assert.Equal({"..", "b"}, Names(f.ListView2))
        f.showNavRight()
        Ui.CallPrivate(f, "ToolStripButton10_MouseDown", f, Left)
        ' At the server root no ".." entry is listed.
        Assert.Equal({"a"}, Names(f.ListView2))
        Pick(f.ListView2, "a")
        Ui.CallPrivate(f, "ListView2_DoubleClick", f, EventArgs.Empty)
        ' Root after one step down also returns to "/".
        Ui.CallPrivate(f, "ToolStripButton11_MouseDown", f, Left)
        Assert.Equal("/", res.locationServer.Text)
        Assert.Equal({"a"}, Names(f.ListView2))
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Root_of_the_server_pane_lists_the_server_root()
        ServerFile("a/b/c.txt", 1)
        Login()
        Pick(f.ListView2, "a")
        Ui.CallPrivate(f, "ListView2_DoubleClick", f, EventArgs.Empty)
        ' Fenster "2" makes Stammordner act on the server pane.
        res.Fenster.Text = "2"
        f.Stammordner()
        Assert.Equal("/", res.locationServer.Text)
        Assert.Equal({"a"}, Names(f.ListView2))
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Upload_and_download_files_but_no_folders()
        File.WriteAllText(Path.Combine(local, "up.txt"), "hallo")
        Directory.CreateDirectory(Path.Combine(local, "dir"))
        ServerFile("down.bin", 70000)
        ServerFile("a/c.txt", 1)
        f.EinlesenLokal()
        Login()
        Ui.CallPrivate(f, "ListView1_MouseDown", f, Left)
        Pick(f.ListView1, "up.txt")
        Ui.CallPrivate(f, "buttonUpload_MouseDown", f, Left)
        Assert.Equal("hallo", File.ReadAllText(Path.Combine(srv.Root, "up.txt")))
        Assert.Contains("up.txt", Names(f.ListView2))
        Assert.True(f.Timer3.Enabled) ' "JALMETEC kopiert gerade"
        Ui.CallPrivate(f, "ListView2_MouseDown", f, Left)
        Pick(f.ListView2, "down.bin")
        Ui.CallPrivate(f, "buttonDownload_MouseDown", f, Left)
        ' The download arrives with all 70000 bytes.
        Assert.Equal(70000, New FileInfo(Path.Combine(local, "down.bin")).Length)
        Assert.Contains("down.bin", Names(f.ListView1))
        Assert.Empty(Ui.Seen)
        Pick(f.ListView2, "a")
        Ui.CallPrivate(f, "buttonDownload_MouseDown", f, Left)
        Pick(f.ListView1, "dir")
        Ui.CallPrivate(f, "buttonUpload_MouseDown", f, Left)
        ' Each refused folder copy gives the same message, one for the download and one for the
        ' upload, and creates nothing on either side.
        Assert.Equal({"Es können nur Dateien kopiert werden, keine Ordner.", "Es können nur Dateien kopiert werden, keine Ordner."}, Ui.Seen)
        Assert.False(Directory.Exists(Path.Combine(local, "a")))
        Assert.False(Directory.Exists(Path.Combine(srv.Root, "dir")))
    End Sub

    <Fact>
    Public Sub Download_of_a_vanished_server_file_reports_the_error()
        ServerFile("weg.txt", 1)
        Login()
        ' The file is removed after the listing, so the list still shows it when the copy starts.
        File.Delete(Path.Combine(srv.Root, "weg.txt"))
        res.Fenster.Text = "2"
        Pick(f.ListView2, "weg.txt")
        ' With Fenster "2" the copy goes from the server into the local folder.
        Ui.CallPrivate(f, "KopierenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal({"Mindestens eine Datei konnte nicht kopiert werden."}, Ui.Seen)
        ' The failed download leaves no file behind locally.
        Assert.False(File.Exists(Path.Combine(local, "weg.txt")))
    End Sub

    <Fact>
    Public Sub Delete_files_and_folders_locally_and_on_the_server()
        File.WriteAllText(Path.Combine(local, "del.txt"), "x")
        Directory.CreateDirectory(Path.Combine(local, "dd", "inner"))
        File.WriteAllText(Path.Combine(local, "dd", "inner", "f.txt"), "x")
        f.EinlesenLokal()
        Ui.CallPrivate(f, "ListView1_MouseDown", f, Left)
        Pick(f.ListView1, "del.txt", "dd")
        ' Answering No keeps everything; Yes then deletes the file and the non-empty folder dd
        ' with its contents.
        Ui.Answer("No", Sub() Ui.CallPrivate(f, "LöschenToolStripMenuItem_Click", f, EventArgs.Empty))
        Assert.True(File.Exists(Path.Combine(local, "del.txt")))
        Ui.Answer("Yes", Sub() Ui.CallPrivate(f, "LöschenToolStripMenuItem_Click", f, EventArgs.Empty))
        Assert.Empty(Directory.GetFileSystemEntries(local))
        ' Only the ".." entry may remain in the local list.
        Assert.Empty(f.ListView1.Items.Cast(Of ListViewItem).Where(Function(i) i.Text <> ".."))
        ServerFile("a/b/c.txt", 1)
        ServerFile("a/d.txt", 1)
        ServerFile("x.txt", 1)
        ServerFile("y.txt", 1)
        Login()
        Ui.CallPrivate(f, "ListView2_MouseDown", f, Left)
        Pick(f.ListView2, "a", "x.txt")
        Ui.Answer("Yes", Sub() Ui.CallPrivate(f, "buttonDelete_MouseDown", f, Left))
        ' Folder a goes with its subfolder b and all files; only y.txt remains on the server and
        ' in the list.
        Assert.Equal({Path.Combine(srv.Root, "y.txt")}, Directory.GetFileSystemEntries(srv.Root))
        Assert.Equal({"y.txt"}, Names(f.ListView2))
        Assert.Equal({"Löschen", "Löschen", "Löschen"}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Rename_locally_and_on_the_server()
        File.WriteAllText(Path.Combine(local, "alt.txt"), "x")
        f.EinlesenLokal()
        Dim i = Index(f.ListView1, "alt.txt")
        ' BeforeLabelEdit comes first, as in a real edit, then AfterLabelEdit with the new label.
        Ui.CallPrivate(f, "ListView1_BeforeLabelEdit", f, New LabelEditEventArgs(i))
        Ui.CallPrivate(f, "ListView1_AfterLabelEdit", f, New LabelEditEventArgs(i, "neu.txt"))
        Assert.True(File.Exists(Path.Combine(local, "neu.txt")))
        ServerFile("x.txt", 1)
        ServerFile("z.txt", 1)
        Login()
        i = Index(f.ListView2, "x.txt")
        Ui.CallPrivate(f, "ListView2_BeforeLabelEdit", f, New LabelEditEventArgs(i))
        Dim edit As New LabelEditEventArgs(i, "y.txt")
        Ui.CallPrivate(f, "ListView2_AfterLabelEdit", f, edit)
        ' A successful rename keeps the new label, so CancelEdit stays False.
        Assert.False(edit.CancelEdit)
        Assert.True(File.Exists(Path.Combine(srv.Root, "y.txt")))
        Assert.False(File.Exists(Path.Combine(srv.Root, "x.txt")))
        Assert.Empty(Ui.Seen)
        ' z.txt is deleted while the list still shows it, so renaming it must fail, cancel the
        ' edit and report it.
        File.Delete(Path.Combine(srv.Root, "z.txt"))
        i = Index(f.ListView2, "z.txt")
        Ui.CallPrivate(f, "ListView2_BeforeLabelEdit", f, New LabelEditEventArgs(i))
        edit = New LabelEditEventArgs(i, "w.txt")
        Ui.CallPrivate(f, "ListView2_AfterLabelEdit", f, edit)
        Assert.True(edit.CancelEdit)
        Assert.Equal({"Die Datei konnte nicht umbenannt werden."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub A_local_folder_whose_new_name_fails_keeps_its_name_and_says_so()
        Directory.CreateDirectory(Path.Combine(local, "ordner"))
        f.EinlesenLokal()
        Dim i = Index(f.ListView1, "ordner")
        Ui.CallPrivate(f, "ListView1_BeforeLabelEdit", f, New LabelEditEventArgs(i))
        Dim edit As New LabelEditEventArgs(i, New String("x"c, 300)) ' longer than a name may be
        Ui.CallPrivate(f, "ListView1_AfterLabelEdit", f, edit)
        ' The edit is cancelled and the folder keeps its old name.
        Assert.True(edit.CancelEdit)
        Assert.Equal({Path.Combine(local, "ordner")}, Directory.GetFileSystemEntries(local))
        Assert.Equal({"Der Ordner konnte nicht umbenannt werden."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub New_folder_locally_and_on_the_server()
        res.Fenster.Text = "1"
        ' initForm prepares Form4 before each use; with Fenster "1" the folder is made locally,
        ' with "2" on the server.
        JALMETEC.My.MyProject.Forms.Form4.initForm()
        JALMETEC.My.MyProject.Forms.Form4.TextBox1.Text = "neu"
        Ui.CallPrivate(JALMETEC.My.MyProject.Forms.Form4, "Button1_Click", f, EventArgs.Empty)
        Assert.True(Directory.Exists(Path.Combine(local, "neu")))
        Assert.Contains("neu", Names(f.ListView1))
        Login()
        res.Fenster.Text = "2"
        JALMETEC.My.MyProject.Forms.Form4.initForm()
        JALMETEC.My.MyProject.Forms.Form4.TextBox1.Text = "neu"
        Ui.CallPrivate(JALMETEC.My.MyProject.Forms.Form4, "Button1_Click", f, EventArgs.Empty)
        Assert.True(Directory.Exists(Path.Combine(srv.Root, "neu")))
        Assert.Equal({"neu"}, Names(f.ListView2))
        Assert.Empty(Ui.Seen)
        JALMETEC.My.MyProject.Forms.Form4.initForm()
        JALMETEC.My.MyProject.Forms.Form4.TextBox1.Text = "neu"
        ' A second folder with the same name on the server is refused with a message.
        Ui.CallPrivate(JALMETEC.My.MyProject.Forms.Form4, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal({"Der Ordner konnte nicht erstellt werden."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub View_a_picture_other_files_in_the_editor_and_edit()
        ' A 40 × 30 bitmap saved as PNG; the viewer must show it at that size.
        Using b As New Bitmap(40, 30)
            b.Save(Path.Combine(local, "bild.png"), Imaging.ImageFormat.Png)
        End Using
        File.WriteAllText(Path.Combine(local, "text.txt"), "t")
        f.EinlesenLokal()
        res.Fenster.Text = "1"
        Pick(f.ListView1, "bild.png")
        Dim v = JALMETEC.My.MyProject.Forms.Form5
        Dim seen As Size, title As String = Nothing
        ' The viewer's values are read as soon as Form5 is visible and the window is then closed,
        ' so the call below returns.
        WhenShown(v, Sub()
                         seen = v.PictureBox1.Image.Size
                         title = v.Text
                         v.Close()
                     End Sub)
        Ui.CallPrivate(f, "BetrachtenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal(New Size(40, 30), seen)
        Assert.Equal("bild.png - Betrachten", title)
        Dim dir = JALMETEC.My.MyProject.Application.Info.DirectoryPath
        ' A stub OCEdit.exe in the program folder logs how it is called.
        Dim log = HostLog(dir, "OCEdit.exe")
        Ui.SetReg("Settings", "Internal_Editor", "1") ' else the file goes to its associated program
        Try
            Pick(f.ListView1, "text.txt")
            Ui.CallPrivate(f, "BetrachtenToolStripMenuItem_Click", f, EventArgs.Empty)
            ' Viewing passes the file path followed by "/v"; editing passes the path alone.
            Assert.Equal(local & "\text.txt/v", Asked(log))
            File.Delete(log)
            Ui.CallPrivate(f, "BearbeitenToolStripMenuItem_Click", f, EventArgs.Empty)
            Assert.Equal(local & "\text.txt", Asked(log))
        Finally
            HostGone(dir, "OCEdit.exe")
        End Try
    End Sub

    <Fact>
    Public Sub Run_the_selected_exe_with_parameters()
        ' Here the stub is the selected program itself, named prog.exe in the local folder.
        Dim log = HostLog(local, "prog.exe")
        f.EinlesenLokal()
        Pick(f.ListView1, "prog.exe")
        Dim d = JALMETEC.My.MyProject.Forms.Form8
        WhenShown(d, Sub()
                         ' Form8 takes the parameters; its Button1_Click starts the selected
                         ' program with them.
                         d.TextBox1.Text = "-a b"
                         Ui.CallPrivate(d, "Button1_Click", d, EventArgs.Empty)
                     End Sub)
        Ui.CallPrivate(f, "ÖffnenUndParameterÜbergebenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal("-a b", Asked(log))
    End Sub
    <Fact>
    Public Sub New_empty_ZIP_and_extract_hand_off()
        ' The file named zip in the program folder is the template each new archive copies byte
        ' for byte.
        Dim template = File.ReadAllBytes(Path.Combine(JALMETEC.My.MyProject.Application.Info.DirectoryPath, "zip"))
        Ui.CallPrivate(f, "ZIPArchivToolStripMenuItem_Click", f, EventArgs.Empty)
        ' A second archive gets " (1)" in its name, since the first name is taken; the newer one
        ' is selected.
        Ui.CallPrivate(f, "ZIPArchivToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal(template, File.ReadAllBytes(Path.Combine(local, "Neues ZIP-Archiv.zip")))
        Assert.Equal(template, File.ReadAllBytes(Path.Combine(local, "Neues ZIP-Archiv (1).zip")))
        Assert.Equal({"Neues ZIP-Archiv (1).zip"}, f.ListView1.SelectedItems.Cast(Of ListViewItem).Select(Function(i) i.Text))
        Dim dir = JALMETEC.My.MyProject.Application.Info.DirectoryPath
        Dim log = HostLog(dir, "OCCmpr.exe")
        Dim t As New Timer With {.Interval = 200} ' takes the folder the dialog offers: the local one
        AddHandler t.Tick, Sub()
                               ' The open forms are copied to a list, so closing the dialog while
                               ' looping does not change the collection being walked.
                               For Each m As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   If m.Text <> "Browse For Folder" Then Continue For
                                   t.Stop()
                                   m.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            Pick(f.ListView1, "Neues ZIP-Archiv.zip")
            Ui.Answer("No", Sub() Ui.CallPrivate(f, "EntpackenToolStripMenuItem_Click", f, EventArgs.Empty))
            t.Stop()
            ' OCCmpr is started with /unzip alone; archive and target travel in the Temporary
            ' settings checked below.
            Assert.Equal("/unzip", Asked(log))
            Assert.Equal({"Extrahieren"}, Ui.Seen) ' the folder is not empty: extract there anyway
            Assert.Equal(local & "\Neues ZIP-Archiv.zip", GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source"))
            Assert.Equal(local & "\", GetSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination"))
        Finally
            HostGone(dir, "OCCmpr.exe")
            ' The Temporary values are removed so later runs start without them.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source")
            DeleteSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination")
        End Try
    End Sub
    Private Shared Function Setting(key As String) As String
        ' Without a default GetSetting returns "" for a missing key.
        Return GetSetting("Operation Center x64 Platform", "Settings", key)
    End Function

    <Fact>
    Public Sub Sort_and_view_of_the_local_pane_are_kept_in_the_settings()
        ' Sizes of 300, 100 and 200 bytes and three different last-write times make each sort
        ' order distinct.
        For Each x In {("a.txt", 300, #1/2/2024 3:00:00 PM#), ("b.dat", 100, #1/2/2024 10:00:00 AM#), ("c.txt", 200, #1/1/2024 12:00:00 PM#)}
            File.WriteAllBytes(Path.Combine(local, x.Item1), New Byte(x.Item2 - 1) {})
            File.SetLastWriteTime(Path.Combine(local, x.Item1), x.Item3)
        Next
        f.EinlesenLokal()
        f.showNavLeft()
        Ui.CallPrivate(f, "GrößeToolStripMenuItem_Click", f, EventArgs.Empty)
        ' By size ascending: b.dat (100), c.txt (200), a.txt (300); ".." stays on top in every
        ' order.
        Assert.Equal({"..", "b.dat", "c.txt", "a.txt"}, Names(f.ListView1))
        ' FTP_Sort stores the order: 0 name, 1 size, 2 type, 3 last change.
        Assert.Equal("1", Setting("FTP_Sort"))
        Ui.CallPrivate(f, "ZuletztGeändertToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal({"..", "c.txt", "b.dat", "a.txt"}, Names(f.ListView1)) ' 15:00 after 10:00
        Assert.Equal("3", Setting("FTP_Sort"))
        Ui.CallPrivate(f, "TypToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal("2", Setting("FTP_Sort"))
        ' Column 1 is the size column and gives the same order as the size menu item.
        Ui.CallPrivate(f, "ListView1_ColumnClick", f, New ColumnClickEventArgs(1))
        Assert.Equal({"..", "b.dat", "c.txt", "a.txt"}, Names(f.ListView1))
        Assert.Equal("1", Setting("FTP_Sort"))
        Ui.CallPrivate(f, "ListView1_ColumnClick", f, New ColumnClickEventArgs(0))
        Assert.Equal({"..", "a.txt", "b.dat", "c.txt"}, Names(f.ListView1))
        Assert.Equal("0", Setting("FTP_Sort"))
        ' A second click on the name column stores 5, the reversed name order.
        Ui.CallPrivate(f, "ListView1_ColumnClick", f, New ColumnClickEventArgs(0))
        Assert.Equal("5", Setting("FTP_Sort"))
        ' ToolStripButton18 switches to list view and ToolStripButton19 back to details, stored in
        ' Window1_List_FTP as 0 and 1.
        Ui.CallPrivate(f, "ToolStripButton18_MouseDown", f, Left)
        Assert.Equal(View.List, f.ListView1.View)
        Assert.Equal("0", Setting("Window1_List_FTP"))
        Ui.CallPrivate(f, "ToolStripButton19_MouseDown", f, Left)
        Assert.Equal(View.Details, f.ListView1.View)
        Assert.Equal("1", Setting("Window1_List_FTP"))
    End Sub

    <Fact>
    Public Sub Sort_and_view_of_the_server_pane_are_kept_in_the_settings()
        ServerFile("a.txt", 300)
        ServerFile("b.dat", 100)
        ServerFile("c.txt", 200)
        Login()
        f.showNavRight()
        ' The server pane keeps its own order in FTP_Sort2, with the same numbers as the local
        ' pane.
        Ui.CallPrivate(f, "GrößeToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal({"b.dat", "c.txt", "a.txt"}, Names(f.ListView2))
        Assert.Equal("1", Setting("FTP_Sort2"))
        ' Column 2 gives the type order, stored as 2.
        Ui.CallPrivate(f, "ListView2_ColumnClick", f, New ColumnClickEventArgs(2))
        Assert.Equal("2", Setting("FTP_Sort2"))
        Ui.CallPrivate(f, "ListView2_ColumnClick", f, New ColumnClickEventArgs(1))
        Assert.Equal({"b.dat", "c.txt", "a.txt"}, Names(f.ListView2))
        Assert.Equal("1", Setting("FTP_Sort2"))
        Ui.CallPrivate(f, "ListView2_ColumnClick", f, New ColumnClickEventArgs(0))
        Assert.Equal({"a.txt", "b.dat", "c.txt"}, Names(f.ListView2))
        Assert.Equal("0", Setting("FTP_Sort2"))
        Ui.CallPrivate(f, "ListView2_ColumnClick", f, New ColumnClickEventArgs(0))
        ' The second click on column 0 reverses the name order: c.txt, b.dat, a.txt.
        Assert.Equal({"c.txt", "b.dat", "a.txt"}, Names(f.ListView2))
        Assert.Equal("5", Setting("FTP_Sort2"))
        ' The server pane's view goes to Window2_List_FTP.
        Ui.CallPrivate(f, "ToolStripButton18_MouseDown", f, Left)
        Assert.Equal(View.List, f.ListView2.View)
        Assert.Equal("0", Setting("Window2_List_FTP"))
        Ui.CallPrivate(f, "ToolStripButton19_MouseDown", f, Left)
        Assert.Equal(View.Details, f.ListView2.View)
        Assert.Equal("1", Setting("Window2_List_FTP"))
    End Sub
End Class
