Imports System.Reflection

''' <summary>Helpers for the OCEdit tests: a started editor window, its private state, and answers to its boxes.</summary>
Friend Module OCEditUi
    ''' <summary>Closes the last editor window and starts a new one with the given command line.</summary>
    Function Editor(Optional befehl As String = "") As OCEdit.Form2
        If OCEdit.My.MyProject.Forms.m_Form2 IsNot Nothing Then
            SetField(OCEdit.My.MyProject.Forms.Form2, "changed", 0)
            OCEdit.My.MyProject.Forms.Form2 = Nothing
        End If
        Dim f = OCEdit.My.MyProject.Forms.Form2
        ' starten takes the command line before Show. The tests pass a file path, or a path with
        ' "/v" appended for view only.
        f.starten(befehl)
        f.Show()
        ' Lets Load and the first layout run before the caller inspects the window.
        Ui.Pump(50)
        Return f
    End Function

    ''' <summary>
    ''' Runs act and answers the modal boxes and file dialogs it opens, in turn: "button" or
    ''' "button|text" (the text goes into the file name or input field first; an empty button
    ''' presses the default button). Message texts land in Ui.Seen.
    ''' </summary>
    Sub Answering(act As Action, ParamArray steps() As String)
        ' One step is used per modal form, in the order the forms appear across timer ticks.
        Dim queue As New Queue(Of String)(steps)
        ' Ui's own private timer in _closer is paused while these answers are given and restarted
        ' in the Finally block.
        Dim closer = CType(GetType(Ui).GetField("_closer", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Timer)
        If closer IsNot Nothing Then closer.Stop()
        ' The 20 ms ticks run on the UI thread inside the message loop of whatever modal box act
        ' opens, so the handler can answer it while act is still blocked.
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               ' The forms are copied to a list because pressing a button closes a
                               ' form and changes OpenForms during the loop.
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' Only modal forms that come from an assembly other than
                                   ' OCEdit's are answered, and nothing is done once the steps run
                                   ' out.
                                   If queue.Count = 0 OrElse Not f.Modal OrElse f.GetType().Assembly Is GetType(OCEdit.Form2).Assembly Then Continue For
                                   ' A box type that keeps its message in a private msgbox_text
                                   ' field has that text recorded; other forms add nothing to
                                   ' Seen.
                                   Dim fi = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                                   If fi IsNot Nothing Then Ui.Seen.Add(CStr(fi.GetValue(f)))
                                   ' "Yes" splits to {"Yes"}. "|C:\a.txt" splits to {"",
                                   ' "C:\a.txt"}, which types the path and then presses the
                                   ' default button. "OK|- " types "- " and presses OK.
                                   Dim s = queue.Dequeue().Split("|"c)
                                   Dim all = f.Controls.Cast(Of Control)()
                                   If s.Length > 1 Then
                                       ' Takes the first TextBox, or the first ComboBox with an
                                       ' editable DropDown style; a DropDownList combo cannot take
                                       ' typed text.
                                       Dim box = all.FirstOrDefault(Function(c) TypeOf c Is TextBox OrElse (TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle = ComboBoxStyle.DropDown))
                                       box.Text = s(1)
                                   End If
                                   ' An empty button name uses AcceptButton, which confirms a file
                                   ' dialog after its name field is filled.
                                   If s(0) = "" Then
                                       f.AcceptButton.PerformClick()
                                   Else
                                       ' First throws when no button has exactly this text, so a
                                       ' mistyped step fails the test here.
                                       all.OfType(Of Button)().First(Function(b) b.Text = s(0)).PerformClick()
                                   End If
                               Next
                           End Sub
        t.Start()
        Try
            act()
            ' Keeps answering for 100 ms after act returns, for boxes that open just after it.
            Ui.Pump(100)
        Finally
            t.Stop()
            If closer IsNot Nothing Then closer.Start()
        End Try
        ' Every step must have been used; a step left over means an expected box never appeared.
        Assert.Empty(queue)
    End Sub

    ''' <summary>Opens a dialog of the program with open and runs inside once it is shown (dlg gives its current instance).</summary>
    Sub InDialog(dlg As Func(Of Form), inside As Action, open As Action)
        ' Makes sure inside runs only once, even if a later tick still finds the dialog visible.
        Dim done = False
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               ' The dialog is fetched through dlg on each tick because the
                               ' instance may only exist once open has created it.
                               If done OrElse Not dlg().Visible Then Exit Sub
                               done = True
                               ' The timer is stopped before inside runs, so no tick starts again
                               ' while inside works in the dialog.
                               t.Stop()
                               inside()
                           End Sub
        t.Start()
        ' open is expected to block while the dialog is modal; the ticks fire inside that wait.
        open()
        t.Stop()
        ' inside must have run and must have closed the dialog before open returned.
        Assert.True(done)
        Assert.False(dlg().Visible)
    End Sub

    ''' <summary>Writes a setting and gives back a way to restore what was there.</summary>
    Function Setting(section As String, key As String, value As String) As Action
        ' vbNullChar is the default GetSetting gives back when the key is missing, so it marks
        ' "nothing was there" for the restore.
        Dim old = GetSetting("Operation Center x64 Platform", section, key, vbNullChar)
        SaveSetting("Operation Center x64 Platform", section, key, value)
        Return Sub()
                   If old = vbNullChar Then
                       Try
                           ' Restoring a missing value deletes the key; the error raised when the
                           ' key is already gone is swallowed.
                           DeleteSetting("Operation Center x64 Platform", section, key)
                       Catch
                       End Try
                   Else
                       SaveSetting("Operation Center x64 Platform", section, key, old)
                   End If
               End Sub
    End Function

    ''' <summary>
    ''' Writes text into the shared temp folder with File.WriteAllText, which uses UTF-8 without a
    ''' byte order mark, and returns the full path.
    ''' </summary>
    Function TempFile(name As String, text As String) As String
        Dim p = Path.Combine(Ui.TempDir(), name)
        File.WriteAllText(p, text)
        Return p
    End Function
End Module

''' <summary>OCEdit: start, open, save, edit, search, text tools, view, CSV table and hand-offs.</summary>
<Collection("UI")>
Public Class OCEditTests

    <Fact>
    Public Sub Starts_empty_with_a_text_rtf_or_csv_file_or_view_only()
        ' Clears earlier boxes, because the end of the test expects Seen to be empty.
        Ui.CloseBoxes()
        Dim txt = TempFile("a.txt", "eins" & vbLf & "zwei")
        Dim f = Editor()
        ' A window started without a file has freshWindow set to 1 and the plain title.
        Assert.Equal(1, GetField(f, "freshWindow"))
        Assert.Equal("Bearbeiten", f.Text)
        Assert.Equal(1.0, f.Opacity)

        f = Editor(txt)
        Assert.Equal("eins" & vbLf & "zwei", f.RichTextBox1.Text)
        ' With a file loaded, the title is the file name, an en dash, and the mode.
        Assert.Equal("a.txt – Bearbeiten", f.Text)
        Assert.Equal(0, GetField(f, "changed"))
        Assert.Equal(0, GetField(f, "isRichtext"))

        f = Editor(TempFile("b.rtf", "{\rtf1\ansi {\b fett}\par}"))
        Assert.Equal(1, GetField(f, "isRichtext"))
        Assert.Equal("fett", f.RichTextBox1.Text.Trim())

        ' The first line ends in ';' and the second does not; cell (1,0) holds "b" from the first
        ' line.
        f = Editor(TempFile("c.csv", "a;b;" & vbCrLf & "c;d" & vbCrLf))
        Assert.True(f.DataGridView1.Visible)
        Assert.False(f.RichTextBox1.Visible)
        Assert.Equal("b", f.DataGridView1(1, 0).Value)
        ' The last field of a line without ';' is kept.
        Assert.Equal("d", f.DataGridView1(1, 1).Value)

        ' "/v" appended straight to the path opens the file read-only, titles the window
        ' "Betrachten" and leaves two tab pages.
        f = Editor(txt & "/v")
        Assert.True(f.RichTextBox1.ReadOnly)
        Assert.Equal("a.txt – Betrachten", f.Text)
        Assert.Equal(2, f.TabControl1.TabPages.Count)
        Assert.Empty(Ui.Seen)
    End Sub

    <Fact>
    Public Sub Open_loads_into_a_fresh_window()
        Dim txt = TempFile("a.txt", "Inhalt")
        Dim f = Editor()
        ' The open dialog gets the path typed in and its default button pressed.
        Answering(Sub() f.Öffnen(), "|" & txt)
        Assert.Equal("Inhalt", f.RichTextBox1.Text)
        Assert.Equal("a.txt – Bearbeiten", f.Text)
        ' Clears Seen so that the properties box is its only entry.
        Ui.CloseBoxes()
        Ui.CallPrivate(f, "EigenschaftenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' The properties handler opens its box without blocking, so 300 ms of pumping lets it be
        ' recorded.
        Ui.Pump(300)
        Assert.StartsWith("Name: a.txt" & vbCrLf & "Ordner: ", Ui.Seen.Single())
    End Sub

    <Fact>
    Public Sub Save_and_save_as_text_and_rtf()
        Dim txt = TempFile("a.txt", "alt")
        Dim f = Editor(txt)
        ' Setting the text is enough to raise "changed" to 1.
        f.RichTextBox1.Text = "Grüße aus Köln"
        Assert.Equal(1, GetField(f, "changed"))
        Ui.CallPrivate(f, "SpeichernToolStripMenuItem1_Click", f, EventArgs.Empty)
        ' TrimEnd allows for a line break added when the file is saved.
        Assert.Equal("Grüße aus Köln", File.ReadAllText(txt).TrimEnd())
        Assert.Equal(0, GetField(f, "changed"))

        Dim rtf = Path.Combine(Path.GetDirectoryName(txt), "b.rtf")
        ' Saving under a .rtf name writes RTF, switches isRichtext to 1 and retitles the window.
        Answering(Sub() f.speichernUnter(), "|" & rtf)
        Assert.StartsWith("{\rtf", File.ReadAllText(rtf))
        Assert.Equal(1, GetField(f, "isRichtext"))
        Assert.Equal("b.rtf – Bearbeiten", f.Text)

        ' Rich text saved as .txt loses its formatting after the question.
        Dim txt2 = Path.Combine(Path.GetDirectoryName(txt), "c.txt")
        ' The second step answers Yes to the question asked before rich text is saved as .txt.
        Answering(Sub() f.speichernUnter(), "|" & txt2, "Yes")
        Assert.Equal("Grüße aus Köln", File.ReadAllText(txt2).TrimEnd())
        Assert.Equal(0, GetField(f, "isRichtext"))

        ' A cancelled save as leaves the document unsaved.
        f.RichTextBox1.AppendText("x")
        ' The save dialog is cancelled, so the text appended just before keeps "changed" at 1.
        Answering(Sub() f.speichernUnter(), "Cancel")
        Assert.Equal(1, GetField(f, "changed"))
        ' What was saved opens again as it was, umlauts and ß kept.
        Assert.Equal("Grüße aus Köln", Editor(txt2).RichTextBox1.Text)

        ' A save or save as that fails (the file is locked) says so and leaves the document as it is, unsaved.
        f = Editor(txt)
        f.RichTextBox1.Text = "neu"
        ' isRichtext is forced to 1 on a .txt file, so the failing save first asks a question
        ' (answered No) and then shows the error (OK).
        SetField(f, "isRichtext", 1)
        ' The handle opened here shares only reading, so any attempt to write the file fails while
        ' it is held.
        Using File.Open(txt, FileMode.Open, FileAccess.Read, FileShare.Read)
            Answering(Sub() Ui.CallPrivate(f, "SpeichernToolStripMenuItem1_Click", f, EventArgs.Empty), "No", "OK")
            Assert.Equal("neu", f.RichTextBox1.Text)
            Assert.Equal(1, GetField(f, "changed"))
            ' With the overwrite prompt off, choosing the existing file leads straight to the
            ' error box, which OK answers.
            f.SaveFileDialog1.OverwritePrompt = False
            Answering(Sub() f.speichernUnter(), "|" & txt, "OK")
            Assert.Equal(1, GetField(f, "changed"))
        End Using
    End Sub

    <Fact>
    Public Sub Closing_a_changed_document_asks_to_save()
        Dim txt = TempFile("a.txt", "alt")
        Dim f = Editor(txt)
        f.RichTextBox1.Text = "neu"
        ' Cancel on the save question keeps the window open.
        Answering(Sub() f.Close(), "Cancel")
        Assert.True(f.Visible)
        ' No closes the window without writing, so the file still holds "alt".
        Answering(Sub() f.Close(), "No")
        Assert.False(f.Visible)
        Assert.Equal("alt", File.ReadAllText(txt))

        f = Editor(txt)
        f.RichTextBox1.Text = "neu"
        ' Yes saves "neu" before the window closes.
        Answering(Sub() f.Close(), "Yes")
        Assert.False(f.Visible)
        Assert.Equal("neu", File.ReadAllText(txt).TrimEnd())
    End Sub

    <Fact>
    Public Sub Cut_copy_paste_delete_select_all_and_without_formatting()
        Dim f = Editor(TempFile("a.txt", "eins zwei"))
        ' Offsets 0 to 4 hold "eins "; cutting them leaves "zwei", and undo brings the text back.
        f.RichTextBox1.Select(0, 5)
        Ui.CallPrivate(f, "AusschneidenToolStripMenuItem1_Click", f, EventArgs.Empty)
        Assert.Equal("zwei", f.RichTextBox1.Text)
        Ui.CallPrivate(f, "RückgängigToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal("eins zwei", f.RichTextBox1.Text)
        ' Offset 9 is the end of "eins zwei"; pasting the cut "eins " there gives "eins zweieins
        ' ".
        f.RichTextBox1.Select(9, 0)
        Ui.CallPrivate(f, "EinfügenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal("eins zweieins ", f.RichTextBox1.Text)
        ' Offsets 5 to 8 hold "zwei", which ToolStripButton1 puts on the clipboard.
        f.RichTextBox1.Select(5, 4)
        Ui.CallPrivate(f, "ToolStripButton1_Click", f, EventArgs.Empty)
        Assert.Equal("zwei", Clipboard.GetText())
        Ui.CallPrivate(f, "AllesmarkierenToolStripMenuItem_Click", f, EventArgs.Empty)
        ' Select all covers the 14 characters of "eins zweieins "; ToolStripButton3 then deletes
        ' them.
        Assert.Equal(14, f.RichTextBox1.SelectionLength)
        Ui.CallPrivate(f, "ToolStripButton3_Click", f, EventArgs.Empty)
        Assert.Equal("", f.RichTextBox1.Text)

        ' Rich text is copied as RTF, and without formatting as its text alone.
        f = Editor(TempFile("b.rtf", "{\rtf1\ansi {\b fett}\par}"))
        f.RichTextBox1.Select(0, 4)
        ' For rich text, the clipboard's plain text starts with the RTF markup itself.
        Ui.CallPrivate(f, "KopierenToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.StartsWith("{\rtf", Clipboard.GetText())
        f.RichTextBox1.Select(4, 0)
        ' Pasting at offset 4 through this item inserts "fett" as text, giving "fettfett".
        Ui.CallPrivate(f, "EinfügenToolStripMenuItem3_Click", f, EventArgs.Empty)
        Assert.StartsWith("fettfett", f.RichTextBox1.Text)
        f.RichTextBox1.Select(0, 4)
        ' This copy item puts the text alone on the clipboard, without markup.
        Ui.CallPrivate(f, "KopierenToolStripMenuItem2_Click", f, EventArgs.Empty)
        Assert.Equal("fett", Clipboard.GetText())
    End Sub

    <Fact>
    Public Sub Find_count_replace_and_go_to()
        Ui.CloseBoxes()
        ' Text offsets: "Apfel" 0, "Birne" 6, "apfel" 12, the line feed 17 and "Ende" 18.
        Dim f = Editor(TempFile("a.txt", "Apfel Birne apfel" & vbLf & "Ende"))
        ' Opening the panel focuses its field; a click into the text then leaves the focus there.
        f.Suchen()
        Ui.Pump(50)
        Assert.True(f.TextBox1.Focused)
        f.RichTextBox1.Focus()
        Ui.CallPrivate(f, "RichTextBox1_MouseDown", f.RichTextBox1, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Ui.Pump(50)
        Assert.True(f.RichTextBox1.Focused)
        f.RichTextBox1.Select(0, 0)
        f.TextBox1.Text = "apfel"
        ' The search ignores case. From offset 0 the first click selects "Apfel" at 0, and the
        ' second click selects "apfel" at 12 with length 5.
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal(0, f.RichTextBox1.SelectionStart)
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal(12, f.RichTextBox1.SelectionStart)
        Assert.Equal(5, f.RichTextBox1.SelectionLength)
        ' A match right at the caret is found.
        f.RichTextBox1.Select(12, 0)
        Ui.CallPrivate(f, "Button1_Click", f, EventArgs.Empty)
        Assert.Equal(5, f.RichTextBox1.SelectionLength)
        ' Button7 counts matches and reports them in a box; 300 ms of pumping lets the box be
        ' recorded.
        Ui.CallPrivate(f, "Button7_Click", f, EventArgs.Empty)
        Ui.Pump(300)
        Assert.Equal({"Es wurden 2 Vorkommen gefunden."}, Ui.Seen)

        ' An empty search text finds nothing.
        Ui.CloseBoxes()
        f.TextBox1.Text = ""
        Ui.CallPrivate(f, "Button7_Click", f, EventArgs.Empty)
        Ui.Pump(300)
        Assert.Equal({"Es wurden keine Vorkommen gefunden."}, Ui.Seen)

        f.ComboBox1.SelectedIndex = 0
        f.TextBox4.Text = "2"
        Ui.CallPrivate(f, "Button6_Click", f, EventArgs.Empty)
        Assert.Equal(18, f.RichTextBox1.SelectionStart)
        ' Go-to mode 1 with 3 puts the caret at offset 2, so the number counts characters from 1.
        f.ComboBox1.SelectedIndex = 1
        f.TextBox4.Text = "3"
        Ui.CallPrivate(f, "Button6_Click", f, EventArgs.Empty)
        Assert.Equal(2, f.RichTextBox1.SelectionStart)

        ' Replacing one by one offers a match right after a replaced one.
        f = Editor(TempFile("b.txt", "aaaa"))
        f.RichTextBox1.Select(0, 0)
        f.TextBox2.Text = "a"
        f.TextBox3.Text = "b"
        ' "aaaa" with a to b: Yes, Yes, No, Yes replaces matches one, two and four, and OK closes
        ' the final box.
        Answering(Sub() Ui.CallPrivate(f, "Button9_Click", f, EventArgs.Empty), "Yes", "Yes", "No", "Yes", "OK")
        Assert.Equal("bbab", f.RichTextBox1.Text)
        f.TextBox3.Text = "c"
        ' Only the "a" at offset 2 is left, so replacing it with c gives "bbcb".
        Ui.CallPrivate(f, "Button4_Click_1", f, EventArgs.Empty)
        Assert.Equal("bbcb", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub Case_and_side_bar_text_tools()
        Dim f = Editor(TempFile("a.txt", "hallo welt"))
        f.RichTextBox1.SelectAll()
        ' Uppercase, then ToolStripButton7 lowercases and ToolStripButton6 capitalises each word,
        ' all on the selection made above.
        Ui.CallPrivate(f, "InGroßbuchstabenUmwandelnToolStripMenuItem_Click", f, EventArgs.Empty)
        Assert.Equal("HALLO WELT", f.RichTextBox1.Text)
        Ui.CallPrivate(f, "ToolStripButton7_Click", f, EventArgs.Empty)
        Assert.Equal("hallo welt", f.RichTextBox1.Text)
        Ui.CallPrivate(f, "ToolStripButton6_Click", f, EventArgs.Empty)
        Assert.Equal("Hallo Welt", f.RichTextBox1.Text)

        ' Together the three tools collapse the double spaces, drop the empty line and drop the
        ' repeated "b b" line, giving "b b" and "a".
        f = Editor(TempFile("b.txt", "b  b" & vbLf & vbLf & "a" & vbLf & "b  b"))
        For Each knopf In {"ToolStripButton18_Click", "ToolStripButton17_Click", "ToolStripButton12_Click"}
            ' Before each tool the caret is reset to offset 0 with nothing selected.
            f.RichTextBox1.Select(0, 0)
            Ui.CallPrivate(f, knopf, f, EventArgs.Empty)
        Next
        Assert.Equal("b b" & vbLf & "a", f.RichTextBox1.Text)
        f.RichTextBox1.Select(0, 0)
        ' The input box takes "- " as a prefix for every line; the next tool adds "!" as a suffix.
        Answering(Sub() Ui.CallPrivate(f, "ToolStripButton9_Click", f, EventArgs.Empty), "OK|- ")
        f.RichTextBox1.Select(0, 0)
        Answering(Sub() Ui.CallPrivate(f, "ToolStripButton10_Click", f, EventArgs.Empty), "OK|!")
        Assert.Equal("- b b!" & vbLf & "- a!", f.RichTextBox1.Text)
        f.RichTextBox1.Select(0, 0)
        ' The lines are joined with the typed separator ", ".
        Answering(Sub() Ui.CallPrivate(f, "ToolStripButton16_Click", f, EventArgs.Empty), "OK|, ")
        Assert.Equal("- b b!, - a!", f.RichTextBox1.Text)
        f.RichTextBox1.Text = "x" & vbLf & "y"
        f.RichTextBox1.Select(0, 0)
        ' ToolStripButton14 joins the lines with a single space without asking.
        Ui.CallPrivate(f, "ToolStripButton14_Click", f, EventArgs.Empty)
        Assert.Equal("x y", f.RichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub Page_width_status_and_syntax_colouring_are_kept_in_the_settings()
        ' Each Setting call returns its own restore action; all of them run in the Finally block.
        Dim restore = {Setting("Settings", "Editor_Seitenbreite_begrenzen", "1"), Setting("Settings", "Editor_Statusanzeige", "1"), Setting("Settings", "Editor_Syntaxhervorhebung", "0")}
        Try
            Dim f = Editor(TempFile("a.txt", "<a> ""b"" (c)"))
            ' With the page width limited, the text box is 794 pixels wide; turning the limit off
            ' saves "0" and makes it as wide as Panel1.
            Assert.Equal(794, f.RichTextBox1.Width)
            Ui.CallPrivate(f, "SeitenbreiteBegrenzenToolStripMenuItem_Click", f, EventArgs.Empty)
            Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen"))
            Assert.Equal(f.Panel1.Width, f.RichTextBox1.Width)

            ' The status label shows the caret line while status display is on and is emptied when
            ' it is turned off.
            Assert.StartsWith("Zeile 1", f.ToolStripLabel1.Text)
            Ui.CallPrivate(f, "StatusanzeigeToolStripButton_Click", f, EventArgs.Empty)
            Assert.Equal("0", GetSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige"))
            Assert.Equal("", f.ToolStripLabel1.Text)

            Ui.CallPrivate(f, "SyntaxHervorhebungToolStripButton_Click", f, EventArgs.Empty)
            Assert.Equal("1", GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung"))
            ' In "<a> "b" (c)", offset 1 is the a inside the angle brackets and is green; offset 9
            ' is the c inside the parentheses and is Peru.
            f.RichTextBox1.Select(1, 1)
            Assert.Equal(Drawing.Color.Green.ToArgb(), f.RichTextBox1.SelectionColor.ToArgb())
            f.RichTextBox1.Select(9, 1)
            Assert.Equal(Drawing.Color.Peru.ToArgb(), f.RichTextBox1.SelectionColor.ToArgb())
            ' Colouring the text does not count as a change.
            Assert.Equal(0, GetField(f, "changed"))

            Ui.CallPrivate(f, "ToolStripButton11_Click", f, EventArgs.Empty)
            Assert.True(f.professionalBar.Visible)

            ' A new window takes the saved states.
            f = Editor()
            Assert.False(f.SeitenbreiteBegrenzenToolStripMenuItem.Checked)
            Assert.False(f.StatusanzeigeToolStripButton.Checked)
            Assert.True(f.SyntaxHervorhebungToolStripButton.Checked)
        Finally
            For Each r In restore : r() : Next
        End Try
    End Sub

    <Fact>
    Public Sub Csv_table_cell_delete_save_and_load_again()
        ' The file has two lines, "a;b;" and "x;y", with CR LF line ends.
        Dim csv = TempFile("a.csv", "a;b;" & vbCrLf & "x;y" & vbCrLf)
        Dim f = Editor(csv)
        f.DataGridView1.CurrentCell = f.DataGridView1(1, 0)
        ' Deleting the current cell (1,0) empties "b" and marks the table changed.
        Ui.CallPrivate(f, "LöschenToolStripMenuItem1_Click", f, EventArgs.Empty)
        Assert.Equal("", f.DataGridView1(1, 0).Value)
        Assert.Equal(1, GetField(f, "changed"))
        ' The text tools are off in a table.
        Ui.CallPrivate(f, "ExtrasToolStripMenuItem_DropDownOpening", f, EventArgs.Empty)
        Assert.False(f.SortierenToolStripMenuItem.Enabled)
        ' A cancelled save as keeps the old file name in dateiName and leaves the table unsaved.
        Answering(Sub() f.saveCSVas(), "Cancel")
        Assert.Equal(csv, GetField(f, "dateiName"))
        Assert.Equal(1, GetField(f, "changed"))
        Ui.CallPrivate(f, "SpeichernToolStripMenuItem1_Click", f, EventArgs.Empty)
        Assert.Equal(0, GetField(f, "changed"))
        ' The saved table ends every row with ';', including the row that had none on disk; CRs
        ' are removed so only the line breaks are compared.
        Assert.Equal("a;;" & vbLf & "x;y;", File.ReadAllText(csv).Replace(vbCr, "").TrimEnd())

        f = Editor(csv)
        Assert.Equal("a", f.DataGridView1(0, 0).Value)
        Assert.Equal("y", f.DataGridView1(1, 1).Value)

        ' A save or save as that fails (the file is locked) says so and leaves the table unsaved.
        Ui.CallPrivate(f, "LöschenToolStripMenuItem1_Click", f, EventArgs.Empty)
        ' FileShare.None keeps every other opener out, so both saves below fail and show one box
        ' each.
        Using File.Open(csv, FileMode.Open, FileAccess.Read, FileShare.None)
            Answering(Sub() Ui.CallPrivate(f, "SpeichernToolStripMenuItem1_Click", f, EventArgs.Empty), "OK")
            Assert.Equal(1, GetField(f, "changed"))
            f.SaveFileDialog1.OverwritePrompt = False
            Answering(Sub() f.saveCSVas(), "|" & csv, "OK")
            Assert.Equal(1, GetField(f, "changed"))
        End Using
    End Sub

    <Fact>
    Public Sub Print_hands_the_file_to_OCx64Ext()
        ' Printing is checked for the User folder under My Documents, which is removed first so
        ' that the printing code has to create it.
        Dim user = Path.Combine(FileIO.SpecialDirectories.MyDocuments, "Operation Center x64 Platform", "User")
        ' On a fresh home the folder is missing (only OCx64 makes it): printing makes it.
        If Directory.Exists(user) Then Directory.Delete(user, True)
        ' md5_param starts at "0" so that its change to "3" shows the hand-off was made.
        Dim restore = Setting("Temporary", "md5_param", "0")
        Try
            Dim f = Editor(TempFile("a.txt", "Grüße drucken"))
            Ui.CallPrivate(f, "DruckenToolStripMenuItem1_Click", f, EventArgs.Empty)
            ' The text to print lands in ~print.txt in that folder, with the umlauts and ß kept.
            Assert.Equal("Grüße drucken", File.ReadAllText(Path.Combine(user, "~print.txt")).TrimEnd())
            Assert.Equal("3", GetSetting("Operation Center x64 Platform", "Temporary", "md5_param"))
        Finally
            restore()
        End Try
    End Sub

    <Fact>
    Public Sub Insert_picture_asks_OCx64Ext_for_its_orientation()
        ' A 2 by 1 bitmap, so the inserted picture's width can be checked afterwards.
        Dim png = Path.Combine(Ui.TempDir(), "bild.png")
        Using b As New Drawing.Bitmap(2, 1)
            b.Save(png, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim restore = {Setting("Temporary", "Check_Orientation_of", ""), Setting("Temporary", "Check_Orientation_res", "1")}
        Try
            ' Stands in for OCx64Ext.exe /chkorientation: answers once it is asked about the file.
            Dim helper As New Threading.Thread(Sub()
                                                   Do Until GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of") = png
                                                       Threading.Thread.Sleep(20)
                                                   Loop
                                                   SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", "6")
                                               End Sub)
            ' A background thread cannot keep the test process alive if the editor never asks.
            helper.IsBackground = True
            helper.Start()
            Dim f = Editor()
            Dim watch = Diagnostics.Stopwatch.StartNew()
            Answering(Sub() Ui.CallPrivate(f, "BildToolStripMenuItem_Click", f, EventArgs.Empty), "|" & png)
            ' The editor must take up the written answer within 4 seconds.
            Assert.True(watch.ElapsedMilliseconds < 4000)
            ' Join(0) is true only if the thread has already ended, which proves the editor did
            ' ask about this file.
            Assert.True(helper.Join(0))
            Assert.Equal(2, OCEdit.My.MyProject.Forms.Form3.TempField.Image.Width)
            Assert.Equal(1, GetField(f, "isRichtext"))
        Finally
            For Each r In restore : r() : Next
        End Try
    End Sub

    <Fact>
    Public Sub Quit_all_closes_and_theme_and_font_size_follow_the_settings()
        Dim f = Editor()
        ' The theme, a colour component and the font size are written before loadDesign and the
        ' timer read them.
        Dim restore = {Setting("Settings", "Design", "Weiß"), Setting("Settings", "gui_colorR3", "200"), Setting("Settings", "Font_Size", "10")}
        Try
            f.loadDesign()
            ' The "Weiß" theme gives black label text; gui_colorR3 sets the red part of Nav's back
            ' colour to 200.
            Assert.Equal(Drawing.Color.Black.ToArgb(), f.ToolStripLabel1.ForeColor.ToArgb())
            Assert.Equal(200, f.Nav.BackColor.R)
            ' Timer5 applies Font_Size 10 to the toolbar button, while the status label stays at
            ' 9.
            Ui.CallPrivate(f, "Timer5_Tick", f, EventArgs.Empty)
            Assert.Equal(10, f.ToolStripButton11.Font.Size)
            Assert.Equal(9, f.ToolStripLabel1.Font.Size)
        Finally
            For Each r In restore : r() : Next
        End Try
        Dim quit = Setting("Temporary", "Quit_all", "1")
        Try
            ' With Quit_all at "1", one Timer4 tick closes the window; the flag is restored at
            ' once so that it does not close windows in other tests.
            Ui.CallPrivate(f, "Timer4_Tick", f, EventArgs.Empty)
        Finally
            quit()
        End Try
        Assert.False(f.Visible)
    End Sub
End Class
