' Handles what is typed into ToolStripTextBox1 and run with Button1, and also covers Button2 and
' the NavCDrv4 drive button. Keywords start programs through Shell, and "dir" or "attrib" lines
' run in a temporary batch file inside the current folder. Runs of ".." call Übergeordnet, and
' other text is checked as a full path or web address. Folders are written into Form2.Location or
' Form2.Location_b, whichever Form2.Fenster selects, and EinlesenLokal is then called. Files and
' web addresses go to explorer.exe, and ftp addresses go to a configured program or JALMETEC.exe.
' Every handler uses On Error Resume Next, so a failing step is skipped rather than raised.
Imports System.IO
Partial Public Class Form1
 Inherits System.Windows.Forms.Form
 ''' <summary>
 ''' The checks run in order and the first match exits. Keyword checks lowercase the input, but the
 ''' "\" and ".." forms compare it exactly.
 ''' </summary>
 Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
 On Error Resume Next
 If LCase(ToolStripTextBox1.Text.ToString) = "calc" Then
  Me.Cursor=Cursors.WaitCursor
  Call Shell("calc.exe", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 ' "cmd", "command" and "powershell" do the same thing: they set runCorrectCommand to 1 before
 ' calling EingabeaufforderungToolStripMenuItem_Click.
 If LCase(ToolStripTextBox1.Text.ToString) = "cmd" Or LCase(ToolStripTextBox1.Text.ToString) = "command" Then
  runCorrectCommand = 1
  Call EingabeaufforderungToolStripMenuItem_Click(Me, e)
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "powershell" Then
  runCorrectCommand = 1
  Call EingabeaufforderungToolStripMenuItem_Click(Me, e)
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "control" Then
  Me.Cursor=Cursors.WaitCursor
  Call Shell("control.exe", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "exit" Then
  Call SchließenToolStripMenuItem_Click(Me, e)
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "explorer" Then
  Me.Cursor=Cursors.WaitCursor
  Call Shell("explorer.exe", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "mspaint" Then
  Me.Cursor=Cursors.WaitCursor
  Call Shell("mspaint.exe", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "notepad" Then
  Me.Cursor=Cursors.WaitCursor
  Call Shell("notepad.exe", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "regedit" Then
  Me.Cursor=Cursors.WaitCursor
  ' Regedit is not started by name but through explorer, with a fixed Windows path.
  Call Shell("explorer ""c:\windows\regedit.exe""", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "winword" Then
  Me.Cursor=Cursors.WaitCursor
  Call Shell("winword.exe", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 If LCase(ToolStripTextBox1.Text.ToString) = "write" Then
  Me.Cursor=Cursors.WaitCursor
  Call Shell("write.exe", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
 ' Matches "dir" or "attrib" alone or followed by a space. "DIR /s" lowercases its first four
 ' characters to "dir " and matches, while "directory" gives "dire" and falls through.
 If LCase(ToolStripTextBox1.Text.ToString) = "dir" Or LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 4)) = "dir " Or LCase(ToolStripTextBox1.Text.ToString) = "attrib" Or LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 7)) = "attrib " Then
  ' The batch file only deletes itself after its pause. While an earlier run is still waiting, a
  ' new dir or attrib request does nothing.
  If My.Computer.FileSystem.FileExists(Form2.WorkDir.Text & "~rundir.bat") Then
   Exit Sub
  End If
  ' File number 1 must be closed before Shell runs the batch, so that every line is on disk.
  FileOpen(1, Form2.WorkDir.Text & "~rundir.bat", OpenMode.Output)
  PrintLine(1, "@echo off")
  If FORM2.Fenster.Text = "2" Then
   ' The first two characters switch the drive, because chdir alone does not change drives in cmd.
   ' For example, "D:\Data\" writes "@D:" and then "@chdir D:\Data\".
   PrintLine(1, "@" & Strings.Left(Form2.Location_b.Text, 2))
   PrintLine(1, "@chdir " & Form2.Location_b.Text)
  Else
   PrintLine(1, "@" & Strings.Left(Form2.Location.Text, 2))
   PrintLine(1, "@chdir " & Form2.Location.Text)
  End If
  PrintLine(1, "@cls")
  ' The typed text is written unchanged as the command line of the batch.
  PrintLine(1, "@" & ToolStripTextBox1.Text.ToString)
  PrintLine(1, "@echo.")
  PrintLine(1, "@pause")
  PrintLine(1, "@del """ & Form2.WorkDir.Text & "~rundir.bat""")
  FileClose(1)
  Call Shell("""" & Form2.WorkDir.Text & "~rundir.bat""", vbNormalFocus)
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "\" Then
  Call Stammordner()
  Exit Sub
 End If
 ' Each ".." level calls Übergeordnet once, up to ten levels; "..\..\.." calls it three times. A
 ' trailing backslash or other spacing does not match these exact strings.
 If ToolStripTextBox1.Text.ToString = ".." Then
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\..\..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\..\..\..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\..\..\..\..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\..\..\..\..\..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 If ToolStripTextBox1.Text.ToString = "..\..\..\..\..\..\..\..\..\.." Then
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Call Übergeordnet()
  Exit Sub
 End If
 ' Unsicher marks relative or malformed input, and any hit shows the full-path message. Test is
 ' also the loop index for the slash scan further down.
 Dim Unsicher As Integer, Test As Integer
 Unsicher = 0
 ' A bare two-character drive such as "C:" becomes "C:\" before the later checks.
 If Len(ToolStripTextBox1.Text.ToString) = 2 Then
  If Strings.Right(ToolStripTextBox1.Text.ToString, 1) = ":" Then
   ToolStripTextBox1.Text = ToolStripTextBox1.Text & "\"
  End If
 End If
 ' Inputs longer than two characters are flagged when they start with ":\", when their second
 ' character is "\" (as in "\\server"), or when "C:" is not followed by "\". A path like
 ' "\Windows" passes and is resolved against the current drive later.
 If Len(ToolStripTextBox1.Text.ToString) > 2 Then
  If Strings.Left(ToolStripTextBox1.Text.ToString, 2) = ":\" Then
   Unsicher = 1
  End If
  If Strings.Right(Strings.Left(ToolStripTextBox1.Text.ToString, 2), 1) = "\" Then
   Unsicher = 1
  End If
  If Strings.Right(Strings.Left(ToolStripTextBox1.Text.ToString, 2), 1) = ":" Then
   If Strings.Right(Strings.Left(ToolStripTextBox1.Text.ToString, 3), 1) = "\" Then
   Else
    Unsicher = 1
   End If
  End If
  ' Right(Left(s, Test), 2) is the pair ending at position Test. So ".." anywhere is rejected, as
  ' in "C:\a\..\b" or "file..txt", and so is "\.\". Web addresses pass through these checks as
  ' well.
  For Test = 1 To Len(ToolStripTextBox1.Text.ToString)
   If Strings.Right(Strings.Left(ToolStripTextBox1.Text.ToString, Test), 2) = ".." Then
    Unsicher = 1
   End If
   If Strings.Right(Strings.Left(ToolStripTextBox1.Text.ToString, Test), 3) = "\.\" Then
    Unsicher = 1
   End If
  Next Test
 End If
 ' This ".\" check runs for every length, including the two-character ".\".
 If Strings.Left(ToolStripTextBox1.Text.ToString, 2) = ".\" Then
  Unsicher = 1
 End If
 If Unsicher = 1 Then
  If FORM2.lang.Text = "1" Then
   Call MsgBox("Please enter the full path.", vbCritical, "Open")
  Else
   Call MsgBox("Bitte geben Sie den gesamten Pfad an.", vbCritical, "Öffnen")
  End If
  Exit Sub
 End If
 Dim URLia As Integer
 URLia = 0
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 4)) = "www." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 5)) = "www0." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 5)) = "www1." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 5)) = "www2." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 5)) = "www3." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 2)) = "m." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 6)) = "mobil." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 7)) = "mobile." Then
  URLia = 2
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 7)) = "http://" Then
  URLia = 1
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 8)) = "https://" Then
  URLia = 1
 End If
 If LCase(Strings.Left(ToolStripTextBox1.Text.ToString, 6)) = "ftp://" Then
   Me.Cursor=Cursors.WaitCursor
  ' If the Individual_FTP setting names an existing file, that program is started without the
  ' address. Otherwise JALMETEC.exe is used.
  If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
  Else
   If My.Computer.FileSystem.FileExists((GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""))) Then
    Call Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), vbNormalFocus)
    Me.Cursor=Cursors.Arrow
    Exit Sub
   End If
  End If
  If FORM2.Fenster.Text = "2" Then
   Call SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location_b.Text)
  Else
   Call SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location.Text)
  End If
  ' The active pane's folder is saved for JALMETEC.exe before it starts, and the address is passed as
  ' its argument.
  Call Shell("""" & My.Application.Info.DirectoryPath & "\JALMETEC.exe"" " & ToolStripTextBox1.Text.ToString, vbNormalFocus)
  Me.Cursor=Cursors.Arrow
  Exit Sub
 End If
  Me.Cursor=Cursors.WaitCursor
 If URLia = 2 Then
  ToolStripTextBox1.Text = "http://" & ToolStripTextBox1.Text.ToString
  URLia = 1
 End If
 ' Typia is 0 for unresolved input, 1 for a file and 2 for a folder. Web addresses keep 0, skip
 ' the existence and slash checks, and reach explorer.exe at the end.
 Dim Typia As Integer, Webia As String
 Typia = 0
 If URLia = 1 Then
  Webia = ToolStripTextBox1.Text.ToString
 Else
  Webia = ToolStripTextBox1.Text.ToString
  ' Only the drive letter is uppercased, so "c:\temp" becomes "C:\temp".
  If Strings.Right(Strings.Left(ToolStripTextBox1.Text.ToString, 3), 2) = ":\" Then
   Webia = UCase(Strings.Left(Webia, 1)) & Strings.Right(Webia, Len(Webia) - 1)
  ElseIf Strings.Left(Webia, 1) = "/" Then
   ' A Linux path is taken whole, with the backslashes the panes use.
   Webia = Replace(Webia, "/", "\")
  Else
   ' Other text is resolved against the selected location. With Location "D:\Data\", "\Tools"
   ' keeps only the drive and gives "D:\Tools", while "Tools" is appended to give "D:\Data\Tools".
   If FORM2.Fenster.Text = "2" Then
    If Strings.Left(ToolStripTextBox1.Text.ToString, 1) = "\" Then
     Webia = Strings.Left(Form2.Location_b.Text, 2) & ToolStripTextBox1.Text.ToString
    Else
     Webia = Form2.Location_b.Text & ToolStripTextBox1.Text.ToString
    End If
   Else
    If Strings.Left(ToolStripTextBox1.Text.ToString, 1) = "\" Then
     Webia = Strings.Left(Form2.Location.Text, 2) & ToolStripTextBox1.Text.ToString
    Else
     Webia = Form2.Location.Text & ToolStripTextBox1.Text.ToString
    End If
   End If
  End If
  If My.Computer.FileSystem.FileExists(Webia) Then
   Typia = 1
  End If
  ' This test comes after the file test, so a name that is a folder ends with Typia 2.
  If My.Computer.FileSystem.DirectoryExists(Webia) Then
   Typia = 2
  End If
  If Typia = 0 Then
  Me.Cursor=Cursors.Arrow
   If FORM2.lang.Text = "1" Then
    Call MsgBox("The path """ & Webia & """ was not found.", vbCritical, "Open")
   Else
    Call MsgBox("Der Pfad """ & Webia & """ wurde nicht gefunden.", vbCritical, "Öffnen")
   End If
   Exit Sub
  End If
 End If
 If Typia = 1 Or Typia = 2 Then
  ' Any "/" left in a resolved local path stops the command with a message. Converted Linux paths
  ' no longer contain one.
  For Test = 1 To Len(Webia)
   If Strings.Right(Strings.Left(Webia, Test), 1) = "/" Then
  Me.Cursor=Cursors.Arrow
    If FORM2.lang.Text = "1" Then
     Call MsgBox("Slashes are not allowed in local path data. Use a backslash (\) to sign path data.", vbCritical, "Open")
    Else
     Call MsgBox("In lokalen Pfadangaben sind keine Schrägstriche erlaubt. Verwenden Sie einen Backslash (\), um Pfade zu kennzeichnen.", vbCritical, "Öffnen")
    End If
    Exit Sub
   End If
  Next Test
 End If
 ' Folders get a trailing backslash before they are stored, which keeps the appends done when
 ' resolving relative input correct.
 If Typia = 2 Then
  If Strings.Right(Webia, 1) = "\" Then
  Else
   Webia = Webia & "\"
  End If
  If FORM2.Fenster.Text = "2" Then
   Form2.Location_b.Text = Webia
  Else
   Form2.Location.Text = Webia
  End If
  Call EinlesenLokal()
 Else
  ' Files and web addresses are passed to explorer.exe in quotes. The cursor is reset only on this
  ' branch, not after EinlesenLokal.
  Call Shell("explorer.exe """ & Webia & """", vbNormalFocus)
  Me.Cursor=Cursors.Arrow
 End If
 End Sub
 ''' <summary>
 ''' When Taste is 1 the window is minimized. Otherwise an open DragDropMenu is closed through
 ''' closeDropDownMenu, or hideMenus is called.
 ''' </summary>
 Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
 On Error Resume Next
 If Taste = 1 Then
  Me.WindowState=FormWindowState.Minimized
 Else
  If DragDropMenu.Visible = True Then
   Call closeDropDownMenu()
  Else
   Call hideMenus()
  End If
 End If
 End Sub
 ''' <summary>
 ''' Click acts only when navOpenedByKey is 1 and a left MouseDown only when it is 0, so one press
 ''' runs NavCDrv4cl once.
 ''' </summary>
 Private Sub NavCDrv4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv4.Click
 On Error Resume Next
 If navOpenedByKey = 1 Then
  Call NavCDrv4cl()
 End If
 End Sub
 Private Sub NavCDrv4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv4.MouseDown
 On Error Resume Next
 If navOpenedByKey = 0 Then
  If e.Button = Windows.Forms.MouseButtons.Left Then
  Else
   Return
  End If
  Call NavCDrv4cl()
 End If
 End Sub
 ''' <summary>
 ''' When navContainerFenster is 2, Fenster becomes "2" and Location_b is set; any other value sets
 ''' "1" and Location. The first two characters of the button text plus "\" become the folder, for
 ''' example "E: Data" gives "E:\". After EinlesenLokal runs, NavContainer is hidden.
 ''' </summary>
 Public Sub NavCDrv4cl()
 On Error Resume Next
 If navContainerFenster = 2 Then
  FORM2.Fenster.Text = "2"
 Else
  FORM2.Fenster.Text = "1"
 End If
 If FORM2.Fenster.Text = "2" Then
  FORM2.Location_b.Text = Strings.Left(NavCDrv4.Text, 2) & "\"
 Else
  FORM2.Location.Text = Strings.Left(NavCDrv4.Text, 2) & "\"
 End If
 Call EinlesenLokal()
 NavContainer.Visible = False
 End Sub
End Class
