' A first-run welcome dialog that mainly drives the main window, Form1, and reads the shared
' language flag and window selector on Form2. Its layout buttons and checkboxes forward to Form1
' handlers, and the checkboxes persist their state through VB GetSetting/SaveSetting under the
' "Settings" section. Load fills the controls from saved settings while stillLoading is 1, so the
' CheckedChanged handlers ignore those changes. After loading, user clicks write settings, update
' Form1, and reload the file windows by setting Form2.Fenster to "2" and then "1" before each
' EinlesenLokal call.
Imports System.Windows.Forms

Public Class Form54
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With On Error Resume Next, a failing step is skipped and the rest still runs, so the
        ' dialog closes even if the launch fails.
        On Error Resume Next
        Form1.unsetLater()
        ' The full path is wrapped in doubled quotes so Shell sees one argument when the install
        ' directory contains spaces.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCSZ.exe""", AppWinStyle.NormalFocus)
        Me.Close()
    End Sub

    Private Sub Layout0ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout0ToolStripButton.Click
        On Error Resume Next
        ' Each layout button only forwards to Form1's handler of the same name, passing this form
        ' as sender.
        Form1.Layout0ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout1ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout1ToolStripButton.Click
        On Error Resume Next
        Form1.Layout1ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout2ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout2ToolStripButton.Click
        On Error Resume Next
        Form1.Layout2ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout3ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout3ToolStripButton.Click
        On Error Resume Next
        Form1.Layout3ToolStripButton_Click(Me, e)
    End Sub

    Private Sub Layout4ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout4ToolStripButton.Click
        On Error Resume Next
        Form1.Layout4ToolStripButton_Click(Me, e)
    End Sub
    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' The link toggles the popup: a second click hides it and skips the size calculation.
        If layoutSelector.Visible Then
            layoutSelector.Visible = False
            Exit Sub
        End If
        ' The height is the sum of each button's height plus its vertical margins, so all seven
        ' entries fit without scrolling. For example, seven 22-pixel buttons with top margin 1 and
        ' bottom margin 2 give 7 × 25 = 175.
        layoutSelector.Height = Layout0ToolStripButton.Margin.Top + Layout0ToolStripButton.Height + Layout0ToolStripButton.Margin.Bottom + Layout1ToolStripButton.Margin.Top + Layout1ToolStripButton.Height + Layout1ToolStripButton.Margin.Bottom + Layout2ToolStripButton.Margin.Top + Layout2ToolStripButton.Height + Layout2ToolStripButton.Margin.Bottom + Layout3ToolStripButton.Margin.Top + Layout3ToolStripButton.Height + Layout3ToolStripButton.Margin.Bottom + Layout4ToolStripButton.Margin.Top + Layout4ToolStripButton.Height + Layout4ToolStripButton.Margin.Bottom + Layout5ToolStripButton.Margin.Top + Layout5ToolStripButton.Height + Layout5ToolStripButton.Margin.Bottom + Layout9ToolStripButton.Margin.Top + Layout9ToolStripButton.Height + Layout9ToolStripButton.Margin.Top * 2
        layoutSelector.Visible = True
    End Sub
    ''' <summary>
    ''' Stays 1 until Form54_Load finishes, so the checkbox handlers skip the Checked values Load
    ''' sets.
    ''' </summary>
    Dim stillLoading = 1
    Private Sub Form54_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        ' Only "1" switches to the English texts below; any other value keeps the designer texts.
        ' In the menu texts a single & marks a mnemonic key and && shows a literal ampersand.
        If Form2.lang.Text = "1" Then
            Me.Text = "Welcome to Operation Center"
            Me.Button1.Text = "Done"
            Me.CheckBox1.Text = "Enlarged Font Size"
            Me.CheckBox2.Text = "Do not hide &Menu Bar"
            Me.Label1.Text = "Hello and welcome to Operation Center."
            Me.Label2.Text = "Are you not yet familiar with Operation Center?"
            Me.Label3.Text = "Customize Operation Center to your needs:"
            Me.LinkLabel1.Text = "Watch Introduction Video"
            Me.LinkLabel2.Text = "Change Layout"
            Me.LinkLabel3.Text = "Load optimal settings for touch operation"
            Me.LinkLabel4.Text = "Continue later"
            Me.Layout0ToolStripButton.Text = "&One file window with preview"
            Me.Layout1ToolStripButton.Text = "&Two file windows without preview"
            Me.Layout2ToolStripButton.Text = "Two file windows with &centered preview"
            Me.Layout3ToolStripButton.Text = "Two file windows with &right-aligned preview"
            Me.Layout4ToolStripButton.Text = "Two file windows with right-aligned &small preview"
            Me.Layout5ToolStripButton.Text = "Two file windows with right-aligned preview (&Portrait Mode)"
            Me.Layout9ToolStripButton.Text = "Bookmarks && Applications"
            Me.QRCode.Image = Me.qr_EN.Image
        End If
        If Form1.LesezeichenAnwendungenToolStripMenuItem.Checked Then
            Me.Layout9ToolStripButton.Checked = True
        End If
        ' GetSetting returns a string, so this compare needs VB's implicit conversion. A missing
        ' key falls back to 0 and leaves the box unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            Me.CheckBox2.Checked = True
        End If
        ' A stored font size of 9 or more counts as enlarged; with no saved value the default 8
        ' leaves the box unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            Me.CheckBox1.Checked = True
        End If
        stillLoading = 0
    End Sub

    Private Sub Form54_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        'Das Layout-Auswahl-Fenster soll verschwinden, wenn der Anwender irgendwo anders klickt
        On Error Resume Next
        If Me.layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        On Error Resume Next
        ' After loading, Checked changes made in code (for example by LinkLabel3) also reach this
        ' handler.
        If stillLoading = 1 Then Exit Sub
        If Me.CheckBox1.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8)
            Form1.ToolStripButton34_Click(Me, e)
        Else
            Dim ret As Integer = 0
            ' A stored size of 14 means the touch preset from LinkLabel3 is active. In that case
            ' the window is maximized again if it was saved maximized and not full screen, and ret
            ' marks that the file windows need reloading.
            If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 0 Then
                        Form1.maximizeWindow()
                    End If
                End If
                ret = 1
            End If
            SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 9)
            Form1.ToolStripButton34_Click(Me, e)
            ' The second file window is reloaded only when it is enabled, and Fenster ends on "1"
            ' so later reads refer to the first window.
            If ret = 1 Then
                If Form1.ZweitesDateifensterToolStripMenuItem1.Checked Then
                    Form2.Fenster.Text = "2"
                    Form1.EinlesenLokal()
                End If
                Form2.Fenster.Text = "1"
                Form1.EinlesenLokal()
            End If
        End If
    End Sub
    Private Sub CheckBox1_GotFocus(sender As Object, e As EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        If Me.layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub
    Private Sub LinkLabel1_GotFocus(sender As Object, e As EventArgs) Handles LinkLabel1.GotFocus
        On Error Resume Next
        If Me.layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only a left click opens the page. The page address depends on the language flag, and the
        ' wait cursor is shown while Shell starts explorer.exe.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("explorer.exe ""http://goto.example/093.html""", AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe ""http://goto.example/092.html""", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub
    Private Sub Button1_GotFocus(sender As Object, e As EventArgs) Handles Button1.GotFocus
        On Error Resume Next
        If Me.layoutSelector.Visible Then
            layoutSelector.Visible = False
        End If
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged
        On Error Resume Next
        If stillLoading = 1 Then Exit Sub
        If CheckBox2.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
            Form1.MenuStrip1.Visible = True
            ' The width is captured before the Form1 calls and restored afterwards, so this dialog
            ' keeps its width.
            Dim w As Integer = Me.Width
            Form1.hideMenus()
            Form1.MenuStrip1.Visible = True
            ' SendToBack puts each control at the back of Form1's z-order, so Mover_R ends up
            ' backmost. With docked controls, this order decides how the docked space is shared.
            Form1.MenuStrip1.SendToBack()
            Form1.Header.SendToBack()
            Form1.Mover_T.SendToBack()
            Form1.Mover_L.SendToBack()
            Form1.Mover_R.SendToBack()
            Me.Width = w
        Else
            ' The key is deleted rather than set to 0, so the next Load falls back to GetSetting's
            ' default of 0.
            DeleteSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always")
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = False
            Form1.MenuStrip1.Visible = False
        End If
    End Sub

    Private Sub Layout9ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout9ToolStripButton.Click
        On Error Resume Next
        ' Form1's handler toggles the bookmarks view, and this button then copies the menu item's
        ' Checked state so the two agree.
        Form1.LesezeichenAnwendungenToolStripMenuItem_Click(Me, e)
        If Form1.LesezeichenAnwendungenToolStripMenuItem.Checked Then
            Me.Layout9ToolStripButton.Checked = True
        Else
            Me.Layout9ToolStripButton.Checked = False
        End If
    End Sub

    Private Sub Layout5ToolStripButton_Click(sender As Object, e As EventArgs) Handles Layout5ToolStripButton.Click
        On Error Resume Next
        Form1.Layout5ToolStripButton_Click(Me, e)
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        ' Nothing happens if the preset is already in place: font 14 with the menu bar pinned and
        ' the window maximized or full screen.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 And Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then
                Exit Sub
            End If
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 0 Then
            Form1.maximizeWindow()
        End If
        ' Setting the checkboxes here runs their handlers, because stillLoading is already 0.
        ' CheckBox1's handler stores font size 8, so the 14 must be saved after it or it would be
        ' overwritten.
        Me.CheckBox2.Checked = True
        Me.CheckBox1.Checked = True
        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 14)
        Form1.setFontArt(14)
        ' The preview width is stored as a fraction, 0.2, before Form1.resizing(2) is called.
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.2)
        Form1.resizing(2)
        ' Same reload order as the CheckBox1 handler: the second file window first (if enabled),
        ' then the first, leaving Fenster on "1".
        If Form1.ZweitesDateifensterToolStripMenuItem1.Checked Then
            Form2.Fenster.Text = "2"
            Form1.EinlesenLokal()
        End If
        Form2.Fenster.Text = "1"
        Form1.EinlesenLokal()
    End Sub
End Class
