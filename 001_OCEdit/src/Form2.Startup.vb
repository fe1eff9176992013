Imports System.Text.RegularExpressions

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The command line is read unquoted: empty for a new document, a path to edit it, or a path
    ''' with "/v" glued on to view it only.
    ''' </summary>
    Private Sub Form2_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Runs once: a window that was already started with its own command line keeps it.
        If ComboBox1.Items.Count = 0 Then starten(Command())
    End Sub

    ''' <summary>
    ''' Runs the start-up in a fixed order: language, design and captions first, then the saved view
    ''' settings, then the command line and the file, and only after that the status line, layout
    ''' and timers. Opacity goes to 1 last, so the window appears once it is filled. Form2_Load
    ''' calls this only while ComboBox1 is empty, and the items added here make that check fail on
    ''' any later load.
    ''' </summary>
    Sub starten(befehl As String)
        On Error Resume Next
        ' GetSetting reads the program's stored settings. Only the value "EN" switches to English;
        ' any other value, or none, leaves Form3.lang.Text as it is.
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then Form3.lang.Text = "1"
        ' Without English, the menus and buttons keep the captions they already have.
        If Form3.lang.Text = "1" Then englischeTexte()
        loadDesign()
        KeyPreview = True
        ' Index 0 is the line unit and index 1 is "Position". Button6 checks only for the text
        ' "Position", so the line unit works in either language.
        If Form3.lang.Text = "1" Then ComboBox1.Items.Add("Line") Else ComboBox1.Items.Add("Zeile")
        ComboBox1.Items.Add("Position")
        ComboBox1.SelectedIndex = 0
        ' Each setting has its own default when it is absent: page width limit on (1), status
        ' display on (1), syntax highlighting off (0).
        SeitenbreiteBegrenzenToolStripMenuItem.Checked = (GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1) = 1)
        StatusanzeigeToolStripButton.Checked = (GetSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 1) = 1)
        SyntaxHervorhebungToolStripButton.Checked = (GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0) = 1)
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then MenuStrip1.Visible = True
        ' Records the window size before any file is loaded or the layout changes.
        standardWidth = Me.Width
        standardHeight = Me.Height

        ' Quotes are removed and the ends trimmed. For example, "notes.txt" /v becomes notes.txt
        ' /v, then the /v branch cuts the last two characters and trims again, which leaves
        ' notes.txt.
        Dim datei As String = Trim(Replace(befehl, """", ""))
        ' LCase makes "/V" work as well as "/v".
        If LCase(Strings.Right(datei, 2)) = "/v" Then
            isViewOnly = 1
            datei = Trim(Strings.Left(datei, Len(datei) - 2))
            ' The editor refuses typing, so nothing in view mode can change the text through the
            ' keyboard.
            RichTextBox1.ReadOnly = True
            ' GeheZu then finds the go-to page at index 1.
            TabControl1.TabPages.Remove(TabPage2)
        ElseIf Form3.lang.Text = "1" Then
            Me.Text = "Edit"
        Else
            Me.Text = "Bearbeiten"
        End If
        ' In view mode only the English title is set here.
        If isViewOnly = 1 And Form3.lang.Text = "1" Then Me.Text = "View"
        ' With no file, the window starts as an empty plain-text document.
        If datei = "" Then convertToText() Else loadAtStart(datei)
        If SyntaxHervorhebungToolStripButton.Checked = True Then syntaxHervorhebung()
        ' Loading and highlighting change the text and raise TextChanged, which sets changed = 1.
        ' Resetting it here, after both, makes a freshly opened document count as unchanged.
        changed = 0
        ' An empty window loads the file that Open chooses itself.
        If datei = "" Then freshWindow = 1
        updateStatus()
        Resizing()
        Timer3.Enabled = True
        Timer5.Enabled = True
        Me.Opacity = 1
    End Sub

    ''' <summary>
    ''' Overwrites the captions with English texts. An ampersand marks the next letter as the access
    ''' key, and "&amp;&amp;" shows a single ampersand, as in "Date &amp;&amp; Time...".
    ''' </summary>
    Sub englischeTexte()
        On Error Resume Next
        DateiToolStripMenuItem.Text = "&File"
        NeuToolStripMenuItem1.Text = "&New"
        ÖffnenToolStripMenuItem1.Text = "&Open..."
        SpeichernToolStripMenuItem1.Text = "&Save"
        SpeichernunterToolStripMenuItem.Text = "Save &as..."
        DruckenToolStripMenuItem1.Text = "&Print..."
        EigenschaftenToolStripMenuItem.Text = "P&roperties"
        SchließenToolStripMenuItem.Text = "&Close"
        BearbeitenToolStripMenuItem.Text = "&Edit"
        RückgängigToolStripMenuItem1.Text = "&Undo"
        AusschneidenToolStripMenuItem1.Text = "Cu&t"
        KopierenToolStripMenuItem1.Text = "&Copy"
        EinfügenToolStripMenuItem2.Text = "&Paste"
        LöschenToolStripMenuItem1.Text = "&Delete"
        OhneFormatierungToolStripMenuItem.Text = "&Without Formatting"
        KopierenToolStripMenuItem2.Text = "&Copy"
        EinfügenToolStripMenuItem3.Text = "&Paste"
        AllesmarkierenToolStripMenuItem.Text = "Select &All"
        AuswahlvorÄnderungenSchützenToolStripMenuItem.Text = "&Protect Selection from Changes"
        SuchenToolStripMenuItem1.Text = "&Search"
        SuchenToolStripMenuItem2.Text = "&Find..."
        ErsetzenToolStripMenuItem1.Text = "&Replace..."
        GeheZuToolStripMenuItem1.Text = "&Go To..."
        ExtrasToolStripMenuItem.Text = "E&xtras"
        AnomalienKorrigierenToolStripMenuItem.Text = "Correct &Anomalies..."
        HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Text = "Correct &Frequent Spelling Mistakes..."
        SortierenToolStripMenuItem.Text = "&Sort..."
        ASCIICodeTabelleToolStripMenuItem.Text = "&ASCII Code Table"
        ErweiterteZwischenablageToolStripMenuItem.Text = "Extended &Clipboard"
        TextbausteineToolStripMenuItem.Text = "&Text Modules"
        EinfügenToolStripMenuItem1.Text = "&Insert"
        AufzählungszeichenToolStripMenuItem.Text = "&Bullets"
        DatumUhrzeitToolStripMenuItem.Text = "&Date && Time..."
        BildToolStripMenuItem.Text = "&Picture..."
        ZeichenToolStripMenuItem.Text = "&Special Character..."
        FormatToolStripMenuItem.Text = "F&ormat"
        SchriftartToolStripMenuItem.Text = "&Font..."
        AbsatzToolStripMenuItem.Text = "&Paragraph..."
        AusrichtungToolStripMenuItem.Text = "&Alignment"
        LinksbündigToolStripMenuItem.Text = "&Left"
        RechtsbündigToolStripMenuItem.Text = "&Right"
        ZentriertToolStripMenuItem.Text = "&Centered"
        GroßUndKleinschreibungToolStripMenuItem.Text = "C&ase"
        InKleinbuchstabenUmwandelnToolStripMenuItem.Text = "Convert to &lowercase"
        InGroßbuchstabenUmwandelnToolStripMenuItem.Text = "Convert to &UPPERCASE"
        DenErstenBuchstabenGroßschreibenToolStripMenuItem.Text = "Capitalize &First Letters"
        OperationCenterHilfeToolStripMenuItem.Text = "Operation Center &Help"
        RückgängigToolStripMenuItem.Text = "&Undo"
        AusschneidenToolStripMenuItem.Text = "Cu&t"
        KopierenToolStripMenuItem.Text = "&Copy"
        EinfügenToolStripMenuItem.Text = "&Paste"
        LöschenToolStripMenuItem.Text = "&Delete"
        SuchenToolStripMenuItem.Text = "&Find..."
        ToolStripButton4.ToolTipText = "Save"
        ToolStripButton1.ToolTipText = "Copy"
        ToolStripButton20.ToolTipText = "Paste"
        ToolStripButton3.ToolTipText = "Delete"
        ToolStripButton2.ToolTipText = "Search"
        SeitenbreiteBegrenzenToolStripMenuItem.Text = "&Limit Page Width"
        StatusanzeigeToolStripButton.Text = "S&tatus Display"
        SyntaxHervorhebungToolStripButton.Text = "Syntax &Highlighting"
        ToolStripButton11.Text = "&Professional Editing"
        TabPage1.Text = "Search"
        TabPage2.Text = "Replace"
        TabPage3.Text = "Go To"
        Label1.Text = "Search for:"
        Label2.Text = "Search for:"
        Label3.Text = "Replace with:"
        Label4.Text = "Value:"
        Label5.Text = "Unit:"
        CheckBox1.Text = "&Match case"
        CheckBox2.Text = "&Match case"
        Button2.Text = "Cancel"
        Button4.Text = "Replace &All"
        Button5.Text = "Cancel"
        Button7.Text = "&Count All Appearances"
        Button8.Text = "Cancel"
        Button9.Text = "&Replace"
        ' The side bar captions keep three leading spaces. Their click handlers trim them off
        ' again when a caption is used as a dialog title.
        ToolStripButton13.Text = "   Select All"
        ToolStripLabel2.Text = "   Case:"
        ToolStripButton7.Text = "   Convert to lowercase"
        ToolStripButton8.Text = "   Convert to UPPERCASE"
        ToolStripButton6.Text = "   Capitalize First Letters"
        ToolStripButton18.Text = "   Remove Multiple Spaces"
        ToolStripButton17.Text = "   Remove Blank Lines"
        ToolStripButton14.Text = "   Remove Line Breaks"
        ToolStripButton16.Text = "   Replace Line Breaks with Text..."
        ToolStripButton9.Text = "   Insert Text at the Start of each Line..."
        ToolStripButton10.Text = "   Insert Text at the End of each Line..."
        ToolStripButton12.Text = "   Remove Duplicates..."
        ToolStripButton5.Text = "   Sort..."
    End Sub

    ''' <summary>
    ''' With the page width limited, the editor is a centred page 21 cm wide (37.8 pixels per cm);
    ''' otherwise it fills Panel1.
    ''' </summary>
    Sub Resizing()
        On Error Resume Next
        ' 794 pixels is the page width. For example, a Panel1 1000 pixels wide gives Left = (1000
        ' - 794) / 2 = 103 and Width = 794. A panel of 794 pixels or less lets the editor fill it
        ' from 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1) = 1 And Panel1.Width > 794 Then
            RichTextBox1.Left = (Panel1.Width - 794) / 2
            RichTextBox1.Width = 794
        Else
            RichTextBox1.Left = 0
            RichTextBox1.Width = Panel1.Width
        End If
        ' The height always follows Panel1, whatever width branch was taken.
        RichTextBox1.Top = 0
        RichTextBox1.Height = Panel1.Height
    End Sub

    ''' <summary>
    ''' Mono's RTF import adds an empty line for the closing \par of the plain text copied from
    ''' editField: it is cut off again.
    ''' </summary>
    Sub cutRtfEnd()
        On Error Resume Next
        ' Form3.editField holds the plain text the editor was filled from, so any characters
        ' beyond its length are the extra ones. If the editor has 11 characters and editField has
        ' 10, everything from index 10 onward is selected and deleted.
        If Len(RichTextBox1.Text) > Len(Form3.editField.Text) Then
            RichTextBox1.Select(Len(Form3.editField.Text), Len(RichTextBox1.Text))
            RichTextBox1.SelectedText = ""
        End If
    End Sub

    ''' <summary>
    ''' Every size change of the window lays out the editor again.
    ''' </summary>
    Private Sub Form2_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        On Error Resume Next
        Resizing()
    End Sub

    ''' <summary>
    ''' Only the mode flags and the visible control change. The text and its formatting stay as they
    ''' are.
    ''' </summary>
    Sub convertToRichtext()
        On Error Resume Next
        isRichtext = 1
        isCSV = 0
        DataGridView1.Visible = False
        RichTextBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Drops all formatting: the editor keeps only its plain text.
    ''' </summary>
    Sub convertToText()
        On Error Resume Next
        ' The text is kept in a local, the box is cleared, and the selection font and colour are
        ' reset to the control's own. The text is then put back, so it takes that plain style.
        ' Only the RTF mode needs this.
        If isRichtext = 1 Then
            Dim text As String = RichTextBox1.Text
            RichTextBox1.Clear()
            RichTextBox1.SelectionFont = RichTextBox1.Font
            RichTextBox1.SelectionColor = RichTextBox1.ForeColor
            RichTextBox1.Text = text
        End If
        isRichtext = 0
        isCSV = 0
        DataGridView1.Visible = False
        RichTextBox1.Visible = True
    End Sub

    ''' <summary>
    ''' Table mode: the grid replaces the editor, and the text-only commands are switched off.
    ''' </summary>
    Sub convertToCSV()
        ' The mode flags are set together, so isCSV and isRichtext are never both 1 after this
        ' call.
        On Error Resume Next
        isCSV = 1
        isRichtext = 0
        RichTextBox1.Visible = False
        DataGridView1.Visible = True
        EinfügenToolStripMenuItem1.Enabled = False
        FormatToolStripMenuItem.Enabled = False
        ToolStripButton2.Enabled = False
        SyntaxHervorhebungToolStripButton.Enabled = False
        ToolStripButton11.Enabled = False
        professionalBar.Visible = False
    End Sub

    ''' <summary>
    ''' One-shot after Alt, Esc, a click or an opened panel: lays the window out again, shows the
    ''' menu bar while Alt is held, and gives the focus back to the editor while no panel is open.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Disabling the timer first makes each start fire only one tick.
        On Error Resume Next
        Timer1.Enabled = False
        Resizing()
        ' ModifierKeys is read at tick time, so the menu bar appears only if Alt is still held
        ' when the timer fires.
        If (Control.ModifierKeys And Keys.Alt) = Keys.Alt Then MenuStrip1.Visible = True
        If Panel2.Visible Then
            ' The panel's opener has focused its field, and a click into the text keeps the focus there.
        ElseIf isCSV = 1 Then
            DataGridView1.Focus()
        Else
            RichTextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Each DropDownOpening handler first hides the other menus, then sets the items' enabled
    ''' states just before the list shows. That way they always match the current mode.
    ''' </summary>
    Private Sub DateiToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles DateiToolStripMenuItem.DropDownOpening
        On Error Resume Next
        Call hideMenus()
        ' Properties need a file.
        If dateiName = "" Then EigenschaftenToolStripMenuItem.Enabled = False Else EigenschaftenToolStripMenuItem.Enabled = True
    End Sub

    Private Sub ExtrasToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles ExtrasToolStripMenuItem.DropDownOpening
        On Error Resume Next
        Call hideMenus()
        ' The text tools work on the editor, which a table hides.
        AnomalienKorrigierenToolStripMenuItem.Enabled = (isCSV <> 1 And isViewOnly <> 1)
        ' Same rule as the item above: the item is off in table mode and in view mode.
        HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Enabled = (isCSV <> 1 And isViewOnly <> 1)
        SortierenToolStripMenuItem.Enabled = (isCSV <> 1 And isViewOnly <> 1)
    End Sub

    Private Sub FormatToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles FormatToolStripMenuItem.DropDownOpening
        On Error Resume Next
        Call hideMenus()
        ' updateStatus refreshes the alignment checkmarks, so the Alignment submenu shows the
        ' alignment at the caret.
        Call updateStatus()
        SchriftartToolStripMenuItem.Enabled = (isViewOnly <> 1)
        AbsatzToolStripMenuItem.Enabled = (isViewOnly <> 1)
        AusrichtungToolStripMenuItem.Enabled = (isViewOnly <> 1)
        GroßUndKleinschreibungToolStripMenuItem.Enabled = (isViewOnly <> 1)
    End Sub

    Private Sub SuchenToolStripMenuItem1_DropDownOpening(sender As Object, e As EventArgs) Handles SuchenToolStripMenuItem1.DropDownOpening
        On Error Resume Next
        Call hideMenus()
        ' Find and Go To only need a text editor. Replace also needs the text to be editable.
        SuchenToolStripMenuItem2.Enabled = (isCSV <> 1)
        ErsetzenToolStripMenuItem1.Enabled = (isCSV <> 1 And isViewOnly <> 1)
        GeheZuToolStripMenuItem1.Enabled = (isCSV <> 1)
    End Sub

    ''' <summary>
    ''' Size and dates come from the file on disk, as it was last saved. The character and line
    ''' counts come from the editor as it is now, including unsaved edits. "#,##0" groups the
    ''' thousands, so 12345 bytes are shown as 12,345 with the culture's separator.
    ''' </summary>
    Private Sub EigenschaftenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EigenschaftenToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        If dateiName = "" Then Exit Sub
        Dim info As New IO.FileInfo(dateiName)
        If Form3.lang.Text = "1" Then
            MsgBox("Name: " & info.Name & vbNewLine & "Folder: " & info.DirectoryName & vbNewLine & "Size: " & Format(info.Length, "#,##0") & " Bytes" & vbNewLine & "Created: " & info.CreationTime & vbNewLine & "Modified: " & info.LastWriteTime & vbNewLine & "Characters: " & Len(RichTextBox1.Text) & vbNewLine & "Lines: " & RichTextBox1.Lines.Length, MsgBoxStyle.Information, "Properties")
        Else
            MsgBox("Name: " & info.Name & vbNewLine & "Ordner: " & info.DirectoryName & vbNewLine & "Größe: " & Format(info.Length, "#,##0") & " Bytes" & vbNewLine & "Erstellt: " & info.CreationTime & vbNewLine & "Geändert: " & info.LastWriteTime & vbNewLine & "Zeichen: " & Len(RichTextBox1.Text) & vbNewLine & "Zeilen: " & RichTextBox1.Lines.Length, MsgBoxStyle.Information, "Eigenschaften")
        End If
    End Sub

    Private Sub KopierenToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem2.Click
        On Error Resume Next
        Call hideMenus()
        ' Copies only the plain text, even when the document is rich text, unlike Kopieren.
        If RichTextBox1.SelectionLength > 0 Then Clipboard.SetText(RichTextBox1.SelectedText)
    End Sub

    Private Sub EinfügenToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles EinfügenToolStripMenuItem3.Click
        On Error Resume Next
        Call hideMenus()
        ' RTF on the clipboard goes through the helper box, so only its text is inserted.
        If LCase(Strings.Left(Clipboard.GetText(), 5)) = "{\rtf" Then
            ' Parsing the RTF in the helper box and reading back its Text strips all formatting
            ' before insertion.
            Form3.insertField.Rtf = Clipboard.GetText()
            RichTextBox1.SelectedText = Form3.insertField.Text
        Else
            RichTextBox1.SelectedText = Clipboard.GetText()
        End If
    End Sub

    ''' <summary>
    ''' Pressing the button again hides the bar again. The button's checked state mirrors the bar,
    ''' and the layout is redone because the bar takes space.
    ''' </summary>
    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        On Error Resume Next
        ViewMenu.Visible = False
        professionalBar.Visible = Not professionalBar.Visible
        ToolStripButton11.Checked = professionalBar.Visible
        Resizing()
    End Sub

    ''' <summary>
    ''' The side bar's line tools work on the selection, or on the whole text when nothing is
    ''' selected. A line break at the end of the selection stays at the end.
    ''' </summary>
    Sub zeilenBearbeiten(nr As Integer, Optional txt As String = "")
        ' nr is the number of the side-bar button that calls this method. 18 shrinks runs of
        ' spaces, 17 drops blank lines, 9 and 10 add txt at the start or end of each line, 12
        ' removes duplicate lines, and 14 and 16 join all lines into one. View mode and table mode
        ' make it return at once.
        On Error Resume Next
        If isViewOnly = 1 Or isCSV = 1 Then Exit Sub
        ' With nothing selected, the whole document is selected and then replaced.
        If RichTextBox1.SelectionLength = 0 Then RichTextBox1.SelectAll()
        Dim text As String = RichTextBox1.SelectedText
        Dim lastBreak As String = ""
        ' Without this cut, "a" LF "b" LF would split into "a", "b" and an empty last line.
        ' Joining those with a space would then leave "a b " instead of "a b" LF.
        If Strings.Right(text, 1) = vbLf Then
            lastBreak = vbLf
            text = Strings.Left(text, Len(text) - 1)
        End If
        ' Lines are split only at LF, the line break the RichTextBox uses in its text.
        Dim zeilen() As String = Split(text, vbLf)
        Dim neu As New List(Of String)
        For Each z As String In zeilen
            ' For example, "a   b" becomes "a b". A single space is left unchanged.
            If nr = 18 Then neu.Add(Regex.Replace(z, " {2,}", " "))
            ' Trim also drops lines made only of spaces, not just empty ones.
            If nr = 17 And Trim(z) <> "" Then neu.Add(z)
            If nr = 9 Then neu.Add(txt & z)
            If nr = 10 Then neu.Add(z & txt)
            ' Only the first copy of each line is kept, in its original order, and the comparison
            ' is case-sensitive. For example, x, y, x, X gives x, y, X.
            If nr = 12 And Not neu.Contains(z) Then neu.Add(z)
            If nr = 14 Or nr = 16 Then neu.Add(z)
        Next
        ' Removing line breaks means joining with one space: the lines "a" and "b" become "a b".
        If nr = 14 Then txt = " "
        If nr = 14 Or nr = 16 Then
            ' Assigning SelectedText replaces the selection in one step. The trailing line break
            ' saved above is put back at the end.
            RichTextBox1.SelectedText = Join(neu.ToArray, txt) & lastBreak
        Else
            RichTextBox1.SelectedText = Join(neu.ToArray, vbLf) & lastBreak
        End If
    End Sub

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        On Error Resume Next
        AllesMarkieren()
    End Sub

    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        On Error Resume Next
        InKleinbuchstabenUmwandelnToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton8_Click(sender As Object, e As EventArgs) Handles ToolStripButton8.Click
        On Error Resume Next
        InGroßbuchstabenUmwandelnToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        On Error Resume Next
        DenErstenBuchstabenGroßschreibenToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub ToolStripButton18_Click(sender As Object, e As EventArgs) Handles ToolStripButton18.Click
        On Error Resume Next
        zeilenBearbeiten(18)
    End Sub

    Private Sub ToolStripButton17_Click(sender As Object, e As EventArgs) Handles ToolStripButton17.Click
        On Error Resume Next
        zeilenBearbeiten(17)
    End Sub

    Private Sub ToolStripButton14_Click(sender As Object, e As EventArgs) Handles ToolStripButton14.Click
        On Error Resume Next
        zeilenBearbeiten(14)
    End Sub

    Private Sub ToolStripButton16_Click(sender As Object, e As EventArgs) Handles ToolStripButton16.Click
        On Error Resume Next
        ' The dialog title is the caption without its dots and spaces, here "Replace Line Breaks
        ' with Text". An empty answer, as after Cancel, changes nothing.
        Dim txt As String = InputBox("Text:", Trim(Replace(ToolStripButton16.Text, "...", "")))
        If txt <> "" Then zeilenBearbeiten(16, txt)
    End Sub

    Private Sub ToolStripButton9_Click(sender As Object, e As EventArgs) Handles ToolStripButton9.Click
        On Error Resume Next
        Dim txt As String = InputBox("Text:", Trim(Replace(ToolStripButton9.Text, "...", "")))
        If txt <> "" Then zeilenBearbeiten(9, txt)
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        On Error Resume Next
        Dim txt As String = InputBox("Text:", Trim(Replace(ToolStripButton10.Text, "...", "")))
        If txt <> "" Then zeilenBearbeiten(10, txt)
    End Sub

    Private Sub ToolStripButton12_Click(sender As Object, e As EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        zeilenBearbeiten(12)
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        On Error Resume Next
        ' Uses the Sort item's handler, so the menu and the side bar both sort the same way.
        SortierenToolStripMenuItem_Click(sender, e)
    End Sub
End Class
