' Runs the navigation container, view buttons and context-menu actions of a two-pane file browser.
' Pane 1 (ListView1) lists the local folder held in Form3.locationLocal, and pane 2 (ListView2)
' lists the server path held in Form3.locationServer. Form3.Fenster.Text ("1" or "2") marks the
' active pane, and most routines branch on it. Container handlers first set it from
' navContainerFenster, so that the shared routines Übergeordnet and Stammordner shorten the right
' path. Each navigation step rewrites the path text, calls EinlesenLokal or EinlesenServer to
' reload the list, and then hides NavContainer. Most handlers use On Error Resume Next, so a
' statement that raises an error is skipped and the next one runs.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Betrachten
    Private Sub BetrachtenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BetrachtenToolStripMenuItem.Click

        ' Because of On Error Resume Next, a failing lookup or file call below does not stop the
        ' handler; execution simply continues with the following statement.
        On Error Resume Next

        Dim filename As String

        ' The local checks and the path building only happen when pane 1 is active (Fenster other
        ' than "2").
        If Form3.Fenster.Text = "2" Then
        Else
            ' The handler leaves when the first selected entry has empty text, or when more than
            ' one entry is selected, so only a single named entry is viewed.
            If ListView1.SelectedItems(0).Text = "" Then
                Exit Sub
            End If

            If ListView1.SelectedItems.Count > 1 Then
                Exit Sub
            End If

            ' The full path is the folder text plus the item text, which relies on locationLocal
            ' ending with a separator: "C:\Daten\" & "a.png" gives "C:\Daten\a.png".
            If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) = False Then
                Exit Sub
            End If

            filename = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text

        End If

        ' pic becomes 1 when the name ends in one of the listed image extensions, compared
        ' case-insensitively through LCase. Four-character checks match three-letter extensions
        ' with their dot, and five-character checks match ".jpeg" and ".tiff". For example,
        ' "Foto.JPEG" gives Right(…, 5) = ".JPEG", which lowers to ".jpeg", so pic = 1.
        Dim pic As Integer = 0

        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".bmp" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".dib" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".gif" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".jpg" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".jpe" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 5)) = ".jpeg" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".png" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".tif" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 5)) = ".tiff" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".wmf" Then pic = 1
        If LCase(Microsoft.VisualBasic.Right(filename, 4)) = ".rle" Then pic = 1

        ' Image files open in Form5 inside this program; any other file is handed to an external
        ' program.
        If pic = 1 Then
            Dim stream As FileStream

            Dim fn As String

            If Form3.Fenster.Text = "2" Then
                fn = ListView2.SelectedItems(0).Text
            Else
                fn = Form3.locationLocal.Text & ListView1.SelectedItems(0).Text
            End If

            ' The file is opened for reading only.
            stream = New FileStream(fn, FileMode.Open, FileAccess.Read)
            ' Image.FromStream needs its stream for as long as the image lives. Copying it into a
            ' new Bitmap keeps Form5's picture valid after geladen is disposed and the stream is
            ' closed, so the file is not held open while it is shown.
            Using geladen As Image = Image.FromStream(stream)
                Form5.PictureBox1.Image = New Bitmap(geladen)
            End Using
            stream.Close()
            ' initForm runs before the title is set and before ShowDialog, which blocks this
            ' handler until Form5 is closed.
            Form5.initForm()
            ' With these attribute flags, Dir returns just the file name, also for hidden,
            ' read-only or system files. The title then reads, for example, "a.png - Betrachten".
            Form5.Text = Dir(fn, FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System) & " - " & _
            "Betrachten"
            Form5.ShowDialog()
        Else
            ' Files that are not images are only passed on from the local pane; for pane 2 the
            ' handler ends here.
            If Form3.Fenster.Text = "2" Then
                Exit Sub
            End If
            ' Starts OCEdit.exe from the application folder with the selected local path followed
            ' by the /v switch, giving its window the focus. Because the Wait argument is False,
            ' Shell returns at once instead of waiting for the program.
            Call Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & "" & "/v", AppWinStyle.NormalFocus, False)
        End If

    End Sub

    Private Sub ToolStripButton10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton10.MouseDown
        On Error Resume Next

        ' Only the left mouse button acts; any other button ends the handler.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' navContainerFenster 1 means the container belongs to the local pane; any other value
        ' means the server pane. Fenster is set before Übergeordnet is called, because that
        ' routine reads it to choose which path to shorten.
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
            Übergeordnet()
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
            ' Starting at Len-1 skips a trailing "/". For "/pub/files/", the scan stops at i = 5,
            ' where Left gives "/pub/", which becomes the new path. For "/" alone, the loop from 0
            ' to 1 with Step -1 never runs, so nothing changes and nothing is reloaded.
            For i = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationServer.Text, i), 1) = "/" Then
                    Form3.locationServer.Text = Microsoft.VisualBasic.Left(Form3.locationServer.Text, i)
                    EinlesenServer()
                    Exit Sub
                End If
            Next
        End If

        ' Reached after the local branch, and on the server branch when no earlier "/" was found.
        NavContainer.Visible = False

    End Sub

    'Navigationsleiste - Stammordner
    Private Sub ToolStripButton11_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton11.MouseDown
        On Error Resume Next

        ' Right and middle clicks are ignored, as on the other container buttons.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' The pane is taken from navContainerFenster, and Fenster is set to match, because
        ' Stammordner branches on Fenster.
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
            Stammordner()
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
            ' The server root is the fixed string "/", so there is nothing to compute as on the
            ' local side.
            Form3.locationServer.Text = "/"
            EinlesenServer()
        End If

        NavContainer.Visible = False

    End Sub

    ''' <summary>
    ''' Moves the active pane up to its parent folder and reloads it. The pane is chosen only by
    ''' Fenster, so callers must set Fenster first.
    ''' </summary>
    Sub Übergeordnet()
        On Error Resume Next

        If Form3.Fenster.Text = "2" Then
            ' The path is cut just after the last "/" that lies before the final character. For
            ' "/a/b/" (length 5), i = 4 gives "/a/b", which ends in "b"; i = 3 gives "/a/", which
            ' ends in "/", so the path becomes "/a/".
            For i = Len(Form3.locationServer.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationServer.Text, i), 1) = "/" Then
                    Form3.locationServer.Text = Microsoft.VisualBasic.Left(Form3.locationServer.Text, i)
                    EinlesenServer()
                    Exit Sub
                End If
            Next
        Else
            ' The same backward scan on the local path turns "C:\Daten\Bilder\" into "C:\Daten\".
            ' "C:\" has no earlier backslash, so it stays unchanged and is not reloaded. A "/" of a
            ' Linux path counts as well.
            For i = Len(Form3.locationLocal.Text) - 1 To 1 Step -1
                ' Either separator ends the scan, whichever one lies nearest the end.
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "\" Or Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i), 1) = "/" Then
                    Form3.locationLocal.Text = Microsoft.VisualBasic.Left(Form3.locationLocal.Text, i)
                    EinlesenLokal()
                    Exit Sub
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Goes to the root of the active pane: of the drive in the local path, or "/" on the server.
    ''' </summary>
    Sub Stammordner()
        ' With Resume Next, an error from GetPathRoot does not stop the routine, and EinlesenLokal
        ' still runs on whatever path text is left.
        On Error Resume Next

        ' The server branch reloads pane 2 and returns, so the EinlesenLokal call at the end only
        ' runs for the local pane.
        If Form3.Fenster.Text = "2" Then
            Form3.locationServer.Text = "/"
            EinlesenServer()
            Exit Sub
        Else
            ' Keeps the root of the local path: "C:\Daten\" becomes "C:\", and on Linux "/home/" becomes "/".
            Form3.locationLocal.Text = IO.Path.GetPathRoot(Form3.locationLocal.Text)
        End If

        ' Reloads pane 1 from the root path set above.
        EinlesenLokal()
    End Sub

    Private Sub ToolStripButton18_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton18.MouseDown
        On Error Resume Next

        ' Only a left click switches the view.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' The pane is fixed from navContainerFenster right here, so the Fenster test below always
        ' follows the same branch as this one.
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
        End If

        If Form3.Fenster.Text = "2" Then
            ' SaveSetting stores the choice in the user's Visual Basic program settings in the
            ' registry, under a separate key for each pane. Value 0 records list view, and the
            ' details button below stores 1 under the same key.
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 0)
            ListView2.View = View.List
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 0)
            ListView1.View = View.List
        End If
    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click

    End Sub

    ''' <summary>
    ''' Counterpart of ToolStripButton18: it switches the chosen pane to details view and stores 1
    ''' as its setting.
    ''' </summary>
    Private Sub ToolStripButton19_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton19.MouseDown
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form3.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form3.Fenster.Text = "2"
        End If

        If Form3.Fenster.Text = "2" Then
            ' Key Window2_List_FTP belongs to the server pane, and Window1_List_FTP to the local
            ' pane.
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List_FTP", 1)
            ListView2.View = View.Details
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List_FTP", 1)
            ListView1.View = View.Details
        End If
    End Sub

    ''' <summary>
    ''' Hides the navigation container; the Panel3 mouse handlers close it through this routine.
    ''' </summary>
    Sub hideMenus()
        NavContainer.Visible = False
    End Sub

    Private Sub ToolStripButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton18.Click

    End Sub

    Private Sub Panel3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseDown
        On Error Resume Next
        ' A press of any mouse button on Panel3 closes the container.
        hideMenus()
    End Sub

    Private Sub Panel3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseMove
        On Error Resume Next
        ' A nonzero navOpenedByKey means the container was opened from the keyboard. In that case,
        ' moving the mouse over Panel3 leaves it open, and only a click closes it.
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub NeuEinlesenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuEinlesenToolStripMenuItem.Click
        On Error Resume Next

        ' Re-reads the listing of the active pane, keeping its current path.
        If Form3.Fenster.Text = "2" Then
            EinlesenServer()
        Else
            EinlesenLokal()
        End If

    End Sub

    Private Sub HilfeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HilfeToolStripMenuItem.Click
        On Error Resume Next

        Dim retValue As Object

        ' The wait cursor only covers starting the help program. Shell returns once the program is
        ' launched, and style 1 opens its window normally with focus.
        Me.Cursor = Cursors.WaitCursor
        ' The help program is started from the application folder with the argument "10".
        retValue = Shell("""" & My.Application.Info.DirectoryPath & "\ochelp.exe"" 10", 1)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub NavCDrv2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv2.Click
        On Error Resume Next

        ' NavCDrv2 runs the same routine, NavCDrv2cl, from both Click and MouseDown.
        NavCDrv2cl()
    End Sub

    Private Sub NavCDrv2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv2.MouseDown
        On Error Resume Next

        ' Unlike the items that follow, NavCDrv2's MouseDown accepts only the left button, even
        ' when the container was opened by keyboard.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        NavCDrv2cl()
    End Sub

    Private Sub NavCDrv3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv3.Click
        On Error Resume Next

        NavCDrv3cl()
    End Sub

    Private Sub NavCDrv3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv3.MouseDown
        On Error Resume Next

        ' When the container was opened by keyboard, any mouse button is accepted; otherwise only
        ' the left one is.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        ' Drive items always target the local pane, whatever pane the container was opened for.
        Form3.Fenster.Text = "1"
        ' The first two characters of the item text are taken as the drive, so an item whose text
        ' begins with "E:" sets the path to "E:\".
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv3.Text, 2) & "\"
        EinlesenLokal()
        ' The container is hidden only after the new drive has been listed.
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv4.Click
        On Error Resume Next

        NavCDrv4cl()
    End Sub

    Private Sub NavCDrv4_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv4.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        ' Same steps as NavCDrv3: switch to pane 1, set the drive root from the item text, reload,
        ' then hide the container.
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv4.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv5.Click
        On Error Resume Next

        NavCDrv5cl()
    End Sub

    Private Sub NavCDrv5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv5.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        Form3.Fenster.Text = "1"
        ' A text shorter than two characters yields a shorter prefix, for example "E" gives "E\".
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv5.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv6.Click
        On Error Resume Next

        NavCDrv6cl()
    End Sub

    Private Sub NavCDrv6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv6.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        ' The path is replaced outright, so the previous folder on another drive is not kept.
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv6.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv7.Click
        On Error Resume Next

        NavCDrv7cl()
    End Sub

    Private Sub NavCDrv7_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv7.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        ' EinlesenLokal is called before the container is hidden, so the listing reloads while the
        ' container is still visible.
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv7.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv8.Click
        On Error Resume Next

        NavCDrv8cl()
    End Sub

    Private Sub NavCDrv8_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv8.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        Form3.Fenster.Text = "1"
        ' Left(…, 2) assumes the drive letter and colon lead the item text.
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv8.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv9.Click
        On Error Resume Next

        NavCDrv9cl()
    End Sub

    Private Sub NavCDrv9_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv9.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(NavCDrv9.Text, 2) & "\"
        EinlesenLokal()
        NavContainer.Visible = False
    End Sub

    Private Sub NavCDrv10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv10.Click
        On Error Resume Next

        NavCDrv10cl()
    End Sub

    ''' <summary>
    ''' From NavCDrv10 on, MouseDown keeps the same button rule and then calls the NavCDrvNcl
    ''' routine that the item's Click handler also calls.
    ''' </summary>
    Private Sub NavCDrv10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv10.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv10cl()
    End Sub

    Private Sub NavCDrv11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv11.Click
        On Error Resume Next

        NavCDrv11cl()
    End Sub

    Private Sub NavCDrv11_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv11.MouseDown
        On Error Resume Next

        ' The keyboard flag only relaxes the button check; it does not change what NavCDrv11cl is
        ' given.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv11cl()
    End Sub

    Private Sub NavCDrv12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv12.Click
        On Error Resume Next

        NavCDrv12cl()
    End Sub

    Private Sub NavCDrv12_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv12.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv12cl()
    End Sub

    Private Sub NavCDrv13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv13.Click
        On Error Resume Next

        NavCDrv13cl()
    End Sub

    Private Sub NavCDrv13_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv13.MouseDown
        On Error Resume Next

        ' Same pattern for NavCDrv13: the button gate, then NavCDrv13cl.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv13cl()
    End Sub

    Private Sub NavCDrv14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv14.Click
        On Error Resume Next

        NavCDrv14cl()
    End Sub

    Private Sub NavCDrv14_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv14.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv14cl()
    End Sub

    Private Sub NavCDrv15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv15.Click
        On Error Resume Next

        NavCDrv15cl()
    End Sub

    Private Sub NavCDrv15_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv15.MouseDown
        On Error Resume Next

        ' With navOpenedByKey = 0, a right click on NavCDrv15 ends the handler before NavCDrv15cl
        ' runs.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv15cl()
    End Sub

    Private Sub NavCDrv16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv16.Click
        On Error Resume Next

        NavCDrv16cl()
    End Sub

    Private Sub NavCDrv16_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv16.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv16cl()
    End Sub

    Private Sub NavCDrv17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv17.Click
        On Error Resume Next

        NavCDrv17cl()
    End Sub

    Private Sub NavCDrv17_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv17.MouseDown
        On Error Resume Next

        ' The same gate guards NavCDrv17; no pane or path is set in this handler itself.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv17cl()
    End Sub

    Private Sub NavCDrv18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv18.Click
        On Error Resume Next

        NavCDrv18cl()
    End Sub

    Private Sub NavCDrv18_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv18.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv18cl()
    End Sub

    Private Sub NavCDrv19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv19.Click
        On Error Resume Next

        NavCDrv19cl()
    End Sub

    Private Sub NavCDrv19_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv19.MouseDown
        On Error Resume Next

        ' NavCDrv19 follows the same rule: any button when the container was opened by keyboard,
        ' otherwise the left button only.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv19cl()
    End Sub

    Private Sub NavCDrv20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv20.Click
        On Error Resume Next

        NavCDrv20cl()
    End Sub

    Private Sub NavCDrv20_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv20.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv20cl()
    End Sub

    Private Sub NavCDrv21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv21.Click
        On Error Resume Next

        NavCDrv21cl()
    End Sub

    Private Sub NavCDrv21_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv21.MouseDown
        On Error Resume Next

        ' NavCDrv21 delegates the whole navigation step to NavCDrv21cl.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv21cl()
    End Sub

    Private Sub NavCDrv22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv22.Click
        On Error Resume Next

        NavCDrv22cl()
    End Sub

    Private Sub NavCDrv22_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv22.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv22cl()
    End Sub

    Private Sub NavCDrv23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv23.Click
        On Error Resume Next

        NavCDrv23cl()
    End Sub

    Private Sub NavCDrv23_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv23.MouseDown
        On Error Resume Next

        ' For NavCDrv23, the Click handler and the gated MouseDown both end in NavCDrv23cl.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv23cl()
    End Sub

    Private Sub NavCDrv24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv24.Click
        On Error Resume Next

        NavCDrv24cl()
    End Sub

    Private Sub NavCDrv24_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv24.MouseDown
        On Error Resume Next

        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv24cl()
    End Sub

    Private Sub NavCDrv25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv25.Click
        On Error Resume Next

        NavCDrv25cl()
    End Sub

    Private Sub NavCDrv25_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv25.MouseDown
        On Error Resume Next

        ' NavCDrv25 uses the same gate before calling NavCDrv25cl.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv25cl()
    End Sub

    Private Sub NavCDrv26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv26.Click
        On Error Resume Next

        NavCDrv26cl()
    End Sub

    Private Sub NavCDrv26_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NavCDrv26.MouseDown
        On Error Resume Next

        ' NavCDrv26 works the same way as the other numbered drive items.
        If navOpenedByKey = 0 Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
            Else
                Exit Sub
            End If
        End If

        NavCDrv26cl()
    End Sub

    Private Sub NavCDrv27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NavCDrv27.Click
        On Error Resume Next

        ' A click on NavCDrv27 runs NavCDrv27cl.
        NavCDrv27cl()
    End Sub

End Class
