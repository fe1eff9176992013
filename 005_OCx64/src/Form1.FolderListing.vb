' Fills one of two folder panes (a list view, its header and its status line) with the contents of
' the folder typed for that pane, then writes a summary line. The folder is first checked and
' normalised. Its entries are gathered into two scratch list boxes on Form2, directories and
' files, and then turned into list view rows in two passes. After that, optional per-folder side
' files add a description column and text colours, and the summary reports counts, total file size
' and free drive space. Finally, the folder is saved as the last directory, moved to the end of
' the history list, and the timers that were stopped at the start are started again.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports Microsoft.Win32
Imports System.Math

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub EinlesenLokal()

        ' Any failing statement, such as an unreadable entry or a missing icon file, is passed
        ' over and execution goes on with the next one, so a listing always runs to the end and
        ' the timers are always re-enabled.
        On Error Resume Next
        ' Both timers stay off while the pane is rebuilt and are switched back on near the end of
        ' the method.
        Timer8.Enabled = False
        Timer30.Enabled = False

        Me.Cursor = Cursors.WaitCursor
        ' The time is taken as milliseconds since a fixed reference date; the progress updates
        ' below use only differences of these values.
        Dim timeNow As DateTime = DateTime.UtcNow
        ' hier die Zeit ermitteln
        Dim epoche As New DateTime(2016, 1, 1, 0, 0, 0)
        Dim span As TimeSpan = timeNow - epoche
        Dim now As Double = span.TotalMilliseconds

        ' Fenster "2" selects the second pane (Location_b, ListView2, Status2); any other value
        ' means the first pane. A folder that no longer exists falls back to the root of the
        ' program's drive. A Linux path ("/home/x\") is kept with backslashes ("\home\x\"), as
        ' the pane code joins and cuts paths at "\"; MONO_IOMAP maps them back.
        If Form2.Fenster.Text = "2" Then
            'Startadresse überprüfen
            If InStr(Form2.Location_b.Text, "/") > 0 Then Form2.Location_b.Text = Replace(Replace(Form2.Location_b.Text, "/", "\"), "\\", "\")
            ' A folder path must end in "\" for the joins below, such as load_loc + "*.*" and
            ' Location + "Descriptions.oc". The fallback root, for example "C:\", meets that rule.
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text) = False Then
                Form2.Location_b.Text = Replace(IO.Path.GetPathRoot(My.Application.Info.DirectoryPath), "/", "\")
            End If
        Else
            If InStr(Form2.Location.Text, "/") > 0 Then Form2.Location.Text = Replace(Replace(Form2.Location.Text, "/", "\"), "\\", "\")
            If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text) = False Then
                Form2.Location.Text = Replace(IO.Path.GetPathRoot(My.Application.Info.DirectoryPath), "/", "\")
            End If
        End If

        ' The pane's current path is recorded and the old rows and status text are cleared and
        ' repainted before the slow read starts.
        If Form2.Fenster.Text = "2" Then
            secPath1 = Form2.Location_b.Text
            HeaderTitle2.Text = Form2.Location_b.Text
            HeaderTitle2.Refresh()
            ListView2.Items.Clear()
            Status2.Text = ""
            ListView2.Refresh()
            Status2.Refresh()
        Else
            secPath0 = Form2.Location.Text
            HeaderTitle1.Text = Form2.Location.Text
            HeaderTitle1.Refresh()
            ListView1.Items.Clear()
            Status1.Text = ""
            ListView1.Refresh()
            Status1.Refresh()
        End If

        ' EinlesenLaufwerke can change Fenster.Text, so the selected pane is saved here and
        ' written back afterwards; it is set again before later steps that branch on it.
        Dim htFenster As String = Form2.Fenster.Text
        EinlesenLaufwerke()
        Form2.Fenster.Text = htFenster

        scrollViaKeys = 0

        Dim fastRead As Integer = 0
        ' With Fast_read set, no per-extension icons are fetched, and every file row uses the
        ' generic "Datei" image.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            fastRead = 1
        End If

        ' A fresh image list is built on each call and given only to the active pane. Its icon
        ' size is 1/1.2 of the measured height, truncated; for example, 24 gives 20.
        Dim images As New ImageList()
        Dim images2 As New ImageList()
        images.ColorDepth = ColorDepth.Depth32Bit
        images2.ColorDepth = ColorDepth.Depth32Bit

        If Form2.Fenster.Text = "2" Then
            ListView2.SmallImageList = images2
            images2.ImageSize = New Size(CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)))
        Else
            ListView1.SmallImageList = images
            images.ImageSize = New Size(CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form2.iconSizeMeasure.Height / 1.2)))
        End If

        'Folder icon
        Dim ico As Icon = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath + "\Folder.ico")
        If Form2.Fenster.Text = "2" Then
            images2.Images.Add("Ordner", ico)
        Else
            images.Images.Add("Ordner", ico)
        End If

        ' The ".ico" key is given the generic file icon, so icon files are never asked for their
        ' own icon; ".bmp" and ".dib" get a shared preset icon.
        If fastRead = 0 Then
            'File icon
            ico = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath + "\File_ext")
            If Form2.Fenster.Text = "2" Then
                images2.Images.Add("Datei", ico)
                images2.Images.Add(".ico", ico)
            Else
                images.Images.Add("Datei", ico)
                images.Images.Add(".ico", ico)
            End If

            'File icon .bmp
            ico = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath + "\File_ext.bmp")
            If Form2.Fenster.Text = "2" Then
                images2.Images.Add(".bmp", ico)
                images2.Images.Add(".dib", ico)
            Else
                images.Images.Add(".bmp", ico)
                images.Images.Add(".dib", ico)
            End If
        Else
            'File icon
            ico = Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath + "\File_ext")
            If Form2.Fenster.Text = "2" Then
                images2.Images.Add("Datei", ico)
            Else
                images.Images.Add("Datei", ico)
            End If
        End If

        Dim load_loc As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then load_loc = Form2.Location_b.Text
        ' Dir lists the Linux root only as "/", not as "\".
        If load_loc = "\" Then load_loc = "/"

        ' ListBox1 collects directory names and ListBox2 collects file names; both act only as
        ' scratch lists for the two passes below.
        Form2.ListBox1.Items.Clear()
        Form2.ListBox2.Items.Clear()

        Dim shHid As Integer = 0

        ' The value 7 adds the ReadOnly, Hidden and System attribute flags (1 + 2 + 4) to
        ' Directory in the Dir call, so hidden and system entries are also returned.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            shHid = 7
        End If

        Form2.Fenster.Text = htFenster
        Dim myFile As String = Dir(load_loc + "*.*", FileAttribute.Directory + shHid)

        ' Dir returns one name per call and an empty string when there are no more. Each name is
        ' sorted by whether it exists as a directory.
        Do While myFile <> ""

            If My.Computer.FileSystem.DirectoryExists(load_loc & myFile) = True Then
                ' When hidden entries are not shown, a directory with either the Hidden or the
                ' System attribute is dropped.
                If shHid = 7 Then
                    Form2.ListBox1.Items.Add(myFile)
                Else
                    If (System.IO.File.GetAttributes(load_loc & myFile) And System.IO.FileAttributes.Hidden) = System.IO.FileAttributes.Hidden Or (System.IO.File.GetAttributes(load_loc & myFile) And System.IO.FileAttributes.System) = System.IO.FileAttributes.System Then

                    Else
                        Form2.ListBox1.Items.Add(myFile)
                    End If

                End If
            Else
                Form2.ListBox2.Items.Add(myFile)
            End If

            myFile = Dir()   ' Nächster Eintrag
        Loop

        Dim ordner As Integer = 0
        Dim dateien As Integer = 0
        Dim gesamtGroesse As Long = 0
        ' descrInside is 2 when the folder has no Descriptions.oc, so all lookups are skipped; it
        ' becomes 1 once any entry has a non-empty description, and it stays 0 otherwise.
        Dim descrInside As Integer = 0
        Dim descriptor As String = ""
        ' Folders keep an empty size, because this stays "" until the file pass; that pass must
        ' therefore run after the folder pass.
        Dim sortGroesse As String = ""
        Dim svType As String
        If Form2.lang.Text = "1" Then
            svType = "Folder"
        Else
            svType = "Ordner"
        End If
        Dim sortDat As String = ""

        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text + "Descriptions.oc") = False Then
                descrInside = 2
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text + "Descriptions.oc") = False Then
                descrInside = 2
            End If
        End If

        ' A ".." row is added only below a root. "C:\" has length 3 and gets none, while "C:\x\"
        ' has length 5 and gets one.
        If Len(load_loc) > 3 Then
            If Form2.Fenster.Text = "2" Then
                If Form2.lang.Text = "1" Then
                    ListView2.Items.Add(New ListViewItem(New String() {"..", "", "Folder", "", "", "", "", ""}, "Ordner"))
                Else
                    ListView2.Items.Add(New ListViewItem(New String() {"..", "", "Ordner", "", "", "", "", ""}, "Ordner"))
                End If
            Else
                If Form2.lang.Text = "1" Then
                    ListView1.Items.Add(New ListViewItem(New String() {"..", "", "Folder", "", "", "", "", ""}, "Ordner"))
                Else
                    ListView1.Items.Add(New ListViewItem(New String() {"..", "", "Ordner", "", "", "", "", ""}, "Ordner"))
                End If
            End If

        End If
        Form2.Fenster.Text = htFenster

        ' Folder pass: each row holds name, size, type, date, description, a sort size and a sort
        ' date. Folders leave the sort size blank.
        For foreC As Object = 0 To Form2.ListBox1.Items.Count - 1

            Dim fileinfor As FileInfo
            fileinfor = My.Computer.FileSystem.GetFileInfo(load_loc & Form2.ListBox1.Items.Item(foreC).ToString)
            sortDat = FormatDateTime(fileinfor.LastWriteTime, DateFormat.ShortDate) + " " + FormatDateTime(fileinfor.LastWriteTime, DateFormat.ShortTime)
            ' The sort date is a fixed-width timestamp, so text order matches time order; for
            ' example, 2 March 2021 14:05:09 becomes "20210302140509".
            Dim csvSD As String = fileinfor.LastWriteTime.ToString("yyyyMMddHHmmss")

            If descrInside = 2 Then
            Else
                If Form2.Fenster.Text = "2" Then
                    descriptor = getDescrFromFile(Form2.Location_b.Text, Form2.ListBox1.Items.Item(foreC).ToString)
                Else
                    descriptor = getDescrFromFile(Form2.Location.Text, Form2.ListBox1.Items.Item(foreC).ToString)
                End If

                If Len(descriptor) > 0 Then
                    descrInside = 1
                End If
            End If
            If Form2.Fenster.Text = "2" Then
                ListView2.Items.Add(New ListViewItem(New String() {Form2.ListBox1.Items.Item(foreC).ToString, sortGroesse, svType, sortDat, descriptor, "", csvSD}, "Ordner"))
            Else
                ListView1.Items.Add(New ListViewItem(New String() {Form2.ListBox1.Items.Item(foreC).ToString, sortGroesse, svType, sortDat, descriptor, "", csvSD}, "Ordner"))
            End If

            ordner += 1
            If Form2.Fenster.Text = "2" Then
                ' Once a pane holds more than 2500 rows, the status shows a running count. It is
                ' updated at most every 500 ms: with now = 1000, a check at 1300 is skipped, and a
                ' check at 1600 shows the count and sets now to 1600.
                If ListView2.Items.Count > 2500 Then

                    Dim timeOfCheck As DateTime = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    If now + 500 > span.TotalMilliseconds Then
                        GoTo skipD11
                    End If
                    If Form2.lang.Text = "1" Then
                        Status2.Text = (ListView2.Items.Count - 1).ToString("n0") + " objects..."
                    Else
                        Status2.Text = (ListView2.Items.Count - 1).ToString("n0") + " Objekte..."
                    End If
                    Status2.Refresh()
                    timeOfCheck = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    now = span.TotalMilliseconds
                End If
            Else
                If ListView1.Items.Count > 2500 Then

                    Dim timeOfCheck As DateTime = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    If now + 500 > span.TotalMilliseconds Then
                        GoTo skipD11
                    End If
                    If Form2.lang.Text = "1" Then

                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") + " objects..."
                    Else
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") + " Objekte..."
                    End If
                    Status1.Refresh()
                    timeOfCheck = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    now = span.TotalMilliseconds
                End If
            End If
