Imports System
Imports System.Drawing.Drawing2D
Imports System.String
Imports System.IO
Imports Microsoft.VisualBasic.Devices
Imports System.Security.Cryptography
Imports SpeechLib
Imports System.Media
Imports System.Runtime.InteropServices

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the startup checks once: an optional first-run dialog, the activation marker, expiry by
    ''' fingerprint prefix, the unactivated-start flow, then the update and feedback reminders.
    ''' Every Exit Sub below skips all later steps.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        ' Any failing statement is skipped. For example, a missing OCx64.inf leaves di2 empty, so
        ' jdtte stays 0 and the unactivated path runs.
        On Error Resume Next
        ' The timer is switched off before any modal dialog. ShowDialog keeps pumping messages, so
        ' a timer that was still enabled could tick again during it and run this handler a second
        ' time.
        Timer6.Enabled = False
        ' The default is 0, so a missing Welcome_Window key shows the dialog.
        If GetSetting("Operation Center x64 Platform", "Settings", "Welcome_Window", 0) = 0 Then

            'Welcome Window
            Form54.ShowDialog()

            'But if the user selects EXIT in that window, quit the program...
            If later = 1 Then
                ' Application.Exit does not leave this method, so Exit Sub is needed to stop the
                ' remaining steps.
                Application.Exit()
                Exit Sub
            End If

            'When WelcomeScreen is closed, run
            Timer20.Enabled = True

        End If

        Dim FiSy() As IO.DriveInfo
        FiSy = IO.DriveInfo.GetDrives()
        Dim di As IO.DriveInfo

        Dim LoadingOnSource As Integer
        LoadingOnSource = 0
        ' Compares the first two characters of each drive root with the program folder,
        ' case-insensitively. For example, "d:\" and "D:\Apps" both give "d:". Only a match on a
        ' drive that is not Fixed (removable, optical, network) sets LoadingOnSource. A UNC
        ' program path starts with "\\", matches no drive and keeps 0.
        For Each di In FiSy
            If LCase(Strings.Left(di.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                If di.DriveType = IO.DriveType.Fixed Then
                Else
                    LoadingOnSource = 1
                End If
            End If
        Next

        Dim di2 As String
        Dim di3 As String
        di2 = ""
        di3 = ""
        Dim jdtte As Integer
        jdtte = 0

        ' Media that is not a fixed drive takes the marker from the first line of OCx64.inf,
        ' opened as file number 19 next to the executable. Local installs read it from the
        ' registry instead.
        If LoadingOnSource = 1 Then 'if it is loading on a different device, e.g. DVD
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Input)
            di2 = LineInput(19)
            di3 = LineInput(19)
            FileClose(19)
            If di2 = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
                jdtte = 1
            End If
        Else 'for local installations
            ' The default returned for a missing $$$ key differs from the compared value, so an
            ' absent key leaves jdtte at 0.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then
                jdtte = 1
            End If
        End If

        ' jdtte = 1 means the stored marker matched. The blocks inside can still revoke it.
        If jdtte = 1 Then
            ' jdtii is cleared only during three months of one fixed year. Outside that window the
            ' fingerprint test below applies.
            Dim jdtii As Integer
            jdtii = 1
            If Now.Year = 2018 Then
                If Now.Month = 4 Or Now.Month = 5 Or Now.Month = 6 Then
                    jdtii = 0
                End If
            End If

            If jdtii = 1 Then
                ' An exact fingerprint match resets $$$ to the unactivated marker, starts
                ' OCx64Ext.exe with /restart and quits. The next start then runs the jdtte = 0
                ' path.
                If GetSetting("Operation Center x64 Platform", "boot", "fingerprint", "") = "2222000161514" Then
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                    Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /restart", AppWinStyle.NormalFocus)
                    Application.Exit()
                    Exit Sub
                End If
            End If

            ' This block and the two after it share one shape. Each compares the first seven
            ' characters of the fingerprint with a prefix and has its own year limit. Past that
            ' limit it asks in the chosen language, optionally opens the website, resets the
            ' marker and calls Ende. Form2.lang.Text "1" gives English; any other text gives
            ' German.
            If Strings.Left(GetSetting("Operation Center x64 Platform", "boot", "fingerprint", ""), 7) = "9898922" Then
                If Now.Year > 2018 Then
                    Dim what As Object
                    If Form2.lang.Text = "1" Then
                        what = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "License expired")
                    Else
                        what = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Lizenz abgelaufen")
                    End If
                    ' MsgBox returns a MsgBoxResult. Comparing it with DialogResult.Yes works
                    ' because Yes is 6 in both enums.
                    If what = System.Windows.Forms.DialogResult.Yes Then
                        Shell("explorer ""https://www.vendor.example/""", AppWinStyle.NormalFocus)
                    End If
                    ' The marker is reset before Ende, so even if the program keeps running, the
                    ' next start treats it as unactivated.
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                    Ende()
                    Exit Sub
                End If
            End If

            If Strings.Left(GetSetting("Operation Center x64 Platform", "boot", "fingerprint", ""), 7) = "1819009" Then
                If Now.Year > 2019 Then
                    Dim what As Object
                    If Form2.lang.Text = "1" Then
                        what = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "License expired")
                    Else
                        what = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Lizenz abgelaufen")
                    End If
                    If what = System.Windows.Forms.DialogResult.Yes Then
                        Shell("explorer ""https://www.vendor.example/""", AppWinStyle.NormalFocus)
                    End If
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                    Ende()
                    Exit Sub
                End If
            End If

            If Strings.Left(GetSetting("Operation Center x64 Platform", "boot", "fingerprint", ""), 7) = "1920010" Then
                If Now.Year > 2020 Then
                    Dim what As Object
                    If Form2.lang.Text = "1" Then
                        what = MsgBox("Your license has expired. Please buy a new code if you want to continue using Operation Center. Do you want to be redirected to our website now?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "License expired")
                    Else
                        what = MsgBox("Ihre Lizenz ist abgelaufen. Bitte kaufen Sie einen neuen Code, wenn Sie Operation Center weiterin nutzen zu können. Möchten Sie jetzt zu unserer Website weitergeleitet werden?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Lizenz abgelaufen")
                    End If
                    If what = System.Windows.Forms.DialogResult.Yes Then
                        Shell("explorer ""https://www.vendor.example/""", AppWinStyle.NormalFocus)
                    End If
                    SaveSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800")
                    Ende()
                    Exit Sub
                End If
            End If

        End If

        If jdtte = 0 Then

' Control jumps back here while order stays 1, so Form39 can be shown repeatedly until order is
' cleared or Quit_all is set.
StartCheckDate:

            ' Both sides of And are evaluated. Day defaults to 22 and is compared numerically
            ' after string conversion. When Day is above 21 and No_Buy_Window_Today equals today's
            ' DateString, Form39 is skipped and wasShown is set instead.
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 And GetSetting("Operation Center x64 Platform", "Settings", "No_Buy_Window_Today", "") = DateAndTime.DateString Then
                wasShown = 1
                order = 0
                FreischaltcodeeingebenToolStripMenuItem.Visible = True
            Else
                Form39.ShowDialog()
            End If

            ' Quit_all = 1 ends the loop. Otherwise order, which unsetOrder clears, decides
            ' whether Form39 is shown again.
            If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Else
                If order = 1 Then GoTo StartCheckDate
            End If

            ' Every start that reaches Form39 raises Performance_Index by one. The new value is
            ' saved only while it is below 8. A stored 6 becomes 7 and is saved. A stored 7 gives
            ' 8, which is not saved and instead sets the quit flags, shows the message and exits.
            If wasShown = 1 Then
            Else

                Dim getPerf As String
                getPerf = GetSetting("Operation Center x64 Platform", "Settings", "Performance_Index", 0)
                getPerf = getPerf + 1
                If getPerf < 8 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Performance_Index", getPerf)
                End If
                If getPerf >= 8 Then
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
                    SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
                    If Form2.lang.Text = "1" Then
                        MsgBox("The license information is damaged or invalid. Please reinstall Operation Center.", MsgBoxStyle.Critical, "Error")
                    Else
                        MsgBox("Die Lizenzinformationen sind beschädigt oder ungültig. Bitte installieren Sie Operation Center neu.", MsgBoxStyle.Critical, "Fehler")
                    End If
                    Application.Exit()
                    Exit Sub
                End If
            End If

            ' Day above 21, or a missing Day key (default 22), disables the feature menu items
            ' through setF.
            If GetSetting("Operation Center x64 Platform", "Settings", "Day", 22) > 21 Then
                setF()
            End If

        End If

        ' The key name is built from the stored Version. Version "5" reads Urgent_v5, and an empty
        ' Version reads Urgent_v.
        Dim getsr As String
        getsr = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")
        If GetSetting("Operation Center x64 Platform", "Settings", "Urgent_v" & getsr, 0) = 1 Then
            ' Month_Update is stored here too, so the monthly check below does not also run this
            ' month.
            SaveSetting("Operation Center x64 Platform", "Settings", "Month_Update", DateAndTime.Now.Month.ToString)
            Dim msgb As Object
            If Form2.lang.Text = "1" Then
                msgb = MsgBox("An important update is available for this version. You will be redirected to the update page now. Please save your work before proceeding if the editor should be used.", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Check for Updates")
            Else
                msgb = MsgBox("Für diese Version ist ein wichtiges Update erhältlich. Sie werden jetzt zur Update-Seite weitergeleitet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren, falls der Editor geöffnet sein sollte.", MsgBoxStyle.Critical + MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Auf Aktualisierungen prüfen")
            End If
            ' Only OK opens the update page. Both answers then set Quit_all and Start_Uninst and
            ' exit.
            If msgb = vbOK Then
                If Form2.lang.Text = "1" Then
                    Shell("explorer.exe ""http://goto.vendor.example/091.html""", AppWinStyle.NormalFocus)
                Else
                    Shell("explorer.exe ""http://goto.vendor.example/090.html""", AppWinStyle.NormalFocus)
                End If
            End If
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            Application.Exit()
            Exit Sub
        Else

            ' Wait_Updating counts down over starts. A missing key or 2 becomes 1, and 1 becomes
            ' 0. Only at 0 is the monthly check reached, so the first two starts skip it.
            If GetSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 2) = 2 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 1)
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 2) = 1 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Wait_Updating", 0)
                Else

                    If GetSetting("Operation Center x64 Platform", "Settings", "Monthly_Updates", 1) = 1 Then
                        ' The month is compared as text, for example "7". On day 1 or 2 the check
                        ' is put off to a later start. Otherwise the month is recorded, Form12 is
                        ' shown modally, and Exit Sub skips the feedback countdown for this start.
                        If GetSetting("Operation Center x64 Platform", "Settings", "Month_Update", "") = DateAndTime.Now.Month.ToString Then
                            'don't check for updates
                        Else
                            If Now.Day = 1 Or Now.Day = 2 Then
                                'let the user wait
                            Else
                                SaveSetting("Operation Center x64 Platform", "Settings", "Month_Update", DateAndTime.Now.Month.ToString)
                                Form12.initForm()
                                Form12.ShowDialog()
                                Exit Sub
                            End If
                        End If
                    End If

                End If
            End If

            Dim fbrmd As String
