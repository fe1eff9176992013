' Handles events on an options dialog: an Internet reachability test, a reset of settings through
' a separate helper program, three rows that each pick an executable path, and a shortcut that
' switches the main window to a large-font layout. Every handler begins with On Error Resume Next,
' so a failing statement is skipped and the handler carries on. The UI language comes from
' Form2.lang.Text, where "1" selects English text and any other value German. The checkbox and
' combo box handlers enable Button3 after a change. The layout shortcut writes registry settings
' and calls methods on Form1 in a fixed order.
Partial Public Class Form25
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel6 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel5 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    ''' <summary>
    ''' One dialog serves all three browse links. Each link clears FileName and resets the filter
    ''' before showing it, so no earlier choice is preselected.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        ' GetSetting returns a string that is compared with 9. A stored 9 is the only value that
        ' stops the test, and the message then tells the user that internal Internet access is
        ' off.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Clearing the result label first means an old message never stays beside a new test.
        Label8.Text = ""
        ' The query value joins hour, day, minute and millisecond without separators, so 14:05 on
        ' day 3 at 27 ms gives "143527" and successive requests differ. The reply overwrites any
        ' earlier file, the call waits at most 15000 ms, and no progress window is shown.
        My.Computer.Network.DownloadFile("http://www.vendor.example/data/chkconn?p=" & Now.Hour.ToString & Now.Day.ToString & Now.Minute.ToString & Now.Millisecond.ToString, FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\~chkconn", "", "", False, 15000, True)
        ' File number 1 is fixed. If the download failed, the open and read fail and are skipped,
        ' so zeile never holds the marker and the failure text is shown; the cursor is still
        ' reset.
        FileOpen(1, FileIO.SpecialDirectories.MyDocuments + "\Operation Center x64 Platform\User\~chkconn", OpenMode.Input)
        Dim zeile = LineInput(1)
        FileClose(1)
        Me.Cursor = Cursors.Arrow
        ' Only an exact match of the first line with this marker counts as success. Any other
        ' first line reports failure.
        If zeile = "#SELRINO#Check-Connection_success" Then
            If Form2.lang.Text = "1" Then
                Label8.Text = "The Internet was successfully accessed."
            Else
                Label8.Text = "Es wurde erfolgreich auf das Internet zugegriffen."
            End If
        Else
            If Form2.lang.Text = "1" Then
                Label8.Text = "It was not possible to access the Internet. Either there is no connection at the moment or it is very slow."
            Else
                Label8.Text = "Es war nicht möglich, auf das Internet zuzugreifen. Entweder besteht derzeit keine Verbindung oder sie ist sehr langsam."
            End If
        End If
    End Sub

    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        On Error Resume Next
        ' g holds the MsgBox result. Comparing it with DialogResult.Yes works because both
        ' enumerations give Yes the value 6.
        Dim g
        ' CheckBox7 picks the scope. Checked passes /resetall, which the prompt says also resets
        ' the license; unchecked passes /reset for the settings only.
        If CheckBox7.Checked = True Then
            If Form2.lang.Text = "1" Then
                g = MsgBox("Resetting the settings and the license now. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Restore Basic Settings")
            Else
                g = MsgBox("Die Einstellungen und die Lizenz werden jetzt zurückgesetzt. Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Grundeinstellungen wiederherstellen")
            End If
            If g = DialogResult.Yes Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Operation Center will be restarted now. Please save your work before proceeding if the editor should be used.", MsgBoxStyle.Exclamation, "Restore Basic Settings")
                Else
                    MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren, falls der Editor geöffnet sein sollte.", MsgBoxStyle.Exclamation, "Grundeinstellungen wiederherstellen")
                End If
                ' The helper is started from the application folder, with its path quoted for
                ' spaces, and Shell does not wait for it. This handler itself closes nothing.
                Shell("""" + My.Application.Info.DirectoryPath + "\OCFix.exe"" /resetall", AppWinStyle.NormalFocus, False)
            End If
        Else
            If Form2.lang.Text = "1" Then
                g = MsgBox("Resetting the settings now. Do you want to continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Restore Basic Settings")
            Else
                g = MsgBox("Die Einstellungen werden jetzt zurückgesetzt. Möchten Sie fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Grundeinstellungen wiederherstellen")
            End If
            If g = DialogResult.Yes Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Operation Center will be restarted now. Please save your work before proceeding if the editor should be used.", MsgBoxStyle.Exclamation, "Restore Basic Settings")
                Else
                    MsgBox("Operation Center wird jetzt neu gestartet. Bitte speichern Sie Ihre Arbeit bevor Sie fortfahren, falls der Editor geöffnet sein sollte.", MsgBoxStyle.Exclamation, "Grundeinstellungen wiederherstellen")
                End If
                Shell("""" + My.Application.Info.DirectoryPath + "\OCFix.exe"" /reset", AppWinStyle.NormalFocus, False)
            End If
        End If
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        On Error Resume Next
        ' Only a left click proceeds; any other mouse button leaves the handler.
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If
        ' The working folder path from Form2.WorkDir is wrapped in quotes, so Explorer receives it
        ' as one argument even when it contains spaces.
        Shell("explorer.exe """ & Form2.WorkDir.Text & """", AppWinStyle.NormalFocus)
    End Sub

    Private Sub CheckBox8_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox8.CheckedChanged
        On Error Resume Next
        ' thumbCacheUpdate is declared outside this class. This handler only sets it to 1 and
        ' never clears it.
        thumbCacheUpdate = 1
        ' Label17 is shown on every change of the box, whether it was checked or cleared.
        Label17.Visible = True
        Button3.Enabled = True
    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If
        OpenFileDialog1.FileName = ""
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
        End If
        OpenFileDialog1.DefaultExt = "*.exe"
        ' Cancel leaves TextBox1 unchanged; only OK copies the full chosen path.
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TextBox1.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub CheckBox9_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox9.CheckedChanged
        On Error Resume Next
        ' Checking the box disables the label, browse link and path box of the first program row
        ' together, so no path can be picked while it is checked. The text already in TextBox1 is
        ' kept.
        If CheckBox9.Checked = True Then
            Label12.Enabled = False
            LinkLabel4.Enabled = False
            TextBox1.Enabled = False
        Else
            Label12.Enabled = True
            LinkLabel4.Enabled = True
            TextBox1.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox10_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox10.CheckedChanged
        On Error Resume Next
        ' Same pattern for the second row: CheckBox10 governs Label13, LinkLabel5 and TextBox2.
        If CheckBox10.Checked = True Then
            Label13.Enabled = False
            LinkLabel5.Enabled = False
            TextBox2.Enabled = False
        Else
            Label13.Enabled = True
            LinkLabel5.Enabled = True
            TextBox2.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    Private Sub CheckBox11_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox11.CheckedChanged
        On Error Resume Next
        ' Same pattern for the third row: CheckBox11 governs Label15, LinkLabel6 and TextBox3.
        If CheckBox11.Checked = True Then
            Label15.Enabled = False
            LinkLabel6.Enabled = False
            TextBox3.Enabled = False
        Else
            Label15.Enabled = True
            LinkLabel6.Enabled = True
            TextBox3.Enabled = True
        End If
        Button3.Enabled = True
    End Sub

    Private Sub LinkLabel5_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel5.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If
        OpenFileDialog1.FileName = ""
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
        End If
        OpenFileDialog1.DefaultExt = "*.exe"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen path goes to TextBox2, the box that CheckBox10 can disable.
            TextBox2.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub LinkLabel6_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel6.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If
        OpenFileDialog1.FileName = ""
        If Form2.lang.Text = "1" Then
            OpenFileDialog1.Filter = "Applications (*.exe)|*.exe|All files (*.*)|*.*"
        Else
            OpenFileDialog1.Filter = "Anwendungen (*.exe)|*.exe|Alle Dateien (*.*)|*.*"
        End If
        OpenFileDialog1.DefaultExt = "*.exe"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The chosen path goes to TextBox3, the box that CheckBox11 can disable.
            TextBox3.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub LinkLabel7_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then

        Else
            Exit Sub
        End If
        ' The handler stops early only when all of these hold: the stored font size is already 14
        ' (8 if unset), the menu is set to stay visible, and the window is stored as maximized or
        ' full screen. In every other case all the steps below run.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 14 And Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Full_Screen", 0) = 1 Then
                Exit Sub
            End If
        End If
        Form1.maximizeWindow()
        ' The menu setting is saved to the registry, and the menu item and strip are updated
        ' together, so the stored value and the UI agree.
        If Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = False Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 1)
            Form1.MenüleisteNichtAusblendenToolStripMenuItem.Checked = True
            Form1.MenuStrip1.Visible = True
        End If
        ' ToolStripButton34_Click is called only when the button is unchecked, so here it only
        ' ever switches the button on.
        If Form1.ToolStripButton34.Checked = False Then
            Form1.ToolStripButton34_Click(Me, e)
        End If
        ' Each value is saved before it is applied: the font size before setFontArt(14), and the
        ' preview width of 0.2 before resizing(2).
        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", 14)
        Form1.setFontArt(14)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.2)
        Form1.resizing(2)
        ' Form2.Fenster.Text is set before each EinlesenLokal call. It is set to "2" first when
        ' the second file window is enabled, then to "1", so it always ends as "1".
        If Form1.ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            Form2.Fenster.Text = "2"
            Form1.EinlesenLokal()
        End If
        Form2.Fenster.Text = "1"
        Form1.EinlesenLokal()
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox3.SelectedIndexChanged
        On Error Resume Next
        ' Any new selection enables Button3, whichever entry is picked.
        Button3.Enabled = True
    End Sub

    Private Sub Form25_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
