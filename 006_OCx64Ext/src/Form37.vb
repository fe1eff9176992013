''' <summary>
''' Records audio through the MCI waveaudio device under the alias "capture", saves it as a WAV
''' file, plays it back and lets the user start over. Button1 toggles between starting a capture and
''' stopping and saving it; the sample format comes from the stored Rec_Quality setting. Timer1
''' counts recorded seconds into countSec and Label1. Timer2 later uses that count to time playback
''' in the title bar. The shared flag recordingNow guards closing and Button2, and lastDN holds the
''' saved path that playback reads.
''' </summary>
Public Class Form37
    ''' <summary>
    ''' All but lastDN are late-bound Objects. recordingNow is 1 while a capture runs and 0
    ''' otherwise. countSecLast and countSecPlayLast hold the last wall-clock second seen, so each
    ''' timer counts once per change of second.
    ''' </summary>
    Dim countSec, countSecLast, countSecPlay, countSecPlayLast, recordingNow As Object, lastDN As String
    ''' <summary>
    ''' Returns 0 on success and an MCI error code otherwise; every call here passes Nothing for the
    ''' buffer, size and callback because no reply string is read.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("winmm.dll", EntryPoint:="mciSendString")> Private Shared Function mciSendString(ByVal command As String, ByVal buffer As System.Text.StringBuilder, ByVal bufferSize As Integer, ByVal hwndCallback As IntPtr) As Integer
    End Function
    Private Sub Form37_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Asks for confirmation only while recording; answering No cancels the close and leaves
        ' everything running.
        If recordingNow = 1 Then
            Dim x
            If Form1.lang.Text = "1" Then
                x = MsgBox("A recording is in progress. If you want to quit however?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            Else
                x = MsgBox("Zurzeit läuft eine Aufnahme. Möchten Sie trotzdem beenden?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
            End If
            If x = MsgBoxResult.Yes Then
            Else
                e.Cancel = True
                Exit Sub
            End If
            ' Clearing the flag stops a repeated FormClosing from prompting a second time.
            recordingNow = 0
        End If
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit() 'Mono raises FormClosing again from Exit
    End Sub
    Private Sub Form37_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        If Form1.lang.Text = "1" Then
            Text = "Audio Recording"
            LinkLabel1.Text = "Playback recording"
            LinkLabel2.Text = "Create another recording"
            LinkLabel3.Text = "Select recording quality"
        End If
        ' Recentres the controls, because their widths can change with the new captions.
        resizing()
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If recordingNow = 1 Then
            Timer1.Enabled = False
            recordingNow = 0
            ' Stop only halts input; the device stays open so the buffer can still be saved under
            ' the alias.
            mciSendString("stop capture", Nothing, Nothing, Nothing)
' Jump target for a retry: a failed save, or declining to discard, returns to the save dialog. The
' recording is dropped only on an explicit Yes.
save:
            If Form1.lang.Text = "1" Then
                SaveFileDialog1.Filter = "Wave Audio (*.wav)|*.wav|All files (*.*)|*.*"
            Else
                SaveFileDialog1.Filter = "Wave-Audio (*.wav)|*.wav|Alle Dateien (*.*)|*.*"
            End If
            SaveFileDialog1.DefaultExt = "*.wav"
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                lastDN = SaveFileDialog1.FileName
                ' The path is wrapped in quotes so spaces survive in the MCI command; a nonzero
                ' result means the save failed.
                If mciSendString("save capture """ & lastDN & """", Nothing, Nothing, Nothing) <> 0 Then
                    If Form1.lang.Text = "1" Then MsgBox("The recording could not be saved.", MsgBoxStyle.Exclamation, Me.Text) Else MsgBox("Die Aufnahme konnte nicht gespeichert werden.", MsgBoxStyle.Exclamation, Me.Text)
                    GoTo save
                End If
                ' After a successful save Button1 is disabled, so a new recording must go through
                ' LinkLabel2. The playback links are shown instead.
                mciSendString("close capture", Nothing, Nothing, Nothing)
                resizing()
                Label1.Text = ""
                Button1.Enabled = False
                LinkLabel1.Visible = True
                LinkLabel2.Visible = True
                LinkLabel3.Visible = False
                Exit Sub
            Else
                Dim verwerfen
                If Form1.lang.Text = "1" Then
                    verwerfen = MsgBox("Do you really want to discard the recording?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                Else
                    verwerfen = MsgBox("Möchten Sie die Aufnahme wirklich verwerfen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text)
                End If
                ' On discard, Button1 stays enabled and execution falls through to close the
                ' device and reset the counter display.
                If verwerfen = MsgBoxResult.Yes Then
                    LinkLabel3.Visible = True
                Else
                    GoTo save
                End If
            End If
            mciSendString("close capture", Nothing, Nothing, Nothing)
            Label1.Text = "00:00:00"
        Else
            LinkLabel3.Visible = False
            ' The flag is set before the device opens, so closing or Button2 treats the form as
            ' recording from here on.
            recordingNow = 1

            Dim quality As String
            Dim mciResult As Integer
            mciResult = mciSendString("open new type waveaudio alias capture", Nothing, Nothing, Nothing)
            Console.WriteLine(mciResult)
            ' GetSetting reads the per-user VB program settings in the registry. Matching below
            ' ignores case. An empty value selects 48 kHz; any other unrecognised value sends no
            ' set command.
            quality = GetSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", "")
            mciSendString("open new type waveaudio alias capture", Nothing, Nothing, Nothing)
            If LCase(quality) = "11.025 khz, 8 bit, mono" Then mciSendString("set capture alignment 1 bitspersample 8 samplespersec 11025 channels 1 bytespersec 11025 time format milliseconds format tag pcm", Nothing, Nothing, Nothing)
            ' bytespersec is samplespersec × channels × bytes per sample, e.g. 32000 × 2 × 2 =
            ' 128000; alignment 4 is 2 channels × 2 bytes.
            If LCase(quality) = "32.000 khz, 16 bit, stereo" Then mciSendString("set capture alignment 4 bitspersample 16 samplespersec 32000 channels 2 bytespersec 128000 time format milliseconds format tag pcm", Nothing, Nothing, Nothing)
            If LCase(quality) = "44.100 khz, 16 bit, stereo" Then mciSendString("set capture alignment 4 bitspersample 16 samplespersec 44100 channels 2 bytespersec 176400 time format milliseconds format tag pcm", Nothing, Nothing, Nothing)
            If quality = "" Or LCase(quality) = "48.000 khz, 16 bit, stereo" Then mciSendString("set capture alignment 4 bitspersample 16 samplespersec 48000 channels 2 bytespersec 192000 time format milliseconds format tag pcm", Nothing, Nothing, Nothing)

            mciSendString("record capture", Nothing, Nothing, Nothing)
            ' Seeding countSecLast with the current second makes the first count wait until the
            ' clock's second changes.
            countSec = 0 : countSecLast = Now.Second
            Timer1.Enabled = True
        End If
    End Sub
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Ticks within the same wall-clock second are ignored; if ticks come more than a second
        ' apart, the skipped seconds are not counted.
        If countSecLast = Now.Second Then Exit Sub
        countSec += 1 : countSecLast = Now.Second
        Dim durr As TimeSpan = TimeSpan.FromSeconds(countSec)
        ' Building a Date from the ticks allows HH:mm:ss formatting, e.g. 3725 s gives 01:02:05.
        ' Only the hour of day is shown, so 24 hours or more wraps.
        Dim dur As Date = New Date(durr.Ticks)
        Label1.Text = dur.ToString("HH:mm:ss")
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        ' The playback state is read from the caption text, in either language.
        If LinkLabel1.Text = "Stop playback" Or LinkLabel1.Text = "Wiedergabe beenden" Then
            Timer2.Enabled = False
            My.Computer.Audio.Stop()
            If Form1.lang.Text = "1" Then
                Text = "Audio Recording"
                LinkLabel1.Text = "Playback recording"
            Else
                Text = "Audioaufnahme"
                LinkLabel1.Text = "Aufnahme anhören"
            End If
            resizing()
            Exit Sub
        Else
            If Form1.lang.Text = "1" Then LinkLabel1.Text = "Stop playback" Else LinkLabel1.Text = "Wiedergabe beenden"
            resizing()
            ' 99 can never equal Now.Second (0–59), so the first Timer2 tick updates at once.
            countSecPlay = 1 : countSecPlayLast = 99
            If Form1.lang.Text = "1" Then Text = "Audio Recording - 00:00:00" Else Text = "Audioaufnahme - 00:00:00"
            ' Audio.Play returns immediately and plays in the background; Timer2 only estimates
            ' when playback ends.
            My.Computer.Audio.Play(lastDN)
            Timer2.Enabled = True
        End If

    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        ' Stops any playback and returns the form to its ready-to-record layout.
        Timer2.Enabled = False
        My.Computer.Audio.Stop()
        If Form1.lang.Text = "1" Then
            Text = "Audio Recording"
            LinkLabel1.Text = "Playback recording"
        Else
            Text = "Audioaufnahme"
            LinkLabel1.Text = "Aufnahme anhören"
        End If
        resizing()
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        LinkLabel3.Visible = True
        Button1.Enabled = True
        Label1.Text = "00:00:00"
    End Sub
    Private Sub Button2_Click_1(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        If recordingNow = 1 Then
            ' While recording, Button2 acts as a stop and runs the same save flow instead of
            ' closing.
            Button1_Click(Me, e)
            Exit Sub
        End If
        Me.Close()
    End Sub
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' The title shows countSecPlay before it is incremented.
        If countSecPlayLast = Now.Second Then Exit Sub
        Dim durr As TimeSpan = TimeSpan.FromSeconds(countSecPlay)
        Dim dur As Date = New Date(durr.Ticks)
        If Form1.lang.Text = "1" Then
            Text = "Audio Recording - " & dur.ToString("HH:mm:ss")
        Else
            Text = "Audioaufnahme - " & dur.ToString("HH:mm:ss")
        End If
        countSecPlay += 1 : countSecPlayLast = Now.Second
        ' With countSec = 5, the title counts 00:00:01 to 00:00:06. The increment to 7 then
        ' exceeds 6 and resets the captions; the audio itself is not stopped here.
        If countSecPlay > countSec + 1 Then
            Timer2.Enabled = False
            If Form1.lang.Text = "1" Then
                Text = "Audio Recording"
                LinkLabel1.Text = "Playback recording"
            Else
                Text = "Audioaufnahme"
                LinkLabel1.Text = "Aufnahme anhören"
            End If
            resizing()
        End If
    End Sub
    Sub resizing() 'Process automatic resizing on Load and other potential occassions
        On Error Resume Next
        ' Each control is centred horizontally on half of widthMeasure's width.
        Button1.Left = widthMeasure.Width / 2 - Button1.Width / 2
        Label1.Left = widthMeasure.Width / 2 - Label1.Width / 2
        LinkLabel1.Left = widthMeasure.Width / 2 - LinkLabel1.Width / 2
        LinkLabel2.Left = widthMeasure.Width / 2 - LinkLabel2.Width / 2
        LinkLabel3.Left = widthMeasure.Width / 2 - LinkLabel3.Width / 2
    End Sub
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        ' initForm runs before the modal display, and this form waits until Form38 closes.
        Form38.initForm()
        Form38.ShowDialog()
    End Sub
    Private Sub HelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The quotes keep the path intact when the application directory contains spaces; 48 is
        ' passed as the helper's argument.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 48", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub
End Class
