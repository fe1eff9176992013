Imports System.IO.Compression
Imports System.Xml.Linq

''' <summary>
''' The suite's small programs (OCCmpr, OCPreviewExt, OCFix, OCSZ), started as their callers start
''' them, and the stand-ins for the Windows programs that OCx64 starts.
''' </summary>
<Collection("UI")>
Public Class OtherProgramsTests
    Implements IDisposable

    ''' <summary>
    ''' The application name under which GetSetting and SaveSetting store the suite's settings, the
    ''' same name Ui.SetReg uses.
    ''' </summary>
    Private Const App = "Operation Center x64 Platform"
    Private ReadOnly d As String = Ui.TempDir()
    ''' <summary>
    ''' The folder of the OCCmpr assembly, where the tests also expect OCCmpr.exe, OCFix.exe and
    ''' OCx64.exe.
    ''' </summary>
    Private ReadOnly bin As String = Path.GetDirectoryName(GetType(OCCmpr.Module1).Assembly.Location)
    ''' <summary>
    ''' Keys in "Section\Key" form mapped to their value before the test, or Nothing if unset;
    ''' Dispose restores them.
    ''' </summary>
    Private ReadOnly kept As New Dictionary(Of String, String)

    Public Sub New()
        Ui.CloseBoxes()
        ' Started with "\" in the path, Mono finds the programs' assemblies only through MONO_PATH.
        Environment.SetEnvironmentVariable("MONO_PATH", bin)
        ' GetSetting returns the default, Nothing, for a key that does not exist, which Dispose
        ' later reads as "was unset".
        For Each k In {"Temporary\ZIP_Source", "Temporary\ZIP_Destination", "Settings\ZIP_Pfad", "Temporary\xmldoc_preview"}
            kept(k) = GetSetting(App, k.Split("\"c)(0), k.Split("\"c)(1), Nothing)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each k In kept
            Dim s = k.Key.Split("\"c)
            If k.Value IsNot Nothing Then
                SaveSetting(App, s(0), s(1), k.Value)
            ElseIf GetSetting(App, s(0), s(1), Nothing) IsNot Nothing Then
                DeleteSetting(App, s(0), s(1))
            End If
        Next
        Environment.SetEnvironmentVariable("OC_STUB_LOG", Nothing)
    End Sub

    ''' <summary>Waits until the check holds, for at most ms.</summary>
    Private Shared Function Until(check As Func(Of Boolean), ms As Integer) As Boolean
        ' The check runs before the deadline test, so a check that already holds returns True at
        ' once. Otherwise messages are pumped for 100 ms per round; for example, 20000 ms allows
        ' about 200 checks before False.
        Dim till = Now.AddMilliseconds(ms)
        Do Until check()
            If Now > till Then Return False
            Ui.Pump(100)
        Loop
        Return True
    End Function

    ''' <summary>A ZIP file (.docx, .odt ...) made of the given entries and their texts.</summary>
    Private Function Packed(name As String, ParamArray entries() As String) As String
        Dim src = Ui.TempDir()
        ' Entries come in pairs of relative name and text. The folder is created first so that
        ' nested names such as "sub/b.txt" can be written.
        For i = 0 To entries.Length - 1 Step 2
            Directory.CreateDirectory(Path.GetDirectoryName(Path.Combine(src, entries(i))))
            File.WriteAllText(Path.Combine(src, entries(i)), entries(i + 1))
        Next
        Dim p = Path.Combine(d, name)
        ZipFile.CreateFromDirectory(src, p)
        Return p
    End Function

    <Fact>
    Public Sub Unzip_as_OCx64_and_JALMETEC_hand_it_keeps_files_already_there()
        Dim zip = Packed("a.zip", "a.txt", "neu", "sub/b.txt", "b")
        Dim ziel = Path.Combine(d, "ziel")
        Directory.CreateDirectory(ziel)
        File.WriteAllText(Path.Combine(ziel, "a.txt"), "alt")
        ' Source and destination are passed to OCCmpr through the registry; Shell returns without
        ' waiting, so the result is polled for up to 20 seconds.
        SaveSetting(App, "Temporary", "ZIP_Source", d & "\" & "a.zip")
        SaveSetting(App, "Temporary", "ZIP_Destination", ziel & "\")
        Shell(bin & "\OCCmpr.exe /unzip", AppWinStyle.NormalFocus)
        Assert.True(Until(Function() File.Exists(Path.Combine(ziel, "sub", "b.txt")), 20000))
        Assert.Equal("b", File.ReadAllText(Path.Combine(ziel, "sub", "b.txt")))
        ' a.txt keeps "alt", so unpacking leaves a file that already exists in place.
        Assert.Equal("alt", File.ReadAllText(Path.Combine(ziel, "a.txt")))
    End Sub

    <Fact>
    Public Sub Zip_as_OCx64_and_LorriBex_hand_it_replaces_the_archive_named_in_ZIP_Pfad()
        Dim korb = FileIO.SpecialDirectories.MyDocuments & "/Operation Center x64 Platform/User/ZIP/"
        ' The folder is emptied first so that files left by an earlier run cannot land in the
        ' archive.
        If Directory.Exists(korb) Then Directory.Delete(korb, True)
        Directory.CreateDirectory(korb & "Ordner")
        File.WriteAllText(korb & "a.jpg", "A")
        File.WriteAllText(korb & "Ordner/b.txt", "B")
        Dim archiv = Path.Combine(d, "korb.zip")
        ' The target starts as text that is not a ZIP file, so extraction below can succeed only
        ' after OCCmpr has replaced it.
        File.WriteAllText(archiv, "kein ZIP")
        SaveSetting(App, "Settings", "ZIP_Pfad", archiv)
        Shell(bin & "\OCCmpr.exe /zip", AppWinStyle.NormalFocus)
        Dim aus = Path.Combine(d, "aus")
        Assert.True(Until(Function()
                              Try
                                  ZipFile.ExtractToDirectory(archiv, aus)
                                  Return True
                              Catch
                                  Return False
                              End Try
                          End Function, 20000))
        Assert.Equal("A", File.ReadAllText(Path.Combine(aus, "a.jpg")))
        Assert.Equal("B", File.ReadAllText(Path.Combine(aus, "Ordner", "b.txt")))
    End Sub

    <Fact>
    Public Sub Preview_of_docx_and_odt_in_OCx64_shows_their_text()
        ' The cases are a tab element, a run with preserved trailing space, a heading and
        ' paragraphs, and text:s with c="3", which the expected text renders as three spaces. A
        ' .docx file that is not a ZIP file must give an empty preview.
        Dim docx = Packed("t.docx", "word/document.xml",
            "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body>" &
            "<w:p><w:pPr><w:tabs><w:tab w:val=""left"" w:pos=""720""/></w:tabs></w:pPr><w:r><w:t>Hallo</w:t></w:r><w:r><w:tab/><w:t xml:space=""preserve"">Welt </w:t></w:r></w:p>" &
            "<w:p><w:r><w:t>Zeile 2</w:t></w:r></w:p></w:body></w:document>")
        Dim odt = Packed("t.odt", "content.xml",
            "<office:document-content xmlns:office=""urn:oasis:names:tc:opendocument:xmlns:office:1.0"" xmlns:text=""urn:oasis:names:tc:opendocument:xmlns:text:1.0"">" &
            "<office:body><office:text><text:h>Titel</text:h><text:p>a<text:s text:c=""3""/>b <text:span>fett</text:span></text:p></office:text></office:body></office:document-content>")
        File.WriteAllText(Path.Combine(d, "kaputt.docx"), "kein ZIP")
        Dim f1 = OCx64.My.MyProject.Forms.Form1, f2 = OCx64.My.MyProject.Forms.Form2
        f2.initRes()
        f2.lang.Text = "0"
        f2.Location.Text = d & "\" : f2.Location_b.Text = d & "\"
        Dim bf = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        GetType(OCx64.Form1).GetField("secPath0", bf).SetValue(f1, d & "\")
        GetType(OCx64.Form1).GetField("secPath1", bf).SetValue(f1, d & "\")
        ' Reading Handle creates each ListView's window handle; the string itself is thrown away.
        f1.ListView1.Handle.ToString() : f1.ListView2.Handle.ToString()
        ' Fenster selects which pane EinlesenLokal fills, so pane 2 and then pane 1 are read in
        ' from d.
        f2.Fenster.Text = "2" : f1.EinlesenLokal()
        f2.Fenster.Text = "1" : f1.EinlesenLokal()
        ' Selects only the named item and empties the text box first, so each result comes from
        ' this one Quickview call.
        Dim zeige = Function(name As String)
                        For Each it As ListViewItem In f1.ListView1.Items
                            it.Selected = it.Text = name
                        Next
                        f1.RichTextBox1.Text = ""
                        f1.Quickview(Path.Combine(d, name), 0)
                        Return f1.RichTextBox1.Text
                    End Function
        Dim texte = {zeige("t.docx"), zeige("t.odt"), zeige("kaputt.docx")}
        ' vbCr is removed so that line breaks compare equal whether the box stores CRLF or LF.
        Assert.Equal("Hallo" & vbTab & "Welt " & vbLf & "Zeile 2", texte(0).Replace(vbCr, ""))
        Assert.Equal("Titel" & vbLf & "a   b fett", texte(1).Replace(vbCr, ""))
        Assert.Equal("", texte(2))
    End Sub

    ''' <summary>Mono keeps the registry of a home folder in XML files, one a key.</summary>
    Private Shared Function RegFile(home As String, section As String) As String
        Return Path.Combine(home, ".mono/registry/CurrentUser/software/vb and vba program settings/operation center x64 platform", section.ToLower(), "values.xml")
    End Function

    Private Shared Sub Seed(home As String, section As String, ParamArray pairs() As String)
        ' Seed writes every pair as a string value and replaces any values.xml the section already
        ' had.
        Directory.CreateDirectory(Path.GetDirectoryName(RegFile(home, section)))
        Dim x As New XElement("values")
        For i = 0 To pairs.Length - 1 Step 2
            x.Add(New XElement("value", New XAttribute("name", pairs(i)), New XAttribute("type", "string"), pairs(i + 1)))
        Next
        x.Save(RegFile(home, section))
    End Sub

    Private Shared Function Values(home As String, section As String) As Dictionary(Of String, String)
        ' A missing file reads as no keys, so a section that the reset removed entirely compares
        ' as empty.
        If Not File.Exists(RegFile(home, section)) Then Return New Dictionary(Of String, String)
        Return XElement.Load(RegFile(home, section)).Elements("value").ToDictionary(Function(v) v.Attribute("name").Value, Function(v) v.Value)
    End Function

    ''' <summary>
    ''' Runs OCFix.exe as Form25 does, from a folder of its own whose OCx64.exe only notes that it
    ''' was started, with a home folder of its own: the reset works on that registry alone.
    ''' </summary>
    Private Function Fix(arg As String, home As String) As Boolean
        ' Returns True only if OCFix ended within 40 seconds and the script named OCx64.exe then
        ' wrote its started file within 5 seconds.
        Dim ordner = Ui.TempDir()
        File.Copy(Path.Combine(bin, "OCFix.exe"), Path.Combine(ordner, "OCFix.exe"))
        File.WriteAllText(Path.Combine(ordner, "OCx64.exe"), "#!/bin/sh" & vbLf & "echo started > '" & ordner & "/started'" & vbLf)
        Process.Start("chmod", "+x """ & Path.Combine(ordner, "OCx64.exe") & """").WaitForExit()
        Dim psi As New ProcessStartInfo("mono", """" & ordner & "\OCFix.exe"" " & arg) With {.UseShellExecute = False}
        ' HOME points at the test's own folder, so the reset reads and writes that folder's
        ' registry files and not the user's.
        psi.EnvironmentVariables("HOME") = home
        Using p = Process.Start(psi)
            Assert.True(p.WaitForExit(40000))
        End Using
        Return Until(Function() File.Exists(Path.Combine(ordner, "started")), 5000)
    End Function

    <Fact>
    Public Sub Resetall_clears_settings_and_licence_then_starts_OCx64_again()
        Dim home = Ui.TempDir()
        ' After /resetall, Settings must keep only Block_v9.0, Day and Performance_Index, with its
        ' value unchanged. Boot's $$$ gets the fixed value asserted below, fingerprint is removed,
        ' Version stays, and Temporary has no Quit_all.
        Seed(home, "Settings", "Font_Size", "12", "Layout", "3", "Day", "30", "Performance_Index", "5", "Block_v9.0", "1")
        Seed(home, "Boot", "$$$", "(a licence code)", "fingerprint", "1819009123", "Version", "9.0")
        Assert.True(Fix("/resetall", home))
        Dim s = Values(home, "Settings"), b = Values(home, "Boot")
        ' An ordinal sort gives a fixed order no matter the culture: Block_v9.0, Day,
        ' Performance_Index.
        Assert.Equal({"Block_v9.0", "Day", "Performance_Index"}, s.Keys.OrderBy(Function(k) k, StringComparer.Ordinal))
        Assert.Equal("5", s("Performance_Index"))
        Assert.Equal("6400000008020400000000000103a_00000000ccccc813000000000007800", b("$$$"))
        Assert.False(b.ContainsKey("fingerprint"))
        Assert.Equal("9.0", b("Version"))
        Assert.False(Values(home, "Temporary").ContainsKey("Quit_all"))
    End Sub

    <Fact>
    Public Sub Reset_clears_the_settings_and_leaves_the_licence()
        Dim home = Ui.TempDir()
        ' /reset keeps only Day in Settings and leaves both Boot values as seeded.
        Seed(home, "Settings", "Font_Size", "12", "Day", "30")
        Seed(home, "Boot", "$$$", "(a licence code)", "fingerprint", "1819009123")
        Assert.True(Fix("/reset", home))
        Assert.Equal({"Day"}, Values(home, "Settings").Keys)
        Assert.Equal("(a licence code)", Values(home, "Boot")("$$$"))
        Assert.Equal("1819009123", Values(home, "Boot")("fingerprint"))
    End Sub

    <Fact>
    Public Sub Autostart_on_writes_the_Run_value_and_off_removes_it()
        Dim run = "Software\Microsoft\Windows\CurrentVersion\Run"
        ' Writes to the Run key of the current user's own registry; the False call at the end
        ' removes the value again.
        OCSZ.Module1.autostart(True)
        Using k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(run)
            Assert.Equal("""" & Path.Combine(bin, "OCx64.exe") & """", k.GetValue(App))
        End Using
        OCSZ.Module1.autostart(False)
        Using k = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(run)
            Assert.Null(k.GetValue(App))
        End Using
    End Sub

    <Fact>
    Public Sub Opening_a_web_address_a_file_and_a_folder_from_OCx64_reaches_the_stand_in()
        Dim stubs = bin
        ' Climbs parent folders from bin until one contains a stubs folder.
        Do Until Directory.Exists(Path.Combine(stubs, "stubs"))
            stubs = Path.GetDirectoryName(stubs)
        Loop
        stubs = Path.Combine(stubs, "stubs")
        ' The stubs folder is put first on PATH only once; the Before step of OnePartAtATime
        ' restores PATH for the next test.
        If Not Environment.GetEnvironmentVariable("PATH").Split(":"c).Contains(stubs) Then
            Environment.SetEnvironmentVariable("PATH", stubs & ":" & Environment.GetEnvironmentVariable("PATH"))
        End If
        Dim log = Path.Combine(d, "stubs.log")
        Environment.SetEnvironmentVariable("OC_STUB_LOG", log)
        File.WriteAllText(Path.Combine(d, "brief.txt"), "x")
        Dim f1 = OCx64.My.MyProject.Forms.Form1, f2 = OCx64.My.MyProject.Forms.Form2
        f2.initRes()
        f2.Fenster.Text = "1" : f2.Location.Text = d & "\"
        f1.ToolStripTextBox1.Text = "https://www.example.org/seite"
        ' Opens a web address, then a file, then the work folder through Form25's link, so three
        ' log lines are expected.
        Ui.CallPrivate(f1, "Button1_Click", f1, EventArgs.Empty)
        f1.ToolStripTextBox1.Text = d & "/brief.txt"
        Ui.CallPrivate(f1, "Button1_Click", f1, EventArgs.Empty)
        Ui.CallPrivate(OCx64.My.MyProject.Forms.Form25, "LinkLabel3_LinkClicked", f1, New LinkLabelLinkClickedEventArgs(Nothing, MouseButtons.Left))
        Assert.True(Until(Function() File.Exists(log) AndAlso File.ReadAllLines(log).Length = 3, 10000))
        ' The file path is expected with backslashes, as it is handed on.
        Dim erwartet = {"explorer.exe https://www.example.org/seite", "explorer.exe " & (d & "/brief.txt").Replace("/", "\"), "explorer.exe " & f2.WorkDir.Text}
        ' Both lists are sorted because the three processes may write their lines in any order.
        Assert.Equal(erwartet.OrderBy(Function(l) l), File.ReadAllLines(log).OrderBy(Function(l) l))
        Assert.Empty(Ui.Seen)
    End Sub
End Class
