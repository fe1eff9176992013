''' <summary>OCx64: the drive dialogs, the trial window and the activation code entry.</summary>
<Collection("UI")>
Public Class OCx64DrivesTests
    Implements IDisposable

    ''' <summary>
    ''' Both fields take the default instances from My.Forms, so every test acts on the same Form1
    ''' and Form2 until one is disposed, and text set on f2 here is what the dialogs opened later
    ''' find.
    ''' </summary>
    Private ReadOnly f1 As OCx64.Form1 = OCx64.My.MyProject.Forms.Form1
    Private ReadOnly f2 As OCx64.Form2 = OCx64.My.MyProject.Forms.Form2

    ''' <summary>
    ''' xUnit builds a new instance of this class for each test, so this setup runs before every
    ''' test. The keys given to Keep include every key the trial and activation tests write, and
    ''' Restore in Dispose is its counterpart.
    ''' </summary>
    Public Sub New()
        f2.lang.Text = "0"
        f2.Fenster.Text = "1"
        f2.initRes()
        Keep("Settings", "Day", "No_Buy_Window_Today", "Welcome_Window", "Wait_Updating", "Feedback_Reminder", "Performance_Index")
        Keep("Boot", "$$$")
        Ui.CloseBoxes()
        Ui.Pump(100) ' an earlier test's Form1.Ende (Application.Exit) would end the next MsgBox at once
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f1.Dispose() ' the next test gets a fresh Form1 (the trial window's limits stay with this one)
        Restore()
    End Sub

    <Fact>
    Public Sub Copy_drive_copies_a_folder_standing_for_it()
        ' Concatenating to the trailing "/" builds drv & "sub" and drv & "copy" as paths inside
        ' this folder, which the dialog treats as the drive.
        Dim drv = Ui.TempDir() & "/"
        Directory.CreateDirectory(drv & "sub")
        File.WriteAllText(drv & "sub/a.txt", "a")
        Dim target = Ui.TempDir()
        Dim f = OCx64.My.MyProject.Forms.Form20
        f.initForm()
        f.ComboBox1.Items.Add(drv)
        f.ComboBox1.Text = drv
        ' The first target lies inside the drive being copied, so the click must stop with the
        ' refusal and copy nothing.
        f.TextBox1.Text = drv & "copy"
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal({"Der Zielordner darf nicht auf dem zu kopierenden Laufwerk liegen."}, Ui.Seen)
        f.TextBox1.Text = target
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        ' The file arrives as target/sub/a.txt, so the folder tree below the drive is copied under
        ' the target with its structure kept.
        Assert.Equal("a", File.ReadAllText(target & "/sub/a.txt"))
    End Sub

    <Fact>
    Public Sub Format_spares_the_Windows_drive_and_hands_on_to_format()
        Dim log = HostLog("format")
        ' With WinDir under C:\, choosing C:\ must be refused. E:\ goes through only after the
        ' confirmation that AnswerYes accepts.
        f2.WinDir.Text = "C:\Windows\"
        Dim f = OCx64.My.MyProject.Forms.Form37
        f.initForm()
        f.ComboBox1.Items.AddRange({"C:\", "E:\"})
        f.ComboBox1.Text = "C:\"
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal({"Das Laufwerk, auf dem Windows installiert ist, kann nicht formatiert werden."}, Ui.Seen)
        f.ComboBox1.Text = "E:\"
        f.TextBox1.Text = "Backup"
        AnswerYes(Sub() Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty))
        ' The handed-on arguments drop the backslash from "E:\", ask for NTFS, take the label from
        ' TextBox1 and end with /Q /Y.
        Assert.Equal("E: /FS:NTFS /V:Backup /Q /Y", Asked(log))
    End Sub

    <Fact>
    Public Sub Label_refuses_invalid_characters_and_hands_on_to_label()
        Dim log = HostLog("label")
        Dim f = OCx64.My.MyProject.Forms.Form38
        f.initForm()
        f.ComboBox1.Items.Add("E:\")
        f.ComboBox1.Text = "E:\"
        f.TextBox1.Text = "Back:up"
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.StartsWith("Eine Laufwerksbezeichnung darf keines der folgenden Zeichen enthalten:", Ui.Seen.Single())
        ' After the refusal no log exists, so nothing was handed on for the invalid label.
        Assert.False(File.Exists(log))
        f.TextBox1.Text = "Backup"
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal("E: Backup", Asked(log))
    End Sub

    <Fact>
    Public Sub Image_as_drive_needs_an_iso_file_and_hands_on_to_the_mounter()
        Dim log = HostLog("powershell")
        Dim iso = Path.Combine(Ui.TempDir(), "disk.iso")
        Dim f = OCx64.My.MyProject.Forms.Form13
        f.initForm(iso)
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal({"Die Abbilddatei wurde nicht gefunden."}, Ui.Seen)
        File.WriteAllText(iso, "")
        ' initForm runs again once the file exists, so the dialog sees the now-present (empty)
        ' image before the second click.
        f.initForm(iso)
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal("Mount-DiskImage -ImagePath " & iso, Asked(log))
    End Sub

    <Fact>
    Public Sub Folder_as_drive_offers_free_letters_and_hands_on_to_subst()
        Dim log = HostLog("subst")
        Dim folder = Ui.TempDir()
        f2.Location.Text = folder & "\"
        Dim f = OCx64.My.MyProject.Forms.Form44
        ' The menu click shows Form44 and blocks until it closes, so the click inside it has to be
        ' registered before that.
        WhenShown(f, Sub() Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty))
        Ui.CallPrivate(f1, "LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem_Click", f1, EventArgs.Empty)
        Assert.Equal("D:", f.ComboBox1.Items(0))
        ' Location ends in "\" but the handed-on path has no trailing backslash, and D: is the
        ' first letter offered.
        Assert.Equal("D: " & folder, Asked(log))
    End Sub

    <Fact>
    Public Sub Expired_trial_shows_the_buy_window_and_keeps_its_limits()
        Dim log = HostLog("explorer")
        Ui.SetReg("Settings", "Day", "22")
        Ui.SetReg("Settings", "No_Buy_Window_Today", "")
        Ui.SetReg("Settings", "Welcome_Window", "1")
        ' An empty "$$$" together with the Day value sets up the expired-trial case. An empty
        ' No_Buy_Window_Today keeps the window from being skipped for today.
        Ui.SetReg("Boot", "$$$", "")
        Dim f = OCx64.My.MyProject.Forms.Form39
        Dim shown As New List(Of Boolean)
        WhenShown(f, Sub()
                         shown.Add(f.CheckBox1.Visible)
                         f.CheckBox1.Checked = True
                         Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
                     End Sub)
        Ui.CallPrivate(f1, "Timer6_Tick", f1, EventArgs.Empty)
        Assert.Equal({True}, shown)
        ' Ticking CheckBox1 and pressing Button2 stores today's date, which keeps the window away
        ' for the rest of the day.
        Assert.Equal(DateAndTime.DateString, GetSetting("Operation Center x64 Platform", "Settings", "No_Buy_Window_Today"))
        Assert.Equal(1, CInt(GetField(f1, "wasShown")))
        Assert.Equal(1, CInt(GetField(f1, "openBuyPage")))
        Assert.False(f1.DateiinhaltToolStripMenuItem.Enabled)
        ' The second showing goes straight through ShowDialog. Button1 hands the shop page to the
        ' program logged as "explorer" and resets openBuyPage and order to 0.
        WhenShown(f, Sub() Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty))
        f.ShowDialog()
        Assert.Equal("https://www.shop.example/operationcenter/x64/kaufen.php", Asked(log))
        Assert.Equal(0, CInt(GetField(f1, "openBuyPage")))
        Assert.Equal(0, CInt(GetField(f1, "order")))
    End Sub

    <Fact>
    Public Sub Activation_code_is_refused()
        Ui.SetReg("Boot", "$$$", "")
        Dim f = OCx64.My.MyProject.Forms.Form36
        WhenShown(f, Sub()
                         f.TextBox1.Text = "0000-1111-2222"
                         f.Button1.PerformClick()
                         ' The pause lets the refusal message appear and be recorded before
                         ' Button2 closes the form.
                         Ui.Pump(300)
                         f.Button2.PerformClick()
                     End Sub)
        Ui.CallPrivate(f1, "FreischaltcodeeingebenToolStripMenuItem_Click", f1, EventArgs.Empty)
        Assert.Equal({"Der Freischaltcode ist ungültig."}, Ui.Seen)
        ' The refused code leaves "$$$" empty.
        Assert.Equal("", GetSetting("Operation Center x64 Platform", "Boot", "$$$"))
    End Sub
End Class
