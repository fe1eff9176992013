' Handles the photo browser form's toolbar: most button handlers clear the form's Shift and Ctrl
' flags, hide the options bar, then hand off to a helper or to another form. The ZIP button copies
' the collected basket's files into a scratch folder under My Documents, stores the chosen archive
' path in the registry, and then starts an external packer with the /zip switch. Other buttons
' switch registry-backed display settings, open a folder tree dialog rooted at the current drive,
' clear the thumbnail cache, or list one image's EXIF fields in a dialog. Every handler that has a
' body starts with On Error Resume Next, so a failing line is skipped and the next one runs.
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.IO.File
Imports System.IO
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

#Region "Toolbar Start"
    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        On Error Resume Next
        hideOptionsBar()
        ' The basket is finished first, so the count check below sees its final contents; an empty
        ' basket ends the handler before any dialog appears.
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        ' The stored flag is deleted before Form46.getInstalledNetVersion runs, so the read below
        ' sees only what that call writes; a missing value reads as "0" and ends the handler.
        DeleteSetting("Operation Center x64 Platform", "Temporary", ".net452")
        Form46.getInstalledNetVersion()
        If GetSetting("Operation Center x64 Platform", "Temporary", ".net452", "0") = 0 Then Exit Sub
        If Form4.lang.Text = "1" Then
            SaveFileDialog1.Title = "Pack in ZIP Archive"
        Else
            SaveFileDialog1.Title = "In ZIP-Archiv verpacken"
        End If
        If Form4.lang.Text = "1" Then
            SaveFileDialog1.Filter = "ZIP archive (*.zip)|*.zip|All files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter = "ZIP-Archive (*.zip)|*.zip|Alle Dateien (*.*)|*.*"
        End If
        SaveFileDialog1.DefaultExt = "*.zip"
        ' Target ends in a backslash, so the paths built from it below contain a doubled
        ' separator.
        Dim Target As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            MkDir(Target & "\Thumbnails\")
            SetAttr(Target & "\Thumbnails\*.*", FileAttribute.Normal)
            Kill(Target & "\Thumbnails\*.*")

            ' The ZIP scratch folder is emptied before each run, so the packer sees only this
            ' basket's files.
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\")
            Dim datei As String
            If My.Computer.FileSystem.DirectoryExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\") = True Then
                ' Passing ReadOnly, Hidden and System makes Dir also list such files alongside
                ' normal ones. Each file's attributes are reset before Kill, because Kill cannot
                ' delete a read-only file. Calling Dir() with no arguments continues the same
                ' listing until it returns an empty string.
                datei = Dir(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\*.*", FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
                Do Until datei = ""
                    SetAttr(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\" & datei, FileAttribute.Normal)
                    Kill(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\" & datei)
                    datei = Dir()
                Loop
            End If

            Me.Cursor = Cursors.WaitCursor

            Dim ErrNum As Integer = 0

            Dim Newdir As String

            For i As Integer = 0 To Form4.Sammelkorb_work.Items.Count - 1
                ' Dir on a full path returns only the file name when the file exists, so Newdir
                ' becomes the scratch folder plus that name; for a missing file Dir returns "",
                ' and Newdir is the folder itself.
                Newdir = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\ZIP\" & Dir(Form4.Sammelkorb_work.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)
                ' A name already copied, from another folder of the basket, is named as duplicating
                ' names it: "a.jpg" becomes "a - Kopie.jpg", then "a - Kopie (2).jpg" and so on.
                If File.Exists(Newdir) Then Newdir = Form15.Kopiename(Newdir)

                ' Newdir names no file by now, so this call errors and is skipped.
                File.SetAttributes(Newdir, FileAttribute.Normal)
                ' Overwrite is True, so a leftover file at Newdir is replaced and does not stop
                ' the copy.
                My.Computer.FileSystem.CopyFile(Form4.Sammelkorb_work.Items(i).ToString, Newdir, True)
            Next

            ' The archive path is written before the packer starts, because Shell returns at once
            ' without waiting for OCCmpr.exe to finish.
            SaveSetting("Operation Center x64 Platform", "Settings", "ZIP_Pfad", SaveFileDialog1.FileName)
            Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /zip", vbNormalFocus)

            Me.Cursor = Cursors.Arrow
20:         If ErrNum = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", 64, "Pack in ZIP Archive")
                Else
                    MsgBox("Abbruch durch Nutzer.", 16, "In ZIP-Archiv verpacken")
                End If
            End If
            If ErrNum = 2 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("An error occurred. The process is aborted.", 16, "Pack in ZIP Archive")
                Else
                    MsgBox("Es trat ein Fehler auf. Der Vorgang wurde abgebrochen.", 16, "In ZIP-Archiv verpacken")
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens the image at ImageSelected in Form4.Dateien for editing; the small handlers after this
    ''' one follow the same pattern with a different helper.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        Bearbeiten(Form4.Dateien.Items(ImageSelected).ToString)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        Löschen()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        Kopieren()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        Verschieben()
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        Umbenennen()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        EinlesenLokal()
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        On Error Resume Next
        ' A second click on the button closes the menu and moves focus to Button1; opening it
        ' hides the navigation and main menus, so only one drop-down shows at a time.
        If LayoutMenu.Visible = True Then
            LayoutMenu.Visible = False
            Button1.Focus()
        Else
            NavMenu.Visible = False
            MainMenu.Visible = False
            ' The left edge is the sum of the widths of the buttons placed before this one, plus
            ' one left margin, so the menu lines up beneath its button.
            LayoutMenu.Left = Panel4.Left + (ToolStripButton8.Width) + (ToolStripButton32.Width) + ToolStripButton7.Margin.Left + (ToolStripButton7.Width)
            LayoutMenu.Top = Nav.Height
            ' The height covers both option buttons with their top and bottom margins, plus a
            ' third of one button's height, truncated by Fix: with 24-pixel buttons and zero
            ' margins, 24 + 24 + 8 = 56.
            LayoutMenu.Height = ToolStripButton34.Margin.Top + ToolStripButton35.Margin.Top + ToolStripButton34.Height + ToolStripButton35.Height + ToolStripButton34.Margin.Bottom + ToolStripButton35.Margin.Bottom + Fix(ToolStripButton35.Height / 3)
            LayoutMenu.Visible = True
            ListView1.Focus()
        End If
    End Sub

    Private Sub ToolStripButton34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton34.Click
        On Error Resume Next
        ' The stored string is compared with the number 1; an unset value defaults to "1", so the
        ' status display counts as on until it is first switched off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", "1") = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", "0")
            ToolStripButton34.Checked = False
            ' Switching off also clears the status text already shown, so stale text does not stay
            ' on screen.
            lastClickedStatus.Text = ""
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Statusanzeige", "1")
            ToolStripButton34.Checked = True
        End If
    End Sub

    Private Sub ToolStripButton35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton35.Click
        On Error Resume Next
        shiftPressed = 0
        strgPressed = 0
        ' As with the status display, an unset value counts as on; the divider Line2 is shown and
        ' hidden together with the status bar.
        If GetSetting("Operation Center x64 Platform", "Settings", "Photo_Statusbar", "1") = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Statusbar", "0")
            Statusbar.Visible = False
            Line2.Visible = False
            ToolStripButton35.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Statusbar", "1")
            Line2.Visible = True
            Statusbar.Visible = True
            ToolStripButton35.Checked = True
        End If
    End Sub

    Private Sub ToolStripButton32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton32.Click
        On Error Resume Next
        shiftPressed = 0
        strgPressed = 0
        hideOptionsBar()
        Dim headd As New TreeNode
        ' For a search result, Location holds no folder, so the root is taken from the first
        ' listed file: "C:\fotos\a.jpg" gives "C:\".
        If Form4.Location.Text = "Suchergebnis" Then
            headd.Text = Strings.Left(Form4.Dateien.Items(0).ToString, 3)
            headd.Tag = Strings.Left(Form4.Dateien.Items(0).ToString, 3)
        Else
            headd.Text = Strings.Left(Form4.Location.Text, 3)
            headd.Tag = Strings.Left(Form4.Location.Text, 3)
        End If
        ' A Linux path such as "\home\fotos\" has the root "\".
        If Strings.Left(headd.Tag, 1) = "\" Then headd.Text = "\" : headd.Tag = "\"
        ' The empty child gives the root node something to expand, so the Expand call below opens
        ' it.
        headd.Nodes.Add("")
        Form31.TreeView1.Nodes.Add(headd)
        Form31.TreeView1.Nodes(0).Expand()
        loadTreeDimensions()

        ' Centers Form31 on this form: with Left 100, Width 800 and a Form31 width of 400, Left
        ' becomes 100 + 400 - 200 = 300.
        Form31.Left = (Me.Left + (Me.Width / 2)) - (Form31.Width / 2)
        Form31.Top = (Me.Top + Me.Height / 2) - (Form31.Height / 2)
        Form31.initForm()
        Form31.Timer1.Enabled = True
        Form31.Show()
    End Sub

    Private Sub ToolStripButton36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton36.Click
        On Error Resume Next
        shiftPressed = 0
        strgPressed = 0
        ' A value of 1 means the cache is off; this branch switches it on again and reloads the
        ' folder so that thumbnails are shown.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0)
            ToolStripButton36.Checked = True
            EinlesenLokal()
        Else
            Me.Cursor = Cursors.WaitCursor
            SaveSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 1)
            ToolStripButton36.Checked = False
            Dim checkin As String
            Dim x As String
            ' Form4.Thumbnails.Text is joined directly to file names, so it must end with a
            ' separator.
            x = Form4.Thumbnails.Text
            checkin = Dir(x & "*.info", FileAttribute.Normal)
            Do Until checkin = ""
                My.Computer.FileSystem.DeleteFile(x & checkin)
                ' Each ".info" file is deleted together with the file named by its name minus the
                ' last five characters: "abc.jpg.info" also removes "abc.jpg".
                My.Computer.FileSystem.DeleteFile(x & Strings.Left(checkin, Len(checkin) - 5))
                checkin = Dir()
            Loop
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub ToolStripButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton14.Click
        On Error Resume Next
        hideOptionsBar()
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        ' EXIF data is only shown when the basket holds exactly one item; zero or several items
        ' end the handler.
        If Form4.Sammelkorb_work.Items.Count > 1 Then Exit Sub
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        ' Backslashes are replaced with the platform's separator before loading; the loaded image
        ' stays in Form4.tempField, and its PropertyItems are read below.
        Form4.tempField.Image = Image.FromFile(Strings.Replace(Form4.Dateien.Items(ImageSelected).ToString, "\", IO.Path.DirectorySeparatorChar))
        createAbbrechen = 1
        Form13.ListBox1.Items.Clear()


        Dim enc As System.Text.Encoding = System.Text.Encoding.Default
        Dim tagId As String
        ' Only slots 1 to 7 are used; a label whose tag is missing from the image is listed with
        ' nothing after it.
        Dim exifLines(10) As String
        If Form4.lang.Text = "1" Then
            exifLines(1) = "Camera manufacturer: "
            exifLines(2) = "Camera model: "
            exifLines(3) = "Software version: "
            exifLines(4) = "Date: "
            exifLines(5) = "Objective manufacturer: "
            exifLines(6) = "Objective model: "
            exifLines(7) = "Flash: "
        Else
            exifLines(1) = "Kamerahersteller: "
            exifLines(2) = "Kameramodell: "
            exifLines(3) = "Softwareversion: "
            exifLines(4) = "Aufnahmedatum: "
            exifLines(5) = "Objektivhersteller: "
            exifLines(6) = "Objektivmodell: "
            exifLines(7) = "Blitz: "
        End If
        Dim propItem As System.Drawing.Imaging.PropertyItem
        For Each propItem In Form4.tempField.Image.PropertyItems
            tagId = propItem.Id.ToString("X")
            ' Len - 1 drops the null byte that ends an EXIF ASCII value, so the label is not
            ' followed by a stray character.
            If tagId = "10F" Then exifLines(1) &= enc.GetString(propItem.Value, 0, propItem.Len - 1)
            If tagId = "110" Then exifLines(2) &= enc.GetString(propItem.Value, 0, propItem.Len - 1)
            If tagId = "131" Then exifLines(3) &= enc.GetString(propItem.Value, 0, propItem.Len - 1)
            If tagId = "A433" Then exifLines(5) &= enc.GetString(propItem.Value, 0, propItem.Len - 1)
            If tagId = "A434" Then exifLines(6) &= enc.GetString(propItem.Value, 0, propItem.Len - 1)
            If tagId = "9003" Then exifLines(4) &= enc.GetString(propItem.Value, 0, propItem.Len - 1)
            If tagId = "9209" Then
                ' The first byte of the flash value is checked against a list whose members all
                ' have the lowest bit set: 0x19 gives the "fired" text, while 0x10 gives "not
                ' used"; an odd value not in the list also gives "not used".
                If Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "1" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "5" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "7" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "9" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "D" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "F" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "19" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "1D" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "1F" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "41" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "45" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "47" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "49" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "4D" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "4F" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "59" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "5D" Or Hex(Asc(enc.GetString(propItem.Value, 0, 1))) = "5F" Then
                    If Form4.lang.Text = "1" Then
                        exifLines(7) &= "online"
                    Else
                        exifLines(7) &= "eingeschaltet"
                    End If
                Else
                    If Form4.lang.Text = "1" Then
                        exifLines(7) &= "not used"
                    Else
                        exifLines(7) &= "nicht verwendet"
                    End If
                End If
            End If
        Next
        ' The lines go into Form13's list in fixed label order, whatever order the tags had in the
        ' file.
        For i As Integer = 1 To 7
            Form13.ListBox1.Items.Add(exifLines(i))
        Next

        Form13.initForm()
        ' ShowDialog blocks until Form13 is closed.
        Form13.ShowDialog()
    End Sub
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next
        ' Keeps keyboard focus on the list after each change of selection.
        ListView1.Focus()
    End Sub

    Private Sub ToolStrip4_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip4.ItemClicked

    End Sub
#End Region
End Class
