Imports System.Drawing.Printing

''' <summary>
''' The jobs of the switches that have no window of their own, or only a dialog: picture
''' orientation, signals, printing, restart, file-list export, screen capture, GUI colour, and the
''' Windows drive and monitor tools.
''' </summary>
Partial Public Class Form1
    Dim printText As String
    Dim printImg As Image
    Dim printPos As Integer

    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

    ''' <summary>
    ''' /chkorientation: the EXIF orientation (tag 0x0112) of the picture in
    ''' Temporary\Check_Orientation_of goes to Check_Orientation_res; 0 when there is none or the
    ''' picture cannot be read, so the waiting caller always gets an answer.
    ''' </summary>
    Public Sub chkOrientation()
        On Error Resume Next
        Dim o As Integer = 0
        ' Read from the file itself: Mono's run-time keeps no EXIF data for pictures read from a stream.
        Dim img As Image = Image.FromFile(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", "").Replace("\", IO.Path.DirectorySeparatorChar))
        ' Mono keeps the SHORT in the file's byte order ("MM" gives 0, 6): the value is the byte that is not 0.
        Dim v As Byte() = img.GetPropertyItem(&H112).Value
        o = v(0) Or v(1)
        img.Dispose()
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", o)
    End Sub

    ''' <summary>/msge and /msgf: the success or the error sound.</summary>
    Public Sub playSignal(ByVal erfolg As Boolean)
        On Error Resume Next
        If erfolg Then
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Asterisk)
        Else
            My.Computer.Audio.PlaySystemSound(Media.SystemSounds.Hand)
        End If
    End Sub

    ''' <summary>
    ''' /md5 with Temporary\md5_param 3 prints WorkDir\~print.txt or ~print.rtf (the newer one),
    ''' with 4 the picture in Temporary\printimg. Other values open the MD5 check (Form58).
    ''' </summary>
    Public Sub startMd5()
        On Error Resume Next
        Dim p As String = GetSetting("Operation Center x64 Platform", "Temporary", "md5_param", "")
        If p <> "3" And p <> "4" Then
            showJob(Form58)
            Exit Sub
        End If
        printText = Nothing
        printImg = Nothing
        printPos = 0
        If p = "4" Then
            Dim fs As New IO.MemoryStream(IO.File.ReadAllBytes(GetSetting("Operation Center x64 Platform", "Temporary", "printimg", "")))
            printImg = Image.FromStream(fs)
        Else
            Dim txt As String = WorkDir & "~print.txt"
            Dim rtf As String = WorkDir & "~print.rtf"
            If My.Computer.FileSystem.FileExists(rtf) AndAlso (Not My.Computer.FileSystem.FileExists(txt) OrElse FileDateTime(rtf) >= FileDateTime(txt)) Then
                Dim r As New RichTextBox
                r.LoadFile(rtf, RichTextBoxStreamType.RichText)
                printText = r.Text
                r.Dispose()
            ElseIf My.Computer.FileSystem.FileExists(txt) Then
                printText = IO.File.ReadAllText(txt, System.Text.Encoding.Default)
            End If
        End If
        Err.Clear()
        If printText Is Nothing And printImg Is Nothing Then
            Err.Raise(53)
        Else
            PrintDocument1.Print()
        End If
        If Err.Number <> 0 Then
            If lang.Text = "1" Then
                MsgBox("The file could not be printed.", MsgBoxStyle.Critical, "Print")
            Else
                MsgBox("Die Datei konnte nicht gedruckt werden.", MsgBoxStyle.Critical, "Drucken")
            End If
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        If printImg IsNot Nothing Then
            ' The picture is scaled to fit the margins, keeping its proportions.
            Dim f As Double = Math.Min(e.MarginBounds.Width / printImg.Width, e.MarginBounds.Height / printImg.Height)
            If f > 1 Then f = 1
            e.Graphics.DrawImage(printImg, e.MarginBounds.Left, e.MarginBounds.Top, CInt(printImg.Width * f), CInt(printImg.Height * f))
            Exit Sub
        End If
        Dim schrift As New Font("Courier New", 10)
        Dim zeilen() As String = printText.Replace(vbCrLf, vbLf).Split(vbLf)
        Dim y As Single = e.MarginBounds.Top
        Do While printPos < zeilen.Length AndAlso y + schrift.GetHeight(e.Graphics) <= e.MarginBounds.Bottom
            e.Graphics.DrawString(zeilen(printPos), schrift, Brushes.Black, e.MarginBounds.Left, y)
            y += schrift.GetHeight(e.Graphics)
            printPos += 1
        Loop
        e.HasMorePages = printPos < zeilen.Length
    End Sub

    ''' <summary>
    ''' /restart: starts OCx64.exe again once the caller has ended (at most 10 s of waiting).
    ''' </summary>
    Public Sub restartOCx64()
        On Error Resume Next
        Dim bis As Date = Now.AddSeconds(10)
        Do While Process.GetProcessesByName("OCx64").Length > 0 And Now < bis
            Threading.Thread.Sleep(200)
        Loop
        Err.Clear()
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64.exe""", AppWinStyle.NormalFocus)
        If Err.Number <> 0 Then
            If lang.Text = "1" Then
                MsgBox("Operation Center could not be started.", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Operation Center konnte nicht gestartet werden.", MsgBoxStyle.Critical, "Operation Center")
            End If
        End If
    End Sub

    ''' <summary>
    ''' /export&lt;folder&gt;: writes the folder's files, one a line as name, size in bytes and last
    ''' change, tab-separated, under a heading with the folder.
    ''' </summary>
    Public Sub exportList(ByVal ordner As String, ByVal ziel As String)
        On Error Resume Next
        Err.Clear()
        If Strings.Right(ordner, 1) <> "\" Then ordner = ordner & "\"
        Dim liste As New System.Text.StringBuilder
        liste.AppendLine(ordner)
        liste.AppendLine()
        For Each fi As IO.FileInfo In New IO.DirectoryInfo(ordner).GetFiles()
            liste.AppendLine(fi.Name & vbTab & fi.Length & vbTab & FormatDateTime(fi.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fi.LastWriteTime, DateFormat.ShortTime))
        Next
        If Err.Number = 0 Then IO.File.WriteAllText(ziel, liste.ToString)
        If Err.Number <> 0 Then
            If lang.Text = "1" Then
                MsgBox("The file list could not be exported.", MsgBoxStyle.Critical, "Export")
            Else
                MsgBox("Die Dateiliste konnte nicht exportiert werden.", MsgBoxStyle.Critical, "Exportieren")
            End If
        End If
    End Sub

    ''' <summary>/capture: saves the whole screen as a picture, in the format of the file's extension.</summary>
    Public Sub saveScreen(ByVal ziel As String)
        On Error Resume Next
        Err.Clear()
        Dim b As New Bitmap(My.Computer.Screen.Bounds.Width, My.Computer.Screen.Bounds.Height)
        Using g As Graphics = Graphics.FromImage(b)
            g.CopyFromScreen(My.Computer.Screen.Bounds.Location, Point.Empty, b.Size)
        End Using
        Dim fmt As Imaging.ImageFormat = Imaging.ImageFormat.Png
        If LCase(IO.Path.GetExtension(ziel)) = ".jpg" Then fmt = Imaging.ImageFormat.Jpeg
        If LCase(IO.Path.GetExtension(ziel)) = ".bmp" Then fmt = Imaging.ImageFormat.Bmp
        b.Save(ziel, fmt)
        b.Dispose()
        If Err.Number <> 0 Then
            If lang.Text = "1" Then
                MsgBox("The screen capture could not be saved.", MsgBoxStyle.Critical, "Screen Capture")
            Else
                MsgBox("Die Bildschirmaufnahme konnte nicht gespeichert werden.", MsgBoxStyle.Critical, "Bildschirmaufnahme")
            End If
        End If
    End Sub

    ''' <summary>/color: the chosen colour becomes the window colour of all parts (gui_colorR/G/B).</summary>
    Public Sub saveGuiColor(ByVal c As Color)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR", c.R)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorG", c.G)
        SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorB", c.B)
    End Sub

    ''' <summary>
    ''' /bereinigen&lt;L&gt;, /checkdrive&lt;L&gt; and /datenrettung start the Windows tools.
    ''' </summary>
    Public Sub startTool(ByVal befehl As String)
        On Error Resume Next
        Err.Clear()
        Shell(befehl, AppWinStyle.NormalFocus)
        If Err.Number <> 0 Then
            If lang.Text = "1" Then
                MsgBox("The program could not be started.", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Das Programm konnte nicht gestartet werden.", MsgBoxStyle.Critical, "Operation Center")
            End If
        End If
    End Sub

    ''' <summary>/power: switches the monitor to standby (SC_MONITORPOWER 2 to all windows).</summary>
    Public Sub monitorStandby()
        On Error Resume Next
        SendMessage(New IntPtr(&HFFFF), &H112, New IntPtr(&HF170), New IntPtr(2))
    End Sub

End Class
