' Builds a cached, size-limited preview for each photo in Form4.Dateien, and also holds Form3's
' handlers for renaming, printing, full-screen sizing, folder-list keys and scrollbar visibility.
' createThumbnailsInBackground walks the list in order and keeps a PNG plus a ".info" timestamp
' file per photo in the folder named by Form4.Thumbnails.Text. Before each new preview it pumps
' messages until Timer5 ticks or createAbbrechen becomes 1, which Umbenennen sets to stop the
' loop. Form4.tempField is the shared slot for the image in work, and it is reset to a clone of
' Form4.Clear's image between photos. Timer7, Timer8 and Timer5 carry out work handed to them
' through myWindowState, fileToEdit and createAbbrechen.
Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Public Sub createThumbnailsInBackground()
        On Error Resume Next
        ' The cache setting is read again inside the loop, so switching it while the loop waits in
        ' DoEvents changes how the remaining photos are handled.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then Exit Sub
        createAbbrechen = 0
        Dim welches_tnail As Integer = 0
        Dim welches_tnail_last As Integer = 0
        Dim filename_tnail As String
        Dim create_date As String
        Dim img As System.Drawing.Bitmap
        Dim enc As System.Text.Encoding
        Dim i As Integer
        Dim file_date As IO.FileInfo
        ' welches_tnail_last is 0 here, so every pass starts at the first list entry.
        For i = welches_tnail_last To Form4.Dateien.Items.Count - 1
            file_date = My.Computer.FileSystem.GetFileInfo(Form4.Dateien.Items(i).ToString)
            filename_tnail = file_date.CreationTime
            Dim fn_bin As String
            fn_bin = Form4.Dateien.Items(i).ToString
            ' Drive and folder separators become dashes, so "C:\Fotos\a.jpg" is cached as
            ' "C--Fotos-a.jpg". The cache folder stays flat with one name per full path, and
            ' Thumbnails.Text is joined directly, so it must end in a separator.
            fn_bin = Replace(fn_bin, "\", "-")
            fn_bin = Replace(fn_bin, ":", "-")
            create_date = ""
            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
            Else
                ' The first line of the ".info" file is the photo's timestamp as written when its
                ' preview was saved.
                FileOpen(1, Form4.Thumbnails.Text & fn_bin & ".info", OpenMode.Input)
                create_date = LineInput(1)
                FileClose(1)
                ' Both times are compared as short date plus short time, so only a change that
                ' reaches another minute makes the cached preview stale and deletes it with its
                ' ".info" file.
                If FormatDateTime(CDate(create_date), DateFormat.ShortDate) & " " & FormatDateTime(CDate(create_date), DateFormat.ShortTime) = FormatDateTime(FileDateTime(Form4.Dateien.Items(i).ToString), DateFormat.ShortDate) & " " & FormatDateTime(FileDateTime(Form4.Dateien.Items(i).ToString), DateFormat.ShortTime) Then
                Else
                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & fn_bin)
                    My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & fn_bin & ".info")
                End If
                ' A preview that still exists after the check is reused, and GoTo weiter skips
                ' decoding the full photo.
                If My.Computer.FileSystem.FileExists(Form4.Thumbnails.Text & fn_bin) Then
                    Dim fileStream As New System.IO.FileStream(Form4.Thumbnails.Text & fn_bin, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                    ' A copy is kept, since the picture read from the stream needs it open as long
                    ' as it lives.
                    Using loaded As System.Drawing.Image = System.Drawing.Image.FromStream(fileStream)
                        Form4.tempField.Image = New Bitmap(loaded)
                    End Using
                    fileStream.Close()
                    GoTo weiter
                Else
                    ' Turning Timer5 off and on restarts its interval. The loop then keeps the
                    ' window responsive until Timer5_Tick switches the timer off or a rename sets
                    ' createAbbrechen, which ends the whole run.
                    Timer5.Enabled = False
                    Timer5.Enabled = True
                    While True
                        My.Application.DoEvents()
                        If createAbbrechen = 1 Then Exit While
                        If Timer5.Enabled = False Then Exit While
                    End While
                    If createAbbrechen = 1 Then Exit For
                End If
            End If
5:
            enc = System.Text.Encoding.Default
            ' A photo that cannot be read leaves this blank, not the picture before, which may be
            ' a tile's and is released below in its place.
            Form4.tempField.Image = Form4.Clear.Image.Clone
            Form4.tempField.Image = System.Drawing.Bitmap.FromFile(Strings.Replace(Form4.Dateien.Items(i).ToString, "\", IO.Path.DirectorySeparatorChar))
            ' PropertyItems is fetched once, before any rotation replaces the image. Only the
            ' first byte of the property value is compared, and the values 3, 6 and 8 or 9 exclude
            ' each other, so at most one branch redraws the photo.
            For Each prop As System.Drawing.Imaging.PropertyItem In Form4.tempField.Image.PropertyItems
                ' The id is compared in hexadecimal text, so this matches the property numbered
                ' 112 hex.
                If prop.Id.ToString("X") = "112" Then
                    If Asc(enc.GetString(prop.Value, 0, prop.Len - 1)) = 3 Then
                        Dim destinationPoints(2) As System.Drawing.Point
                        ' The source corners go upper-left to (W,H), upper-right to (0,H) and
                        ' lower-left to (W,0), so the photo is turned by 180 degrees on a canvas
                        ' of the same size.
                        destinationPoints(0) = New System.Drawing.Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                        destinationPoints(1) = New System.Drawing.Point(0, Form4.tempField.Image.Height)
                        destinationPoints(2) = New System.Drawing.Point(Form4.tempField.Image.Width, 0)
                        Dim myBitmap As New System.Drawing.Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                        Using g As Graphics = Graphics.FromImage(myBitmap)
                            g.DrawImage(Form4.tempField.Image, destinationPoints)
                        End Using
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = myBitmap
                    End If
                    If Asc(enc.GetString(prop.Value, 0, prop.Len - 1)) = 6 Then
                        Dim destinationPoints(2) As System.Drawing.Point
                        ' On an H-by-W canvas, upper-left goes to (H,0), upper-right to (H,W) and
                        ' lower-left to (0,0), which turns the photo a quarter turn clockwise.
                        destinationPoints(0) = New System.Drawing.Point(Form4.tempField.Image.Height, 0)
                        destinationPoints(1) = New System.Drawing.Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                        destinationPoints(2) = New System.Drawing.Point(0, 0)
                        Dim myBitmap As New System.Drawing.Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                        Using g As Graphics = Graphics.FromImage(myBitmap)
                            g.DrawImage(Form4.tempField.Image, destinationPoints)
                        End Using
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = myBitmap
                    End If
                    If Asc(enc.GetString(prop.Value, 0, prop.Len - 1)) = 8 Or Asc(enc.GetString(prop.Value, 0, prop.Len - 1)) = 9 Then
                        Dim destinationPoints(2) As System.Drawing.Point
                        ' Upper-left goes to (0,W), upper-right to (0,0) and lower-left to (H,W)
                        ' on an H-by-W canvas, which turns the photo a quarter turn
                        ' counterclockwise. Values 8 and 9 are handled alike.
                        destinationPoints(0) = New System.Drawing.Point(0, Form4.tempField.Image.Width)
                        destinationPoints(1) = New System.Drawing.Point(0, 0)
                        destinationPoints(2) = New System.Drawing.Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                        Dim myBitmap As New System.Drawing.Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                        Using g As Graphics = Graphics.FromImage(myBitmap)
                            g.DrawImage(Form4.tempField.Image, destinationPoints)
                        End Using
                        Form4.tempField.Image.Dispose()
                        Form4.tempField.Image = myBitmap
                    End If
                End If
            Next
            ' Without the cache the decoded photo is only shown through the refresh, and nothing
            ' is written to disk.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
                Me.Refresh()
            Else
                Dim bhn As Integer = Form4.tempField.Image.Width
                Dim bhh As Integer = Form4.tempField.Image.Height
                ' Photos are only scaled down, never up, and the aspect ratio is kept. With a
                ' thumbnailSize of 200, a 4000x3000 photo gives bhn 200 and bhh 200/(4000/3000) =
                ' 150. A 3000x4000 photo gives 150x200, and a square one takes the Else branch at
                ' 200x200.
                If Form4.tempField.Image.Width > thumbnailSize Or Form4.tempField.Image.Height > thumbnailSize Then
                    If Form4.tempField.Image.Width > Form4.tempField.Image.Height Then
                        bhn = thumbnailSize
                        bhh = thumbnailSize / (Form4.tempField.Image.Width / Form4.tempField.Image.Height)
                    Else
                        bhh = thumbnailSize
                        bhn = thumbnailSize / (Form4.tempField.Image.Height / Form4.tempField.Image.Width)
                    End If
                End If
                img = New Bitmap(bhn, bhh)
                Dim destinationPoints(2) As System.Drawing.Point
                ' The photo is drawn from 4% in to about 1/1.04 of each side. At 200x150 that is x
                ' from 8 to 192 and y from 6 to 144, so a margin of untouched pixels from the new
                ' bitmap surrounds the picture in the PNG.
                destinationPoints(0) = New System.Drawing.Point(bhn * 0.04, bhh * 0.04)
                destinationPoints(1) = New System.Drawing.Point(bhn / 1.04, bhh * 0.04)
                destinationPoints(2) = New System.Drawing.Point(bhn * 0.04, bhh / 1.04)
                Using g As Graphics = Graphics.FromImage(img)
                    g.DrawImage(Form4.tempField.Image, destinationPoints)
                End Using
                img.Save(Strings.Replace(Form4.Thumbnails.Text & fn_bin, "\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)

                FileOpen(1, Form4.Thumbnails.Text & fn_bin & ".info", OpenMode.Output)
                PrintLine(1, FileDateTime(Form4.Dateien.Items(i).ToString))
                PrintLine(1, Form4.tempField.Image.Width.ToString & "x" & Form4.tempField.Image.Height.ToString)
                FileClose(1)

                Me.Refresh()
            End If
            ' The full-size photo is released, so its file and memory are free again.
            Form4.tempField.Image.Dispose()
            Form4.tempField.Image = Form4.Clear.Image.Clone

weiter:
10:
        Next
20:
    End Sub
    ''' <summary>
    ''' Switching the timer off here is the signal that ends the wait loop in
    ''' createThumbnailsInBackground, so each new preview waits about one Timer5 interval.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False
    End Sub
    Private Sub ToolStripButton13_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton13.MouseDown
    End Sub
    ''' <summary>
    ''' The guards run in order: an empty file list, an empty work basket after finishSammelkorb,
    ''' then a drive reported as optical through Form4.isOptical for the first two characters of
    ''' Location, such as "D:". Messages are in English when Form4.lang is "1", otherwise in German.
    ''' </summary>
    Public Sub Umbenennen()
        On Error Resume Next
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        checkIfOptical(Strings.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Rename")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Umbenennen")
            End If
            Exit Sub
        End If
        minimizeExtraWindows()
        ' Setting createAbbrechen stops a running thumbnail loop at its next wait, before any file
        ' can be renamed under it.
        createAbbrechen = 1
        If Form4.Sammelkorb_work.Items.Count = 1 Then
            ' With one file selected, Dir returns just its name, including hidden, system or
            ' read-only files, and both text boxes of the rename dialog start with it.
            Form19.TextBox1.Text = Dir(Form4.Sammelkorb_work.Items(0).ToString, FileAttribute.System Or FileAttribute.Hidden Or FileAttribute.ReadOnly)
            Form19.TextBox2.Text = Form19.TextBox1.Text
            Form19.initForm()
            Form19.ShowDialog()
            Exit Sub
        End If
        ' Renaming several files at once is refused while the view shows search results rather
        ' than a folder.
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then
                MsgBox("Multi-Rename ist not supported on search results.", MsgBoxStyle.Information, "Rename")
            Else
                MsgBox("Mehrfach-Umbenennung ist bei Suchergebnissen nicht möglich.", MsgBoxStyle.Information, "Umbenennen")
            End If
            Exit Sub
        End If
        If Form4.lang.Text = "1" Then
            Form20.Label1.Text = Trim(Str(Form4.Sammelkorb_work.Items.Count)) & " photos selected for renaming."
        Else
            Form20.Label1.Text = Trim(Str(Form4.Sammelkorb_work.Items.Count)) & " Fotos zur Umbenennung ausgewählt."
        End If
        Form20.initForm()
        Form20.ShowDialog()
    End Sub
    Private Sub Panel9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel9.MouseDown
        On Error Resume Next
        hideOptionsBar()
    End Sub
    Private Sub Panel9_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel9.MouseMove
        On Error Resume Next
        ' The scrollbar shows when the pointer is within four scrollbar widths of the right edge.
        ' With an 800-pixel panel and a 17-pixel bar, that is past x = 732. It stays hidden when
        ' the last image is already visible or the list is empty.
        If e.X > Panel9.Width - VScrollBar1.Width * 4 Then
            If ImagesVisibleUntil = Form4.Dateien.Items.Count - 1 Then Exit Sub
            If Form4.Dateien.Items.Count = 0 Then Exit Sub
            VScrollBar1.Visible = True
        Else
            VScrollBar1.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Setting myWindowState to 0 makes Timer7 stop fitting the window to the screen.
    ''' </summary>
    Public Sub MaximizeRe()
        myWindowState = 0
    End Sub
    Private Sub FullScreenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FullScreenToolStripMenuItem.Click
        On Error Resume Next
        ' F11 toggles: Timer7 fits the window to the working area while myWindowState is 1, and
        ' the window bounds kept here come back when F11 is pressed again.
        If myWindowState = 1 Then
            MaximizeRe()
            Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", Me.Left)
            Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", Me.Top)
            Me.Width = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", Me.Width)
            Me.Height = GetSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", Me.Height)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_left", Me.Left)
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_top", Me.Top)
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_width", Me.Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Photo_Window_height", Me.Height)
            ' Clearing ScreenMeasures makes the next Timer7 tick resize the window even if the
            ' working area has not changed.
            ScreenMeasures = ""
            myWindowState = 1
        End If
    End Sub
    Private Sub Panel15_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel15.MouseMove
        On Error Resume Next
        VScrollBar1.Visible = False
    End Sub
    Private Sub ToolStrip1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ToolStrip1.KeyUp
        On Error Resume Next
        Form3_KeyUp(Me, e)
    End Sub
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        On Error Resume Next
        If myWindowState = 1 Then
        Else
            Exit Sub
        End If
        ' The working area is kept as text such as "0 0 1920 1040". The window is only moved and
        ' sized when this text changes, so a resize by the user between changes is not undone on
        ' every tick.
        If ScreenMeasures = My.Computer.Screen.WorkingArea.Left.ToString & " " & My.Computer.Screen.WorkingArea.Top.ToString & " " & My.Computer.Screen.WorkingArea.Width.ToString & " " & My.Computer.Screen.WorkingArea.Height.ToString Then
            Exit Sub
        End If
        ScreenMeasures = My.Computer.Screen.WorkingArea.Left.ToString & " " & My.Computer.Screen.WorkingArea.Top.ToString & " " & My.Computer.Screen.WorkingArea.Width.ToString & " " & My.Computer.Screen.WorkingArea.Height.ToString
        Me.Left = My.Computer.Screen.WorkingArea.Left
        Me.Top = My.Computer.Screen.WorkingArea.Top
        Me.Width = My.Computer.Screen.WorkingArea.Width
        Me.Height = My.Computer.Screen.WorkingArea.Height

    End Sub
    Private Sub ToolStripButton15_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton15.MouseDown
    End Sub
    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' While einlesenAktiv is 1 the folder list ignores double clicks and keys.
        If einlesenAktiv = 1 Then Exit Sub
        listboxAction()
    End Sub
    Private Sub ListView1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.GotFocus
        On Error Resume Next
        insideFolderBrowser = 1
    End Sub
    Private Sub ListView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If einlesenAktiv = 1 Then Exit Sub
        If e.KeyCode = Keys.Back Then
            ' Backspace goes up one folder. The search starts one character before the end, so the
            ' trailing "\" is skipped, and "C:\Fotos\2020\" becomes "C:\Fotos\". A root such as
            ' "C:\" has only three characters and stays as it is.
            If Len(Form4.Location.Text) > 3 Then
                Dim i As Integer
                For i = Len(Form4.Location.Text) - 1 To 1 Step -1
                    If Strings.Right(Strings.Left(Form4.Location.Text, i), 1) = "\" Then
                        Form4.Location.Text = Strings.Left(Form4.Location.Text, i)
                        EinlesenLokal()
                        ListView1.Visible = True
                        ListView1.Focus()
                        Exit Sub
                    End If
                Next
            End If
        Else
            If e.KeyCode = Keys.Enter Then
                listboxAction()
            Else
                ' Navigation keys are left to the ListView itself. Every other key goes to the
                ' form's own key handler.
                If e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Or e.KeyCode = Keys.End Or e.KeyCode = Keys.Home Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
                Else
                    Form3_KeyDown(Me, e)
                End If
            End If
        End If
    End Sub
    Private Sub ListView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next
        Form3_KeyUp(Me, e)
    End Sub
    ''' <summary>
    ''' This only stores the name. Timer8 later opens it, so it must be set before Timer8 is
    ''' enabled.
    ''' </summary>
    Public Sub setFileToEdit(dn As String)
        On Error Resume Next
        fileToEdit = dn
    End Sub
    Private Sub Timer8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer8.Tick
        On Error Resume Next
        ' The timer disables itself first, so Bearbeiten runs once per enabling, with whatever
        ' fileToEdit holds at that moment.
        Timer8.Enabled = False
        Bearbeiten(fileToEdit)
    End Sub
    Function JPEGenc(ByVal format As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo
        '  Find the correct image codec
        On Error Resume Next
        Dim codecs() As System.Drawing.Imaging.ImageCodecInfo
        ' The installed decoders are searched for one whose FormatID equals the format's Guid. If
        ' none matches, the function returns Nothing.
        codecs = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()
        Dim codec As System.Drawing.Imaging.ImageCodecInfo
        For Each codec In codecs
            If codec.FormatID = format.Guid Then
                Return codec
            End If
        Next codec
        Return Nothing

    End Function
    Private Sub ToolStripButton16_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton16.MouseDown
    End Sub
    Public Sub Drucken()
        On Error Resume Next
        ' An empty list leaves nothing to print, and ImageSelected could not index it.
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        ' Only the selected file, at list index ImageSelected, is handed to the print dialog.
        Form32.pushFilename(Form4.Dateien.Items(ImageSelected).ToString)
        Form32.initForm()
        Form32.ShowDialog()
    End Sub
End Class
