' Runs a small download manager: the user enters up to ten URLs and a destination folder, and each
' URL is checked and saved into that folder in turn, with its state shown as a row in a list. A
' per-minute time mark in the settings store shows that an instance is running. Load exits when
' the stored mark equals the current minute, and FormClosing removes the mark unless this instance
' was the one turned away. The last folder, the no-caching choice, the list font size and the
' download timeout come from settings under the same application key. Language, icon, DPI measure,
' the read-only drive check and the signal calls that bracket a download run are taken from Form1.
Imports Microsoft.Win32


Public Class Form16

    ''' <summary>
    ''' lastFontArt records which list font size is applied (1 for 9 pt, 0 for 8 pt) so Timer3 can
    ''' skip unchanged settings; lastTS0 becomes 1 only when Load exits because another instance
    ''' holds the time mark.
    ''' </summary>
    Dim lastFontArt, lastTS0
    Dim lastTS As String
    ''' <summary>
    ''' Stays 1 while Load sets CheckBox1 from settings, so that the CheckedChanged handler does not
    ''' show its info message then.
    ''' </summary>
    Dim startUp = 1
    ''' <summary>
    ''' Folder for the short-lived temporary URL file written and deleted by the download handler.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\"

    Private Sub Form16_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        Timer3.Enabled = False

        ' An instance that exited because another one holds the time mark must leave that mark
        ' alone, or the running instance would lose it.
        If lastTS0 = 1 Then

        Else

            ' Neuzustand in Registry schreiben
            DeleteSetting("Operation Center x64 Platform", "Timestamp", "download")

        End If

        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit() 'Mono raises FormClosing again from Exit

    End Sub

    ''' <summary>
    ''' The time mark is "HH:MM" from TimeString, rewritten each new minute by Timer1; a match with
    ''' the current minute means another window is live.
    ''' </summary>
    Private Sub Form16_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        On Error Resume Next

        ' Es darf immer nur eine Instanz von Reload geöfnnet sein.
        If (GetSetting("Operation Center x64 Platform", "Timestamp", "download", "") = Microsoft.VisualBasic.Left(TimeString, 5)) Then

            lastTS0 = 1
            Application.Exit()
            Exit Sub

        End If

        Me.Icon = Form1.Icon

        ' Pfad mit abschliessendem "\"
        Dim tempExt, ext As String
        ' Builds the default download folder as a sibling of the documents folder, e.g.
        ' "C:\Users\Me\Documents" gains a trailing "\", the backward scan from the second-to-last
        ' character finds the "\" before "Documents", giving "C:\Users\Me\", and then
        ' "C:\Users\Me\Downloads\".
        ext = FileIO.SpecialDirectories.MyDocuments
        If Microsoft.VisualBasic.Right(ext, 1) = "\" Then
        Else
            ext = ext + "\"
        End If
        tempExt = ""
        For i = Len(ext) - 1 To 1 Step -1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ext, i), 1) = "\" Then
                tempExt = Microsoft.VisualBasic.Left(ext, i)
                Exit For
            End If
        Next
        tempExt = tempExt + "Downloads\"
        ' On Linux the documents folder is the home and holds no "\": Downloads lies inside it.
        If tempExt = "Downloads\" Then tempExt = ext + tempExt

        ' A stored folder that no longer exists falls back to the derived default.
        TextBox2.Text = GetSetting("Operation Center x64 Platform", "Temporary", "Download_Pfad", tempExt)
        If System.IO.Directory.Exists(TextBox2.Text) = False Then
            TextBox2.Text = tempExt
        End If

        ' Setting CheckBox1 here fires CheckedChanged, which is why startUp is still 1 at this
        ' point.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Download_NoCaching", 0) = 1 Then
            CheckBox1.Checked = True
        End If

        ' Font_Size 9 or more picks a 9 pt list font, anything lower 8 pt; Timer3 later keeps this
        ' in step with the setting.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Me.ListView1.Font = New System.Drawing.Font(Me.ListView1.Font.Name, 9)
            lastFontArt = 1
        Else
            ListView1.Font = New System.Drawing.Font(Me.ListView1.Font.Name, 8)
            lastFontArt = 0
        End If

        ' Scales the first two column widths by the DPI percentage, e.g. at 150 a 120-pixel column
        ' becomes 180.
        If (Form1.dpiMeasure.Width > 100) Then
            For i = 0 To 1
                ListView1.Columns(i).Width = ListView1.Columns(i).Width * (Form1.dpiMeasure.Width / 100)
            Next
        End If


        If (Form1.lang.Text = "1") Then

            Me.Text = "Download Manager"
            Button2.Text = "Done"
            Label1.Text = "Enter up to ten URLs (one URL per line):"
            Label2.Text = "Destination folder:"
            Label3.Text = "10 URLs maximum"
            CheckBox1.Text = "Try to prevent caching"
            Label4.Text = "Your downloads:"

            LinkLabel1.Text = "select"
            LinkLabel3.Text = "Begin download"

            ' The English label text has a different width, so Label3 is moved to stay
            ' right-aligned within Step1.
            Label3.Left = Step1.Width - Label3.Width

        End If

        Me.Opacity = 1
        ' Calling the tick handler directly writes the time mark at once instead of waiting for
        ' the first timer interval.
        Timer1_Tick(Me, e)
        Timer1.Enabled = True
        Timer3.Enabled = True
        startUp = 0

    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next

        If e.Button <> System.Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        ' Opens the folder picker at the current folder if it exists, else at the desktop.
        If My.Computer.FileSystem.DirectoryExists(TextBox2.Text) Then
            FolderBrowserDialog1.SelectedPath = TextBox2.Text
        Else
            FolderBrowserDialog1.SelectedPath = FileIO.SpecialDirectories.Desktop
        End If
        Dim tempText As String
10:
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            tempText = FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(tempText, 1) = "\" Then
            Else
                tempText = tempText + "\"
            End If

            ' The first two characters of the chosen path (a drive such as "D:") are handed to
            ' Form1, which reports its result through Form1.isOptical.Text; "1" shows a message
            ' and reopens the picker, so the loop ends only with a usable folder or a cancel.
            Form1.checkIfOptical(Microsoft.VisualBasic.Left(tempText, 2))
            If Form1.isOptical.Text = "1" Then

                If (Form1.lang.Text = "1") Then
                    MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, Me.Text)
                End If

                GoTo 10

            End If
        Else
            Exit Sub
        End If
        TextBox2.Text = tempText

    End Sub

    ''' <summary>
    ''' Validates the URL list and folder, then works through up to ten URLs one at a time: checks
    ''' free space, probes the URL without following redirects, downloads with a progress dialog and
    ''' sets the row's status; a cancel jumps to label 20, any failure returns to the input step.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next

        If e.Button <> System.Windows.Forms.MouseButtons.Left Then
            Exit Sub
        End If

        ' Eingaben prüfen
        ' --> TextBox
        If TextBox1.Text = "" Then

            If (Form1.lang.Text = "1") Then
                MsgBox("You must specify at least one URL.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Sie müssen mindestens eine URL angeben.", MsgBoxStyle.Information, Me.Text)
            End If

            Exit Sub
        End If

        Dim b As Integer = 0

        ' Split is given the line break as a single character, so stray CR or LF characters may
        ' remain in each part; the Replace calls remove them. This array only serves validation;
        ' the URLs actually fetched are read back from the temporary file.
        Dim lines() As String = TextBox1.Text.Split(vbCrLf)

        Dim doppelt As Integer
        For i = 0 To lines.Count - 1
            lines(i) = lines(i).Replace(vbCr, "")
            lines(i) = lines(i).Replace(vbLf, "")
            lines(i) = lines(i).Replace("http://", "")
            If LCase(Microsoft.VisualBasic.Left(lines(i), 6)) = "ftp://" Then

                If (Form1.lang.Text = "1") Then
                    MsgBox("The FTP protocol is not supported by this function.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Das FTP-Protokoll wird von dieser Funktion nicht unterstützt.", MsgBoxStyle.Information, Me.Text)
                End If

                Exit Sub
            End If
        Next
        ' Compares every pair of distinct non-empty lines; any exact match sets doppelt and stops
        ' the run before anything is saved or fetched.
        For i1 = 0 To lines.Count - 1

            For i2 = 0 To lines.Count - 1

                If i1 <> i2 Then

                    If Len(lines(i1)) > 0 And Len(lines(i2)) > 0 Then
                        If lines(i1) = lines(i2) Then
                            doppelt = 1
                        End If
                    End If
                End If

            Next
        Next

        If doppelt = 1 Then

            If (Form1.lang.Text = "1") Then
                MsgBox("At least one URL was specified twice. Remove duplicate URLs and try again.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Mindestens eine URL wurde doppelt angegeben. Entfernen Sie doppelte URLs und wiederholen Sie den Vorgang.", MsgBoxStyle.Information, Me.Text)
            End If

            Exit Sub
        End If

        ' Ziel-Ordner
        Dim tempText As String
        tempText = TextBox2.Text
        If Microsoft.VisualBasic.Right(tempText, 1) = "\" Then
        Else
            tempText = tempText + "\"
        End If
        Dim tempDatei As String
        ' Dir returns the first file name matching in the folder, hidden, system and read-only
        ' files included; a non-empty result means the folder is not empty, and the user must
        ' confirm possible overwrites.
        tempDatei = Dir(tempText + "*.*", FileAttribute.Hidden + FileAttribute.System + FileAttribute.ReadOnly)
        If Len(tempDatei) > 0 Then

            If (Form1.lang.Text = "1") Then


                Dim a1
                a1 = MsgBox("The selected folder already contains files. Existing files with the same name will be overwritten. Do you want to continue?", MsgBoxStyle.Question + vbYesNo, Me.Text)
                If a1 = MsgBoxResult.No Then
                    Exit Sub
                End If

            Else

                Dim a1
                a1 = MsgBox("Der ausgewählte Ziel-Ordner enthält bereits Dateien. Etwaige vorhandene Dateien mit gleichem Namen werden überschrieben. Möchten Sie fortfahren?", MsgBoxStyle.Question + vbYesNo, Me.Text)
                If a1 = MsgBoxResult.No Then
                    Exit Sub
                End If

            End If

        End If
        Form1.startExtSignals()
        SaveSetting("Operation Center x64 Platform", "Temporary", "Download_Pfad", tempText)

        Step1.Visible = False
        Step2.Visible = True
        Panel1.Visible = True

        If CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "Download_NoCaching", 1)
        Else
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Download_NoCaching")
        End If
        SaveSetting("Operation Center x64 Platform", "Temporary", "Download_Pfad", TextBox2.Text)

        ' Arbeit
        ' --> Vorbereitung Daten
        ' --> URLs prüfen
        ' --> Anzahl abgeben

        Dim urlCount As Integer = 0
        ' Slots 1 to 10 are used; slot 0 stays empty.
        Dim url(10) As String

        ' --> Datei öffnen

        FileOpen(1, WorkDir + "\~download.tmp", OpenMode.Output)
        PrintLine(1, TextBox1.Text)
        FileClose(1)

        ' --> Liste initialisieren
        ListView1.Items.Clear()

        ' --> Datei öffnen
        FileOpen(1, WorkDir + "\~download.tmp", OpenMode.Input)

        ' --> URLs erfassen und eintragen
        For i1 = 1 To 10
            If EOF(1) = True Then
                Exit For
            End If
            url(i1) = LineInput(1)
            If url(i1) = "" Then
            Else
                If LCase(Microsoft.VisualBasic.Left(url(i1), 6)) = "ftp://" Or LCase(Microsoft.VisualBasic.Left(url(i1), 7)) = "http://" Or LCase(Microsoft.VisualBasic.Left(url(i1), 8)) = "https://" Then
                Else
                    url(i1) = "http://" + url(i1)
                End If

                If (Form1.lang.Text = "1") Then
                    ListView1.Items.Add(New ListViewItem(New String() {url(i1), "pending"}))
                Else
                    ListView1.Items.Add(New ListViewItem(New String() {url(i1), "ausstehend"}))
                End If

                urlCount = urlCount + 1
            End If
        Next
        FileClose(1)
        ' Attributes are reset to normal before deleting so that a read-only flag cannot block the
        ' delete.
        IO.File.SetAttributes(WorkDir + "\~download.tmp", vbNormal)
        My.Computer.FileSystem.DeleteFile(WorkDir + "\~download.tmp")

        ' --> Ziele ermitteln und speichern
        ' --> URLs einzeln prüfen, abrufen und bereitstellen
        ' --> Prüfung, ob Ziel-Ort ausreichend verfügbar
        ' --> Sperrung der EXTSignals bis Abschluss oder Abbruch

        Dim target As String
        Dim tempErr As Integer = 0
        ' zeile is the list row of url(zz): a blank slot has no row.
        Dim zeile As Integer = -1
        For zz = 1 To 10

            If url(zz) = "" Then
            Else
                zeile = zeile + 1

                Dim i1 As Integer
                target = ""
                For i1 = Len(url(zz)) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(url(zz), i1), 1) = "/" Then
                        target = Microsoft.VisualBasic.Right(url(zz), Len(url(zz)) - i1)
                        Exit For
                    End If
                Next

                ' // prüfen
5:

                If (Form1.lang.Text = "1") Then
                    ListView1.Items(zeile).SubItems(1).Text = "Download in progress"
                Else
                    ListView1.Items(zeile).SubItems(1).Text = "Download läuft"
                End If

                Dim tempSize As Long = 0
                Dim tempDriv As System.IO.DriveInfo
                Dim tempDrives() As System.IO.DriveInfo
                tempDrives = System.IO.DriveInfo.GetDrives
                For Each tempDriv In tempDrives
                    ' The drive is matched by comparing the first two characters of its name with
                    ' those of the destination folder; only a free space of exactly zero stops the
                    ' run and returns to the input step.
                    If LCase(Microsoft.VisualBasic.Left(tempDriv.ToString, 2)) = LCase(Microsoft.VisualBasic.Left(TextBox2.Text, 2)) Then
                        tempSize = tempDriv.TotalFreeSpace

                        If tempSize = 0 Then
                            If b = 0 Then
                                Form1.extSignalAuswertung(0)
                            End If

                            If (Form1.lang.Text = "1") Then
                                MsgBox("The destination drive does not have enough space", MsgBoxStyle.Critical, Me.Text)
                            Else
                                MsgBox("Das Ziellaufwerk verfügt nicht über ausreichend Speicherplatz.", MsgBoxStyle.Critical, Me.Text)
                            End If

                            Panel1.Visible = False
                            Step2.Visible = False
                            Step1.Visible = True
                            Exit Sub
                        End If
                    End If
                Next

                ' During the run, Enter triggers Button2, which exits the application.
                Me.AcceptButton = Button2

                ' // Download durchführen
                Dim tempNC As String
                tempNC = ""
                If CheckBox1.Checked = True Then
                    ' With no-caching on, a query parameter built from the current time parts is
                    ' appended, so each request URL differs from earlier ones and a cache is less
                    ' likely to answer it.
                    tempNC = "?nocaching_parameter=" + CInt(Now.Second * 16 + Now.Millisecond * 32 + Now.Minute * 64 + Now.Hour * 128 + Now.Day * 256 + Now.Year * 512 + Now.Month * 1024).ToString
                End If
                ' Clears the attributes of an existing file of the same name so it can be
                ' overwritten; if there is none, the failing call is passed over by On Error
                ' Resume Next.
                IO.File.SetAttributes(TextBox2.Text + target, vbNormal)
                Dim req As System.Net.HttpWebRequest = System.Net.WebRequest.Create(url(zz) + tempNC)
                ' Redirects are not followed, so a redirect answer shows up as its own status
                ' code.
                req.AllowAutoRedirect = False
                Dim res As System.Net.HttpWebResponse = req.GetResponse()
                res.Close()

                ' StatusCode is converted to its number as text: a status starting with "30" or
                ' equal to 404 marks the row failed and sets tempErr, and the file is not
                ' downloaded.
                If Microsoft.VisualBasic.Left(res.StatusCode, 2) = "30" Or Microsoft.VisualBasic.Left(res.StatusCode, 3) = "404" Then

                    If (Form1.lang.Text = "1") Then
                        ListView1.Items(zeile).SubItems(1).Text = "failed"
                    Else
                        ListView1.Items(zeile).SubItems(1).Text = "fehlgeschlagen"
                    End If

                    tempErr = 1

                Else

                    ' Timeout in milliseconds: 10 s by default, 20 s when Longer_Timeout is 1, 40
                    ' s when it is 2.
                    Dim tempTimeout = 10000

                    If (GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0)) = 1 Then
                        tempTimeout = 20000
                    End If
                    If (GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0)) = 2 Then
                        tempTimeout = 40000
                    End If

                    ' Clearing first ensures that the exception tests below see only errors raised
                    ' by this download.
                    Err.Clear()
                    My.Computer.Network.DownloadFile(url(zz) + tempNC, TextBox2.Text + target, "", "", True, tempTimeout, True, Microsoft.VisualBasic.FileIO.UICancelOption.ThrowException)
                    ' A cancel in the progress dialog raises OperationCanceledException.
                    If TypeOf Err.GetException() Is OperationCanceledException Then b = 1
                    ' Mono's run-time has no working progress dialog; the file is then fetched without it.
                    If TypeOf Err.GetException() Is NullReferenceException Then My.Computer.Network.DownloadFile(url(zz) + tempNC, TextBox2.Text + target, "", "", False, tempTimeout, True)

                    If b = 1 Then
                        If (Form1.lang.Text = "1") Then
                            ListView1.Items(zeile).SubItems(1).Text = "cancelled"
                        Else
                            ListView1.Items(zeile).SubItems(1).Text = "abgebrochen"
                        End If

                        GoTo 20
                    Else
                        ' Success is judged only by whether the target file now exists.
                        If My.Computer.FileSystem.FileExists(TextBox2.Text + target) Then

                            If (Form1.lang.Text = "1") Then
                                ListView1.Items(zeile).SubItems(1).Text = "completed"
                            Else
                                ListView1.Items(zeile).SubItems(1).Text = "abgeschlossen"
                            End If

                        Else

                            If (Form1.lang.Text = "1") Then
                                ListView1.Items(zeile).SubItems(1).Text = "failed"
                            Else
                                ListView1.Items(zeile).SubItems(1).Text = "fehlgeschlagen"
                            End If

                            tempErr = 1

                        End If
                    End If

                End If
            End If
10:
        Next

        ' A cancel never reaches this point, as it jumps to label 20; so this reports the overall
        ' result of a finished run, passing 0 after any failure or 1 when all succeeded to
        ' Form1.extSignalAuswertung while b is 0.
        If tempErr <> 0 Then

            If b = 0 Then
                Form1.extSignalAuswertung(0)
            End If

            If (Form1.lang.Text = "1") Then
                MsgBox("At least one download failed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens ein Download ist fehlgeschlagen.", MsgBoxStyle.Critical, Me.Text)
            End If

        Else
            If b = 0 Then
                Form1.extSignalAuswertung(1)
            End If
        End If

        ' After a failure the form returns to the input step; after success it stays on the result
        ' list and enables Button2.
        If tempErr <> 0 Then

            Panel1.Visible = False
            Step2.Visible = False
            Step1.Visible = True
            Me.AcceptButton = Nothing

        Else

            Button2.Enabled = True

        End If

        Exit Sub
20:
        ' Reached only by the jump taken when the user cancels the progress dialog; the rows
        ' fetched before keep their status, and the form returns to the input step.
        If (Form1.lang.Text = "1") Then
            MsgBox("Cancelled by user.", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
        End If

        Panel1.Visible = False
        Step2.Visible = False
        Step1.Visible = True

    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Closing runs FormClosing, which clears the time mark and exits the application.
        Me.Close()

    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        On Error Resume Next

        Application.Exit()

    End Sub

    ''' <summary>
    ''' Rewrites the time mark only when the "HH:MM" minute changes, so the setting is written at
    ''' most once per minute.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        If lastTS = Microsoft.VisualBasic.Left(TimeString, 5) Then
            Exit Sub
        Else
            lastTS = Microsoft.VisualBasic.Left(TimeString, 5)
            SaveSetting("Operation Center x64 Platform", "Timestamp", "download", lastTS)
        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next

        ' Ignores the change Load makes while restoring the saved choice.
        If startUp = 1 Then
            Exit Sub
        End If

        If CheckBox1.Checked = True Then
            ' The notice appears once; Download_NoCaching_Info is then set to 1 so it is not shown
            ' again.
            If GetSetting("Operation Center x64 Platform", "Temporary", "Download_NoCaching_Info", 0) = 0 Then

                If (Form1.lang.Text = "1") Then
                    MsgBox("Not all servers do support this feature. For more information, see help (F1).", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Nicht alle Server unterstützen diese Funktion. Weitere Informationen erhalten Sie in der Hilfe (F1).", MsgBoxStyle.Information, Me.Text)
                End If

                SaveSetting("Operation Center x64 Platform", "Temporary", "Download_NoCaching_Info", 1)
            End If
        Else

        End If

    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        If (Form1.lang.Text = "1") Then
            ' Launches the help program from the application folder, passing an argument that
            ' includes "EN" for English.
            Shell("""" + My.Application.Info.DirectoryPath + "\" + "ochelp.exe"" 17EN", vbNormalFocus)
        Else
            Shell("""" + My.Application.Info.DirectoryPath + "\" + "ochelp.exe"" 17", vbNormalFocus)
        End If

        Me.Cursor = Cursors.Arrow

    End Sub

    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        ' Polls the Font_Size setting and rebuilds the list font only when the setting no longer
        ' matches lastFontArt; a setting below 8 meets neither early exit and rebuilds the 8 pt
        ' font each tick.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then
            Exit Sub
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Me.ListView1.Font = New System.Drawing.Font(Me.ListView1.Font.Name, 9)
            lastFontArt = 1
        Else
            ListView1.Font = New System.Drawing.Font(Me.ListView1.Font.Name, 8)
            lastFontArt = 0
        End If

    End Sub

    Private Sub AllToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AllToolStripMenuItem.Click
        On Error Resume Next

        ' Select All works only while the input step is shown.
        If Step1.Visible = False Then
            Exit Sub
        End If

        TextBox1.SelectAll()
    End Sub

    Private Sub ListView1_DoubleClick(sender As System.Object, e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next

        Me.Cursor = Cursors.WaitCursor

        Dim target As String
        target = ""
        ' Gets the file name from the selected row's URL in the same way as the download loop,
        ' then opens that path in Explorer, quotes removed before the path is wrapped in quotes.
        For i1 = Len(ListView1.SelectedItems(0).Text) To 1 Step -1
            If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ListView1.SelectedItems(0).Text, i1), 1) = "/" Then
                target = Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, Len(ListView1.SelectedItems(0).Text) - i1)
                Exit For
            End If
        Next
5:
        Shell("explorer " + Chr(34) + Replace(TextBox2.Text + target, Chr(34), "") + Chr(34), vbNormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub


    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        On Error Resume Next

        ' A hidden box is used to count lines. One Replace pass turns each pair of line breaks
        ' into one, so a run of blank lines is only partly reduced; more than ten remaining lines
        ' shows the Label3 limit notice.
        countURLs.Text = TextBox1.Text
        countURLs.Text = countURLs.Text.Replace(vbCrLf & vbCrLf, vbCrLf)

        If countURLs.Lines.Count > 10 Then
            Label3.Visible = True
        Else
            Label3.Visible = False
        End If

    End Sub
End Class
