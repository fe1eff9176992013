' Drives a multi-page options window. A list on the left picks which of nine panels is shown, and
' most option controls enable Button3 so the pending change can be passed to Apply. The photo page
' measures and empties a thumbnail folder in which each ".info" file is paired with a data file of
' the same name minus ".info". The plug-in page reads ".ocpl" files whose second line is the
' display name. It enables or disables a plug-in by renaming the file with or without a "_dea"
' suffix, and sets reloadPlugins whenever a file is changed. Interface language follows
' Form2.lang: "1" selects English text and any other value selects German.
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Untyped flag that Button8_Click sets to 1 just before calling calcCache, so the next size
    ''' report can say the cache was cleared; calcCache resets it to 0 after reading it.
    ''' </summary>
    Dim cacheEmptied

    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Step1 As Panel
    Friend WithEvents Step3 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Step2 As Panel
    Friend WithEvents Step4 As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents Step5 As Panel
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents Step6 As Panel
    Friend WithEvents Step7 As Panel
    Friend WithEvents Button8 As Button
    Friend WithEvents Label7 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label8 As Label
    Friend WithEvents Step8 As Panel
    Friend WithEvents Step9 As Panel


    ''' <summary>
    ''' Maps a colour name, in German or English, to a fixed RGB value shown as a preview on Panel2.
    ''' A name matching none of the entries leaves the preview colour unchanged but still enables
    ''' Button3.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        On Error Resume Next
        If ComboBox1.Text = "Blau" Or ComboBox1.Text = "Blue" Then Panel2.BackColor = Color.FromArgb(51, 64, 113)
        If ComboBox1.Text = "Zyan" Or ComboBox1.Text = "Cyan" Then Panel2.BackColor = Color.FromArgb(130, 206, 216)
        If ComboBox1.Text = "Dunkelgrau" Or ComboBox1.Text = "Dark Grey" Then Panel2.BackColor = Color.FromArgb(43, 43, 48)
        If ComboBox1.Text = "Hellgrau" Or ComboBox1.Text = "Light Grey" Then Panel2.BackColor = Color.FromArgb(208, 208, 208)
        If ComboBox1.Text = "Hellblau" Or ComboBox1.Text = "Light Blue" Then Panel2.BackColor = Color.FromArgb(172, 207, 234)
        If ComboBox1.Text = "Sandstein" Or ComboBox1.Text = "Sandstone" Then Panel2.BackColor = Color.FromArgb(208, 208, 206)
        If ComboBox1.Text = "Schwarz" Or ComboBox1.Text = "Black" Then Panel2.BackColor = Color.FromArgb(0, 0, 0)
        If ComboBox1.Text = "Weiß" Or ComboBox1.Text = "White" Then Panel2.BackColor = Color.FromArgb(252, 252, 252)
        Button3.Enabled = True
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Apply()
    End Sub


    ''' <summary>
    ''' All nine panels are hidden first, so at most one is visible after any selection. The page is
    ''' then chosen by comparing the item text against both the German and English labels. "Look
    ''' &amp; Feel" and "Plug-Ins" are the same in both languages and simply match twice.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox1.SelectedIndexChanged
        On Error Resume Next
        Step1.Visible = False
        Step2.Visible = False
        Step3.Visible = False
        Step4.Visible = False
        Step5.Visible = False
        Step6.Visible = False
        Step7.Visible = False
        Step8.Visible = False
        Step9.Visible = False


        If ListBox1.Text = "Allgemein" Then Step1.Visible = True
        If ListBox1.Text = "Aktualisierungen" Then Step2.Visible = True
        If ListBox1.Text = "Anwendungen" Then Step9.Visible = True
        If ListBox1.Text = "Grundeinstellungen" Then Step8.Visible = True
        ' Label7 is cleared and the form repainted before calcCache runs, so the page is drawn
        ' before the thumbnail folder scan starts and no old figure is shown meanwhile.
        If ListBox1.Text = "Fotoverwaltung" Then
            Label7.Text = ""
            Step7.Visible = True
            Me.Refresh()
            calcCache()
        End If
        ' Label8 is blanked each time this page is opened.
        If ListBox1.Text = "Internet-Zugriff" Then
            Label8.Text = ""
            Step4.Visible = True
        End If
        If ListBox1.Text = "Look & Feel" Then Step3.Visible = True
        If ListBox1.Text = "Plug-Ins" Then Step5.Visible = True
        If ListBox1.Text = "Sprache" Then Step6.Visible = True
        If ListBox1.Text = "General" Then Step1.Visible = True
        If ListBox1.Text = "Default Settings" Then Step8.Visible = True
        If ListBox1.Text = "Updates" Then Step2.Visible = True
        If ListBox1.Text = "Applications" Then Step9.Visible = True
        If ListBox1.Text = "Show Photos" Then
            Label7.Text = ""
            Step7.Visible = True
            Me.Refresh()
            calcCache()
        End If
        If ListBox1.Text = "Internet Access" Then
            Label8.Text = ""
            Step4.Visible = True
        End If
        If ListBox1.Text = "Look & Feel" Then Step3.Visible = True
        If ListBox1.Text = "Plug-Ins" Then Step5.Visible = True
        If ListBox1.Text = "Language" Then Step6.Visible = True


    End Sub

    ''' <summary>
    ''' Sums the size of every ".info" file plus its partner file, counts the pairs and writes a
    ''' summary to Label7. It also enables Button8 only when there is something to delete. Because
    ''' of On Error Resume Next, a missing partner file just skips that addition, and the pair is
    ''' still counted.
    ''' </summary>
    Sub calcCache()
        On Error Resume Next
        Dim tSize As Integer = 0
        Dim filename As String
        Dim numberOfElements As Integer = 0
        Dim cacheText As String
        Dim thumbDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"
        filename = Dir(thumbDir & "*.info", vbNormal)
        Do Until filename = ""
            tSize = tSize + FileLen(thumbDir & filename)
            ' The partner name is the ".info" name without its last five characters; for example,
            ' "img001.jpg.info" pairs with "img001.jpg".
            tSize = tSize + FileLen(thumbDir & Strings.Left(filename, Len(filename) - 5))
            numberOfElements = numberOfElements + 1
            filename = Dir()
        Loop
        ' Bytes are converted to megabytes with one decimal; for example, 3,145,728 bytes in 2
        ' pairs gives "3.0 MB in 2 elements" in English.
        cacheText = Format(tSize / 1048576, "0.0") & " MB in "
        cacheText = cacheText + numberOfElements.ToString
        ' Exactly one element takes the singular noun; zero and two or more take the plural,
        ' though zero is replaced by a separate message below.
        If numberOfElements = 1 Then
            If Form2.lang.Text = "1" Then cacheText = cacheText + " element" Else cacheText = cacheText + " Element"
        Else
            If Form2.lang.Text = "1" Then cacheText = cacheText + " elements" Else cacheText = cacheText + " Elementen"
        End If
        If numberOfElements = 0 Then
            If Form2.lang.Text = "1" Then
                cacheText = "The cache contains no elements"
            Else
                cacheText = "Der Cache enthält keine Elemente"
            End If
        End If
        ' The "cleared" message wins over "no elements" only when the scan follows Button8_Click
        ' and finds nothing left. If items remain, the normal size text is kept. Either way, the
        ' flag is reset so later scans report normally.
        If cacheEmptied = 1 Then
            If numberOfElements = 0 Then
                If Form2.lang.Text = "1" Then
                    cacheText = "The cache has been cleared"
                Else
                    cacheText = "Der Cache wurde geleert"
                End If
            End If
            cacheEmptied = 0
        End If
        If numberOfElements = 0 Then
            Button8.Enabled = False
        Else
            Button8.Enabled = True
        End If
        Label7.Text = cacheText
    End Sub

    ''' <summary>
    ''' CheckBox4 and CheckBox2 can only be changed while CheckBox3 is ticked; unticking greys them
    ''' out but leaves their checked state as it is.
    ''' </summary>
    Private Sub CheckBox3_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox3.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
        If CheckBox3.Checked Then
            CheckBox4.Enabled = True
            CheckBox2.Enabled = True
        Else
            CheckBox4.Enabled = False
            CheckBox2.Enabled = False
        End If
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox4_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox4.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox1_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckedListBox1_ItemCheck(sender As Object, e As ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts OCHelp.exe from the application folder with the argument "40EN" when the language is
    ''' English and "40" otherwise. The path is quoted so a folder name with spaces stays one
    ''' argument.
    ''' </summary>
    Private Sub HilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("""" + My.Application.Info.DirectoryPath + "\OCHelp.exe"" 40EN", AppWinStyle.NormalFocus)
        Else
            Shell("""" + My.Application.Info.DirectoryPath + "\OCHelp.exe"" 40", AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Form1.getPackage and Form10.initForm run before the modal Form10 is shown, so that form is
    ''' prepared when it opens.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        Form1.getPackage()
        Form10.initForm()
        Form10.ShowDialog()
    End Sub

    ''' <summary>
    ''' Shows a German or English explanation for the chosen connection setting, keyed on the exact
    ''' item text; unmatched text leaves Label4 as it was.
    ''' </summary>
    Private Sub ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        On Error Resume Next
        If ComboBox2.Text = "Normale Internet-Verbindungen" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine normale Internet-Verbindung nutzen, beispielsweise über ein Netzwerkkabel, WLAN oder LTE."
        If ComboBox2.Text = "Langsamere oder mobile Internet-Verbindungen" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine langsamere Internet-Verbindung nutzen, beispielsweise über ein Modem oder eine mobile Verbindung ohne LTE."
        If ComboBox2.Text = "Sehr langsame Internet-Verbindungen" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie eine sehr langsamere Internet-Verbindung nutzen, beispielsweise über eine gedrosselte mobile Verbindung."
        If ComboBox2.Text = "Internet-Funktionen deaktivieren" Then Label4.Text = "Wählen Sie diese Einstellung, wenn Sie keine Internet-Funktionen nutzen möchten."
        If ComboBox2.Text = "Normal Internet connections" Then Label4.Text = "Select this setting when you use a normal Internet connection, for example via network cable, WiFi or LTE."
        If ComboBox2.Text = "Slow or mobile Internet connections" Then Label4.Text = "Select this setting when you use a slow Internet connection, for example via modem or a mobile connection without LTE."
        If ComboBox2.Text = "Very slow Internet connections" Then Label4.Text = "Select this setting when you use a very slow Internet connection, for example a restricted mobile connection."
        If ComboBox2.Text = "Disable Internet features" Then Label4.Text = "Select this setting if you do not want to use Internet features."
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Disables the selected plug-in by appending "_dea" to every enabled ".ocpl" file whose second
    ''' line equals the selected name. File number 1 is closed before the rename and before the next
    ''' file is opened, so the number can be reused on each pass.
    ''' </summary>
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        On Error Resume Next
        Dim temp As String
        Dim read_name As String
        Cursor = Cursors.WaitCursor
        Dim pluginDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        temp = Dir(pluginDir & "*.ocpl", vbNormal)
        Do Until temp = ""
            FileOpen(1, pluginDir + temp, OpenMode.Input)
            Dim z As String = LineInput(1)
            read_name = LineInput(1)
            FileClose(1)
            If ListBox2.Text = read_name Then
                Rename(pluginDir + temp, pluginDir + temp + "_dea")
                reloadPlugins = 1
            End If
            temp = Dir()
        Loop
        ' reloadPlugins is set again after the loop, so it ends up 1 even when no file matched.
        reloadPlugins = 1
        Button5.Enabled = True
        Button6.Enabled = False
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Reverse of Button6_Click: it looks only at ".ocpl_dea" files and strips the four-character
    ''' suffix, turning "name.ocpl_dea" back into "name.ocpl".
    ''' </summary>
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        On Error Resume Next
        Dim temp As String
        Dim read_name As String
        Cursor = Cursors.WaitCursor
        Dim pluginDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        temp = Dir(pluginDir & "*.ocpl_dea", vbNormal)
        Do Until temp = ""
            FileOpen(1, pluginDir + temp, OpenMode.Input)
            Dim z As String = LineInput(1)
            read_name = LineInput(1)
            FileClose(1)
            If ListBox2.Text = read_name Then
                Rename(pluginDir + temp, pluginDir + Strings.Left(temp, Len(temp) - 4))
                reloadPlugins = 1
            End If
            temp = Dir()
        Loop
        reloadPlugins = 1
        Button5.Enabled = False
        Button6.Enabled = True
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' After confirmation, finds the first plug-in file, enabled or disabled, whose second line
    ''' matches the selection. It deletes both that file and the file named on its fourth line, then
    ''' rebuilds the list.
    ''' </summary>
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        On Error Resume Next
        Dim answer
        If Form2.lang.Text = "1" Then
            answer = MsgBox("Do you want to remove this plug in?", vbQuestion + vbYesNo, "Remove Plug-In")
        Else
            answer = MsgBox("Möchten Sie dieses Plug-In entfernen?", vbQuestion + vbYesNo, "Plug-In entfernen")
        End If
        If answer = vbYes Then
            Cursor = Cursors.WaitCursor
            Dim temp As String
            Dim read_name As String
            Dim file_path As String
            Dim pluginDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
            temp = Dir(pluginDir & "*.ocpl*", vbNormal)
            Do Until temp = ""
                FileOpen(1, pluginDir + temp, OpenMode.Input)
                Dim z As String = LineInput(1)
                read_name = LineInput(1)
                If ListBox2.Text = read_name Then
                    ' Line three is read and overwritten, so file_path ends up holding line four.
                    file_path = LineInput(1)
                    file_path = LineInput(1)
                    ' The description file is closed before its attributes are reset and it is
                    ' deleted.
                    FileClose(1)
                    IO.File.SetAttributes(pluginDir + temp, FileAttribute.Normal)
                    IO.File.SetAttributes(file_path, FileAttribute.Normal)
                    My.Computer.FileSystem.DeleteFile(pluginDir + temp)
                    My.Computer.FileSystem.DeleteFile(file_path)
                    ' loadPlugInList clears the selection state and disables all three plug-in
                    ' buttons. The handler then exits at once instead of going on to the next
                    ' Dir() call.
                    loadPlugInList()
                    reloadPlugins = 1
                    Cursor = Cursors.Arrow
                    Exit Sub
                End If
                FileClose(1)
                temp = Dir()
            Loop
            Cursor = Cursors.Arrow
        End If
    End Sub

    ''' <summary>
    ''' Lists the name (second line) of every plug-in file, enabled or disabled; the buttons wait
    ''' for a selection.
    ''' </summary>
    Sub loadPlugInList()
        On Error Resume Next
        Dim temp As String
        Dim pluginDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        ' Uses the "*.ocpl*" pattern, so both enabled and "_dea" files appear in the list under
        ' the name from their second line.
        ListBox2.Items.Clear()
        temp = Dir(pluginDir & "*.ocpl*", vbNormal)
        Do Until temp = ""
            FileOpen(1, pluginDir + temp, OpenMode.Input)
            Dim z As String = LineInput(1)
            ListBox2.Items.Add(LineInput(1))
            FileClose(1)
            temp = Dir()
        Loop
        Button5.Enabled = False
        Button6.Enabled = False
        Button7.Enabled = False
    End Sub

    ''' <summary>
    ''' Enabled files are searched before disabled ones. The first match sets Button5 (enable) and
    ''' Button6 (disable) to match the file's state, and Button7 (remove) is enabled either way. If
    ''' no file matches, the buttons keep their previous state.
    ''' </summary>
    Private Sub ListBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListBox2.SelectedIndexChanged
        On Error Resume Next
        Dim temp As String
        Dim read_name As String
        Dim pluginDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"
        temp = Dir(pluginDir & "*.ocpl", vbNormal)
        Do Until temp = ""
            FileOpen(1, pluginDir + temp, OpenMode.Input)
            Dim z As String = LineInput(1)
            read_name = LineInput(1)
            FileClose(1)
            If ListBox2.Text = read_name Then
                Button5.Enabled = False
                Button6.Enabled = True
                Button7.Enabled = True
                Exit Sub
            End If
            temp = Dir()
        Loop
        temp = Dir(pluginDir & "*.ocpl_dea", vbNormal)
        Do Until temp = ""
            FileOpen(1, pluginDir + temp, OpenMode.Input)
            Dim z As String = LineInput(1)
            read_name = LineInput(1)
            FileClose(1)
            If ListBox2.Text = read_name Then
                Button5.Enabled = True
                Button6.Enabled = False
                Button7.Enabled = True
                Exit Sub
            End If
            temp = Dir()
        Loop
    End Sub

    ''' <summary>
    ''' Deletes each ".info" file and its partner, using the same five-character trim as calcCache.
    ''' It then sets cacheEmptied so the refreshed Label7 text reports the clearing, and shows
    ''' Label17.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim filename As String
        Dim thumbDir As String = SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Thumbnails\"
        filename = Dir(thumbDir & "*.info", vbNormal)
        Do Until filename = ""
            My.Computer.FileSystem.DeleteFile(thumbDir & filename)
            My.Computer.FileSystem.DeleteFile(thumbDir & Strings.Left(filename, Len(filename) - 5))
            filename = Dir()
        Loop
        cacheEmptied = 1
        calcCache()
        Label17.Visible = True
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' One-shot timer: it switches itself off on the first tick and then moves focus to the page
    ''' list.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False
        ListBox1.Focus()
    End Sub

    Private Sub CheckBox6_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox6.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox2_CheckedChanged_1(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        Button3.Enabled = True
    End Sub

    ''' <summary>
    ''' Finds the drive whose first two characters, such as "C:", match the application folder,
    ''' compared without case. Any drive type other than Fixed triggers an informational message.
    ''' OCSZ.exe is started from the application folder whether or not the message was shown.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        Dim drive As IO.DriveInfo
        Dim allDrives As IO.DriveInfo()
        Dim USBinstall As Integer = 0
        allDrives = IO.DriveInfo.GetDrives()
        For Each drive In allDrives
            If LCase(Strings.Left(drive.Name, 2)) = LCase(Strings.Left(My.Application.Info.DirectoryPath, 2)) Then
                ' Only a fixed drive suppresses the warning; removable, network or other types set
                ' USBinstall.
                If drive.DriveType = IO.DriveType.Fixed Then
                Else
                    USBinstall = 1
                End If
            End If
        Next
        ' For example, an installation at "E:\Operation Center" on a removable drive sets
        ' USBinstall to 1 and shows the notice before OCSZ.exe is launched.
        If USBinstall = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Operation Center is not installed on the hard disk of this PC, so automatic execution is not possible when starting Windows.", vbInformation, Text)
            Else
                MsgBox("Operation Center ist nicht auf der Festplatte dieses PCs installiert, weshalb die automatische Ausführung beim Start von Windows nicht möglich ist.", vbInformation, Text)
            End If
        End If
        Cursor = Cursors.WaitCursor
        Shell("""" + My.Application.Info.DirectoryPath + "\OCSZ.exe""", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

End Class