skipD11:

        Next

        Form2.Fenster.Text = htFenster


        ' File pass: each file adds its length to the total size, gets a type label, and gets an
        ' icon keyed by its lower-case extension.
        For foreF As Object = 0 To Form2.ListBox2.Items.Count - 1

            Dim file As String = load_loc & Form2.ListBox2.Items.Item(foreF).ToString
            Dim fileinfor As FileInfo

            fileinfor = My.Computer.FileSystem.GetFileInfo(file)

            Dim small As Long = fileinfor.Length
            sortGroesse = small.ToString("n0")

            gesamtGroesse += fileinfor.Length

            If fileinfor.Extension = "" Then
                If Form2.lang.Text = "1" Then
                    svType = "File"
                Else
                    svType = "Datei"
                End If
            Else
                If Form2.lang.Text = "1" Then
                    ' The type label is the extension without its dot, in capitals; for example,
                    ' ".txt" gives "TXT file", which is then renamed "Text file" below.
                    svType = UCase(Strings.Right(fileinfor.Extension, Len(fileinfor.Extension) - 1)) + " file"
                Else
                    svType = UCase(Strings.Right(fileinfor.Extension, Len(fileinfor.Extension) - 1)) + "-Datei"
                End If
            End If


            If Form2.lang.Text = "1" Then
                If svType = "TXT file" Then svType = "Text file"
                If svType = "EXE file" Then svType = "Application"
            Else
                If svType = "TXT-Datei" Then svType = "Textdatei"
                If svType = "EXE-Datei" Then svType = "Anwendung"
            End If


            If descrInside = 2 Then
            Else
                If Form2.Fenster.Text = "2" Then
                    descriptor = getDescrFromFile(Form2.Location_b.Text, Form2.ListBox2.Items.Item(foreF).ToString)
                Else
                    descriptor = getDescrFromFile(Form2.Location.Text, Form2.ListBox2.Items.Item(foreF).ToString)
                End If
                If Len(descriptor) > 0 Then
                    descrInside = 1
                End If
            End If

            small = fileinfor.Length
            ' The byte count is padded to 20 digits so that the text sorts like the number; for
            ' example, 1234 becomes "00000000000000001234".
            Dim csvSize As String = small.ToString("D20")

            sortDat = FormatDateTime(fileinfor.LastWriteTime, DateFormat.ShortDate) + " " + FormatDateTime(fileinfor.LastWriteTime, DateFormat.ShortTime)

            Dim csvSD As String = fileinfor.LastWriteTime.ToString("yyyyMMddHHmmss")

            ' An extension's icon is taken from the first file seen with it and reused for later
            ' files that have the same extension.
            If fastRead = 0 Then
                'ImageKey noch prüfen
                If Form2.Fenster.Text = "2" Then
                    If Not images2.Images.ContainsKey(fileinfor.Extension.ToLower()) Then
                        ico = Icon.ExtractAssociatedIcon(fileinfor.FullName)
                        images2.Images.Add(fileinfor.Extension.ToLower, ico)
                    End If
                Else
                    If Not images.Images.ContainsKey(fileinfor.Extension.ToLower()) Then
                        ico = Icon.ExtractAssociatedIcon(fileinfor.FullName)
                        images.Images.Add(fileinfor.Extension.ToLower, ico)
                    End If
                End If
            End If

            Form2.Fenster.Text = htFenster
            If Form2.Fenster.Text = "2" Then
                If fastRead = 1 Then
                    ListView2.Items.Add(New ListViewItem(New String() {fileinfor.Name, sortGroesse, svType, sortDat, descriptor, csvSize, csvSD}, "Datei"))
                Else
                    ' A file without an extension falls back to the generic "Datei" image.
                    If fileinfor.Extension = "" Then
                        ListView2.Items.Add(New ListViewItem(New String() {fileinfor.Name, sortGroesse, svType, sortDat, descriptor, csvSize, csvSD}, "Datei"))
                    Else
                        ListView2.Items.Add(New ListViewItem(New String() {fileinfor.Name, sortGroesse, svType, sortDat, descriptor, csvSize, csvSD}, fileinfor.Extension.ToLower()))
                    End If
                End If
            Else
                If fastRead = 1 Then
                    ListView1.Items.Add(New ListViewItem(New String() {fileinfor.Name, sortGroesse, svType, sortDat, descriptor, csvSize, csvSD}, "Datei"))
                Else
                    If fileinfor.Extension = "" Then
                        ListView1.Items.Add(New ListViewItem(New String() {fileinfor.Name, sortGroesse, svType, sortDat, descriptor, csvSize, csvSD}, "Datei"))
                    Else
                        ListView1.Items.Add(New ListViewItem(New String() {fileinfor.Name, sortGroesse, svType, sortDat, descriptor, csvSize, csvSD}, fileinfor.Extension.ToLower()))
                    End If
                End If
            End If

            dateien += 1

            If Form2.Fenster.Text = "2" Then
                If ListView2.Items.Count > 2500 Then

                    Dim timeOfCheck As DateTime = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    If now + 500 > span.TotalMilliseconds Then
                        GoTo skipD11B
                    End If
                    If Form2.lang.Text = "1" Then
                        Status2.Text = (ListView2.Items.Count - 1).ToString("n0") + " objects..."
                    Else
                        Status2.Text = (ListView2.Items.Count - 1).ToString("n0") + " Objekte..."
                    End If
                    Status2.Refresh()
                    timeOfCheck = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    now = span.TotalMilliseconds
                End If
            Else
                If ListView1.Items.Count > 2500 Then

                    Dim timeOfCheck As DateTime = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    If now + 500 > span.TotalMilliseconds Then
                        GoTo skipD11B
                    End If
                    If Form2.lang.Text = "1" Then
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") + " objects..."
                    Else
                        Status1.Text = (ListView1.Items.Count - 1).ToString("n0") + " Objekte..."
                    End If
                    Status1.Refresh()
                    timeOfCheck = DateTime.UtcNow
                    epoche = New DateTime(2016, 1, 1, 0, 0, 0)
                    span = timeOfCheck - epoche
                    now = span.TotalMilliseconds
                End If
            End If

