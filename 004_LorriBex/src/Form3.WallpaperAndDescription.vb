' Sets the desktop wallpaper from the selected photo and opens the description editor for one or
' more photos, as handlers on Form3 that work on the lists and text fields of Form4. The wallpaper
' path hands the photo's path to the external OCx64Ext.exe through the registry, waits for a
' result code, turns the photo to match, saves it as a PNG in the user's documents folder and then
' starts the helper again with /wallpaper. The description path reads name and description line
' pairs from the folder's Descriptions.oc file, fills Form35 and shows it as a modal dialog.
Imports System.IO
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Imports System.Runtime.InteropServices
Imports Microsoft.Win32

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        ' Every failing step is skipped and the handler carries on; for example, when no earlier
        ' wallpaper PNG exists, SetAttributes and DeleteFile fail silently and Save still runs.
        On Error Resume Next

        hideOptionsBar()

        Me.Refresh()


        shiftPressed = 0
        strgPressed = 0

        If Form4.Dateien.Items.Count = 0 Then Exit Sub


        Me.Cursor = Cursors.WaitCursor

        Dim importantSaveData = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        Dim Typ As Object

        Dim Path = Form4.Dateien.Items(ImageSelected).ToString

        Dim zw As Double, res As String

        ' The old result is deleted first so the wait loop below sees its 99999 default until the
        ' helper writes a new result for this path.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", Path)

        Shell("""" & My.Application.Info.DirectoryPath.ToString & "\OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide, False)

        Dim systemTime As Date = DateTime.UtcNow()
        Dim sinceStart As TimeSpan = systemTime - New DateTime(2016, 1, 1, 0, 0, 0)
        ' zw is the start time in milliseconds from a fixed epoch, used only to measure the 5000
        ' ms timeout below.
        zw = sinceStart.TotalMilliseconds

        ' Busy-waits until the helper writes a result or 5 seconds pass, whichever comes first.
        While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
            If zw + 5000 < (DateTime.UtcNow() - New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit While

        End While

        ' After a timeout the default 0 is read, so none of the rotation cases match and the photo
        ' is copied unchanged.
        res = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)

        Dim stream = New FileStream(Path, FileMode.Open, FileAccess.Read)

        Form4.tempField.Image = Nothing
        Form4.tempField.Image = Image.FromStream(stream)

        stream.Close()

        ' berechnet stays 1 only when no rotation case matched, which selects the plain copy
        ' further down.
        Dim berechnet As Integer = 1


        ' res is a string, compared with the numbers by VB's implicit conversion. The three points
        ' give where the source's upper-left, upper-right and lower-left corners land, here the
        ' lower-right, lower-left and upper-right corners, which is a 180 degree turn into a
        ' bitmap of the same size.
        If res = 3 Then
            Dim ptsf() As System.Drawing.Point = _
                          {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), _
                           New Point(0, Form4.tempField.Image.Height), _
                           New Point(Form4.tempField.Image.Width, -1)}
            Dim imgWur As _
                New System.Drawing.Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
            Using grfx As Graphics = Graphics.FromImage(imgWur)
                grfx.DrawImage(Form4.tempField.Image, ptsf)
            End Using
            Typ = (New System.Drawing.Bitmap(imgWur, imgWur.Width, imgWur.Height))
            berechnet = 0
        End If

        ' Upper-left goes to upper-right and the top edge runs down the right side, a 90 degree
        ' clockwise turn; width and height swap, so a 4000 x 3000 photo gives a 3000 x 4000
        ' bitmap.
        If res = 6 Then
            Dim ptsf() As System.Drawing.Point = _
                          {New Point(Form4.tempField.Image.Height, 0), _
                           New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), _
                           New Point(0, 0)}
            Dim imgWur As _
                New System.Drawing.Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            Using grfx As Graphics = Graphics.FromImage(imgWur)
                grfx.DrawImage(Form4.tempField.Image, ptsf)
            End Using
            Typ = (New System.Drawing.Bitmap(imgWur, imgWur.Width, imgWur.Height))
            berechnet = 0
        End If

        ' Upper-left goes to lower-left and the top edge runs up the left side, a 90 degree
        ' counter-clockwise turn, again with width and height swapped.
        If res = 8 Or res = 9 Then
            Dim ptsf() As System.Drawing.Point = _
                          {New Point(0, Form4.tempField.Image.Width), _
                           New Point(0, 0), _
                           New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
            Dim imgWur As _
                New System.Drawing.Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
            Using grfx As Graphics = Graphics.FromImage(imgWur)
                grfx.DrawImage(Form4.tempField.Image, ptsf)
            End Using
            Typ = (New System.Drawing.Bitmap(imgWur, imgWur.Width, imgWur.Height))
            berechnet = 0
        End If

        If berechnet = 1 Then
            Typ = New System.Drawing.Bitmap(Form4.tempField.Image, Form4.tempField.Image.Width, Form4.tempField.Image.Height)

        End If

        ' Clearing all attributes, such as read-only, lets the delete on the next line go through.
        IO.File.SetAttributes(importantSaveData & "Operation Center Wallpaper.png", CType(0, FileAttributes))

        My.Computer.FileSystem.DeleteFile(importantSaveData & "Operation Center Wallpaper.png")

        Typ.Save(Strings.Replace(importantSaveData & "Operation Center Wallpaper.png", "\", IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Png)

        ' Replaces the loaded photo with a clone of Form4.Clear's image before the helper is
        ' started to apply the saved file.
        Form4.tempField.Image = Form4.Clear.Image.Clone
        Shell("""" & My.Application.Info.DirectoryPath.ToString & "\OCx64Ext.exe"" /wallpaper", AppWinStyle.NormalFocus, False)

        Me.Cursor = Cursors.Arrow


    End Sub

    Private Sub Panel9_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel9.MouseUp

        On Error Resume Next
        ' A middle click on this panel moves one page down, as it also does on leftSpace.
        If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    Private Sub leftSpace_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles leftSpace.MouseUp
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Middle Then onePageDown()
    End Sub

    Private Sub NavToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavToolStripMenuItem.Click
        On Error Resume Next
        ' The menu item reuses the toolbar button's handler rather than having its own logic.
        ToolStripButton8_Click(Me, e)

    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click

        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()

        Dim Typ As Object, errcount As Integer

        Form35.Close()

        finishSammelkorb()

        ' Nothing is edited when finishSammelkorb leaves Sammelkorb_work empty.
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub

        ' The first two characters of the location are the drive, such as "D:", which
        ' checkIfOptical checks before anything is written there.
        checkIfOptical(Strings.Left(Form4.Location.Text, 2))

        If Form4.isOptical.Text = "1" Then

            Me.Cursor = Cursors.Arrow
            ' lang "1" selects English messages; any other value selects German.
            If Form4.lang.Text = "1" Then

                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Edit Description")
            Else

                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Beschreibung bearbeiten")
            End If
            Exit Sub
        End If

        ' In a search result the list spans many folders, so the folder is taken from the selected
        ' file's own path instead of from Location.
        If Form4.Location.Text = "Suchergebnis" Then

            If Form4.Sammelkorb_work.Items.Count > 1 Then
                If Form4.lang.Text = "1" Then

                    Typ = MsgBox("The description of multiple photos cannot be edited in the search result.", MsgBoxStyle.Information, "Edit Description")
                Else

                    Typ = MsgBox("Die Beschreibung mehrerer Fotos kann im Suchergebnis nicht bearbeitet werden.", MsgBoxStyle.Information, "Beschreibung bearbeiten")
                End If
                Form4.Sammelkorb_work.Items.Clear()
                Exit Sub
            End If

            Dim Desc As String = ""
            ' Walks back from the end to the last backslash; "C:\Photos\Trip\a.jpg" gives Desc =
            ' "C:\Photos\Trip\", and with no backslash Desc stays empty.
            For errcount = Len(Form4.Dateien.Items(ImageSelected).ToString()) To 1 Step -1


                If Strings.Right(Strings.Left(Form4.Dateien.Items(ImageSelected).ToString(), errcount), 1) = "\" Then

                    Desc = Strings.Left(Form4.Dateien.Items(ImageSelected).ToString(), errcount)
                    Exit For

                End If

            Next


10:

            Dim Punkte As String, t_file_dir As String, t_line As String

            ' Descriptions.oc holds pairs of lines, a file name followed by its description.
            FileOpen(1, Desc & "Descriptions.oc", OpenMode.Input) ' Open file.

            While EOF(1) = False

                ' An empty file, or a name line with no description line after it, ends the read.
                If LOF(1) = 0 Then
                    Exit While
                End If

                t_file_dir = LineInput(1)


                If EOF(1) = True Then
                    Exit While
                End If

                Punkte = LineInput(1)

                t_line = Desc & Dir(Form4.Dateien.Items(ImageSelected).ToString(), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)


                ' Dir returns the file's name as found on disk, matched case-insensitively with
                ' the stored name; the loop does not stop on a match, so with duplicate entries
                ' the last one wins.
                If LCase(Dir(t_line, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)) = LCase(t_file_dir) Then

                    Form35.TextBox1.Text = Punkte

                End If
            End While
            FileClose(1)
        Else
            If Form4.Sammelkorb_work.Items.Count > 1 Then
                If Form4.lang.Text = "1" Then

                    Typ = MsgBox("You have selected more than one photo. Do you want to edit the descriptions of all of these photos?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Edit Descriptions")

                Else

                    Typ = MsgBox("Sie haben mehrere Fotos ausgewählt. Möchten Sie die Beschreibung aller dieser Fotos bearbeiten?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Beschreibung bearbeiten")


                End If

                ' On No the selection shrinks to the current photo alone; on Yes the text box
                ' starts empty, since no single existing description fits all photos.
                If Typ = vbNo Then
                    Form4.Sammelkorb_work.Items.Clear()
                    Form4.Sammelkorb_work.Items.Add(Form4.Location.Text & Dir(Form4.Dateien.Items(ImageSelected).ToString, FileAttribute.Normal))
                Else
                    Form35.TextBox1.Text = ""
                End If
            End If

            ' Existing descriptions are loaded only when exactly one photo remains selected.
            If Form4.Sammelkorb_work.Items.Count > 1 Then

            Else


                FileOpen(1, Form4.Location.Text & "Descriptions.oc", OpenMode.Input)

                Dim Punkte As String, t_file_dir As String, t_line As String


                While EOF(1) = False

                    If LOF(1) = 0 Then
                        Exit While
                    End If

                    t_file_dir = LineInput(1)

                    If EOF(1) = True Then
                        Exit While
                    End If

                    Punkte = LineInput(1)

                    t_line = Form4.Location.Text & Dir(Form4.Dateien.Items(ImageSelected).ToString(), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System)

                    If LCase(Dir(t_line, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory)) = LCase(t_file_dir) Then

                        Form35.TextBox1.Text = Punkte

                    End If
                End While
                FileClose(1)
            End If
        End If


        ' Desc is recomputed because the earlier variable is scoped to the first If block.
        If Form4.Location.Text = "Suchergebnis" Then

            Dim Desc As String = ""
            For errcount = Len(Form4.Dateien.Items(ImageSelected).ToString()) To 1 Step -1


                If Strings.Right(Strings.Left(Form4.Dateien.Items(ImageSelected).ToString(), errcount), 1) = "\" Then

                    Desc = Strings.Left(Form4.Dateien.Items(ImageSelected).ToString(), errcount)
                    Exit For

                End If

            Next


20:         Form35.selectedFile(Dir(Form4.Dateien.Items(ImageSelected).ToString(), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System), Desc)

        Else
            ' Form35 receives the file name and the folder whose Descriptions.oc belongs to it.
            Form35.selectedFile(Dir(Form4.Dateien.Items(ImageSelected).ToString(), FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System), Form4.Location.Text)

        End If

        ' Label2 and CheckBox1 are shown only when several photos are edited at once.
        If Form4.Sammelkorb_work.Items.Count > 1 Then
            Form35.Label2.Visible = True
            Form35.CheckBox1.Visible = True
        Else
            Form35.Label2.Visible = False
            Form35.CheckBox1.Visible = False
        End If

        ' initForm runs before ShowDialog, which blocks until the editor is closed.
        Form35.initForm()

        Form35.ShowDialog()

    End Sub

    Private Sub P127_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles P127.Click


    End Sub
End Class
