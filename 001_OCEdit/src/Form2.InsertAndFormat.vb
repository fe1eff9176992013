' Handles the insert, formatting, editing and print menu commands of an editor form built around
' RichTextBox1, plus a timer that watches shared settings. Most handlers first call hideMenus,
' then change the current selection and set the form-level changed and isRichtext flags. Other
' handlers read those flags: isRichtext decides whether printing writes RTF or plain text, and
' whether the Edit menu enables its unformatted option. Several commands hand work to executables
' in the application folder and exchange values with them through the per-user settings store. The
' dialog forms Form4, Form6 and Form7 are prepared with initForm before being shown modally.
Imports System.IO

Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are stored as Object and compared against 1. The formatting handlers set changed to 1.
    ''' isRichtext is set to 1 whenever formatting, an image or protection is applied, and printing
    ''' and the Edit menu read it.
    ''' </summary>
    Private changed As Object
    Private isRichtext As Object
    ''' <summary>
    ''' When moveResize is 0, Timer4 skips its off-screen check. standardWidth and standardHeight
    ''' give the size used when the timer recentres the form.
    ''' </summary>
    Private moveResize As Object
    Private standardWidth As Object
    Private standardHeight As Object

    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
    Friend WithEvents AuswahlvorÄnderungenSchützenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer4 As System.Windows.Forms.Timer

    ''' <summary>
    ''' Inserts a picture file at the caret, rotated according to an orientation code returned by
    ''' the external tool.
    ''' </summary>
    Private Sub BildToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BildToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.DefaultExt = "*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png"
        If Form3.lang.Text = "1" Then OpenFileDialog1.Filter = "All supported graphics formats|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG files (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG files (*.png)|*.png|All files (*.*)|*.*" Else OpenFileDialog1.Filter = "Alle unterstützten Grafikformate|*.bmp;*.dib;*.jpg;*.jpe;*.jpeg;*.png|Bitmaps (*.bmp,*.dib)|*.bmp;*.dib|JPEG-Dateien (*.jpg,*.jpe;*.jpeg)|*.jpg;*.jpe;*.jpeg|PNG-Dateien (*.png)|*.png|Alle Dateien (*.*)|*.*"
        If Form3.lang.Text = "1" Then OpenFileDialog1.Title = "Insert Image" Else OpenFileDialog1.Title = "Bild einfügen"
        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            Dim orientation As String
            ' Removes any earlier result so the wait loop below cannot pick up a value left from a
            ' previous image.
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res")
            SaveSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_of", OpenFileDialog1.FileName)
            ' The file path goes to the external tool through the settings store. The tool is
            ' started hidden and is polled for Check_Orientation_res.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /chkorientation", AppWinStyle.Hide)
            Dim time_start As Double = System.DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds
            ' Busy-waits while the result still reads as the default 99999, and gives up after
            ' 5000 ms; the UI thread is blocked meanwhile. On timeout the key is still absent, so
            ' the next read returns 0 and the image is inserted unrotated.
            While GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 99999) = 99999
                If time_start + 5000 < System.DateTime.UtcNow.Subtract(New DateTime(2016, 1, 1, 0, 0, 0)).TotalMilliseconds Then Exit While
            End While
            orientation = GetSetting("Operation Center x64 Platform", "Temporary", "Check_Orientation_res", 0)
            ' The image is copied into a new Bitmap, so the Bitmap no longer depends on the stream
            ' and the stream can be closed.
            Dim fs As New FileStream(OpenFileDialog1.FileName, FileMode.Open, FileAccess.Read)
            Form3.TempField.Image = Nothing
            Using geladen As Image = Image.FromStream(fs)
                Form3.TempField.Image = New Bitmap(geladen)
            End Using
            fs.Close()
            Dim weiter As Integer = 1
            ' The destination points map the top-left corner to (W,H), top-right to (0,H) and
            ' bottom-left to the bottom edge, which turns the picture 180 degrees while keeping
            ' its size.
            If orientation = 3 Then
                Dim destPoints() As Point = {New Point(Form3.TempField.Image.Width, Form3.TempField.Image.Height), New Point(0, Form3.TempField.Image.Height), New Point(Form3.TempField.Image.Width, -1)}
                Dim Zielbild As New Bitmap(Form3.TempField.Image.Width, Form3.TempField.Image.Height)
                Using General As Graphics = Graphics.FromImage(Zielbild)
                    General.DrawImage(Form3.TempField.Image, destPoints)
                End Using
                Clipboard.SetImage(Zielbild)
                weiter = 0
            End If
            ' The result is turned 90 degrees clockwise into a bitmap with width and height
            ' swapped. For example, a 400×300 image becomes 300×400, with the top-left corner
            ' placed at (300,0).
            If orientation = 6 Then
                Dim destPoints() As Point = {New Point(Form3.TempField.Image.Height, 0), New Point(Form3.TempField.Image.Height, Form3.TempField.Image.Width), New Point(0, 0)}
                Dim Zielbild As New Bitmap(Form3.TempField.Image.Height, Form3.TempField.Image.Width)
                Using General As Graphics = Graphics.FromImage(Zielbild)
                    General.DrawImage(Form3.TempField.Image, destPoints)
                End Using
                Clipboard.SetImage(Zielbild)
                weiter = 0
            End If
            ' The result is turned 90 degrees anticlockwise into a swapped-size bitmap, with the
            ' top-left corner placed at (0,W) and the top-right at (0,0).
            If orientation = 8 Or orientation = 9 Then
                Dim destPoints() As Point = {New Point(0, Form3.TempField.Image.Width), New Point(0, 0), New Point(Form3.TempField.Image.Height, Form3.TempField.Image.Width)}
                Dim Zielbild As New Bitmap(Form3.TempField.Image.Height, Form3.TempField.Image.Width)
                Using General As Graphics = Graphics.FromImage(Zielbild)
                    General.DrawImage(Form3.TempField.Image, destPoints)
                End Using
                Clipboard.SetImage(Zielbild)
                weiter = 0
            End If
            If weiter = 1 Then
                Clipboard.SetImage(Form3.TempField.Image.Clone)
            End If
            ' The image is inserted through the clipboard so that Paste places it at the caret.
            ' The clipboard is cleared afterwards, so anything it held before is lost.
            RichTextBox1.Paste()
            Clipboard.Clear()
            isRichtext = 1
        End If
    End Sub

    ''' <summary>
    ''' Left and right alignment both act on the selected paragraphs, set both flags and refresh the
    ''' status display.
    ''' </summary>
    Private Sub LinksbündigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LinksbündigToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Call hideMenus()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Left
        changed = 1
        isRichtext = 1
        Call updateStatus()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub RechtsbündigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RechtsbündigToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Call hideMenus()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Right
        changed = 1
        isRichtext = 1
        Call updateStatus()
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ErweiterteZwischenablageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ErweiterteZwischenablageToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Call hideMenus()
        ' Starts the external tool visibly with the /eclp switch; nothing is passed back to this
        ' form.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /eclp", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub OperationCenterHilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OperationCenterHilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Call hideMenus()
        ' The argument 44 is passed unchanged to the help program.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 44", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub SchließenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchließenToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        Me.Close()
    End Sub

    Private Sub SchriftartToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SchriftartToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        ' Prefills the dialog with the selection's font and colour so that Cancel leaves them
        ' untouched.
        FontDialog1.Font = RichTextBox1.SelectionFont
        FontDialog1.Color = RichTextBox1.SelectionColor
        If FontDialog1.ShowDialog = DialogResult.OK Then
            RichTextBox1.SelectionFont = FontDialog1.Font
            RichTextBox1.SelectionColor = FontDialog1.Color
            isRichtext = 1
        End If
    End Sub

    Private Sub AufzählungszeichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufzählungszeichenToolStripMenuItem.Click
        On Error Resume Next
        isRichtext = 1
        Call hideMenus()
        ' Toggles bullets on the selection and refreshes the status display so it shows the new
        ' state.
        If RichTextBox1.SelectionBullet = True Then RichTextBox1.SelectionBullet = False Else RichTextBox1.SelectionBullet = True
        updateStatus()
    End Sub

    Private Sub AbsatzToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AbsatzToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        ' Closing the default instance first means the values below are loaded into a freshly
        ' created Form7.
        Form7.Close()
        Dim i As Object
        ' The unit setting is read from a different settings key, with a default of 1. A value
        ' other than 0 or 1 leaves the unit labels and indent fields unset.
        Dim measure As Object = GetSetting("Write-a-Document Platform", "Settings", "measure", CStr(1))
        If measure = 1 Then
            Form7.Label5.Text = "cm"
            Form7.Label6.Text = "cm"
            Form7.Label8.Text = "cm"
        End If
        If measure = 0 Then
            Form7.Label5.Text = "inch"
            Form7.Label6.Text = "inch"
            Form7.Label8.Text = "inch"
        End If
        ' Indents are converted by dividing by 37.8 in the first unit or 95.939… in the other. For
        ' example, a SelectionIndent of 378 gives "10".
        If measure = 1 Then Form7.DomainUpDown1.Text = RichTextBox1.SelectionIndent / 37.8
        If measure = 1 Then Form7.DomainUpDown4.Text = RichTextBox1.SelectionHangingIndent / 37.8
        If measure = 1 Then Form7.DomainUpDown2.Text = RichTextBox1.SelectionRightIndent / 37.8
        If measure = 0 Then Form7.DomainUpDown1.Text = RichTextBox1.SelectionIndent / 95.93908629441624
        If measure = 0 Then Form7.DomainUpDown4.Text = RichTextBox1.SelectionHangingIndent / 95.93908629441624
        If measure = 0 Then Form7.DomainUpDown2.Text = RichTextBox1.SelectionRightIndent / 95.93908629441624
        ' Each indent string passes through TextBox1, which cuts it two characters after the first
        ' comma or period, so "2.6458333" becomes "2.64". If there is no separator, the string is
        ' left as it is. The same loop is repeated below for the right and hanging indents.
        Form7.TextBox1.Text = Form7.DomainUpDown1.Text
        For i = 0 To Len(Form7.TextBox1.Text)
            Form7.TextBox1.SelectionStart = i
            Form7.TextBox1.SelectionLength = 1
            If Form7.TextBox1.SelectedText = "," Or Form7.TextBox1.SelectedText = "." Then
                Form7.TextBox1.SelectionStart = i + 3
                Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - i - 3
                Form7.TextBox1.SelectedText = ""
                Exit For
            End If
        Next i
        Form7.DomainUpDown1.Text = Form7.TextBox1.Text
        Form7.TextBox1.Text = Form7.DomainUpDown2.Text
        For i = 0 To Len(Form7.TextBox1.Text)
            Form7.TextBox1.SelectionStart = i
            Form7.TextBox1.SelectionLength = 1
            If Form7.TextBox1.SelectedText = "," Or Form7.TextBox1.SelectedText = "." Then
                Form7.TextBox1.SelectionStart = i + 3
                Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - i - 3
                Form7.TextBox1.SelectedText = ""
                Exit For
            End If
        Next i
        Form7.DomainUpDown2.Text = Form7.TextBox1.Text
        Form7.TextBox1.Text = Form7.DomainUpDown4.Text
        For i = 0 To Len(Form7.TextBox1.Text)
            Form7.TextBox1.SelectionStart = i
            Form7.TextBox1.SelectionLength = 1
            If Form7.TextBox1.SelectedText = "," Or Form7.TextBox1.SelectedText = "." Then
                Form7.TextBox1.SelectionStart = i + 3
                Form7.TextBox1.SelectionLength = Len(Form7.TextBox1.Text) - i - 3
                Form7.TextBox1.SelectedText = ""
                Exit For
            End If
        Next i
        Form7.DomainUpDown4.Text = Form7.TextBox1.Text
        ' The character offset is copied without conversion or rounding.
        Form7.DomainUpDown3.Text = RichTextBox1.SelectionCharOffset
        Form7.initForm()
        Form7.ShowDialog()
    End Sub

    ''' <summary>
    ''' Public, so code outside this form can mark the document as both changed and rich text in one
    ''' call.
    ''' </summary>
    Public Sub setRTFandChanged()
        On Error Resume Next
        changed = 1
        isRichtext = 1
    End Sub

    Private Sub AuswahlvorÄnderungenSchützenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AuswahlvorÄnderungenSchützenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Call hideMenus()
        ' Toggles protection on the selection; the Edit menu's check mark is synchronised from
        ' this when the menu opens.
        If RichTextBox1.SelectionProtected = True Then RichTextBox1.SelectionProtected = False Else RichTextBox1.SelectionProtected = True
        isRichtext = 1
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Brings the Edit menu items up to date each time it opens: Undo follows CanUndo, the protect
    ''' item follows the selection, and the unformatted option needs isRichtext.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles BearbeitenToolStripMenuItem.DropDownOpening
        On Error Resume Next
        Call hideMenus()
        If RichTextBox1.CanUndo = True Then RückgängigToolStripMenuItem1.Enabled = True Else RückgängigToolStripMenuItem1.Enabled = False
        If RichTextBox1.SelectionProtected = True Then AuswahlvorÄnderungenSchützenToolStripMenuItem.Checked = True Else AuswahlvorÄnderungenSchützenToolStripMenuItem.Checked = False
        If isRichtext = 1 Then OhneFormatierungToolStripMenuItem.Enabled = True Else OhneFormatierungToolStripMenuItem.Enabled = False
    End Sub

    Private Sub AllesmarkierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AllesmarkierenToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        RichTextBox1.SelectAll()
    End Sub

    Private Sub DruckenToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles DruckenToolStripMenuItem1.Click
        On Error Resume Next
        Call hideMenus()
        Dim tempdir As String
        ' The print copy is written to a fixed user folder under My Documents, and each print
        ' overwrites the previous ~print file.
        tempdir = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"
        My.Computer.FileSystem.CreateDirectory(tempdir)
        Me.Cursor = Cursors.WaitCursor
        ' The content is saved as RTF only when isRichtext is 1; otherwise only the plain text is
        ' written, using the system default encoding.
        If isRichtext = 1 Then
            RichTextBox1.SaveFile(tempdir & "~print" & ".rtf", RichTextBoxStreamType.RichText)
        Else
            IO.File.WriteAllText(tempdir & "~print" & ".txt", RichTextBox1.Text, System.Text.Encoding.Default)
        End If
        ' Parameter 3 is stored before starting the external tool with /md5, which reads it
        ' through the settings store.
        SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", CStr(3))
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /md5", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HäufigeRechtschreibfehlerKorrigierenToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        If Form3.lang.Text = "1" Then
            ' For the English interface the user must confirm before continuing; answering No
            ' cancels before Form4 is touched.
            Dim stoppen As MsgBoxResult = MsgBox("The dictionary is only available in German language. Do you want to continue?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Find Frequent Spelling Mistakes")
            If stoppen = MsgBoxResult.No Then Exit Sub
        End If
        Form4.initForm()
        ' Form4's timer is enabled before the modal ShowDialog so that it starts running once the
        ' dialog is shown.
        Form4.Timer1.Enabled = True
        Form4.ShowDialog()
    End Sub

    Private Sub ZeichenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZeichenToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        Form6.initForm()
        Form6.ShowDialog()
    End Sub

    ''' <summary>
    ''' On each tick, closes the form when another process sets Quit_all to 1, then repairs the
    ''' window position if moveResize allows it.
    ''' </summary>
    Private Sub Timer4_Tick(sender As Object, e As EventArgs) Handles Timer4.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", CStr(0)) = 1 Then
            Timer4.Enabled = False
            Me.Close()
        End If
        If moveResize = 0 Then Exit Sub
        Dim fehler As Integer = 0
        ' Only a left edge beyond -200 counts as off-screen. Positions above or below the screen
        ' are not checked.
        If Me.Left < -200 Then fehler = 1
        If fehler = 1 Then
            Dim sW As Object = standardWidth, sH As Object = standardHeight
            ' The form is centred in the working area at its standard size. For example, with a
            ' working area from 0 to 1920 and sW of 800, Left becomes 960 − 400 = 560.
            Me.Left = My.Computer.Screen.WorkingArea.Left + (My.Computer.Screen.WorkingArea.Width / 2) - (sW / 2)
            Me.Width = sW
            Me.Top = My.Computer.Screen.WorkingArea.Top + (My.Computer.Screen.WorkingArea.Height / 2) - (sH / 2)
            Me.Height = sH
        End If
    End Sub

End Class
