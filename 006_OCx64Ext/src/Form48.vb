''' <summary>
''' Shows help text in RTF that another part of the program hands over through the registry setting
''' Temporary/HelpExt, coloured from stored GUI settings and placed at the right edge of the work
''' area. initForm must run first: it loads the text, ends the application when the text is empty or
''' the stored helpext timestamp equals the current minute, and then starts Timer1. Timer1 reloads
''' the text whenever Temporary/update_helpext is 1 and writes the current HH:mm under
''' Timestamp/helpext each time the minute changes. Closing the form deletes both the timestamp and
''' the text. Escape ends the application through Timer2.
''' </summary>
Public Class Form48

#Region "Deklaration"
	''' <summary>
	''' Last HH:mm written to Timestamp/helpext, taken as the first five characters of TimeString,
	''' for example "14:05" from "14:05:30".
	''' </summary>
	Dim lastTS As String
#End Region


#Region "initForm"
	Public Sub initForm()
		On Error Resume Next

		' Clearing the reload flag before the first load keeps Timer1 from reloading the same text
		' on its first tick.
		DeleteSetting("Operation Center x64 Platform", "Temporary", "update_helpext")

		Dim ro_r As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", CStr(38))
		Dim ro_g As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", CStr(38))
		Dim ro_b As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", CStr(42))
		Dim r_r As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", CStr(38))
		Dim r_g As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", CStr(38))
		Dim r_b As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", CStr(42))
		Dim s_r As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", CStr(38))
		Dim s_g As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", CStr(38))
		Dim s_b As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", CStr(42))
		Dim o_r As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", CStr(38))
		Dim o_g As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", CStr(38))
		Dim o_b As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", CStr(42))

		Me.RichTextBox1.Rtf = GetSetting("Operation Center x64 Platform", "Temporary", "HelpExt", "")
		' The colour parts are strings converted implicitly; a non-numeric value or one above 255
		' raises an error, which On Error Resume Next skips, leaving the colour unchanged.
		Me.BackColor = Color.FromArgb(ro_r, ro_g, ro_b)
		Me.RichTextBox1.BackColor = Color.FromArgb(ro_r, ro_g, ro_b)
		' Dunkelgrau is also the default when no design is stored, so an unset design gets white
		' text as well.
		If GetSetting("Operation Center x64 Platform", "Settings", "Design", _
					  "Dunkelgrau") = "Dunkelgrau" _
		Or GetSetting("Operation Center x64 Platform", "Settings", "Design", _
					  "Dunkelgrau") = "Schwarz" Then
			Me.RichTextBox1.SelectAll()
			Me.RichTextBox1.SelectionColor = Color.White
		End If
		' Moving the caret to position 1 with length 0 drops the select-all highlight.
		Me.RichTextBox1.SelectionStart = 1
		Me.RichTextBox1.SelectionLength = 0
		Me.Icon = Form1.Icon
		' Example: work area Left 0, Width 1920 and form width 400 give Left 1520; Top 0, Height
		' 1040 and form height 300 give Top 0 + 520 - 150 = 370.
		Me.Left = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width - _
				  Me.Width
		Me.Top = CInt(My.Computer.Screen.WorkingArea.Top) + Fix(My.Computer.Screen.WorkingArea.Height / 2) - _
				 Fix(Me.Height / 2)
		lastTS = Strings.Left(TimeString, 5)
		If Me.RichTextBox1.Text = "" Then
			' Opacity 0 keeps the form from flashing into view while the application exits.
			Me.Opacity = 0
			Application.Exit()
			Exit Sub
		End If
		' For example, if "14:05" is stored and initForm runs at 14:05:30, the form exits without
		' showing.
		If lastTS = GetSetting("Operation Center x64 Platform", "Timestamp", "helpext", "") Then
			Me.Opacity = 0
			Application.Exit()
			Exit Sub
		End If
		SaveSetting("Operation Center x64 Platform", "Timestamp", "helpext", lastTS)
		If Form1.lang.Text = "1" Then
			Me.Text = "Operation Center Help"
			Me.KopierenToolStripMenuItem.Text = "&Copy"
			Me.ImmerImVordergrundToolStripMenuItem.Text = "&Always on Top"
		End If
		' The unset default 2 is rewritten as 1, so always-on-top starts out enabled; the string
		' is compared to the number through implicit conversion.
		If GetSetting("Operation Center x64 Platform", "Settings", "HelpExt_always_on_top", CStr(2)) = 2 Then _
		   SaveSetting("Operation Center x64 Platform", "Settings", "HelpExt_always_on_top", CStr(1))
		If GetSetting("Operation Center x64 Platform", "Settings", "HelpExt_always_on_top", CStr(0)) = 1 Then
			Me.TopMost = True
			Me.ImmerImVordergrundToolStripMenuItem.Checked = True
			SaveSetting("Operation Center x64 Platform", "Settings", "HelpExt_always_on_top", CStr(1))
		End If
		Me.Timer1.Enabled = True
	End Sub
#End Region

#Region "Form beenden"
	Private Sub Form48_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
	Handles MyBase.FormClosing
		On Error Resume Next
		Me.Timer1.Enabled = False
		DeleteSetting("Operation Center x64 Platform", "Timestamp", "helpext")
		' Removing the timestamp lets a later initForm within the same minute pass the timestamp
		' check.
		DeleteSetting("Operation Center x64 Platform", "Temporary", "HelpExt")
		If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit() 'Mono raises FormClosing again from Exit
	End Sub
#End Region

#Region "Timer1"
	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		On Error Resume Next

		' The flag is deleted before the reload, so each time it is set causes exactly one reload;
		' the box stays hidden while its RTF is replaced and recoloured.
		If GetSetting("Operation Center x64 Platform", "Temporary", "update_helpext", CStr(0)) = 1 Then
			Me.RichTextBox1.Visible = False
			DeleteSetting("Operation Center x64 Platform", "Temporary", "update_helpext")
			Me.RichTextBox1.Rtf = GetSetting("Operation Center x64 Platform", "Temporary", "HelpExt", "")
			If GetSetting("Operation Center x64 Platform", "Settings", "Design", _
						  "Dunkelgrau") = "Dunkelgrau" _
			Or GetSetting("Operation Center x64 Platform", "Settings", "Design", _
						  "Dunkelgrau") = "Schwarz" Then
				Me.RichTextBox1.SelectAll()
				Me.RichTextBox1.SelectionColor = Color.White
			End If
			Me.RichTextBox1.SelectionStart = 1
			Me.RichTextBox1.SelectionLength = 0
			Me.RichTextBox1.Visible = True
		End If

		Dim S As String = Strings.Left(TimeString, 5)
		' The registry is written only when the minute changes, not on every tick.
		If lastTS = S Then Exit Sub
		lastTS = S
		SaveSetting("Operation Center x64 Platform", "Timestamp", "helpext", lastTS)
    End Sub
#End Region

#Region "RichTextBox1KeyDown"
	Private Sub RichTextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) _
	Handles RichTextBox1.KeyDown
		On Error Resume Next
		If e.KeyCode = Keys.Escape Then
			' Escape does not exit here; the application exits on Timer2's first tick.
			Me.Timer2.Enabled = True
		End If
		If e.KeyCode = Keys.F1 Then
			Me.Cursor = Cursors.WaitCursor
			' The path is wrapped in quotes so a program folder containing spaces still launches
			' ochelp.exe.
			Shell("""" + My.Application.Info.DirectoryPath + "\ochelp.exe""", AppWinStyle.NormalFocus)
			Me.Cursor = Cursors.Arrow
		End If
	End Sub
#End Region

#Region "Timer2"
	Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
		On Error Resume Next
		Me.Timer2.Enabled = False
		Application.Exit()
    End Sub
#End Region

#Region "KopierenToolStripMenuItem"
	Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	Handles KopierenToolStripMenuItem.Click
		On Error Resume Next
		' With no selection, the whole plain text is copied instead of the selected text.
		If Me.RichTextBox1.SelectionLength > 0 Then
			Clipboard.Clear()
			Clipboard.SetText(Me.RichTextBox1.SelectedText)
		Else
			Clipboard.Clear()
			Clipboard.SetText(Me.RichTextBox1.Text)
		End If
	End Sub
#End Region

#Region "ImmerImVordergrundToolStripMenuItem"
	Private Sub ImmerImVordergrundToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
	Handles ImmerImVordergrundToolStripMenuItem.Click
		On Error Resume Next
		' The toggle reads the stored setting, not Checked. Turning it off stores 0.
		If GetSetting("Operation Center x64 Platform", "Settings", "HelpExt_always_on_top", CStr(0)) = 1 Then
			Me.TopMost = False
			Me.ImmerImVordergrundToolStripMenuItem.Checked = False
			SaveSetting("Operation Center x64 Platform", "Settings", "HelpExt_always_on_top", CStr(0))
		Else
			Me.TopMost = True
			Me.ImmerImVordergrundToolStripMenuItem.Checked = True
			SaveSetting("Operation Center x64 Platform", "Settings", "HelpExt_always_on_top", CStr(1))
		End If
	End Sub
#End Region
End Class
