''' <summary>
''' Shows an about and license screen that fades in and out over a background picture. initForm
''' fills the labels in English or German, depending on Form2.lang, and builds the licensee line
''' from the program's drive and a registry value. It then calls resizing, which lays out the icon
''' and labels and starts Timer1 whenever the size differs from the one drawn last. Timer1 redraws
''' the background and, on its first tick, starts Timer2, which fades this form in while Form55
''' fades in twice as fast. A key, a click or the link label stops Timer2 and starts Timer3, which
''' fades both back down from the shared level t and closes the form.
''' </summary>
Public Class Form9
    Dim animationBaseCopy As Bitmap
    ''' <summary>
    ''' Backing bitmap for the form's background, sized like Form55 and rebuilt on each Timer1 tick.
    ''' </summary>
    Dim bitmap0 As Bitmap
    ''' <summary>
    ''' Set to 1 only by Label2; Timer3 reads it to decide whether to open help after the fade-out.
    ''' </summary>
    Dim linkClicked
    ''' <summary>
    ''' 0 until the first Timer1 tick after initForm; only at 0 does Timer1 hide the form and start
    ''' the fade-in.
    ''' </summary>
    Dim resInitDone
    ''' <summary>
    ''' Holds "WxH" of the size last drawn, for example "800x600", so that resizing can skip a
    ''' redraw at an unchanged size.
    ''' </summary>
    Dim resWatcher As String
    ''' <summary>
    ''' t is the fade level in percent that Timer2 raises and Timer3 lowers; t2 is Form55's opacity.
    ''' </summary>
    Dim t = 0, t2 = 0


    Private Sub Form9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Only Enter, Escape and Space start the fade-out; any other key is ignored.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Escape Or e.KeyCode = Keys.Space Then
        Else
            Exit Sub
        End If
        ' A fade-out already running is left alone, so repeated presses don't restart it.
        If Me.Timer3.Enabled = True Then
            Exit Sub
        End If
        ' Stopping the fade-in keeps t where it is, so Timer3 counts down from the level reached.
        Me.Timer2.Enabled = False
        Me.Timer3.Enabled = True
    End Sub

    Public Sub initForm()
        On Error Resume Next
        resInitDone = 0
        ' Forgetting the size drawn last makes resizing start Timer1, so each showing fades in.
        resWatcher = ""
        ' The value "1" selects English; any other value keeps the German text set further down.
        If Form2.lang.Text = "1" Then
            Me.Text = "About Operation Center"
        End If


        '#############################
        'USB stick checking
        Dim USBinstall As Integer
        USBinstall = 0


        Dim serialOCProvisoric1 As String
        serialOCProvisoric1 = ""

        Dim root As Integer


        ' list of drives
        Dim sys As Object
        Dim drivers() As System.IO.DriveInfo
        drivers = System.IO.DriveInfo.GetDrives
        root = 0
        Dim drive As System.IO.DriveInfo
        For Each drive In drivers
            ' Only the drive whose first two characters, letter and colon, match the program
            ' directory is examined.
            If LCase(Microsoft.VisualBasic.Left(drive.Name, 2)) = LCase(Microsoft.VisualBasic.Left(My.Application.Info.DirectoryPath, 2)) Then
                If drive.DriveType = System.IO.DriveType.Fixed Then
                Else
                    ' A drive that is not fixed counts as a stick install, and its volume serial
                    ' number is read through FileSystemObject.
                    USBinstall = 1
                    sys = CreateObject("Scripting.FileSystemObject")
                    root = sys.GetDrive(sys.GetDriveName(Application.StartupPath)).SerialNumber.ToString


                    ' For the Integer root, Nothing means zero, so a zero serial leaves the string
                    ' empty and it later shows as "????????".
                    If root = Nothing Then
                    Else
                        ' The hex format uses at least two digits, so 255 gives "FF" and 10 gives
                        ' "0A".
                        serialOCProvisoric1 = root.ToString("X2")
                    End If
                End If
            End If
        Next


        Dim fenster As Integer
        fenster = 0

        Dim licensedUser As String
        licensedUser = ""

        Dim licensedUserDomain As String
        licensedUserDomain = ""

        ' fenster becomes 1 only when the stored value equals the expected string; the default
        ' passed in differs from it, so a missing setting leaves 0.
        If GetSetting("Operation Center x64 Platform", "Boot", "$$$", "6400000008020400000000000103a_00000000ccccc813000000000007800") = "6400000008020400000000000105a_00000000ccccc813000000000007800" Then fenster = 1

        If fenster = 1 Then

            ' A stick install is shown by its drive serial; otherwise by the Windows user and
            ' domain, and any empty part becomes "????????".
            If USBinstall = 1 Then
                If serialOCProvisoric1 = "" Then
                    serialOCProvisoric1 = "????????"
                End If
            Else
                licensedUser = Environment.UserName
                licensedUserDomain = Environment.UserDomainName

                If licensedUser = "" Then
                    licensedUser = "????????"
                End If

                If licensedUserDomain = "" Then
                    licensedUserDomain = "????????"
                End If
            End If
        End If

        Dim lastUpdate = GetSetting("Operation Center x64 Platform", "Boot", "Last_Update", "")

        ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
        Dim updateVersionInfo As String
        updateVersionInfo = ""

        If Form2.lang.Text = "1" Then
            ' At the fixed value, no update line is added; any other value, empty included, is
            ' appended after the title.
            If lastUpdate = "02.05.2018" Then
            Else
                updateVersionInfo = vbCrLf & "Contains the update of " & lastUpdate & "."
            End If
            Me.Label1.Text = "Operation Center x64 Professional" & updateVersionInfo & vbCrLf & vbCrLf & _
                "Copyright © 1997-2018 Lukas Brenner," & vbCrLf & _
                "all rights reserved." & vbCrLf & vbCrLf & _
                "Information about the webcams available in the menu ""Photos"" can be found in the dialog box ""Show Webcam"". " & _
                "Use under a valid license. All trademarks are the property" & vbCrLf & _
                "of their respective owners."
            Me.Label2.Text = "Show End User License Agreement"
            If fenster = 1 Then
                Me.Label1.Text = Me.Label1.Text & vbCrLf & vbCrLf & "This product is licensed to:" & vbCrLf
                If USBinstall = 1 Then
                    Me.Label1.Text = Me.Label1.Text & serialOCProvisoric1 & "@USB_Install"
                Else
                    Me.Label1.Text = Me.Label1.Text & licensedUser & "@" & licensedUserDomain
                End If
            Else
                ' Without the matching registry value, no name is shown, whatever drive the
                ' program runs from.
                Me.Label1.Text = Me.Label1.Text & vbCrLf & vbCrLf & "This product is licensed to:" & vbCrLf & "unknown user"
            End If

        Else
            If lastUpdate = "02.05.2018" Then
            Else
                updateVersionInfo = vbCrLf & "Enthält das Update vom " & lastUpdate & "."
            End If
            Me.Label1.Text = "Operation Center x64 Professional" & updateVersionInfo & vbCrLf & vbCrLf & _
                "Copyright © 1997-2018 Lukas Brenner," & vbCrLf & _
                "alle Rechte vorbehalten." & vbCrLf & vbCrLf & _
                "Informationen zu den im Menü ""Fotos"" verfügbaren Webcams finden Sie im Dialogfenster ""Webcam betrachten"". Verwendung jeweils unter gültiger Lizenz." & vbCrLf & _
                "Alle Marken sind Eigentum ihrer jeweiligen Inhaber."
            If fenster = 1 Then
                Me.Label1.Text = Me.Label1.Text & vbCrLf & vbCrLf & "Dieses Produkt wurde lizenziert für:" & vbCrLf
                If USBinstall = 1 Then
                    Me.Label1.Text = Me.Label1.Text & serialOCProvisoric1 & "@USB_Install"
                Else
                    Me.Label1.Text = Me.Label1.Text & licensedUser & "@" & licensedUserDomain
                End If
            Else
                Me.Label1.Text = Me.Label1.Text & vbCrLf & vbCrLf & "Dieses Produkt wurde lizenziert für:" & vbCrLf & "unbekannter Benutzer"
            End If
        End If
        PictureBox1.Image = Form1.Icon.ToBitmap()
        ' resWatcher was just cleared, so this call always starts Timer1, and the fade-in begins
        ' on its tick.
        resizing()
        ' Cleared so that a link click from an earlier showing doesn't open help again.
        linkClicked = 0
    End Sub

    Private Sub Form9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        On Error Resume Next
        If Me.Timer3.Enabled = True Then
            Exit Sub
        End If
        Me.Timer2.Enabled = False
        Me.Timer3.Enabled = True
        Exit Sub
    End Sub

    Private Sub Form9_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        On Error Resume Next
        resizing()
    End Sub
    Public Sub resizing()
        On Error Resume Next
        Dim picture As Double
        ' Offset that moves the block upward; an icon 128 high gives Fix(36.57) = 36.
        picture = Fix(PictureBox1.Height / 3.5)
        ' Centers the icon and Label1 together: with form width 800, icon width 128 and label
        ' width 400, the icon's left is 400 - 64 - 200 = 136, and Label1 starts at 136 +
        ' Fix(153.6) = 289.
        PictureBox1.Left = Me.Width / 2 - PictureBox1.Width / 2 - Me.Label1.Width / 2
        Me.Label1.Left = PictureBox1.Left + Fix(PictureBox1.Width * 1.2)
        Me.Label1.Top = Me.Height / 2 - Me.Label1.Height / 2 - Label2.Height / 2 - picture
        Me.Label2.Left = Me.Label1.Left
        ' Label2 sits below Label1 with a gap equal to its own height.
        Me.Label2.Top = Me.Label1.Top + Me.Label1.Height + Label2.Height
        PictureBox1.Top = Me.Height / 2 - Me.Label1.Height / 2 - Label2.Height / 2 - picture
        ' Several resizes before Timer1 ticks leave it simply enabled, so they produce one redraw.
        If resWatcher = Me.Width.ToString & "x" & Me.Height.ToString Then
            Exit Sub
        End If
        Me.Timer1.Enabled = True
    End Sub

    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If Me.Timer3.Enabled = True Then
            Exit Sub
        End If
        Me.Timer2.Enabled = False
        Me.Timer3.Enabled = True
        Exit Sub
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Timer1 acts as a one-shot; resizing re-arms it.
        Me.Timer1.Enabled = False
        ' On the first run, the form is hidden before the fade-in, so it doesn't flash at full
        ' opacity.
        If resInitDone = 0 Then
            Me.Opacity = 0
        End If
        resWatcher = Me.Width.ToString & "x" & Me.Height.ToString


        ' The bitmap follows Form55's size, not this form's.
        bitmap0 = New Bitmap(Form55.Width, Form55.Height)
        drawBackground()


        ' Later ticks, after a resize, only redraw and leave the fade level alone.
        If resInitDone = 1 Then
            Exit Sub
        End If
        resInitDone = 1
        t = 0
        Me.Timer2.Enabled = True
        Exit Sub
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' Ten ticks from 0 reach 100. Form55 runs at twice the level, capped at 1: at t = 30 this
        ' form is 0.3 and Form55 is 0.6, and from t = 50 on Form55 is fully opaque.
        t = t + 10
        Me.Opacity = t / 100
        t2 = Me.Opacity * 2
        If t2 > 1 Then
            t2 = 1
        End If
        Form55.Opacity = t2
        If t = 100 Then
            Timer2.Enabled = False
        End If
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        ' From full opacity the steps run 100, 99, 90, 80 and so on; a fade-in stopped early
        ' starts from its multiple of 10, such as 40, 30, and so on.
        If t = 100 Then
            t = 99
            GoTo 10
        End If
        If t = 99 Then
            t = 90
            GoTo 10
        End If
        t = t - 10