PCheckFeedback:
            ' Feedback_Reminder defaults to 6. Each pass with a value above 1 saves one less: 6 is
            ' saved as 5, then 4, 3, 2 and 1. A value of exactly 1 starts Timer26 without being
            ' decremented, so it stays 1. Zero or less does nothing.
            fbrmd = GetSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 6)
            If fbrmd > 0 Then
                If fbrmd = 1 Then
                    Timer26.Enabled = True
                    Exit Sub
                Else
                    fbrmd = fbrmd - 1
                    SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", fbrmd)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Disables a fixed set of menu items and three toolbar buttons. Nothing here re-enables them,
    ''' and any missing control is skipped.
    ''' </summary>
    Public Sub setF()
        On Error Resume Next

        DuplizierenToolStripMenuItem.Enabled = False
        DuplizierenToolStripMenuItem1.Enabled = False
        DatenrettungToolStripMenuItem.Enabled = False
        DatenmengenUmrechnenToolStripMenuItem.Enabled = False
        DownloadManagerToolStripMenuItem.Enabled = False
        MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Enabled = False
        AudioAufzeichnenToolStripMenuItem.Enabled = False
        ScreenCaptureToolStripMenuItem.Enabled = False
        WebsiteHerunterladenToolStripMenuItem.Enabled = False
        FarbwertErmittelnToolStripMenuItem.Enabled = False
        DiaSchauToolStripMenuItem.Enabled = False
        WebcamBetrachtenToolStripMenuItem.Enabled = False
        FotoverwaltungToolStripMenuItem.Enabled = False
        KopierenToolStripMenuItem1.Enabled = False
        FormatierenToolStripMenuItem.Enabled = False
        BenennenToolStripMenuItem.Enabled = False
        LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Enabled = False
        OrdnervergleichenToolStripMenuItem.Enabled = False
        ErweiterteZwischenablageToolStripMenuItem.Enabled = False
        ASCIICodeTabelleToolStripMenuItem.Enabled = False
        SpeicherbelegungAnalysierenToolStripMenuItem.Enabled = False
        DateilisteExportierenToolStripMenuItem.Enabled = False
        MD5ZeigenToolStripMenuItem.Enabled = False
        DateienvergleichenToolStripMenuItem.Enabled = False
        DateiinhaltToolStripMenuItem.Enabled = False
        DateilisteToolStripMenuItem.Enabled = False
        SicherLöschenToolStripMenuItem.Enabled = False
        SicherLöschenToolStripMenuItem1.Enabled = False
        FTPToolStripMenuItem.Enabled = False
        BearbeitenToolStripMenuItem.Enabled = False
        BearbeitenToolStripMenuItem1.Enabled = False
        DateiMitEditorToolStripMenuItem.Enabled = False
        DateiMitEditorToolStripMenuItem1.Enabled = False
        PrüfenToolStripMenuItem.Enabled = False
        BereinigenToolStripMenuItem.Enabled = False
        ToolStripButton17.Enabled = False
        ToolStripButton22.Enabled = False
        ToolStripButton29.Enabled = False

    End Sub

    ''' <summary>
    ''' Writes a batch file, ~runcmd.bat, into Form2.WorkDir, runs it, and lets it delete itself.
    ''' WorkDir text is joined directly to the file name, so it must end with a backslash. While the
    ''' file exists and canDeleteCmdProcess is 0, a click does nothing.
    ''' </summary>
    Private Sub EingabeaufforderungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EingabeaufforderungToolStripMenuItem.Click
        On Error Resume Next

        If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~runcmd.bat") And (canDeleteCmdProcess = 0) Then
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Removes a leftover batch file. If none exists, the error is skipped.
        My.Computer.FileSystem.DeleteFile((Form2.WorkDir.Text) & "~runcmd.bat")

        canDeleteCmdProcess = 0
        checkHideMenu()
        FileOpen(1, (Form2.WorkDir.Text) & "~runcmd.bat", OpenMode.Output)
        PrintLine(1, "@cls")
        ' Fenster "2" selects the second pane's Location_b. The "@D:"-style line switches the
        ' drive first, because chdir alone does not change the current drive. For example,
        ' "D:\Data" writes "@D:" and then chdir "D:\Data".
        If Form2.Fenster.Text = "2" Then
            PrintLine(1, "@" & Strings.Left(Form2.Location_b.Text, 2))
            PrintLine(1, "@chdir """ & Form2.Location_b.Text & """")
        Else
            PrintLine(1, "@" & Strings.Left(Form2.Location.Text, 2))
            PrintLine(1, "@chdir """ & Form2.Location.Text & """")
        End If
        PrintLine(1, "cls")

        ' runCorrectCommand is a one-shot flag. The toolbar text "powershell" (any case) starts
        ' PowerShell, and anything else starts cmd. Clearing the flag makes the next launch follow
        ' Use_PowerShell.
        If runCorrectCommand = 1 Then
            runCorrectCommand = 0
            If LCase(ToolStripTextBox1.Text) = "powershell" Then
                PrintLine(1, "@powershell")
            Else
                PrintLine(1, "@cmd")
            End If
        Else

            If GetSetting("Operation Center x64 Platform", "Settings", "Use_PowerShell", 0) = 1 Then
                PrintLine(1, "@powershell")
            Else
                PrintLine(1, "@cmd")
            End If
        End If

        ' The batch waits for the interactive shell, so this delete runs only after the user
        ' closes it.
        PrintLine(1, "@del """ & Form2.WorkDir.Text & "~runcmd.bat""")
        FileClose(1)

        ' Shell returns at once and does not wait for the batch to finish.
        Shell("""" & Form2.WorkDir.Text & "~runcmd.bat""", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub

    ''' <summary>
    ''' Clearing order ends the StartCheckDate loop in Timer6_Tick after Form39 closes.
    ''' </summary>
    Public Sub unsetOrder()
        order = 0
    End Sub

    Private Sub SchriftgrößeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SchriftgrößeToolStripMenuItem.Click
        On Error Resume Next

        checkHideMenu()

        Form43.setOnLoad()
        ' Left is 60% of ToolStripButton14's width, truncated. A width of 50 gives 30. Top is
        ' twice ToolStrip1's height.
        Form43.Left = Fix((ToolStripButton14.Width * 0.6))
        Form43.Top = ToolStrip1.Height * 2
        ' Font_Size defaults to 8. A stored value outside the TrackBar's range throws, and that
        ' assignment is skipped, leaving the previous value.
        Form43.TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        Form43.UpdateStatus()
        Form43.initForm()
        Form43.Show()

    End Sub

    Private Sub LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaufwerkAusDiesemOrdnerErstellenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Form44.initForm()
        ' An empty ComboBox1 after initForm leads to the "all drive letters taken" message. Form44
        ' is then closed without being shown.
        If Form44.ComboBox1.Items.Count = 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("All drive letters are already taken. Another drive cannot be created the moment.", MsgBoxStyle.Critical, Form44.Text)
            Else
                MsgBox("Es sind bereits alle Laufwerksbuchstaben vergeben. Ein weiteres Laufwerk kann daher zurzeit nicht erstellt werden.", MsgBoxStyle.Critical, Form44.Text)
            End If
            Form44.Close()
            Exit Sub
        End If
        Form44.ShowDialog()
    End Sub

    Private Sub NavCDrv15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv15.Click
        On Error Resume Next
        ' Click acts only when navOpenedByKey is 1. Mouse presses are handled in MouseDown when it
        ' is 0, so one action does not run the handler twice.
        If navOpenedByKey = 1 Then
            NavCDrv15cl()
        End If
    End Sub

    Private Sub NavCDrv17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv17.Click
        On Error Resume Next
        If navOpenedByKey = 1 Then
            NavCDrv17cl()
        End If
    End Sub

    Private Sub NavCDrv17_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv17.MouseDown
        On Error Resume Next
        If navOpenedByKey = 0 Then
            ' Only the left button continues. Any other button leaves without calling NavCDrv17cl.
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
            NavCDrv17cl()
        End If
    End Sub

End Class
