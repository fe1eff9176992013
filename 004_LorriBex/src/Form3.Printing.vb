' Prints a sheet of up to 25 picture thumbnails and handles Form3's menu, toolbar, button and
' timer events. PrintPage reads consecutive paths from Form4's collection list, or from its file
' list when the collection holds at most one entry, starting at thumbnailPrintBeginning (set
' through setThumbnailPrintBeginning). For each path it gets an orientation answer from an
' external helper through the VB settings store, rotates the picture using Form4's picture boxes
' as scratch space, and draws it into a 5 by 5 grid that is then scaled onto the page. Most menu
' handlers forward to the form's other routines, and several first reset shiftPressed and
' strgPressed. Timer6 polls settings and a folder-and-drive count, and skips its work while
' blockWhileSearch is 1, which the search handler sets around its modal dialog.
Imports System.IO
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Diagnostics

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renders one sheet: a square bitmap of five 600-pixel cells per row and per column, filled
    ''' from list index thumbnailPrintBeginning onward. e.HasMorePages stays at its default false,
    ''' so each print run of PrintDocument1 yields this single page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' A failing statement is skipped. An index past the end of the list leaves path empty, and
        ' a file that cannot be opened or decoded leaves the blank Clear picture in tempField.
        On Error Resume Next

        Dim a As String
        Dim finalPic As New Bitmap(3000, 3000)
        Dim cellWidth As Integer = 600
        Dim cellHeight As Integer = 600
        Dim xAxis As Integer = 0
        Dim yAxis As Integer = 0

        '25 Datensätze drucken
        Dim i2 As Integer = 0
        Do
            Dim path As String = ""

            ' Deleting the result key first makes the poll below wait for a fresh answer instead
            ' of reading the previous picture's.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            ' The collection list is used only when it holds more than one entry; otherwise the
            ' file list supplies the paths. The same test is repeated below so that the file that
            ' is opened comes from the same list.
            If Form4.Sammelkorb_work.Items.Count > 1 Then
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", CStr(Form4.Sammelkorb_work.Items(thumbnailPrintBeginning + i2).ToString))
                path = Form4.Sammelkorb_work.Items(thumbnailPrintBeginning + i2).ToString
            Else
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", CStr(Form4.Dateien.Items(thumbnailPrintBeginning + i2).ToString))
                path = Form4.Dateien.Items(thumbnailPrintBeginning + i2).ToString
            End If

            ' Prüfen ob das nächste Bild gedruckt werden soll
            If path = "" Then
                ' Exit Do leaves the outer loop, so the remaining cells of finalPic stay
                ' transparent.
                Exit Do
            End If

            '1. Orientierung der Bilder suchen'
            Dim helperId As Integer = 0
            ' helperStart is the time helperExited measures its 5-second limit from when Shell
            ' returns 0.
            Dim helperStart As Date = Now
            ' Shell returns the new process id without waiting. The doubled quotes keep an install
            ' path with spaces as one token.
            helperId = Shell("""" + My.Application.Info.DirectoryPath + "\OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide)

            ' This spins until Check_Orientation_res holds a value other than 99999, the default
            ' returned while the key is missing, or until helperExited says the helper has ended.
            Do
                If GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 Then
                    '  Do nothing
                Else
                    Exit Do
                End If
                ' The loop polls with no pause until an answer appears or the helper ends. If the
                ' helper ends without writing, a is read as 0 below and the picture keeps its
                ' orientation.
                If helperExited(helperId, helperStart) Then Exit Do
            Loop
            ' a holds the answer as a string. The comparisons below convert it to a number, and
            ' the default 0 matches none of them.
            a = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)

            Dim fs As FileStream
            ' Only this sheet's picture of the cell before is released: before the first cell,
            ' tempField may still hold the picture of a tile.
            If i2 > 0 Then Form4.tempField.Image.Dispose()
            ' Each cell starts from a copy of the Clear picture, so a file that fails to load
            ' still yields a blank cell.
            Form4.tempField.Image = Form4.Clear.Image.Clone
            ' Prüfe ob aus Sammelkorb oder Explorerview
            If Form4.Sammelkorb_work.Items.Count > 1 Then
                fs = New FileStream(CStr(Form4.Sammelkorb_work.Items(thumbnailPrintBeginning + i2).ToString), FileMode.Open, FileAccess.Read)
            Else
                fs = New FileStream(CStr(Form4.Dateien.Items(thumbnailPrintBeginning + i2).ToString), FileMode.Open, FileAccess.Read)
            End If

            Dim loaded As System.Drawing.Image = Nothing
            ' Image.FromStream needs its stream for the image's lifetime. Copying into a new
            ' Bitmap detaches the pixels, so loaded can be disposed and fs closed to release the
            ' file.
            loaded = System.Drawing.Image.FromStream(fs)
            If loaded IsNot Nothing Then
                Form4.tempField.Image.Dispose()
                Form4.tempField.Image = New Bitmap(loaded)
                loaded.Dispose()
            End If
            ' Stream schließen um die Datei freizugeben
            fs.Close()

            ' Thumbnails still holds the previous cell's result here; it is disposed before one of
            ' the branches below replaces it.
            If Form4.Thumbnails.Image IsNot Nothing Then Form4.Thumbnails.Image.Dispose()
            Dim direction As Integer = 1
            Dim apTopLeft, apTopRight, apBottomLeft As Point
            ' A value of 3 turns the picture 180 degrees. DrawImage sends the source's top-left,
            ' top-right and bottom-left corners to the three points, in that order. For a 400 by
            ' 300 picture these are (400,300), (0,300) and (400,0).
            If a = 3 Then
                apTopLeft = New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                apBottomLeft = New Point(0, Form4.tempField.Image.Height)
                apTopRight = New Point(Form4.tempField.Image.Width, 0)
                Dim destinationArr() As Point = {apTopLeft, apBottomLeft, apTopRight}
                Dim newImage As New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.DrawImage(Form4.tempField.Image, destinationArr)
                End Using
                Form4.Thumbnails.Image = newImage
                direction = 0
            End If

            ' A value of 6 swaps width and height and makes a quarter turn clockwise. For 400 by
            ' 300 the target is 300 by 400; the top-left corner lands at (300,0) and the top-right
            ' at (300,400).
            If a = 6 Then
                apTopLeft = New Point(Form4.tempField.Image.Height, 0)
                apBottomLeft = New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                apTopRight = New Point(0, 0)
                Dim destinationArr() As Point = {apTopLeft, apBottomLeft, apTopRight}
                Dim newImage As Bitmap = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.DrawImage(Form4.tempField.Image, destinationArr)
                End Using
                Form4.Thumbnails.Image = newImage
                direction = 0
            End If
            ' A value of 8 or 9 makes a quarter turn counterclockwise into a swapped-size bitmap.
            ' The top-left corner goes to (0,w) at the bottom left, and the top-right goes to
            ' (0,0).
            If a = 8 Or a = 9 Then
                apTopLeft = New Point(0, Form4.tempField.Image.Width)
                apTopRight = New Point(0, 0)
                apBottomLeft = New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                Dim destinationArr() As Point = {apTopLeft, apTopRight, apBottomLeft}
                Dim newImage As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                Using g As Graphics = Graphics.FromImage(newImage)
                    g.DrawImage(Form4.tempField.Image, destinationArr)
                End Using
                Form4.Thumbnails.Image = newImage
                direction = 0
            End If
            ' direction is still 1 when no branch rotated, so every other answer copies the
            ' picture unchanged.
            If direction = 1 Then
                Form4.Thumbnails.Image = Form4.tempField.Image.Clone
            End If

            ' Wenn das Ende der PreviewArray erreicht ist mit Form4.Clear.Image füllen
            If Form4.Sammelkorb_work.Items.Count > 1 Then
                If thumbnailPrintBeginning + i2 > Form4.Sammelkorb_work.Items.Count - 1 Then
                    Form4.Thumbnails.Image.Dispose()
                    Form4.Thumbnails.Image = Form4.Clear.Image.Clone
                End If
            Else
                If thumbnailPrintBeginning + i2 > Form4.Dateien.Items.Count - 1 Then
                    Form4.Thumbnails.Image.Dispose()
                    Form4.Thumbnails.Image = Form4.Clear.Image.Clone
                End If
            End If

            Dim newImage2 As New Bitmap(600, 600)

            ' A portrait picture gets width 580 divided by its height/width ratio, is centred on x
            ' = 300 and spans y 20 to 580. A 2000 by 4000 picture has ratio 2, width 290, and
            ' corners (155,20), (445,20), (155,580).
            If Form4.Thumbnails.Image.Height > Form4.Thumbnails.Image.Width Then
                Dim destinationArr2() As Point = {New Point(300 - 580 / (Form4.Thumbnails.Image.Height / Form4.Thumbnails.Image.Width) / 2, 20), New Point(300 + 580 / (Form4.Thumbnails.Image.Height / Form4.Thumbnails.Image.Width) / 2, 20), New Point(300 - 580 / (Form4.Thumbnails.Image.Height / Form4.Thumbnails.Image.Width) / 2, 580)}
                Using g2 As Graphics = Graphics.FromImage(newImage2)
                    g2.DrawImage(Form4.Thumbnails.Image, destinationArr2)
                End Using
            Else
                ' Landscape and square pictures span x 20 to 580 and are centred on y = 300. A
                ' 4000 by 2000 picture gives (20,155), (580,155), (20,445); a square one gives
                ' (20,10), (580,10), (20,590).
                Dim destinationArr2() As Point = {New Point(20, 300 - 580 / (Form4.Thumbnails.Image.Width / Form4.Thumbnails.Image.Height) / 2), New Point(580, 300 - 580 / (Form4.Thumbnails.Image.Width / Form4.Thumbnails.Image.Height) / 2), New Point(20, 300 + 580 / (Form4.Thumbnails.Image.Width / Form4.Thumbnails.Image.Height) / 2)}
                Using g2 As Graphics = Graphics.FromImage(newImage2)
                    g2.DrawImage(Form4.Thumbnails.Image, destinationArr2)
                End Using
            End If

            '25 Felder mit Vorschaubildern füllen
            Dim destinationArr1() As Point = {New Point(xAxis, yAxis), New Point(xAxis + cellWidth, yAxis), New Point(xAxis, yAxis + cellHeight)}
            ' Draws the finished cell at the current grid position, opening and disposing a
            ' Graphics on finalPic for each cell.
            Using g1 As Graphics = Graphics.FromImage(finalPic)
                g1.DrawImage(newImage2, destinationArr1)
            End Using
            newImage2.Dispose()

            xAxis = xAxis + cellWidth
            ' After five cells xAxis reaches 3000 and wraps to the next row, so cell i2 sits at
            ' column i2 mod 5 and row i2 \ 5.
            If xAxis = 3000 Then
                xAxis = 0
                yAxis = yAxis + cellHeight
            End If

            ' i2 counts the cells placed; the loop ends after the 25th, which completes the fifth
            ' row.
            i2 = i2 + 1
        Loop Until i2 = 25
20:
        ' The grid first takes the page width minus Fix of 15 percent; because finalPic is square,
        ' printHeight equals printWidth. Bounds is in hundredths of an inch. For 850 by 1100 this
        ' gives 850 − 127 = 723, printLeft 425 − 361 = 64, and the check below passes.
        Dim printWidth As Integer = (PageSetupDialog1.PageSettings.Bounds.Width - Fix(PageSetupDialog1.PageSettings.Bounds.Width * 0.15))
        Dim printHeight As Integer = (printWidth / (finalPic.Width / finalPic.Height))

        Dim printLeft As Integer = ((PageSetupDialog1.PageSettings.Bounds.Width / 2) - Fix(printWidth / 2))

        ' If the grid is taller than the page minus twice the side margin, the height is
        ' recomputed from the page height. For 1100 by 850: 935 > 850 − 166, so height and width
        ' become 723 and printLeft becomes 550 − 361 = 189.
        If printHeight > (PageSetupDialog1.PageSettings.Bounds.Height - (printLeft * 2)) Then
            ' Die Seite nimmt die Breite des Bildes an - Höhe anpassen
            printHeight = (PageSetupDialog1.PageSettings.Bounds.Height - Fix(PageSetupDialog1.PageSettings.Bounds.Height * 0.15))
            printWidth = (printHeight / (finalPic.Height / finalPic.Width))
            printLeft = ((PageSetupDialog1.PageSettings.Bounds.Width / 2) - Fix(printWidth / 2))

        End If

        ' Centres the grid vertically. With 850 by 1100, shiftTop is 550 − 361 = 189.
        Dim shiftTop As Integer = (PageSetupDialog1.PageSettings.Bounds.Height / 2) - Fix(printHeight / 2)

        e.Graphics.DrawImage(finalPic, printLeft, shiftTop, printWidth, printHeight)
        finalPic.Dispose()
    End Sub

    ''' <summary>
    ''' True once the helper with this process id has ended. When Shell could not start it (id 0),
    ''' true once 5 seconds have passed since the start, as long as the wallpaper waits for the
    ''' same answer.
    ''' </summary>
    Friend Function helperExited(ByVal id As Integer, ByVal since As Date) As Boolean
        If id = 0 Then Return Now > since.AddSeconds(5)
        Try
            ' An id that belongs to no running process makes GetProcessById throw, and the Catch
            ' reports that as ended, so a vanished helper also ends the wait. Each poll opens and
            ' disposes a fresh Process object.
            Using p As Process = Process.GetProcessById(id)
                Return p.HasExited
            End Using
        Catch
            Return True
        End Try
    End Function

    Private Sub ViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewToolStripMenuItem.Click
        On Error Resume Next

        ' viaF3 is set to 1 before DoubleClick runs and is not reset here.
        viaF3 = 1
        DoubleClick(ImageSelected)
    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        On Error Resume Next

        ' Always looks up the path at ImageSelected in Form4.Dateien, even when the collection
        ' list is in use.
        Bearbeiten(Form4.Dateien.Items(ImageSelected).ToString)
    End Sub

    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem.Click
        On Error Resume Next

        Kopieren()
    End Sub

    Private Sub MoveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveToolStripMenuItem.Click
        On Error Resume Next

        Verschieben()
    End Sub

    Private Sub DeleteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem.Click
        On Error Resume Next

        ' Inside the folder browser, delete goes to OrdnerlöschenToolStripMenuItem_Click with this
        ' menu's event args; elsewhere Löschen runs. DeleteToolStripMenuItem1 below follows the
        ' same rule.
        If insideFolderBrowser = 1 Then
            OrdnerlöschenToolStripMenuItem_Click(Me, e)
        Else
            Löschen()
        End If

    End Sub

    Private Sub DeleteToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripMenuItem1.Click
        On Error Resume Next

        If insideFolderBrowser = 1 Then
            OrdnerlöschenToolStripMenuItem_Click(Me, e)
        Else
            Löschen()
        End If

    End Sub

    Private Sub SelallToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelallToolStripMenuItem.Click
        On Error Resume Next

        AlleAuswählen()
    End Sub

    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        On Error Resume Next

        ' This handler and the other context actions below set shiftPressed and strgPressed to 0
        ' first, so the called routine sees neither flag, whatever was recorded before.
        shiftPressed = 0
        strgPressed = 0
        Drucken()
    End Sub

    Private Sub CopyToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripMenuItem1.Click
        On Error Resume Next

        shiftPressed = 0
        strgPressed = 0
        Kopieren()
    End Sub

    Private Sub EditToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem1.Click
        On Error Resume Next

        shiftPressed = 0
        strgPressed = 0
        Bearbeiten(Form4.Dateien.Items(ImageSelected).ToString)
    End Sub

    Private Sub MoveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveToolStripMenuItem1.Click
        On Error Resume Next

        shiftPressed = 0
        strgPressed = 0
        Verschieben()

    End Sub

    Private Sub RefreshToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshToolStripMenuItem.Click
        On Error Resume Next

        shiftPressed = 0
        strgPressed = 0
        EinlesenLokal()
    End Sub

    Private Sub SearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchToolStripMenuItem.Click
        On Error Resume Next

        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        createAbbrechen = 1
        ' ShowDialog returns only when Form9 closes, so blockWhileSearch stays 1 for the whole
        ' search and Timer6_Tick skips its work meanwhile. Because errors resume at the next
        ' statement, the unset still runs if a step fails.
        setBlockWhileSearch()
        Form8.Close()
        Form9.initForm()
        Form9.ShowDialog()
        unsetBlockWhileSearch()
    End Sub

    Private Sub RenameToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenameToolStripMenuItem.Click
        On Error Resume Next

        Umbenennen()
    End Sub

    ''' <summary>
    ''' i has no declared type, so it arrives as Object and is converted on assignment. It becomes
    ''' the list index PrintPage reads for the first cell.
    ''' </summary>
    Public Sub setThumbnailPrintBeginning(ByVal i)
        On Error Resume Next

        thumbnailPrintBeginning = i
    End Sub

    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyDown
        On Error Resume Next

        Form3_KeyDown(Me, e)
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next

        ' Fangprogramm, welches verhindert dass bei drücken der Shift-Taste das Fenster groß bleibt

        If shiftPressed = 1 Then
            ' With shiftPressed at 1, a click only minimises the window and leaves the menus as
            ' they are.
            Me.WindowState = FormWindowState.Minimized
            Exit Sub
        End If
        If NavMenu.Visible = True Then
            NavMenu.Visible = False
        End If
        If MainMenu.Visible = True Then
            MainMenu.Visible = False
        End If
10:
    End Sub

    Private Sub Button1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button1.KeyUp
        On Error Resume Next

        Form3_KeyUp(Me, e)
    End Sub

    Public Sub regFilterWindow()
        regFilterWindow0 = 1
    End Sub

    Public Sub unregFilterWindow()
        regFilterWindow0 = 0
    End Sub

    Private Sub DuplicateToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuplicateToolStripMenuItem.Click
        On Error Resume Next

        Duplizieren()
    End Sub

    Public Sub setBlockWhileSearch()
        blockWhileSearch = 1
    End Sub

    Public Sub unsetBlockWhileSearch()
        blockWhileSearch = 0
    End Sub

    Private Sub Timer6_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        On Error Resume Next

        ' The whole tick is skipped while a search dialog is open.
        If blockWhileSearch = 1 Then
            Exit Sub
        End If
        ' GetSetting returns a string that is converted for the comparison. A missing key gives 1,
        ' so moveResize is 1 unless the setting holds another value.
        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            moveResize = 1
        Else
            moveResize = 0
        End If

        ' setFontArt runs only when Font_Size and lastFontArt disagree. A size of 9 or more with
        ' lastFontArt 1, or exactly 8 with lastFontArt 0, is left alone. For example, Font_Size 10
        ' with lastFontArt 0 calls setFontArt(9).
        If (GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9) And (lastFontArt = 1) Then
            '   Do nothing
        Else
            If (GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8) And (lastFontArt = 0) Then
                '  Do nothing
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                    setFontArt(9)
                Else
                    setFontArt(8)
                End If
            End If
        End If

        ' Prüfen ob neue Festplatten hinzugekommen sind
20:
        ' drvCnt1 sums the counted subfolders of the current location and the listed drives. Any
        ' difference from drvCnt, such as a new folder or an added drive, reloads through
        ' EinlesenLaufwerke.
        Dim drvCnt1 As Integer = 0
        Dim showHidden As Integer = 0
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Hidden", 0) = 1 Then
            showHidden = 1
        End If
        ' FilelBox befüllen

        Dim ab As String = Dir(Replace(Form4.Location.Text, "\", IO.Path.DirectorySeparatorChar), vbReadOnly + vbHidden + vbSystem + vbDirectory)
        ' Dir with vbDirectory also returns files, so Directory.Exists keeps only folders. The
        ' search pattern has its backslashes turned into the platform's separator first.
        While ab <> ""
            If System.IO.Directory.Exists(Form4.Location.Text & ab) Then
                If showHidden = 1 Then
                    drvCnt1 = drvCnt1 + 1
                Else
                    ' Unless Show_Hidden is 1, folders marked hidden or system are left out of the
                    ' count.
                    If (File.GetAttributes(Form4.Location.Text & ab) And FileAttributes.Hidden) = FileAttributes.Hidden Or (File.GetAttributes(Form4.Location.Text & ab) And FileAttributes.System) = FileAttributes.System Then
                        '  Do nothing
                    Else
                        drvCnt1 = drvCnt1 + 1
                    End If
                End If
            End If
            ab = Dir()
        End While

        ' DirveListBox befüllen
        Dim allDrives As System.IO.DriveInfo() = System.IO.DriveInfo.GetDrives()
        For Each d As System.IO.DriveInfo In allDrives
            ' Counted as EinlesenLaufwerke lists them: on Linux only the root "/".
            If d.Name <> "/" And Strings.Left(d.Name, 1) = "/" Then Continue For
            drvCnt1 = drvCnt1 + 1
        Next

        If drvCnt = drvCnt1 Then
            '  Do Nothing    
        Else
            EinlesenLaufwerke()
        End If
    End Sub

    Private Sub ToolStripButton30_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton30.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            '  Do nothing
        Else
            Exit Sub
        End If

        ' Shrinks tiles by 0.25 per left click down to 1. The factor is saved as Sym_Size, the
        ' tiles are resized, and Timer1_Tick is called directly to lay them out again.
        If ImageSizePlus = 1 Then Exit Sub
        ImageSizePlus = ImageSizePlus - 0.25
        SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", CStr(ImageSizePlus))
        createAbbrechen = 1
        SetImageSize()
        Timer1_Tick(Me, e)
        MainMenu.Visible = True
    End Sub

    Private Sub ToolStripButton31_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton31.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            '  Do nothing
        Else
            Exit Sub
        End If

        ' Growth stops at 5.75 or more, so from 5.5 one click reaches 5.75 and further clicks do
        ' nothing.
        If ImageSizePlus >= 5.75 Then Exit Sub
        ImageSizePlus = ImageSizePlus + 0.25
        SaveSetting("Operation Center x64 Platform", "Settings", "Sym_Size", CStr(ImageSizePlus))
        createAbbrechen = 1
        SetImageSize()
        Timer1_Tick(Me, e)
        MainMenu.Visible = True
    End Sub

    Public Sub SetImageSize()
        On Error Resume Next
        ' Every tile is the base unit that Form3_Load keeps in Form4.p_copy, times ImageSizePlus;
        ' Timer1_Tick then lays the tiles out by P0's size.
        For i As Integer = 0 To 199
            ' With p_copy at 100 by 80 and ImageSizePlus 1.5, each tile becomes 150 by 120. A
            ' missing P control fails the lookup, and the loop moves on to the next index.
            Panel9.Controls("P" & i).Size = New Size(Form4.p_copy.Width * ImageSizePlus, Form4.p_copy.Height * ImageSizePlus)
        Next
    End Sub

    Public Sub loadTreeDimensions()
        On Error Resume Next

        ' Tree_Width defaults to 0, so Form31 keeps its size until a positive width has been
        ' saved. The height is then applied without a check, with default 0.
        If GetSetting("Operation Center x64 Platform", "Settings", "Tree_Width", 0) > 0 Then
            Form31.Width = GetSetting("Operation Center x64 Platform", "Settings", "Tree_Width", 0)
            Form31.Height = GetSetting("Operation Center x64 Platform", "Settings", "Tree_height", 0)
        End If
    End Sub

    Private Sub optionFilter_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles optionFilter.MouseDown
        On Error Resume Next

        If e.Button = MouseButtons.Left Then
            '  Do nothing
        Else
            Exit Sub
        End If

        shiftPressed = 0
        strgPressed = 0
        ' A location text of "Suchergebnis" is refused with a message, in English when lang is "1"
        ' and in German otherwise.
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then MsgBox("Filters could not be applied to a search result.", MsgBoxStyle.Information, "Apply Filter") Else MsgBox("Filter können nicht auf ein Suchergebnis angewendet werden.", MsgBoxStyle.Information, "Filter setzen")
            Exit Sub
        End If
        regFilterWindow()
        loadTreeDimensions()

        ' Prüfen ob die Statusbar sichbar ist, um die Padezahl beim errechnen der Formposition zu berücksichtigen
        Dim StatusbarLength As Integer = 0
        If Statusbar.Visible Then
            StatusbarLength = Statusbar.Height
        End If

        Form34.Timer1.Enabled = True
        ' Form34 opens to the right of the nav menu and near the bottom of the form. With NavMenu
        ' width 200, Top 100, Height 700, leftSpace 500, Nav 30 and a visible 22-pixel status bar,
        ' Left is Me.Left + 224 and Top is 100 + 148 + Fix(34.5) = 282.
        Form34.Left = Me.Left + Fix(NavMenu.Width * 1.12)
        Form34.Top = Me.Top + (Me.Height - leftSpace.Height - Nav.Height - StatusbarLength) + Fix(Nav.Height * 1.15)
        Form34.initForm()
        Form34.Show()
    End Sub

End Class
