Imports System.Drawing
Imports System.Drawing.Printing
Imports OCx64Ext.My.MyProject

''' <summary>OCx64Ext: the switches other programs call.</summary>
<Collection("UI")>
Public Class OCx64ExtSwitchesTests

    Private Function Reg(section As String, key As String) As String
        ' The "" default makes a missing key read as an empty string, not Nothing.
        Return GetSetting("Operation Center x64 Platform", section, key, "")
    End Function

    <Fact>
    Public Sub Chkorientation_answers_with_the_EXIF_orientation_or_0()
        Dim p = Path.Combine(Ui.TempDir(), "bild.jpg"), mm = p & ".mm.jpg"
        OCx64ExtTests.TurnedJpeg(p)
        OCx64ExtTests.TurnedJpeg(mm, False)
        ' Both JPEG forms answer orientation 6, and a missing file answers "0".
        For Each c In {New With {.file = p, .res = "6"}, New With {.file = mm, .res = "6"}, New With {.file = p & ".fehlt", .res = "0"}}
            Ui.SetReg("Temporary", "Check_Orientation_of", c.file)
            ' The result key is cleared first, so WaitReg can only see the answer of this run.
            Ui.SetReg("Temporary", "Check_Orientation_res", "")
            ' The switch runs in its own process, and the question and answer pass only through
            ' the two Temporary registry keys.
            Shell(Path.Combine(OCx64Ext.My.Application.Info.DirectoryPath, "OCx64Ext.exe") & " /chkorientation", AppWinStyle.Hide)
            Assert.Equal(c.res, OCx64ExtTests.WaitReg("Temporary", "Check_Orientation_res", 20000))
        Next
    End Sub

    <Fact>
    Public Sub Msge_and_msgf_play_their_signal_and_end()
        For Each s In {"/msge", "/msgf"}
            Dim p = OCx64ExtTests.Run(s)
            ' The message is the switch, so a failure names which of the two did not end within 20
            ' seconds.
            Assert.True(p.WaitForExit(20000), s)
            Assert.Equal(0, p.ExitCode)
        Next
    End Sub

    <Fact>
    Public Sub Md5_prints_the_handed_over_text_or_picture()
        Ui.CloseBoxes()
        Directory.CreateDirectory(OCx64ExtTests.WorkDir)
        Dim f = Forms.Form1
        Dim preview As New PreviewPrintController
        ' The preview controller renders the pages into memory, so the page count can be checked
        ' without printing.
        f.PrintDocument1.PrintController = preview
        ' Any ~print.rtf left from before is deleted so the run works from the text file written
        ' next.
        File.Delete(OCx64ExtTests.WorkDir & "~print.rtf")
        File.WriteAllLines(OCx64ExtTests.WorkDir & "~print.txt", Enumerable.Range(1, 150).Select(Function(i) "Zeile " & i))
        ' md5_param 3 prints the text file and 4 the picture named in printimg. A missing picture
        ' ends in the message checked below.
        Ui.SetReg("Temporary", "md5_param", "3")
        f.startMd5()
        ' 150 lines do not fit on one page.
        Assert.True(preview.GetPreviewPageInfo().Length >= 2)
        Dim img = Path.Combine(Ui.TempDir(), "foto.png")
        Using b As New Bitmap(30, 20)
            b.Save(img, Imaging.ImageFormat.Png)
        End Using
        Ui.SetReg("Temporary", "md5_param", "4")
        Ui.SetReg("Temporary", "printimg", img)
        f.startMd5()
        Assert.Single(preview.GetPreviewPageInfo())
        Assert.Empty(Ui.Seen)
        Ui.SetReg("Temporary", "printimg", img & ".fehlt")
        f.startMd5()
        Assert.Equal({"Die Datei konnte nicht gedruckt werden."}, Ui.Seen)
        File.Delete(OCx64ExtTests.WorkDir & "~print.txt")
    End Sub

    <Fact>
    Public Sub Md5_check_compares_the_checksum_of_a_file()
        Ui.CloseBoxes()
        Dim p = Path.Combine(Ui.TempDir(), "abc.txt")
        File.WriteAllText(p, "abc")
        Ui.SetReg("Temporary", "md5_param", "0")
        Forms.Form1.startMd5()
        Dim f = Forms.Form58
        Assert.True(f.Visible)
        f.TextBox1.Text = p
        ' The expected sum is the MD5 of "abc", given in upper case. TextBox2 shows it in lower
        ' case and still matches, so the comparison ignores case.
        f.TextBox3.Text = "900150983CD24FB0D6963F7D28E17F72"
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        Assert.Equal("900150983cd24fb0d6963f7d28e17f72", f.TextBox2.Text)
        Assert.Equal("Die Prüfsummen stimmen überein.", f.Label4.Text)
        f.TextBox3.Text = "0"
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        Assert.Equal("Die Prüfsummen stimmen nicht überein.", f.Label4.Text)
        f.TextBox1.Text = p & ".fehlt"
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        Assert.Equal({"Die Datei konnte nicht gelesen werden."}, Ui.Seen)
        f.Hide()
    End Sub

    <Fact>
    Public Sub Restart_starts_OCx64_again()
        Ui.CloseBoxes()
        Dim exe = Path.Combine(OCx64Ext.My.Application.Info.DirectoryPath, "OCx64.exe")
        Dim marker = Path.Combine(Ui.TempDir(), "gestartet")
        Dim keep = exe & ".octest"
        ' The real OCx64.exe is moved aside so the first restart finds no program and must report
        ' the failure. The Finally block moves it back.
        If File.Exists(exe) Then File.Move(exe, keep)
        Try
            Forms.Form1.restartOCx64()
            Assert.Equal({"Operation Center konnte nicht gestartet werden."}, Ui.Seen)
            ' The replacement is a shell script that only creates the marker file, and chmod makes
            ' it executable.
            File.WriteAllText(exe, "#!/bin/sh" & vbLf & "touch '" & marker & "'" & vbLf)
            Process.Start("chmod", "+x """ & exe & """").WaitForExit()
            Forms.Form1.restartOCx64()
            ' The loop polls up to 50 times, every 100 ms, about 5 seconds in all, because the
            ' started program runs on its own.
            For i = 1 To 50
                If File.Exists(marker) Then Exit For
                Ui.Pump(100)
            Next
            Assert.True(File.Exists(marker))
        Finally
            File.Delete(exe)
            If File.Exists(keep) Then File.Move(keep, exe)
        End Try
    End Sub

    <Fact>
    Public Sub Export_writes_the_file_list_of_the_folder()
        Ui.CloseBoxes()
        Dim d = Ui.TempDir()
        File.WriteAllText(Path.Combine(d, "a.txt"), "12345")
        Directory.CreateDirectory(Path.Combine(d, "ordner"))
        Dim ziel = Path.Combine(Ui.TempDir(), "liste.txt")
        Forms.Form1.exportList(d, ziel)
        Dim lines = File.ReadAllLines(ziel)
        ' The first line is the folder with a trailing "\", then one tab-separated line per entry.
        ' Three lines means the folder line, a.txt with its 5 bytes, and ordner.
        Assert.Equal(d & "\", lines(0))
        Assert.Equal({"a.txt", "5"}, lines.Single(Function(l) l.StartsWith("a.txt")).Split(vbTab).Take(2))
        Assert.Equal(3, lines.Length)
        Forms.Form1.exportList(d & "fehlt", ziel & "2")
        ' For a missing folder no file is created and only the message remains.
        Assert.False(File.Exists(ziel & "2"))
        Assert.Equal({"Die Dateiliste konnte nicht exportiert werden."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Ascii_lists_the_codes_and_copies_a_character()
        Dim f = Forms.Form59
        f.Show()
        Assert.Equal(224, f.ListView1.Items.Count)
        Dim a = f.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "65")
        ' The columns are the decimal code, its hex form and the character: 65, 41, A.
        Assert.Equal({"65", "41", "A"}, a.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))
        a.Selected = True
        Ui.CallPrivate(f, "ListView1_DoubleClick", f, EventArgs.Empty)
        Assert.Equal("A", Clipboard.GetText())
        f.Hide()
    End Sub

    <Fact>
    Public Sub Eclp_remembers_copied_texts_and_puts_one_back()
        Dim f = Forms.Form60
        f.Show()
        Clipboard.SetText("eins")
        Ui.CallPrivate(f, "Timer1_Tick", f, EventArgs.Empty)
        Clipboard.SetText("zwei")
        Ui.CallPrivate(f, "Timer1_Tick", f, EventArgs.Empty)
        ' The third tick sees the same clipboard text and adds nothing, and the newest text stands
        ' first in the list.
        Ui.CallPrivate(f, "Timer1_Tick", f, EventArgs.Empty)
        Assert.Equal({"zwei", "eins"}, f.ListBox1.Items.Cast(Of String))
        f.ListBox1.SelectedItem = "eins"
        Ui.CallPrivate(f, "ListBox1_DoubleClick", f, EventArgs.Empty)
        Assert.Equal("eins", Clipboard.GetText())
        f.Timer1.Enabled = False
        f.Hide()
    End Sub

    <Fact>
    Public Sub Textbausteine_are_kept_and_inserted_through_the_clipboard()
        Ui.CloseBoxes()
        ' The random suffix keeps the name from clashing with existing entries, which are stored
        ' as files in the Textbausteine folder that Finally deletes from.
        Dim name = "Gruß " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim f = Forms.Form61
        f.Show()
        f.TextBox2.Text = "a/b"
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        ' "a/b" is refused because the name would not be a valid file name.
        Assert.Equal({"Geben Sie einen gültigen Namen für den Textbaustein ein."}, Ui.Seen)
        f.TextBox2.Text = name
        f.TextBox1.Text = "Mit freundlichen Grüßen"
        Ui.CallPrivate(f, "Button2_Click", f, EventArgs.Empty)
        f.Close()
        Try
            ' Reading the default instance again after Close gives a new form, so the entry shown
            ' must have been loaded from what Button2 saved.
            f = Forms.Form61
            f.Show()
            f.ListBox1.SelectedItem = name
            Assert.Equal("Mit freundlichen Grüßen", f.TextBox1.Text)
            Ui.CallPrivate(f, "Button4_Click", f, EventArgs.Empty)
            Assert.Equal("Mit freundlichen Grüßen", Clipboard.GetText())
            ' Under X the clipboard lives as long as the program that filled it: the window stays.
            Assert.True(f.Visible)
            f.Close()
        Finally
            File.Delete(OCx64ExtTests.WorkDir & "Textbausteine\" & name & ".txt")
        End Try
    End Sub

    <Fact>
    Public Sub Pc_shows_the_information_of_this_computer()
        Dim f = Forms.Form62
        f.Show()
        Assert.Contains("Computername: " & Environment.MachineName, f.RichTextBox1.Text)
        Assert.Contains("Prozessoren: " & Environment.ProcessorCount, f.RichTextBox1.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub Capture_saves_the_screen_as_a_picture()
        Ui.CloseBoxes()
        Dim p = Path.Combine(Ui.TempDir(), "bild.png")
        Forms.Form1.saveScreen(p)
        Using b As New Bitmap(p)
            Assert.Equal(Screen.PrimaryScreen.Bounds.Size, b.Size)
        End Using
        Forms.Form1.saveScreen(Path.Combine(p, "x.png"))
        Assert.Equal({"Die Bildschirmaufnahme konnte nicht gespeichert werden."}, Ui.Seen)
    End Sub

    <Fact>
    Public Sub Speicherbelegung_lists_the_folders_largest_first()
        Dim d = Ui.TempDir()
        Directory.CreateDirectory(Path.Combine(d, "klein"))
        Directory.CreateDirectory(Path.Combine(d, "gross", "tief"))
        File.WriteAllText(Path.Combine(d, "klein", "a"), New String("x"c, 100))
        File.WriteAllText(Path.Combine(d, "gross", "tief", "b"), New String("x"c, 300))
        ' The sizes are gross 300 bytes (in its subfolder), the loose file c 200 as "(Dateien)",
        ' and klein 100, which gives this order. Gross is 300 of 600 bytes, hence 50,0 %.
        File.WriteAllText(Path.Combine(d, "c"), New String("x"c, 200))
        Dim f = Forms.Form63
        f.scanFolder(d)
        Assert.Equal({"gross", "(Dateien)", "klein"}, f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Replacing "." by "," lets the check pass whichever decimal separator the culture uses.
        Assert.Equal("50,0 %", f.ListView1.Items(0).SubItems(2).Text.Replace(".", ","))
        ' On Linux OCx64's panes begin with "\" ("\home\user\"), and the drive is the root.
        Forms.Form1.startSwitch("/speicherbelegung\")
        Assert.Equal("/", Forms.Form63.Label1.Text)
        Forms.Form63.Close()
    End Sub

    <Fact>
    Public Sub Feedback_is_handed_to_the_mail_program_and_ends_the_reminder()
        Ui.SetReg("Settings", "Feedback_Reminder", "6")
        Dim f = Forms.Form64
        f.Show()
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal("6", Reg("Settings", "Feedback_Reminder"))
        f.TextBox1.Text = "Gefällt mir."
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal("0", Reg("Settings", "Feedback_Reminder"))
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Public Sub Drive_tools_call_the_Windows_programs_with_the_drive()
        Ui.CloseBoxes()
        ' The stand-ins in stubs/ (on PATH) write what they were asked into OC_STUB_LOG.
        Dim log = Path.Combine(Ui.TempDir(), "log")
        Environment.SetEnvironmentVariable("OC_STUB_LOG", log)
        Try
            Forms.Form1.startSwitch("/bereinigenD")
            Forms.Form1.startSwitch("/checkdriveD")
            Forms.Form1.startSwitch("/datenrettung")
            For i = 1 To 50
                ' The loop waits until all three programs have written their line, up to about 5
                ' seconds. Sorting allows them to finish in any order.
                If File.Exists(log) AndAlso File.ReadAllLines(log).Length = 3 Then Exit For
                Ui.Pump(100)
            Next
            Assert.Equal({"chkdsk.exe D:", "cleanmgr.exe /d D", "winfr.exe "}, File.ReadAllLines(log).OrderBy(Function(l) l))
            Assert.Empty(Ui.Seen)
        Finally
            Environment.SetEnvironmentVariable("OC_STUB_LOG", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub Color_starts_from_the_window_colour_and_keeps_the_chosen_one()
        Dim old = {Reg("Settings", "gui_colorR"), Reg("Settings", "gui_colorG"), Reg("Settings", "gui_colorB")}
        Ui.SetReg("Settings", "gui_colorR", "10")
        Ui.SetReg("Settings", "gui_colorG", "20")
        Ui.SetReg("Settings", "gui_colorB", "30")
        Dim f = Forms.Form1
        Dim shown As Color
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' The colour dialog is found by its title "Color". The handler
                               ' records the colour it opened with, sets a new one and presses OK,
                               ' which lets the blocking startSwitch return.
                               For Each d In Application.OpenForms.Cast(Of Form).Where(Function(o) o.Text = "Color").ToList()
                                   t.Stop()
                                   shown = f.ColorDialog1.Color
                                   f.ColorDialog1.Color = Color.FromArgb(200, 100, 50)
                                   d.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            f.startSwitch("/color")
            Assert.Equal(Color.FromArgb(10, 20, 30).ToArgb(), shown.ToArgb())
            Assert.Equal({"200", "100", "50"}, {Reg("Settings", "gui_colorR"), Reg("Settings", "gui_colorG"), Reg("Settings", "gui_colorB")})
        Finally
            ' The old values are restored, or 38, 38, 42 when a key was unset.
            Ui.SetReg("Settings", "gui_colorR", If(old(0) = "", "38", old(0)))
            Ui.SetReg("Settings", "gui_colorG", If(old(1) = "", "38", old(1)))
            Ui.SetReg("Settings", "gui_colorB", If(old(2) = "", "42", old(2)))
        End Try
    End Sub

End Class
