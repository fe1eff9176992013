' Builds the quick-view pane for the active one of two file lists, chosen by Form2.Fenster: it
' first totals the selection in the status bar, then shows the item's name, date, size and
' description, picks a preview category from the file extension, and loads that preview into local
' controls or, when quickviewOn2ndScreen is 1, into Form23. Image orientation and DOCX/ODT text
' extraction are handed to the helper programs OCx64Ext.exe and OCPreviewExt.exe, which exchange
' requests and results with this code through registry values under "Temporary" that are polled
' for up to 5000 ms. The fields lastQuickviewDn, rememberSelected0 and rememberSelected1 persist
' between calls so that a repeated call for an unchanged path returns early. The method ends by
' filling the taskSel labels with actions suited to the selection and file type. On Error Resume
' Next governs the whole routine, so a failing statement is skipped and the rest still runs.
Partial Public Class Form1
    Inherits Form

    Sub Quickview(ByVal dn As String, ByVal f As Integer)

        ' From here on every error is ignored and execution continues with the next statement;
        ' several steps rely on this, such as FileLen failing on folders, CLng failing on
        ' non-numeric size text, and the Err.Number check after opening a CSV file.
        On Error Resume Next

        ' A value of 1 in leaveQuickview suppresses the whole update, including the status-bar
        ' statistics.
        If leaveQuickview = 1 Then Exit Sub

        ' When the selection count is not one and differs from the count stored at the previous
        ' call, the count is stored and the early exit for an unchanged path is bypassed, so
        ' growing a multi-selection from 3 to 4 items refreshes the status even though dn stays
        ' the same. With exactly one item, or an unchanged count, the lastQuickviewDn comparison
        ' decides whether to stop.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count <> 1 Then
                If rememberSelected1 = ListView2.SelectedItems.Count Then

                Else
                    rememberSelected1 = ListView2.SelectedItems.Count
                    GoTo 5
                End If
                rememberSelected1 = ListView2.SelectedItems.Count
            End If
        Else
            If ListView1.SelectedItems.Count <> 1 Then
                If rememberSelected0 = ListView1.SelectedItems.Count Then

                Else
                    rememberSelected0 = ListView1.SelectedItems.Count
                    GoTo 5
                End If
                rememberSelected0 = ListView1.SelectedItems.Count
            End If
        End If

4:      If lastQuickviewDn = dn Then Exit Sub

5:      lastQuickviewDn = dn

        ' STATISTIK DER AUSGEWAEHLTEN DATEIEN /ANFANG
        Dim selectedSize As Long = 0, k_str As String = ""
        Dim selectedItemsIndex As Integer, txtStatus As String, k As Double

        ' Pane 2 uses ListView2, Form2.Location_b and Status2, pane 1 uses ListView1,
        ' Form2.Location and Status1; the two branches are otherwise identical. An empty selection
        ' restores the saved status text.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Status2.Text = status2_copy
            Else
                If ListView2.SelectedItems.Count = 1 Then
                    ' A lone ".." entry counts as no selection: the saved status text is restored
                    ' and control jumps past the statistics to the preview-menu check.
                    If ListView2.SelectedItems.Item(0).Text = ".." Then
                        Status2.Text = status2_copy
                        GoTo 10
                    End If
                End If
                For selectedItemsIndex = 0 To ListView2.SelectedItems.Count - 1
                    ' The path is the pane location with the item name appended directly, so
                    ' Location_b must already end with a separator. An item that FileLen cannot
                    ' measure, such as a folder, makes this statement fail and adds nothing to the
                    ' total.
                    selectedSize = selectedSize + FileLen(Form2.Location_b.Text & ListView2.SelectedItems.Item(selectedItemsIndex).Text)
                Next selectedItemsIndex
                ' Form2.lang.Text equal to "1" selects English texts and any other value German;
                ' the singular wording is used only for exactly one item, and a multi-selection
                ' also hides editDescrLabel.
                If ListView2.SelectedItems.Count = 1 Then
                    If Form2.lang.Text = "1" Then
                        txtStatus = ListView2.SelectedItems.Count.ToString & " object selected"
                    Else
                        txtStatus = ListView2.SelectedItems.Count.ToString & " Objekt ausgewählt"
                    End If
                Else
                    If Form2.lang.Text = "1" Then
                        txtStatus = ListView2.SelectedItems.Count.ToString & " objects selected"
                    Else
                        txtStatus = ListView2.SelectedItems.Count.ToString & " Objekte ausgewählt"
                    End If
                    editDescrLabel.Visible = False
                End If
                ' A zero total adds no size part. Otherwise the total is shown in whole KB,
                ' replaced by MB or GB with one decimal once it reaches 1024² or 1024³ bytes;
                ' 1,572,864 bytes first gives "1536 KB." and then "1.5 MB." because it is at least
                ' 1,048,576.
                If selectedSize > 0 Then
                    k = Fix(selectedSize / 1024)
                    k_str = k.ToString & " KB."
                    If selectedSize >= 1048576 Then
                        k_str = Format(selectedSize / 1048576, "#.0").ToString & " MB."
                    End If
                    If selectedSize >= 1073741824 Then
                        k_str = Format(selectedSize / 1073741824, "#.0").ToString & " GB."
                    End If
                    txtStatus = txtStatus & ", " & k_str
                End If
                Status2.Text = txtStatus
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Status1.Text = status1_copy
            Else
                If ListView1.SelectedItems.Count = 1 Then
                    If ListView1.SelectedItems.Item(0).Text = ".." Then
                        Status1.Text = status1_copy
                        GoTo 10
                    End If
                End If
                For selectedItemsIndex = 0 To ListView1.SelectedItems.Count - 1
                    selectedSize = selectedSize + FileLen(Form2.Location.Text & ListView1.SelectedItems.Item(selectedItemsIndex).Text)
                Next selectedItemsIndex
                If ListView1.SelectedItems.Count = 1 Then
                    If Form2.lang.Text = "1" Then
                        txtStatus = ListView1.SelectedItems.Count.ToString & " object selected"
                    Else
                        txtStatus = ListView1.SelectedItems.Count.ToString & " Objekt ausgewählt"
                    End If
                Else
                    If Form2.lang.Text = "1" Then
                        txtStatus = ListView1.SelectedItems.Count.ToString & " objects selected"
                    Else
                        txtStatus = ListView1.SelectedItems.Count.ToString & " Objekte ausgewählt"
                    End If
                    editDescrLabel.Visible = False
                End If
                If selectedSize > 0 Then
                    k = Fix(selectedSize / 1024)
                    k_str = k.ToString & " KB."
                    If selectedSize >= 1048576 Then
                        k_str = Format(selectedSize / 1048576, "#.0").ToString & " MB."
                    End If
                    If selectedSize >= 1073741824 Then
                        k_str = Format(selectedSize / 1073741824, "#.0").ToString & " GB."
                    End If
                    txtStatus = txtStatus & ", " & k_str
                End If
                Status1.Text = txtStatus
            End If
        End If
        ' STATISTIK DER AUSGEWAEHLTEN DATEIEN /ENDE
