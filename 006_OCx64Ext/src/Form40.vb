' Runs a three-step wizard that crawls one website and downloads pages and images the user picks
' from it into a local folder. Step 1 takes a root address and follows a redirect if the user
' agrees. It reads robots.txt into Form41.listBlocked, then crawls up to 300 pages with readURL,
' using Form41.listHTML as the queue and Form41.listDone as the visited set. Every same-site link
' and image found becomes a checked entry in CheckedListBox1. Step 2 lets the user adjust that
' selection and the target folder, and step 3 downloads each checked address to a path mirrored
' from its URL. A per-minute timestamp in the settings store, written by the timer and removed on
' close, makes a second instance started within the same minute exit at once.
Imports System.IO
Public Class Form40
    ''' <summary>
    ''' Set to 1 only when Load finds another instance's timestamp for the current minute, just
    ''' before the application exits.
    ''' </summary>
    Dim lastTS0
    ''' <summary>
    ''' Last minute ("HH:mm") written to the settings store by Timer1_Tick, so the store is written
    ''' only when the minute changes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Work folder holding the temporary files ~website_r.tmp (robots.txt) and ~website.tmp (the
    ''' page being read), each deleted again after use.
    ''' </summary>
    Dim WorkDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
    ''' <summary>
    ''' Cancel flag polled by the loops: 1 is set by LinkLabel6 during the crawl, 2 by LinkLabel7
    ''' during the download, and 0 means keep going.
    ''' </summary>
    Dim abbruch = 0
    ''' <summary>
    ''' Number of pages readURL has finished; it drives the crawl progress and the 300-page stop.
    ''' </summary>
    Dim anzahlDateien
    ''' <summary>
    ''' Result flag of checkForRobotsDisallow, which can only raise it to 1, so every caller resets
    ''' it to 0 first.
    ''' </summary>
    Dim RobotsDisallow
    Dim thisDomain As String
    ''' <summary>
    ''' Closing this form ends the whole application, and the timestamp is removed first so a new
    ''' instance is not turned away in the same minute.
    ''' </summary>
    Private Sub Form40_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit() 'Mono raises FormClosing again from Exit
    End Sub
    ''' <summary>
    ''' Localises the labels, picks the default target folder, refuses to run a second copy within
    ''' the same minute, honours the disabled-internet setting, and otherwise starts the timestamp
    ''' timer.
    ''' </summary>
    Private Sub Form40_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' Only lang "1" switches to English; otherwise the designer texts are kept.
        If Form1.lang.Text = "1" Then
            Me.Text = "Download Website"
            Label1.Text = "Enter the internet address of the web site from which you want to download files."
            Label2.Text = "Internet address:"
            LinkLabel1.Text = "Select all"
            LinkLabel2.Text = "Unselect all"
            LinkLabel3.Text = "Continue"
            LinkLabel4.Text = "Begin download"
            LinkLabel5.Text = "select"
            LinkLabel6.Text = "Cancel"
            LinkLabel7.Text = "Cancel"
            Label4.Text = "What do you want to download?"
            Label6.Text = "Destination folder:"
        End If


        Dim DownloadsPfad1 As String
        Dim DownloadsPfad2 As String
        ' The default folder is the sibling "Downloads" of the documents folder:
        ' "C:\Users\U\Documents" gets a trailing "\", the parent "C:\Users\U\" is found, and
        ' "C:\Users\U\Downloads\" results.
        DownloadsPfad1 = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        If Strings.Right(DownloadsPfad1, 1) = "\" Then
        Else
            DownloadsPfad1 = DownloadsPfad1 & "\"
        End If
        DownloadsPfad2 = ""
        ' Starts one before the end so the trailing "\" added above is skipped and the previous
        ' separator, the parent's end, is found.
        For i = Len(DownloadsPfad1) - 1 To 1 Step -1
            If Strings.Right(Strings.Left(DownloadsPfad1, i), 1) = "\" Then
                DownloadsPfad2 = Strings.Left(DownloadsPfad1, i)
                Exit For
            End If
        Next
        DownloadsPfad2 = DownloadsPfad2 & "Downloads\"
        ' On Linux the documents folder is the home and holds no "\": Downloads lies inside it.
        If DownloadsPfad2 = "Downloads\" Then DownloadsPfad2 = DownloadsPfad1 & DownloadsPfad2
        ' A saved folder wins, but only while it still exists; otherwise the derived Downloads
        ' path is shown.
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Settings", "Website_Pfad", DownloadsPfad2)
        If Directory.Exists(TextBox2.Text) = False Then TextBox2.Text = DownloadsPfad2

        ' The timer of a running instance writes the current "HH:mm" each minute, so a match means
        ' another window is active and this one quits before its own timer can overwrite the
        ' value.
        If GetSetting("Operation Center x64 Platform", "Timestamp", "website", "") = Strings.Left(TimeString, 5) Then
            lastTS0 = 1
            Application.Exit()
            Exit Sub
        End If

        ' Setting value 9 means internet access is off; the sub returns before the timer starts,
        ' so no timestamp is written.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information)
            End If
            Exit Sub
        End If
        ' Called once directly so the timestamp exists at once instead of after the first
        ' interval.
        Timer1_Tick(Me, e)
        Timer1.Enabled = True
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Application.Exit()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        On Error Resume Next
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting the whole address lets a new one be typed over it.
    ''' </summary>
    Private Sub TextBox1_GotFocus(sender As Object, e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Step 1: normalises the address, follows one redirect on request, reads robots.txt, and then
    ''' crawls the site until the queue empties, the user cancels or 300 pages are read.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If TextBox1.Text = "" Then Exit Sub
        If Strings.LCase(Strings.Left(TextBox1.Text, 7)) = "http://" Or Strings.LCase(Strings.Left(TextBox1.Text, 8)) = "https://" Then
        Else
            TextBox1.Text = "http://" + TextBox1.Text
        End If

        Dim zähler As Integer = 0
        For x = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, x), 1) = "/" Then
                zähler = zähler + 1
            End If
        Next
        If zähler = 2 Then
            TextBox1.Text = TextBox1.Text + "/"
        End If

        ' Redirects are not followed automatically so the user can confirm the new address; a 30x
        ' status such as 301 or 302 is detected from the first two digits of the status code.
        Dim request As System.Net.HttpWebRequest
        Dim response As System.Net.HttpWebResponse
        request = System.Net.HttpWebRequest.Create(TextBox1.Text)
        request.AllowAutoRedirect = False
        response = request.GetResponse()
        If Strings.Left(response.StatusCode, 2) = "30" Then
            Dim newaddr As String = ""
            ' Only an absolute http(s) Location is accepted; a relative one leaves newaddr empty,
            ' so the crawl continues with the typed address without asking.
            For a = 0 To response.Headers.Keys.Count - 1
                If Strings.LCase(response.Headers.Keys(a).ToString) = "location" Then
                    newaddr = response.Headers(a).ToString
                    If Strings.LCase(Strings.Left(newaddr, 7)) = "http://" Or Strings.LCase(Strings.Left(newaddr, 8)) = "https://" Then
                    Else
                        newaddr = ""
                    End If
                End If
            Next
            If Len(newaddr) > 0 Then
                Dim antwort
                If Form1.lang.Text = "1" Then
                    antwort = MsgBox("The specified URL """ + TextBox1.Text + """ is redirected to """ + newaddr + """." & vbCrLf & vbCrLf & "Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                Else
                    antwort = MsgBox("Die eingegebene URL """ + TextBox1.Text + """ wird weitergeleitet auf """ + newaddr + """." & vbCrLf & vbCrLf & "Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                End If
                If antwort = vbNo Then Exit Sub
                TextBox1.Text = newaddr
            End If
        End If
        ' The lists kept on Form41 hold the crawl state, so leftovers from an earlier run are
        ' cleared before anything is added.
        Form41.RichTextBox1.Text = ""
        Form41.listBlocked.Items.Clear()
        Form41.listDone.Items.Clear()
        Form41.listHTML.Items.Clear()

        If Strings.LCase(Strings.Left(TextBox1.Text, 6)) = "ftp://" Then
            If Form1.lang.Text = "1" Then
                MsgBox("FTP is not allowed here. Use the FTP function instead.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("FTP hier nicht erlaubt. Verwenden Sie stattdessen die FTP-Funktion.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        zähler = 0
        For x = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, x), 1) = "/" Then
                zähler = zähler + 1
            End If
            If zähler > 3 Then
                If Form1.lang.Text = "1" Then
                    MsgBox("Please enter the Domain without subfolders. For example:" + vbCrLf + vbCrLf + "https://www.example.com", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Bitte geben Sie die Domain ohne Unterordner ein. Zum Beispiel:" + vbCrLf + vbCrLf + "https://www.example.com", MsgBoxStyle.Information, Me.Text)
                End If
                Exit Sub
            End If
        Next
        ' While crawling, Escape triggers LinkLabel6, which only sets the cancel flag polled by
        ' the loop.
        Me.AcceptButton = Nothing
        Me.CancelButton = LinkLabel6
        Me.Cursor = Cursors.AppStarting
        Form1.startExtSignals()

        Dim RobotsTXT As String
        Dim gesperrt As Integer = 0
        zähler = 0
        For x = 1 To Len(TextBox1.Text)
            If Strings.Right(Strings.Left(TextBox1.Text, x), 1) = "/" Then
                zähler = zähler + 1
            End If
            If zähler = 3 Then
                RobotsTXT = Strings.Left(TextBox1.Text, x) & "robots.txt"
                thisDomain = Strings.Left(TextBox1.Text, x)
                Exit For
            End If
        Next
        ' Timeout in milliseconds: 5000 by default, 10000 for setting 1, 20000 for setting 2.
        Dim dwnl_timeout As Integer = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then dwnl_timeout = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then dwnl_timeout = 20000
        ' A stale file is removed first, so the existence check below only succeeds when this
        ' download really produced the file.
        File.SetAttributes(WorkDir & "~website_r.tmp", 0)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
        My.Computer.Network.DownloadFile(RobotsTXT, WorkDir & "~website_r.tmp", "", "", False, dwnl_timeout, True)
        ' Without a robots.txt nothing is added to listBlocked and every path counts as allowed.
        If My.Computer.FileSystem.FileExists(WorkDir & "~website_r.tmp") Then
            Dim zeile As String
            Dim jaAlles As Integer = 0
            FileOpen(1, WorkDir & "~website_r.tmp", OpenMode.Input)
            Do Until EOF(1)
                zeile = LineInput(1)
                ' The flag turns on at a "User-agent:" line naming "*" or this program, with up to
                ' ten spaces after the colon. It never turns off again, so every Disallow line
                ' after that point is collected, including those in later groups.
                If Strings.LCase(zeile) = "user-agent:*" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent: *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:  *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:   *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:    *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:     *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:      *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:       *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:        *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:         *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:          *" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent: operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:  operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:   operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:    operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:     operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:      operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:       operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:        operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:         operation center platform" Then jaAlles = 1
                If Strings.LCase(zeile) = "user-agent:          operation center platform" Then jaAlles = 1
                If jaAlles = 1 Then
                    ' The rule value starts at the first non-space after column 9 and ends at the
                    ' last non-space of the line.
                    If Strings.LCase(Strings.Left(zeile, 9)) = "disallow:" Then
                        Dim d As Integer = 0
                        Dim ende As Integer = 0
                        For y = 10 To Len(zeile)
                            If Strings.Right(Strings.Left(zeile, y), 1) = " " Then
                            Else
                                d = y
                                Exit For
                            End If
                        Next
                        For y = Len(zeile) To 1 Step -1
                            If Strings.Right(Strings.Left(zeile, y), 1) = " " Then
                            Else
                                ende = y
                                Exit For
                            End If
                        Next
                        Dim stor As String = ""
                        ' For "Disallow:  /private/  " the value starts at 12 and ends at 20,
                        ' giving "/private/".
                        stor = Strings.Right(Strings.Left(zeile, ende), ende - d + 1)
                        If Strings.Right(stor, 2) = "/*" Then stor = Strings.Left(stor, Len(stor) - 1)
                        If Strings.Right(stor, 1) = "$" Then stor = Strings.Left(stor, Len(stor) - 1)
                        Form41.listBlocked.Items.Add(stor)
                        ' A rule of "/" bars the whole site, so the crawl is refused after the
                        ' file has been closed and deleted.
                        If stor = "/" Then
                            gesperrt = 1
                        End If
                    End If
                End If
            Loop
            FileClose(1)
            File.SetAttributes(WorkDir + "~website_r.tmp", 0)
            My.Computer.FileSystem.DeleteFile(WorkDir & "~website_r.tmp")
            If gesperrt = 1 Then
                Me.Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If

        End If

        'robots.txt reset
        RobotsDisallow = 0
        ' The start address itself is also tested against the collected rules, e.g. a typed
        ' address inside a disallowed folder.
        checkForRobotsDisallow(TextBox1.Text)
        If RobotsDisallow = 1 Then
            Me.Cursor = Cursors.Arrow
            If Form1.lang.Text = "1" Then
                MsgBox("The policies of this web site do not allow automated access.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Die Richtlinien dieser Website erlauben keinen automatisierten Zugriff.", MsgBoxStyle.Critical, Me.Text)
            End If
            Exit Sub
        End If

        ' Hides the address step and shows the progress step before the long crawl begins.
        Step0.Visible = False

        If Form1.lang.Text = "1" Then
            Label3.Text = "Reading " + TextBox1.Text + "..."
        Else
            Label3.Text = "Einlesen von " + TextBox1.Text + "..."
        End If
        Label3.Refresh()
        Label7.Text = ""
        Step1.Visible = True
        Application.DoEvents()
        anzahlDateien = 0

        ' Reads the start page, which fills listHTML with the first links to follow.
        readURL(TextBox1.Text)

10:
        ' Drops entries at the head of the queue that were already read. Links are queued whenever
        ' they are not yet done, so duplicates can sit in the queue and are skipped here.
        If Form41.listHTML.Items.Count > 0 Then
            If Form41.listDone.Items.Contains(Form41.listHTML.Items(0).ToString) = True Then
                Form41.listHTML.Items.Remove(Form41.listHTML.Items(0).ToString)
                GoTo 10
            End If
        End If
        If Form1.lang.Text = "1" Then
            Label3.Text = "Reading " + Form41.listHTML.Items(0).ToString + "..."
        Else
            Label3.Text = "Einlesen von " + Form41.listHTML.Items(0).ToString + "..."
        End If
        Label3.Refresh()
        ' The page read here stays at the head of the queue, but readURL adds it to listDone, so
        ' the purge at label 10 removes it on the next round.
        readURL(Form41.listHTML.Items(0).ToString)
        ' The bar maximum is the queue length capped at 300, matching the stop at 300 pages read.
        Dim max As String = Form41.listHTML.Items.Count.ToString.ToString
        If Form41.listHTML.Items.Count > 300 Then
            max = "300"
        End If
        ProgressBar1.Maximum = max
        ProgressBar1.Value = anzahlDateien
        If Form1.lang.Text = "1" Then
            Label7.Text = anzahlDateien.ToString + "/" + max + " read"
        Else
            Label7.Text = anzahlDateien.ToString + "/" + max + " eingelesen"
        End If
        Application.DoEvents()
        ' Leaves the loop on cancel, at 300 pages, or when no queued address remains.
        If abbruch = 1 Then GoTo 20
        If anzahlDateien >= 300 Then GoTo 20
        If Form41.listHTML.Items.Count > 0 Then GoTo 10
20:     Me.Cursor = Cursors.Arrow
        If abbruch = 1 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        Step1.Visible = False
        ' Links and images are added checked, so an empty checked list means nothing usable was
        ' found.
        If CheckedListBox1.CheckedItems.Count = 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox("The web site could not be read.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Die Website konnte nicht eingelesen werden.", MsgBoxStyle.Information, Me.Text)
            End If
            Timer1.Enabled = False
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "website")
            ' The timestamp is removed before a fresh instance is started with "/website", so that
            ' instance does not take it for a running copy and quit.
            Shell("""" + My.Application.Info.DirectoryPath + "\OCx64Ext.exe"" /website", AppWinStyle.NormalFocus)
            Application.Exit()
            Exit Sub
        End If
        ' Step 2 lets Enter start the download and Escape close via Button1.
        Step2.Visible = True
        Me.AcceptButton = LinkLabel4
        Me.CancelButton = Button1
        updateStatus()
        Form1.extSignalAuswertung(1)
    End Sub
    ''' <summary>
    ''' Only a left click acts; every entry is checked and the count label refreshed.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        For x = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(x, True)
        Next
        updateStatus()
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        For x = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(x, False)
        Next
        updateStatus()
    End Sub
    ''' <summary>
    ''' Builds the count text with plural endings: German "en" gives "Dateien", English "s" gives
    ''' "Files", and exactly one keeps the singular, e.g. "1 File selected" or "3 Dateien
    ''' ausgewählt".
    ''' </summary>
    Sub updateStatus()
        On Error Resume Next
        Dim ending As String = "en"
        If Form1.lang.Text = "1" Then ending = "s"
        If CheckedListBox1.CheckedItems.Count = 1 Then ending = ""
        If Form1.lang.Text = "1" Then
            Label5.Text = CheckedListBox1.CheckedItems.Count.ToString + " File" + ending + " selected"
        Else
            Label5.Text = CheckedListBox1.CheckedItems.Count.ToString + " Datei" + ending + " ausgewählt"
        End If
    End Sub

    ''' <summary>
    ''' The chosen folder always gets a trailing "\" so file names can be appended directly.
    ''' </summary>
    Private Sub LinkLabel5_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Dim pfad2 As String = FolderBrowserDialog1.SelectedPath
            If Strings.Right(pfad2, 1) = "\" Then Else pfad2 = pfad2 & "\"
            TextBox2.Text = pfad2
        End If
    End Sub

    ''' <summary>
    ''' Writes "HH:mm" from TimeString at most once per minute change; Load of another instance
    ''' compares against this value.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub

        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "website", lastTS)
    End Sub

    ''' <summary>
    ''' Sets RobotsDisallow to 1 when adr matches any path in listBlocked, segment by segment, with
    ''' "*" as a wildcard inside a segment. adr can be a full URL or a path beginning with "/".
    ''' </summary>
    Sub checkForRobotsDisallow(adr As String)
        On Error Resume Next

        Dim RobotsTXT As String
        If Strings.Left(adr, 1) = "/" Then
        Else
            RobotsTXT = ""
            Dim zähler As Integer = 0
            For x = 1 To Len(adr)
                If Strings.Right(Strings.Left(adr, x), 1) = "/" Then
                    zähler = zähler + 1
                End If
                If zähler = 3 Then
                    RobotsTXT = Strings.Left(adr, x)
                    Exit For
                End If
            Next
        End If

