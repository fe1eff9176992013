' Runs a wizard that copies files picked from a USB device or app storage into a destination
' folder, and can preview a single file. initForm must run first: it takes the destination from
' Form2 (Location_b when Fenster is "2", else Location), resets the selection flags and starts a
' one-shot focus timer. LinkLabel1 checks that the destination is writable and then calls
' downloadProcedure. downloadProcedure validates the source drive, copies each file with overwrite
' prompts, and can call itself again to fetch files one at a time. LinkLabel3 changes destFolder,
' and LinkLabel2 shows a file through Form47 or an external viewer.
Imports System.IO

Public Class Form32
    ''' <summary>
    ''' Download paths are built as destFolder &amp; fname by plain concatenation, so this value
    ''' must end with a separator; LinkLabel3 appends one when a folder is chosen.
    ''' </summary>
    Dim destFolder As String = "" ' Zielordner für Download
    ''' <summary>
    ''' Set to 1 when the first selected file lies under the home appdata folder. After the one-time
    ''' notice in downloadProcedure it becomes 2. Any value above 0 makes downloadProcedure reopen
    ''' the dialog after a single-file pick, and only initForm resets it to 0.
    ''' </summary>
    Dim noMultiSelect ' Verhinderung Mehrfachauswahl (wenn 0)
    ''' <summary>
    ''' The 1-based number of the current pass through downloadProcedure, shown in the dialog title
    ''' from pass 2 on; LinkLabel1 resets it to 1.
    ''' </summary>
    Dim noMultiSelectCnt ' Zähler, wie oft der Form32 aufgerufen wurde
    ''' <summary>
    ''' While 0, both file dialogs open at the fixed initial directory; it becomes 1 after the first
    ''' confirmed selection, and the download dialog then clears InitialDirectory.
    ''' </summary>
    Dim selectedOnce ' Wurde schon mal was ausgewählt?
    Public Sub initForm()
        On Error Resume Next
        ' The destination follows whichever Form2 location field matches the active pane:
        ' Location_b when Fenster is "2", otherwise Location.
        If Form2.Fenster.Text = "2" Then
            destFolder = Form2.Location_b.Text
        Else
            destFolder = Form2.Location.Text
        End If
        noMultiSelect = 0
        selectedOnce = 0
        ' Only language "1" replaces the captions; otherwise the texts already on the form stay.
        If Form2.lang.Text = "1" Then
            Me.Text = "Download Files from USB device"
            Button1.Text = "Done"
            Label1.Text = "This wizards assists you to download files from a USB device" & Chr(13) & Chr(10) & "(e. g. from a smartphone oder music player)"
            Label3.Text = "The files will be downloaded into the current folder."
            Label4.Text = "Under ""Extras - Options"" you can choose if" & Chr(13) & Chr(10) & "this wizard or the folder ""This PC"" shall be opened."
            LinkLabel1.Text = "Select files to download now"
            LinkLabel2.Text = "View a file"
            LinkLabel3.Text = "Select other folder"
        End If
        ' Timer1 fires once; its handler disables it and moves focus to focusPanel after the form
        ' has appeared.
        Timer1.Enabled = True

    End Sub

    Private Sub Form32_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        ' Betrachten
        On Error Resume Next
        ' Only a left-button activation continues; any other button leaves at once.
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        Dim imageType As Integer
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Title = "View File"
        Else
            OpenFileDialog1.Title = "Datei betrachten"
        End If
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.FileName = ""
        ' Once a file has been picked, InitialDirectory is left unchanged, so the dialog is not
        ' forced back to the fixed start location.
        If selectedOnce = 0 Then
            OpenFileDialog1.InitialDirectory = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
        End If
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            selectedOnce = 1
            Cursor = Cursors.WaitCursor
            ' Grafik anzeigen
            imageType = 2
            ' BMP
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".bmp" Then imageType = 1
            ' DIB
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".dib" Then imageType = 1
            ' GIF
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".gif" Then imageType = 1
            ' JPG
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".jpg" Then imageType = 1
            ' JPE
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".jpe" Then imageType = 1
            ' JPEG
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 5)) = ".jpeg" Then imageType = 1
            ' PNG
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".png" Then imageType = 1
            ' TIF
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".tif" Then imageType = 1
            ' TIFF
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 5)) = ".tiff" Then imageType = 1
            ' WMF
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".wmf" Then imageType = 1
            ' RLE
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".rle" Then imageType = 1
            ' ICO
            If LCase(Microsoft.VisualBasic.Right(OpenFileDialog1.FileName, 4)) = ".ico" Then imageType = 1
            If imageType = 2 Then
                Dim I As Integer
                ' Any non-image file is passed to OCEdit.exe on a command line made of the quoted
                ' program path, the file name and "/v"; the call does not wait for the program to
                ' finish.
                I = Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & OpenFileDialog1.FileName & "/v", AppWinStyle.NormalFocus, False, -1)
            Else
                Dim Str2 = "Betrachten"
                If Form2.lang.Text = "1" Then
                    Str2 = "View"
                End If
                ' The whole file is read into a MemoryStream before the image is decoded, so the
                ' image depends on the memory copy, and the FileStream can be closed right after
                ' FromStream.
                Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
                Dim ms As New MemoryStream(New BinaryReader(fs).ReadBytes(CInt(fs.Length)))
                Form47.PictureBox1.Image = System.Drawing.Image.FromStream(ms)
                fs.Close()
                Form47.initForm()
                ' Dir with the read-only, hidden and system attributes returns only the file name,
                ' so the title shows "name - View" without the folder.
                Form47.Text = Dir(OpenFileDialog1.FileName, vbReadOnly Or vbHidden Or vbSystem) & " - " & Str2
                Form47.ShowDialog()
            End If
            Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        ' Anderen Ordner wählen
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
3:
        ' A result of 1 is DialogResult.OK; any other result, such as Cancel, leaves destFolder
        ' and the labels unchanged.
        If Form1.FolderBrowserDialog1.ShowDialog <> 1 Then
        Else
            destFolder = Form1.FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(destFolder, 1) <> "\" Then destFolder = destFolder & "\"
            ' The first two characters of the chosen path (for example "E:") are passed to
            ' Form1.checkIfOptical, and the result is read from Form2.isOptical.Text afterwards.
            Form1.checkIfOptical(Microsoft.VisualBasic.Left(Form1.FolderBrowserDialog1.SelectedPath, 2))
            ' For a read-only drive the message is shown and the code falls through to GoTo 3,
            ' which opens the folder dialog again; the loop ends only on Cancel or on a writable
            ' choice.
            If Form2.isOptical.Text = "1" Then
                Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("The selected drive is read-only.", vbInformation, Text)
                Else
                    MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation, Text)
                End If
            Else
                ' The comparison runs after the trailing backslash has been added, so it matches
                ' only if the Form2 location text has the same form. On a match Label3 says
                ' "current folder" and Label2 is cleared; otherwise Label2 shows the full target
                ' path.
                If Form2.Fenster.Text = "2" Then
                    If destFolder = Form2.Location_b.Text Then
                        If Form2.lang.Text = "1" Then
                            Label3.Text = "The files will be downloaded into the current folder."
                        Else
                            Label3.Text = "Die Dateien werden in den aktuellen Ordner heruntergeladen."
                        End If
                        Label2.Text = ""
                    Else
                        If Form2.lang.Text = "1" Then
                            Label3.Text = "The files will be downloaded into:"
                        Else
                            Label3.Text = "Die Dateien werden heruntergeladen nach:"
                        End If
                        Label2.Text = destFolder
                    End If
                Else
                    If destFolder = Form2.Location.Text Then
                        If Form2.lang.Text = "1" Then
                            Label3.Text = "The files will be downloaded into the current folder."
                        Else
                            Label3.Text = "Die Dateien werden in den aktuellen Ordner heruntergeladen."
                        End If
                        Label2.Text = ""
                    Else
                        If Form2.lang.Text = "1" Then
                            Label3.Text = "The files will be downloaded into:"
                        Else
                            Label3.Text = "Die Dateien werden heruntergeladen nach:"
                        End If
                        Label2.Text = destFolder
                    End If
                End If
                Exit Sub
            End If
            GoTo 3
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Close()
        Exit Sub
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        ' Datei auswählen
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        ' The destination drive is checked before any file dialog opens. On a read-only drive the
        ' user is sent to the folder chooser by calling LinkLabel3's handler directly with the
        ' same left-button event args, so its button check passes.
        Form1.checkIfOptical(Microsoft.VisualBasic.Left(destFolder, 2))
        If Form2.isOptical.Text = "1" Then
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", vbInformation, Text)
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", vbInformation, Text)
            End If
            LinkLabel3_LinkClicked(Me, e)
            Exit Sub
        End If
        ' Starts the pass count at 1 so the first dialog title has no "(File n)" suffix.
        noMultiSelectCnt = 1
        downloadProcedure()
    End Sub


    Public Sub downloadProcedure()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Title = "Download Files"
            ' From the second recursive pass on, the title shows the pass number, for example
            ' "Download Files (File 2)".
            If noMultiSelectCnt > 1 Then OpenFileDialog1.Title = "Download Files" & " (File " & noMultiSelectCnt.ToString & ")"
        Else
            OpenFileDialog1.Title = "Datei herunterladen"
            If noMultiSelectCnt > 1 Then OpenFileDialog1.Title = "Datei herunterladen" & " (Datei " & noMultiSelectCnt.ToString & ")"
        End If
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.FileName = ""
        If selectedOnce = 0 Then
            OpenFileDialog1.InitialDirectory = "::{20D04FE0-3AEA-1069-A2D8-08002B30309D}"
        Else
            OpenFileDialog1.InitialDirectory = ""
        End If
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim retVal As Object
            Dim drive As IO.DriveInfo
            ' Only the first selected file is checked. Its drive letter is matched
            ' case-insensitively against each drive. A file under HomePath & "appdata\" is
            ' accepted and sets noMultiSelect; otherwise the drive must be Removable or the whole
            ' download is cancelled. If no drive matches, copying goes ahead without either check.
            For Each drive In IO.DriveInfo.GetDrives
                If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(0).ToString, 2)) Then
                    If LCase(Form2.HomePath.Text & "appdata\") = LCase(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(0).ToString, Len(Form2.HomePath.Text & "appdata\"))) Then
                        ' Dateien im Apps-Ordner
                        If noMultiSelect = 0 Then noMultiSelect = 1
                        Exit For
                    Else
                        If drive.DriveType <> DriveType.Removable Then
                            If Form2.lang.Text = "1" Then
                                MsgBox("The selected drive is not an supported USB device.", vbInformation, Text)
                            Else
                                MsgBox("Das ausgewählte Laufwerk ist kein unterstütztes USB-Gerät.", vbInformation, Text)
                            End If
                            Exit Sub
                        End If
                    End If
                End If
            Next
8:
            selectedOnce = 1
            Cursor = Cursors.WaitCursor
            Dim a As Integer
            Dim fname As String
            Dim i, j As Integer
            Dim y As Integer
            a = 0
            y = 5
            ' Each file is copied in dialog order; y starts at 5 so the "overwrite all" question
            ' appears after the third Yes to a single overwrite prompt.
            For i = 0 To OpenFileDialog1.FileNames.Count - 1
                fname = ""
                ' Scans backwards for the last "\" or "/" and keeps the text after it. For
                ' "E:\DCIM\a.jpg" (length 13) the separator is found at j = 8, giving Right(path,
                ' 5) = "a.jpg". A path with no separator shows an error and ends the application.
                For j = Len(OpenFileDialog1.FileNames(i).ToString) To 1 Step -1
                    If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(i).ToString, j), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(OpenFileDialog1.FileNames(i).ToString, j), 1) = "/" Then
                        fname = Microsoft.VisualBasic.Right(OpenFileDialog1.FileNames(i).ToString, Len(OpenFileDialog1.FileNames(i).ToString) - j)
                        GoTo 10
                    End If
                Next
                If Form2.lang.Text = "1" Then
                    MsgBox("An error occurred.", vbCritical, Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", vbCritical, Text)
                End If
                Application.Exit()
10:
                If System.IO.File.Exists(destFolder & fname) = True Then
                    ' y = -99 means the user answered Yes to "overwrite all", so later existing
                    ' files are copied over with no prompt and no attribute reset.
                    If y = -99 Then
                    Else
                        Cursor = Cursors.Arrow
                        If Form2.lang.Text = "1" Then
                            retVal = MsgBox("A file with the name """ & destFolder & fname & """ already exists. Should it be overwritten?", vbQuestion + vbYesNoCancel, "File already exists")
                        Else
                            retVal = MsgBox("Es existiert bereits eine Datei mit dem Namen """ & destFolder & fname & """. Soll sie überschrieben werden?", vbQuestion + vbYesNoCancel, "Datei existiert bereits")
                        End If
                        Cursor = Cursors.WaitCursor
                        ' Cancel ends the whole batch at label 20, No skips only this file, and
                        ' Yes counts toward the "overwrite all" question.
                        If retVal = MsgBoxResult.Cancel Then
                            a = 1
                            GoTo 20
                        End If
                        If retVal = MsgBoxResult.No Then GoTo 15
                        y = y + 1
                        ' y goes 6, 7, 8 on successive Yes answers and the question appears when
                        ' it passes 7. Answering No resets y to 0, so eight more Yes answers bring
                        ' the question back.
                        If y > 7 Then
                            y = 0
                            If Form2.lang.Text = "1" Then
                                retVal = MsgBox("Should all other files be overwritten?", vbQuestion + vbYesNoCancel, "File already exists")
                            Else
                                retVal = MsgBox("Sollen alle weiteren Dateien überschrieben werden?", vbQuestion + vbYesNoCancel, "Datei existiert bereits")
                            End If
                            If retVal = MsgBoxResult.Cancel Then
                                a = 1
                                GoTo 20
                            End If
                            If retVal = MsgBoxResult.Yes Then y = -99
                        End If
                        ' Attributes are reset to normal before the copy, which replaces the
                        ' existing file.
                        IO.File.SetAttributes(destFolder & fname, vbNormal)
                    End If
                End If
                ' With On Error Resume Next active, clearing Err before the copy lets Err.Number
                ' tell whether this copy failed. A failed file is reported and the loop goes on
                ' with the next one.
                Err.Clear()
                My.Computer.FileSystem.CopyFile(OpenFileDialog1.FileNames(i).ToString, destFolder & fname, True)
                If Err.Number <> 0 Then
                    Err.Clear()
                    If Form2.lang.Text = "1" Then
                        MsgBox("The file """ & fname & """ could not be downloaded.", vbCritical, Text)
                    Else
                        MsgBox("Die Datei """ & fname & """ konnte nicht heruntergeladen werden.", vbCritical, Text)
                    End If
                End If
15:
            Next
            ' The notice about single-file downloads is shown once; changing the flag to 2 keeps
            ' it from repeating on later recursive passes.
            If noMultiSelect = 1 Then
                noMultiSelect = 2
                If Form2.lang.Text = "1" Then
                    MsgBox("The USB device does possibly not support downloading several files at once. If you want to download more than one file select the files one by one.", vbInformation, Text)
                Else
                    MsgBox("Das USB-Gerät unterstützt möglicherweise nicht das gleichzeitige Herunterladen mehrerer Dateien auf einmal. Wenn Sie mehrere Dateien herunterladen möchten, wählen Sie diese nach und nach aus.", vbInformation, Text)
                End If
            End If
            ' With appdata files flagged and exactly one file chosen, the dialog opens again for
            ' the next file with a higher pass number. The loop ends when the user cancels, picks
            ' several files, or the drive check fails.
            If OpenFileDialog1.FileNames.Count = 1 And noMultiSelect > 0 Then
                Cursor = Cursors.Arrow
                noMultiSelectCnt = noMultiSelectCnt + 1
                downloadProcedure()
                Exit Sub
            End If
        End If
20:
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ' Gives focus to focusPanel so none of the link labels is focused at start.
        focusPanel.Focus()
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        ' Öffne Hilfetext
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim I As Integer
        ' Starts the help viewer from the application folder with a fixed argument and does not
        ' wait for it.
        I = Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 65", AppWinStyle.NormalFocus, False, -1)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub Label4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label4.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        ' A left click hides the options hint for as long as this form instance stays open.
        Label4.Visible = False
    End Sub
End Class
