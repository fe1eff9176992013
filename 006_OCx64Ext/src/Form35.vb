''' <summary>
''' A clone-stamp correction window. A Shift+click records a source point. Each later left click,
''' and each mouse move while the left button is held, blends a square patch around that source onto
''' the same offsets around the cursor in PictureBox1's bitmap. The blend weights come from a
''' colour-coded mask bitmap picked by the TrackBar size. Before each new stroke the current image
''' is copied into PictureBox2, which Undo restores. Button6 hands the result to Form29, and closing
''' with unapplied stamps asks for confirmation.
''' </summary>
Public Class Form35

    ''' <summary>
    ''' Source point in picture coordinates, set by a Shift+click and reused for every later stamp.
    ''' </summary>
    Dim baseX
    Dim baseY
    ''' <summary>
    ''' Becomes 1 after any stamp and is checked by FormClosing to decide whether to ask before
    ''' discarding.
    ''' </summary>
    Dim changes = 0
    ''' <summary>
    ''' Is 1 while the left button is dragged, so only the first stamp of a stroke takes an undo
    ''' snapshot; MouseUp sets it back to 0.
    ''' </summary>
    Dim isMoving = 0
    ''' <summary>
    ''' Stays 0 until a source point exists; MouseDown refuses to stamp until then.
    ''' </summary>
    Dim sampleTaken = 0
    ''' <summary>
    ''' Tracked through KeyDown/KeyUp, which every focusable control forwards here, so Shift works
    ''' whichever control has focus.
    ''' </summary>
    Dim shiftPressed = 0
    ''' <summary>
    ''' Counts stamps since initForm; decides when old images may be disposed and when Undo disables
    ''' Button6.
    ''' </summary>
    Dim steps

    ''' <summary>
    ''' The prompt text follows Form1.lang, where "1" selects English; answering No cancels the
    ''' close and keeps the edits.
    ''' </summary>
    Private Sub Form35_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        On Error Resume Next
        If changes = 1 Then
            Dim result
            If Form1.lang.Text = "1" Then
                result = MsgBox("Do you really want to discard the changes?", vbQuestion + vbYesNo + vbSystemModal, "Correction Stamp")
            Else
                result = MsgBox("Möchten Sie die Änderungen wirklich verwerfen?", vbQuestion + vbYesNo + vbSystemModal, "Korrekturstempel")
            End If
            If result = vbNo Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Cleared once closing goes ahead, so a later close of this instance does not ask again.
        changes = 0

    End Sub

    Private Sub Form35_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then shiftPressed = 1
        ' Escape goes through FormClosing, so unapplied changes still trigger the discard prompt.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Form35_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.ShiftKey Then shiftPressed = 0
    End Sub

    Private Sub Form35_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Restores the last stamp size from the saved settings, defaulting to 30; the stamping
        ' code only handles 20, 30 and 40.
        Me.TrackBar1.Value = GetSetting("Operation Center x64 Platform", "Settings", "Stamp_Size", 30)
        Me.Icon = Form1.Icon
    End Sub

    ''' <summary>
    ''' Shows each scrollbar only when the picture overflows in that direction. If either bar is
    ''' hidden, the corner Panel4 is hidden and the bars are stretched to screen bounds; otherwise
    ''' the bars leave a square corner for Panel4. The view then returns to the top-left.
    ''' </summary>
    Sub Resizing()
        On Error Resume Next
        Dim scrollbarcount As Integer = 0
        If PictureBox1.Height - Me.Height + HScrollBar1.Height * 2 < 0 Then
            VScrollBar1.Visible = False
            scrollbarcount += 1
        Else
            VScrollBar1.Maximum = PictureBox1.Height - Me.Panel1.Height + HScrollBar1.Height * 2
            VScrollBar1.Visible = True
        End If
        If PictureBox1.Width - Me.Width + Me.Panel1.Width + VScrollBar1.Width * 2 < 0 Then
            HScrollBar1.Visible = False
            scrollbarcount += 1
        Else
            HScrollBar1.Maximum = PictureBox1.Width - Me.Panel5.Width + VScrollBar1.Width * 2
            HScrollBar1.Visible = True
        End If
        If scrollbarcount > 0 Then
            Panel4.Visible = False
            VScrollBar1.Height = Panel1.Height
            HScrollBar1.Left = 0
            HScrollBar1.Width = My.Computer.Screen.Bounds.Width - Panel1.Width
            HScrollBar1.Top = My.Computer.Screen.Bounds.Height - HScrollBar1.Height
        Else
            Panel4.Visible = True
            VScrollBar1.Height = Panel1.Height - HScrollBar1.Height
            HScrollBar1.Left = VScrollBar1.Width
            HScrollBar1.Width = Panel5.Width - VScrollBar1.Width
            HScrollBar1.Top = Panel1.Height - HScrollBar1.Height
            Panel4.Left = 0
            Panel4.Width = VScrollBar1.Width
            Panel4.Height = HScrollBar1.Height
            Panel4.Top = HScrollBar1.Top
        End If
        VScrollBar1.Value = 0
        HScrollBar1.Value = 0
        PictureBox1.Top = 0
        ' A picture narrower than the space is right-aligned in Panel5: with Panel5 800 wide and a
        ' picture 500 wide, Left becomes 300.
        If PictureBox1.Width - Me.Width + Me.Panel1.Width + VScrollBar1.Width * 2 < 0 Then
            PictureBox1.Left = Panel5.Width - PictureBox1.Width
        Else
            If PictureBox1.Height - Me.Height + HScrollBar1.Height * 2 < 0 Then
                PictureBox1.Left = 0
            Else
                PictureBox1.Left = VScrollBar1.Width
            End If
        End If
        ' Restarting Timer1 makes MouseDown ignore clicks until the timer's next tick.
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub

    Private Sub HScrollBar1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles HScrollBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub HScrollBar1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles HScrollBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub HScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles HScrollBar1.Scroll
        On Error Resume Next
        ' Adds the vertical bar's width when the corner panel is shown, matching the left edge
        ' Resizing gives the picture in that layout.
        If Panel4.Visible = True Then
            PictureBox1.Left = VScrollBar1.Width - HScrollBar1.Value
        Else
            PictureBox1.Left = 0 - HScrollBar1.Value
        End If
    End Sub

    Private Sub VScrollBar1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles VScrollBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub VScrollBar1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles VScrollBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub VScrollBar1_Scroll(sender As System.Object, e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        PictureBox1.Top = 0 - VScrollBar1.Value
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        On Error Resume Next

        If Timer1.Enabled = True Then Exit Sub
        ' A Shift+click only records the source point and beeps; nothing is painted.
        If shiftPressed = 1 Then
            baseX = e.X
            baseY = e.Y
            sampleTaken = 1
            Beep()
            Exit Sub
        End If

        ' Without a source point, the instruction text in Label4 is shown instead of stamping.
        If sampleTaken = 0 Then
            If Form1.lang.Text = "1" Then
                MsgBox(Label4.Text, vbInformation, "Correction Stamp")
            Else
                MsgBox(Label4.Text, vbInformation, "Korrekturstempel")
            End If
            Exit Sub
        Else
            ' The snapshot is taken only at the start of a stroke, so Undo reverts a whole drag;
            ' the previous snapshot is disposed once replaced.
            If isMoving = 0 Then
                Dim oldSnapshot As Image = PictureBox2.Image
                PictureBox2.Image = PictureBox1.Image.Clone
                If oldSnapshot IsNot Nothing Then oldSnapshot.Dispose()
            End If
            Dim bmp1 As Bitmap = New Bitmap(Matrix_20x20.Image)
            Dim bmp2 As Bitmap = New Bitmap(Matrix_30x30.Image)
            Dim bmp3 As Bitmap = New Bitmap(Matrix_40x40.Image)
            Dim bmp4 As Bitmap = New Bitmap(PictureBox1.Image)
            Dim colA, colB As Color
            Dim newColor, newcolor1, newcolor2
            Dim shiftX As Integer
            Dim shiftY As Integer
            ' The offset is half the stamp size (20→10, 30→15, 40→20). The loops therefore cover
            ' 21, 31 or 41 pixels per side, and read the mask at (shiftX+offset, shiftY+offset).
            Dim matrix_offset As Integer = 10
            If TrackBar1.Value = 30 Then matrix_offset = 15
            If TrackBar1.Value = 40 Then matrix_offset = 20
            For shiftY = (0 - matrix_offset) To matrix_offset
                For shiftX = (0 - matrix_offset) To matrix_offset
                    Dim testcolor As Color
                    If TrackBar1.Value = 20 Then testcolor = bmp1.GetPixel(shiftX + matrix_offset, shiftY + matrix_offset)
                    If TrackBar1.Value = 30 Then testcolor = bmp2.GetPixel(shiftX + matrix_offset, shiftY + matrix_offset)
                    If TrackBar1.Value = 40 Then testcolor = bmp3.GetPixel(shiftX + matrix_offset, shiftY + matrix_offset)
                    ' Each listed mask colour maps to the source weight; any other colour leaves
                    ' brightness 0, so that target pixel keeps its value, while white copies the
                    ' source fully.
                    Dim Red = testcolor.R, Green = testcolor.G, Blue = testcolor.B
                    Dim brightness = 0, brightness_m
                    If Red = 255 And Green = 0 And Blue = 0 Then brightness = 0.1
                    If Red = 0 And Green = 0 And Blue = 0 Then brightness = 0.2
                    If Red = 0 And Green = 255 And Blue = 0 Then brightness = 0.3
                    If Red = 0 And Green = 0 And Blue = 255 Then brightness = 0.4
                    If Red = 255 And Green = 255 And Blue = 0 Then brightness = 0.5
                    If Red = 255 And Green = 0 And Blue = 255 Then brightness = 0.6
                    If Red = 0 And Green = 255 And Blue = 255 Then brightness = 0.7
                    If Red = 0 And Green = 128 And Blue = 128 Then brightness = 0.8
                    If Red = 128 And Green = 0 And Blue = 128 Then brightness = 0.9
                    If Red = 255 And Green = 255 And Blue = 255 Then brightness = 1
                    brightness_m = (1 - brightness)
                    ' Offsets whose target or source pixel falls outside the bitmap are skipped,
                    ' so stamps near an edge are clipped rather than wrapped.
                    If e.X + shiftX < 0 Or e.Y + shiftY < 0 Or e.X + shiftX >= bmp4.Width Or e.Y + shiftY >= bmp4.Height Then Continue For
                    If baseX + shiftX < 0 Or baseY + shiftY < 0 Or baseX + shiftX >= bmp4.Width Or baseY + shiftY >= bmp4.Height Then Continue For
                    colB = bmp4.GetPixel(e.X + shiftX, e.Y + shiftY)
                    colA = bmp4.GetPixel(baseX + shiftX, baseY + shiftY)
                    ' Linear mix per channel: with weight 0.3, target red 200 and source red 100,
                    ' the result is 200*0.7 + 100*0.3 = 170.
                    newColor = (colB.R * brightness_m) + (colA.R * brightness)
                    newcolor1 = (colB.G * brightness_m) + (colA.G * brightness)
                    newcolor2 = (colB.B * brightness_m) + (colA.B * brightness)
                    bmp4.SetPixel(e.X + shiftX, e.Y + shiftY, Color.FromArgb(newColor, newcolor1, newcolor2))
                Next
            Next
            ' bmp4 is not disposed here because it becomes the displayed image below.
            bmp1.Dispose()
            bmp2.Dispose()
            bmp3.Dispose()
            changes = 1
            steps = steps + 1
            Button6.Enabled = True
            Me.AcceptButton = Button6
            Dim oldImage As Image = PictureBox1.Image
            PictureBox1.Image = bmp4
            ' The image shown before the first stamp may be shared with the caller, so only
            ' images produced here are released.
            If steps > 1 And oldImage IsNot Nothing Then oldImage.Dispose()
            ' Repainting and pumping events makes each stamp of a drag appear at once.
            Me.Refresh()
            My.Application.DoEvents()
        End If
    End Sub

    Private Sub PictureBox1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        On Error Resume Next
        ' Each move with the left button down stamps again at the new position, with isMoving set
        ' so no new undo snapshot is taken.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isMoving = 1
            PictureBox1_MouseDown(Me, e)
        End If
    End Sub

    Private Sub Button2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs)
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        ' Clones are handed over so Form29 holds its own images, independent of the ones this form
        ' may dispose.
        Form29.PictureBox2.Image = PictureBox1.Image.Clone
        Form29.PictureBox1.Image = PictureBox1.Image.Clone
        ' Cleared before Close so FormClosing does not ask about discarding the changes just
        ' applied.
        changes = 0
        Form29.setChanges()
        Form29.updateInfo()
        Me.Hide()
        Form29.Hide()
        Form29.Hide()
        Form29.Show()
        Me.Close()
    End Sub

    Private Sub Button6_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Button6.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button6_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Button6.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub TrackBar1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TrackBar1.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub TrackBar1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TrackBar1.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        On Error Resume Next
        ' Saved on every scroll so the next Load restores the same size.
        SaveSetting("Operation Center x64 Platform", "Settings", "Stamp_Size", TrackBar1.Value)
    End Sub

    Private Sub UndoToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UndoToolStripMenuItem.Click
        On Error Resume Next
        ' Only one undo level exists: repeating it restores the same pre-stroke snapshot again.
        PictureBox1.Image = PictureBox2.Image.Clone
        ' Because steps counts every stamp of a drag, Button6 is disabled only when exactly one
        ' stamp has been made.
        If steps = 1 Then
            steps = 0
            Button6.Enabled = False
            Me.AcceptButton = Nothing
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        On Error Resume Next
        isMoving = 0
    End Sub

    ''' <summary>
    ''' Resets the counters and the source flag for a new session; labels are switched to English
    ''' only when Form1.lang is "1", otherwise the designer texts remain.
    ''' </summary>
    Sub initForm()
        changes = 0
        sampleTaken = 0
        steps = 0
        Button6.Enabled = False
        Me.AcceptButton = Nothing
        If Form1.lang.Text = "1" Then
            Label1.Text = "small"
            Label2.Text = "large"
            Label3.Text = "Size of the correction stamp:"
            Label4.Text = "Hold down the Shift key and click with the mouse on the area you want to copy. Release the Shift key and paste the copy anywhere you want by clicking with the mouse."
            Label5.Text = "Press Ctrl+Z to undo the last step."
            Button6.Text = "Correction done"
            Button3.Text = "Cancel correction"
        End If
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyDown
        On Error Resume Next
        Form35_KeyDown(Me, e)
    End Sub

    Private Sub Button3_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyUp
        On Error Resume Next
        Form35_KeyUp(Me, e)
    End Sub

    Private Sub Form35_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize
        Call Resizing()
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabling the timer ends the click lockout started by Resizing.
        Timer1.Enabled = False
    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        Dim DirString As String
        DirString = My.Application.Info.DirectoryPath
        ' Starts the help program from the application folder with argument 21, quoting the path
        ' in case it contains spaces.
        Shell("""" & DirString & "\ochelp.exe"" 21", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click

    End Sub
End Class
