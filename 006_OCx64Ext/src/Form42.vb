''' <summary>
''' Form for slide show
''' </summary>
Public Class Form42

    ''' <summary>
    ''' bildPos is the index of the next image NextImage will show, so the image on screen is
    ''' bildPos - 1. showMouse is 1 while the cursor is visible and 0 after Timer6 has hidden it.
    ''' </summary>
    Dim bildPos = 0, nextEffekt As String, callT4directly = 0, showMouse = 1
    Dim initDone
    Dim gotoEdit
    ''' <summary>
    ''' Last pointer position seen over the canvas, used as the centre of the 4-pixel dead zone in
    ''' the mouse-move handler.
    ''' </summary>
    Dim oldX, oldY

    ''' <summary>
    ''' Copies the settings chosen on Form44 into this form. The track bar is in seconds and Timer1
    ''' wants milliseconds, so a value of 5 gives an interval of 5000.
    ''' </summary>
    Sub loadValues()
        On Error Resume Next

        Timer1.Interval = Form44.TrackBar1.Value * 1000
        effektSel.Text = Form44.ComboBox1.Text

    End Sub
    ''' <summary>
    ''' Auto-advance tick. The timer stops itself here, and NextImage turns it back on only after
    ''' the new image and its slide effect are finished.
    ''' </summary>
    Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next

        Timer1.Enabled = False
        NextImage()

    End Sub
    ''' <summary>
    ''' Shows the image at bildPos, applies the chosen transition, advances bildPos and then
    ''' schedules what comes next.
    ''' </summary>
    Public Sub NextImage()
        On Error Resume Next

        Timer1.Enabled = False

        ' Past the end of the list, either wrap to 0 when the endless setting is 1, or hide the
        ' canvas and show the finished message in Label1.
        If bildPos > Form43.DateiOps.Items.Count - 1 Then
            If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Endlos", 0)) = 1 Then
                bildPos = 0
                NextImage()
            Else
                descrDisplay.Visible = False
                Leinwand.Visible = False
                Label1.Visible = True
                Label1.BringToFront()
            End If
            Exit Sub
        End If

        nextEffekt = effektSel.Text

        ' Both the German and the English label for random are accepted. Fix(Rnd() * 3.99) yields
        ' 0 to 3; for example, Rnd 0.5 gives 1.995, so 1, which is horizontal motion.
        If effektSel.Text = "zufällig" Or effektSel.Text = "random" Then
            Dim randomValue As Double = Fix(Rnd() * 3.99)

            If randomValue = 0 Then nextEffekt = "kein"
            If randomValue = 1 Then nextEffekt = "horizontale Bewegung"
            If randomValue = 2 Then nextEffekt = "vertikale Bewegung"
            If randomValue = 3 Then nextEffekt = "diagonale Bewegung"

        End If

        Dim tempFile = (Form43.DateiOps.Items(CInt(bildPos))).ToString

        Dim SkippedFiles As Integer = 1

        ' Hands the orientation check to OCx64Ext.exe through the registry. The old result is
        ' deleted first so that the polling loop below cannot pick up the value left from the
        ' previous image.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", tempFile)

        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide)

checkOrientationResult:

        ' 99999 is only the default returned while the result key does not exist, so this loop
        ' returns only once the helper process has written its answer.
        If CDbl(GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999)) = 99999 Then
            GoTo checkOrientationResult
        End If

        Dim o As String = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)

        ' The error state is reset here so that the check after loading reflects only reading and
        ' decoding this file.
        Err.Clear()
        ' Decoding from an in-memory copy of the bytes leaves the file on disk unlocked. The
        ' stream stays open because GDI+ may read from it for as long as the image exists.
        Dim fs As New IO.MemoryStream(IO.File.ReadAllBytes(tempFile))

        Dim oldTemp As Image = Form43.TempField.Image
        Form43.TempField.Image = Image.FromStream(fs)
        If oldTemp IsNot Nothing Then oldTemp.Dispose()
        ' The current canvas image is kept so it can be disposed once its replacement is on
        ' screen.
        Dim oldCanvas As Image = Leinwand.Image
        ' A picture that cannot be read leaves the canvas empty instead of showing the previous one.
        If Err.Number <> 0 Then Form43.TempField.Image = Nothing : Leinwand.Image = Nothing

        Dim preRotateImage As Integer = 1
        Dim points() As Point, newimage As Bitmap
        Dim points2() As Point, newimage2 As Bitmap
        Dim points3() As Point, newimage3 As Bitmap

        ' DrawImage with three points maps the source's upper-left, upper-right and lower-left
        ' corners. Sending them to (W,H), (0,H) and (W,0) turns the picture 180 degrees at the
        ' same size.
        If o = 3 Then
            ReDim points(2)
            points(0) = New Point(Form43.TempField.Image.Width, Form43.TempField.Image.Height)
            points(1) = New Point(0, Form43.TempField.Image.Height)
            points(2) = New Point(Form43.TempField.Image.Width, 0)

            newimage = New Bitmap(Form43.TempField.Image.Width, Form43.TempField.Image.Height)
            Using newcanvas As Graphics = Graphics.FromImage(newimage)
                newcanvas.DrawImage(Form43.TempField.Image, points)
            End Using

            descrDisplay.Visible = False
            Refresh()
            Leinwand.Image = newimage
            preRotateImage = 0
        End If
        ' The target bitmap is H wide and W high. Upper-left goes to (H,0) and lower-left to
        ' (0,0), which turns the picture 90 degrees clockwise.
        If o = 6 Then
            ReDim points2(2)
            points2(0) = New Point(Form43.TempField.Image.Height, 0)
            points2(1) = New Point(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
            points2(2) = New Point(0, 0)

            newimage2 = New Bitmap(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
            Using newcanvas2 As Graphics = Graphics.FromImage(newimage2)
                newcanvas2.DrawImage(Form43.TempField.Image, points2)
            End Using

            descrDisplay.Visible = False
            Refresh()
            Leinwand.Image = newimage2
            preRotateImage = 0
        End If
        ' Upper-left goes to (0,W) and upper-right to (0,0), which turns the picture 90 degrees
        ' counter-clockwise into an H by W bitmap.
        If o = 8 Or o = 9 Then
            ReDim points3(2)
            points3(0) = New Point(0, Form43.TempField.Image.Width)
            points3(1) = New Point(0, 0)
            points3(2) = New Point(Form43.TempField.Image.Height, Form43.TempField.Image.Width)

            newimage3 = New Bitmap(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
            Using newcanvas3 As Graphics = Graphics.FromImage(newimage3)
                newcanvas3.DrawImage(Form43.TempField.Image, points3)
            End Using

            descrDisplay.Visible = False
            Refresh()
            Leinwand.Image = newimage3
            preRotateImage = 0
        End If

        ' No rotation applied, so the canvas gets its own clone. That lets TempField's image be
        ' disposed on the next call without affecting what is displayed.
        If preRotateImage = 1 Then
            descrDisplay.Visible = False
            Refresh()
            Leinwand.Image = Form43.TempField.Image.Clone
        End If

        Leinwand.Refresh()
        ' The shared blank image from Form43.Clear and the image now displayed must survive; any
        ' other previous canvas image is released.
        If oldCanvas IsNot Nothing AndAlso oldCanvas IsNot Form43.Clear.Image AndAlso oldCanvas IsNot Leinwand.Image Then oldCanvas.Dispose()

        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Infos", 0)) = 1 Then

            Dim originalFileSize As Integer = 0
            originalFileSize = FileLen(tempFile)

            If Form1.lang.Text = "1" Then
                ' Str puts a leading space before positive numbers. A 4000x3000 picture shows 12
                ' megapixel, and 2621440 bytes shows 2.5 MB.
                infoDisplay.Text = "Photo" & Str(bildPos + 1) & " /" & Str(Form43.DateiOps.Items.Count) & ": " & tempFile & "," & Str(Leinwand.Image.Width) & "x" & Trim(Str(Leinwand.Image.Height)) & " pixel, " & Format((Leinwand.Image.Width * Leinwand.Image.Height) / 1000000, "0.##") & " megapixel, " & Format(originalFileSize / 1048576, "0.##") & " MB"
            Else
                infoDisplay.Text = "Foto" & Str(bildPos + 1) & " /" & Str(Form43.DateiOps.Items.Count) & ": " & tempFile & "," & Str(Leinwand.Image.Width) & "x" & Trim(Str(Leinwand.Image.Height)) & " Pixel, " & Format((Leinwand.Image.Width * Leinwand.Image.Height) / 1000000, "0.##") & " Megapixel, " & Format(originalFileSize / 1048576, "0.##") & " MB"
            End If
            infoDisplay.Visible = True
            Refresh()
        Else
            infoDisplay.Visible = False
        End If

        If CDbl(GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Beschreibungen", 0)) = 1 Then
            descrDisplay.Visible = False
            descrDisplay.Text = ""

            Dim ok, ok2 As String

            Dim txtPath As String = ""

            Dim l As Integer
            ' Scans backwards for the last backslash, so txtPath is the image's folder including
            ' its trailing backslash.
            For l = Len(tempFile) To 1 Step -1
                If Strings.Right(Strings.Left(tempFile, l), 1) = "\" Then
                    txtPath = Strings.Left(tempFile, l)
                    Exit For
                End If
            Next l

            FileOpen(1, txtPath & "Descriptions.oc", OpenMode.Input)

            ' Descriptions.oc holds pairs of lines, a file name followed by its description. A
            ' lone final line is skipped, and when a name appears more than once the last match
            ' wins because the loop does not stop early.
            Do Until EOF(1)
                If LOF(1) = 0 Then
                    Exit Do
                End If
                ok = LineInput(1)
                If EOF(1) Then
                    Exit Do
                End If
                ok2 = LineInput(1)
                ' Dir returns just the file name of the full path, compared here without regard to
                ' case.
                If LCase(Dir(tempFile, vbHidden Or vbReadOnly Or vbDirectory Or vbSystem)) = LCase(ok) Then
                    descrDisplay.Text = ok2
                End If
            Loop

            FileClose(1)

            ' With no matching description the caption stays hidden, since it was already hidden
            ' before the file was read.
            If descrDisplay.Text = "" Then
                GoTo noDescr
            End If

            ' The caption is at most 70% of the screen width (1344 on a 1920-wide screen),
            ' centred, and placed above twice the height of distanceIndicator.
            descrDisplay.MaximumSize = New Size(My.Computer.Screen.Bounds.Width * 0.7, 800)
            descrDisplay.Left = My.Computer.Screen.Bounds.Width / 2 - descrDisplay.Width / 2
            descrDisplay.Top = My.Computer.Screen.Bounds.Height - descrDisplay.Height - (distanceIndicator.Height * 2)
            descrDisplay.Visible = True

        Else

            descrDisplay.Visible = False

        End If
noDescr:

        ' bildPos moves on before the effect plays, so the arrow keys work relative to the image
        ' already on screen.
        bildPos = bildPos + 1
        If nextEffekt = "horizontale Bewegung" Or nextEffekt = "horizontal motion" Then
            Timer2.Enabled = True

            ' The start offset is rounded down to a multiple of 10 so that Timer2's 10-pixel steps
            ' land exactly on 0. Width 1925 gives -1930, which reaches 0 after 193 ticks.
            Leinwand.Left = -(Fix(Leinwand.Width / 10) * 10) - 10
            Leinwand.Top = 0

            ' DoEvents keeps Timer2 ticks and key presses running while NextImage waits here for
            ' the slide to reach its place.
            Do
                My.Application.DoEvents()
                If Timer2.Enabled = False Then
                    Exit Do
                End If
            Loop

        End If

        If nextEffekt = "vertikale Bewegung" Or nextEffekt = "vertical motion" Then
            Timer2.Enabled = True

            Leinwand.Left = 0
            Leinwand.Top = -(Fix(Leinwand.Height / 10) * 10) - 10

            Do
                My.Application.DoEvents()
                If Timer2.Enabled = False Then
                    Exit Do
                End If
            Loop

        End If

        If nextEffekt = "diagonale Bewegung" Or nextEffekt = "diagonal motion" Then
            Timer2.Enabled = True

            If Leinwand.Width > Leinwand.Height Then
                ' Left and Top start at the same offset taken from the larger side, and both move
                ' 10 per tick. That way Left reaches 0 on the same tick as Top, which is the only
                ' coordinate Timer2 checks.
                Leinwand.Left = -(Fix(Leinwand.Width / 10) * 10) - 10
                Leinwand.Top = -(Fix(Leinwand.Width / 10) * 10) - 10
            Else
                Leinwand.Left = -(Fix(Leinwand.Height / 10) * 10) - 10
                Leinwand.Top = -(Fix(Leinwand.Height / 10) * 10) - 10
            End If

            Do
                My.Application.DoEvents()
                If Timer2.Enabled = False Then
                    Exit Do
                End If
            Loop

        End If

        ' Timer3 being on means the show was stopped during the effect. It is restarted with a 1
        ' ms interval so the form closes right away instead of advancing.
        If Timer3.Enabled = True Then
            Timer3.Enabled = False
            Timer3.Interval = 1
            Timer3.Enabled = True
            Exit Sub
        End If

        If callT4directly = 1 Then
            callT4directly = 0
            Timer4.Enabled = True
            Exit Sub
        End If

        ' Auto-advance resumes only when the interval is over 1 ms; otherwise images change only
        ' on key presses.
        If Timer1.Interval > 1 Then
            Timer1.Enabled = True
        End If

    End Sub

    Private Sub Form42_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next

        If e.KeyCode = Keys.Escape Then
            ' Escape

            Timer1.Enabled = False
            Timer2.Enabled = False
            Timer3.Enabled = True
        End If

        ' Because bildPos already points past the shown image, subtracting 2 steps back one. From
        ' the first image, or after the end, it wraps to Count+1 so the result is Count-1. With 5
        ' images, showing the first gives 1, then 6, then 4, the last image. When finished,
        ' bildPos is 5, then 6, then 4.
        If e.KeyCode = Keys.Left Then
            ' Left Arrow

            If bildPos < 2 Then
                bildPos = Form43.DateiOps.Items.Count + 1
            End If

            If Label1.Visible = True Then
                bildPos = bildPos + 1
            End If

            bildPos = bildPos - 2

            If Label1.Visible = True Then
                Label1.Visible = False
                Leinwand.Visible = True
            End If

            Timer2.Enabled = False
            Timer1.Enabled = False

            ' Called directly so the previous image appears at once rather than after the
            ' interval.
            Timer1_Tick(Me, e)
        End If

        ' On the finished message, space or right arrow closes the show. During the show they
        ' request the next image through Timer4, so this key handler returns first.
        If Label1.Visible = True Then

            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Right Then
                ' space bar / right arrow

                Timer1.Enabled = False
                Timer2.Enabled = False
                Timer3.Enabled = True
            End If

        Else

            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Right Then
                ' space bar / right arrow

                Timer2.Enabled = False
                Timer1.Enabled = False

                Timer4.Enabled = True
            End If

        End If

    End Sub

    Private Sub Form42_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        If Form1.lang.Text = "1" Then
            Label1.Text = "Slide show finished."
        End If

        ' Sizes the canvas before the first image is shown.
        Form42_Resize(Me, e)

    End Sub

    Private Sub Form42_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next

        ' The canvas always fills the form, and the slide-in offsets are taken from its size.
        Leinwand.Width = Width
        Leinwand.Height = Height

    End Sub

    ''' <summary>
    ''' Moves the canvas 10 pixels per tick toward 0 and stops Timer2 on arrival, which releases the
    ''' wait loop in NextImage.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next

        If nextEffekt = "horizontale Bewegung" Or nextEffekt = "horizontal motion" Then
            If Leinwand.Left = 0 Then
                Timer2.Enabled = False
                Exit Sub
            End If
            Leinwand.Left = Leinwand.Left + 10
        End If

        If nextEffekt = "vertikale Bewegung" Or nextEffekt = "vertical motion" Then
            If Leinwand.Top = 0 Then
                Timer2.Enabled = False
                Exit Sub
            End If
            Leinwand.Top = Leinwand.Top + 10
        End If

        If nextEffekt = "diagonale Bewegung" Or nextEffekt = "diagonal motion" Then
            If Leinwand.Top = 0 Then
                Timer2.Enabled = False
                Exit Sub
            End If
            If Leinwand.Width > Leinwand.Height Then
                Leinwand.Top = Leinwand.Top + 10
                Leinwand.Left = Leinwand.Left + 10
            Else
                Leinwand.Top = Leinwand.Top + 10
                Leinwand.Left = Leinwand.Left + 10
            End If
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next

        ' Puts the blank image back, makes the cursor visible again if Timer6 had hidden it, and
        ' returns to Form1.
        Timer3.Enabled = False
        Leinwand.Image = Form43.Clear.Image
        If showMouse = 0 Then
            showMouse = 1
            Cursor.Show()
        End If
        Form1.Show()
        Me.Close()

    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next

        ' Only the left button ends the show from the finished message.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        Timer3.Enabled = True

    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseMove
        On Error Resume Next

        ' Movement within 4 pixels is ignored. From oldX 100, moving to 103 keeps the cursor
        ' hidden, while moving to 105 shows it.
        If e.X < oldX - 4 Or e.X > oldX + 4 Or e.Y < oldY - 4 Or e.Y > oldY + 4 Then
            If showMouse = 0 Then
                showMouse = 1
                Cursor.Show()
            End If
        End If

        oldX = e.X
        oldY = e.Y

        ' Restarting Timer6 on every move means the cursor is hidden only after a full interval
        ' with no movement.
        Timer6.Enabled = False
        Timer6.Enabled = True

    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseUp
        On Error Resume Next

        ' A left click on the picture ends the show; any other button is ignored.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        Timer3.Enabled = True

    End Sub

    ''' <summary>
    ''' Runs NextImage once, from the timer, after the key handler that requested it has returned.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next

        Timer4.Enabled = False

        NextImage()

    End Sub

    ''' <summary>
    ''' One-shot timer that triggers a single auto-advance step.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next

        Timer5.Enabled = False

        Timer1_Tick(Me, e)

    End Sub

    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        On Error Resume Next

        Timer6.Enabled = False

        ' The showMouse flag keeps Hide and Show paired, so the cursor is hidden only once per
        ' idle period.
        If showMouse = 1 Then
            Cursor.Hide()
            showMouse = 0
        End If

    End Sub
End Class