2:      Dim arr(99999) As String
        Dim k As Object
        Dim k5 As Object
        Dim b2 As Object
        ' Each blocked rule is tested on its own, and a single match is enough to set the flag.
        For y = 0 To Form41.listBlocked.Items.Count - 1

            Dim j2 As Object = 1
            Dim arr2(100) As String
            Dim arr3(100) As String
            Dim j As Object = 0
            Dim Domain As String
            If Strings.Left(adr, 1) = "/" Then
                Domain = adr
            Else
                Domain = Strings.Right(adr, Len(adr) - Len(RobotsTXT) + 1)
            End If
            Dim Domain2 As String = Form41.listBlocked.Items(y).ToString
            If Strings.Left(Domain, 1) = "/" Then Else Domain = "/" + Domain
            If Strings.Left(Domain2, 1) = "/" Then Else Domain2 = "/" + Domain2
            Dim k2 As Object = 0
            Dim j3 As Object = 1
            ' Splits a path into segments that keep their own slashes: "/a/b.html" gives arr2(0) =
            ' "/a/" and arr2(1) = "/b.html"; "/" alone gives no segments.
            For b = 2 To Len(Domain)
                If Strings.Right(Strings.Left(Domain, b), 1) = "/" Then
                    arr2(k2) = "/" + Strings.Right(Strings.Left(Domain, b), b - j3)
                    j3 = b
                    k2 = k2 + 1
                End If
                If b = Len(Domain) Then
                    If Strings.Right(Strings.Left(Domain, b), 1) = "/" Then
                    Else
                        arr2(k2) = "/" + Strings.Right(Strings.Left(Domain, b), b - j3)
                        k2 = k2 + 1
                    End If
                End If
            Next
            j = 0
            Dim k4 As Object = 1
            For b = 2 To Len(Domain2)
                If Strings.Right(Strings.Left(Domain2, b), 1) = "/" Then
                    arr3(j) = "/" + Strings.Right(Strings.Left(Domain2, b), b - k4)
                    k4 = b
                    j = j + 1
                End If
                If b = Len(Domain2) Then
                    If Strings.Right(Strings.Left(Domain2, b), 1) = "/" Then
                    Else
                        arr3(j) = "/" + Strings.Right(Strings.Left(Domain2, b), b - k4)
                        j = j + 1
                    End If
                End If
            Next
            ' k records whether the rule ends in "/", i.e. names a folder rather than a file
            ' prefix.
            If Strings.Right(Domain2, 1) = "/" Then k = 1 Else k = 0
            ' Segment n of the rule is compared with segment n of the path, so rule "/private/"
            ' matches path "/private/x.html" because " /private/" contains "/private/".
            For b2 = 0 To j - 1
                k5 = 0
                Array.Clear(arr, 0, arr.Length)
                ' Cuts a rule segment at every "*": "/img*.png" gives arr(0) = "/img" and arr(1) =
                ' ".png", with k5 = 1 stars.
                For b = 1 To Len(arr3(b2))
                    If Strings.Right(Strings.Left(arr3(b2), b), 1) = "*" Then
                        k5 = k5 + 1
                    Else
                        arr(k5) = arr(k5) + Strings.Right(Strings.Left(arr3(b2), b), 1)
                    End If
                Next
                If k = 1 Then
                    For x1 = 0 To k5
                        Dim plus As Object = 0
                        ' Each piece only has to occur somewhere in the space-prefixed segment,
                        ' ignoring case, so "/priv" also matches "/private/". An empty piece, as
                        ' left by a trailing "*", always matches.
                        plus = InStr(1, " " + arr2(b2), arr(x1), vbTextCompare)

                        If plus = 0 Then
                            j2 = 0
                        End If
                    Next
                Else
                    For x1 = 0 To k5
                        Dim plus As Object = 0
                        plus = InStr(1, " " + arr2(b2), arr(x1), vbTextCompare)

                        If plus = 0 Then
                            j2 = 0
                        End If
                    Next
                End If
            Next
            ' For a rule not ending in "/", the last rule segment is tested once more with the
            ' pieces from the final pass of the loop.
            If k = 1 Then
            Else
                b2 = j - 1
                For x1 = 0 To k5
                    Dim plus As Object = 0
                    plus = InStr(1, " " + arr2(b2), arr(x1), vbTextCompare)

                    If plus = 0 Then
                        j2 = 0
                    End If
                Next
            End If
            ' j2 starts at 1 and is cleared by any missing piece, so it survives only if every
            ' segment of this rule matched.
            If j2 = 1 Then
                RobotsDisallow = 1
            End If
        Next

    End Sub


    ''' <summary>
    ''' Downloads one page, collects same-site links (queued for crawling and offered for download)
    ''' and images (offered only), then marks the page done and counts it.
    ''' </summary>
    Sub readURL(adr As String)
        On Error Resume Next

        RobotsDisallow = 0
        checkForRobotsDisallow(adr)
        ' A disallowed page counts as done, so the crawl moves on to the next address.
        If RobotsDisallow = 1 Then
            Form41.listDone.Items.Add(adr)
            Exit Sub
        End If

        ' Same timeout levels as in step 1: 5, 10 or 20 seconds.
        Dim dwnl_timeout As Integer = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then dwnl_timeout = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then dwnl_timeout = 20000
        File.SetAttributes(WorkDir + "~website.tmp", 0)
        My.Computer.FileSystem.DeleteFile(WorkDir + "~website.tmp")
        My.Computer.Network.DownloadFile(adr, WorkDir + "~website.tmp", "", "", False, dwnl_timeout, True)
        ' A page that could not be loaded is read as empty, not as the page before it.
        Form41.RichTextBox1.Text = ""
        ' The page is loaded as plain text, so the tag scans below see the raw HTML.
        Form41.RichTextBox1.LoadFile(WorkDir + "~website.tmp", RichTextBoxStreamType.PlainText)
        File.SetAttributes(WorkDir + "~website.tmp", 0)
        My.Computer.FileSystem.DeleteFile(WorkDir + "~website.tmp")

        Dim text As String
        Dim a As Integer = 1
        ' Milliseconds since a fixed UTC date; only the difference matters, so the UI is pumped at
        ' most every three seconds while the page is scanned.
        Dim timestamp = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
