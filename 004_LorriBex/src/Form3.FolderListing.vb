' Lists the image files of the folder whose path is held in Form4.Location and fills Form3's
' navigation list. EinlesenLokal first normalises that path and falls back to the example images
' folder when the path is missing. It then calls EinlesenLaufwerke to rebuild ListView1 with
' subfolders, drives, Desktop and Bilder. Next it collects the matching files into Form4.Dateien,
' filtered by the types and date range chosen on Form34, shows their count and size, and passes
' the list to LoadImages. State moves through Form4's controls and form-level flags such as
' einlesenAktiv, and closing the form stores its window bounds before ending the application.
Imports System.IO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' On Error Resume Next skips any failing statement, so a file that disappears during the scan
    ''' does not stop the rest of the listing.
    ''' </summary>
    Public Sub EinlesenLokal()
        On Error Resume Next
        ' "Suchergebnis" is a location that cannot be read again, so it is replaced by a real
        ' folder and the method calls itself once with that path.
        If Form4.Location.Text = "Suchergebnis" Then
            Dim myDoc As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            ' Guarantees a trailing backslash so the example folder path can be appended directly.
            If Microsoft.VisualBasic.Right(myDoc, 1) = "\" Then
            Else
                myDoc = myDoc & "\"
            End If
            If Form4.lang.Text = "1" Then
                MsgBox("The search result has expired. Perform a new search.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Das Suchergebnis ist abgelaufen. Führen Sie eine neue Suche durch.", MsgBoxStyle.Information, Me.Text)
            End If
            ' An empty Command() means no arguments; then the folder comes from the stored
            ' Photo_Dir setting, otherwise from lastFolder, matching the save rule near the end.
            If Command() = "" Then
                Form4.Location.Text = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Dir", myDoc & "Operation Center x64 Platform\App\x64\Example Images\")
            Else
                Form4.Location.Text = lastFolder
            End If
            EinlesenLokal()
            Exit Sub
        End If
        ' A Linux path such as "/home/fotos" is kept as "\home\fotos", so every "\" step below works.
        Form4.Location.Text = Replace(Form4.Location.Text, "/", "\")
        ' Upper-cases only the first character, so "c:\bilder" becomes "C:\bilder".
        Form4.Location.Text = UCase(Microsoft.VisualBasic.Left(Form4.Location.Text, 1)) & Microsoft.VisualBasic.Right(Form4.Location.Text, Len(Form4.Location.Text) - 1)
        ' Every Dir pattern below is built as Location & "*.ext" and every list entry as Location
        ' & name, so the separator must already end the path.
        If Microsoft.VisualBasic.Right(Form4.Location.Text, 1) = "\" Then
        Else
            Form4.Location.Text = Form4.Location.Text & "\"
        End If
        ' A missing folder falls back to the example images folder. The stored setting is reset to
        ' it only when the program was started without arguments. If that folder is missing too,
        ' it is shown empty, so the list still offers the drives, Desktop and Bilder.
        If Not System.IO.Directory.Exists(Form4.Location.Text) Then
            Dim myDoc As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments
            If Microsoft.VisualBasic.Right(myDoc, 1) = "\" Then
            Else
                myDoc = myDoc & "\"
            End If
            If Command() = "" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Dir", myDoc & "Operation Center x64 Platform\App\x64\Example Images\")
            End If
            Form4.Location.Text = myDoc & "Operation Center x64 Platform\App\x64\Example Images\"
            ' The recursive call normalises and lists the fallback path, and Exit Sub keeps this
            ' call from listing a second time.
            If System.IO.Directory.Exists(Form4.Location.Text) Then EinlesenLokal() : Exit Sub
        End If
        ' -99 marks "nothing selected"; einlesenAktiv is set to 1 here and goes back to 0 only at
        ' the end of the method.
        ListView1.Visible = False
        lastClickedStatus.Text = ""
        createAbbrechen = 1
        einlesenAktiv = 1
        ImagesStart = 0
        ausgewaehlt = -99
        ImageSelected = -99
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        '*****
        ' ImageList1 füllen
        '*****
        imageList1 = New ImageList
        ' Liste dem ListView zuweisen
        ListView1.SmallImageList = imageList1
        ' Bilder übertragen
        imageList1.Images.Add("Ordner", Form4.Sym_Ordner.Image)
        ' These four keys are the image keys that EinlesenLaufwerke passes to ListView1.Items.Add,
        ' so the icons must exist before it runs just below.
        imageList1.Images.Add("Laufwerk", Form4.Sym_Laufwerk.Image)
        imageList1.Images.Add("Desktop", Form4.Sym_Desktop.Image)
        imageList1.Images.Add("Bilder", Form4.Sym_Bilder.Image)
        Form4.Sammelkorb.Items.Clear()
        EinlesenLaufwerke()
        secPath = Form4.Location.Text
        Dim filterbmp As Integer
        Dim filtertiff, filterpng, c, filterjpg, filtergif, m, n, i As Integer
        ' All five types start enabled; with filterAktiv = 1 they are switched off and each is
        ' re-enabled only when its exact German or English label is checked in
        ' Form34.CheckedListBox1.
        filterbmp = 1
        filterjpg = 1
        filtergif = 1
        filterpng = 1
        filtertiff = 1

        If filterAktiv = 1 Then
            filterbmp = 0
            filterjpg = 0
            filtergif = 0
            filterpng = 0
            filtertiff = 0
            For c = 0 To Form34.CheckedListBox1.CheckedItems.Count - 1 Step 1
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "Bitmaps (*.bmp, *.dib)" Then
                    filterbmp = 1
                End If
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "GIF-Dateien (*.gif)" Then
                    filtergif = 1
                End If
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "JPEG-Dateien (*.jpg, *.jpe, *.jpeg)" Then
                    filterjpg = 1
                End If
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "PNG-Dateien (*.png)" Then
                    filterpng = 1
                End If
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "TIFF-Dateien (*.tif, *.tiff)" Then
                    filtertiff = 1
                End If
                '****
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "GIF files (*.gif)" Then
                    filtergif = 1
                End If
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "JPEG files (*.jpg, *.jpe, *.jpeg)" Then
                    filterjpg = 1
                End If
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "PNG files (*.png)" Then
                    filterpng = 1
                End If
                If Form34.CheckedListBox1.CheckedItems.Item(c).ToString = "TIFF files (*.tif, *.tiff)" Then
                    filtertiff = 1
                End If
            Next c
        End If
        Dim tmpFile As String
        i = 0
        ' With Show_Hidden = 1, i becomes 1 and every Dir call also requests read-only, hidden and
        ' system files; otherwise only normal files are requested.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            i = 1
        End If
        Form4.Dateien.Items.Clear()
        If filterbmp = 1 Then
            If i = 1 Then
                tmpFile = Dir(Form4.Location.Text & "*.bmp", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
            Else
                tmpFile = Dir(Form4.Location.Text & "*.bmp", FileAttribute.Normal)
            End If
            ' Dir with a pattern returns the first match, and Dir() without arguments returns the
            ' next one, until it returns "" when the matches are used up.
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
            If i = 1 Then
                tmpFile = Dir(Form4.Location.Text & "*.dib", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
            Else
                tmpFile = Dir(Form4.Location.Text & "*.dib", FileAttribute.Normal)
            End If
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
        End If
        If filterjpg = 1 Then
            If i = 1 Then
                tmpFile = Dir(Form4.Location.Text & "*.jpg", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
            Else
                tmpFile = Dir(Form4.Location.Text & "*.jpg", FileAttribute.Normal)
            End If
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
            If i = 1 Then
                tmpFile = Dir(Form4.Location.Text & "*.jpeg", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
            Else
                tmpFile = Dir(Form4.Location.Text & "*.jpeg", FileAttribute.Normal)
            End If
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
            ' Dir matches case-sensitively on Linux, so camera names such as IMG_0001.JPG are read
            ' there too.
            If Path.DirectorySeparatorChar = "/" Then tmpFile = Dir(Form4.Location.Text & "*.JPG", FileAttribute.Normal)
            ' On Windows the line above does not assign, and tmpFile is still "" from the previous
            ' loop, so this loop body is skipped.
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
        End If
        If filtergif = 1 Then
            If i = 1 Then
                tmpFile = Dir(Form4.Location.Text & "*.gif", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
            Else
                tmpFile = Dir(Form4.Location.Text & "*.gif", FileAttribute.Normal)
            End If
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
        End If
        If filterpng = 1 Then
            If i = 1 Then
                tmpFile = Dir(Form4.Location.Text & "*.png", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
            Else
                tmpFile = Dir(Form4.Location.Text & "*.png", FileAttribute.Normal)
            End If
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
        End If
        If filtertiff = 1 Then
            If i = 1 Then
                tmpFile = Dir(Form4.Location.Text & "*.tif", FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
            Else
                tmpFile = Dir(Form4.Location.Text & "*.tif", FileAttribute.Normal)
            End If
            Do Until tmpFile = ""
                Form4.Dateien.Items.Add(Form4.Location.Text & tmpFile)
                tmpFile = Dir()
            Loop
        End If

        ' With RadioButton1 checked nothing is removed. Otherwise, with filterAktiv = 1,
        ' RadioButton2 keeps files whose FileDateTime falls on today and RadioButton3 keeps today
        ' and the two days before, compared as short date strings.
        If Form34.RadioButton1.Checked = True Then

        Else
            If filterAktiv = 1 Then
10:             For m = 0 To Form4.Dateien.Items.Count - 1 Step 1
                    If Form34.RadioButton2.Checked Then
                        If FileDateTime(Form4.Dateien.Items.Item(m).ToString).ToShortDateString = Today.ToShortDateString Then

                        Else
                            ' RemoveAt shifts later entries down one index, so GoTo 10 restarts
                            ' the scan at index 0 instead of skipping the next entry; for [a, b,
                            ' c] with b removed at m = 1, the scan restarts on [a, c].
                            Form4.Dateien.Items.RemoveAt(m)
                            GoTo 10
                        End If
                    End If
                    If Form34.RadioButton3.Checked Then
                        If FileDateTime(Form4.Dateien.Items.Item(m).ToString).ToShortDateString = Today.ToShortDateString Or _
                                FileDateTime(Form4.Dateien.Items.Item(m).ToString).ToShortDateString = Today.AddDays(-1).ToShortDateString Or _
                                FileDateTime(Form4.Dateien.Items.Item(m).ToString).ToShortDateString = Today.AddDays(-2).ToShortDateString Then

                        Else
                            Form4.Dateien.Items.RemoveAt(m)
                            GoTo 10
                        End If
                    End If
                Next m
            End If
        End If

20:     If ignoreNextSound = 1 Then
            ' ignoreNextSound silences Read.wav for exactly one read and is cleared here.
            ignoreNextSound = 0
        Else
            If soundsOn = 1 Then
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Read.wav")
            End If
        End If

        Dim completeSize As Long
        completeSize = 0
        ' Sums FileLen over every listed file into a Long; three files of 1,048,576 bytes give 3
        ' MB, shown as "3" by the "0.##" format, and 1,572,864 bytes show as "1.5".
        For n = 0 To Form4.Dateien.Items.Count - 1 Step 1
            completeSize = completeSize + FileLen(Form4.Dateien.Items.Item(n).ToString)
        Next n
        If Form4.Dateien.Items.Count > 0 Then
            Dim p As String = ""
            ' p stays empty for one file and adds the plural "s" otherwise; Str(5) yields " 5",
            ' and that leading space separates the number from "contains".
            If Form4.Dateien.Items.Count = 1 Then

            Else
                p = "s"
            End If
            If Form4.lang.Text = "1" Then
                Label1.Text = "This folder contains" & Str(Form4.Dateien.Items.Count) & " photo" & p & ", " & Format(completeSize / (1024 * 1024), "0.##") & " MB approx."
            Else
                Label1.Text = "Dieser Ordner enthält" & Str(Form4.Dateien.Items.Count) & " Foto" & p & ", " & Format(completeSize / (1024 * 1024), "0.##") & " MB insgesamt."
            End If
        Else
            If Form4.lang.Text = "1" Then
                Label1.Text = "This folder contains no photos."
            Else
                Label1.Text = "Dieser Ordner enthält keine Fotos."
            End If
        End If
        ' Keeps the finished status text in originalStatusString.
        originalStatusString = Label1.Text
        If Form4.lang.Text = "1" Then
            Me.Text = Form4.Location.Text & " – Show Photos"
        Else
            Me.Text = Form4.Location.Text & " – Fotoverwaltung"
        End If
        Label1.Refresh()
        ' LoadImages receives the fully filtered Form4.Dateien list.
        LoadImages()
        If Form4.Location.Text = "Suchergebnis" Then
        Else
            ' As at the top, a start without arguments stores the folder in the settings for the
            ' next run, while a start with arguments keeps it only in lastFolder.
            If Command() = "" Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Dir", Form4.Location.Text)
            Else
                lastFolder = Form4.Location.Text
            End If
        End If
        ' Resets Sammelkorb_work and the Shift/Ctrl flags so a selection made in the previous
        ' folder does not carry over.
        Form4.Sammelkorb_work.Items.Clear()
        shiftPressed = 0
        strgPressed = 0
        Me.Cursor = System.Windows.Forms.Cursors.Arrow
        einlesenAktiv = 0
        secPathCheck()
    End Sub

    ''' <summary>
    ''' Rebuilds ListView1 from top to bottom: "..", the subfolders, the drives, then Desktop and
    ''' Bilder. drvCnt counts only the subfolders and drives that are added.
    ''' </summary>
    Public Sub EinlesenLaufwerke()
        On Error Resume Next
        ListView1.Items.Clear()
        Dim tmpFile As String
        ' A path of three characters or fewer, such as "C:\", is a drive root and gets no ".."
        ' entry.
        If Len(Form4.Location.Text) > 3 Then
            ListView1.Items.Add("..", "Ordner")
        End If
        Dim drives() As System.IO.DriveInfo
        Dim driveStr As String
        Dim hidden As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            hidden = 1
        End If
        drvCnt = 0
        Form4.SortField.Items.Clear()
        ' The stored path uses "\", so it is converted back to the platform separator for Dir; the
        ' Directory attribute makes Dir return folders as well, and Directory.Exists then keeps
        ' only the folders.
        tmpFile = Dir(Replace(Form4.Location.Text, "\", Path.DirectorySeparatorChar), FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System + FileAttribute.Directory)
        Do Until tmpFile = ""
            If Directory.Exists(Form4.Location.Text & tmpFile) Then
                If hidden = 1 Then
                    Form4.SortField.Items.Add(tmpFile)
                    drvCnt = drvCnt + 1
                Else
                    ' With hidden files switched off, a folder with either the Hidden or the
                    ' System attribute is left out.
                    If (File.GetAttributes(Form4.Location.Text & tmpFile) And FileAttributes.Hidden) = FileAttributes.Hidden Or (File.GetAttributes(Form4.Location.Text & tmpFile) And FileAttributes.System) = FileAttributes.System Then
                    Else
                        Form4.SortField.Items.Add(tmpFile)
                        drvCnt = drvCnt + 1
                    End If
                End If
            End If
            tmpFile = Dir()
        Loop
        Dim t As Integer
        ' Form4.SortField collects the folder names, and they are copied into ListView1 in that
        ' list's order.
        For t = 0 To Form4.SortField.Items.Count - 1 Step 1
            ListView1.Items.Add(Form4.SortField.Items.Item(t).ToString, "Ordner")
        Next t
        drives = DriveInfo.GetDrives()
        For Each drive As System.IO.DriveInfo In drives
            ' On Linux the root "/" is the drive, labelled with its own name; the other mount points
            ' are folders below it.
            If drive.Name <> "/" And Strings.Left(drive.Name, 1) = "/" Then Continue For
            ' Left(name, 2) turns "C:\" into "C:"; a volume label is appended only when it is
            ' non-empty and differs from the drive name, giving for example "D: [Fotos]".
            driveStr = Microsoft.VisualBasic.Left(drive.Name, 2)
            If Microsoft.VisualBasic.Len(drive.VolumeLabel) > 0 And drive.VolumeLabel <> drive.Name Then
                driveStr = driveStr & " [" & drive.VolumeLabel & "]"
            End If
            ListView1.Items.Add(driveStr, "Laufwerk")
            drvCnt = drvCnt + 1
        Next
        ' Desktop and Bilder are always the last two entries.
        ListView1.Items.Add("Desktop", "Desktop")
        ListView1.Items.Add("Bilder", "Bilder")
    End Sub

    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        ' Application.Exit below raises FormClosing again on Mono; the second call returns here.
        Static closing As Integer
        If closing = 1 Then Exit Sub
        closing = 1
        createAbbrechen = 1
        noResizingOneTime = 1
        ' When myWindowState is 1, the form is first moved back to the stored bounds, so the saves
        ' below write those bounds again instead of the current ones. The defaults inset by 0.5%
        ' of the far edge: a 1920×1080 working area at 0,0 gives left 9.6, rounded to 10, and
        ' width 1900.8.
        If myWindowState = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_state", 1)
            Dim OffScreenX As Integer = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            Dim OffScreenY As Integer = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
            Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", My.Computer.Screen.WorkingArea.Left + OffScreenX * 0.005)
            Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", My.Computer.Screen.WorkingArea.Top + OffScreenY * 0.005)
            Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", My.Computer.Screen.WorkingArea.Width - OffScreenX * 0.01)
            Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", My.Computer.Screen.WorkingArea.Height - OffScreenY * 0.01)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_state", 0)
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", Me.Left)
        SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", Me.Top)
        SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", Me.Width)
        SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", Me.Height)
        ' Application.Exit ends the whole application, not only this form.
        Application.Exit()
    End Sub

    ''' <summary>
    ''' Sets the form-level flag URLcalled to 1.
    ''' </summary>
    Public Sub setURLcalled()
        URLcalled = 1
    End Sub

End Class
