' Dispatches file-pane tasks chosen by their German or English label, and places the drive
' navigation panel over the second file pane. Most tasks read Form2.Fenster.Text to pick the
' active pane: "2" means ListView2 with folder Form2.Location_b, and any other value means
' ListView1 with Form2.Location. The target path is the folder text joined with the text of the
' first selected item. Settings are read and written through GetSetting/SaveSetting under the
' application's settings key. The same key carries the request and the reply when the wallpaper
' task hands its orientation check to a helper executable in the application folder. Every method
' runs under On Error Resume Next, so a failing statement is skipped and the next one runs.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each label has its own If rather than an ElseIf, so t is compared against every label, and
    ''' an unmatched label does nothing. If no item is selected, SelectedItems(0) fails and the
    ''' statement that uses it is skipped without raising an error.
    ''' </summary>
    Public Sub taskselExec(ByVal t As String)
        On Error Resume Next
        If t = "In anderes Fenster kopieren" Or t = "Copy to other file window" Then
            Call copyToOtherWindow()
        End If
        If t = "In anderes Fenster verschieben" Or t = "Move to other file window" Then
            Call moveToOtherWindow()
        End If
        If t = "Diese Datei bearbeiten" Or t = "Edit this file" Then
            Call Bearbeiten()
        End If
        If t = "Diese Datei drucken" Or t = "Print this file" Then
            Call Drucken()
        End If
        If t = "ZIP-Archiv extrahieren" Or t = "Extract ZIP archive" Then
            ' Example: with Fenster "2", Location_b "D:\Archive\" and selected item "a.zip",
            ' extrahiereZIP receives "D:\Archive\a.zip".
            If Form2.Fenster.Text = "2" Then
                extrahiereZIP(Form2.Location_b.Text + ListView2.SelectedItems(0).Text)
            Else
                extrahiereZIP(Form2.Location.Text + ListView1.SelectedItems(0).Text)
            End If
        End If
        If t = "Abbild als Laufwerk öffnen" Or t = "Open image as drive" Then
            Dim imgFile As String
            If Form2.Fenster.Text = "2" Then
                imgFile = Form2.Location_b.Text + ListView2.SelectedItems(0).Text
            Else
                imgFile = Form2.Location.Text + ListView1.SelectedItems(0).Text
            End If
            ' The image path reaches Form13 through initForm before the modal ShowDialog call.
            Call Form13.initForm(imgFile)
            Form13.ShowDialog()
        End If
        If t = "Neuen Ordner erstellen" Or t = "Create new folder" Then
            Call checkHideMenu()
            Dim tmpLoc As String
            If Form2.Fenster.Text = "2" Then
                tmpLoc = Form2.Location_b.Text
            Else
                tmpLoc = Form2.Location.Text
            End If
            ' Strings.Left(tmpLoc, 2) passes only the drive part, for example "E:" for
            ' "E:\Photos\". checkIfOptical reports its result through Form2.isOptical, which is
            ' read right after.
            Call checkIfOptical(Strings.Left(tmpLoc, 2))
            If Form2.isOptical.Text = "1" Then
                Me.Cursor = Cursors.Arrow
                If Form2.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", 64, "New Folder")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", 64, "Neuer Ordner")
                End If
                Exit Sub
            End If

            ' Form40 is closed before initForm and ShowDialog, so the dialog is initialised afresh
            ' on each request.
            Form40.Close()
            Call Form40.initForm()
            Form40.ShowDialog()
        End If
        If t = "Nach Dateien suchen" Or t = "Search for files" Then
            NormaleSuche()
        End If
        If t = "Fotoverwaltung" Or t = "Show Photos" Then
            ' The disabled state of the photo menu item serves as the trial check. When it is off,
            ' only the message appears and nothing is launched.
            If FotoverwaltungToolStripMenuItem.Enabled = False Then
                If Form2.lang.Text = "1" Then MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", 16, "Operation Center") Else MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", 16, "Operation Center")
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            ' A custom photo program stored in the settings takes precedence. If none is set, or
            ' the stored file no longer exists, the bundled LorriBex.exe is opened with the active
            ' pane's folder.
            If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then
                'Fortfahren
            Else
                If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")) = True Then
                    ' Shell style 1 opens the program in a normal focused window. The cursor is
                    ' reset here because Exit Sub skips the reset at the end of this block.
                    Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", ""), 1)
                    Me.Cursor = Cursors.Arrow
                    Exit Sub
                End If
            End If
            If Form2.Fenster.Text = "2" Then
                ' The viewer's path is wrapped in quotes so a folder containing spaces stays one
                ' token. The pane folder is appended unquoted after a space.
                Shell("""" + My.Application.Info.DirectoryPath + "\LorriBex.exe"" " + Form2.Location_b.Text, 1)
            Else
                Shell("""" + My.Application.Info.DirectoryPath + "\LorriBex.exe"" " + Form2.Location.Text, 1)
            End If
            Me.Cursor = Cursors.Arrow
        End If

        If t = "Dia-Schau" Or t = "Slide Show" Then
            Call Diaschau()
        End If

        If t = "IP-Adresse und Standort ermitteln" Or t = "Determine IP address and location" Then
            ' A stored value of 9 for this setting blocks the task: only the notice is shown and
            ' no browser is started.
            If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", 64, "Determine IP address and location")
                Else
                    MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", 64, "IP-Adresse und Standort ermitteln")
                End If
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            If Form2.lang.Text = "1" Then
                ' explorer.exe receives the URL and opens it with the default handler. The English
                ' variant differs only by its lang query parameter.
                Shell("explorer.exe ""https://www.vendor.example/app/location/?lang=en""", 1)
            Else
                Shell("explorer.exe ""https://www.vendor.example/app/location/""", 1)
            End If
            Me.Cursor = Cursors.Arrow
        End If

        If t = "Speicherbedarf berechnen" Or t = "Calculate Occupied Space" Then
            speicherbedarfErmitteln()
        End If

        ' finImg is declared outside the wallpaper branch and stays Nothing unless a bitmap is
        ' built, which the check further down relies on.
        Dim finImg As Object
        If t = "As desktop wallpaper" Or t = "Als Desktophintergrund" Then
            Dim tmpImg As String
            If Form2.Fenster.Text = "2" Then
                tmpImg = Form2.Location_b.Text + ListView2.SelectedItems(0).Text
            Else
                tmpImg = Form2.Location.Text + ListView1.SelectedItems(0).Text
            End If
            Me.Cursor = Cursors.WaitCursor
            ' The old result key is removed before the request is written and the helper started.
            ' Without that, the polling loop below could pick up a result left from an earlier
            ' run.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", tmpImg)
            ' Style 0 starts the helper hidden. No image path goes on its command line; the path
            ' travels through the Check_Orientation_of setting.
            Shell("""" + My.Application.Info.DirectoryPath + "\OCx64Ext.exe"" /chkorientation", 0)
            'wait for result
            Dim currentTime As Double = (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            ' Polls until the result key exists (the default 99999 marks it as absent) or 5000 ms
            ' have passed since currentTime. Both times are milliseconds from the same fixed
            ' instant, so only their difference matters.
            Do
                If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) <> 99999 Then Exit Do
                If currentTime + 5000 < (DateTime.UtcNow - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit Do
            Loop
            ' After a timeout the default 0 is returned, which matches none of the cases below, so
            ' the image is used unrotated.
            Dim res As String = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            ' The file bytes are copied into a MemoryStream and the FileStream is then closed, so
            ' the Image does not depend on the file staying open.
            Dim fs As New System.IO.FileStream(tmpImg, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Form2.TempField.Image = Nothing
            Form2.TempField.Image = Image.FromStream(New System.IO.MemoryStream(New System.IO.BinaryReader(fs).ReadBytes(CInt(fs.Length))))
            fs.Close()

            Dim goOn As Integer = 1
            ' DrawImage with three points maps the source's upper-left, upper-right and lower-left
            ' corners onto them. Here they go to (W,H), (0,H) and (W,-1), turning the image half a
            ' turn on a canvas of the same size; for an 800×600 source the upper-left corner lands
            ' at (800,600).
            If res = 3 Then
                Dim f1(2) As Point
                f1(0) = New Point(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                f1(1) = New Point(0, Form2.TempField.Image.Height)
                f1(2) = New Point(Form2.TempField.Image.Width, -1)
                Dim Destination As Bitmap
                Dim dPoints() As Point = f1

                Destination = New Bitmap(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(Destination)
                    g.DrawImage(Form2.TempField.Image, dPoints)
                End Using

                ' The result is copied into a new Bitmap so Destination can be disposed at once.
                ' Setting goOn to 0 stops the unrotated copy below from replacing it.
                finImg = New Bitmap(Destination, Destination.Width, Destination.Height)
                Destination.Dispose()
                goOn = 0
            End If
            ' The canvas becomes H×W. Upper-left goes to (H,0), upper-right to (H,W) and
            ' lower-left to (0,0), a quarter turn clockwise: an 800×600 source gives a 600×800
            ' result with its top edge along the right side.
            If res = 6 Then
                Dim f1(2) As Point
                f1(0) = New Point(Form2.TempField.Image.Height, 0)
                f1(1) = New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                f1(2) = New Point(0, 0)
                Dim Destination As Bitmap
                Dim dPoints() As Point = f1

                Destination = New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(Destination)
                    g.DrawImage(Form2.TempField.Image, dPoints)
                End Using

                finImg = New Bitmap(Destination, Destination.Width, Destination.Height)
                Destination.Dispose()
                goOn = 0
            End If
            ' Values 8 and 9 share one mapping: upper-left to (0,W), upper-right to (0,0),
            ' lower-left to (H,W). This is a quarter turn counter-clockwise onto an H×W canvas,
            ' with the top edge ending up along the left side.
            If res = 8 Or res = 9 Then
                Dim f1(2) As Point
                f1(0) = New Point(0, Form2.TempField.Image.Width)
                f1(1) = New Point(0, 0)
                f1(2) = New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                Dim Destination As Bitmap
                Dim dPoints() As Point = f1

                Destination = New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(Destination)
                    g.DrawImage(Form2.TempField.Image, dPoints)
                End Using

                finImg = New Bitmap(Destination, Destination.Width, Destination.Height)
                Destination.Dispose()
                goOn = 0
            End If

            If goOn = 1 Then
                finImg = New Bitmap(Form2.TempField.Image, Form2.TempField.Image.Width, Form2.TempField.Image.Height)
            End If

            ' finImg is still Nothing when the picture could not be loaded, because the failing
            ' statements were skipped. The task then ends without touching the wallpaper file.
            If finImg Is Nothing Then
                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
            ' Attributes are cleared so that a read-only or hidden earlier wallpaper file can be
            ' deleted and rewritten under the same name in WorkDir.
            System.IO.File.SetAttributes(Form2.WorkDir.Text + "Operation Center Wallpaper.png", 0)
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text + "Operation Center Wallpaper.png")
            finImg.Save(Form2.WorkDir.Text + "Operation Center Wallpaper.png", System.Drawing.Imaging.ImageFormat.Png)
            finImg.Dispose()
            ' TempField's image is disposed and replaced by a clone of Form2.Clear.Image, so the
            ' picture box no longer holds the wallpaper source.
            Form2.TempField.Image.Dispose()
            Form2.TempField.Image = Form2.Clear.Image.Clone
            ' The helper is started with /wallpaper only after the PNG has been saved; no path is
            ' passed on its command line.
            Shell("""" + My.Application.Info.DirectoryPath + "\OCx64Ext.exe"" /wallpaper", 1)
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Public Sub showNavRight()
        On Error Resume Next
        ' Returns at once if the panel is already open for pane 2, so repeated calls do not
        ' rebuild it.
        If NavContainer.Visible = True And navContainerFenster = 2 Then Exit Sub
        ' The active pane is captured before hideMenus runs, so focus can be returned to it at the
        ' end.
        Dim fnow As String = Form2.Fenster.Text
        navContainerFenster = 2
        hideMenus()

        ' All 26 drive buttons are hidden first, so a drive removed since the last call leaves no
        ' stale button. The loop then shows one button per present drive.
        NavCDrv2.Visible = False
        NavCDrv3.Visible = False
        NavCDrv4.Visible = False
        NavCDrv5.Visible = False
        NavCDrv6.Visible = False
        NavCDrv7.Visible = False
        NavCDrv8.Visible = False
        NavCDrv9.Visible = False
        NavCDrv10.Visible = False
        NavCDrv11.Visible = False
        NavCDrv12.Visible = False
        NavCDrv13.Visible = False
        NavCDrv14.Visible = False
        NavCDrv15.Visible = False
        NavCDrv16.Visible = False
        NavCDrv17.Visible = False
        NavCDrv18.Visible = False
        NavCDrv19.Visible = False
        NavCDrv20.Visible = False
        NavCDrv21.Visible = False
        NavCDrv22.Visible = False
        NavCDrv23.Visible = False
        NavCDrv24.Visible = False
        NavCDrv25.Visible = False
        NavCDrv26.Visible = False
        NavCDrv27.Visible = False
        Dim l As Integer = 0
        Dim i, tmpWidth, tmpTop As Integer
        ' Drive index l fills button NavCDrv(l+2), so drives beyond the 26th get no button. The
        ' text is the first two characters of the drive name plus the volume label in brackets if
        ' there is one, for example "C: [System]", or just "D:" when the label is empty.
        For l = 0 To My.Computer.FileSystem.Drives.Count - 1
            Dim tmpDrv = Strings.Left(My.Computer.FileSystem.Drives(l).ToString, 2)
            If My.Computer.FileSystem.Drives(l).VolumeLabel = "" Then : Else : tmpDrv &= " [" & My.Computer.FileSystem.Drives(l).VolumeLabel & "]"
            End If
            If l = 0 Then : NavCDrv2.Text = tmpDrv
                NavCDrv2.Visible = True
            End If
            If l = 1 Then : NavCDrv3.Text = tmpDrv
                NavCDrv3.Visible = True
            End If
            If l = 2 Then : NavCDrv4.Text = tmpDrv
                NavCDrv4.Visible = True
            End If
            If l = 3 Then : NavCDrv5.Text = tmpDrv
                NavCDrv5.Visible = True
            End If
            If l = 4 Then : NavCDrv6.Text = tmpDrv
                NavCDrv6.Visible = True
            End If
            If l = 5 Then : NavCDrv7.Text = tmpDrv
                NavCDrv7.Visible = True
            End If
            If l = 6 Then : NavCDrv8.Text = tmpDrv
                NavCDrv8.Visible = True
            End If
            If l = 7 Then : NavCDrv9.Text = tmpDrv
                NavCDrv9.Visible = True
            End If
            If l = 8 Then : NavCDrv10.Text = tmpDrv
                NavCDrv10.Visible = True
            End If
            If l = 9 Then : NavCDrv11.Text = tmpDrv
                NavCDrv11.Visible = True
            End If
            If l = 10 Then : NavCDrv12.Text = tmpDrv
                NavCDrv12.Visible = True
            End If
            If l = 11 Then : NavCDrv13.Text = tmpDrv
                NavCDrv13.Visible = True
            End If
            If l = 12 Then : NavCDrv14.Text = tmpDrv
                NavCDrv14.Visible = True
            End If
            If l = 13 Then : NavCDrv15.Text = tmpDrv
                NavCDrv15.Visible = True
            End If
            If l = 14 Then : NavCDrv16.Text = tmpDrv
                NavCDrv16.Visible = True
            End If
            If l = 15 Then : NavCDrv17.Text = tmpDrv
                NavCDrv17.Visible = True
            End If
            If l = 16 Then : NavCDrv18.Text = tmpDrv
                NavCDrv18.Visible = True
            End If
            If l = 17 Then : NavCDrv19.Text = tmpDrv
                NavCDrv19.Visible = True
            End If
            If l = 18 Then : NavCDrv20.Text = tmpDrv
                NavCDrv20.Visible = True
            End If
            If l = 19 Then : NavCDrv21.Text = tmpDrv
                NavCDrv21.Visible = True
            End If
            If l = 20 Then : NavCDrv22.Text = tmpDrv
                NavCDrv22.Visible = True
            End If
            If l = 21 Then : NavCDrv23.Text = tmpDrv
                NavCDrv23.Visible = True
            End If
            If l = 22 Then : NavCDrv24.Text = tmpDrv
                NavCDrv24.Visible = True
            End If
            If l = 23 Then : NavCDrv25.Text = tmpDrv
                NavCDrv25.Visible = True
            End If
            If l = 24 Then : NavCDrv26.Text = tmpDrv
                NavCDrv26.Visible = True
            End If
            If l = 25 Then : NavCDrv27.Text = tmpDrv
                NavCDrv27.Visible = True
            End If
        Next

        tmpWidth = 0
        tmpTop = 0

        ' With the stacked layout checked, the panel is pushed down by Dateifenster1's height plus
        ' Panel5's. It is also pushed right by leftContainer's width when
        ' LesezeichenAnwendungenToolStripMenuItem is checked. Otherwise its left edge follows
        ' Dateifenster2.
        If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then
            If LesezeichenAnwendungenToolStripMenuItem.Checked = True Then
                tmpWidth = leftContainer.Width
            End If
            NavContainer.Left = nav2F.Left + Dateifenster2.Padding.Left + tmpWidth
            tmpTop = Dateifenster1.Height + Panel5.Height
        Else
            NavContainer.Left = Dateifenster2.Left + nav2F.Left + Dateifenster2.Padding.Left
        End If
        NavContainer.BringToFront()

        'NormalMaximizedView
        Dim mtop As Integer = 0
        ' Mover_T's height is added to the top offset only when isMaximized is 0.
        If isMaximized = 0 Then mtop = Mover_T.Height

        ' The menu strip's height counts only when Show_Menu_always is 1 and full-screen is off.
        ' In full-screen the top is recomputed below without Header, the menu strip or Mover_T.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            NavContainer.Top = Header.Height + MenuStrip1.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + tmpTop + mtop
        Else
            NavContainer.Top = Header.Height + Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + tmpTop + mtop
        End If
        If GanzerBildschirmToolStripMenuItem.Checked Then
            NavContainer.Top = Nav.Height + Dateifenster1.Padding.Top + Panel14.Height + tmpTop
        End If
        ' The height reaches down to the bottom of ToolStrip2, minus navSpacer and its top and
        ' bottom margins, plus networkNoticePanel's height.
        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height

        NavContainer.Height = ToolStrip2.Top + ToolStrip2.Height - navSpacer.Height - navSpacer.Margin.Top - navSpacer.Margin.Bottom + networkNoticePanel.Height
        NavContainer.Visible = True
        If fnow = "2" Then ListView2.Focus() Else ListView1.Focus()
    End Sub

    Private Sub ToolStripButton23_Click(sender As Object, e As EventArgs) Handles ToolStripButton23.Click
        On Error Resume Next
        Dim fnow As String = Form2.Fenster.Text
        ' leaveQuickview is 1 only while MainMenu is being hidden and is reset right after.
        ' Fenster.Text is then restored to the value read on entry, before the focus call and
        ' GruppeAuswählen use it.
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = fnow
        If fnow = "2" Then ListView2.Focus() Else ListView1.Focus()
        Call GruppeAuswählen()
    End Sub
End Class