skipD11B:

        Next
        ' The description column is shown 300 wide only when at least one description was found;
        ' otherwise it is collapsed to width 0.
        If descrInside = 1 Then
            If Form2.Fenster.Text = "2" Then
                ListView2.Columns(4).Width = 300
            Else
                ListView1.Columns(4).Width = 300
            End If
        Else
            If Form2.Fenster.Text = "2" Then
                ListView2.Columns(4).Width = 0
            Else
                ListView1.Columns(4).Width = 0
            End If
        End If

        Dim kateg As Integer = 0
        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text + "Categorization.oc") = True Then
                kateg = 1
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text + "Categorization.oc") = True Then
                kateg = 1
            End If
        End If

        If kateg = 1 Then

            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text + "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text + "Categorization.oc", OpenMode.Input)
            End If

            ' Each line of Categorization.oc is an entry name followed by one colour letter. For
            ' example, "report.txtr" matches "report.txt" without regard to case and colours it
            ' with kategRed. Letters other than r, y, g and c change nothing.
            Do While Not EOF(1)

                ' Read in a line from the file

                Dim Line As String = LineInput(1)

                If Form2.Fenster.Text = "2" Then
                    ' Every row is compared with each line, so all rows with a matching name are
                    ' coloured.
                    For elm As Object = 0 To ListView2.Items.Count - 1
                        If LCase(ListView2.Items.Item(elm).text) = LCase(Strings.Left(Line, Len(Line) - 1)) Then
                            If Strings.Right(Line, 1) = "r" Then
                                ListView2.Items.Item(elm).forecolor = kategRed.BackColor
                            End If

                            If Strings.Right(Line, 1) = "y" Then
                                ListView2.Items.Item(elm).forecolor = kategYellow.BackColor
                            End If

                            If Strings.Right(Line, 1) = "g" Then
                                ListView2.Items.Item(elm).forecolor = kategGreen.BackColor
                            End If

                            If Strings.Right(Line, 1) = "c" Then
                                ListView2.Items.Item(elm).forecolor = kategCyan.BackColor
                            End If
                        End If

                    Next
                Else
                    For elm As Object = 0 To ListView1.Items.Count - 1
                        If LCase(ListView1.Items.Item(elm).text) = LCase(Strings.Left(Line, Len(Line) - 1)) Then
                            If Strings.Right(Line, 1) = "r" Then
                                ListView1.Items.Item(elm).forecolor = kategRed.BackColor
                            End If

                            If Strings.Right(Line, 1) = "y" Then
                                ListView1.Items.Item(elm).forecolor = kategYellow.BackColor
                            End If

                            If Strings.Right(Line, 1) = "g" Then
                                ListView1.Items.Item(elm).forecolor = kategGreen.BackColor
                            End If

                            If Strings.Right(Line, 1) = "c" Then
                                ListView1.Items.Item(elm).forecolor = kategCyan.BackColor
                            End If
                        End If

                    Next
                End If

            Loop

            FileClose(1)   ' Schließen der Datei.
        End If


        Dim sel_drive2 As Integer = 0


        Dim long_free As Long = 0
        ' Drives are matched on their first two characters, e.g. "C:". A path that starts
        ' differently matches no drive and reports 0 free; on Linux the root "/" counts.
        For Each dInfo3 As DriveInfo In DriveInfo.GetDrives()

            If Form2.Fenster.Text = "2" Then
                If LCase(Strings.Left(dInfo3.ToString, 2)) = LCase(Strings.Left(Form2.Location_b.Text, 2)) Or dInfo3.ToString = "/" Then
                    long_free = dInfo3.TotalFreeSpace
                End If
            Else
                If LCase(Strings.Left(dInfo3.ToString, 2)) = LCase(Strings.Left(Form2.Location.Text, 2)) Or dInfo3.ToString = "/" Then
                    long_free = dInfo3.TotalFreeSpace
                End If
            End If
        Next

        ' Free space is shown in KB, MB or GB with one decimal above the MB and GB thresholds. For
        ' example, 5368709120 bytes gives "5.0 GB".
        Dim kiloBytes As Double = Fix(long_free / 1024)
        Dim sortFreeSpace As String = kiloBytes.ToString & " KB"

        If long_free > 1048576 Then
            sortFreeSpace = Format(long_free / 1048576, "#.0").ToString & " MB"
        End If
        If long_free > 1073741824 Then
            sortFreeSpace = Format(long_free / 1073741824, "#.0").ToString & " GB"
        End If

        Dim totalSize As String
        Dim totalr As String
        If Form2.lang.Text = "1" Then
            ' The summary is built in pieces. With 3 folders and 2 files it reads "5 objects,
            ' including 3 folders and 2 files (…), … free."; with folders only, the text jumps
            ' from skip12 or ends with ", … free.".
            If ordner + dateien = 1 Then
                totalr = (ordner + dateien).ToString("n0") + " object, including "
            Else
                totalr = (ordner + dateien).ToString("n0") + " objects, including "
            End If
        Else
            If ordner + dateien = 1 Then
                totalr = (ordner + dateien).ToString("n0") + " Objekt, darunter "
            Else
                totalr = (ordner + dateien).ToString("n0") + " Objekte, darunter "
            End If
        End If

        If ordner = 0 Then
            GoTo skip12
        End If

        If Form2.lang.Text = "1" Then
            If ordner = 1 Then
                totalr = totalr + ordner.ToString("n0") + " folder"
            Else
                totalr = totalr + ordner.ToString("n0") + " folders"
            End If
        Else
            totalr = totalr + ordner.ToString("n0") + " Ordner"
        End If

        If ordner = 0 Then
            GoTo skip12
        End If
        If dateien = 0 Then
            GoTo skip12
        End If

        If Form2.lang.Text = "1" Then
            totalr = totalr & " and "
        Else
            totalr = totalr & " und "
        End If


