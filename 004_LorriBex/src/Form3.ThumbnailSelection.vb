' Handles mouse input on the thumbnail boxes P1 to P3 and turns it into selecting, marking or
' opening an image from the file list on Form4. Each handler passes its box number, and that
' number plus ImagesStart gives the index into Form4.Dateien. Auswaehlen and Markieren can hand a
' click to each other through the auswNow, shiftPressed, strgPressed and ausgewaehlt flags. When
' ToolStripButton34 is checked, both show the file name plus any matching entry from the folder's
' Descriptions.oc in lastClickedStatus. DoubleClick opens the image at ImageSelected, not at its
' id, turned according to a result from an external helper. Each method uses On Error Resume Next,
' so a failing statement is skipped and the following ones still run.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

#Region "Auswahl verwalten (Markieren und Auswählen)"
    ''' <summary>
    ''' Selects one thumbnail. With shift or ctrl held it marks instead, unless auswNow is 1.
    ''' Markieren sets auswNow when nothing has been selected yet, so the redirect cannot bounce
    ''' straight back to Markieren.
    ''' </summary>
    Public Sub Auswaehlen(ByVal id)
        Dim FileName As FileInfo
        Dim file, selfile As String
        Dim irg As Integer
        Dim FileDate As String
        'markieren auch bei noralen Einfachklicks möglich machen
        On Error Resume Next
        hideOptionsBar()
        If LorriBex.Form4.Dateien.Items.Count = 0 Then Exit Sub
        ' A box number past ImagesVisibleUntil shows no image, so the click is ignored.
        If (id > ImagesVisibleUntil) = True Then Exit Sub
        If auswNow = 1 Then
            auswNow = 0
        Else
            If (shiftPressed = 1) Or (strgPressed = 1) Then
                Markieren(id)
                Exit Sub
            End If
        End If
5:
        createAbbrechen = 1
        ' For a search result Location holds "Suchergebnis" rather than a folder, so only real
        ' folder paths are checked. If the folder is gone, EinlesenLokal is called and the click
        ' is dropped.
        If LorriBex.Form4.Location.Text = "Suchergebnis" Then
        Else
            If Not Directory.Exists(LorriBex.Form4.Location.Text) Then EinlesenLokal() : Exit Sub
        End If

        ausgewaehlt = id
        ' Absolute index into Dateien, for example ImagesStart 40 and box 3 give 43.
        ImageSelected = ImagesStart + id
        SelectImages()
10:
        FileName = My.Computer.FileSystem.GetFileInfo(LorriBex.Form4.Dateien.Items(ImageSelected).ToString)
        FileDate = FileName.CreationTime
        If ToolStripButton34.Checked = True Then
            Dim desc As String, lfn As String, fulldirname As String

            ' Dir returns only the name part of the path, and the attribute flags let it also find
            ' hidden, read-only and system files.
            fulldirname = Dir(LorriBex.Form4.Dateien.Items(ImageSelected).ToString, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)
            file = ""
            ' Walks back from the end to the last backslash, so "C:\Pics\a.jpg" leaves file as
            ' "C:\Pics\". With no backslash file stays empty.
            For irg = Len(LorriBex.Form4.Dateien.Items(ImageSelected).ToString) To 1 Step -1
                If Strings.Right(Strings.Left(LorriBex.Form4.Dateien.Items(ImageSelected).ToString, irg), 1) = "\" Then file = Strings.Left(LorriBex.Form4.Dateien.Items(ImageSelected).ToString, irg) : Exit For
            Next irg
20:
            ' Descriptions.oc holds pairs of lines, a file name then its description. An empty
            ' file or a last name with no description line ends the loop. Names are compared
            ' without case, and every matching pair appends another " – description".
            FileOpen(1, file & "Descriptions.oc", OpenMode.Input)
            Do While Not EOF(1)
                If LOF(1) = 0 Then Exit Do
                lfn = LineInput(1)
                If EOF(1) = True Then Exit Do
                desc = LineInput(1)
                selfile = file & Dir(LorriBex.Form4.Dateien.Items(ImageSelected).ToString, FileAttribute.Hidden Or _
                FileAttribute.ReadOnly Or FileAttribute.System)
                If LCase(Dir(selfile, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System _
                   Or FileAttribute.Directory)) = LCase(lfn) Then fulldirname = fulldirname & " – " & desc
            Loop
            FileClose(1)
            lastClickedStatus.Text = fulldirname
        Else

        End If
        ' Turning Timer10 off and on again restarts its interval, so it counts from this click.
        Timer10.Enabled = False
        Timer10.Enabled = True
        Button1.Focus()
    End Sub
    ''' <summary>
    ''' Toggles the clicked file in Form4.Sammelkorb. If nothing has been selected yet (ausgewaehlt
    ''' is -99), the click becomes a normal selection instead.
    ''' </summary>
    Public Sub Markieren(ByVal id)
        Dim lfn, desc, full_filename, file As String
        Dim irg As Integer
        Dim msg As String
        On Error Resume Next
        If ausgewaehlt = -99 Then auswNow = 1 : Auswaehlen(id) : Exit Sub
        createAbbrechen = 1
        If LorriBex.Form4.Location.Text = "Suchergebnis" Then
        Else
            If Not Directory.Exists(LorriBex.Form4.Location.Text) Then EinlesenLokal() : Exit Sub
        End If
        ' MarkID keeps the clicked box number in form state for the rest of this method.
        MarkID = id
        If ToolStripButton34.Checked = True Then
            ' Builds the same name-plus-description text as Auswaehlen does, but for ImagesStart +
            ' MarkID.
            msg = Dir(LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)
            file = ""
            For irg = Len(LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString) To 1 Step -1
                If Strings.Right(Strings.Left(LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString, irg), 1) = "\" Then file = Strings.Left(LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString, irg) : Exit For
            Next irg
20:
            FileOpen(1, file + "Descriptions.oc", OpenMode.Input)
            Do While Not EOF(1)
                If LOF(1) = 0 Then Exit Do
                lfn = LineInput(1)
                If EOF(1) = True Then Exit Do
                desc = LineInput(1)
                full_filename = file & Dir(LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString, FileAttribute.Hidden Or _
                FileAttribute.ReadOnly Or FileAttribute.System)
                If LCase(Dir(full_filename, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System _
                   Or FileAttribute.Directory)) = LCase(lfn) Then msg = msg & " – " & desc
            Loop
            FileClose(1)
            lastClickedStatus.Text = msg
        Else

        End If
        Timer10.Enabled = False
        Timer10.Enabled = True

        ' Looks for the exact path string. If it is found it is removed, so a second right click
        ' unmarks; otherwise it is added below. SelectImages runs on both paths.
        For irg = 0 To LorriBex.Form4.Sammelkorb.Items.Count - 1
            If LorriBex.Form4.Sammelkorb.Items(irg).ToString = LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString Then
                LorriBex.Form4.Sammelkorb.Items.Remove(LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString)
                SelectImages()
                Exit Sub
            End If
        Next irg

        LorriBex.Form4.Sammelkorb.Items.Add(LorriBex.Form4.Dateien.Items(ImagesStart + MarkID).ToString)
        SelectImages()
    End Sub
    Private Sub P1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P1.DoubleClick
        'Doppelklick auf p1
        On Error Resume Next

        DoubleClick(1)
    End Sub
    ''' <summary>
    ''' Left button selects, right button marks and middle button pages down. P2 and P3 differ only
    ''' in the box number they pass.
    ''' </summary>
    Private Sub P1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P1.MouseUp
        'Maustastenklick auf p1
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(1)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(1)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub
    Private Sub P2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P2.DoubleClick
        'Doppelklick auf p2
        On Error Resume Next
        DoubleClick(2)
    End Sub
    Private Sub P2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P2.MouseUp
        'Maustastenklick auf p2
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(2)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(2)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub
    Private Sub P3_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles P3.DoubleClick
        'Doppelklick auf P3
        On Error Resume Next
        DoubleClick(3)
    End Sub
    Private Sub P3_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P3.MouseUp
        'Maustastenklick auf p3
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Auswaehlen(3)
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Markieren(3)
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            onePageDown()
        End If
    End Sub
    ''' <summary>
    ''' Opens the selected image in Form5 as a dialog. An id of -99 only clears viaF3. When viaF3 is
    ''' 1 it is cleared and the visible-range check is skipped once.
    ''' </summary>
    Public Sub DoubleClick(ByVal id)
        Dim startScan As Double
        Dim rotateresult As String
        Dim noTransform As Integer
        On Error Resume Next
        If id = -99 Then viaF3 = 0 : Exit Sub
        If LorriBex.Form4.Dateien.Items.Count = 0 Then Exit Sub
        createAbbrechen = 1
        If LorriBex.Form4.Location.Text = "Suchergebnis" Then
        Else
            If Not Directory.Exists(LorriBex.Form4.Location.Text) Then EinlesenLokal() : Exit Sub
        End If
        If viaF3 = 1 Then
            viaF3 = 0
        Else
            If (id > ImagesVisibleUntil) = True Then Exit Sub
        End If
10:
        ' The old result key is removed first so the poll below cannot read a value left from an
        ' earlier image. The path is then passed to OCx64Ext.exe through the settings store.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", LorriBex.Form4.Dateien.Items(ImageSelected).ToString)
        Dim helperStart As Date = Now
        Dim helperId As Integer = Shell("""" & My.Application.Info.DirectoryPath & "\" & "OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide)
rescanloop:
        ' The default 99999 means the helper has not written its result yet, so the key is read
        ' again until it appears or the helper has ended.
        startScan = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999)
        ' Keeps polling until the helper writes a result or helperExited reports it gone. If the
        ' helper ends without writing, the read below falls back to 0.
        If startScan = 99999 AndAlso Not helperExited(helperId, helperStart) Then GoTo rescanloop
        ' Read again with default 0, so a missing result means the image is not turned.
        rotateresult = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
        LorriBex.Form4.tempField.Image = LorriBex.Form4.Clear.Image.Clone
        ' A FileStream opened for read only, closed once the Bitmap copy exists.
        Dim fsx As New FileStream(LorriBex.Form4.Dateien.Items(ImageSelected).ToString, FileMode.Open, FileAccess.Read)
        ' A copy is kept, since the picture read from the stream needs it open as long as it lives.
        Using loaded As System.Drawing.Image = System.Drawing.Image.FromStream(fsx)
            LorriBex.Form4.tempField.Image = New Bitmap(loaded)
        End Using
        fsx.Close()
        noTransform = 1
        ' DrawImage maps the source's upper-left, upper-right and lower-left corners onto the
        ' three points. Here they go to (W,H), (0,H) and (W,0), a half turn on a same-size canvas.
        If rotateresult = 3 Then
            Dim destPoints3 As Point() = {New Point(LorriBex.Form4.tempField.Image.Width, LorriBex.Form4.tempField.Image.Height), New Point(0, LorriBex.Form4.tempField.Image.Height), New Point(LorriBex.Form4.tempField.Image.Width, 0)}
            Dim bmp3 As New Bitmap(LorriBex.Form4.tempField.Image.Width, LorriBex.Form4.tempField.Image.Height)
            Using g As Graphics = Graphics.FromImage(bmp3)
                g.DrawImage(LorriBex.Form4.tempField.Image, destPoints3)
            End Using
            LorriBex.Form5.PictureBox1.Image = bmp3
            noTransform = 0
        End If
        If rotateresult = 6 Then
            ' Upper-left goes to (H,0) and upper-right to (H,W), so the top edge runs down the
            ' right side: a quarter turn clockwise. A 400×300 image gives a 300×400 bitmap.
            Dim destPoints6 As Point() = {New Point(LorriBex.Form4.tempField.Image.Height, 0), New Point(LorriBex.Form4.tempField.Image.Height, LorriBex.Form4.tempField.Image.Width), New Point(0, 0)}
            Dim bmp6 As New Bitmap(LorriBex.Form4.tempField.Image.Height, LorriBex.Form4.tempField.Image.Width)
            Using g As Graphics = Graphics.FromImage(bmp6)
                g.DrawImage(LorriBex.Form4.tempField.Image, destPoints6)
            End Using
            LorriBex.Form5.PictureBox1.Image = bmp6
            noTransform = 0
        End If
        If rotateresult = 8 Or rotateresult = 9 Then
            ' Upper-left goes to (0,W) and upper-right to (0,0), so the top edge runs up the left
            ' side: a quarter turn counter-clockwise on an H×W canvas, used for results 8 and 9.
            Dim destPoints8 As Point() = {New Point(0, LorriBex.Form4.tempField.Image.Width), New Point(0, 0), New Point(LorriBex.Form4.tempField.Image.Height, LorriBex.Form4.tempField.Image.Width)}
            Dim bmp8 As New Bitmap(LorriBex.Form4.tempField.Image.Height, LorriBex.Form4.tempField.Image.Width)
            Using g As Graphics = Graphics.FromImage(bmp8)
                g.DrawImage(LorriBex.Form4.tempField.Image, destPoints8)
            End Using
            LorriBex.Form5.PictureBox1.Image = bmp8
            noTransform = 0
        End If
        ' Any other result, 0 included, shows an unturned copy.
        If noTransform = 1 Then LorriBex.Form5.PictureBox1.Image = LorriBex.Form4.tempField.Image.Clone
        minimizeExtraWindows()
        LorriBex.Form5.PictureBox1.Visible = True
        LorriBex.Form5.initForm(LorriBex.Form4.Dateien.Items(ImageSelected).ToString)
        ' Passes the position counted from 1, so index 0 is shown as picture 1.
        LorriBex.Form5.setBildPos(ImageSelected + 1)
        LorriBex.Form5.Opacity = 0.0
        LorriBex.Form5.Timer5.Enabled = True
        ' Form5 starts fully transparent with Timer5 running. ShowDialog blocks until Form5
        ' closes, and only then is tempField cleared.
        LorriBex.Form5.ShowDialog()
        LorriBex.Form4.tempField.Image = Nothing
    End Sub
#End Region
End Class