10:     If timestamp + 3000 < (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            timestamp = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            Application.DoEvents()
        End If
        ' On cancel the page is left without being marked done or counted.
        If abbruch = 1 Then Exit Sub
        Dim s1 As Object = 0 'Pos
        Dim s2 As Object         'Pos B
        Dim s4 As Object         'Pos C
        Dim s5 As Object = 0 'boolean
        Dim outstr As Object
        ' Searches case-insensitively for the next "<a" from position a, which advances past every
        ' tag already handled.
        s1 = InStr(a, Form41.RichTextBox1.Text, "<" + "a", vbTextCompare)
        ' A copy without spaces and with " turned into ' lets one spelling of each robots meta tag
        ' cover the common ways of writing it.
        text = Form41.RichTextBox1.Text.Replace(" ", "")
        text = text.Replace("""", "'")
        ' A robots meta tag with noindex clears s1, so no links are harvested from this page;
        ' images are still collected below.
        If InStr(1, text, "<" + "meta" + "name=" + "'" + "robots" + "'" + "content=" + "'" + "noindex") > 0 Then s1 = 0
        If InStr(1, text, "<" + "meta" + "name=" + "'" + "robots" + "'" + "content=" + "'" + "nofollow,noindex") > 0 Then s1 = 0
        If InStr(1, text, "<" + "meta" + "content=" + "'" + "noindex" + "'" + "name=" + "'" + "robots" + "'") > 0 Then s1 = 0
        If InStr(1, text, "<" + "meta" + "content=" + "'" + "noindex,nofollow" + "'" + "name=" + "'" + "robots'") > 0 Then s1 = 0
        If InStr(1, text, "<" + "meta" + "content=" + "'" + "nofollow,noindex" + "'" + "name=" + "'" + "robots'") > 0 Then s1 = 0

        If s1 > 0 Then
            ' outstr is the tag from just after "<" up to the next ">", e.g. "  a href='x.html'>",
            ' with two spaces in front.
            s2 = InStr(s1 + 1, Form41.RichTextBox1.Text, ">", vbTextCompare)
            outstr = "  " + Strings.Right(Strings.Left(Form41.RichTextBox1.Text, s2), s2 - s1)
            a = s1 + 1
            s4 = 0
            ' Only the text from " href" on is scanned, so quotes in earlier attributes are
            ' ignored.
            s4 = InStr(1, outstr, " href", vbTextCompare)
            If s4 > 0 Then

                Dim zustand As Object = 0
                Dim vorerstErfolg As String = ""
                ' zustand flips on each ' or ", so only the characters between the first two
                ' quotes after href are collected; an unquoted value yields nothing.
                For sero = s4 To Len(outstr)
                    If zustand = 1 Then
                        If Strings.Right(Strings.Left(outstr, sero), 1) = """" Or Strings.Right(Strings.Left(outstr, sero), 1) = "'" Then
                        Else
                            vorerstErfolg = vorerstErfolg + Strings.Right(Strings.Left(outstr, sero), 1)
                        End If
                    End If
                    If Strings.Right(Strings.Left(outstr, sero), 1) = """" Or Strings.Right(Strings.Left(outstr, sero), 1) = "'" Then
                        If zustand = 0 Then
                            zustand = 1
                        Else
                            zustand = 0
                            ' Empty values and in-page anchors starting with "#" or "&" are
                            ' skipped.
                            If vorerstErfolg = "" Or Strings.Left(vorerstErfolg, 1) = "#" Or Strings.Left(vorerstErfolg, 1) = "&" Then
                            Else
                                Dim queryPos As Object = 0
                                ' Query and fragment are cut off, so "page.html?x=1#top" becomes
                                ' "page.html" and is queued only once.
                                queryPos = InStr(1, vorerstErfolg, "?", vbTextCompare)
                                If queryPos > 0 Then
                                    vorerstErfolg = Strings.Left(vorerstErfolg, queryPos - 1)
                                End If
                                Dim fragmentPos As Object = 0
                                fragmentPos = InStr(1, vorerstErfolg, "#", vbTextCompare)
                                If fragmentPos > 0 Then
                                    vorerstErfolg = Strings.Left(vorerstErfolg, fragmentPos - 1)
                                End If
                                If Strings.Left(vorerstErfolg, 9) = "../../../" Then
                                    Dim jTemp As Object = 0
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 9)
                                    Dim tempStr As String = ""
                                    For xTemp = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                            jTemp = jTemp + 1
                                            If jTemp = 4 Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                vorerstErfolg = tempStr & vorerstErfolg
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(vorerstErfolg, 6) = "../../" Then
                                    Dim jTemp As Object = 0
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 6)
                                    Dim tempStr As String = ""
                                    For xTemp = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                            jTemp = jTemp + 1
                                            If jTemp = 3 Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                vorerstErfolg = tempStr & vorerstErfolg
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(vorerstErfolg, 3) = "../" Then
                                    Dim jTemp As Object = 0
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 3)
                                    Dim tempStr As String = ""
                                    For xTemp = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                            jTemp = jTemp + 1
                                            If jTemp = 2 Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                vorerstErfolg = tempStr & vorerstErfolg
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If


                                ' "./x" is reduced to "x", which the relative branch below places
                                ' beside the current page.
                                If Strings.Left(vorerstErfolg, 2) = "./" Then
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 2)
                                End If

                                ' A scheme-relative "//host/path" takes the scheme of the page it
                                ' was found on.
                                If Strings.Left(vorerstErfolg, 2) = "//" Then
                                    If Strings.LCase(Strings.Left(adr, 7)) = "http://" Then vorerstErfolg = "http:" + vorerstErfolg
                                    If Strings.LCase(Strings.Left(adr, 8)) = "https://" Then vorerstErfolg = "https:" + vorerstErfolg
                                End If
                                If Strings.Left(vorerstErfolg, 1) = "/" Then
                                    vorerstErfolg = Strings.Left(thisDomain, Len(thisDomain) - 1) + vorerstErfolg
                                End If

                                If Strings.LCase(Strings.Left(vorerstErfolg, 7)) = "http://" Or Strings.LCase(Strings.Left(vorerstErfolg, 8)) = "https://" Or Strings.LCase(Strings.Left(vorerstErfolg, 6)) = "ftp://" Then
                                Else
                                    Dim tempStr As String = ""
                                    If Strings.Right(adr, 1) = "/" Then
                                        tempStr = Strings.Left(adr, Len(adr) - 1)
                                    Else
                                        For xTemp = Len(adr) To 1 Step -1
                                            If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    If Len(tempStr) > 0 Then
                                        If Strings.Right(tempStr, 1) = "/" Then tempStr = Strings.Left(tempStr, Len(tempStr) - 1)
                                        vorerstErfolg = tempStr & "/" & vorerstErfolg
                                    End If
                                End If

                                For i = 0 To Form41.listBlocked.Items.Count - 1
                                    If Strings.LCase(Strings.Left(vorerstErfolg, Len(thisDomain) - 1 + Len(Form41.listBlocked.Items(i).ToString))) = Strings.LCase(Strings.Left(thisDomain, Len(thisDomain) - 1) + Form41.listBlocked.Items(i).ToString) Then
                                        vorerstErfolg = ""
                                    End If
                                Next
                                ' Only addresses starting with thisDomain (same scheme and host,
                                ' ignoring case) are used; unread ones are queued, and each
                                ' address is offered checked once.
                                If Strings.LCase(Strings.Left(vorerstErfolg, Len(thisDomain))) = Strings.LCase(thisDomain) Then
                                    If Form41.listDone.Items.Contains(vorerstErfolg) = False Then
                                        Form41.listHTML.Items.Add(vorerstErfolg)
                                    End If
                                    If CheckedListBox1.Items.Contains(vorerstErfolg) = False Then
                                        CheckedListBox1.Items.Add(vorerstErfolg, True)
                                    End If
                                End If
                            End If
                            ' After one link the tag is finished and the search resumes at label
                            ' 10 from position a.
                            GoTo 10
                        End If
                    End If
                Next
            End If
            GoTo 10
        Else

        End If

        ' Second scan over the same page text, starting again at the top, for "<img" tags and
        ' their src values.
        a = 1
20:     s1 = InStr(a, Form41.RichTextBox1.Text, "<" + "im" + "g", vbTextCompare) 'Pos
        If s1 > 0 Then
            s2 = InStr(s1 + 1, Form41.RichTextBox1.Text, ">", vbTextCompare) 'Pos B
            outstr = "  " + Strings.Right(Strings.Left(Form41.RichTextBox1.Text, s2), s2 - s1)
            a = s1 + 1
            s4 = 0
            ' Values are read and resolved exactly as for links, but image addresses are neither
            ' queued for crawling nor compared with the blocked paths; they only become download
            ' candidates.
            s4 = InStr(1, outstr, " src", vbTextCompare)
            If s4 > 0 Then

                Dim zustand As Object = 0
                Dim vorerstErfolg As String = ""
                For sero = s4 To Len(outstr)
                    If zustand = 1 Then
                        If Strings.Right(Strings.Left(outstr, sero), 1) = """" Or Strings.Right(Strings.Left(outstr, sero), 1) = "'" Then
                        Else
                            vorerstErfolg = vorerstErfolg + Strings.Right(Strings.Left(outstr, sero), 1)
                        End If
                    End If
                    If Strings.Right(Strings.Left(outstr, sero), 1) = """" Or Strings.Right(Strings.Left(outstr, sero), 1) = "'" Then
                        If zustand = 0 Then
                            zustand = 1
                        Else
                            zustand = 0
                            If vorerstErfolg = "" Or Strings.Left(vorerstErfolg, 1) = "#" Or Strings.Left(vorerstErfolg, 1) = "&" Then
                            Else
                                Dim queryPos As Object = 0
                                queryPos = InStr(1, vorerstErfolg, "?", vbTextCompare)
                                If queryPos > 0 Then
                                    vorerstErfolg = Strings.Left(vorerstErfolg, queryPos - 1)
                                End If
                                Dim fragmentPos As Object = 0
                                fragmentPos = InStr(1, vorerstErfolg, "#", vbTextCompare)
                                If fragmentPos > 0 Then
                                    vorerstErfolg = Strings.Left(vorerstErfolg, fragmentPos - 1)
                                End If

                                If Strings.Left(vorerstErfolg, 9) = "../../../" Then
                                    Dim jTemp As Object = 0
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 9)
                                    Dim tempStr As String = ""
                                    For xTemp = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                            jTemp = jTemp + 1
                                            If jTemp = 4 Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                vorerstErfolg = tempStr & vorerstErfolg
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(vorerstErfolg, 6) = "../../" Then
                                    Dim jTemp As Object = 0
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 6)
                                    Dim tempStr As String = ""
                                    For xTemp = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                            jTemp = jTemp + 1
                                            If jTemp = 3 Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                vorerstErfolg = tempStr & vorerstErfolg
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                                If Strings.Left(vorerstErfolg, 3) = "../" Then
                                    Dim jTemp As Object = 0
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 3)
                                    Dim tempStr As String = ""
                                    For xTemp = Len(adr) To 1 Step -1
                                        If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                            jTemp = jTemp + 1
                                            If jTemp = 2 Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                vorerstErfolg = tempStr & vorerstErfolg
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If


                                If Strings.Left(vorerstErfolg, 2) = "./" Then
                                    vorerstErfolg = Strings.Right(vorerstErfolg, Len(vorerstErfolg) - 2)
                                End If

                                If Strings.Left(vorerstErfolg, 2) = "//" Then
                                    If Strings.LCase(Strings.Left(adr, 7)) = "http://" Then vorerstErfolg = "http:" + vorerstErfolg
                                    If Strings.LCase(Strings.Left(adr, 8)) = "https://" Then vorerstErfolg = "https:" + vorerstErfolg
                                End If
                                If Strings.Left(vorerstErfolg, 1) = "/" Then
                                    vorerstErfolg = Strings.Left(thisDomain, Len(thisDomain) - 1) + vorerstErfolg
                                End If

                                If Strings.LCase(Strings.Left(vorerstErfolg, 7)) = "http://" Or Strings.LCase(Strings.Left(vorerstErfolg, 8)) = "https://" Or Strings.LCase(Strings.Left(vorerstErfolg, 6)) = "ftp://" Then
                                Else
                                    Dim tempStr As String = ""
                                    If Strings.Right(adr, 1) = "/" Then
                                        tempStr = Strings.Left(adr, Len(adr) - 1)
                                    Else
                                        For xTemp = Len(adr) To 1 Step -1
                                            If Strings.Right(Strings.Left(adr, xTemp), 1) = "/" Then
                                                tempStr = Strings.Left(adr, xTemp)
                                                Exit For
                                            End If
                                        Next
                                    End If
                                    If Len(tempStr) > 0 Then
                                        If Strings.Right(tempStr, 1) = "/" Then tempStr = Strings.Left(tempStr, Len(tempStr) - 1)
                                        vorerstErfolg = tempStr & "/" & vorerstErfolg
                                    End If
                                End If

                                ' Same-site images are offered checked once, using the same
                                ' containment test as links.
                                If Strings.LCase(Strings.Left(vorerstErfolg, Len(thisDomain))) = Strings.LCase(thisDomain) Then
                                    If CheckedListBox1.Items.Contains(vorerstErfolg) = False Then
                                        CheckedListBox1.Items.Add(vorerstErfolg, True)
                                    End If
                                End If

                            End If
                            GoTo 20
                        End If
                    End If
                Next
            End If
            GoTo 20
        Else

        End If

        ' Reached after both scans; marking the address done lets the crawl loop drop it from the
        ' queue.
        Form41.listDone.Items.Add(adr)
        anzahlDateien = anzahlDateien + 1
    End Sub

    ''' <summary>
    ''' The count is refreshed only in step 2, when the list is being edited.
    ''' </summary>
    Private Sub CheckedListBox1_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        On Error Resume Next
        If Step2.Visible = True Then Else Exit Sub
        updateStatus()
    End Sub

    ''' <summary>
    ''' Starts the external help program with the argument 58.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\OCHelp.exe"" 58", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Only sets the flag; the crawl loop sees it at its next DoEvents, and the link is disabled to
    ''' prevent a second click.
    ''' </summary>
    Private Sub LinkLabel6_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        abbruch = 1
        LinkLabel6.Enabled = False
    End Sub

    ''' <summary>
    ''' Step 3: saves and validates the target folder, warns before writing into a non-empty folder,
    ''' then downloads every checked address in list order.
    ''' </summary>
    Private Sub LinkLabel4_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Website_Pfad", TextBox2.Text)
        ' A missing folder is created, and a second existence check catches a failed creation,
        ' since errors are otherwise ignored here.
        If My.Computer.FileSystem.DirectoryExists(TextBox2.Text) = False Then
            My.Computer.FileSystem.CreateDirectory(TextBox2.Text)
            If My.Computer.FileSystem.DirectoryExists(TextBox2.Text) = False Then
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occured.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", MsgBoxStyle.Critical, Me.Text)
                End If
                Exit Sub
            End If
        End If
        ' pfad2 always ends in "\"; its first two characters, e.g. "D:", are what checkIfOptical
        ' receives.
        Dim pfad2 As String = TextBox2.Text
        If Strings.Right(pfad2, 1) = "\" Then Else pfad2 = pfad2 & "\"
        Form1.checkIfOptical(Strings.Left(pfad2, 2))
        If Form1.isOptical.Text = "1" Then
            If Form1.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        Dim zaehlerImOrdner As Integer = 0
        Dim tempErr As Integer = 0
        ' Dir lists entries including hidden, read-only, system files and folders; "." and ".."
        ' are ignored and the loop stops at the first real entry, so zaehlerImOrdner is only 0 or
        ' 1.
        Dim zaehlerImOrdnerName As String = Dir(pfad2 + "*.*", vbHidden + vbReadOnly + vbSystem + vbDirectory)
        Do Until zaehlerImOrdnerName = ""
            If zaehlerImOrdnerName = "." Or zaehlerImOrdnerName = ".." Then
            Else
                zaehlerImOrdner = zaehlerImOrdner + 1
                Exit Do
            End If
            zaehlerImOrdnerName = Dir()
        Loop
        If zaehlerImOrdner = 1 Then

            Dim antwort
            If Form1.lang.Text = "1" Then
                antwort = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                If antwort = vbNo Then Exit Sub
            Else
                antwort = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                If antwort = vbNo Then Exit Sub
            End If
        End If

        Me.Cursor = Cursors.AppStarting

        Form1.startExtSignals()
        ' During the download Escape triggers LinkLabel7, which sets cancel flag 2.
        Me.CancelButton = LinkLabel7
        Step2.Visible = False
        Label9.Text = ""
        Step3.Visible = True

        Dim dwnl_timeout As Integer = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then dwnl_timeout = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then dwnl_timeout = 20000

        ' The bar runs from 0 to count-1 because the value is set to the loop index, so the last
        ' file fills it.
        ProgressBar2.Maximum = CheckedListBox1.CheckedItems.Count - 1

        For i = 0 To CheckedListBox1.CheckedItems.Count - 1
            If Form1.lang.Text = "1" Then
                Label9.Text = "Downloading " + CheckedListBox1.CheckedItems(i) + "..."
            Else
                Label9.Text = "Herunterladen von " + CheckedListBox1.CheckedItems(i) + "..."
            End If
            Me.Refresh()
            Dim target As String = (Strings.Right(CheckedListBox1.CheckedItems(i).ToString, Len(CheckedListBox1.CheckedItems(i).ToString) - Len(thisDomain))).Replace("/", "\")
            ' Any target whose full path would fall outside the chosen folder is skipped.
            If Not IsInsideFolder(TextBox2.Text, TextBox2.Text + target) Then Continue For
            ' Creates every folder up to the last "\" of the target, e.g. "D:\Dl\a\" for
            ' "a\b.png".
            For x = Len(TextBox2.Text + target) To 1 Step -1
                If Strings.Right(Strings.Left(TextBox2.Text + target, x), 1) = "\" Then
                    My.Computer.FileSystem.CreateDirectory(Strings.Left(TextBox2.Text + target, x))
                    Exit For
                End If
            Next
10:         If Strings.Right(target, "1") = "\" Then target = target + "index.html"
            If target = "" Then target = "index.html"
            ' In a folder that already held files, an existing file's attributes are reset, so a
            ' read-only file of the same name does not block the overwrite.
            If zaehlerImOrdner = 1 Then File.SetAttributes(TextBox2.Text + target, 0)
            ' With On Error Resume Next a failed download leaves Err set, so it is cleared first
            ' and any failure after the call is recorded in tempErr.
            Err.Clear()
            My.Computer.Network.DownloadFile(CheckedListBox1.CheckedItems(i).ToString, TextBox2.Text + target, "", "", False, dwnl_timeout, True)
            If Err.Number > 0 Then
                tempErr = 1
            End If
            ProgressBar2.Value = i
            My.Application.DoEvents()
            ' DoEvents above lets a click on LinkLabel7 set the flag; the loop stops and the
            ' application ends after a message.
            If abbruch = 2 Then
                Exit For
            End If
        Next
        Me.Cursor = Cursors.Arrow
        If abbruch = 2 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
            End If
            Application.Exit()
            Exit Sub
        End If
        If Form1.lang.Text = "1" Then
            LinkLabel7.Text = "Done"
            Label9.Text = "Download completed."
        Else
            LinkLabel7.Text = "Fertig"
            Label9.Text = "Download abgeschlossen."
        End If
        ProgressBar2.Value = ProgressBar2.Maximum
        Me.AcceptButton = Nothing
        Me.CancelButton = Button1
        ' One failed file is enough to report failure, though the loop still finishes all the
        ' others.
        If tempErr <> 0 Then
            Form1.extSignalAuswertung(0)
            If Form1.lang.Text = "1" Then
                MsgBox("At least one download failed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Download ist fehlgeschlagen.", MsgBoxStyle.Critical, Me.Text)
            End If
        Else
            Form1.extSignalAuswertung(1)
        End If
    End Sub

    ''' <summary>
    ''' True only if candidate, after full-path normalisation, lies below baseDir, so "..\" segments
    ''' leaving the folder are rejected; any path that cannot be resolved also gives False.
    ''' </summary>
    Private Function IsInsideFolder(baseDir As String, candidate As String) As Boolean
        Try
            Dim fullBase As String = Path.GetFullPath(baseDir)
            ' The trailing separator keeps "D:\Dl" from accepting a sibling such as "D:\Dl2\x".
            If Not fullBase.EndsWith(Path.DirectorySeparatorChar.ToString) Then fullBase = fullBase & Path.DirectorySeparatorChar
            Return Path.GetFullPath(candidate).StartsWith(fullBase, StringComparison.OrdinalIgnoreCase)
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' After a finished download the link reads "Done" or "Fertig" and closes the form; before that
    ''' it asks the download loop to stop.
    ''' </summary>
    Private Sub LinkLabel7_LinkClicked(sender As Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If LinkLabel7.Text = "Fertig" Or LinkLabel7.Text = "Done" Then Me.Close() : Exit Sub
        abbruch = 2

    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which removes the timestamp and exits the application.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
