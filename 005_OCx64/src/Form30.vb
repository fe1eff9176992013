Imports System.IO

''' <summary>
''' Acts as a fading startup screen that checks the environment and license state before showing
''' Form1. Load rejects a failed update, then Timer2 fades the form in over ten ticks and hands
''' control to Timer1, which runs the checks once. Timer1 rejects old OS versions, mirrors settings
''' into OCx64.inf when running from a non-fixed drive, and rejects missing or blocked versions. It
''' also derives a license type from a marker string and the text decpats decodes from OCx64.pa. The
''' version, license and block checks set the Temporary flags Quit_all and Start_Uninst before
''' exiting; success initializes Form2 and Form1 and shows Form1.
''' </summary>
Public Class Form30

    ''' <summary>
    ''' Tick counter for the Timer2 fade-in, declared without a type; it runs from 1 to 10.
    ''' </summary>
    Dim t = 0

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' With On Error Resume Next a failing statement, such as reading a missing file, is
        ' skipped, so failures show only through the values later checks see.
        On Error Resume Next
        ' Disabling first makes this handler run once, since Timer2 enables it a single time.
        Timer1.Enabled = False
        ' Exits on OS version strings beginning with 6.0, 5. or 4.; the language setting only
        ' chooses the message text.
        If Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 2) = "5." Or Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 2) = "4." Then
            If GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN" Then
                MsgBox("Operation Center requires Windows 7 or higher to be executed.", 16, "Error")
            Else
                MsgBox("Operation Center benötigt Windows 7 oder höher um ausgeführt zu werden.", 16, "Fehler")
            End If
            Application.Exit()
            Exit Sub
        End If
        Dim d As DriveInfo
        Dim CheckPath As Integer = 0
        Dim drives_all() As DriveInfo = DriveInfo.GetDrives()
        ' Compares the first two characters of each drive name (letter and colon) with the program
        ' directory; CheckPath becomes 1 when that drive is not fixed, which switches settings to
        ' the OCx64.inf file beside the program.
        For Each d In drives_all
            If LCase(Microsoft.VisualBasic.Left(d.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                If d.DriveType = DriveType.Fixed Then

                Else
                    CheckPath = 1
                End If
            End If
        Next
        Dim pats As String
        Dim OCxx86_inf_old As String = ""
        Dim buffer As String = ""
        Dim OCx64_inf_old As String = ""
        Dim OCx64_inf_Lang As String = ""
        Dim OCx64_Update As String
        If CheckPath = 1 Then
            ' A new OCx64.inf gets the marker line, a blank line, then version, update and
            ' language from the current settings, giving the five-line layout read below.
            If Not My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\OCx64.inf") Then
                FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Output)
                PrintLine(19, "6400000008020400000000000103a_00000000ccccc813000000000007800")
                PrintLine(19, "")
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Version"))
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Update"))
                PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language"))
                FileClose(19)
            End If
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Input)
            OCxx86_inf_old = LineInput(19)
            buffer = LineInput(19)
            OCx64_inf_old = LineInput(19)
            OCx64_Update = LineInput(19)
            OCx64_inf_Lang = LineInput(19)
            FileClose(19)
            ' Lines three to five of the file overwrite the stored settings, so on a removable
            ' drive the file's values win.
            SaveSetting("Operation Center x64 Platform", "Boot", "Version", OCx64_inf_old)
            SaveSetting("Operation Center x64 Platform", "Boot", "Update", OCx64_Update)
            SaveSetting("Operation Center x64 Platform", "Boot", "Language", OCx64_inf_Lang)
            ' Rewrites the file with its first two lines unchanged and the just-saved settings,
            ' keeping file and settings identical.
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Output)
            PrintLine(19, OCxx86_inf_old)
            PrintLine(19, buffer)
            PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Version"))
            PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Update"))
            PrintLine(19, GetSetting("Operation Center x64 Platform", "Boot", "Language"))
            FileClose(19)
        End If
        Dim VersionNr As String = GetSetting("Operation Center x64 Platform", "Boot", "Version")
        ' An empty or "15.0" version counts as a damaged install; Quit_all and Start_Uninst are
        ' left set for other code to act on.
        If VersionNr = "" Or VersionNr = "15.0" Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            If GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN" Then
                MsgBox("This installation is damaged. Please run Setup again.", 16, "Error")
            Else
                MsgBox("Diese Installation ist beschädigt. Bitte führen Sie Setup erneut aus.", 16, "Fehler")
            End If
            Application.Exit()
            Exit Sub
        End If
        ' unvTyp starts at 2, meaning rejected; the first marker gives 0 and the second gives 1,
        ' which later hides a menu entry on Form1.
        Dim unvTyp As Integer = 2
        If CheckPath = 1 Then
            FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.inf", OpenMode.Input)
            OCxx86_inf_old = LineInput(19)
            buffer = LineInput(19)
            FileClose(19)
            If OCxx86_inf_old = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                unvTyp = 0
            End If
            If OCxx86_inf_old = "6400000008020400800000000105a_00000000ccccc813000000000007800" Then
                unvTyp = 1
            End If
        Else
            ' Without the file, the marker comes from the "$$$" setting, whose default equals the
            ' first marker, so an absent setting yields type 0.
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000103a_00000000ccccc813000000000007800" Then
                unvTyp = 0
            End If
            If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then
                unvTyp = 1
            End If
        End If
        ' Unless the decoded first line of OCx64.pa ends in "PA_OK" the type is forced back to 2,
        ' whatever the marker gave; a missing file leaves pats empty, so the check fails.
        FileOpen(19, My.Application.Info.DirectoryPath & "\OCx64.pa", OpenMode.Input)
        pats = LineInput(19)
        FileClose(19)
        decpats(pats)
        If Microsoft.VisualBasic.Right(pats_chk, 5) = "PA_OK" Then
        Else
            unvTyp = 2
        End If
        If unvTyp = 2 Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            If GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN" Then
                MsgBox("The license information is damaged or invalid. Please reinstall Operation Center.", 16, "Error")
            Else
                MsgBox("Die Lizenzinformationen sind beschädigt oder ungültig. Bitte installieren Sie Operation Center neu.", 16, "Fehler")
            End If
            Application.Exit()
            Exit Sub
        End If
        ' A version is blocked when the setting Block_v plus the version, e.g. Block_v3.2 for
        ' version 3.2, is 1; the default 0 lets it pass.
        If GetSetting("Operation Center x64 Platform", "Settings", "Block_v" & VersionNr, 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            SaveSetting("Operation Center x64 Platform", "Temporary", "Start_Uninst", 1)
            MsgBox("Die Ausführung dieser Anwendung wurde verweigert. Besuchen Sie www.brisario.example, um weitere Informationen zu erhalten. / The execution of this application was denied. Visit www.brisario.example to get further information.", 48, "Operation Center")
            Application.Exit()
            Exit Sub
        End If
        ' Startup order: clear OC_on_Top, init Form2 resources, load Form1's design and plugins,
        ' then swap this form for Form1.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "OC_on_Top")
        Form2.initRes()
        Form1.loadDesign()
        Form1.LoadPlugins()
        If unvTyp = 1 Then Form1.FreischaltcodekaufenToolStripMenuItem.Visible = False
        Me.Hide()
        Form1.Show()
    End Sub

    Private Sub Form30_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        ' An update marked "failed" stops startup before the fade begins; opacity 0 keeps the form
        ' invisible while it exits.
        If GetSetting("Operation Center x64 Platform", "Boot", "Update", "-") = "failed" Then
            If GetSetting("Operation Center x64 Platform", "Boot", "Language") = "EN" Then
                MsgBox("This installation is damaged. Please run Setup again.", 16, "Error")
            Else
                MsgBox("Diese Installation ist beschädigt. Bitte führen Sie Setup erneut aus.", 16, "Fehler")
            End If
            Me.Opacity = 0
            Application.Exit()
            Exit Sub
        End If
        ' Timer1 is enabled only from Timer2, so the checks run after the fade finishes.
        Timer2.Enabled = True
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        t = t + 1
        ' Each tick adds 0.1 opacity; at the tenth tick it reaches 1.0 and control passes to
        ' Timer1.
        Me.Opacity = t / 10
        If t = 10 Then
            Timer2.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Holds the decpats result, which Timer1 tests for the "PA_OK" suffix.
    ''' </summary>
    Dim pats_chk As String
    ''' <summary>
    ''' Builds pats_chk from single characters of ipats picked at growing gaps, shifting each pick's
    ''' character code alternately up and down by one.
    ''' </summary>
    Sub decpats(ByVal ipats As String)
        On Error Resume Next
        Dim n As Integer = 0
        Dim x As Integer
        Dim zw As String = ""
        x = 0
        Dim s As Integer
        Dim l As Integer
        ' Writing to l inside the loop skips characters: after each pick l grows by the pick count
        ' x, plus 7 once x exceeds 4 or 12 once it exceeds 8, then Next adds 1. Picks fall at
        ' positions 1, 3, 6, 10, 15, 28, 42 with shifts +1, -1, +1, -1, +1, -1, +1.
        For l = 1 To Len(ipats)
            s = 0
            If n = 1 Then
                zw = zw & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ipats, l), 1)) - 1)
                x = x + 1
                l = l + x
                If x > 4 Then s = 7
                If x > 8 Then s = 12
                l = l + s
                n = 0
            Else
                zw = zw & Chr(Asc(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(ipats, l), 1)) + 1)
                x = x + 1
                l = l + x
                If x > 4 Then s = 7
                If x > 8 Then s = 12
                l = l + s
                n = 1
            End If
        Next l
        ' An empty input leaves pats_chk empty, which fails the "PA_OK" test.
        pats_chk = zw
    End Sub
End Class