10:
        Me.Opacity = t / 100
        ' Form55 stays fully opaque until this form drops below 0.5, then falls twice as fast.
        t2 = Me.Opacity * 2
        If t2 > 1 Then
            t2 = 1
        End If
        Form55.Opacity = t2
        ' Only at 0 is the form closed, and the agreement opened if the link started the fade. A
        ' fade begun before the first fade-in step starts at 0 and ends below it.
        If t <= 0 Then
            Me.Timer3.Enabled = False
            If linkClicked = 1 Then
                Me.Cursor = Cursors.WaitCursor
                If Form2.lang.Text = "1" Then
                    ' Starts the help program in the program folder with page argument 59, plus
                    ' "EN" for English.
                    Call Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 59EN", vbNormalFocus)
                Else
                    Call Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 59", vbNormalFocus)
                End If
                Me.Cursor = Cursors.Arrow
            End If
            ' Replaces the background image with Form2.Clear's before closing.
            backgroundStorage.Image = Form2.Clear.Image
            Me.Close()
        End If
    End Sub

    Public Sub drawBackground()
        On Error Resume Next

        Using gr As Graphics = Graphics.FromImage(bitmap0)
            ' Draws the stored image at a 16:9 ratio, full height, and centered horizontally; a
            ' 1920x1200 bitmap gets an image 2133 wide at x = -107, so the sides are cut off.
            gr.DrawImage(Me.backgroundStorage.Image, CInt(bitmap0.Width / 2 - bitmap0.Height * 1.77778 / 2), 0, CInt(bitmap0.Height * 1.77778), bitmap0.Height)
        End Using
        ' Refresh repaints at once instead of waiting for the next paint message.
        Me.BackgroundImage = bitmap0
        Me.Refresh()
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
    End Sub

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
    End Sub

    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        On Error Resume Next
        ' A click on the icon acts like a click on Label1 and starts the same fade-out.
        Label1_MouseDown(Me, e)
        Exit Sub
    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
    End Sub

    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        ' Only the left button follows the link; other buttons do nothing here.
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If
        linkClicked = 1
        ' The flag is set before the fade starts; Timer3 opens help only once the fade reaches 0.
        Form9_MouseDown(Me, e)
    End Sub

    Private Sub Form9_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' A new background is chosen only when all three example files exist; otherwise the
        ' designer image stays.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Example Images\001.jpg") And My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Example Images\002.jpg") And My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Example Images\003.jpg") Then
