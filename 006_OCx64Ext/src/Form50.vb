''' <summary>
''' Finds file names that occur more than once under a chosen folder and lists every location of
''' each one in Form51's list. Timer1_Tick does the whole job in one pass: it runs Form3's search
''' with file number 9 open on a temp file, reads that file back as "name|directory" lines, sorts
''' them so equal names sit together, rewrites the file with only the repeated names, then builds
''' the list rows from it. The abbruch flag, set by Button1, is checked between stages and sends the
''' tick to its cancel exit. Timer2 keeps a minute timestamp in the registry while the work runs,
''' and closing the form removes it.
''' </summary>
Public Class Form50
    ''' <summary>
    ''' Cancel flag: 1 once the user presses Button1, 0 otherwise; initForm and a finished run both
    ''' reset it to 0.
    ''' </summary>
    Dim abbruch = 0

    ''' <summary>
    ''' Prepares the form for a run: clears the cancel flag, switches the texts to English when lang
    ''' is "1", and records the start minute.
    ''' </summary>
    Sub initForm()
        abbruch = 0
        If Form1.lang.Text = "1" Then
            Me.Text = "Find multiple existing Files"
            Button1.Text = "Cancel"
            Label1.Text = "Scanning..."
        End If
        ' The "HH:MM" value stored under Timestamp/multiple is refreshed by Timer2 each new minute
        ' and deleted on FormClosing.
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
    End Sub

    ''' <summary>
    ''' Clears leftover temp files before a run; if they cannot be deleted, it warns and ends the
    ''' application.
    ''' </summary>
    Public Sub fileOpSecurity()
        On Error Resume Next
        If My.Computer.FileSystem.FileExists(WorkDir & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(WorkDir & "~fileop.tmp") Then
            My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop0.tmp")
            My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop.tmp")
            If My.Computer.FileSystem.FileExists(WorkDir & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(WorkDir & "~fileop.tmp") Then
                If Form1.lang.Text = "1" Then
                    MsgBox("An error occurred. Operation Center must be closed as a precaution.", MsgBoxStyle.Critical, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf. Operation Center muss sicherheitshalber beendet werden.", MsgBoxStyle.Critical, Me.Text)
                End If
                Application.Exit()
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim fi As System.IO.FileInfo
        Dim f As Integer
        Dim numRecords As Integer
        Dim fnn() As String
        Dim cfn As String
        Dim sfn As Array
        Dim ii As Array
        Dim icfn As Integer
        Dim iLine As Integer
        Dim pfn As String
        Dim fontSize As String
        Dim il As System.Windows.Forms.ImageList
        Dim allFiles As String
        Dim fn As String
        Dim greyNo As String
        Dim DateiZeit As String
        Dim sortDateTime As String
        On Error Resume Next
        ' The tick runs only once, because the whole search-and-list job happens inside this call.
        Timer1.Enabled = False
        Timer2.Enabled = True
        fileOpSecurity()
        ' Application.Exit does not return from fileOpSecurity at once, so this second check stops
        ' the tick when the temp files could not be removed.
        If My.Computer.FileSystem.FileExists(WorkDir & "~fileop0.tmp") Or My.Computer.FileSystem.FileExists(WorkDir & "~fileop.tmp") Then Exit Sub
        Application.DoEvents()
        If abbruch = 1 Then
            GoTo 20
        End If
        ' File number 9 stays open for output while Form3 searches, and the same file is then read
        ' back as the list of found files.
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Output)
        Form3.Close()
        Form3.dirPath.Text = Form49.TextBox1.Text
        ' Paths are later built as directory & name, so the folder must end with a backslash.
        If Strings.Right(Form3.dirPath.Text, 1) <> "\" Then Form3.dirPath.Text = Form3.dirPath.Text & "\"
        Form3.txtSearchSpec.Text = Form49.TextBox2.Text
        Form3.Action.Text = "10"
        Form3.cmdSearch_Click(Me, e)
        FileClose(9)
        Application.DoEvents()
        If abbruch = 1 Then
            GoTo 20
        End If
        ' This first pass only counts lines so the array can be sized before the second pass fills
        ' it.
        numRecords = 0
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Dim tempFile As String
        Do While Not EOF(9)
            tempFile = LineInput(9)
            numRecords = numRecords + 1
        Loop
        FileClose(9)
        Application.DoEvents()
        If abbruch = 1 Then
            GoTo 20
        End If
        ' An upper bound of numRecords gives one slot more than there are lines.
        ReDim fnn(numRecords)
        ' The spare slot is made an empty line, which sorts first and matches no name. Left
        ' Nothing, it broke the first comparison and dropped the first duplicate's first location.
        fnn(numRecords) = ""
        icfn = 0
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do While Not EOF(9)
            fnn(icfn) = LineInput(9)
            icfn = icfn + 1
        Loop
        FileClose(9)
        fontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
        Form1.iconSizeMeasure.Font = New System.Drawing.Font(Form51.ListView1.Font.Name, CSng(CDbl(fontSize) + 2))
        il = New System.Windows.Forms.ImageList
        il.ColorDepth = ColorDepth.Depth32Bit
        Form51.ListView1.SmallImageList = il
        il.ImageSize = New System.Drawing.Size(CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)), CInt(Fix(Form1.iconSizeMeasure.Height / 1.2)))
        If Form1.lang.Text = "1" Then
            Label1.Text = "Creating the list of multiple existing files..."
        Else
            Label1.Text = "Die Liste mehrfach vorhandener Dateien wird erstellt..."
        End If
        Application.DoEvents()
        If abbruch = 1 Then
            GoTo 20
        End If
        ' Each line starts with the name, so sorting places all entries with the same name next to
        ' each other, ordered by directory.
        Array.Sort(Of String)(fnn)
        Application.DoEvents()
        If abbruch = 1 Then
            GoTo 20
        End If
        cfn = ""
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Output)
        ' Each entry is compared with the one before it. For a.txt|C:\x\, a.txt|C:\y\,
        ' b.txt|C:\z\, the first a.txt pair writes both a.txt lines. pfn then holds "a.txt", so
        ' any further a.txt line adds only itself, and b.txt is dropped as a single.
        For iLine = 1 To icfn
            sfn = fnn(iLine - 1).Split("|")
            ii = fnn(iLine).Split("|")
            If sfn(0).ToString = ii(0).ToString Then
                If pfn <> ii(0).ToString Then PrintLine(9, sfn(0).ToString & "|" & sfn(1).ToString)
                pfn = ii(0).ToString
                If iLine = 1 Then
                    If fnn(1) <> fnn(2) Then GoTo 5
                End If
                PrintLine(9, ii(0).ToString & "|" & ii(1).ToString)
5:
            End If
        Next
        FileClose(9)
        Application.DoEvents()
        If abbruch = 1 Then
            GoTo 20
        End If
        f = 0
        ' With Fast_read set to 1, every row uses the one generic "Datei" icon and no
        ' per-extension icons are extracted.
        If GetSetting("Operation Center x64 Platform", "Settings", "Fast_read", 0) = 1 Then
            f = 1
        End If
        If f = 0 Then
            ' Preloading the keys for .ico, .bmp and .dib gives those extensions fixed icons,
            ' because the lookup at 185 then skips extracting them from the files themselves.
            Dim ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            il.Images.Add("Datei", ico)
            il.Images.Add(".ico", ico)
            ico = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext.bmp")
            il.Images.Add(".bmp", ico)
            il.Images.Add(".dib", ico)
        Else
            Dim ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(My.Application.Info.DirectoryPath & "\File_ext")
            il.Images.Add("Datei", ico)
        End If
        Dim da As Integer = 0
        Form51.ListView1.Items.Clear()
        FileOpen(9, WorkDir & "~fileop.tmp", OpenMode.Input)
        Do While Not EOF(9)
            cfn = LineInput(9)
            sfn = cfn.Split("|")
            fi = Nothing
            fi = My.Computer.FileSystem.GetFileInfo(sfn(1).ToString & sfn(0).ToString)
            ' A listed file that no longer exists, or whose info cannot be read, is skipped.
            If fi Is Nothing OrElse Not fi.Exists Then Continue Do
            ' The type text comes from the extension without its dot, so ".txt" becomes "TXT file"
            ' and then "Text file" in English.
            If fi.Extension = "" Then
                If Form1.lang.Text = "1" Then
                    allFiles = "File"
                Else
                    allFiles = "Datei"
                End If
            Else
                If Form1.lang.Text = "1" Then
                    allFiles = UCase(Strings.Right(fi.Extension, Len(fi.Extension) - 1)) & " file"
                Else
                    allFiles = UCase(Strings.Right(fi.Extension, Len(fi.Extension) - 1)) & "-Datei"
                End If
            End If
            If Form1.lang.Text = "1" Then
                If allFiles = "TXT file" Then allFiles = "Text file"
                If allFiles = "EXE file" Then allFiles = "Application"
            Else
                If allFiles = "TXT-Datei" Then allFiles = "Textdatei"
                If allFiles = "EXE-Datei" Then allFiles = "Anwendung"
            End If
            Dim fsi As String = fi.Length.ToString("n0")
            fn = getDescrFromFile(sfn(1).ToString, sfn(0).ToString)
            If Len(fn) > 0 Then da = 1
            ' The size is padded to 20 digits, so text order matches numeric order; for example,
            ' 512 becomes 00000000000000000512.
            greyNo = fi.Length.ToString("D20")
            DateiZeit = FormatDateTime(fi.LastWriteTime, DateFormat.ShortDate) & " " & FormatDateTime(fi.LastWriteTime, DateFormat.ShortTime)
            ' A fixed-width timestamp whose text order matches date order, unlike the localized
            ' DateiZeit shown to the user.
            sortDateTime = fi.LastWriteTime.ToString("yyyyMMddHHmmss")
            If f = 0 Then
                ' An icon is extracted only from the first file of each lower-cased extension and
                ' is reused for all later files with that extension.
                If Not (il.Images.ContainsKey((fi.Extension.ToLower))) Then
                    Dim ico As System.Drawing.Icon = System.Drawing.Icon.ExtractAssociatedIcon(fi.FullName)
                    il.Images.Add(fi.Extension.ToLower, ico)
                End If
            End If
            If f = 1 Then
                Form51.ListView1.Items.Add(New ListViewItem(New String() {sfn(0).ToString, sfn(1).ToString, fsi, allFiles, DateiZeit, fn, greyNo, sortDateTime}, "Datei"))
            Else
                If fi.Extension = "" Then
                    Form51.ListView1.Items.Add(New ListViewItem(New String() {sfn(0).ToString, sfn(1).ToString, fsi, allFiles, DateiZeit, fn, greyNo, sortDateTime}, "Datei"))
                Else
                    Form51.ListView1.Items.Add(New ListViewItem(New String() {sfn(0).ToString, sfn(1).ToString, fsi, allFiles, DateiZeit, fn, greyNo, sortDateTime}, fi.Extension.ToLower))
                End If
            End If
        Loop
        FileClose(9)
        My.Computer.FileSystem.DeleteFile(WorkDir & "~fileop.tmp")
        Application.DoEvents()
        ' A finished run clears the flag here, so falling through to label 20 shows the result and
        ' not the cancel message.
        abbruch = 0
20:
        ' After a cancel, the application itself exits, not just this form.
        If abbruch = 1 Then
            If Form1.lang.Text = "1" Then
                MsgBox("Cancelled by user.", vbInformation, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", vbInformation, Me.Text)
            End If
            Application.Exit()
            Exit Sub
        End If
        ' The description column appears only if some file had a description. It starts at 300,
        ' and a dpiMeasure width of 150 scales it to 450.
        If da = 1 Then
            Form51.ListView1.Columns(5).Width = 300
            If Form1.dpiMeasure.Width > 100 Then Form51.ListView1.Columns(5).Width = CInt(Form51.ListView1.Columns(5).Width * (Form1.dpiMeasure.Width / 100))
        Else
            Form51.ListView1.Columns(5).Width = 0
        End If
        ' ShowDialog blocks until Form51 closes; Timer2 stops just before that, so the timestamp
        ' is no longer refreshed.
        Me.Hide()
        Timer2.Enabled = False
        Form51.initForm()
        Form51.ShowDialog()
    End Sub

    ''' <summary>
    ''' The timestamp entry is removed whenever this form closes, whether the run was cancelled or
    ''' finished.
    ''' </summary>
    Private Sub Form50_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        Timer2.Enabled = False
        DeleteSetting("Operation Center x64 Platform", "Timestamp", "multiple")
    End Sub

    Private Sub Form50_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Sets the local flag checked between stages, and also Form3's CancelSearch text for the
    ''' search that runs inside the tick.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        abbruch = 1
        Form3.CancelSearch.Text = "1"
    End Sub

    ''' <summary>
    ''' Descriptions.oc in the file's folder holds pairs of lines, a file name followed by its
    ''' description. The name is matched without regard to case, and "" is returned when there is no
    ''' file or no match.
    ''' </summary>
    Function getDescrFromFile(ByVal path As String, ByVal dn As String)
        On Error Resume Next
        Dim ddn As String
        getDescrFromFile = ""
        If Not My.Computer.FileSystem.FileExists(path & "Descriptions.oc") Then GoTo 20
        FileOpen(1, path & "Descriptions.oc", OpenMode.Input)
        Do While Not EOF(1)
            ' An empty file ends the scan at once.
            If LOF(1) = 0 Then Exit Do
            ddn = LineInput(1)
            ' A name line without a description line after it ends the scan, leaving the result
            ' "".
            If EOF(1) = True Then Exit Do
            getDescrFromFile = LineInput(1)
            ' On a match, the description already read is kept and only the file is closed;
            ' otherwise it is reset to "" after the loop.
            If LCase(ddn) = LCase(dn) Then GoTo 10
        Loop
        getDescrFromFile = ""
10:
        FileClose(1)
20:
    End Function

    ''' <summary>
    ''' The last "HH:MM" written, so Timer2 writes only when the minute changes.
    ''' </summary>
    Dim lastTS As String
    ''' <summary>
    ''' Folder that holds the ~fileop temp files.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    ''' <summary>
    ''' Rewrites the registry timestamp at most once per minute while a run is in progress.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        If lastTS = Strings.Left(TimeString, 5) Then Exit Sub
        lastTS = Strings.Left(TimeString, 5)
        SaveSetting("Operation Center x64 Platform", "Timestamp", "multiple", lastTS)
    End Sub
End Class
