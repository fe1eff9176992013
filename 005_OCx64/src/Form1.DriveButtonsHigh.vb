' Handles the drive buttons NavCDrv17 to NavCDrv27 in the navigation container, along with several
' Tools menu entries of the main form. Each drive button has a Click handler and a MouseDown
' handler. The navOpenedByKey flag lets only one of them act, and both call the matching ...cl
' routine. That routine picks the target pane from navContainerFenster, writes the drive root into
' Form2's Location or Location_b field, calls EinlesenLokal and hides the container. The menu
' entries call checkHideMenu, then open a modal form or start a program with Shell, and they share
' state through Form2's text fields such as Fenster, Location, lang and isOptical.
Option Explicit On
Imports System.Security
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the drive shown on NavCDrv17 to the active pane. A navContainerFenster of 2 selects
    ''' pane "2", and any other value, including 0, selects pane "1". The flag is written to
    ''' Form2.Fenster first because the next branch reads it back from there, not from
    ''' navContainerFenster.
    ''' </summary>
    Sub NavCDrv17cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
' Only the first two characters of the caption form the root, so a caption "D: Data" becomes
' "D:\". An empty caption yields just "\".
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv17.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv17.Text, 2) & "\"
End If
' The location field is filled before EinlesenLokal runs. Because of On Error Resume Next, a
' failing step is skipped and the container is still hidden afterwards.
EinlesenLokal()
NavContainer.Visible = False
End Sub
    ''' <summary>
    ''' Acts only when navOpenedByKey is 1. A mouse click raises MouseDown before Click, so this
    ''' gate and the opposite one in MouseDown keep the routine from running twice for one press.
    ''' </summary>
    Private Sub NavCDrv18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv18.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv18cl()
End If
End Sub
    ''' <summary>
    ''' With navOpenedByKey at 0 the drive is chosen as soon as the button is pressed. The empty
    ''' Then branch lets a left press fall through, while right or middle presses leave through Else
    ''' without doing anything.
    ''' </summary>
    Private Sub NavCDrv18_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv18.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv18cl()
End If
End Sub
''' <summary>
''' Same steps as NavCDrv17cl, but reading the caption of NavCDrv18.
''' </summary>
Sub NavCDrv18cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv18.Text, 2) & "\"
Else
' Pane "1" gets the new root in Location, and the other pane's Location_b is left unchanged.
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv18.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv19.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv19cl()
End If
End Sub
    Private Sub NavCDrv19_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv19.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv19cl()
End If
End Sub
''' <summary>
''' Same pattern for NavCDrv19: set the pane flag, write the two-character root plus "\", read in,
''' then hide the container.
''' </summary>
Sub NavCDrv19cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv19.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv19.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv20.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv20cl()
End If
End Sub
    Private Sub NavCDrv20_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv20.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv20cl()
End If
End Sub
''' <summary>
''' Only the field of the chosen pane changes, so switching drives in one pane never alters the path
''' shown in the other.
''' </summary>
Sub NavCDrv20cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv20.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv20.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv21_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv21.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv21cl()
End If
End Sub
    Private Sub NavCDrv21_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv21.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv21cl()
End If
End Sub
''' <summary>
''' Same routine for NavCDrv21. A caption shorter than two characters is used whole, because Left
''' returns the entire string in that case.
''' </summary>
Sub NavCDrv21cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv21.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv21.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv22_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv22.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv22cl()
End If
End Sub
    Private Sub NavCDrv22_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv22.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv22cl()
End If
End Sub
Sub NavCDrv22cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv22.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv22.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv23_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv23.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv23cl()
End If
End Sub
    Private Sub NavCDrv23_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv23.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv23cl()
End If
End Sub
''' <summary>
''' Same routine for NavCDrv23, reading its own caption.
''' </summary>
Sub NavCDrv23cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv23.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv23.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv24_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv24.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv24cl()
End If
End Sub
    Private Sub NavCDrv24_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv24.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv24cl()
End If
End Sub
Sub NavCDrv24cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv24.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv24.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv25_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv25.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv25cl()
End If
End Sub
    Private Sub NavCDrv25_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv25.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv25cl()
End If
End Sub
''' <summary>
''' Same routine for NavCDrv25.
''' </summary>
Sub NavCDrv25cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv25.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv25.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv26_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv26.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv26cl()
End If
End Sub
    Private Sub NavCDrv26_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv26.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv26cl()
End If
End Sub
Sub NavCDrv26cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv26.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv26.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    Private Sub NavCDrv27_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NavCDrv27.Click
On Error Resume Next
If navOpenedByKey = 1 Then
NavCDrv27cl()
End If
End Sub
    Private Sub NavCDrv27_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv27.MouseDown
On Error Resume Next
If navOpenedByKey = 0 Then
If e.Button = MouseButtons.Left Then

Else
Exit Sub
End If
NavCDrv27cl()
End If
End Sub
''' <summary>
''' Last of the drive routines, for NavCDrv27, following the same steps.
''' </summary>
Sub NavCDrv27cl()
On Error Resume Next
If navContainerFenster = 2 Then
Form2.Fenster.Text = "2"
Else
Form2.Fenster.Text = "1"
End If
If Form2.Fenster.Text = "2" Then
Form2.Location_b.Text = Microsoft.VisualBasic.Left(NavCDrv27.Text, 2) & "\"
Else
Form2.Location.Text = Microsoft.VisualBasic.Left(NavCDrv27.Text, 2) & "\"
End If
EinlesenLokal()
NavContainer.Visible = False
End Sub
    ''' <summary>
    ''' Closes the menu through checkHideMenu before the duplicate flow starts.
    ''' </summary>
    Private Sub DuplizierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DuplizierenToolStripMenuItem1.Click
