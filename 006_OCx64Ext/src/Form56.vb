' Runs a full-screen slide show over the file list in Form43.DateiOps, optionally with a warm
' color tint. Timer1 starts the show once a helper executable signals through a shared settings
' key that it is ready. Timer2 (automatic), Timer6 (Space/Right) and the Left key all lead to
' NextImage. NextImage loads the file at bildPos, asks the helper for its orientation, rotates the
' image if needed and puts it on the Leinwand picture box through SetLeinwand. Escape or a click
' goes through preQuit, then Timer3, then Ende, which writes a close flag and closes the form;
' Timer5 and MouseMove hide the cursor when the mouse is idle.
Imports System.Drawing.Imaging
Imports System.Drawing.Imaging.PixelFormat


Public Class Form56
    ''' <summary>
    ''' Index into Form43.DateiOps of the next file to show, not the one on screen. It starts empty,
    ''' which compares as zero.
    ''' </summary>
    Dim bildPos
    Dim n
    ''' <summary>
    ''' Last mouse position and the cursor state, 1 shown and 0 hidden. The flag keeps Cursor.Show
    ''' and Cursor.Hide paired, since those calls are counted.
    ''' </summary>
    Dim oldX, oldY, showMouse
    Sub New()

        showMouse = 1

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Launches the helper and pumps messages until it writes Dia_Schau_Fire_Start as 1. The flag
    ''' is then removed so that a later run waits again.
    ''' </summary>
    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        Timer1.Enabled = False

        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /slideshow_fireeffect", AppWinStyle.NormalFocus)
        Do
            Application.DoEvents()
        Loop Until GetSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Start", 0) = 1

        DeleteSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Start")

        Me.BackColor = Color.FromArgb(214, 155, 18)
        Label1.BackColor = Color.FromArgb(214, 155, 18)
        Me.Opacity = 0.7
        Me.Activate()

        ' 214 155 18 Orange => Gewählte Farbe.

        Timer4.Enabled = True
        ' Timer4 only switches itself off on its first tick, so this loop is a pause of one Timer4
        ' interval that keeps the form responsive.
        Do
            Application.DoEvents()
        Loop Until Timer4.Enabled = False

        If Form1.lang.Text = "1" Then Label1.Text = "Slide show finished."

        Timer2.Enabled = True

        Timer5.Enabled = True

        ' Called directly so the first image appears now rather than after a full Timer2 interval.
        Timer2_Tick(Me, e)

    End Sub
    Sub loadValues()
        On Error Resume Next
        ' The TrackBar value is in seconds, so 5 gives a 5000 ms interval.
        Timer2.Interval = Form44.TrackBar1.Value * 1000
    End Sub
    Sub NextImage()
        On Error Resume Next
        Dim effect As Integer

        Timer2.Enabled = False
        ' A bildPos past the last index means the list is done. With the endless setting it wraps
        ' to 0 and shows the first file; otherwise the closing label replaces the canvas and
        ' bildPos stays at the count.
        If bildPos > Form43.DateiOps.Items.Count - 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Endlos", 0) = 1 Then

                bildPos = 0
                NextImage()

                Exit Sub
            End If

            Leinwand.Visible = False
            Label1.Visible = True
            Label1.BringToFront()
            Exit Sub
        End If

        Dim bfile As String
        Dim image_rot As String
        Dim i As Integer

        bfile = Form43.DateiOps.Items.Item(bildPos).ToString

        effect = 1

        Dim fs As System.IO.FileStream


        ' The old result is deleted first so the wait below cannot read a stale value; then the
        ' path is handed to the helper.
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
        SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", bfile)
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide)
        ' Busy-waits without DoEvents until the helper writes a result. 99999 is only the default
        ' returned while the key is absent.
        Do
        Loop Until GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) <> 99999
        image_rot = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)

        Dim source As Bitmap
        Dim oldTemp As Image = Form43.TempField.Image
        Err.Clear()
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "fire" Or GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "Feuer" Then
            ' Copying into a new Bitmap inside Using lets the file close while the copy stays
            ' drawable for the tint below.
            Using img As Image = Image.FromFile(bfile)
                source = New Bitmap(img)
            End Using
        Else
            fs = New System.IO.FileStream(bfile, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Using img As Image = System.Drawing.Image.FromStream(fs)
                Form43.TempField.Image = New Bitmap(img)
            End Using
            fs.Close()

        End If
        ' A load failure clears the canvas and skips to the next file, and the automatic timer
        ' keeps running.
        If Err.Number <> 0 Then
            SetLeinwand(Nothing)
            bildPos = bildPos + 1
            If Timer2.Interval > 1 Then Timer2.Enabled = True
            Exit Sub
        End If

        ' effect
        If GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "fire" Or GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein") = "Feuer" Then
            ' Each input channel adds 0.8 to red, 0.5 to green and 0.2 to blue, so every pixel
            ' becomes a warm tone scaled by r+g+b. For example, gray (100,100,100) sums to 300 and
            ' gives (240,150,60), and brighter pixels clip at 255.
            Dim cm As ColorMatrix = New ColorMatrix(New Single()() {New Single() {0.8, 0.5, 0.2, 0, 0}, New Single() {0.8, 0.5, 0.2, 0, 0}, New Single() {0.8, 0.5, 0.2, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})
            Dim ia As ImageAttributes = New ImageAttributes()
            ia.SetColorMatrix(cm)
            Using g = Graphics.FromImage(source)
                g.DrawImage(source, New Rectangle(0, 0, source.Width, source.Height), 0, 0, source.Width, source.Height, GraphicsUnit.Pixel, ia)

            End Using

            Form43.TempField.Image = source

        End If
        ' The previous working image is freed only when it is no longer the one in TempField.
        If oldTemp IsNot Nothing AndAlso oldTemp IsNot Form43.TempField.Image Then oldTemp.Dispose()

        ' i stays 1 when no rotation branch ran, so the unrotated image is shown.
        i = 1
        If image_rot = 3 Then
            ' The three points are where the source's top-left, top-right and bottom-left corners
            ' land. Here they go to the opposite corners, which turns the image 180 degrees at the
            ' same size.
            Dim rotat As Point() = New Point(2) {}
            rotat(0) = New Point(Form43.TempField.Image.Width, Form43.TempField.Image.Height)
            rotat(1) = New Point(0, Form43.TempField.Image.Height)
            rotat(2) = New Point(Form43.TempField.Image.Width, 0)
            Dim bmp2 As New Bitmap(Form43.TempField.Image.Width, Form43.TempField.Image.Height)
            Using g As Graphics = Graphics.FromImage(bmp2)
                g.DrawImage(Form43.TempField.Image, rotat)
            End Using
            SetLeinwand(bmp2)
            i = 0
        End If

        If image_rot = 6 Then
            Dim rotat As Point() = New Point(2) {}
            ' The top edge is drawn down the right side, a quarter turn clockwise, so the target
            ' swaps width and height. A 400x300 image gives 300x400.
            rotat(0) = New Point(Form43.TempField.Image.Height, 0)
            rotat(1) = New Point(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
            rotat(2) = New Point(0, 0)
            Dim bmp2 As New Bitmap(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
            Using g As Graphics = Graphics.FromImage(bmp2)
                g.DrawImage(Form43.TempField.Image, rotat)
            End Using
            SetLeinwand(bmp2)
            i = 0
        End If

        If image_rot = 8 Or image_rot = 9 Then
            Dim rotat As Point() = New Point(2) {}
            ' The top edge is drawn up the left side, a quarter turn counterclockwise, again into
            ' a height-by-width bitmap.
            rotat(0) = New Point(0, Form43.TempField.Image.Width)
            rotat(1) = New Point(0, 0)
            rotat(2) = New Point(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
            Dim bmp2 As New Bitmap(Form43.TempField.Image.Height, Form43.TempField.Image.Width)
            Using g As Graphics = Graphics.FromImage(bmp2)
                g.DrawImage(Form43.TempField.Image, rotat)
            End Using
            SetLeinwand(bmp2)
            i = 0
        End If

        ' A clone is shown so that SetLeinwand can later dispose the canvas image without freeing
        ' TempField's image.
        If i = 1 Then SetLeinwand(CType(Form43.TempField.Image.Clone, Image))


        bildPos = bildPos + 1
        ' The timer restarts only when its interval exceeds 1 ms; otherwise advancing is left to
        ' the keys.
        If Timer2.Interval > 1 Then Timer2.Enabled = True
    End Sub


    Private Sub Timer2_Tick(sender As System.Object, e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False

        NextImage()

    End Sub

    Private Sub Leinwand_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Leinwand.Click

    End Sub
    Sub Ende()


        On Error Resume Next
        Timer1.Enabled = False
        Timer2.Enabled = False
        ' Writes a close flag under the same Temporary key that holds the helper's start flag.
        SaveSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Close", 1)
        Timer5.Enabled = False
        If showMouse = 0 Then
            showMouse = 1
            Cursor.Show()
        End If
        Me.Close()
    End Sub

    Private Sub Form56_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Escape Then
            preQuit()
        End If
        If e.KeyCode = Keys.Left Then

            ' bildPos already points past the shown image, so stepping back two gives the previous
            ' one: showing index 3 means bildPos 4, which becomes 2. From the first image (bildPos
            ' 1) it wraps to Count+1 and then Count-1, the last file. After the end label bildPos
            ' equals Count, so the extra +1 also lands on Count-1.
            If bildPos < 2 Then bildPos = Form43.DateiOps.Items.Count + 1
            If Label1.Visible = True Then
                bildPos = bildPos + 1
            End If

            bildPos = bildPos - 2

            If Label1.Visible = True Then

                Label1.Visible = False
                Leinwand.Visible = True
            End If
            Timer2.Enabled = False

            Timer2_Tick(Me, e)
        End If


        If Label1.Visible = True Then
            ' On the end label, Space or Right closes the show through Timer3. Otherwise Timer6
            ' shows the next image on its own tick, outside the key handler.
            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Right Then
                Timer2.Enabled = False

                Timer3.Enabled = True

            End If
        Else
            If e.KeyCode = Keys.Space Or e.KeyCode = Keys.Right Then
                Timer6.Enabled = True

            End If
        End If

    End Sub

    Private Sub Leinwand_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseDown
        On Error Resume Next

        preQuit()

    End Sub
    Sub preQuit()


        On Error Resume Next

        Timer2.Enabled = False
        Me.BackColor = Color.Black
        ' The canvas is blanked and the form made opaque black before Timer3 calls Ende. Disabling
        ' and then enabling Timer3 restarts its countdown.
        Leinwand.Image = Nothing
        Me.Opacity = 1
        Timer3.Enabled = False
        Timer3.Enabled = True


    End Sub
    Private Sub Timer3_Tick(sender As System.Object, e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        Ende()
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        Timer4.Enabled = False

    End Sub

    Private Sub Leinwand_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Leinwand.MouseMove

        On Error Resume Next

        ' Only a move of more than 4 pixels on either axis brings the cursor back: from (100,100),
        ' a move to (103,102) does not, but (105,100) does. Every move restarts Timer5, which
        ' hides the cursor after an idle interval.
        If e.X < oldX - 4 Or e.X > oldX + 4 Or e.Y < oldY - 4 Or e.Y > oldY + 4 Then
            If showMouse = 0 Then
                showMouse = 1

                Cursor.Show()
            End If
        End If


        oldX = e.X
        oldY = e.Y

        Timer5.Enabled = False
        Timer5.Enabled = True


    End Sub
    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick
        On Error Resume Next
        Timer5.Enabled = False

        If showMouse = 1 Then
            Cursor.Hide()
            showMouse = 0
        End If

    End Sub


    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        On Error Resume Next
        Timer6.Enabled = False

        NextImage()

    End Sub

    Private Sub SetLeinwand(ByVal img As Image)
        ' The new image goes in before the old one is disposed, so the box never holds a freed
        ' image. After the call the canvas owns img.
        Dim old As Image = Leinwand.Image
        Leinwand.Image = img
        If old IsNot Nothing Then old.Dispose()
    End Sub


End Class
