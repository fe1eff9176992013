''' <summary>
''' A battery gauge window that redraws a colored level bar and a status label on each timer tick,
''' and can be dragged with the left mouse button. The tick reads the power status, builds a new
''' bitmap with the fill drawn under the frame image `Batt.Image`, and swaps it into `Leinwand`.
''' `initForm` applies colors, language and the saved position, and marks the gauge as shown. The
''' form, the canvas and the label share one drag scheme: mouse down stores the grab point in
''' `oldX`/`oldY`, move shifts the window, and mouse up saves the position. The close button clears
''' the shown flag and the menu check.
''' </summary>
Public Class Form33
    ''' <summary>
    ''' The fields are untyped. `lastProz` holds the last percent-and-line-status key so unchanged
    ''' ticks skip drawing. `oldX`/`oldY` hold the grab point for every drag handler.
    ''' </summary>
    Private oldX, oldY, lastFontSize, lastProz

    Public Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) Then
        Else
            ' A `Font_Size` setting of 9 or more gives the label 13 pt, and anything lower gives
            ' 12 pt. This runs before the early exit below, so it applies even on ticks that
            ' redraw nothing.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
                Label1.Font = New Font(Label1.Font.Name, 13)
            Else
                Label1.Font = New Font(Label1.Font.Name, 12)
            End If
        End If
        ' The key joins the percent with the line status, for example "57Offline". A tick with the
        ' same key as before returns here without building a bitmap.
        If lastProz = 100.0F * SystemInformation.PowerStatus.BatteryLifePercent & SystemInformation.PowerStatus.PowerLineStatus.ToString Then Exit Sub
        lastProz = 100.0F * SystemInformation.PowerStatus.BatteryLifePercent & SystemInformation.PowerStatus.PowerLineStatus.ToString
        Dim bmp As New Bitmap(Batt.Image.Width, Batt.Image.Height)  'I need a new bitmap
        Dim flag As Integer = 0
        ' The bar height is 403 pixels times the charge fraction, truncated. For example, 0.57
        ' gives 229.71, which becomes 229.
        Dim l As Single = Fix(403 * SystemInformation.PowerStatus.BatteryLifePercent)
        Dim s As String
        ' On AC power the bar is drawn full and no percentage is shown. An unknown line status
        ' empties the bar.
        If SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Online Then
            l = 403
            If Form2.lang.Text = "1" Then
                s = "Plugged in"
            Else
                s = "Netzbetrieb"
            End If
        Else
            If SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Unknown Then
                l = 0
                If Form2.lang.Text = "1" Then
                    s = "unknown"
                Else
                    s = "unbekannt"
                End If
            Else
                ' `BatteryLifeRemaining` is in seconds and is -1 when unknown. For example, 5400 s
                ' gives 90, so the text reads "57 % / 90 min". Both -1 and anything under a minute
                ' truncate to 0, which is shown as a dash.
                Dim z As Double = Fix(SystemInformation.PowerStatus.BatteryLifeRemaining / 60)
                Dim t As String = z.ToString
                If t = "0" Then t = "–"
                s = 100.0F * SystemInformation.PowerStatus.BatteryLifePercent & " % / " & t
                If Form2.lang.Text = "1" Then
                    s = s & " min"
                Else
                    s = s & " Min"
                End If
            End If
        End If
        ' The checks run in order so a later one wins: below 31% is yellow, below 16% overwrites
        ' it with red, and AC power resets to green whatever the charge.
        If SystemInformation.PowerStatus.BatteryLifePercent < 0.31 Then flag = 1
        If SystemInformation.PowerStatus.BatteryLifePercent < 0.16 Then flag = 2
        If SystemInformation.PowerStatus.PowerLineStatus = PowerLineStatus.Online Then flag = 0
        Using g As Graphics = Graphics.FromImage(bmp)
            Dim fillColor As Color = Color.FromArgb(0, 255, 0)
            If flag = 2 Then fillColor = Color.FromArgb(255, 0, 0)
            If flag = 1 Then fillColor = Color.FromArgb(255, 232, 0)
            Using br As New SolidBrush(fillColor)
                ' The bar grows upward from a fixed bottom at y=440. With l=229 it covers y 211 to
                ' 440, at x 6 and 270 wide.
                g.FillRectangle(br, 6, 440 - l, 270, l)
            End Using
            ' The frame is drawn after the fill so the image sits on top of the bar.
            g.DrawImage(Batt.Image, 0, 0, bmp.Width, bmp.Height)  'copy my image over my bitmap
        End Using
        ' The old image is disposed only after the new one is assigned, so the control never holds
        ' a disposed bitmap.
        Dim oldBmp As Image = Leinwand.BackgroundImage
        Leinwand.BackgroundImage = bmp
        If oldBmp IsNot Nothing Then oldBmp.Dispose()
        ' The label is written only when its text changes.
        If Label1.Text = s Then Exit Sub
        Label1.Text = s
    End Sub

    Public Sub initForm()
        On Error Resume Next
        Me.BackColor = Form2.backCol3.BackColor
        closeButton.BackColor = Form2.backCol3.BackColor
        Leinwand.BackColor = Form2.backCol3.BackColor
        closeButton.BackgroundImage = Form1.PictureBox2.Image
        Dim ToolTip1 As New ToolTip()
        If Form2.lang.Text = "1" Then
            ToolTip1.SetToolTip(closeButton, "Close")
        Else
            ToolTip1.SetToolTip(closeButton, "Schließen")
        End If
        ' The dark designs keep the label's existing color, and every other design switches it to
        ' black.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then    'Dark Modes
        Else
            Label1.ForeColor = Color.Black
        End If
        ' The width gives the canvas equal margins on both sides.
        Me.Width = Leinwand.Left * 2 + Leinwand.Width
        ' With no saved position, the default places the gauge near the lower-right of `Form1`,
        ' offset inward by 1.2 times the width and 1.5 times the height.
        Me.Left = GetSetting("Operation Center x64 Platform", "Settings", "Batt_Left", (Form1.Left + Form1.Width) - Fix(Me.Width * 1.2))
        Me.Top = GetSetting("Operation Center x64 Platform", "Settings", "Batt_Top", (Form1.Top + Form1.Height) - Fix(Me.Height * 1.5))
        ' `Show_Batt` records that the gauge is open. `closeButton_MouseDown` deletes it.
        SaveSetting("Operation Center x64 Platform", "Settings", "Show_Batt", 1)
    End Sub

    Private Sub Form33_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Form1.Activate()
            ' The grab point is stored in the coordinates of the control that got the press. The
            ' matching move handler reads the same control, so the offset stays consistent.
            oldX = e.X
            oldY = e.Y
        End If
    End Sub

    Private Sub Form33_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            ' The window moves by the cursor's distance from the grab point. Because the window
            ' follows the cursor, the point under the cursor returns to the grab point.
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub

    Private Sub Leinwand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Leinwand.Click
    End Sub

    Private Sub Leinwand_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Form1.Activate()
            oldX = e.X
            oldY = e.Y
        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Form1.Activate()
            oldX = e.X
            oldY = e.Y
        End If
    End Sub

    Private Sub Label1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub

    Private Sub Leinwand_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseMove
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
            Me.Left = Me.Left + (e.X - oldX)
            Me.Top = Me.Top + (e.Y - oldY)
        End If
    End Sub

    Private Sub closeButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles closeButton.MouseDown
        On Error Resume Next
        ' Only the left button closes the gauge.
        If e.Button = MouseButtons.Left Then
        Else : Exit Sub
        End If
        Form1.Activate()
        Form1.BatteriestandToolStripMenuItem.Checked = False
        DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Batt")
        Me.Close()
    End Sub

    Private Sub Form33_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else : Exit Sub
        End If
        ' The position is saved on left release, and `initForm` restores it the next time.
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Left", Me.Left)
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Top", Me.Top)
    End Sub

    Private Sub Leinwand_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else : Exit Sub
        End If
        ' This is the same position save as the form's own mouse-up, for releases over the canvas.
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Left", Me.Left)
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Top", Me.Top)
    End Sub

    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseUp
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else : Exit Sub
        End If
        ' This is the same position save, for releases over the label.
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Left", Me.Left)
        SaveSetting("Operation Center x64 Platform", "Settings", "Batt_Top", Me.Top)
    End Sub

    Private Sub closeButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeButton.Click
    End Sub

    Private Sub Form33_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

End Class