10:     If AufgabenVorschauToolStripMenuItem.Checked = False Then Exit Sub
        ' Only reached when the quick-view menu item is checked. activeXdig receives the preview
        ' category below: 0 none, 1 image, 2 text, 3 CSV, 4 DOCX/ODT, 5 ISO, 6 ZIP, 7 PDF, 8 WAV,
        ' and 9 once the size limit applies.
        Dim activeXdig As Integer = 0
        ' An empty path or one ending in "\.." shows the nothing-selected text and skips the name,
        ' date and size block, but the extension detection and preview reset after
        ' bypass_quickview still run.
        If dn = "" Or Microsoft.VisualBasic.Right(dn, 3) = "\.." Then
            If Form2.lang.Text = "1" Then
                Label1.Text = "Nothing selected"
            Else
                Label1.Text = "Nichts ausgewählt"
            End If
            Label8.Text = ""
            editDescrLabel.Visible = False
            GoTo bypass_quickview
        End If
        ' Dir returns just the name part of dn, with directory, read-only, hidden and system
        ' attributes included so folders and hidden files resolve as well; the name is staged in
        ' Form2.quickviewPre so its width can be measured.
        Form2.quickviewPre.Text = Dir(dn, FileAttribute.Directory + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System)
        Dim yesno As Integer
        yesno = 0
12:     If Form2.quickviewPre.Width > (Vorschau.Width - Label1.Left * 4) Then
            ' Drops one character per pass, looping back to label 12, until quickviewPre is no
            ' wider than the preview panel minus four times Label1's left offset; yesno records
            ' that the name was cut so an ellipsis is appended afterwards.
            Form2.quickviewPre.Text = Microsoft.VisualBasic.Left(Form2.quickviewPre.Text, Len(Form2.quickviewPre.Text) - 1)
            yesno = 1
            GoTo 12
        End If
        If yesno = 1 Then Form2.quickviewPre.Text = Form2.quickviewPre.Text & "..."
        Dim showFileSize As String = ""
        Dim showDescription As String = "", fileSize As Long = 0
        If Form2.lang.Text = "1" Then
            If Form2.Fenster.Text = "2" Then
                ' The date comes from column 3 of the first selected row and the size from column
                ' 1; dots are removed as thousands separators, so "1.234.567" becomes 1234567.
                ' Text that CLng cannot convert leaves fileSize at 0.
                showFileSize = showFileSize & "Last modified: " & ListView2.SelectedItems.Item(0).SubItems(3).Text & vbCrLf & "Size: "
                fileSize = CLng(ListView2.SelectedItems.Item(0).SubItems(1).Text.Replace(".", ""))
            Else
                showFileSize = showFileSize & "Last modified: " & ListView1.SelectedItems.Item(0).SubItems(3).Text & vbCrLf & "Size: "
                fileSize = CLng(ListView1.SelectedItems.Item(0).SubItems(1).Text.Replace(".", ""))
            End If
            ' Same KB/MB/GB scaling as the status bar but without the trailing period:
            ' 2,147,483,648 bytes gives "2.0 GB".
            k = Fix(fileSize / 1024)
            k_str = k.ToString & " KB"
            If fileSize >= 1048576 Then
                k_str = Format(fileSize / 1048576, "#.0").ToString & " MB"
            End If
            If fileSize >= 1073741824 Then
                k_str = Format(fileSize / 1073741824, "#.0").ToString & " GB"
            End If
            showFileSize = showFileSize & k_str
            If Form2.Fenster.Text = "2" Then
                ' getDescrFromFile receives the folder of the active pane and the bare file name;
                ' only a non-empty result adds a description line.
                showDescription = getDescrFromFile(Form2.Location_b.Text, Dir(dn, FileAttribute.Directory + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System))
            Else
                showDescription = getDescrFromFile(Form2.Location.Text, Dir(dn, FileAttribute.Directory + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System))
            End If
            If Len(showDescription) > 0 Then
                showFileSize = showFileSize & vbCrLf & "Description: " & showDescription
            End If
        Else
            ' German counterpart of the English block above, differing only in its labels.
            If Form2.Fenster.Text = "2" Then
                showFileSize = showFileSize & "Zuletzt geändert: " & ListView2.SelectedItems.Item(0).SubItems(3).Text & vbCrLf & "Größe: "
                fileSize = CLng(ListView2.SelectedItems.Item(0).SubItems(1).Text.Replace(".", ""))
            Else
                showFileSize = showFileSize & "Zuletzt geändert: " & ListView1.SelectedItems.Item(0).SubItems(3).Text & vbCrLf & "Größe: "
                fileSize = CLng(ListView1.SelectedItems.Item(0).SubItems(1).Text.Replace(".", ""))
            End If
            k = Fix(fileSize / 1024)
            k_str = k.ToString & " KB"
            If fileSize >= 1048576 Then
                k_str = Format(fileSize / 1048576, "#.0").ToString & " MB"
            End If
            If fileSize >= 1073741824 Then
                k_str = Format(fileSize / 1073741824, "#.0").ToString & " GB"
            End If
            showFileSize = showFileSize & k_str
            If Form2.Fenster.Text = "2" Then
                showDescription = getDescrFromFile(Form2.Location_b.Text, Dir(dn, FileAttribute.Directory + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System))
            Else
                showDescription = getDescrFromFile(Form2.Location.Text, Dir(dn, FileAttribute.Directory + FileAttribute.ReadOnly + FileAttribute.Hidden + FileAttribute.System))
            End If
            If Len(showDescription) > 0 Then
                showFileSize = showFileSize & vbCrLf & "Beschreibung: " & showDescription
            End If
        End If

        ' Label1 takes the possibly shortened name only after the detail text is assembled.
        Label1.Text = Form2.quickviewPre.Text

        ' For a multi-selection the single-item details are discarded, so Label8 ends up empty.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count > 1 Then
                showFileSize = ""
            End If
        Else
            If ListView1.SelectedItems.Count > 1 Then
                showFileSize = ""
            End If
        End If
        Label8.Text = showFileSize
        editDescrLabel.Visible = True

        ' Explicit refreshes repaint the labels at once, before the slower preview loading below.
        Label1.Refresh()
        Label8.Refresh()
        editDescrLabel.Refresh()