10:
            Dim pic As System.Drawing.Bitmap

            Randomize(Now.Second)
            Dim rand As Double
            ' Fix(Rnd * 2.75) gives only 0, 1 or 2.
            rand = Fix(Rnd() * 2.75) 'first random
            ' Draws again until the choice differs from the last stored one, so two showings in a
            ' row never get the same picture.
            If rand = GetSetting("Operation Center x64 Platform", "Temporary", "Last_Info_Screen", 0) Then
                GoTo 10
            End If
            SaveSetting("Operation Center x64 Platform", "Temporary", "Last_Info_Screen", rand)


            ' On the very first run, choice 2 is forced and recorded.
            If GetSetting("Operation Center x64 Platform", "Settings", "Info_Screen", 0) = 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Info_Screen", 1)
                rand = 2
                SaveSetting("Operation Center x64 Platform", "Temporary", "Last_Info_Screen", rand)
            End If
            Dim boTra As Integer

            boTra = 192
            If rand = 0 Then
                pic = Image.FromFile(My.Application.Info.DirectoryPath & "\Example Images\001.jpg")
            End If
            If rand = 1 Then
                ' Choice 1 loads 003.jpg; 002.jpg is only checked for existence.
                pic = Image.FromFile(My.Application.Info.DirectoryPath & "\Example Images\003.jpg")
            End If
            If rand = 2 Then
                ' Choice 2 reuses the current background with a much lighter overlay, alpha 24
                ' instead of 192.
                pic = backgroundStorage.Image.Clone
                boTra = 24
            End If
            Using gr As Graphics = Graphics.FromImage(pic)
                Dim b1 As New SolidBrush(System.Drawing.Color.FromArgb(boTra, 8, 8, 8))
                Dim b2 As New SolidBrush(System.Drawing.Color.FromArgb(160, 8, 8, 8))
                ' Both fills assume a 3840x2160 canvas; the 50-wide column from x = 1895 is
                ' centered on x = 1920.
                gr.FillRectangle(b1, 0, 0, 3840, 2160)

                'Large Black Column
                gr.FillRectangle(b2, 1895, 0, 50, 2160)
            End Using

            ' drawBackground later reads this image to build the form's background.
            backgroundStorage.Image = pic

        End If

    End Sub
End Class