On Error Resume Next
checkHideMenu()
Duplizieren()
End Sub
    Sub Duplizieren()
On Error Resume Next
' The pane flag is copied to Fenster_Copy before any check, so it is updated even when the method
' returns early below.
Form2.Fenster_Copy.Text = Form2.Fenster.Text
If Form2.Fenster.Text = "2" Then
' Returns with no selection, or when the only selected item is the ".." entry. A multi-selection
' that includes ".." passes this check.
If ListView2.SelectedItems.Count = 0 Then Exit Sub
If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems.Item(0).Text = ".." Then Exit Sub
Else
If ListView1.SelectedItems.Count = 0 Then Exit Sub
If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems.Item(0).Text = ".." Then Exit Sub
End If
' Path of the active pane. Its first two characters, such as "E:" from "E:\Backup\", go to
' checkIfOptical, and its answer is read back from Form2.isOptical.
Dim pfad = ""
If Form2.Fenster.Text = "2" Then
pfad = Form2.Location_b.Text
Else
pfad = Form2.Location.Text
End If
checkIfOptical(Microsoft.VisualBasic.Left(pfad, 2))
' A drive flagged "1" is rejected with a message that is in English when Form2.lang is "1" and in
' German otherwise.
If Form2.isOptical.Text = "1" Then
If Form2.lang.Text = "1" Then
MsgBox("The selected drive is read-only.", vbInformation, "Duplicate")
Else
MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", vbInformation, "Duplizieren")
End If
Exit Sub
End If
' The captions are replaced only for English; otherwise Form45 keeps its designer texts. initForm
' runs before ShowDialog, which blocks until the dialog closes.
If Form2.lang.Text = "1" Then Form45.Text = "Duplicate": Form45.Label1.Text = "Duplicating is being prepared...": Form45.Button2.Text = "Cancel"
Form45.PictureBox1.Image = ToolStripButton1.Image
Form45.initForm()
Form45.ShowDialog()
End Sub
    Private Sub DatenrettungToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DatenrettungToolStripMenuItem.Click
On Error Resume Next
checkHideMenu()
Me.Cursor = Cursors.WaitCursor
' The executable path is wrapped in quotes so that an install folder containing spaces still
' parses, and the switch after it selects the tool. Shell returns once the process starts, so the
' wait cursor only covers the launch. If the launch fails, On Error Resume Next still lets the
' cursor reset.
Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /datenrettung", vbNormalFocus)
Me.Cursor = Cursors.Arrow
End Sub
    Private Sub DatenmengenUmrechnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenmengenUmrechnenToolStripMenuItem.Click
On Error Resume Next
checkHideMenu()
' initForm prepares Form53 before it is shown modally.
Form53.initForm()
Form53.ShowDialog()
End Sub
    Private Sub DownloadManagerToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DownloadManagerToolStripMenuItem.Click
On Error Resume Next
checkHideMenu()
Me.Cursor = Cursors.WaitCursor
' Same launch pattern as the data recovery entry, but with the /download switch.
Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /download", vbNormalFocus)
Me.Cursor = Cursors.Arrow
End Sub
    Private Sub AudioAufzeichnenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AudioAufzeichnenToolStripMenuItem.Click
On Error Resume Next
checkHideMenu()
Me.Cursor = Cursors.WaitCursor
' Same launch pattern, with the /audiorec switch.
Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /audiorec", vbNormalFocus)
Me.Cursor = Cursors.Arrow
End Sub
    Private Sub ScreenCaptureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ScreenCaptureToolStripMenuItem.Click
On Error Resume Next
checkHideMenu()
Me.Cursor = Cursors.WaitCursor
' Same launch pattern, with the /capture switch.
Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /capture", vbNormalFocus)
Me.Cursor = Cursors.Arrow
End Sub
    Private Sub ProgrammDeinstallierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammDeinstallierenToolStripMenuItem.Click
On Error Resume Next
Me.Cursor = Cursors.WaitCursor
checkHideMenu()
' Opens the Windows Programs and Features page of the Control Panel through rundll32. Here the
' cursor changes before checkHideMenu runs.
Shell("rundll32.exe shell32.dll, Control_RunDLL appwiz.cpl,,0", vbNormalFocus)
Me.Cursor = Cursors.Arrow
End Sub
    Private Sub SystemsteuerungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SystemsteuerungToolStripMenuItem.Click
On Error Resume Next
Me.Cursor = Cursors.WaitCursor
checkHideMenu()
' Starts control.exe with no arguments, which opens the Windows Control Panel.
Shell("control.exe", vbNormalFocus)
Me.Cursor = Cursors.Arrow
End Sub
Public Sub DateiMitEditorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiMitEditorToolStripMenuItem.Click
On Error Resume Next
Me.Cursor = Cursors.WaitCursor
checkHideMenu()
' Starts OCEdit.exe from the program folder without a file argument, so the current selection is
' not passed to it.
Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe""", vbNormalFocus)
Me.Cursor = Cursors.Arrow

End Sub
End Class
