Imports System.IO
Imports System.Text

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the picture tiles P0 to P199 with thumbnails for the entries of Form4.Dateien,
    ''' starting at index ImagesStart, then sizes VScrollBar1 and calls ImagesVisible. For each file
    ''' it uses the cached PNG in the Form4.Thumbnails.Text folder when the .info stamp still
    ''' matches the photo. Otherwise it loads the photo, turns it upright by its orientation tag,
    ''' scales it to thumbnailSize with a transparent border and, unless caching is off, writes the
    ''' PNG and .info back. It reads ImagesStart, ImagesVisibleUntilCopy, ImagesPerLine and
    ''' thumbnailSize, and writes ImagesVisibleUntil, lastImgPos and lastImgTimer.
    ''' </summary>
    Public Sub LoadImages()
        ' With On Error Resume Next every failing statement is skipped and the next one runs. A
        ' missing .info file, an unreadable photo or an index past the end of Dateien therefore
        ' does not stop the page, and any variable whose assignment failed keeps the value it had
        ' before.
        On Error Resume Next

        ' When noStartRepeat is 1, exactly one call is absorbed and the flag is cleared, so the
        ' following call loads normally. Nothing on the form is touched on this path, ListView1
        ' included.
        If noStartRepeat = 1 Then
            ' Only the exact value 1 suppresses a call; any other value falls through to a normal
            ' load.
            noStartRepeat = 0
            ' This exit also skips the stamps at the end, so lastImgPos and lastImgTimer still
            ' describe the load before, and the next call is checked against that load.
            Exit Sub
        End If

        ' c is set to 0 here and again right before the loop, so the tile numbering always starts
        ' at P0.
        Dim c As Integer = 0
        ' i has no declared type, so it is an Object, and the For loop below picks its numeric
        ' type at run time from ImagesStart; it serves as the list index into Form4.Dateien.
        Dim i
        ' Holds the first line of the .info file, which is the photo's last-write stamp as
        ' PrintLine wrote it at the end of the build path.
        Dim tempInfo As String
        ' WxH text for the tooltip. On the cache path it comes from the second .info line; on the
        ' build path it is measured at after_save from the upright full-size photo.
        Dim tempSize As String
        ' Encoding.Default is the system ANSI code page. It is used only to read the orientation
        ' byte, where values below 128 decode the same on every code page.
        Dim textEncoding As Encoding
        textEncoding = Encoding.Default

        ' A second call for the same ImagesStart less than 750 ms after the previous load finished
        ' returns without reloading. Both markers are set to -99 so that only one call is
        ' absorbed, and the call after that reloads even for the same start. The millisecond count
        ' must use the same UTC base as the assignment at the end of this method, or the
        ' comparison means nothing.
        If lastImgPos = ImagesStart Then
            ' Example: a load that finished 10,000 ms after the base stores 10,000. A call at
            ' 10,600 is absorbed because 10,750 is greater; a call at 10,800 reloads.
            If lastImgTimer + 750 > (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds Then
                ' No list index equals -99, since Items.Item needs a non-negative index, so the
                ' next call fails the position test and loads without looking at the timer.
                lastImgPos = -99
                ' With -99 the sum lastImgTimer + 750 stays far below any elapsed count, so the
                ' timer test could not absorb a call even if the positions matched.
                lastImgTimer = -99
                ' The absorbed call still shows ListView1, leaving the same visible state a full
                ' load ends with; the tiles and scrollbar stay as the previous load drew them.
                ListView1.Visible = True
                ' Leaves before the tiles are reset, so nothing is cleared, refreshed or handed to
                ' ImagesVisible on this path.
                Exit Sub
            End If
        End If

        ' The loop below lowers ImagesVisibleUntil to the last filled tile on a short final page.
        ' The full page size is therefore restored from ImagesVisibleUntilCopy before every load.
        ImagesVisibleUntil = ImagesVisibleUntilCopy

        ' Every tile and the work image are reset to Form4.Clear.Image first. Tiles past the end
        ' of the list on the last page keep this blank image because the loop never reaches them.
        Form4.tempField.Image = Form4.Clear.Image
        ' All tiles get the same Clear image object, not copies. Assigning a new image to a tile
        ' later does not dispose the old one, so this shared object stays usable for the next
        ' reset.
        P0.Image = Form4.Clear.Image
        ' Each tile is a separate named control, so they are reset one by one; the order P0 to
        ' P199 matches the c numbers the loop uses below.
        P1.Image = Form4.Clear.Image
        P2.Image = Form4.Clear.Image
        P3.Image = Form4.Clear.Image
        P4.Image = Form4.Clear.Image
        P5.Image = Form4.Clear.Image
        P6.Image = Form4.Clear.Image
        P7.Image = Form4.Clear.Image
        P8.Image = Form4.Clear.Image
        P9.Image = Form4.Clear.Image
        P10.Image = Form4.Clear.Image
        P11.Image = Form4.Clear.Image
        P12.Image = Form4.Clear.Image
        P13.Image = Form4.Clear.Image
        P14.Image = Form4.Clear.Image
        P15.Image = Form4.Clear.Image
        P16.Image = Form4.Clear.Image
        P17.Image = Form4.Clear.Image
        P18.Image = Form4.Clear.Image
        P19.Image = Form4.Clear.Image
        P20.Image = Form4.Clear.Image
        P21.Image = Form4.Clear.Image
        P22.Image = Form4.Clear.Image
        P23.Image = Form4.Clear.Image
        P24.Image = Form4.Clear.Image
        P25.Image = Form4.Clear.Image
        P26.Image = Form4.Clear.Image
        P27.Image = Form4.Clear.Image
        P28.Image = Form4.Clear.Image
        P29.Image = Form4.Clear.Image
        P30.Image = Form4.Clear.Image
        P31.Image = Form4.Clear.Image
        P32.Image = Form4.Clear.Image
        P33.Image = Form4.Clear.Image
        P34.Image = Form4.Clear.Image
        P35.Image = Form4.Clear.Image
        P36.Image = Form4.Clear.Image
        P37.Image = Form4.Clear.Image
        P38.Image = Form4.Clear.Image
        P39.Image = Form4.Clear.Image
        P40.Image = Form4.Clear.Image
        P41.Image = Form4.Clear.Image
        P42.Image = Form4.Clear.Image
        P43.Image = Form4.Clear.Image
        P44.Image = Form4.Clear.Image
        P45.Image = Form4.Clear.Image
        P46.Image = Form4.Clear.Image
        P47.Image = Form4.Clear.Image
        P48.Image = Form4.Clear.Image
        P49.Image = Form4.Clear.Image
        P50.Image = Form4.Clear.Image
        P51.Image = Form4.Clear.Image
        P52.Image = Form4.Clear.Image
        P53.Image = Form4.Clear.Image
        P54.Image = Form4.Clear.Image
        P55.Image = Form4.Clear.Image
        P56.Image = Form4.Clear.Image
        P57.Image = Form4.Clear.Image
        P58.Image = Form4.Clear.Image
        P59.Image = Form4.Clear.Image
        P60.Image = Form4.Clear.Image
        P61.Image = Form4.Clear.Image
        P62.Image = Form4.Clear.Image
        P63.Image = Form4.Clear.Image
        P64.Image = Form4.Clear.Image
        P65.Image = Form4.Clear.Image
        P66.Image = Form4.Clear.Image
        P67.Image = Form4.Clear.Image
        P68.Image = Form4.Clear.Image
        P69.Image = Form4.Clear.Image
        P70.Image = Form4.Clear.Image
        P71.Image = Form4.Clear.Image
        P72.Image = Form4.Clear.Image
        P73.Image = Form4.Clear.Image
        P74.Image = Form4.Clear.Image
        P75.Image = Form4.Clear.Image
        P76.Image = Form4.Clear.Image
        P77.Image = Form4.Clear.Image
        P78.Image = Form4.Clear.Image
        P79.Image = Form4.Clear.Image
        P80.Image = Form4.Clear.Image
        P81.Image = Form4.Clear.Image
        P82.Image = Form4.Clear.Image
        P83.Image = Form4.Clear.Image
        P84.Image = Form4.Clear.Image
        P85.Image = Form4.Clear.Image
        P86.Image = Form4.Clear.Image
        P87.Image = Form4.Clear.Image
        P88.Image = Form4.Clear.Image
        P89.Image = Form4.Clear.Image
        P90.Image = Form4.Clear.Image
        P91.Image = Form4.Clear.Image
        P92.Image = Form4.Clear.Image
        P93.Image = Form4.Clear.Image
        P94.Image = Form4.Clear.Image
        P95.Image = Form4.Clear.Image
        P96.Image = Form4.Clear.Image
        P97.Image = Form4.Clear.Image
        P98.Image = Form4.Clear.Image
        P99.Image = Form4.Clear.Image
        P100.Image = Form4.Clear.Image
        P101.Image = Form4.Clear.Image
        P102.Image = Form4.Clear.Image
        P103.Image = Form4.Clear.Image
        P104.Image = Form4.Clear.Image
        P105.Image = Form4.Clear.Image
        P106.Image = Form4.Clear.Image
        P107.Image = Form4.Clear.Image
        P108.Image = Form4.Clear.Image
        P109.Image = Form4.Clear.Image
        P110.Image = Form4.Clear.Image
        P111.Image = Form4.Clear.Image
        P112.Image = Form4.Clear.Image
        P113.Image = Form4.Clear.Image
        P114.Image = Form4.Clear.Image
        P115.Image = Form4.Clear.Image
        P116.Image = Form4.Clear.Image
        P117.Image = Form4.Clear.Image
        P118.Image = Form4.Clear.Image
        P119.Image = Form4.Clear.Image
        P120.Image = Form4.Clear.Image
        P121.Image = Form4.Clear.Image
        P122.Image = Form4.Clear.Image
        P123.Image = Form4.Clear.Image
        P124.Image = Form4.Clear.Image
        P125.Image = Form4.Clear.Image
        P126.Image = Form4.Clear.Image
        P127.Image = Form4.Clear.Image
        P128.Image = Form4.Clear.Image
        P129.Image = Form4.Clear.Image
        P130.Image = Form4.Clear.Image
        P131.Image = Form4.Clear.Image
        P132.Image = Form4.Clear.Image
        P133.Image = Form4.Clear.Image
        P134.Image = Form4.Clear.Image
        P135.Image = Form4.Clear.Image
        P136.Image = Form4.Clear.Image
        P137.Image = Form4.Clear.Image
        P138.Image = Form4.Clear.Image
        P139.Image = Form4.Clear.Image
        P140.Image = Form4.Clear.Image
        P141.Image = Form4.Clear.Image
        P142.Image = Form4.Clear.Image
        P143.Image = Form4.Clear.Image
        P144.Image = Form4.Clear.Image
        P145.Image = Form4.Clear.Image
        P146.Image = Form4.Clear.Image
        P147.Image = Form4.Clear.Image
        P148.Image = Form4.Clear.Image
        P149.Image = Form4.Clear.Image
        P150.Image = Form4.Clear.Image
        P151.Image = Form4.Clear.Image
        P152.Image = Form4.Clear.Image
        P153.Image = Form4.Clear.Image
        P154.Image = Form4.Clear.Image
        P155.Image = Form4.Clear.Image
        P156.Image = Form4.Clear.Image
        P157.Image = Form4.Clear.Image
        P158.Image = Form4.Clear.Image
        P159.Image = Form4.Clear.Image
        P160.Image = Form4.Clear.Image
        P161.Image = Form4.Clear.Image
        P162.Image = Form4.Clear.Image
        P163.Image = Form4.Clear.Image
        P164.Image = Form4.Clear.Image
        P165.Image = Form4.Clear.Image
        P166.Image = Form4.Clear.Image
        P167.Image = Form4.Clear.Image
        P168.Image = Form4.Clear.Image
        P169.Image = Form4.Clear.Image
        P170.Image = Form4.Clear.Image
        P171.Image = Form4.Clear.Image
        P172.Image = Form4.Clear.Image
        P173.Image = Form4.Clear.Image
        P174.Image = Form4.Clear.Image
        P175.Image = Form4.Clear.Image
        P176.Image = Form4.Clear.Image
        P177.Image = Form4.Clear.Image
        P178.Image = Form4.Clear.Image
        P179.Image = Form4.Clear.Image
        P180.Image = Form4.Clear.Image
        P181.Image = Form4.Clear.Image
        P182.Image = Form4.Clear.Image
        P183.Image = Form4.Clear.Image
        P184.Image = Form4.Clear.Image
        P185.Image = Form4.Clear.Image
        P186.Image = Form4.Clear.Image
        P187.Image = Form4.Clear.Image
        P188.Image = Form4.Clear.Image
        P189.Image = Form4.Clear.Image
        P190.Image = Form4.Clear.Image
        P191.Image = Form4.Clear.Image
        P192.Image = Form4.Clear.Image
        P193.Image = Form4.Clear.Image
        P194.Image = Form4.Clear.Image
        P195.Image = Form4.Clear.Image
        P196.Image = Form4.Clear.Image
        P197.Image = Form4.Clear.Image
        P198.Image = Form4.Clear.Image
        ' Tiles past ImagesVisibleUntil are reset too, so when a page is smaller than the one
        ' before, the unused tiles show the blank image instead of old thumbnails.
        P199.Image = Form4.Clear.Image

        ' Paints the blank grid before the slow per-file work starts.
        Me.Refresh()

        ' The first list index, ImagesStart, therefore goes to P0; for ImagesStart 400 the tiles
        ' show indices 400 onward.
        c = 0

        ' i walks list indices and c walks tile numbers 0 to 199, matching P0 to P199. Both
        ' advance together, so c always equals i - ImagesStart. At most 200 tiles are filled,
        ' whatever ImagesVisibleUntil says.
        For i = ImagesStart To ImagesStart + 199
            ' tempCreate is the creation time turned into text in the current culture; it becomes
            ' the last tooltip line.
            Dim imgInfo As System.IO.FileInfo = My.Computer.FileSystem.GetFileInfo(Form4.Dateien.Items.Item(i).ToString)
            ' This is the creation time, which can differ from the last-write time that
            ' FileDateTime gives for the cache check below; only the tooltip uses it.
            Dim tempCreate As String = imgInfo.CreationTime

            ' Cache key: the full path with every backslash and colon replaced by a hyphen. For
            ' example, C:\Pics\a.jpg becomes C--Pics-a.jpg. Form4.Thumbnails.Text is joined to it
            ' with no separator, so it has to end with one.
            Dim tempTN = Form4.Dateien.Items.Item(i).ToString
            ' Replacing every separator turns the whole path into a single file name, so all
            ' thumbnails sit directly in the Thumbnails folder with no subfolders to create.
            tempTN = Replace(tempTN, "\", "-")
            ' A colon may not appear inside a Windows file name, so the drive letter's colon
            ' becomes a hyphen as well: D:\x.png gives D--x.png.
            tempTN = Replace(tempTN, ":", "-")

            ' Cleared per file so a failed read below cannot carry the previous file's stamp into
            ' the comparison.
            tempInfo = ""
            ' GetSetting reads this from the current user's registry, with default 0. A value of 1
            ' skips both the cache lookup here and the cache write further down. It is read for
            ' each file, so a change during a load affects only later files.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
                ' Jumps past the .info read and the cache check, so tempInfo stays empty and
                ' tempSize holds the previous file's value until after_save overwrites it.
                GoTo loadImage
            End If

            ' File number 1 is used both for this read and for the write below. It is closed after
            ' the read, so it is free again when the write opens it. If no .info exists yet, this
            ' open fails, the LineInput calls fail with it, and tempInfo stays empty.
            FileOpen(1, Form4.Thumbnails.Text & tempTN & ".info", OpenMode.Input)
            ' The stamp is read as text. FormatDateTime below converts it back to a date with the
            ' current culture before formatting it.
            tempInfo = LineInput(1)
            ' Cleared so that a .info holding only one line leaves no size from the previous file.
            tempSize = ""
            ' The second line is the WxH written by the second PrintLine below.
            tempSize = LineInput(1)
            ' The .info is closed before the DeleteFile calls below, which could not remove it
            ' while it was still open.
            FileClose(1)

            ' Both stamps are formatted as short date plus short time, so they match to the minute
            ' only. A photo rewritten within the same minute as the stored stamp keeps its old
            ' thumbnail. On a match the cache is kept (empty branch). Otherwise the thumbnail and
            ' its .info are deleted, the FileExists check below then fails, and the thumbnail is
            ' rebuilt.
            If FormatDateTime(tempInfo, DateFormat.ShortDate) & " " & FormatDateTime(tempInfo, DateFormat.ShortTime) = FormatDateTime(FileDateTime(Form4.Dateien.Items.Item(i).ToString), DateFormat.ShortDate) & " " & FormatDateTime(FileDateTime(Form4.Dateien.Items.Item(i).ToString), DateFormat.ShortTime) Then
            Else
                ' A delete that fails, such as for a thumbnail that was never written, is skipped
                ' and the .info delete still runs.
                My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & tempTN)
                ' With caching on, the build path below writes both files again with the photo's
                ' current stamp, so the PNG and its .info are replaced together.
                My.Computer.FileSystem.DeleteFile(Form4.Thumbnails.Text & tempTN & ".info")
            End If
            ' A cached thumbnail is used as it is: it already carries the turn and the 4% border.
            ' tempSize keeps the full size read from the .info file for the tooltip.
            If My.Computer.FileSystem.FileExists(Form4.Thumbnails.Text & tempTN) Then

                ' The stream is opened by hand, read-only, rather than through Image.FromFile. The
                ' PNG is therefore closed again as soon as the copy exists, and stays free to be
                ' deleted or overwritten on a later load.
                Dim fs As System.IO.FileStream
                ' Read access is enough here, and FileMode.Open never creates a file, so a missing
                ' thumbnail makes this fail instead of leaving an empty file behind.
                fs = New System.IO.FileStream(Form4.Thumbnails.Text & tempTN, System.IO.FileMode.Open, System.IO.FileAccess.Read)
                ' A copy is kept, since the picture read from the stream needs it open as long as it
                ' lives.
                Using loaded As System.Drawing.Image = System.Drawing.Image.FromStream(fs)
                    ' The copy keeps the PNG's transparent border and is the object the tile will
                    ' show. The previous file's thumbnail is replaced here without being disposed,
                    ' because its tile still displays it.
                    Form4.tempField.Image = New Bitmap(loaded)
                End Using
                ' Closed after the Using block has disposed the decoded image, which is the order
                ' FromStream needs: the stream has to outlive the image read from it.
                fs.Close()
                ' Skips orientation, scaling and saving, which a cached thumbnail has already been
                ' through.
                GoTo next_step
            End If
' Reached when caching is off or no valid cached thumbnail exists.
loadImage:
            ' A photo that cannot be read leaves this blank, not the tile before, which is released
            ' below in its place.
            Form4.tempField.Image = Form4.Clear.Image.Clone
            ' Replace turns each backslash into DirectorySeparatorChar, which on Windows is the
            ' backslash itself, so the path is unchanged there. FromFile keeps the photo's file
            ' locked until this image is disposed, either after a turn below or at after_save.
            Form4.tempField.Image = Image.FromFile(Strings.Replace(Form4.Dateien.Items.Item(i).ToString, "\", IO.Path.DirectorySeparatorChar))
            ' The Value of each item is the tag's raw byte array and Len is its length in bytes;
            ' only the orientation tag's first byte is used below.
            Dim prop As Imaging.PropertyItem
            ' PropertyItems is read once, from the photo as loaded, so replacing tempField.Image
            ' inside the loop does not change what is iterated. Each branch measures the image
            ' before its own turn.
            For Each prop In Form4.tempField.Image.PropertyItems
                ' Ids are compared as upper-case hex without leading zeros, so "112" is tag
                ' 0x0112, the EXIF Orientation tag. Orientation values other than 3, 6, 8 and 9
                ' leave the image untouched, including the mirrored ones.
                Select Case prop.Id.ToString("X")
                    ' Tag ids with no Case fall through untouched, so orientation is the only tag
                    ' that changes the image.
                    Case "112"
                        ' Only the first byte of the value counts. Asc of the first decoded
                        ' character gives that byte for any value below 128, whatever the code
                        ' page. Value 3 is fixed by a half turn at the same size. Only one of the
                        ' three tests can match, since all read the same byte.
                        If Asc(textEncoding.GetString(prop.Value, 0, prop.Len - 1)) = 3 Then
                            ' DrawImage with three points maps the source's top-left, top-right
                            ' and bottom-left corners. For a 400x300 photo they land on (400,300),
                            ' (0,300) and (400,0), which turns the photo by half a turn.
                            Dim destPoints As Point() = { _
                            New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), _
                            New Point(0, Form4.tempField.Image.Height), _
                            New Point(Form4.tempField.Image.Width, 0)}
                            ' A half turn keeps the width and height, so the target has the
                            ' photo's own size; destPoints above was built from the size before
                            ' the turn.
                            Dim tempImage As New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                            Using g As Graphics = Graphics.FromImage(tempImage)
                                ' The three-point overload draws the whole source into the
                                ' parallelogram the points describe; the fourth corner follows
                                ' from the other three.
                                g.DrawImage(Form4.tempField.Image, destPoints)
                            End Using
                            ' The unturned photo is released only after its pixels have been
                            ' copied into tempImage, and this also ends the file lock held by
                            ' FromFile.
                            Form4.tempField.Image.Dispose()
                            Form4.tempField.Image = tempImage
                        End If
                        ' Value 6 is turned 90 degrees clockwise into a bitmap with width and
                        ' height swapped.
                        If Asc(textEncoding.GetString(prop.Value, 0, prop.Len - 1)) = 6 Then
                            ' For 400x300 the corners land on (300,0), (300,400) and (0,0). The
                            ' top edge becomes the right edge, read top to bottom, in a 300x400
                            ' bitmap.
                            Dim destPoints As Point() = { _
                            New Point(Form4.tempField.Image.Height, 0), _
                            New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), _
                            New Point(0, 0)}
                            ' Bitmap takes the width first, so passing Height and then Width is
                            ' what swaps the sides for the quarter turn.
                            Dim tempImage As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                            Using g As Graphics = Graphics.FromImage(tempImage)
                                ' destPoints has to be built from the size before the turn, since
                                ' Width and Height read differently once tempField holds the
                                ' turned bitmap.
                                g.DrawImage(Form4.tempField.Image, destPoints)
                            End Using
                            ' As with the half turn, the source is disposed only after DrawImage
                            ' has copied its pixels.
                            Form4.tempField.Image.Dispose()
                            ' After this the width and height are swapped, and the scaling step
                            ' below measures tempField.Image again, so it works from the upright
                            ' size.
                            Form4.tempField.Image = tempImage
                        End If
                        ' Values 8 and 9 are both turned 90 degrees counter-clockwise. 9 is not an
                        ' EXIF orientation value but is handled like 8 here.
                        If Asc(textEncoding.GetString(prop.Value, 0, prop.Len - 1)) = 8 Or Asc(textEncoding.GetString(prop.Value, 0, prop.Len - 1)) = 9 Then
                            ' For 400x300 the corners land on (0,400), (0,0) and (300,400). The
                            ' top edge becomes the left edge, read bottom to top, in a 300x400
                            ' bitmap.
                            Dim destPoints As Point() = { _
                            New Point(0, Form4.tempField.Image.Width), _
                            New Point(0, 0), _
                            New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
                            ' A quarter turn in either direction swaps the sides, so the target
                            ' has the same size as for value 6.
                            Dim tempImage As New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                            Using g As Graphics = Graphics.FromImage(tempImage)
                                ' For 400x300 the source's top-right corner lands at (0,0), so the
                                ' photo's right edge becomes the top edge of the result.
                                g.DrawImage(Form4.tempField.Image, destPoints)
                            End Using
                            ' Released after the draw, as in the other branches.
                            Form4.tempField.Image.Dispose()
                            Form4.tempField.Image = tempImage
                        End If
                End Select
            Next

            ' Scales so the longer side equals thumbnailSize and the ratio is kept; photos whose
            ' sides both fit keep their size. Example with thumbnailSize 150: 4000x3000 gives 150
            ' by 150 / 1.333 = 112.5. This is stored as 112 because conversion to Integer rounds
            ' half to even. 3000x4000 gives 112x150, and a square photo takes the Else branch and
            ' becomes 150x150.
            Dim resox As Integer = Form4.tempField.Image.Width
            ' Both start at the upright size, so an image that already fits is drawn at its own
            ' size, only inset by the border.
            Dim resoy As Integer = Form4.tempField.Image.Height
            ' The test is strict, so a side equal to thumbnailSize does not count as too large:
            ' 150x100 with thumbnailSize 150 stays 150x100.
            If (Form4.tempField.Image.Width > thumbnailSize) Or (Form4.tempField.Image.Height > thumbnailSize) Then
                ' Only a strictly wider image takes this branch; a square goes to Else, which
                ' gives the same square result.
                If Form4.tempField.Image.Width > Form4.tempField.Image.Height Then
                    resox = thumbnailSize
                    ' Width / Height is a Double ratio. With thumbnailSize 100 and a 3000x2000
                    ' photo, 3000 / 2000 = 1.5 and 100 / 1.5 = 66.67, which is stored as 67,
                    ' giving 100x67.
                    resoy = thumbnailSize / (Form4.tempField.Image.Width / Form4.tempField.Image.Height) ' Calculate other dimension.
                Else
                    resoy = thumbnailSize
                    ' The portrait mirror of the branch above: a 2000x3000 photo with
                    ' thumbnailSize 100 gives 3000 / 2000 = 1.5 and 100 / 1.5 = 66.67, which is
                    ' stored as 67, so 67x100.
                    resox = thumbnailSize / (Form4.tempField.Image.Height / Form4.tempField.Image.Width) ' Calculate other dimension.
                End If
            End If
            Dim thumbIcon As Bitmap
            ' Sized to the final thumbnail, so the inset drawn below shrinks the photo a little
            ' more inside it instead of making the tile bigger than resox by resoy.
            thumbIcon = New Bitmap(resox, resoy)

            ' Destination corners are inset so that about 4% on each side stays unpainted and
            ' transparent. For 150x112 the corners are top-left (6,4), top-right (144,4) and
            ' bottom-left (6,108). The values 150 / 1.04 = 144.2, 112 / 1.04 = 107.7 and 112 *
            ' 0.04 = 4.48 are rounded to the nearest integer.
            Dim destPoints2 As Point() = { _
            New Point(resox * 0.04, resoy * 0.04), _
            New Point(resox / 1.04, resoy * 0.04), _
            New Point(resox * 0.04, resoy / 1.04)}

            ' No interpolation or quality settings are changed here, so the reduction uses the
            ' Graphics defaults.
            Using g As Graphics = Graphics.FromImage(thumbIcon)
                ' The photo is stretched into the inset area in one step, so no separate resize is
                ' needed. For 150x112 the drawn area runs from (6,4) to (144,108), about 138 by
                ' 104 pixels.
                g.DrawImage(Form4.tempField.Image, destPoints2)
            End Using

            ' With caching off nothing is written, and the thumbnail is built again on every load.
            If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 1 Then
                ' Skips only the save; the size, the release of the full photo and the handover to
                ' the tile at after_save still run.
                GoTo after_save
            End If


            ' Saved as PNG under the bare key with no extension, which is the exact name the
            ' FileExists check above looks for. PNG keeps the transparent border. The .info lines
            ' must stay in the order they are read at the top of the loop: timestamp first, size
            ' second.
            thumbIcon.Save(Strings.Replace(Form4.Thumbnails.Text & tempTN, "\", IO.Path.DirectorySeparatorChar), Imaging.ImageFormat.Png)
            ' OpenMode.Output creates the .info or empties an existing one, so the two lines below
            ' replace any earlier content.
            FileOpen(1, Form4.Thumbnails.Text & tempTN & ".info", OpenMode.Output)
            ' FileDateTime gives the last-write time, the same source the comparison above uses,
            ' so an unchanged photo matches on the next load.
            PrintLine(1, FileDateTime(Form4.Dateien.Items.Item(i).ToString))
            ' tempField still holds the upright full-size image here, so the stored size is the
            ' photo's size after the turn, not the thumbnail's.
            PrintLine(1, CStr(Form4.tempField.Image.Width.ToString & "x" & Form4.tempField.Image.Height.ToString))
            ' Closed before the next file, whose cache read opens number 1 again.
            FileClose(1)

' Reached from the save when caching is on, and straight from the GoTo when it is off; the cache
' path jumps past this label to next_step.
after_save:
            ' This must run before tempField.Image is replaced by the thumbnail below, or the
            ' tooltip would show the thumbnail's size.
            tempSize = CStr(Form4.tempField.Image.Width.ToString & "x" & Form4.tempField.Image.Height.ToString)
            ' The full-size photo is released, so its file and memory are free again.
            Form4.tempField.Image.Dispose()
            ' From here tempField holds the same thumbnail object as one tile, once the block
            ' below has assigned it. The next file replaces tempField's reference without
            ' disposing it, so the tile keeps a live image.
            Form4.tempField.Image = thumbIcon

' Both paths arrive here with tempField.Image holding the finished thumbnail and tempSize holding
' WxH or an empty string.
next_step:


            ' A second FileInfo for the same path as imgInfo; only its Length is read, for the KB
            ' line.
            Dim SearchFile As New FileInfo(Form4.Dateien.Items.Item(i).ToString)
            ' Starts empty so that, when no size is known, the tooltip joins the name and the
            ' creation time with nothing in between.
            Dim fSize As String = ""
            ' Without a size the tooltip has only the file name and the creation time.
            If tempSize = "" Then
            Else
                ' The two branches differ only in the case of the word pixel. KB is the byte
                ' length divided by 1024 and truncated: 2,500,000 bytes shows as 2441 KB, and
                ' anything under 1024 bytes as 0 KB.
                If Form4.lang.Text = "1" Then
                    ' Each part starts with vbCrLf, so the tooltip shows name, size, KB and
                    ' creation time on separate lines. Length is turned into text and then back
                    ' into a number by the division, through implicit conversion.
                    fSize = vbCrLf & tempSize & " pixel" & vbCrLf & CStr(Fix(SearchFile.Length.ToString / 1024)) & " KB"
                Else
                    ' Any lang.Text other than "1", an empty one included, takes this branch.
                    fSize = vbCrLf & tempSize & " Pixel" & vbCrLf & CStr(Fix(SearchFile.Length.ToString / 1024)) & " KB"
                End If
            End If

            ' Exactly one of these 200 blocks runs per file, the one whose number equals c.
            ' Tooltip lines are the file name from Dir without its folder, then size and KB when
            ' known, then the creation time. Refresh paints each tile as soon as it is set instead
            ' of at the end.
            If c = 0 Then
                ' The tile takes the very object tempField holds. For c = 0 that is the entry at
                ' ImagesStart itself, for example index 400 when ImagesStart is 400.
                P0.Image = Form4.tempField.Image
                ' Dir returns only the name part of the path when it finds the file, and an empty
                ' string when nothing matches, in which case the name line of the tooltip is
                ' empty.
                toolTip1.SetToolTip(Me.P0, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                ' Refresh repaints the tile at once, so thumbnails appear one by one during a long
                ' load instead of all at the end.
                P0.Refresh()
            End If
            If c = 1 Then
                P1.Image = Form4.tempField.Image
                ' SetToolTip replaces any earlier text for this tile rather than adding to it.
                toolTip1.SetToolTip(Me.P1, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P1.Refresh()
            End If
            If c = 2 Then
                P2.Image = Form4.tempField.Image
                ' toolTip1 is one ToolTip shared by all tiles; each call changes only the entry
                ' for the control it is given.
                toolTip1.SetToolTip(Me.P2, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P2.Refresh()
            End If
            If c = 3 Then
                P3.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P3, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P3.Refresh()
            End If
            If c = 4 Then
                P4.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P4, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P4.Refresh()
            End If
            If c = 5 Then
                P5.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P5, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P5.Refresh()
            End If
            If c = 6 Then
                P6.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P6, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P6.Refresh()
            End If
            If c = 7 Then
                P7.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P7, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P7.Refresh()
            End If
            If c = 8 Then
                P8.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P8, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P8.Refresh()
            End If
            If c = 9 Then
                P9.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P9, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P9.Refresh()
            End If
            If c = 10 Then
                P10.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P10, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P10.Refresh()
            End If
            If c = 11 Then
                P11.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P11, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P11.Refresh()
            End If
            If c = 12 Then
                P12.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P12, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P12.Refresh()
            End If
            If c = 13 Then
                P13.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P13, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P13.Refresh()
            End If
            If c = 14 Then
                P14.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P14, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P14.Refresh()
            End If
            If c = 15 Then
                P15.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P15, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P15.Refresh()
            End If
            If c = 16 Then
                P16.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P16, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P16.Refresh()
            End If
            If c = 17 Then
                P17.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P17, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P17.Refresh()
            End If
            If c = 18 Then
                P18.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P18, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P18.Refresh()
            End If
            If c = 19 Then
                P19.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P19, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P19.Refresh()
            End If
            If c = 20 Then
                P20.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P20, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P20.Refresh()
            End If
            If c = 21 Then
                P21.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P21, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P21.Refresh()
            End If
            If c = 22 Then
                P22.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P22, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P22.Refresh()
            End If
            If c = 23 Then
                P23.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P23, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P23.Refresh()
            End If
            If c = 24 Then
                P24.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P24, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P24.Refresh()
            End If
            If c = 25 Then
                P25.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P25, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P25.Refresh()
            End If
            If c = 26 Then
                P26.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P26, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P26.Refresh()
            End If
            If c = 27 Then
                P27.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P27, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P27.Refresh()
            End If
            If c = 28 Then
                P28.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P28, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P28.Refresh()
            End If
            If c = 29 Then
                P29.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P29, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P29.Refresh()
            End If
            If c = 30 Then
                P30.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P30, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P30.Refresh()
            End If
            If c = 31 Then
                P31.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P31, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P31.Refresh()
            End If
            If c = 32 Then
                P32.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P32, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P32.Refresh()
            End If
            If c = 33 Then
                P33.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P33, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P33.Refresh()
            End If
            If c = 34 Then
                P34.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P34, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P34.Refresh()
            End If
            If c = 35 Then
                P35.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P35, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P35.Refresh()
            End If
            If c = 36 Then
                P36.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P36, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P36.Refresh()
            End If
            If c = 37 Then
                P37.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P37, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P37.Refresh()
            End If
            If c = 38 Then
                P38.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P38, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P38.Refresh()
            End If
            If c = 39 Then
                P39.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P39, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P39.Refresh()
            End If
            If c = 40 Then
                P40.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P40, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P40.Refresh()
            End If
            If c = 41 Then
                P41.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P41, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P41.Refresh()
            End If
            If c = 42 Then
                P42.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P42, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P42.Refresh()
            End If
            If c = 43 Then
                P43.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P43, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P43.Refresh()
            End If
            If c = 44 Then
                P44.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P44, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P44.Refresh()
            End If
            If c = 45 Then
                P45.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P45, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P45.Refresh()
            End If
            If c = 46 Then
                P46.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P46, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P46.Refresh()
            End If
            If c = 47 Then
                ' With the page size 47 from the examples, this is the last tile a full page
                ' fills: c then becomes 48 and the check after the blocks ends the loop.
                P47.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P47, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P47.Refresh()
            End If
            If c = 48 Then
                P48.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P48, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P48.Refresh()
            End If
            If c = 49 Then
                P49.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P49, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P49.Refresh()
            End If
            If c = 50 Then
                P50.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P50, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P50.Refresh()
            End If
            If c = 51 Then
                P51.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P51, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P51.Refresh()
            End If
            If c = 52 Then
                P52.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P52, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P52.Refresh()
            End If
            If c = 53 Then
                P53.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P53, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P53.Refresh()
            End If
            If c = 54 Then
                P54.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P54, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P54.Refresh()
            End If
            If c = 55 Then
                P55.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P55, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P55.Refresh()
            End If
            If c = 56 Then
                P56.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P56, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P56.Refresh()
            End If
            If c = 57 Then
                P57.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P57, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P57.Refresh()
            End If
            If c = 58 Then
                P58.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P58, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P58.Refresh()
            End If
            If c = 59 Then
                P59.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P59, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P59.Refresh()
            End If
            If c = 60 Then
                P60.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P60, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P60.Refresh()
            End If
            If c = 61 Then
                P61.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P61, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P61.Refresh()
            End If
            If c = 62 Then
                P62.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P62, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P62.Refresh()
            End If
            If c = 63 Then
                P63.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P63, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P63.Refresh()
            End If
            If c = 64 Then
                P64.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P64, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P64.Refresh()
            End If
            If c = 65 Then
                P65.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P65, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P65.Refresh()
            End If
            If c = 66 Then
                P66.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P66, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P66.Refresh()
            End If
            If c = 67 Then
                P67.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P67, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P67.Refresh()
            End If
            If c = 68 Then
                P68.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P68, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P68.Refresh()
            End If
            If c = 69 Then
                P69.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P69, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P69.Refresh()
            End If
            If c = 70 Then
                P70.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P70, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P70.Refresh()
            End If
            If c = 71 Then
                P71.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P71, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P71.Refresh()
            End If
            If c = 72 Then
                P72.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P72, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P72.Refresh()
            End If
            If c = 73 Then
                P73.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P73, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P73.Refresh()
            End If
            If c = 74 Then
                P74.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P74, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P74.Refresh()
            End If
            If c = 75 Then
                P75.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P75, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P75.Refresh()
            End If
            If c = 76 Then
                P76.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P76, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P76.Refresh()
            End If
            If c = 77 Then
                P77.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P77, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P77.Refresh()
            End If
            If c = 78 Then
                P78.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P78, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P78.Refresh()
            End If
            If c = 79 Then
                P79.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P79, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P79.Refresh()
            End If
            If c = 80 Then
                P80.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P80, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P80.Refresh()
            End If
            If c = 81 Then
                P81.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P81, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P81.Refresh()
            End If
            If c = 82 Then
                P82.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P82, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P82.Refresh()
            End If
            If c = 83 Then
                P83.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P83, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P83.Refresh()
            End If
            If c = 84 Then
                P84.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P84, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P84.Refresh()
            End If
            If c = 85 Then
                P85.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P85, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P85.Refresh()
            End If
            If c = 86 Then
                P86.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P86, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P86.Refresh()
            End If
            If c = 87 Then
                P87.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P87, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P87.Refresh()
            End If
            If c = 88 Then
                P88.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P88, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P88.Refresh()
            End If
            If c = 89 Then
                P89.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P89, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P89.Refresh()
            End If
            If c = 90 Then
                P90.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P90, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P90.Refresh()
            End If
            If c = 91 Then
                P91.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P91, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P91.Refresh()
            End If
            If c = 92 Then
                P92.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P92, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P92.Refresh()
            End If
            If c = 93 Then
                P93.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P93, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P93.Refresh()
            End If
            If c = 94 Then
                P94.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P94, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P94.Refresh()
            End If
            If c = 95 Then
                P95.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P95, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P95.Refresh()
            End If
            If c = 96 Then
                P96.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P96, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P96.Refresh()
            End If
            If c = 97 Then
                P97.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P97, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P97.Refresh()
            End If
            If c = 98 Then
                P98.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P98, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P98.Refresh()
            End If
            If c = 99 Then
                P99.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P99, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P99.Refresh()
            End If
            If c = 100 Then
                ' If the list ends exactly at ImagesStart + 100, this is the last tile filled: i
                ' is then Count - 1, and the end-of-list check sets ImagesVisibleUntil to 100.
                P100.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P100, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P100.Refresh()
            End If
            If c = 101 Then
                P101.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P101, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P101.Refresh()
            End If
            If c = 102 Then
                P102.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P102, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P102.Refresh()
            End If
            If c = 103 Then
                P103.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P103, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P103.Refresh()
            End If
            If c = 104 Then
                P104.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P104, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P104.Refresh()
            End If
            If c = 105 Then
                P105.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P105, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P105.Refresh()
            End If
            If c = 106 Then
                P106.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P106, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P106.Refresh()
            End If
            If c = 107 Then
                P107.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P107, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P107.Refresh()
            End If
            If c = 108 Then
                P108.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P108, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P108.Refresh()
            End If
            If c = 109 Then
                P109.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P109, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P109.Refresh()
            End If
            If c = 110 Then
                P110.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P110, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P110.Refresh()
            End If
            If c = 111 Then
                P111.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P111, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P111.Refresh()
            End If
            If c = 112 Then
                P112.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P112, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P112.Refresh()
            End If
            If c = 113 Then
                P113.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P113, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P113.Refresh()
            End If
            If c = 114 Then
                P114.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P114, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P114.Refresh()
            End If
            If c = 115 Then
                P115.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P115, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P115.Refresh()
            End If
            If c = 116 Then
                P116.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P116, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P116.Refresh()
            End If
            If c = 117 Then
                P117.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P117, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P117.Refresh()
            End If
            If c = 118 Then
                P118.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P118, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P118.Refresh()
            End If
            If c = 119 Then
                P119.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P119, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P119.Refresh()
            End If
            If c = 120 Then
                P120.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P120, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P120.Refresh()
            End If
            If c = 121 Then
                P121.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P121, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P121.Refresh()
            End If
            If c = 122 Then
                P122.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P122, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P122.Refresh()
            End If
            If c = 123 Then
                P123.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P123, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P123.Refresh()
            End If
            If c = 124 Then
                P124.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P124, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P124.Refresh()
            End If
            If c = 125 Then
                P125.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P125, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P125.Refresh()
            End If
            If c = 126 Then
                P126.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P126, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P126.Refresh()
            End If
            If c = 127 Then
                P127.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P127, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P127.Refresh()
            End If
            If c = 128 Then
                P128.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P128, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P128.Refresh()
            End If
            If c = 129 Then
                P129.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P129, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P129.Refresh()
            End If
            If c = 130 Then
                P130.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P130, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P130.Refresh()
            End If
            If c = 131 Then
                P131.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P131, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P131.Refresh()
            End If
            If c = 132 Then
                P132.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P132, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P132.Refresh()
            End If
            If c = 133 Then
                P133.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P133, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P133.Refresh()
            End If
            If c = 134 Then
                P134.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P134, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P134.Refresh()
            End If
            If c = 135 Then
                P135.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P135, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P135.Refresh()
            End If
            If c = 136 Then
                P136.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P136, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P136.Refresh()
            End If
            If c = 137 Then
                P137.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P137, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P137.Refresh()
            End If
            If c = 138 Then
                P138.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P138, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P138.Refresh()
            End If
            If c = 139 Then
                P139.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P139, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P139.Refresh()
            End If
            If c = 140 Then
                P140.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P140, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P140.Refresh()
            End If
            If c = 141 Then
                P141.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P141, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P141.Refresh()
            End If
            If c = 142 Then
                P142.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P142, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P142.Refresh()
            End If
            If c = 143 Then
                P143.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P143, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P143.Refresh()
            End If
            If c = 144 Then
                P144.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P144, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P144.Refresh()
            End If
            If c = 145 Then
                P145.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P145, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P145.Refresh()
            End If
            If c = 146 Then
                P146.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P146, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P146.Refresh()
            End If
            If c = 147 Then
                P147.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P147, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P147.Refresh()
            End If
            If c = 148 Then
                P148.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P148, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P148.Refresh()
            End If
            If c = 149 Then
                P149.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P149, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P149.Refresh()
            End If
            If c = 150 Then
                P150.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P150, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P150.Refresh()
            End If
            If c = 151 Then
                P151.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P151, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P151.Refresh()
            End If
            If c = 152 Then
                P152.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P152, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P152.Refresh()
            End If
            If c = 153 Then
                P153.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P153, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P153.Refresh()
            End If
            If c = 154 Then
                P154.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P154, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P154.Refresh()
            End If
            If c = 155 Then
                P155.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P155, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P155.Refresh()
            End If
            If c = 156 Then
                P156.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P156, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P156.Refresh()
            End If
            If c = 157 Then
                P157.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P157, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P157.Refresh()
            End If
            If c = 158 Then
                P158.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P158, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P158.Refresh()
            End If
            If c = 159 Then
                P159.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P159, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P159.Refresh()
            End If
            If c = 160 Then
                P160.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P160, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P160.Refresh()
            End If
            If c = 161 Then
                P161.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P161, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P161.Refresh()
            End If
            If c = 162 Then
                P162.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P162, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P162.Refresh()
            End If
            If c = 163 Then
                P163.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P163, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P163.Refresh()
            End If
            If c = 164 Then
                P164.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P164, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P164.Refresh()
            End If
            If c = 165 Then
                P165.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P165, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P165.Refresh()
            End If
            If c = 166 Then
                P166.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P166, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P166.Refresh()
            End If
            If c = 167 Then
                P167.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P167, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P167.Refresh()
            End If
            If c = 168 Then
                P168.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P168, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P168.Refresh()
            End If
            If c = 169 Then
                P169.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P169, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P169.Refresh()
            End If
            If c = 170 Then
                P170.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P170, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P170.Refresh()
            End If
            If c = 171 Then
                P171.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P171, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P171.Refresh()
            End If
            If c = 172 Then
                P172.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P172, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P172.Refresh()
            End If
            If c = 173 Then
                P173.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P173, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P173.Refresh()
            End If
            If c = 174 Then
                P174.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P174, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P174.Refresh()
            End If
            If c = 175 Then
                P175.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P175, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P175.Refresh()
            End If
            If c = 176 Then
                P176.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P176, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P176.Refresh()
            End If
            If c = 177 Then
                P177.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P177, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P177.Refresh()
            End If
            If c = 178 Then
                P178.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P178, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P178.Refresh()
            End If
            If c = 179 Then
                P179.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P179, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P179.Refresh()
            End If
            If c = 180 Then
                P180.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P180, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P180.Refresh()
            End If
            If c = 181 Then
                P181.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P181, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P181.Refresh()
            End If
            If c = 182 Then
                P182.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P182, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P182.Refresh()
            End If
            If c = 183 Then
                P183.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P183, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P183.Refresh()
            End If
            If c = 184 Then
                P184.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P184, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P184.Refresh()
            End If
            If c = 185 Then
                P185.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P185, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P185.Refresh()
            End If
            If c = 186 Then
                P186.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P186, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P186.Refresh()
            End If
            If c = 187 Then
                P187.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P187, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P187.Refresh()
            End If
            If c = 188 Then
                P188.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P188, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P188.Refresh()
            End If
            If c = 189 Then
                P189.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P189, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P189.Refresh()
            End If
            If c = 190 Then
                P190.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P190, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P190.Refresh()
            End If
            If c = 191 Then
                P191.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P191, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P191.Refresh()
            End If
            If c = 192 Then
                P192.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P192, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P192.Refresh()
            End If
            If c = 193 Then
                P193.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P193, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P193.Refresh()
            End If
            If c = 194 Then
                P194.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P194, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P194.Refresh()
            End If
            If c = 195 Then
                P195.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P195, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P195.Refresh()
            End If
            If c = 196 Then
                P196.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P196, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P196.Refresh()
            End If
            If c = 197 Then
                P197.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P197, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P197.Refresh()
            End If
            If c = 198 Then
                P198.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P198, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                P198.Refresh()
            End If
            ' c = 199 is the last tile; the For bounds ImagesStart to ImagesStart + 199 keep c
            ' from passing it.
            If c = 199 Then
                P199.Image = Form4.tempField.Image
                toolTip1.SetToolTip(Me.P199, Dir(Form4.Dateien.Items.Item(i).ToString, FileAttribute.Normal) & fSize & vbCrLf & tempCreate)
                ' If ImagesVisibleUntil is 200 or more and the list goes on, neither Exit For
                ' below runs; the loop ends at its own limit and ImagesVisibleUntil keeps its
                ' value.
                P199.Refresh()
            End If

            ' ImagesVisibleUntil is the number of the last tile to fill, inclusive. With 47 the
            ' loop fills c = 0 to 47, which is 48 tiles, and exits after the 48th.
            c = c + 1
            ' This check runs before the end-of-list one, so a page that ends exactly at the last
            ' entry keeps the full page value. With page 47, ImagesStart 0 and Count 48, tile 47
            ' is filled, c becomes 48, and the loop exits here with ImagesVisibleUntil still 47.
            If c > ImagesVisibleUntil Then
                Exit For
            End If
            ' This is true only at the last list index, Count - 1. ImagesVisibleUntil then becomes
            ' that tile's number. For example, Count 130 and ImagesStart 100 stop at i = 129 and
            ' leave 29, with tiles 0 to 29 filled.
            If i > Form4.Dateien.Items.Count - 2 Then
                ' The lowered value is also the one the scrollbar test after the loop compares
                ' with Count.
                ImagesVisibleUntil = i - ImagesStart
                ' Also reached for a list with one entry: Count - 2 is -1, so i = 0 passes and
                ' tile 0 is the only one filled, with ImagesVisibleUntil 0 when ImagesStart is 0.
                Exit For
            End If
        Next

        ' Every exit except the noStartRepeat one ends with ListView1 visible.
        ListView1.Visible = True

        ' ImagesVisibleUntil here is the value after the loop, possibly lowered at the end of the
        ' list. This compares the total count with the last tile number filled on this page.
        If Form4.Dateien.Items.Count <= ImagesVisibleUntil Then
            ' Maximum 1 keeps the range minimal while the bar is hidden; the Else branch sets the
            ' real range whenever the bar is shown again.
            VScrollBar1.Maximum = 1
            VScrollBar1.Visible = False
            ' Focus goes to ListView1 when there is no bar, and to the bar when it is shown.
            ListView1.Focus()
        Else
            ' With a page of P = ImagesVisibleUntilCopy, Maximum = P * whole pages + P + 1.
            ' Example P = 47, Count = 500: 500 / 47 = 10.6, truncated to 10, giving 470 + 47 + 1 =
            ' 518. With LargeChange 48 the user can move the bar to at most 518 - 48 + 1 = 471.
            VScrollBar1.Maximum = Fix(ImagesVisibleUntilCopy * Fix(Form4.Dateien.Items.Count / ImagesVisibleUntilCopy)) + ImagesVisibleUntilCopy + 1
            ' LargeChange is P + 1 because a full page shows tiles 0 to P.
            VScrollBar1.LargeChange = ImagesVisibleUntilCopy + 1
            ' One arrow step moves one row of ImagesPerLine tiles.
            VScrollBar1.SmallChange = ImagesPerLine
            ' Setting Value from code raises ValueChanged but not Scroll. A value outside Minimum
            ' to Maximum throws, and under Resume Next the assignment is then skipped.
            VScrollBar1.Value = ImagesStart
            ' The bar is shown only after Maximum, LargeChange, SmallChange and Value are set, so
            ' it appears with its final range.
            VScrollBar1.Visible = True
            VScrollBar1.Focus()
        End If

        ' Stamps read by the repeat check at the top. They are taken after the whole page is
        ' drawn, so the 750 ms run from the end of this load, not its start.
        lastImgPos = ImagesStart
        ' Both stamps are set only on a completed pass, never on either early exit at the top.
        lastImgTimer = (DateTime.UtcNow - New DateTime(2016, 1, 1)).TotalMilliseconds
        ' Repaints with the final tiles and scrollbar before ImagesVisible runs.
        Me.Refresh()
        ' Called last, once the tiles, ImagesVisibleUntil and the scrollbar all hold their final
        ' values for this page.
        ImagesVisible()
    End Sub
End Class