bypass_quickview:

        ' The extension checks run in sequence and the last match wins; they compare against the
        ' lower-cased path, so ".JPG" and ".jpg" both count as images. An extension not listed
        ' leaves category 0.
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".bmp" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".dib" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".gif" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".jpg" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".jpe" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 5) = ".jpeg" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".png" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".tif" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 5) = ".tiff" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".wmf" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".rle" Then
            activeXdig = 1 ' Bilderdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".ico" Then
            activeXdig = 1 ' Bilderdatei
        End If

        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".txt" Then
            activeXdig = 2 ' Textdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".log" Then
            activeXdig = 2 ' Textdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 5) = ".html" Then
            activeXdig = 2 ' Textdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".htm" Then
            activeXdig = 2 ' Textdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".css" Then
            activeXdig = 2 ' Textdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 3) = ".js" Then
            activeXdig = 2 ' Textdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".php" Then
            activeXdig = 2 ' Textdatei
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".rtf" Then
            activeXdig = 2 ' Textdatei
        End If

        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".csv" Then
            activeXdig = 3 ' Tabellendatei
        End If

        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 5) = ".docx" Then
            activeXdig = 4 ' Word
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".odt" Then
            activeXdig = 4 ' Word
        End If

        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".iso" Then
            activeXdig = 5 ' ISO
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".zip" Then
            activeXdig = 6 ' ZIP
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".pdf" Then
            activeXdig = 7 ' PDF
        End If
        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.LCase(dn), 4) = ".wav" Then
            activeXdig = 8 ' WAV
        End If

        ' if preview limit has effect, then
        Dim prevDigit As Integer = activeXdig
        ' Files larger than 10,485,760 bytes (10 × 1024 × 1024) get category 9 instead of being
        ' loaded when quickviewPreviewLimit is 1, which later shows sizeNotice. prevDigit keeps
        ' the original category so the task links still match the file type.
        If FileLen(dn) > 10485760 And quickviewPreviewLimit = 1 And activeXdig > 0 Then
            activeXdig = 9
            ' A path that is not an existing file falls back to category 0.
            If My.Computer.FileSystem.FileExists(dn) = False Then
                activeXdig = 0
            End If
        End If
        ' -> ENDE

        ' BILD DETECT ENDE
        Dim chooseFile As Integer = 0
        ' Selection overrides: no selection, or only "..", clears the category and sets
        ' chooseFile, which later selects the general task list; several items clear the category
        ' and show their count in Label1.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then chooseFile = 1
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems.Item(0).Text = ".." Then chooseFile = 1
            If chooseFile = 1 Then
                activeXdig = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = "Nothing selected"
                Else
                    Label1.Text = "Nichts ausgewählt"
                End If
            End If
            If ListView2.SelectedItems.Count > 1 Then
                activeXdig = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = ListView2.SelectedItems.Count.ToString & " objects selected"
                Else
                    Label1.Text = ListView2.SelectedItems.Count.ToString & " Objekte ausgewählt"
                End If
                editDescrLabel.Visible = False
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then chooseFile = 1
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems.Item(0).Text = ".." Then chooseFile = 1
            If chooseFile = 1 Then
                activeXdig = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = "Nothing selected"
                Else
                    Label1.Text = "Nichts ausgewählt"
                End If
            End If
            If ListView1.SelectedItems.Count > 1 Then
                activeXdig = 0
                If Form2.lang.Text = "1" Then
                    Label1.Text = ListView1.SelectedItems.Count.ToString & " objects selected"
                Else
                    Label1.Text = ListView1.SelectedItems.Count.ToString & " Objekte ausgewählt"
                End If
                editDescrLabel.Visible = False
            End If
        End If

        ' The preview surfaces are reset here, and the previous image is dropped, before the new
        ' content is chosen.
        sizeNotice.Visible = False

        PictureBox1.Image = Nothing
        PictureBox1.BackColor = Color.Transparent
        PictureBox1.Refresh()

        SecondMonitorSymbolDisplay.Visible = False
        wavePanel.Visible = False

        ' Category 0 hides every surface on the active screen; only the main-form branch also
        ' hides qTaskSel0.
        If activeXdig = 0 Then
            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Visible = False
                Form23.PictureBox1.Visible = False
                Form23.DataGridView1.Visible = False
            Else
                RichTextBox1.Visible = False
                PictureBox1.Visible = False
                DataGridView1.Visible = False
                qTaskSel0.Visible = False
            End If
        Else
            If quickviewOn2ndScreen = 1 Then
                ' Each surface not matching the category is hidden. RichTextBox1 is tested against
                ' both 2 and 4, so it ends up hidden here for every category, and the text, DOCX
                ' and PDF loaders below make it visible again.
                If activeXdig <> 1 Then
                    Form23.PictureBox1.Visible = False
                End If
                If activeXdig <> 2 Then
                    Form23.RichTextBox1.Visible = False
                End If
                If activeXdig <> 3 Then
                    Form23.DataGridView1.Visible = False
                End If
                If activeXdig <> 4 Then
                    Form23.RichTextBox1.Visible = False
                End If
            Else
                If activeXdig <> 1 Then
                    PictureBox1.Visible = False
                End If
                If activeXdig <> 2 Then
                    RichTextBox1.Visible = False
                End If
                If activeXdig <> 3 Then
                    DataGridView1.Visible = False
                End If
                If activeXdig <> 4 Then
                    RichTextBox1.Visible = False
                End If
            End If
        End If

        ' show qTaskSel if useful only
        If quickviewOn2ndScreen <> 1 Then
            ' On the main form the qTaskSel1 link appears only for text and CSV previews; for
            ' other categories it and suchContainer are hidden.
            If activeXdig = 2 Or activeXdig = 3 Then
                qTaskSel1.Visible = True
            Else
                qTaskSel1.Visible = False
                suchContainer.Visible = False
            End If
        End If
        ' BILD IN DIE VORSCHAU EINFUEGEN /ANFANG
        If activeXdig = 1 Then

            ' With f equal to 1 the image content is not loaded and PictureBox1 stays cleared; the
            ' same gate guards the text and CSV loaders.
            If f <> 1 Then

                ' Orientation handshake: the old result is deleted, the path is written as the
                ' request, and OCx64Ext.exe is started hidden without waiting for it to exit.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")

                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", dn)
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide, False)
                ' Timestamps are milliseconds from a fixed epoch; only their difference, compared
                ' with 5000, matters.
                Dim startTimeout2 As Double = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds

waitOrientation:
                ' Polls until the result is no longer the 99999 default, meaning OCx64Ext.exe has
                ' written it, or until 5000 ms have passed.
                If CDbl(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(99999))) = 99999 Then
                    If startTimeout2 + 5000 < (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then GoTo orientationRead
                    GoTo waitOrientation
                End If

orientationRead:
                Dim matchOrientation As String
                ' The result is read with 0 as its default, so a timed-out or missing answer
                ' matches no rotation branch and the image is shown unchanged.
                matchOrientation = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", CStr(0))

                ' IMAGE ROTATION

                Dim fs As System.IO.FileStream = New System.IO.FileStream(dn, System.IO.FileMode.Open, System.IO.FileAccess.Read)

                Form2.TempField.Image = Nothing
                ' The bytes are copied into a MemoryStream before decoding, so the FileStream can
                ' be closed at once while Form2.TempField keeps a usable image.
                Form2.TempField.Image = System.Drawing.Image.FromStream(New System.IO.MemoryStream(New System.IO.BinaryReader(fs).ReadBytes(CInt(fs.Length))))
                fs.Close()
                Dim RotatePic As Integer = 1
                ' Value 3 draws the image with its upper-left corner at (Width, Height),
                ' upper-right at (0, Height) and lower-left at (Width, -1), turning it by 180
                ' degrees on a bitmap of the same size.
                If matchOrientation = 3 Then
                    Dim myTopRightLeft As Point() = {New Point(Form2.TempField.Image.Width, Form2.TempField.Image.Height), _
                                        New Point(0, Form2.TempField.Image.Height), _
                                        New Point(Form2.TempField.Image.Width, -1)}
                    Dim myPicture As New Bitmap(Form2.TempField.Image.Width, Form2.TempField.Image.Height)
                    Using g As Graphics = Graphics.FromImage(myPicture)
                        g.DrawImage(Form2.TempField.Image, myTopRightLeft)
                    End Using
                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = myPicture
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = myPicture
                    End If
                    RotatePic = 0
                End If

                If matchOrientation = 6 Then
                    ' Value 6 uses a bitmap with width and height swapped and draws the source's
                    ' top edge down the right side from (Height, 0) to (Height, Width), a quarter
                    ' turn clockwise; a 4000×3000 photo becomes 3000×4000.
                    Dim myTopRightLeft As Point() = {New Point(Form2.TempField.Image.Height, 0), _
                                        New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width), _
                                        New Point(0, 0)}
                    Dim myPicture As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                    Using g As Graphics = Graphics.FromImage(myPicture)
                        g.DrawImage(Form2.TempField.Image, myTopRightLeft)
                    End Using
                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = myPicture
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = myPicture
                    End If
                    RotatePic = 0
                End If

                If matchOrientation = 8 Or matchOrientation = 9 Then
                    ' Values 8 and 9 also swap the dimensions but draw the top edge up the left
                    ' side from (0, Width) to (0, 0), a quarter turn counter-clockwise.
                    Dim myTopRightLeft As Point() = {New Point(0, Form2.TempField.Image.Width), _
                                        New Point(0, 0), _
                                        New Point(Form2.TempField.Image.Height, Form2.TempField.Image.Width)}
                    Dim myPicture As New Bitmap(Form2.TempField.Image.Height, Form2.TempField.Image.Width)
                    Using g As Graphics = Graphics.FromImage(myPicture)
                        g.DrawImage(Form2.TempField.Image, myTopRightLeft)
                    End Using
                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = myPicture
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = myPicture
                    End If
                    RotatePic = 0
                End If
                ' Any other value shows a clone of the decoded image unchanged; each rotation
                ' branch clears RotatePic so that this step is skipped.
                If RotatePic = 1 Then
                    If quickviewOn2ndScreen = 1 Then
                        Form23.PictureBox1.Image = CType(Form2.TempField.Image.Clone, Image)
                    Else
                        PictureBox1.BackColor = Color.Transparent
                        PictureBox1.Image = CType(Form2.TempField.Image.Clone, Image)
                    End If
                End If
                ' On the second screen DoEvents lets Form23 paint, and Activate then returns focus
                ' to this form.
                If quickviewOn2ndScreen = 1 Then
                    Form23.PictureBox1.Visible = True
                    SecondMonitorSymbolDisplay.Visible = True
                    My.Application.DoEvents()
                    Me.Activate()
                Else
                    PictureBox1.Visible = True
                    Vorschau.Visible = True
                    qTaskSel0.Visible = True
                End If
                ' IMAGE ROTATION
                If Form2.lang.Text = "1" Then
                    ' Appends the dimensions of PictureBox1's image after any rotation, such as ",
                    ' 3000x4000 pixel".
                    Label8.Text = Label8.Text & ", " & PictureBox1.Image.Width.ToString & "x" & PictureBox1.Image.Height.ToString & " pixel"
                Else
                    Label8.Text = Label8.Text & ", " & PictureBox1.Image.Width.ToString & "x" & PictureBox1.Image.Height.ToString & " Pixel"
                End If
            End If

        End If
        ' BILD IN DIE VORSCHAU EINFUEGEN /ENDE

        ' TEXT IN DIE VORSCHAU EINFUEGEN /ANFANG
        If activeXdig = 2 Then
            If f <> 1 Then
                If quickviewOn2ndScreen = 1 Then
                    ' RTF files load with their own formatting; every other text type loads as
                    ' plain text and gets RichTextBox1's font family at Label1's size.
                    If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".rtf" Then
                        Form23.RichTextBox1.LoadFile(dn, RichTextBoxStreamType.RichText)
                    Else
                        Form23.RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
                        Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label1.Font.Size)
                    End If
                    Form23.RichTextBox1.Visible = True
                    SecondMonitorSymbolDisplay.Visible = True
                    Me.Activate()
                Else
                    If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(dn, 4)) = ".rtf" Then
                        RichTextBox1.LoadFile(dn, RichTextBoxStreamType.RichText)
                    Else
                        RichTextBox1.LoadFile(dn, RichTextBoxStreamType.PlainText)
                        RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label1.Font.Size)
                    End If
                    RichTextBox1.Visible = True
                    Vorschau.Visible = True
                    qTaskSel0.Visible = True
                End If
            End If
        End If
        ' TEXT IN DIE VORSCHAU EINFUEGEN /ENDE


        ' CSV IN DIE VORSCHAU EINFUEGEN /ANFANG
        If activeXdig = 3 Then
            If f <> 1 Then
                ' The CSV preview reads file number 1 in two passes, the first only sizing the
                ' grid and the second filling it; quickviewCurrRow is reset to 0 and old columns
                ' are cleared first.
                quickviewCurrRow = 0
                If quickviewOn2ndScreen = 1 Then
                    Form23.DataGridView1.Columns.Clear()
                    Form23.DataGridView1.Font = New Font(DataGridView1.Font.Name, Label1.Font.Size)
                Else
                    DataGridView1.Columns.Clear()
                    DataGridView1.Font = New Font(DataGridView1.Font.Name, Label1.Font.Size)
                End If
                Dim k2 As Integer = 0
                Dim temporaryText As String = ""
                ' Because errors are resumed, Err is cleared before FileOpen and checked right
                ' after it; a file that cannot be opened jumps to csvOpenFailed and leaves the
                ' grid hidden.
                Err.Clear()
                FileOpen(1, dn, OpenMode.Input)
                If Err.Number <> 0 Then GoTo csvOpenFailed
                Do Until EOF(1)
                    k2 = 0
                    Dim temporaryLine As String
                    temporaryLine = LineInput(1)
                    ' Counts the semicolons of the line one character at a time; ColumnCount only
                    ' ever grows, so after this pass it equals the largest count on any line, e.g.
                    ' "a;b;c;" gives 3 columns.
                    For count As Integer = 1 To Len(temporaryLine)
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temporaryLine, count), 1) = ";" Then
                            k2 = k2 + 1
                        End If
                    Next count
                    If quickviewOn2ndScreen = 1 Then
                        If k2 > Form23.DataGridView1.ColumnCount Then
                            Form23.DataGridView1.ColumnCount = k2
                        End If
                        For count As Integer = 0 To k2 - 1
                            ' Columns are named "1", "2" and so on; Str puts a leading space
                            ' before positive numbers, which Trim removes.
                            Form23.DataGridView1.Columns.Item(count).Name = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Str(count + 1))
                        Next count
                    Else
                        If k2 > DataGridView1.ColumnCount Then
                            DataGridView1.ColumnCount = k2
                        End If
                        For count As Integer = 0 To k2 - 1
                            DataGridView1.Columns.Item(count).Name = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Str(count + 1))
                        Next count
                    End If
                Loop
                FileClose(1)
                Dim n1 As Integer = 0
                FileOpen(1, dn, OpenMode.Input)
                Do Until EOF(1)
                    k2 = 0
                    temporaryText = ""
                    Dim temporaryLine As String
                    temporaryLine = LineInput(1)
                    ' Empty lines jump to label 30 without adding a row or advancing n1, keeping
                    ' n1 in step with the rows that were added.
                    If temporaryLine = "" Then
                        GoTo 30
                    End If
                    If quickviewOn2ndScreen = 1 Then
                        Form23.DataGridView1.Rows.Add()
                    Else
                        DataGridView1.Rows.Add()
                    End If

                    ' Characters collect in temporaryText until a semicolon, which writes them
                    ' into column k2 of row n1 through CurrentCell and moves on to the next
                    ' column; "x;y;" puts "x" in column 0 and "y" in column 1.
                    For count As Integer = 1 To Len(temporaryLine)
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temporaryLine, count), 1) = ";" Then
                            If quickviewOn2ndScreen = 1 Then
                                Form23.DataGridView1.CurrentCell = Form23.DataGridView1.Item(k2, n1)
                                Form23.DataGridView1.CurrentCell.Value = temporaryText
                            Else
                                DataGridView1.CurrentCell = DataGridView1.Item(k2, n1)
                                DataGridView1.CurrentCell.Value = temporaryText
                            End If
                            temporaryText = ""
                            k2 = k2 + 1
                        Else
                            temporaryText = temporaryText & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temporaryLine, count), 1)
                        End If