skip12:
        ' Unlike the free space, the total size switches units at exactly the threshold. So
        ' 1048576 bytes shows "1.0 MB" here, while the same free space would show "1024 KB".
        kiloBytes = Fix(gesamtGroesse / 1024)
        totalSize = kiloBytes.ToString & " KB"

        If gesamtGroesse >= 1048576 Then
            totalSize = Format(gesamtGroesse / 1048576, "#.0").ToString & " MB"
        End If
        If gesamtGroesse >= 1073741824 Then
            totalSize = Format(gesamtGroesse / 1073741824, "#.0").ToString & " GB"
        End If

        ' An empty folder replaces the whole built text with a "no objects" line plus the free
        ' space.
        If ordner + dateien = 0 Then
            If Form2.lang.Text = "1" Then
                totalr = "No objects found, " & sortFreeSpace + " free."
            Else
                totalr = "Keine Objekte gefunden, " & sortFreeSpace + " frei."
            End If
        Else
            If dateien = 1 Then
                If Form2.lang.Text = "1" Then
                    totalr = totalr & dateien.ToString("n0") + " file (" + totalSize + "), " + sortFreeSpace + " free."
                Else
                    totalr = totalr & dateien.ToString("n0") + " Datei (" + totalSize + "), " + sortFreeSpace + " frei."
                End If
            Else
                If dateien > 0 Then
                    If Form2.lang.Text = "1" Then
                        totalr = totalr & dateien.ToString("n0") + " files (" + totalSize + "), " + sortFreeSpace + " free."
                    Else
                        totalr = totalr & dateien.ToString("n0") + " Dateien (" + totalSize + "), " + sortFreeSpace + " frei."
                    End If
                Else
                    If Form2.lang.Text = "1" Then
                        totalr = totalr & ", " + sortFreeSpace + " free."
                    Else
                        totalr = totalr & ", " + sortFreeSpace + " frei."
                    End If
                End If
            End If
        End If

        If Form2.Fenster.Text = "2" Then
            Status2.Text = totalr
            ' The summary is also kept in a copy variable next to the status label.
            status2_copy = totalr
            ListView2.FocusedItem = ListView2.Items.Item(0)
            ListView2.Focus()
        Else
            Status1.Text = totalr
            status1_copy = totalr
            ListView1.FocusedItem = ListView1.Items.Item(0)
            ListView1.Focus()
        End If

        setHighlight()

        ' Both panes' paths are saved whichever pane was read, so both can be restored from the
        ' settings.
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory", Form2.Location.Text)
        SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory0", Form2.Location_b.Text)
        qTaskSel1.Visible = False
        suchContainer.Visible = False
        Timer8.Enabled = True
        Timer30.Enabled = True
        ' An earlier history entry for the same folder is removed before the folder is appended.
        ' Each folder thus appears once, with the latest visit last. Exit For is needed because
        ' the loop's upper bound was fixed before the removal.
        For elm As Object = 0 To Form2.verlaufsListe.Items.Count - 1
            If Form2.Fenster.Text = "2" Then
                If Form2.verlaufsListe.Items.Item(elm).ToString = Form2.Location_b.Text Then

                    Form2.verlaufsListe.Items.RemoveAt(elm)
                    Exit For
                End If
            Else
                If Form2.verlaufsListe.Items.Item(elm).ToString = Form2.Location.Text Then

                    Form2.verlaufsListe.Items.RemoveAt(elm)
                    Exit For
                End If
            End If
        Next
        If Form2.Fenster.Text = "2" Then
            Form2.verlaufsListe.Items.Add(Form2.Location_b.Text)
        Else
            Form2.verlaufsListe.Items.Add(Form2.Location.Text)
        End If
        Me.Cursor = Cursors.Default

        ' The change-directory sound plays unless noRefreshSoundNow is 1. The Sound setting
        ' defaults to on.
        If noRefreshSoundNow = 1 Then
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 1 Then
                My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_ChDir")
            End If
        End If

        secPathCheck()

    End Sub


End Class
