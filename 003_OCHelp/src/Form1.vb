''' <summary>
''' Shows help topics in a rich text box, taken either from an encoded local help package or from
''' two downloaded RTF pages, with a start page of topic links and a title search. Every topic path
''' runs through Hilfethema, which fills RichTextBox1, sizes the title, styles fixed link ranges and
''' records the id in currID for the click tests in RichTextBox1_MouseDown. Topics 24 and 54 are
''' instead rendered and handed to a companion executable through shared registry settings. The same
''' settings carry the language, font size, download timeout and a quit flag, which the form reads
''' at load and on timers. Form3.lang.Text decides whether the German or the EN id of a topic is
''' opened.
''' </summary>
Public Class Form1

#Region "Code zur Öffnung bestimmter Themen"
    ''' <summary>
    ''' Id of the topic last passed through Hilfethema, which clears it at its start and sets it at
    ''' its end; RichTextBox1_MouseDown uses it to pick which fixed link ranges are clickable.
    ''' </summary>
    Private currID As String
    ''' <summary>
    ''' Set to 1 by ll1copy and ll5copy just before they call Hilfethema, so that call skips the
    ''' redirect for ids 24 and 54 instead of re-entering them; Hilfethema resets it to 0.
    ''' </summary>
    Private goInside = 0
    ''' <summary>
    ''' 1 when the stored font size setting is 9 or more, else 0; set at load and by Timer3, it
    ''' selects the larger point sizes the next time a topic is rendered.
    ''' </summary>
    Private lastfontart
    ''' <summary>
    ''' 1 when the form started without a command-line topic or the Home menu was used; Escape then
    ''' returns to the start page instead of closing the application.
    ''' </summary>
    Private noCommand = 0

    ''' <summary>
    ''' Renders the topic with the given id into RichTextBox1 and swaps it in for the start panel
    ''' Panel8. Ids N1 and N2 are downloaded RTF pages; all others are looked up in the help
    ''' package, where 24, 54 and their EN forms keep their stored lines undecoded. With On Error
    ''' Resume Next, a failed download or load leaves the box empty after Clear, which ends in the
    ''' not-found message further down.
    ''' </summary>
    Sub Hilfethema(ByVal id As String)
        Dim textlen As Integer = 0
        On Error Resume Next
        ' Without this jump, the call made from ll1copy would meet the id 24 test again and go
        ' straight back into ll1copy.
        If (goInside = 1) Then GoTo 2 '1, wenn 24 oder 54 angewählt, danach 0
        ' Ids 24 and 54 from any other caller are routed through ll1copy or ll5copy, so the
        ' rendered text also reaches the companion executable.
        If (id = "24" Or id = "24EN") Then
            ll1copy()
            Exit Sub
        End If
        If (id = "54" Or id = "54EN") Then
            ll5copy()
            Exit Sub
        End If
2:      goInside = 0
        RichTextBox1.DetectUrls = True
        currID = ""
        If (id = "N1" Or id = "N2") Then
            ' A timeout setting of 9 means internet access is switched off, so only a notice is
            ' shown and nothing is downloaded.
            If (GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9) Then
                If (Form3.lang.Text = "1") Then
                    RichTextBox1.Text = vbCrLf + _
                        "The software´s internal access to the Internet is disabled at the moment." + vbCrLf + vbCrLf + _
                            "You can re-enable it under ""Extras - Options - Internet Access""."
                Else
                    RichTextBox1.Text = vbCrLf + _
                        "Der programminterne Internet-Zugriff ist zurzeit deaktiviert." + vbCrLf + vbCrLf + _
                            "Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren."
                End If
            Else
                Me.Cursor = Cursors.WaitCursor
                ' Default timeout 5000 ms; setting 1 gives 10000 and 2 gives 20000, and any other
                ' value keeps 5000.
                Dim timeoutt As Integer = 5000
                If (GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1) Then timeoutt = 10000
                If (GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2) Then timeoutt = 20000
                ' Both pages share one temporary file in the user's Documents folder; the folder
                ' is created first so the download has a place to write, and Form1_FormClosing
                ' deletes the file.
                My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User")
                If (id = "N1") Then My.Computer.Network.DownloadFile("http://www.oc-downloads.example/data/OCx64_FAQ.rtf", _
                                                               My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", _
                                                               "", "", False, timeoutt, True)
                If (id = "N2") Then My.Computer.Network.DownloadFile("http://www.oc-downloads.example/data/OCx64_Dev.rtf", _
                                                               My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", _
                                                               "", "", False, timeoutt, True)
                RichTextBox1.Clear()
                RichTextBox1.LoadFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", RichTextBoxStreamType.RichText)
                ' For N1 the wait cursor stays on until the bold pass near the end of this method
                ' has run.
                If (id = "N2") Then 'nicht "N1"
                    Me.Cursor = Cursors.Arrow
                End If
            End If
        Else
            textlen = 0
            Dim basicclength As Integer = 0
            ' The package file sits next to the application. Its first line must be the plain
            ' header text and its second must decode to the check word; otherwise the application
            ' shuts down.
            FileOpen(1, My.Application.Info.DirectoryPath & "\OCx64.och", OpenMode.Input)
            Dim a1 As String = LineInput(1)
            Dim a As String = LineInput(1)
            Dim b As String = CStr(Decode(a))
            If (a1 = "#Operation_Center_x64_Platform_Help_Package" And b = "Decoder_Check") Then
            Else
                FileClose(1)
                MsgBox("Die Hilfedatei ist beschädigt oder fehlt.", MsgBoxStyle.Critical, Me.Text)
                Application.Exit()
                Exit Sub
            End If
            ' Layout after the header: a line decoding to #e starts an entry, the next line is its
            ' id and the one after is its title, then body lines follow up to the next #e. For id
            ' 44, every entry whose id line decodes to something else is passed over; title and
            ' body of the match are copied, and the next #e or end of file leads to the close at
            ' label 10.
            Do Until EOF(1)
                a1 = LineInput(1)
                a = CStr(Decode(a1))
                If (a = "#e") Then
                    a1 = LineInput(1)
                    a = CStr(Decode(a1))
                    If (a = id) Then
                        a1 = LineInput(1)
                        a = CStr(Decode(a1))
                        ' The 24 and 54 entries are shown as their raw lines a1, every other topic
                        ' as decoded text.
                        If (id = "24" Or id = "24EN" Or id = "54" Or id = "54EN") Then
                            RichTextBox1.Text = vbCrLf + a1 + vbCrLf + vbCrLf
                        Else
                            RichTextBox1.Text = vbCrLf + a + vbCrLf + vbCrLf
                        End If
                        ' The title length sets how many characters receive the title size below.
                        textlen = Len(a)
                        Do Until EOF(1)
                            a1 = LineInput(1)
                            a = CStr(Decode(a1))
                            If (a = "#e") Then GoTo 10
                            If (id = "24" Or id = "24EN" Or id = "54" Or id = "54EN") Then
                                RichTextBox1.Text = RichTextBox1.Text & a1 + vbCrLf
                            Else
                                RichTextBox1.Text = RichTextBox1.Text & a + vbCrLf
                            End If
                        Loop
                    End If
                End If
            Loop
10:         FileClose(1)
            ' These two tables get one tab stop, placed at the width of Form3.tabstopDPIMeasure.
            If (id = "24" Or id = "24EN" Or id = "54" Or id = "54EN") Then
                RichTextBox1.SelectAll()
                RichTextBox1.SelectionTabs = {Form3.tabstopDPIMeasure.Width}
            End If
        End If
20:     If (id = "N1") Then textlen = 29
        If (id = "N2") Then textlen = 28
        ' Sizes in points: body 10, first character 12, title 18; each is one point larger when
        ' lastfontart is 1.
        Dim basicsize As Integer = 10
        Dim headsize As Integer = 12
        Dim thesize As Integer = 18
        If (lastfontart = 1) Then
            basicsize = 11
            headsize = 13
            thesize = 19
        End If
        ' Formatting works by selecting a range and setting Selection properties, so the whole
        ' text is reset to body size before the head and title ranges are set on top of it.
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = Len(RichTextBox1.Text)
        RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, basicsize)
        RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = 1
        RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, headsize)
        If (id = "N1" Or id = "N2") Then
            If (GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9) Then GoTo 25 'kein Internet? Dann wurde eh nichts formatiert.
        End If
        ' The text starts with a line break at index 0, so the title begins at index 1; for a
        ' title such as Editor, textlen 6 gives characters 1 to 6 the title size.
        RichTextBox1.SelectionStart = 1
        RichTextBox1.SelectionLength = textlen
        RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, thesize)
25:     RichTextBox1.SelectionStart = 0
        RichTextBox1.SelectionLength = Len(RichTextBox1.Text)
        RichTextBox1.SelectionIndent = 20
        RichTextBox1.SelectionRightIndent = 20
        RichTextBox1.SelectionStart = 1
        RichTextBox1.SelectionLength = 0
        '--Hyperlinks
        If (id = "00") Then
            ' Link styling uses fixed character offsets into the loaded text, here 26 characters
            ' from 1114. RichTextBox1_MouseDown tests the same ranges, so any change to the topic
            ' text needs both places updated.
            RichTextBox1.SelectionStart = 1114
            RichTextBox1.SelectionLength = 26
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, basicsize, FontStyle.Underline)
            RichTextBox1.SelectionColor = Color.FromArgb(0, 102, 204)
        End If
        If (id = "00EN") Then
            RichTextBox1.SelectionStart = 882
            RichTextBox1.SelectionLength = 24
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, basicsize, FontStyle.Underline)
            RichTextBox1.SelectionColor = Color.FromArgb(0, 102, 204)
        End If
        '>Querverweis
        If (id = "59EN") Then
            ' The English licence topic has two cross-reference ranges, 363 to 388 and 535 to 565,
            ' which RichTextBox1_MouseDown matches to open German topic 59.
            RichTextBox1.SelectionStart = 363
            RichTextBox1.SelectionLength = 25
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, basicsize, FontStyle.Underline)
            RichTextBox1.SelectionColor = Color.FromArgb(0, 102, 204)
            RichTextBox1.SelectionStart = 535
            RichTextBox1.SelectionLength = 30
            RichTextBox1.SelectionFont = New Font(RichTextBox1.Font.Name, basicsize, FontStyle.Underline)
            RichTextBox1.SelectionColor = Color.FromArgb(0, 102, 204)
        End If


        'Fette "Frage", "Antwort" etc.
        If (id = "N1") Then
            ' Tests every position for Frage: (6 characters) and, failing that, Antwort: (8
            ' characters), bolding a match in its current font and size; with one selection per
            ' position, the pass takes longer the longer the page.
            For i = 1 To Len(RichTextBox1.Text)
                RichTextBox1.SelectionStart = i
                RichTextBox1.SelectionLength = 6
                If (RichTextBox1.SelectedText = "Frage:") Then
                    RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont.Name, RichTextBox1.SelectionFont.Size, System.Drawing.FontStyle.Bold)
                Else
                    RichTextBox1.SelectionLength = 8
                    If (RichTextBox1.SelectedText = "Antwort:") Then
                        RichTextBox1.SelectionFont = New Font(RichTextBox1.SelectionFont.Name, RichTextBox1.SelectionFont.Size, System.Drawing.FontStyle.Bold)
                    End If
                End If
30:         Next
            ' URL detection is turned off for the FAQ page after this pass, and the wait cursor
            ' set before the download ends here.
            RichTextBox1.DetectUrls = False
            Me.Cursor = Cursors.Arrow
        End If

        ' The 24 and 54 tables are not shown in this window; ll1copy and ll5copy pass their RTF
        ' on, and the start page stays visible.
        If (id = "24" Or id = "24EN" Or id = "54" Or id = "54EN") Then Exit Sub

        ' The topic replaces the start panel and takes focus with the caret at index 1.
        RichTextBox1.SelectionStart = 1
        RichTextBox1.SelectionLength = 0
        RichTextBox1.Visible = True
        If (id = "24" Or id = "24EN" Or id = "54" Or id = "54EN") Then Else Panel8.Visible = False
        RichTextBox1.Focus()
        ' An empty box means the id was not found or the download or load failed; the start page
        ' comes back, and Timer1_Tick is called directly to stop that timer and focus the search
        ' box.
        If (RichTextBox1.Text = "") Then

            If (Form3.lang.Text = "1") Then
                MsgBox("The selected help topic could not be found.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das ausgewählte Hilfethema konnte nicht gefunden werden.", MsgBoxStyle.Critical, Me.Text)
            End If

            Timer1_Tick(Me, EventArgs.Empty)
            RichTextBox1.Visible = False
            Panel8.Visible = True
        End If
        ' Recorded after rendering, for the link hit tests in RichTextBox1_MouseDown.
        currID = id
    End Sub

    ''' <summary>
    ''' Removes the shared temporary download file on close; its attributes are reset to normal
    ''' first so a read-only flag cannot block the delete, and errors such as a missing file are
    ''' passed over.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        IO.File.SetAttributes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~help.tmp")
    End Sub

    ''' <summary>
    ''' Load order: honour a pending quit flag, pick the language, translate the start page, check
    ''' the package, size the link labels, show the notice, then open either the start page or the
    ''' topic named on the command line.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If (GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1) Then
            Application.Exit()
            Exit Sub
        End If
        ' Only a stored language of EN switches to English; Form3.lang.Text is the language flag
        ' every handler here reads.
        If (GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN") Then Form3.lang.Text = "1"
        If (Form3.lang.Text = "1") Then
            Me.Text = "Operation Center Help"
            KopierenToolStripMenuItem.Text = "&Copy"
            Label3.Text = "Introduction to Operation Center"
            Label4.Text = "Copy and move Objects"
            Label5.Text = "The Editor"
            Label6.Text = "Working with Tabs"
            Label8.Text = "Maintenance of the PC"
            LinkLabel1.Text = "Assignment of Keys"
            LinkLabel2.Text = "Frequently asked Questions (FAQ)"
            LinkLabel3.Text = "Information for Developers"
            LinkLabel4.Text = "End-User License Agreement"
            LinkLabel5.Text = "Frequent File Extensions"
        End If

        ' Runs the same header check as Hilfethema once, so a damaged or missing package closes
        ' the application before any topic is requested.
        FileOpen(1, My.Application.Info.DirectoryPath & "\OCx64.och", OpenMode.Input)
        Dim a1 As String = LineInput(1)
        Dim a As String = LineInput(1)
        Dim b As String = CStr(Decode(a))

        FileClose(1)
        If (a1 = "#Operation_Center_x64_Platform_Help_Package" And b = "Decoder_Check") Then
        Else
            MsgBox("Die Hilfedatei ist beschädigt oder fehlt.", MsgBoxStyle.Critical, Me.Text)
            Application.Exit()
            Exit Sub
        End If

        ' A font size setting of 9 or more gives the link labels 9 points and sets lastfontart to
        ' 1; Timer3 repeats this test later to follow changes.
        If (GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9) Then
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 9)
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 9)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 9)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 9)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 9)
            lastfontart = 1
        Else
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 8)
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 8)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 8)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 8)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 8)
            lastfontart = 0
        End If

        If (Form3.lang.Text = "0") Then
            ' German users see the notice label on the first two launches: a stored 0 becomes 1,
            ' and on the next run 1 becomes 2, after which neither test matches. The 1 test comes
            ' before the 0 test so one load advances only one step.
            If (GetSetting("Operation Center x64 Platform", "Settings", "Help_App_Notice", 0) = 1) Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Help_App_Notice", 2)
                Label1.Visible = True
            End If
            If (GetSetting("Operation Center x64 Platform", "Settings", "Help_App_Notice", 0) = 0) Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Help_App_Notice", 1)
                Label1.Visible = True
            End If
        End If

        ' Called once so the topic list fits the window before any resize event arrives.
        Form1_Resize(Me, e)
        ' A command-line argument is taken as a topic id and opened at once; with none, noCommand
        ' marks start page mode and Timer1 later moves focus to the search box.
        If (Command() = "") Then
            noCommand = 1
            Timer1.Enabled = True
        Else
            Hilfethema(Command())
        End If

        ' Timer3 keeps polling the font size setting from here on.
        Timer3.Enabled = True
    End Sub

    ''' <summary>
    ''' Reverses the package encoding character by character: positions 1, 3, 5 and so on lose 3
    ''' from their character code, positions 2, 4, 6 lose 1. For example DB gives Chr(68-3) and
    ''' Chr(66-1), so AA. Empty input returns an empty string; the result is untyped, so callers
    ''' wrap it in CStr.
    ''' </summary>
    Function Decode(ByVal s As String)
        On Error Resume Next
        Dim s2 As String = ""
        Dim merke As Integer = 0
        For i = 1 To Len(s)
            If (merke = 1) Then
                s2 = s2 & Chr(Asc(Strings.Right(Strings.Left(s, i), 1)) - 1)
                merke = 0
            Else
                s2 = s2 & Chr(Asc(Strings.Right(Strings.Left(s, i), 1)) - 3)
                merke = 1
            End If
        Next
        Return s2
    End Function

    ''' <summary>
    ''' Each start page entry has a panel and a label that open the same topic, using the EN id when
    ''' Form3.lang.Text is 1; only left clicks count.
    ''' </summary>
    Private Sub Panel3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        If (Form3.lang.Text = "1") Then
            Hilfethema("00EN")
        Else
            Hilfethema("00")
        End If
    End Sub

    ''' <summary>
    ''' Clicks on a topic label also close an open search result list first.
    ''' </summary>
    Private Sub Label3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label3.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("00EN")
        Else
            Hilfethema("00")
        End If
    End Sub

    Private Sub Label4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("01EN")
        Else
            Hilfethema("01")
        End If
    End Sub

    Private Sub Panel4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        If (Form3.lang.Text = "1") Then
            Hilfethema("01EN")
        Else
            Hilfethema("01")
        End If
    End Sub

    Private Sub Label5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("44EN")
        Else
            Hilfethema("44")
        End If
    End Sub

    Private Sub Panel5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel5.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("44EN")
        Else
            Hilfethema("44")
        End If
    End Sub

    Private Sub Label6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label6.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("61EN")
        Else
            Hilfethema("61")
        End If
    End Sub
    Private Sub Panel7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel7.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("61EN")
        Else
            Hilfethema("61")
        End If
    End Sub

    ''' <summary>
    ''' Keeps FlowLayoutPanel1 in Panel2 with equal side margins and stretched to its bottom; with
    ''' Panel2 600 wide and the panel at left 20, the width becomes 560.
    ''' </summary>
    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        FlowLayoutPanel1.Width = Panel2.Width - FlowLayoutPanel1.Left * 2
        FlowLayoutPanel1.Height = Panel2.Height - FlowLayoutPanel1.Top
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Escape works in three steps: an open result list is closed first; a shown topic in start
    ''' page mode returns to the start page; anything else closes the application, which covers a
    ''' topic opened from the command line.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        'Escape
        On Error Resume Next
        If (searchResult.Visible = True) Then
            searchResult.Visible = False
            TextBox1.Focus()
            Exit Sub
        End If
        If (RichTextBox1.Visible And noCommand = 1) Then
            Timer1_Tick(Me, e)
            ' FlowLayoutPanel1 is hidden while the topic box goes and shown again once Panel8 is
            ' back.
            FlowLayoutPanel1.Visible = False
            RichTextBox1.Visible = False
            Me.Refresh()
            Panel8.Visible = True
            FlowLayoutPanel1.Visible = True
            TextBox1.Focus()
        Else
            Application.Exit()
        End If
    End Sub

    ''' <summary>
    ''' Runs once: it disables itself and focuses the search box. Hilfethema and Button1_Click call
    ''' it directly for the same focus step.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' While this timer runs, a Quit_all value of 1 in the shared settings closes the application.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If (GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1) Then
            Timer2.Enabled = False
            Application.Exit()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        ll1copy()
    End Sub
    ''' <summary>
    ''' Renders topic 24 and hands it on: goInside makes Hilfethema skip its redirect back here,
    ''' then the RTF is stored in the shared Temporary settings with an update flag, and the
    ''' companion executable next to the application is started with /helpext. ll5copy does the same
    ''' for topic 54.
    ''' </summary>
    Public Sub ll1copy()
        'Assignment of keys
        On Error Resume Next
        hideSearchRes()
        goInside = 1
        If (Form3.lang.Text = "1") Then
            Hilfethema("24EN")
        Else
            Hilfethema("24")
        End If
        Me.Cursor = Cursors.WaitCursor
        SaveSetting("Operation Center x64 Platform", "Temporary", "HelpExt", RichTextBox1.Rtf)
        SaveSetting("Operation Center x64 Platform", "Temporary", "update_helpext", 1)
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /helpext", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Home sets noCommand to 1 so Button1_Click goes back to the start page even when the window
    ''' was opened for a command-line topic.
    ''' </summary>
    Private Sub HomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HomeToolStripMenuItem.Click
        On Error Resume Next
        If (RichTextBox1.Visible = True) Then
            Me.Cursor = Cursors.WaitCursor
            noCommand = 1
            Button1_Click(Me, e)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel5_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        ll5copy()
    End Sub

    Public Sub ll5copy()
        'Common file extensions
        On Error Resume Next
        hideSearchRes()
        goInside = 1
        If (Form3.lang.Text = "1") Then
            Hilfethema("54EN")
        Else
            Hilfethema("54")
        End If
        Me.Cursor = Cursors.WaitCursor
        SaveSetting("Operation Center x64 Platform", "Temporary", "HelpExt", RichTextBox1.Rtf)
        SaveSetting("Operation Center x64 Platform", "Temporary", "update_helpext", 1)
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /helpext", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Searches topic titles for the text in TextBox1, ignoring case, reading the package with the
    ''' same layout as Hilfethema. Each title gets a space in front before the test, so a search
    ''' text beginning with a space also matches at the start of the title. The button is disabled
    ''' while the box is empty, so no empty search runs from it.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        On Error Resume Next
        'Search
        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        FileOpen(1, My.Application.Info.DirectoryPath & "\OCx64.och", OpenMode.Input)

        Dim a1 As String = LineInput(1)
        Dim a As String = LineInput(1)
        Dim b As String = CStr(Decode(a))
        If (a1 = "#Operation_Center_x64_Platform_Help_Package" And b = "Decoder_Check") Then
        Else
            FileClose(1)
            MsgBox("Die Hilfedatei ist beschädigt oder fehlt.", MsgBoxStyle.Critical, Me.Text)
            Application.Exit()
            Exit Sub
        End If
        Do Until EOF(1)
            a1 = LineInput(1)
            a = CStr(Decode(a1))
            If (a = "#e") Then
                Dim c As String = LineInput(1)
                Dim nr As String = CStr(Decode(c)) '2. Zeile Nummer der Hilfe ermitteln (DEV)
                a1 = LineInput(1)
                a = CStr(Decode(a1))
                Dim doit As Object = 0
                ' For 24 and 54 the raw title line is matched and listed, as these entries are
                ' shown undecoded.
                If (nr = "24" Or nr = "24EN" Or nr = "54" Or nr = "54EN") Then
                    doit = InStr(" " & LCase(a1), LCase(TextBox1.Text), CompareMethod.Text)
                    If (doit > 0) Then
                        ' ListBox2 holds "title#id" at the index where the sorted ListBox1 put
                        ' the title. ListBox1_DoubleClick reads the id from it by the same index.
                        ListBox2.Items.Insert(ListBox1.Items.Add(a1), a1 & "#" & nr)
                    End If
                Else
                    doit = InStr(" " & LCase(a), LCase(TextBox1.Text), CompareMethod.Text)
                    If (doit > 0) Then
                        ListBox2.Items.Insert(ListBox1.Items.Add(a), a & "#" & nr)
                    End If
                End If

            End If
        Loop
        FileClose(1)
        searchResult.Visible = True
        ' Selects the first result; with no matches this raises an error that On Error Resume Next
        ' passes over.
        ListBox1.SelectedIndex = 0
        ListBox1.Focus()

    End Sub

    Private Sub RichTextBox1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles RichTextBox1.LinkClicked
        On Error Resume Next
        Dim target As Uri = Nothing
        If Not Uri.TryCreate(e.LinkText, UriKind.Absolute, target) Then Uri.TryCreate("http://" & e.LinkText, UriKind.Absolute, target)
        If (target Is Nothing) Then Exit Sub
        If (target.Scheme <> Uri.UriSchemeHttp And target.Scheme <> Uri.UriSchemeHttps And target.Scheme <> Uri.UriSchemeMailto) Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Shell("explorer """ & Replace(target.AbsoluteUri, """", "") & """", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' A click leaves the caret at the clicked character, so SelectionStart is tested against the
    ''' fixed ranges Hilfethema styled for the topic in currID; each upper bound is start plus
    ''' length.
    ''' </summary>
    Private Sub RichTextBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBox1.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        If (currID = "00") Then
            If (RichTextBox1.SelectionStart >= 1114 And RichTextBox1.SelectionStart <= 1140) Then
                Me.Cursor = Cursors.WaitCursor
                Shell("explorer.exe ""http://goto.oc-links.example/092.html""", AppWinStyle.NormalFocus)
                Me.Cursor = Cursors.Arrow
            End If
        End If
        If (currID = "00EN") Then
            If (RichTextBox1.SelectionStart >= 882 And RichTextBox1.SelectionStart <= 906) Then
                Me.Cursor = Cursors.WaitCursor
                Shell("explorer.exe ""http://goto.oc-links.example/093.html""", AppWinStyle.NormalFocus)
                Me.Cursor = Cursors.Arrow
            End If
        End If

        ' Either cross reference in the English licence switches to German topic 59; the box is
        ' hidden first and Hilfethema shows it again.
        If (currID = "59EN") Then
            If (RichTextBox1.SelectionStart >= 363 And RichTextBox1.SelectionStart <= 388 Or _
                RichTextBox1.SelectionStart >= 535 And RichTextBox1.SelectionStart <= 565) Then
                RichTextBox1.Visible = False
                Hilfethema("59")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes the id from the end of the matching ListBox2 entry: two characters, or four when those
    ''' two are EN. Editor#44EN ends in EN, so 44EN is opened; Editor#44 gives 44. Ids must
    ''' therefore be two characters plus an optional EN.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        On Error Resume Next
        Dim j As String = Strings.Right(ListBox2.Items(ListBox1.SelectedIndex).ToString, 2)
        If (j = "EN") Then j = Strings.Right(ListBox2.Items(ListBox1.SelectedIndex).ToString, 4)
        Hilfethema(j)
        searchResult.Visible = False
    End Sub

    ''' <summary>
    ''' While the search box has focus, Enter presses Button2; the text is selected so typing
    ''' replaces it.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        Me.AcceptButton = Button2
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Clearing AcceptButton lets Enter in the result list reach ListBox1_KeyDown instead of
    ''' starting a new search.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next
        If (TextBox1.Text = "") Then
            Button2.Enabled = False
        Else
            Button2.Enabled = True
        End If
    End Sub

    Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown
        On Error Resume Next
        If (e.KeyCode = Keys.Return) Then ListBox1_DoubleClick(Me, e)
    End Sub

    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("59EN")
        Else
            Hilfethema("59")
        End If
    End Sub

    ''' <summary>
    ''' The developer and FAQ links open the downloaded pages N2 and N1, which have the same id in
    ''' both languages.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        Hilfethema("N2")
    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        Hilfethema("N1")
    End Sub

    ''' <summary>
    ''' Restyles the link labels only when the font size setting moved across the 8 and 9 boundary
    ''' since the last check; lastfontart records which side applied last.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        If (GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastfontart = 1) Then Exit Sub
        If (GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastfontart = 0) Then Exit Sub

        If (GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9) Then
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 9)
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 9)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 9)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 9)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 9)
            lastfontart = 1
        Else
            LinkLabel1.Font = New Font(LinkLabel1.Font.Name, 8)
            LinkLabel2.Font = New Font(LinkLabel2.Font.Name, 8)
            LinkLabel3.Font = New Font(LinkLabel3.Font.Name, 8)
            LinkLabel4.Font = New Font(LinkLabel4.Font.Name, 8)
            LinkLabel5.Font = New Font(LinkLabel5.Font.Name, 8)
            lastfontart = 0
        End If
    End Sub

    Private Sub Label8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label8.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("62EN")
        Else
            Hilfethema("62")
        End If
    End Sub

    Private Sub Panel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel1.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        hideSearchRes()
        If (Form3.lang.Text = "1") Then
            Hilfethema("62EN")
        Else
            Hilfethema("62")
        End If
    End Sub

    Private Sub RichTextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles RichTextBox1.TextChanged

    End Sub

#End Region

    Private Sub FlowLayoutPanel1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles FlowLayoutPanel1.MouseDown
        On Error Resume Next
        hideSearchRes()
    End Sub

    Private Sub FlowLayoutPanel1_Paint(sender As System.Object, e As System.Windows.Forms.PaintEventArgs) Handles FlowLayoutPanel1.Paint

    End Sub

    Private Sub Panel8_MouseDown1(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Panel8.MouseDown
        On Error Resume Next
        hideSearchRes()
    End Sub

    ''' <summary>
    ''' Closes the search result list and returns focus to the search box; called from navigation
    ''' handlers and from clicks on empty areas.
    ''' </summary>
    Public Sub hideSearchRes()
        On Error Resume Next
        If (searchResult.Visible = True) Then
            searchResult.Visible = False
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Copies the selection, or the whole topic when nothing is selected, as plain text; the
    ''' clipboard is cleared first.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        If (RichTextBox1.SelectionLength > 0) Then
            Clipboard.Clear()
            Clipboard.SetText(RichTextBox1.SelectedText)
        Else
            Clipboard.Clear()
            Clipboard.SetText(RichTextBox1.Text)
        End If
    End Sub

    Private Sub Label1_Click(sender As System.Object, e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' The notice label opens a web page through explorer on a left click.
    ''' </summary>
    Private Sub Label1_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If (e.Button = Windows.Forms.MouseButtons.Left) Then Else Exit Sub
        Me.Cursor = Cursors.WaitCursor
        Shell("explorer ""http://goto.oc-links.example/100.html""", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