20:                 Next count
                    If quickviewOn2ndScreen = 1 Then
                        If k2 > Form23.DataGridView1.ColumnCount Then
                            Form23.DataGridView1.ColumnCount = k2
                        End If
                        For count As Integer = 0 To k2 - 1
                            Form23.DataGridView1.Columns.Item(count).Name = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Str(count + 1))
                        Next count
                    Else
                        If k2 > DataGridView1.ColumnCount Then
                            DataGridView1.ColumnCount = k2
                        End If
                        For count As Integer = 0 To k2 - 1
                            DataGridView1.Columns.Item(count).Name = Microsoft.VisualBasic.Trim(Microsoft.VisualBasic.Str(count + 1))
                        Next count
                    End If
                    n1 = n1 + 1
30:             Loop
                FileClose(1)
                If quickviewOn2ndScreen = 1 Then
                    ' Setting CurrentCell to the first cell brings the top of the grid into view
                    ' before it is shown.
                    Form23.DataGridView1.CurrentCell = Form23.DataGridView1.Rows(0).Cells(0)
                    Form23.DataGridView1.Visible = True
                    SecondMonitorSymbolDisplay.Visible = True
                    Me.Activate()
                Else
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Visible = True
                    Vorschau.Visible = True
                    qTaskSel0.Visible = True
                End If
