''' <summary>
''' Start form, never shown. It holds what all forms read (lang: "1" = English, Icon, dpiMeasure,
''' iconSizeMeasure, isOptical) and starts the job that the command-line switch names. When the
''' job's window closes, this form closes and the program ends.
''' </summary>
Public Class Form1
    Dim startExtSignalTimer As Double
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Boot", "Language", "") = "EN" Then lang.Text = "1"
        startSwitch(Command())
    End Sub

    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.Hide()
    End Sub

    ''' <summary>
    ''' Switches carry their argument glued on (/peditor&lt;path&gt;, /multiplefiles&lt;folder&gt;), so
    ''' they match by prefix, and /slideshow_fireeffect is tested before /slideshow.
    ''' </summary>
    Sub startSwitch(ByVal c As String)
        On Error Resume Next
        ' OCx64 makes the user folder at its start; a job started on its own may be the first to need it.
        My.Computer.FileSystem.CreateDirectory(WorkDir)
        Dim s As String = LCase(Trim(c))
        If Strings.Left(s, 7) = "/search" Then
            showJob(Form36)
        ElseIf s = "/download" Then
            showJob(Form16)
        ElseIf s = "/audiorec" Then
            showJob(Form37)
        ElseIf s = "/website" Then
            showJob(Form40)
        ElseIf s = "/helpext" Then
            Form48.initForm()
            showJob(Form48)
        ElseIf s = "/wallpaper" Then
            Form47.setAsWallpaper()
        ElseIf s = "/dotnet452" Then
            Form5.getInstalledNetVersion()
        ElseIf Strings.Left(s, 14) = "/multiplefiles" Then
            Form49.TextBox1.Text = Mid(Trim(c), 15)
            showJob(Form49)
        ElseIf Strings.Left(s, 21) = "/slideshow_fireeffect" Then
            showJob(Form57)
        ElseIf Strings.Left(s, 10) = "/slideshow" Then
            startSlideshow()
        ElseIf Strings.Left(s, 8) = "/peditor" Then
            Form29.openPicture(Mid(Trim(c), 9))
            showJob(Form29)
        ElseIf s = "/chkorientation" Then
            chkOrientation()
            Me.Close()
        ElseIf s = "/msge" Or s = "/msgf" Then
            playSignal(s = "/msge")
            Me.Close()
        ElseIf s = "/md5" Then
            startMd5()
            If Not Form58.Visible Then Me.Close()
        ElseIf s = "/restart" Then
            restartOCx64()
            Me.Close()
        ElseIf Strings.Left(s, 7) = "/export" Then
            SaveFileDialog1.Filter = "Text (*.txt)|*.txt"
            SaveFileDialog1.FileName = "Dateiliste.txt"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then exportList(Mid(Trim(c), 8), SaveFileDialog1.FileName)
            Me.Close()
        ElseIf s = "/capture" Then
            SaveFileDialog1.Filter = "PNG (*.png)|*.png|JPEG (*.jpg)|*.jpg|Bitmap (*.bmp)|*.bmp"
            SaveFileDialog1.FileName = "Screenshot.png"
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then saveScreen(SaveFileDialog1.FileName)
            Me.Close()
        ElseIf s = "/color" Then
            ColorDialog1.Color = Color.FromArgb(GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38), GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38), GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42))
            If ColorDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then saveGuiColor(ColorDialog1.Color)
            Me.Close()
        ElseIf Strings.Left(s, 11) = "/bereinigen" Then
            startTool("cleanmgr.exe /d " & Mid(Trim(c), 12, 1))
            Me.Close()
        ElseIf Strings.Left(s, 11) = "/checkdrive" Then
            startTool("chkdsk.exe " & Mid(Trim(c), 12, 1) & ":")
            Me.Close()
        ElseIf s = "/datenrettung" Then
            startTool("winfr.exe")
            Me.Close()
        ElseIf s = "/power" Then
            monitorStandby()
            Me.Close()
        ElseIf s = "/ascii" Then
            showJob(Form59)
        ElseIf s = "/eclp" Then
            showJob(Form60)
        ElseIf s = "/textbausteine" Then
            showJob(Form61)
        ElseIf s = "/pc" Then
            showJob(Form62)
        ElseIf Strings.Left(s, 17) = "/speicherbelegung" Then
            Form63.Label1.Text = Mid(Trim(c), 18, 1) & ":\"
            ' On Linux the panes' folders begin with "\" ("\home\user\"): the drive is the root.
            If Mid(Trim(c), 18, 1) = "\" And IO.Path.DirectorySeparatorChar = "/" Then Form63.Label1.Text = "/"
            showJob(Form63)
        ElseIf s = "/feedback" Then
            showJob(Form64)
        Else
            Me.Close()
        End If
    End Sub

    Sub showJob(ByVal f As Form)
        AddHandler f.FormClosed, AddressOf jobClosed
        f.Show()
    End Sub

    Private Sub jobClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the pictures of ~slideshow.tmp and the options, then starts the show with the fire
    ''' effect (Form56) or with the motion effects (Form42).
    ''' </summary>
    Sub startSlideshow()
        On Error Resume Next
        Form43.initForm()
        Form44.initForm()
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "fire" Or GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "Feuer" Then
            Form56.loadValues()
            Form56.Timer1.Enabled = True
            showJob(Form56)
        Else
            Form42.loadValues()
            Form42.Timer5.Enabled = True
            showJob(Form42)
        End If
    End Sub

    ''' <summary>
    ''' The result is passed on through isOptical as "1" or "0". Drives match on their first two
    ''' characters, case-insensitively, so "d:" matches "D:\". If no drive matches, the result is "0".
    ''' </summary>
    Public Sub checkIfOptical(drv As String)
        Dim isOpt As Integer = 0
        Dim drvs() As System.IO.DriveInfo = System.IO.DriveInfo.GetDrives()
        For Each d As System.IO.DriveInfo In drvs
            If LCase(Microsoft.VisualBasic.Left(d.Name, 2)) = LCase(Microsoft.VisualBasic.Left(drv, 2)) Then
                If d.DriveType = System.IO.DriveType.CDRom Then
                    isOpt = 1
                    Exit For
                End If
            End If
        Next
        isOptical.Text = isOpt.ToString
    End Sub

    Public Sub startExtSignals()
        startExtSignalTimer = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
    End Sub

    Public Sub extSignalAuswertung(p)
        ' Either setting at 0 silences external signals; both default to 1.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_Ext", 1) = 0 Then Exit Sub
        ' Signals are held back for 7000 ms after startExtSignals. p = 1 and p = 0 choose the two
        ' signals, and any other value plays none.
        If (startExtSignalTimer + 7000) < (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
            If p = 1 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msge", AppWinStyle.Hide)
            If p = 0 Then Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /msgf", AppWinStyle.Hide)
        End If
    End Sub

End Class
