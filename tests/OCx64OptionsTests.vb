Imports System.Reflection

''' <summary>Helpers of the OCx64 tests: registry values put back, host programs logged, dialogs answered.</summary>
Friend Module OCx64Test
    ''' <summary>
    ''' Each entry is {section, key, earlier value}.
    ''' </summary>
    Private ReadOnly kept As New List(Of String())
    ''' <summary>
    ''' Used as GetSetting's default so that a missing key is told apart from a key holding an empty
    ''' value.
    ''' </summary>
    Private Const None As String = "~unset~"

    ''' <summary>Remembers values that a test may change; Restore puts them back.</summary>
    Public Sub Keep(section As String, ParamArray keys() As String)
        ' Entries are applied in the order kept, so if a key is kept twice, its later entry wins.
        For Each k In keys
            kept.Add({section, k, GetSetting("Operation Center x64 Platform", section, k, None)})
        Next
    End Sub

    Public Sub Restore()
        For Each v In kept
            ' Keys that did not exist before are deleted. DeleteSetting raises an error for a key
            ' that is already gone, and the empty Catch ignores it.
            If v(2) = None Then
                Try
                    DeleteSetting("Operation Center x64 Platform", v(0), v(1))
                Catch
                End Try
            Else
                SaveSetting("Operation Center x64 Platform", v(0), v(1), v(2))
            End If
        Next
        ' Cleared so the next test keeps its own set; Quit_all is written as "0" on every Restore.
        kept.Clear()
        SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", "0")
    End Sub

    ''' <summary>Puts a script named like a host program first on PATH (or at a full path); it logs its arguments.</summary>
    Public Function HostLog(name As String, Optional folder As String = Nothing) As String
        ' The log path comes from its own Ui.TempDir call, separate from the script folder.
        Dim dir = If(folder, Ui.TempDir())
        Dim log = Path.Combine(Ui.TempDir(), "host.log")
        ' The shell script appends all its arguments as one line to the log.
        File.WriteAllText(Path.Combine(dir, name), "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & log & "'" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(dir, name) & """").WaitForExit()
        ' Only without a folder is the script's folder put first on PATH, ahead of any real
        ' program of that name. The change lasts for the rest of the process.
        If folder Is Nothing Then Environment.SetEnvironmentVariable("PATH", dir & ":" & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ''' <summary>What the logged host was asked, once it ran; Nothing if it did not run.</summary>
    Public Function Asked(log As String) As String
        ' Polls for about 5 seconds (50 rounds of 100 ms) because the host runs as its own
        ' process. Waiting for a non-empty file avoids reading it before the line is written. An
        ' empty argument list logs a bare newline, which Trim turns into "".
        For i = 1 To 50
            If File.Exists(log) AndAlso New FileInfo(log).Length > 0 Then Return File.ReadAllText(log).Trim()
            Ui.Pump(100)
        Next
        Return Nothing
    End Function

    ''' <summary>Runs act on the UI thread as soon as the form is shown (for ShowDialog).</summary>
    Public Sub WhenShown(f As Form, act As Action)
        ' After act runs, the form is closed if still open, so ShowDialog always returns; Finally
        ' closes it even when act throws.
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Not f.Visible Then Exit Sub
                               t.Stop()
                               Try
                                   act()
                               Finally
                                   If f.Visible Then f.Close()
                               End Try
                           End Sub
        t.Start()
    End Sub

    ''' <summary>What Form1_Load would have set: the panes' folders that secPathCheck compares (else End).</summary>
    Public Sub PanesLoaded(f1 As Object)
        Dim f2 = OCx64.My.MyProject.Forms.Form2
        SetField(f1, "secPath0", f2.Location.Text)
        SetField(f1, "secPath1", f2.Location_b.Text)
    End Sub
End Module

''' <summary>OCx64: the Options dialog (Form25) as Form1 opens it.</summary>
<Collection("UI")>
Public Class OCx64OptionsTests
    Implements IDisposable

    ''' <summary>
    ''' Default instances. Dispose disposes f1, so the next test's access yields a new Form1.
    ''' </summary>
    Private ReadOnly f1 As OCx64.Form1 = OCx64.My.MyProject.Forms.Form1
    Private ReadOnly f As OCx64.Form25 = OCx64.My.MyProject.Forms.Form25
    Private ReadOnly user As String = FileIO.SpecialDirectories.MyDocuments & "/Operation Center x64 Platform/"
    ''' <summary>
    ''' A left-click argument with no link, reused for each LinkClicked handler.
    ''' </summary>
    Private Shared ReadOnly Left As New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left)

    Public Sub New()
        ' The language is set and the resources reloaded before any form reads its texts; the
        ' German texts asserted below come from them.
        OCx64.My.MyProject.Forms.Form2.lang.Text = "0"
        OCx64.My.MyProject.Forms.Form2.initRes()
        PanesLoaded(f1)
        ' Every setting that the dialog or these tests may write is recorded, so Restore puts each
        ' one back.
        Keep("Boot", "Language")
        Keep("Settings", "Show_Keys", "Show_Status", "Fast_read", "Show_Hidden", "View_transp", "Color_Gradient", "Preview_Limit",
             "Preview_on_2nd_Screen", "Move_Resize", "Use_PowerShell", "Use_Internal_USB", "Internal_Editor", "Longer_Timeout", "Design",
             "Monthly_Updates", "Sound", "Sound_Ext", "Sound_DragDrop", "Show_Year", "Show_Batt_Status", "Individual_Editor",
             "Individual_Fotoverwaltung", "Individual_FTP", "No_TnCache", "Font_Size", "Preview_Width", "Show_Menu_always", "Window_maximized",
             "Window_left", "Window_top", "Window_width", "Window_height")
        Ui.CloseBoxes()
        ' Ui.CloseBoxes clears any box left open before the pump runs.
        Ui.Pump(100) ' an earlier test's Form1.Ende (Application.Exit) would end the next MsgBox at once
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If f.Visible Then f.Close()
        ' Restore runs after the forms are gone, so no handler can write a setting after it.
        f1.Dispose() ' the next test gets a fresh Form1
        Restore()
    End Sub

    <Fact>
    Public Sub Options_from_the_menu_show_the_settings_Apply_saves_Cancel_does_not()
        ' Known registry values before opening, so the dialog's first state can be checked.
        Ui.SetReg("Settings", "Show_Hidden", "1")
        Ui.SetReg("Settings", "Sound", "0")
        Ui.SetReg("Settings", "Longer_Timeout", "1")
        Ui.SetReg("Settings", "Show_Batt_Status", "0")
        Dim seen As New List(Of Object)
        ' Records the dialog as opened, checks CheckBox6, and applies with Button3. It then checks
        ' CheckBox3 and leaves with Button2 without applying that change.
        WhenShown(f, Sub()
                         seen.AddRange({f.Step1.Visible, f.CheckedListBox1.GetItemChecked(0), f.CheckBox3.Checked, f.ComboBox2.Text, f.Button3.Enabled})
                         f.CheckBox6.Checked = True
                         f.Button3.PerformClick()
                         seen.Add(f.Button3.Enabled)
                         f.CheckBox3.Checked = True
                         f.Button2.PerformClick()
                     End Sub)
        Ui.CallPrivate(f1, "OptionenToolStripMenuItem_Click", f1, EventArgs.Empty)
        ' The first five values are the dialog as opened; the last is Apply after it was clicked.
        Assert.Equal(New Object() {True, True, False, "Langsamere oder mobile Internet-Verbindungen", False, False}, seen.ToArray())
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status"))
        Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Sound"))
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden"))
        ' Applying also updates Form1's showBattStatus field, not just the stored setting.
        Assert.Equal(1, CInt(GetField(f1, "showBattStatus")))
    End Sub

    <Fact>
    Public Sub Theme_change_restarts_through_OCx64Ext()
        ' In the child run, the theme combo is switched to the other value and applied. Apply ends
        ' that process, so nothing after it is checked there.
        If Environment.GetEnvironmentVariable("OCX64_RESTART_RUN") = "1" Then ' the run started below: Apply ends it
            f.initForm()
            f.ComboBox1.Text = If(f.ComboBox1.Text = "Blau", "Zyan", "Blau")
            f.Apply()
            Return
        End If
        Keep("Temporary", "Start_Uninst")
        Dim dir = Ui.TempDir()
        ' The test build is copied to a temp folder so the logging OCx64Ext.exe can sit beside it
        ' without touching the real build output.
        For Each x In Directory.GetFiles(My.Application.Info.DirectoryPath)
            File.Copy(x, Path.Combine(dir, Path.GetFileName(x)))
        Next
        Dim log = HostLog("OCx64Ext.exe", dir)
        ' Runs only this test in a child process with the marker variable set.
        Dim run As New ProcessStartInfo("dotnet", "test """ & Path.Combine(dir, "Tests.dll") & """ --filter FullyQualifiedName~Theme_change_restarts") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        run.EnvironmentVariables("OCX64_RESTART_RUN") = "1"
        Dim p = Process.Start(run)
        ' Standard error is read in the background and standard output to its end, so neither pipe
        ' fills and blocks the child. The wait lasts at most 180 seconds.
        p.StandardError.ReadToEndAsync()
        p.StandardOutput.ReadToEnd()
        p.WaitForExit(180000)
        ' The child's Apply started OCx64Ext.exe with /restart and stored Start_Uninst as "1".
        Assert.Equal("/restart", Asked(log))
        Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst"))
    End Sub

    <Fact>
    Public Sub Pages_follow_the_list_and_the_language_choice_enables_Apply()
        f.initForm()
        f.Show()
        ' List index 8 shows page Step6; list positions and page names do not match one to one.
        f.ListBox1.SelectedIndex = 8
        Assert.True(f.Step6.Visible)
        Assert.False(f.Step1.Visible)
        Assert.False(f.Button3.Enabled)
        ' Switching to whichever language is not current always changes the value, which enables
        ' Apply.
        f.ComboBox3.Text = If(f.ComboBox3.Text = "Deutsch", "Englisch", "Deutsch")
        Assert.True(f.Button3.Enabled)
    End Sub

    <Fact>
    Public Sub Plugins_are_listed_disabled_enabled_and_removed()
        Dim dir = user & "Plug-Ins/"
        Directory.CreateDirectory(dir)
        Dim exe = Path.Combine(Ui.TempDir(), "plugin.exe")
        File.WriteAllText(exe, "")
        File.WriteAllLines(dir & "zz_test.ocpl", {"#Operation Center Plug-In/Platform x64", "Test-Plug-In", exe, exe, "extras=true", "", ""})
        Try
            f.initForm()
            Assert.Contains("Test-Plug-In", f.ListBox2.Items.Cast(Of String))
            Assert.False(f.Button6.Enabled)
            f.ListBox2.SelectedItem = "Test-Plug-In"
            Assert.True(f.Button6.Enabled)
            ' Deactivating renames the file to .ocpl_dea.
            Ui.CallPrivate(f, "Button6_Click", f, EventArgs.Empty)
            Assert.True(File.Exists(dir & "zz_test.ocpl_dea"))
            ' Setting the index to -1 first forces a real selection change, so the buttons update
            ' for the now-deactivated entry.
            f.ListBox2.SelectedIndex = -1
            f.ListBox2.SelectedItem = "Test-Plug-In"
            Assert.True(f.Button5.Enabled)
            Ui.CallPrivate(f, "Button5_Click", f, EventArgs.Empty)
            Assert.True(File.Exists(dir & "zz_test.ocpl"))
            ' After Yes, removal deletes both the .ocpl file and the program file it names.
            AnswerYes(Sub() Ui.CallPrivate(f, "Button7_Click", f, EventArgs.Empty))
            Assert.False(File.Exists(dir & "zz_test.ocpl"))
            Assert.False(File.Exists(exe))
            Assert.DoesNotContain("Test-Plug-In", f.ListBox2.Items.Cast(Of String))
        Finally
            ' Both possible names are deleted; File.Delete does nothing for a file that does not
            ' exist.
            File.Delete(dir & "zz_test.ocpl")
            File.Delete(dir & "zz_test.ocpl_dea")
        End Try
    End Sub

    <Fact>
    Public Sub Thumbnail_cache_size_is_shown_and_cleared()
        Dim dir = user & "User/Thumbnails/"
        Directory.CreateDirectory(dir)
        ' Emptied first so the size counts only this test's files.
        For Each old In Directory.GetFiles(dir)
            File.Delete(old)
        Next
        ' New Byte(1048570) is 1,048,571 bytes, still under 1,048,576 with or without the 4-byte
        ' info file, so it shows as 1.0 or 1,0 MB depending on culture. Two files count as one
        ' element.
        File.WriteAllBytes(dir & "photo.jpg", New Byte(1048570) {})
        File.WriteAllText(dir & "photo.jpg.info", "info")
        f.initForm()
        f.Show()
        f.ListBox1.SelectedIndex = 6
        Assert.True(f.Step7.Visible)
        Assert.Matches("^1[.,]0 MB in 1 Element$", f.Label7.Text)
        Assert.True(f.Button8.Enabled)
        Ui.CallPrivate(f, "Button8_Click", f, EventArgs.Empty)
        Assert.Equal("Der Cache wurde geleert", f.Label7.Text)
        ' Clearing removes the info file too.
        Assert.Empty(Directory.GetFiles(dir))
        Assert.False(f.Button8.Enabled)
    End Sub

    <Fact>
    Public Sub Connection_test_reports_its_result_and_the_offline_choice_is_saved()
        File.Delete(user & "User/~chkconn")
        Ui.SetReg("Settings", "Longer_Timeout", "0")
        f.initForm()
        f.ListBox1.SelectedIndex = 4
        ' The assertion requires the check to fail here, as it does with no reachable internet.
        Ui.CallPrivate(f, "LinkLabel2_LinkClicked", f, Left)
        Assert.StartsWith("Es war nicht möglich, auf das Internet zuzugreifen.", f.Label8.Text)
        f.ComboBox2.Text = "Internet-Funktionen deaktivieren"
        f.Apply()
        ' "Internet-Funktionen deaktivieren" is stored as Longer_Timeout "9". With that value the
        ' link shows a box instead of testing and leaves Label8 empty. Choosing normal connections
        ' stores an empty value.
        Assert.Equal("9", GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout"))
        f.Label8.Text = ""
        Ui.CallPrivate(f, "LinkLabel2_LinkClicked", f, Left)
        Assert.Equal("", f.Label8.Text)
        Assert.StartsWith("Der programminterne Internet-Zugriff ist zurzeit deaktiviert.", Ui.Seen.Single())
        f.ComboBox2.Text = "Normale Internet-Verbindungen"
        f.Apply()
        Assert.Equal("", GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout"))
    End Sub

    <Fact>
    Public Sub External_programs_are_chosen_and_saved()
        Ui.SetReg("Settings", "Individual_Editor", "")
        f.initForm()
        ' An empty Individual_Editor shows as CheckBox9 checked with the path box disabled.
        Assert.True(f.CheckBox9.Checked)
        Assert.False(f.TextBox1.Enabled)
        f.CheckBox9.Checked = False
        Assert.True(f.LinkLabel4.Enabled)
        Dim exe = Path.Combine(Ui.TempDir(), "editor.exe")
        File.WriteAllText(exe, "")
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               ' The file dialog is found by its form type name. The path is typed
                               ' into the combo that is not the filter list, whose entries contain
                               ' "(*.", and then Open is clicked. The timer stops at the first
                               ' dialog found.
                               For Each d As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.GetType().Name = "DialogForm").ToList()
                                   t.Stop()
                                   d.Controls.OfType(Of ComboBox).First(Function(c) Not c.Text.Contains("(*.")).Text = exe
                                   d.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                               Next
                           End Sub
        t.Start()
        Ui.CallPrivate(f, "LinkLabel4_LinkClicked", f, Left)
        Assert.Equal(exe, f.TextBox1.Text)
        f.Apply()
        Assert.Equal(exe, GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor"))
        f.initForm()
        Assert.False(f.CheckBox9.Checked)
        Assert.Equal(exe, f.TextBox1.Text)
        f.CheckBox9.Checked = True
        f.Apply()
        ' The default "" makes a deleted key read the same as an empty value.
        Assert.Equal("", GetSetting("Operation Center x64 Platform", "Settings", "Individual_Editor", ""))
    End Sub

    <Fact>
    Public Sub Restore_defaults_autostart_and_settings_folder_hand_on_and_touch_preset_applies()
        Dim dir = My.Application.Info.DirectoryPath
        ' Real helper programs beside the tests are moved aside to .keep so the logging scripts
        ' can take their names. Finally deletes the scripts and moves the originals back.
        Dim progs = {"OCFix.exe", "OCSZ.exe"}.Select(Function(n) Path.Combine(dir, n)).ToArray()
        Dim built = progs.Where(Function(p) File.Exists(p)).ToArray() ' the suite's own, when the test project references them
        For Each p In built
            File.Move(p, p & ".keep")
        Next
        Dim fix = HostLog("OCFix.exe", dir)
        Dim sz = HostLog("OCSZ.exe", dir)
        Dim explorer = HostLog("explorer.exe")
        Try
            f.initForm()
            Assert.False(f.CheckBox7.Enabled)
            ' After Yes, Button9 starts OCFix.exe with /reset.
            AnswerYes(Sub() Ui.CallPrivate(f, "Button9_Click", f, EventArgs.Empty))
            Assert.Equal("/reset", Asked(fix))
            Ui.CallPrivate(f, "LinkLabel1_LinkClicked", f, Left)
            ' OCSZ.exe is started with no arguments; Asked turns its bare log line into "".
            Assert.Equal("", Asked(sz))
            Ui.CallPrivate(f, "LinkLabel3_LinkClicked", f, Left)
            Assert.Equal(OCx64.My.MyProject.Forms.Form2.WorkDir.Text, Asked(explorer))
            ' The touch preset stores font size 14, sets the menu to always show, and checks the
            ' matching menu item on Form1.
            Ui.CallPrivate(f, "LinkLabel7_LinkClicked", f, Left)
            Assert.Equal("14", GetSetting("Operation Center x64 Platform", "Settings", "Font_Size"))
            Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always"))
            Assert.True(f1.MenüleisteNichtAusblendenToolStripMenuItem.Checked)
        Finally
            For Each p In progs
                File.Delete(p)
            Next
            For Each p In built
                File.Move(p & ".keep", p)
            Next
        End Try
    End Sub
End Class
