' Fills the main list view with the contents of the local folder named in Form3's location box and
' ends with a summary line in the status bar. The entries are first split into folder names and
' file names, staged in two list boxes on Form3. Each group is then turned into list view rows
' carrying display text plus hidden sort keys for date and size. File icons are cached per
' extension in an image list built for this call. Progress is throttled to the status bar on large
' folders, and the folder path is persisted before control passes to secPathCheck.
Imports System.IO, Microsoft.Win32, System.Text, System.Drawing.Imaging, System.Net

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub EinlesenLokal()
        ' With On Error Resume Next, any failing step, such as an unreadable file or a missing
        ' icon file, is skipped and the listing carries on with the next statement.
        On Error Resume Next
        ' Timer8 stays off while the list is rebuilt and is switched back on only at the very end.
        Timer8.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        ListView1.Items.Clear()

        EinlesenLaufwerke()

        ' A missing folder falls back to the root of the program's drive (C:\, or / on Linux)
        ' before anything is read.
        If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text) = False Then
            Form3.locationLocal.Text = IO.Path.GetPathRoot(My.Application.Info.DirectoryPath)
        End If

        scrollViaKeys = 0

        Dim q As Integer
        Dim k
        Dim drives As IO.DriveInfo()
        Dim files, diskDateString As String
        Dim totalByteCount As Long
        Dim files2, files2Size As String
        Dim foldersFound, filesFound As Integer
        Dim size As String
        Dim candidate As String
        Dim FolderItem As String
        Dim IconI As Icon
        Dim readFast = 0
        ' Fast_read set to 1 cuts down the icon work: every file row then gets the generic "Datei"
        ' image instead of one keyed by its extension.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            readFast = 1
        End If

        secPath0 = Form3.locationLocal.Text

        HeaderTitle1.Text = Form3.locationLocal.Text
        HeaderTitle1.Refresh()
        Status1.Text = ""
        Status1.Refresh()
        Dim Items As New ImageList
        Dim Items2 As New ImageList
        Items.ColorDepth = ColorDepth.Depth32Bit
        Items2.ColorDepth = ColorDepth.Depth32Bit
        ListView1.SmallImageList = Items
        ' Icon edge is the measuring control's height divided by 1.2 and truncated, so a height of
        ' 24 gives 20x20 icons.
        Items.ImageSize = New Size(Fix(Form3.iconSizeMeasure.Height / 1.2), Fix(Form3.iconSizeMeasure.Height / 1.2))
        IconI = Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\Folder.ico")
        Items.Images.Add("Ordner", IconI)
        IconI = Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
        Items.Images.Add("Datei", IconI)
        If readFast = 0 Then
            IconI = Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            Items.Images.Add("Datei", IconI)
            Items.Images.Add(".ico", IconI)
            IconI = Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext.bmp")
            Items.Images.Add(".bmp", IconI)
            Items.Images.Add(".dib", IconI)
        End If

        Dim rawdateC As String
        Dim totalDateString As String
        Dim totalDiskSpace As Long

        Me.Cursor = Cursors.WaitCursor
        ' ListBox1 collects folder names and ListBox2 file names, so folders can be listed before
        ' files regardless of the order Dir returns them.
        Form3.ListBox1.Items.Clear()
        Form3.ListBox2.Items.Clear()

        Dim showHidden = 0
        ' 7 adds the ReadOnly, Hidden and System attribute flags to the Dir mask, so hidden and
        ' system entries are also returned.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then showHidden = 7

        ' Names are appended straight to the location text, so that text must end with a path
        ' separator, as in "C:\Temp\" & "*.*".
        files = Dir(Form3.locationLocal.Text & "*.*", FileAttribute.Directory + showHidden) ' Lies die erste
        Do While files <> "" 'Solange ein Ergebnis gefunden wurde...
            ' A Dir call that includes the Directory flag returns files as well, so
            ' DirectoryExists decides which staging list each name goes to.
            If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & files) Then
                If showHidden = 7 Then
                    Form3.ListBox1.Items.Add(files)
                Else
                    ' Without the show-hidden setting, folders marked Hidden or System are left
                    ' out; files are not filtered here.
                    If (IO.File.GetAttributes(Form3.locationLocal.Text & files) And FileAttributes.Hidden) = FileAttributes.Hidden Or (IO.File.GetAttributes(Form3.locationLocal.Text & files) And FileAttributes.System) = FileAttributes.System Then
                    Else
                        Form3.ListBox1.Items.Add(files)
                    End If
                End If
            Else
                Form3.ListBox2.Items.Add(files)
            End If
            files = Dir()
        Loop

        Dim dt1, dt2 As Date
        dt2 = DateTime.UtcNow
        dt1 = New DateTime(2016, 1, 1, 0, 0, 0)
        Dim span As TimeSpan = dt2.Subtract(dt1)
        ' StartTime is milliseconds since a fixed reference moment and serves only as the base for
        ' the 500 ms status throttle below.
        Dim StartTime As Double = span.TotalMilliseconds
        foldersFound = 0 : filesFound = 0 : totalByteCount = 0
        files2 = ""
        FolderItem = "Ordner" : size = ""
        ListView1.Items.Clear()
        ' The ".." row is added only when the path is longer than a drive root such as "C:\" (3
        ' characters).
        If Len(Form3.locationLocal.Text) > 3 Then ListView1.Items.Add(New ListViewItem(New String() {"..", "", "Ordner", "", "", "", ""}, "Ordner"))
        For q = 0 To Form3.ListBox1.Items.Count - 1
            Dim fileInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Form3.locationLocal.Text & Form3.ListBox1.Items.Item(q).ToString)
            size = FormatDateTime(fileInfo.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fileInfo.LastWriteTime, DateFormat.ShortTime)
            rawdateC = fileInfo.LastWriteTime.ToString("yyyyMMddHHmmss")
            ' Columns are name, size (empty for folders because files2 is still ""), type, display
            ' date, size sort key and raw date. The yyyyMMddHHmmss form sorts chronologically as
            ' plain text.
            ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox1.Items.Item(q).ToString, files2, FolderItem, size, "", rawdateC}, "Ordner"))

            foldersFound = foldersFound + 1
            ' Once more than 2500 rows exist, the running count is shown at most every 500 ms and
            ' the timer base is reset after each update.
            If ListView1.Items.Count > 2500 Then
                If StartTime + 500 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                Else
                    If Form3.lang.Text = "1" Then
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                    Else
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                    End If
                    Status1.Refresh()
                    dt2 = DateTime.UtcNow
                    dt1 = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = dt2.Subtract(dt1)
                    StartTime = span.TotalMilliseconds
                End If
            End If
        Next

        For q = 0 To Form3.ListBox2.Items.Count - 1
            candidate = Form3.locationLocal.Text & Form3.ListBox2.Items.Item(q).ToString

            Dim fileSizeB As System.IO.FileInfo

            fileSizeB = My.Computer.FileSystem.GetFileInfo(candidate)
            files2Size = fileSizeB.Length.ToString("n0")
            files2 = files2Size

            totalByteCount += fileSizeB.Length

            If fileSizeB.Extension = "" Then
                If Form3.lang.Text = "1" Then
                    FolderItem = "File"
                Else
                    FolderItem = "Datei"
                End If
            Else
                If Form3.lang.Text = "1" Then
                    FolderItem = UCase(Microsoft.VisualBasic.Right(fileSizeB.Extension, Len(fileSizeB.Extension) - 1)) & " file"
                Else
                    FolderItem = UCase(Microsoft.VisualBasic.Right(fileSizeB.Extension, Len(fileSizeB.Extension) - 1)) & "-Datei"
                End If

            End If

            If Form3.lang.Text = "1" Then
                If FolderItem = "TXT file" Then FolderItem = "Text file"
                If FolderItem = "EXE file" Then FolderItem = "Application"
            Else
                If FolderItem = "TXT-Datei" Then FolderItem = "Textdatei"
                If FolderItem = "EXE-Datei" Then FolderItem = "Anwendung"
            End If

            ' Form3.Temp is used as scratch space to build a size sort key.
            Form3.Temp.Text = fileSizeB.Length

            ' Left-padding to 20 digits makes text order match numeric order, e.g. 1234 becomes
            ' "00000000000000001234".
            For k = 1 To 20 - Len(Form3.Temp.Text)
                Form3.Temp.Text = "0" & Form3.Temp.Text
            Next

            size = FormatDateTime(fileSizeB.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fileSizeB.LastWriteTime, DateFormat.ShortTime)
            rawdateC = fileSizeB.LastWriteTime.ToString("yyyyMMddHHmmss")

            ' Icons are extracted once per lower-cased extension; later files with the same
            ' extension reuse the cached image.
            If Items.Images.ContainsKey(fileSizeB.Extension.ToLower) = False Then
                IconI = Drawing.Icon.ExtractAssociatedIcon(fileSizeB.FullName)
                Items.Images.Add(fileSizeB.Extension.ToLower, IconI)
            End If

            If readFast = 1 Then
                ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox2.Items.Item(q).ToString, files2, FolderItem, size, Form3.Temp.Text, rawdateC}, "Datei"))
            Else
                If fileSizeB.Extension = "" Then
                    ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox2.Items.Item(q).ToString, files2, FolderItem, size, Form3.Temp.Text, rawdateC}, "Datei"))
                Else
                    ListView1.Items.Add(New ListViewItem(New String() {Form3.ListBox2.Items.Item(q).ToString, files2, FolderItem, size, Form3.Temp.Text, rawdateC}, fileSizeB.Extension))
                End If
            End If

            filesFound = filesFound + 1
            If ListView1.Items.Count > 2500 Then
                If StartTime + 500 > (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then
                Else
                    If Form3.lang.Text = "1" Then
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " objects..."
                    Else
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") & " Objekte..."
                    End If
                    Status1.Refresh()
                    dt2 = DateTime.UtcNow
                    dt1 = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = dt2.Subtract(dt1)
                    StartTime = span.TotalMilliseconds
                End If
            End If

        Next

        totalDiskSpace = 0
        ' Free space comes from the drive whose first two characters match those of the location,
        ' compared case-insensitively, e.g. "C:" against "c:\data\". If no drive matches, it stays
        ' 0.
        drives = System.IO.DriveInfo.GetDrives()

        For Each drive As DriveInfo In drives
            Dim value As String
            value = LCase(Microsoft.VisualBasic.Left(drive.ToString, 2))
            If value = LCase(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 2)) Then
                totalDiskSpace = drive.TotalFreeSpace
            End If
        Next

        Dim value2 As Double
        ' Free space switches units only above 1 MiB or 1 GiB, e.g. 5368709120 bytes gives "5.0
        ' GB"; below 1 MiB it is whole kilobytes, truncated.
        value2 = Fix((totalDiskSpace / 1024))
        diskDateString = value2.ToString & " KB"
        If totalDiskSpace > 1048576 Then diskDateString = Format(totalDiskSpace / 1048576, "#.0").ToString & " MB"
        If totalDiskSpace > 1073741824 Then diskDateString = Format(totalDiskSpace / 1073741824, "#.0").ToString & " GB"

        ' The folder's file total uses >= at the same limits, so exactly 1048576 bytes reads "1.0
        ' MB", while 1500 bytes truncates to "1 KB".
        value2 = Fix((totalByteCount / 1024))
        totalDateString = value2.ToString & " KB"
        If totalByteCount >= 1048576 Then totalDateString = Format(totalByteCount / 1048576, "#.0").ToString & " MB"
        If totalByteCount >= 1073741824 Then totalDateString = Format(totalByteCount / 1073741824, "#.0").ToString & " GB"

        ' The summary sentence is built in pieces; for example, 3 folders and 2 files give "5
        ' objects, including 3 folders and 2 files (1 KB), 12.3 GB free.".
        If Form3.lang.Text = "1" Then
            If (foldersFound + filesFound) = 1 Then
                files = (foldersFound + filesFound).ToString("n0") & " object, including "
            Else
                files = (foldersFound + filesFound).ToString("n0") & " objects, including "
            End If
        Else
            If (foldersFound + filesFound) = 1 Then
                files = (foldersFound + filesFound).ToString("n0") & " Objekt, darunter "
            Else
                files = (foldersFound + filesFound).ToString("n0") & " Objekte, darunter "
            End If
        End If
        If foldersFound = 0 Then
        Else
            If Form3.lang.Text = "1" Then
                If foldersFound = 1 Then
                    files = files & (foldersFound).ToString("n0") & " folder"
                Else
                    files = files & (foldersFound).ToString("n0") & " folders"
                End If
            Else
                ' The German text uses "Ordner" for both singular and plural, so it needs no count
                ' check.
                files = files & (foldersFound).ToString("n0") & " Ordner"
            End If
        End If
        If foldersFound = 0 Then
        Else
            If filesFound = 0 Then
            Else
                If Form3.lang.Text = "1" Then
                    files = files & " and "
                Else
                    files = files & " und "
                End If
            End If
        End If
        ' An empty folder replaces the whole sentence. With folders but no files, it ends with ",
        ' <free> free." and has no file part.
        If (foldersFound + filesFound) = 0 Then
            If Form3.lang.Text = "1" Then
                files = "No objects found, " & diskDateString & " free."
            Else
                files = "Keine Objekte gefunden, " & diskDateString & " frei."
            End If
        Else
            If filesFound = 1 Then
                If Form3.lang.Text = "1" Then
                    files = files & filesFound.ToString("n0") & " file (" & totalDateString & "), " & diskDateString & " free."
                Else
                    files = files & filesFound.ToString("n0") & " Datei (" & totalDateString & "), " & diskDateString & " frei."
                End If
            Else
                If filesFound > 0 Then
                    If Form3.lang.Text = "1" Then
                        files = files & filesFound.ToString("n0") & " files (" & totalDateString & "), " & diskDateString & " free."
                    Else
                        files = files & filesFound.ToString("n0") & " Dateien (" & totalDateString & "), " & diskDateString & " frei."
                    End If
                Else
                    If Form3.lang.Text = "1" Then
                        files = files & ", " & diskDateString & " free."
                    Else
                        files = files & ", " & diskDateString & " frei."
                    End If
                End If
            End If

        End If

        Status1.Text = files
        ' status1_copy keeps the finished summary alongside the status bar text.
        status1_copy = files

        ' Focus goes to the first row, which is ".." when not at a drive root.
        ListView1.FocusedItem = ListView1.Items.Item(0)
        ListView1.Focus()

        ' The shown folder is written to the settings store under LastDirectory_FTP.
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form3.locationLocal.Text)
        Timer8.Enabled = True

        Me.Cursor = Cursors.Default
        secPathCheck()
        Me.Cursor = Cursors.Arrow
    End Sub

End Class