csvOpenFailed:
            End If
        End If
        ' CSV IN DIE VORSCHAU EINFUEGEN /ENDE

        ' DOCX IN DIE VORSCHAU EINFUEGEN /ANFANG
        If activeXdig = 4 Then
            ' The DOCX/ODT preview first asks OCx64Ext.exe to report through the ".net452" value:
            ' 0 ends the attempt at label 40, 1 continues, and while the value is still the 99
            ' default the loop polls for up to 5000 ms. This branch runs regardless of f.
            DeleteSetting("Operation Center x64 Platform", "Temporary", ".net452")
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /dotnet452", AppWinStyle.Hide, False)
            Dim startTimeout2 As Double = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
waitDotNet:
            If GetSetting("Operation Center x64 Platform", "Temporary", ".net452", CStr(99)) = 0 Then GoTo 40
            If GetSetting("Operation Center x64 Platform", "Temporary", ".net452", CStr(99)) = 1 Then GoTo dotNetReady
            If startTimeout2 + 5000 > (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then GoTo waitDotNet
            GoTo 40
dotNetReady:
            ' The path written to xmldoc_preview is the request to OCPreviewExt.exe, and the same
            ' value carries the answer: once it is gone the result is ready, "no" means failure,
            ' and after 5000 ms the attempt is abandoned.
            SaveSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", dn)
            Shell("""" & My.Application.Info.DirectoryPath & "\OCPreviewExt.exe"" /xmldoc_preview", AppWinStyle.Hide, False)
            startTimeout2 = (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
waitPreview:
            If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") = "" Then GoTo previewReady
            If GetSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview", "") = "no" Then GoTo 40
            If startTimeout2 + 5000 > (Date.UtcNow - New Date(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then GoTo waitPreview
            GoTo 40
previewReady:
            DeleteSetting("Operation Center x64 Platform", "Temporary", "xmldoc_preview")
            If quickviewOn2ndScreen = 1 Then
                ' The extracted text is read as plain text from ~preview.tmp in Form2.WorkDir,
                ' whose text is joined directly to the file name, and the temporary file is
                ' deleted after loading.
                Form23.RichTextBox1.LoadFile(Form2.WorkDir.Text & "~preview.tmp", RichTextBoxStreamType.PlainText)
                Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label1.Font.Size)
                Form23.RichTextBox1.Visible = True
                SecondMonitorSymbolDisplay.Visible = True
                Me.Activate()
            Else
                RichTextBox1.LoadFile(Form2.WorkDir.Text & "~preview.tmp", RichTextBoxStreamType.PlainText)
                RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label1.Font.Size)
                RichTextBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If
            My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "~preview.tmp")
40:
        End If
        ' DOCX IN DIE VORSCHAU EINFUEGEN /ENDE


        ' PDF IN DIE VORSCHAU EINFUEGEN /ANFANG
        If activeXdig = 7 Then

            ' The PDF preview shows only metadata: the whole file is read into a byte array and
            ' decoded with the system's default encoding, so the searches below run on the raw
            ' file text.
            Dim popString As String = ""
            Dim readData As String = ""
            Dim pdfLen As Long = FileLen(dn)
            Dim Reader As New System.IO.FileStream(dn, IO.FileMode.Open, IO.FileAccess.Read)
            Dim MyData(Reader.Length) As Byte
            Reader.Read(MyData, 1, FileLen(dn) - 2)
            Reader.Close()
            Dim pdfText As String = System.Text.Encoding.Default.GetString(MyData)
            Dim i As Integer

            i = 0
            ' InStr with vbTextCompare finds the first "/author" in any letter case. The
            ' 2050-character window cut from Left(pdfText, i + 2048) starts one character before
            ' the match and reaches 2048 characters past its first letter.
            i = InStr(1, pdfText, "/author", vbTextCompare)
            If i > 0 Then
                Dim temp As String = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(pdfText, i + 2048), 2050)
                Dim j1 As Integer = 0
                ' A small state machine takes the first literal string after the tag: j1 becomes 1
                ' at the tag, 2 after the next "(" and 3 at ")". Because the j1 = 2 test runs
                ' before the "(" test, the opening parenthesis is not collected, while the closing
                ' one is and gets trimmed before leaving the loop.
                For count As Integer = 1 To Len(temp)
                    If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count + 6), 7)) = "/author" Then
                        j1 = 1
                    End If
                    If j1 = 2 Then
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count), 1) = ")" Then
                            j1 = 3
                        End If
                        popString = popString & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count), 1)
                    End If
                    If j1 = 1 Then
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count), 1) = "(" Then
                            j1 = 2
                        End If
                    End If
                    If j1 = 3 Then
                        popString = Microsoft.VisualBasic.Left(popString, Len(popString) - 1)
                        Exit For
                    End If
                Next count
            End If

            i = 0
            ' Same extraction for "/title"; "/Title (Report)" yields "Report".
            i = InStr(1, pdfText, "/title", vbTextCompare)
            If i > 0 Then
                Dim temp As String = Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(pdfText, i + 2048), 2050)
                Dim j1 As Integer = 0
                For count As Integer = 1 To Len(temp)
                    If Microsoft.VisualBasic.LCase(Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count + 5), 6)) = "/title" Then
                        j1 = 1
                    End If
                    If j1 = 2 Then
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count), 1) = ")" Then
                            j1 = 3
                        End If
                        readData = readData & Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count), 1)
                    End If
                    If j1 = 1 Then
                        If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(temp, count), 1) = "(" Then
                            j1 = 2
                        End If
                    End If
                    If j1 = 3 Then
                        readData = Microsoft.VisualBasic.Left(readData, Len(readData) - 1)
                        Exit For
                    End If
                Next count
            End If

            Dim pdfInfo As String
            pdfInfo = ""
            ' A value of a single space counts as empty. The text lists the title line, then the
            ' author line, labelled "Titel:" and "Autor:" in both languages.
            If readData = " " Then readData = ""
            If popString = " " Then popString = ""
            If Len(readData) > 0 Then pdfInfo = "Titel: " & readData
            If Len(popString) > 0 Then
                If Len(pdfInfo) > 0 Then pdfInfo = pdfInfo & vbCrLf
                pdfInfo = pdfInfo & "Autor: " & popString
            End If
            If quickviewOn2ndScreen = 1 Then
                Form23.RichTextBox1.Text = pdfInfo
                Form23.RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label1.Font.Size)
                Form23.RichTextBox1.Visible = True
                SecondMonitorSymbolDisplay.Visible = True
                Me.Activate()
            Else
                RichTextBox1.Text = pdfInfo
                RichTextBox1.Font = New Font(RichTextBox1.Font.Name, Label1.Font.Size)
                RichTextBox1.Visible = True
                Vorschau.Visible = True
                qTaskSel0.Visible = True
            End If

        End If
        ' PDF IN DIE VORSCHAU EINFUEGEN /ENDE

        ' WAV IN DIE VORSCHAU EINFUEGEN /ANFANG
        If activeXdig = 8 Then
            ' The WAV preview passes the path on through Form2.openFileWav's text and shows
            ' wavePanel.
            Form2.openFileWav.Text = dn
            wavePanel.Visible = True
        End If
        ' WAV IN DIE VORSCHAU EINFUEGEN /ENDE

        If activeXdig = 0 Or activeXdig = 5 Or activeXdig = 6 Then
            ' Categories 0, 5 and 6 have no preview content, so Panel27 and both quick-task links
            ' are hidden; every other value, 9 included, leaves Panel27 visible.
            Panel27.Visible = False
            qTaskSel0.Visible = False
            qTaskSel1.Visible = False
        Else
            Panel27.Visible = True
        End If

        ' A multi-selection gets copy, move and space calculation, and an empty or ".." selection
        ' gets the general tasks; both cases return here, so the type-based lists, the size notice
        ' and the folder check below are skipped.
        If Form2.Fenster.Text = "2" Then
            If Form2.lang.Text = "1" Then '1=Englisch
                If ListView2.SelectedItems.Count > 1 Then
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = "Calculate Occupied Space"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    Exit Sub
                Else
                    If chooseFile = 1 Then
                        taskSel0.Text = "Create new folder"
                        taskSel1.Text = "Search for files"
                        taskSel2.Text = "Show Photos"
                        taskSel3.Text = "Slide Show"
                        taskSel4.Text = "Determine IP address and location"
                        Exit Sub
                    End If
                End If
            Else
                If ListView2.SelectedItems.Count > 1 Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Speicherbedarf berechnen"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    Exit Sub
                Else
                    If chooseFile = 1 Then
                        taskSel0.Text = "Neuen Ordner erstellen"
                        taskSel1.Text = "Nach Dateien suchen"
                        taskSel2.Text = "Fotoverwaltung"
                        taskSel3.Text = "Dia-Schau"
                        taskSel4.Text = "IP-Adresse und Standort ermitteln"
                        Exit Sub
                    End If
                End If
            End If
        Else
            If Form2.lang.Text = "1" Then '1=Englisch
                If ListView1.SelectedItems.Count > 1 Then
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = "Calculate Occupied Space"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    Exit Sub
                Else
                    If chooseFile = 1 Then
                        taskSel0.Text = "Create new folder"
                        taskSel1.Text = "Search for files"
                        taskSel2.Text = "Show Photos"
                        taskSel3.Text = "Slide Show"
                        taskSel4.Text = "Determine IP address and location"
                        Exit Sub
                    End If
                End If
            Else
                If ListView1.SelectedItems.Count > 1 Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Speicherbedarf berechnen"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                    Exit Sub
                Else
                    If chooseFile = 1 Then
                        taskSel0.Text = "Neuen Ordner erstellen"
                        taskSel1.Text = "Nach Dateien suchen"
                        taskSel2.Text = "Fotoverwaltung"
                        taskSel3.Text = "Dia-Schau"
                        taskSel4.Text = "IP-Adresse und Standort ermitteln"
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' OTHER TASKS, IF ARCHIVE OR OTHER FILE
        If prevDigit = 0 Or prevDigit = 4 Or prevDigit = 7 Or prevDigit = 8 Then
            ' prevDigit, not activeXdig, selects the list, so a file over the size limit still
            ' gets the actions of its type. Unknown files, DOCX/ODT, PDF and WAV share this list;
            ' copy and move are offered only when ZweitesDateifensterToolStripMenuItem1 is
            ' checked, otherwise all five labels are cleared.
            If Form2.lang.Text = "1" Then '1=Englisch
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = ""
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = ""
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            End If
        End If

        If prevDigit = 1 Or prevDigit = 2 Then
            If Form2.lang.Text = "1" Then '1=Englisch
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = "Edit this file"
                    taskSel3.Text = "Print this file"
                    ' Images and text files get edit and print, images also the wallpaper entry in
                    ' the last slot; without the second-window option, edit and print move up to
                    ' the first two slots.
                    If prevDigit = 1 Then
                        taskSel4.Text = "As desktop wallpaper"
                    Else
                        taskSel4.Text = ""
                    End If
                Else
                    taskSel0.Text = "Edit this file"
                    taskSel1.Text = "Print this file"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Diese Datei bearbeiten"
                    taskSel3.Text = "Diese Datei drucken"
                    If prevDigit = 1 Then
                        taskSel4.Text = "Als Desktophintergrund"
                    Else
                        taskSel4.Text = ""
                    End If
                Else
                    taskSel0.Text = "Diese Datei bearbeiten"
                    taskSel1.Text = "Diese Datei drucken"
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            End If
        End If

        ' CSV files get only the edit entry, after copy and move when the second window is on.
        If prevDigit = 3 Then
            If Form2.lang.Text = "1" Then '1=Englisch
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = "Edit this file"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = "Edit this file"
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Diese Datei bearbeiten"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = "Diese Datei bearbeiten"
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            End If
        End If

        If prevDigit = 5 Then
            If Form2.lang.Text = "1" Then '1=Englisch
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    ' The ISO mount entry is left blank when the OS version string begins with
                    ' "6.0" or "6.1".
                    If Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel2.Text = ""
                    Else
                        taskSel2.Text = "Open image as drive"
                    End If
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    If Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel0.Text = ""
                    Else
                        taskSel0.Text = "Open image as drive"
                    End If
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    If Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel2.Text = ""
                    Else
                        taskSel2.Text = "Abbild als Laufwerk öffnen"
                    End If
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    If Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.0" Or Microsoft.VisualBasic.Left(My.Computer.Info.OSVersion.ToString, 3) = "6.1" Then
                        taskSel0.Text = ""
                    Else
                        taskSel0.Text = "Abbild als Laufwerk öffnen"
                    End If
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            End If
        End If

        ' ZIP files get the extraction entry, placed after copy and move, or first when the second
        ' window is off.
        If prevDigit = 6 Then
            If Form2.lang.Text = "1" Then '1=Englisch
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = "Extract ZIP archive"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = "Extract ZIP archive"
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            Else
                If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "ZIP-Archiv extrahieren"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = "ZIP-Archiv extrahieren"
                    taskSel1.Text = ""
                    taskSel2.Text = ""
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            End If
        End If

        ' Category 9 hides every main-form preview surface and shows sizeNotice instead of
        ' content; it is reached only for a single selected item.
        If activeXdig = 9 Then
            RichTextBox1.Visible = False
            PictureBox1.Visible = False
            DataGridView1.Visible = False
            qTaskSel0.Visible = False
            sizeNotice.Visible = True
        End If

        ' A single selected folder replaces the type-based list with copy, move and space
        ' calculation; its path is the pane location plus the item name, built as in the
        ' statistics.
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 1 And My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) = True Then
                If Form2.lang.Text = "1" Then '1=Englisch
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = "Calculate Occupied Space"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Speicherbedarf berechnen"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            End If
        Else
            If ListView1.SelectedItems.Count = 1 And My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text) = True Then
                If Form2.lang.Text = "1" Then '1=Englisch
                    taskSel0.Text = "Copy to other file window"
                    taskSel1.Text = "Move to other file window"
                    taskSel2.Text = "Calculate Occupied Space"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                Else
                    taskSel0.Text = "In anderes Fenster kopieren"
                    taskSel1.Text = "In anderes Fenster verschieben"
                    taskSel2.Text = "Speicherbedarf berechnen"
                    taskSel3.Text = ""
                    taskSel4.Text = ""
                End If
            End If
        End If
    End Sub
End Class
