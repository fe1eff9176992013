''' <summary>
''' Runs one long job behind a progress dialog and picks the job from the window title: batch
''' conversion of the collected photos, download import of checked URLs, or a file search through
''' Form8 that may be followed by an import. Timer1_Tick does all the work in one tick and ends by
''' closing the form. initForm must run first to clear the cancel and error flags. Button1_Click
''' cancels by setting abbruch and Form8.CancelSearch, and for some titles by adding a trailing
''' space that the batch loop checks after each picture. setFehler and setFehler2 flag an import
''' error, which the search branch reports.
''' </summary>
Public Class Form12


    ''' <summary>
    ''' Cancel flag, set to 1 by Button1_Click. The download loop stops on it and the closing steps
    ''' show a cancelled message for it. initForm resets it, and so does the search-based import
    ''' after it reports the cancel.
    ''' </summary>
    Private abbruch
    ''' <summary>
    ''' Error flag for the search-based import, raised by setFehler or setFehler2 and read only in
    ''' the branch after Form8.cmdSearch. Unlike the local fehler, it keeps its value between ticks
    ''' until initForm clears it.
    ''' </summary>
    Private fehlerImp = 0
    ''' <summary>
    ''' Must run before each job starts, because fehlerImp is reset nowhere else. When lang is "1",
    ''' title and button switch to English, and the English title then selects the search branch in
    ''' Timer1_Tick.
    ''' </summary>
    Sub initForm()
        On Error Resume Next

        abbruch = 0
        fehlerImp = 0

        If Form4.lang.Text = "1" Then
            Me.Text = "Search Photos"
            Button1.Text = "Cancel"
        End If

    End Sub

    Sub setFehler()
        fehlerImp = 1
    End Sub
    Sub setFehler2()
        fehlerImp = 1
        ' Besides flagging the error, asks Form8's search to stop through the same CancelSearch
        ' field that Button1_Click uses.
        Form8.CancelSearch.Text = "1"
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        On Error Resume Next
        ' Switched off first so the job runs once per start; the handler calls DoEvents, and a
        ' timer still running could re-enter it.
        Timer1.Enabled = False

        ' Set to 1 when a save or download raises an error. On Error Resume Next lets the loop go
        ' on to the next item, and one message is shown at the end.
        Dim fehler = 0
        Dim original As String
        Dim ziel As String


        ' Batch conversion: for each collected picture, get its orientation from the helper,
        ' rotate it, resize it by the chosen option and save it in the chosen format to Form14's
        ' target folder.
        If Me.Text = "Stapelumwandlung" Or Me.Text = "Batch Conversion" Then
            Dim Check_Orientation As String
            Dim neueBreite As Integer
            Dim neueHoehe As Integer

            Dim i As Integer
            For i = 0 To Form4.Sammelkorb_work.Items.Count - 1

                If Form4.lang.Text = "1" Then

                    Label1.Text = "Processing " & Form4.Sammelkorb_work.Items.Item(i).ToString & "..."
                Else
                    Label1.Text = "Verarbeite " & Form4.Sammelkorb_work.Items.Item(i).ToString & "..."
                End If
                Me.Refresh()

                ' The old result is deleted so the wait loop below only ends once OCx64Ext.exe has
                ' written a value for this picture, or has ended; 99999 is the default while the key
                ' is absent.
                ' The loop spins without pumping messages, so the dialog neither repaints nor
                ' reacts until then.
                DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
                ' The picture path is written to this key before the helper is launched.
                SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", Form4.Sammelkorb_work.Items.Item(i).ToString)
                Dim helperId As Integer = 0
                Dim helperStart As Date = Now
                ' vbHide starts the helper without a window. Shell returns its process id, and
                ' that id plus the start time let Form3.helperExited end the wait.
                helperId = Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe""" & " /chkorientation", vbHide)
                Do While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999 AndAlso Not Form3.helperExited(helperId, helperStart)

                Loop
                ' Read with a default of 0, so if the helper ended without writing a value, no
                ' rotation is applied.
                Check_Orientation = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)


                Form4.tempField.Image = Nothing
                Form4.tempField.Image = Image.FromFile(Replace(Form4.Sammelkorb_work.Items.Item(i).ToString, "\", IO.Path.DirectorySeparatorChar))

                ' Each rotation draws onto a new bitmap, mapping the source's upper-left,
                ' upper-right and lower-left corners to three points. For a 400x300 picture and
                ' value 3, they land at (400,300), (0,300) and (400,0), which turns it upside
                ' down.
                If Check_Orientation = 3 Then
                    'Bild um 180 Grad drehen
                    Dim image As Bitmap
                    Dim points() As Point = {New Point(Form4.tempField.Image.Width, Form4.tempField.Image.Height), _
                                             New Point(0, Form4.tempField.Image.Height), _
                                             New Point(Form4.tempField.Image.Width, 0)}
                    Dim g As Graphics
                    image = New Bitmap(Form4.tempField.Image.Width, Form4.tempField.Image.Height)
                    g = Graphics.FromImage(image)
                    g.DrawImage(Form4.tempField.Image, points)
                    If (Not (g Is Nothing)) Then
                        CType(g, System.IDisposable).Dispose()
                    End If
                    Form4.tempField.Image = image
                End If

                ' Value 6 turns clockwise onto a canvas with width and height swapped: a 400x300
                ' picture becomes 300x400, with its upper-left corner at (300,0).
                If Check_Orientation = 6 Then
                    'Bild um 90 Grad drehen
                    Dim image As Bitmap
                    Dim points() As Point = {New Point(Form4.tempField.Image.Height, 0), _
                                             New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width), _
                                             New Point(0, 0)}
                    Dim g As Graphics
                    image = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                    g = Graphics.FromImage(image)
                    g.DrawImage(Form4.tempField.Image, points)
                    If (Not (g Is Nothing)) Then
                        CType(g, System.IDisposable).Dispose()
                    End If
                    Form4.tempField.Image = image
                End If

                ' Values 8 and 9 turn the other way: for 400x300, the upper-left corner lands at
                ' (0,400) on a 300x400 canvas.
                If Check_Orientation = 8 Or Check_Orientation = 9 Then
                    'Bild um 270 Grad drehen
                    Dim image As Bitmap
                    Dim points() As Point = {New Point(0, Form4.tempField.Image.Width), _
                                             New Point(0, 0), _
                                             New Point(Form4.tempField.Image.Height, Form4.tempField.Image.Width)}
                    Dim g As Graphics
                    image = New Bitmap(Form4.tempField.Image.Height, Form4.tempField.Image.Width)
                    g = Graphics.FromImage(image)
                    g.DrawImage(Form4.tempField.Image, points)
                    If (Not (g Is Nothing)) Then
                        CType(g, System.IDisposable).Dispose()
                    End If
                    Form4.tempField.Image = image
                End If

                Dim Bild As Bitmap = Nothing


                ' Option 0 keeps the rotated size; a missing setting also reads as 0.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 0 Then
                    Bild = New Bitmap(Form4.tempField.Image)
                End If

                ' Option 1 scales both sides by the stored percentage and truncates with Fix: at
                ' "25 %", a 1001x750 picture gives 250x187. Text that matches none of the choices
                ' keeps the original size.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 1 Then

                    Dim iH, iB As Integer
                    iB = Form4.tempField.Image.Width
                    iH = Form4.tempField.Image.Height

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "25 %" Then
                        iB = Fix(Form4.tempField.Image.Width * 0.25)
                        iH = Fix(Form4.tempField.Image.Height * 0.25)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "50 %" Then
                        iB = Fix(Form4.tempField.Image.Width * 0.5)
                        iH = Fix(Form4.tempField.Image.Height * 0.5)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "75 %" Then
                        iB = Fix(Form4.tempField.Image.Width * 0.75)
                        iH = Fix(Form4.tempField.Image.Height * 0.75)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "125 %" Then
                        iB = Fix(Form4.tempField.Image.Width * 1.25)
                        iH = Fix(Form4.tempField.Image.Height * 1.25)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "150 %" Then
                        iB = Fix(Form4.tempField.Image.Width * 1.5)
                        iH = Fix(Form4.tempField.Image.Height * 1.5)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "175 %" Then
                        iB = Fix(Form4.tempField.Image.Width * 1.75)
                        iH = Fix(Form4.tempField.Image.Height * 1.75)
                    End If

                    If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Prozent", "") = "200 %" Then
                        iB = Fix(Form4.tempField.Image.Width * 2)
                        iH = Fix(Form4.tempField.Image.Height * 2)
                    End If

                    Bild = New Bitmap(Form4.tempField.Image, iB, iH)
                End If

                ' Option 2 fits the picture inside the box from Form14's second and third text
                ' boxes and keeps its aspect, reducing width first and then height if it is still
                ' too tall. Assigning the Double quotients to Integer rounds them. For 3000x4000
                ' into 800x600, ratio 3.75 gives 800x1067, then ratio 1067/600 gives 450x600.
                ' Smaller pictures are never enlarged.
                If GetSetting("Operation Center x64 Platform", "Settings", "Stapelumwandung_Option", 0) = 2 Then
                    Dim iH, iB As Integer
                    iB = CInt(Form14.TextBox2.Text)
                    iH = CInt(Form14.TextBox3.Text)

                    Dim folgebreite = iB
                    Dim folgehoehe = iH

                    Dim fRatio = 1.0

                    neueBreite = Form4.tempField.Image.Width
                    neueHoehe = Form4.tempField.Image.Height
                    If neueBreite > iB Then
                        fRatio = neueBreite / iB
                        neueHoehe = neueHoehe / fRatio
                        neueBreite = neueBreite / fRatio
                    End If

                    If neueHoehe > iH Then
                        fRatio = neueHoehe / iH
                        neueBreite = neueBreite / fRatio
                        neueHoehe = neueHoehe / fRatio
                    End If

                    Bild = New Bitmap(Form4.tempField.Image, neueBreite, neueHoehe)
                End If


                ' The output name is the target folder text, then the source file name as Dir
                ' returns it (attributes 7 include read-only, hidden and system files), then the
                ' new extension. So C:\Fotos\a.jpg saved as PNG becomes a.jpg.png. Without a
                ' trailing separator in the folder text, the name is joined straight onto the
                ' folder name.
                If Form14.ComboBox1.Text = "Bitmap (*.bmp)" Then
                    Err.Clear()
                    Bild.Save(Replace(Form14.TextBox1.Text & Dir(Form4.Sammelkorb_work.Items.Item(i).ToString, 7) & ".bmp", "\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Bmp)
                    If Err.Number > 0 Then
                        fehler = 1
                    End If
                End If

                If Form14.ComboBox1.Text = "JPEG (*.jpg)" Then
                    Err.Clear()
                    Dim qualityRtn As System.Drawing.Imaging.ImageCodecInfo = Form3.JPEGenc(System.Drawing.Imaging.ImageFormat.Jpeg)
                    Dim Param2 As System.Drawing.Imaging.Encoder = System.Drawing.Imaging.Encoder.Quality
                    Dim secondParams As New System.Drawing.Imaging.EncoderParameters(1)
                    ' Only 100, 95, 85, 80, 75 and 70 change the encoder quality; 90 and any other
                    ' stored value, such as 60, encode at 90.
                    Dim v2 As String = GetSetting("Operation Center x64 Platform", "Settings", "JPEG_Quality", 90)
                    Dim secondPram2 As New System.Drawing.Imaging.EncoderParameter(Param2, 90)
                    If v2 = 100 Then
                        secondPram2 = New System.Drawing.Imaging.EncoderParameter(Param2, 100)
                    End If
                    If v2 = 95 Then
                        secondPram2 = New System.Drawing.Imaging.EncoderParameter(Param2, 95)
                    End If
                    If v2 = 85 Then
                        secondPram2 = New System.Drawing.Imaging.EncoderParameter(Param2, 85)
                    End If
                    If v2 = 80 Then
                        secondPram2 = New System.Drawing.Imaging.EncoderParameter(Param2, 80)
                    End If
                    If v2 = 75 Then
                        secondPram2 = New System.Drawing.Imaging.EncoderParameter(Param2, 75)
                    End If
                    If v2 = 70 Then
                        secondPram2 = New System.Drawing.Imaging.EncoderParameter(Param2, 70)
                    End If
                    secondParams.Param(0) = secondPram2
                    Bild.Save(Replace(Form14.TextBox1.Text & Dir(Form4.Sammelkorb_work.Items.Item(i).ToString, 7) & ".jpg", "\", IO.Path.DirectorySeparatorChar), qualityRtn, secondParams)
                    If Err.Number > 0 Then
                        fehler = 1
                    End If
                End If

                If Form14.ComboBox1.Text = "PNG (*.png)" Then
                    Err.Clear()
                    Bild.Save(Replace(Form14.TextBox1.Text & Dir(Form4.Sammelkorb_work.Items.Item(i).ToString, 7) & ".png", "\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
                    If Err.Number > 0 Then
                        fehler = 1
                    End If
                End If

                My.Application.DoEvents()

                ' Folders are compared lowercase and without a trailing backslash, so C:\Fotos\
                ' and c:\fotos count as the same. If they match, Form3.EinlesenLokal runs after
                ' the batch.
                original = LCase(Form4.Location.Text)
                ziel = LCase(Form14.TextBox1.Text)

                If Strings.Right(original, 1) = "\" Then
                    original = Strings.Left(original, Len(original) - 1)
                End If

                If Strings.Right(ziel, 1) = "\" Then
                    ziel = Strings.Left(ziel, Len(ziel) - 1)
                End If


                ' Button1_Click adds this space, so a cancel takes effect after the current
                ' picture. The jump skips the close below and goes to the shared closing steps,
                ' which report the cancel.
                If Me.Text = "Stapelumwandlung " Or Me.Text = "Batch Conversion " Then
                    GoTo weiter
                End If

            Next
            ' A completed batch closes here and reports through its own messages, not through the
            ' shared closing steps.
            Me.Close()


            If fehler = 1 Then
                If Form4.lang.Text = "1" Then

                    MsgBox("An error occurred.", 16, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", 16, Me.Text)
                End If
            End If


            If original = ziel Then
                Form3.EinlesenLokal()
            End If

            Exit Sub
        End If

        ' Download import, told apart from the search-based import below by the trailing space.
        ' Checked entries of Form2's list are downloaded into the folder in Form2.TextBox2, named
        ' with the prefix in TextBox3 and a running five-digit number.
        If Me.Text = "Fotos importieren " Or Me.Text = "Import Photos " Then

            Dim Index_neu As Integer = 0
            ' Finds the highest number already used for the prefix so new files continue after it:
            ' with PREFIX00007.jpg present, the first download becomes PREFIX00008. All 100000
            ' numbers are probed, even past gaps.
            Dim test As String = Dir(Form2.TextBox2.Text & Form2.TextBox3.Text & "*.*", 7)
            Dim length As Integer = Len(test)
            Dim loop_index As Integer
            If length > 0 Then
                For loop_index = 0 To 99999
                    Dim test2 As String = ""
                    test2 = Dir(Form2.TextBox2.Text & Form2.TextBox3.Text & Format(loop_index, "00000") & "*.*", 7)
                    Dim length2 As Integer = Len(test2)
                    If length2 > 0 Then
                        Index_neu = loop_index
                    End If
                Next
            End If

            Dim i As Integer
            For i = 0 To Form2.CheckedListBox1.CheckedItems.Count - 1

                Dim ext As String = ""
                Dim n As Integer

                ' The extension is the text after the URL's last dot, cut at the first character
                ' not allowed in a file name or at a hyphen: img.jpg?w=2 gives jpg. With no dot it
                ' stays empty, and the name ends in a bare dot.
                For n = Len(Form2.CheckedListBox1.CheckedItems.Item(i).ToString) To 1 Step -1
                    If Strings.Right(Strings.Left(Form2.CheckedListBox1.CheckedItems.Item(i).ToString, n), 1) = "." Then
                        ext = Strings.Right(Form2.CheckedListBox1.CheckedItems.Item(i).ToString, Len(Form2.CheckedListBox1.CheckedItems.Item(i).ToString) - n)
                        Exit For
                    End If
                Next

                Dim j As Integer

                For j = 1 To Len(ext)
                    If Strings.Right(Strings.Left(ext, j), 1) = "/" Or Strings.Right(Strings.Left(ext, j), 1) = "\" Or Strings.Right(Strings.Left(ext, j), 1) = ":" Or Strings.Right(Strings.Left(ext, j), 1) = "?" Or Strings.Right(Strings.Left(ext, j), 1) = "*" Or Strings.Right(Strings.Left(ext, j), 1) = """" Or Strings.Right(Strings.Left(ext, j), 1) = "<" Or Strings.Right(Strings.Left(ext, j), 1) = ">" Or Strings.Right(Strings.Left(ext, j), 1) = "|" Or Strings.Right(Strings.Left(ext, j), 1) = "-" Then
                        ext = Strings.Left(ext, j - 1)
                        Exit For
                    End If
                Next

                Index_neu = Index_neu + 1

                If Form4.lang.Text = "1" Then
                    Label1.Text = "Importing " & Form2.TextBox2.Text & Form2.TextBox3.Text & Format(Index_neu, "00000") & "." & ext & "..."
                Else
                    Label1.Text = "Importiere " & Form2.TextBox2.Text & Form2.TextBox3.Text & Format(Index_neu, "00000") & "." & ext & "..."
                End If
                Me.Refresh()

                Dim server_timeout As Integer

                server_timeout = 5000

                ' Timeout in milliseconds: 5 s by default, 10 s for setting 1 and 20 s for setting
                ' 2.
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 1 Then
                    server_timeout = 10000
                End If
                If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 2 Then
                    server_timeout = 20000
                End If

                Err.Clear()
                ' Existing files with the same name are overwritten and no progress UI is shown. A
                ' failed download only flags fehler, and the loop moves on.
                My.Computer.Network.DownloadFile(Form2.CheckedListBox1.CheckedItems.Item(i).ToString, Form2.TextBox2.Text & Form2.TextBox3.Text & Format(Index_neu, "00000") & "." & ext, "", "", False, server_timeout, True)
                If Err.Number > 0 Then
                    fehler = 1
                End If
                ' Pumping messages here is what lets a Cancel click set abbruch between downloads.
                System.Windows.Forms.Application.DoEvents()
                If abbruch = 1 Then
                    Exit For
                End If
            Next
            If abbruch = 1 Then

                If Form4.lang.Text = "1" Then

                    MsgBox("Cancelled by user.", 64, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", 16, Me.Text)
                End If

            End If
            If fehler = 1 Then
                If Form4.lang.Text = "1" Then
                    MsgBox("An error occurred.", 16, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", 16, Me.Text)
                End If
            End If
            ' The import folder becomes the shown location and is reloaded, even after a cancel or
            ' an error.
            Form4.Location.Text = Form2.TextBox2.Text
            Form3.EinlesenLokal()
            Me.Close()

            Exit Sub
        End If

        ' Any other title runs a file search for these image types through Form8. The import and
        ' search titles here differ from the ones above by having no trailing space.
        Form8.txtSearchSpec.Text = "*.bmp;*.dib;*.gif;*.jpg;*.jpe;*.jpeg;*.png;*.tif;*.tiff;"


        Form8.cmdSearch()

        ' The search-based import reports its own cancel and fehlerImp, then clears abbruch so the
        ' shared closing steps don't report the cancel a second time. It then shows the folder
        ' held in Form8.TempField.
        If Me.Text = "Fotos importieren" Or Me.Text = "Import Photos" Then
            If abbruch = 1 Then

                If Form4.lang.Text = "1" Then

                    MsgBox("Cancelled by user.", 64, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", 16, Me.Text)
                End If

            End If
            If fehlerImp = 1 Then

                If Form4.lang.Text = "1" Then

                    MsgBox("An error occurred.", 16, Me.Text)
                Else
                    MsgBox("Es trat ein Fehler auf.", 16, Me.Text)
                End If

            End If
            abbruch = 0
            Form4.Location.Text = Form8.TempField.Text
            Form3.EinlesenLokal()
        End If

        If Me.Text = "Fotos suchen" Or Me.Text = "Search Photos" Then
            Form4.Location.Text = "Suchergebnis"
        End If

        If Form4.lang.Text = "1" Then

            Form3.Text = "Search Result – Show Photos"
        Else
            Form3.Text = "Suchergebnis – Fotoverwaltung"
        End If

        Dim gesamtgroesse As Long
        gesamtgroesse = 0
        ' Sums the sizes of all listed files. The label then gives the count and the megabytes
        ' with up to two decimals; for example, 2,621,440 bytes in all shows as 2.5 MB. Str puts a
        ' leading space before the count, which is why the text has none there.
        For x = 0 To Form4.Dateien.Items.Count - 1
            gesamtgroesse = gesamtgroesse + FileLen(Form4.Dateien.Items.Item(x).ToString)
        Next

        If Form4.Dateien.Items.Count > 0 Then

            Dim plural2 As String = ""
            If Form4.Dateien.Items.Count = 1 Then
                plural2 = ""
            Else
                plural2 = "s"
            End If
            If Form4.lang.Text = "1" Then

                Form3.Label1.Text = "The search result contains" & Str(Form4.Dateien.Items.Count) & " photo" & plural2 & ", " & Format(gesamtgroesse / 1048576, "0.##") & " MB approx."
            Else
                Form3.Label1.Text = "Das Suchergebnis enthält" & Str(Form4.Dateien.Items.Count) & " Foto" & plural2 & ", " & Format(gesamtgroesse / 1048576, "0.##") & " MB insgesamt."
            End If

        Else
            If Form4.lang.Text = "1" Then

                Form3.Label1.Text = "The search result contains no photos."
            Else
                Form3.Label1.Text = "Das Suchergebnis enthält keine Fotos."
            End If

        End If

        Form3.updateOriginalStatus()

' Shared closing steps, also reached by the batch cancel jump. fehler can only be 1 here after
' that jump, because the batch and download branches otherwise leave earlier.
weiter:
10:

        If abbruch = 1 Then

            If Form4.lang.Text = "1" Then

                MsgBox("Cancelled by user.", 64, Me.Text)
            Else
                MsgBox("Abbruch durch Nutzer.", 16, Me.Text)
            End If

        End If


        If fehler = 1 Then

            If Form4.lang.Text = "1" Then

                MsgBox("An error occurred.", 16, Me.Text)
            Else
                MsgBox("Es trat ein Fehler auf.", 16, Me.Text)
            End If

        End If

        Form3.VScrollBar1.Value = 0

        ' Turning Timer2 off and on restarts its interval.
        Form3.Timer2.Enabled = False
        Form3.Timer2.Enabled = True


        If Me.Text = "Fotos suchen" Or Me.Text = "Search Photos" Then

        Else
            ' For the search-based import, original and ziel were never assigned. VB compares two
            ' Nothing strings as equal, so Form3.EinlesenLokal is called again here.
            If original = ziel Then

                Form3.EinlesenLokal()

            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Each click sets Form8.CancelSearch to "1", since at least one of the Else branches runs
    ''' whatever the title. Presentation, batch conversion and e-mail titles also get a trailing
    ''' space; for the batch, this space is the cancel signal its loop in Timer1_Tick checks.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        On Error Resume Next

        abbruch = 1

        If Me.Text = "Präsentation erstellen" Then
            Me.Text = "Präsentation erstellen "
        Else
            Form8.CancelSearch.Text = "1"
        End If
        If Me.Text = "Stapelumwandlung" Or Me.Text = "Batch Conversion" Then
            If Me.Text = "Stapelumwandlung" Then
                Me.Text = "Stapelumwandlung "
            End If

            If Me.Text = "Batch Conversion" Then
                Me.Text = "Batch Conversion "

            End If
        Else
            Form8.CancelSearch.Text = "1"
        End If

        If Me.Text = "Für E-Mail-Versand optimieren" Then
            Me.Text = "Für E-Mail-Versand optimieren "
        Else
            Form8.CancelSearch.Text = "1"
        End If
    End Sub

End Class
