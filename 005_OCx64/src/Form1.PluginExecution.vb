' Launches external plug-ins, and routes the form's menu, toolbar, timer and drag events to shared
' routines. ExecutePlugin finds a plug-in descriptor whose name line matches the caption of the
' clicked menu item. It writes a transfer file holding the active pane's folder and its selected
' entries, then starts the plug-in's executable. Most handlers read Form2.Fenster, where "2"
' selects the second pane (ListView2 with Form2.Location_b) and anything else selects ListView1
' with Form2.Location. Several handlers set a timer instead of working directly, so the work runs
' on a later tick. The bordered grip controls forward their mouse events to the matching resize
' handlers.
Imports System.IO
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits Form

    ''' <summary>
    ''' Scans the plug-in folder for descriptor files and compares each descriptor's name line with
    ''' fname2. A match whose executable exists jumps to gefunden. A match whose executable is
    ''' missing leaves the loop and shows the same message as when no descriptor matches at all. The
    ''' cursor stays a wait cursor until one of the two exits resets it.
    ''' </summary>
    Sub ExecutePlugin(fname2 As String)
        ' Errors are skipped, not raised. If a descriptor has too few lines, a failed LineInput
        ' leaves that variable holding whatever the previous descriptor set.
        On Error Resume Next
        Dim fv1 As String
        Dim fv, pname, pfile, pdesc, pver, typ As String
        Dim t As String
        Me.Cursor = Cursors.WaitCursor
        Dim execdir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\Plug-Ins\"


        ' Dir with a pattern starts the listing, and each later Dir() with no argument returns the
        ' next match, or "" when there are none left. No other Dir call may run inside this loop,
        ' or the listing restarts.
        fv = Dir(execdir & "*.ocpl")
        Do While fv <> ""
            ' File number 1 is reused for every descriptor and for the transfer file, so each
            ' branch closes it before the next FileOpen.
            FileOpen(1, execdir & fv, OpenMode.Input)
            t = LineInput(1)
            ' The first line must be this exact header. Any other file is closed and skipped
            ' through ueber1 without reading further.
            If t <> "#Operation Center Plug-In/Platform x64" Then
                FileClose(1)
                GoTo ueber1
            End If
            ' After the header, a descriptor has six lines in fixed order: description, name,
            ' executable path, version, type and one further line. Only the name and the
            ' executable path are used here.
            pdesc = LineInput(1)
            pname = LineInput(1)
            pfile = LineInput(1)
            pver = LineInput(1)
            typ = LineInput(1)
            fv1 = LineInput(1)
            FileClose(1)

            ' The comparison is with the menu item's caption, so a descriptor's name line must
            ' match the caption text exactly to be found.
            If pname = fname2 Then
                If My.Computer.FileSystem.FileExists(pfile) Then
                    GoTo gefunden
                Else
                    Exit Do
                End If

            End If
ueber1:
            fv = Dir()
        Loop
        'Anwendung nicht gefunden
        Me.Cursor = Cursors.Arrow
        If Form2.lang.Text = "1" Then
            MsgBox("The plug-in could not be executed. It may be damaged or has been developed for an earlier version of Operation Center.", MsgBoxStyle.Information, "Plug-In")
        Else
            MsgBox("Das Plug-In konnte nicht aufgerufen werden. Möglicherweise ist es beschädigt oder wurde für eine frühere Version von Operation Center entwickelt.", MsgBoxStyle.Information, "Plug-In")
        End If
        Exit Sub
' The transfer file goes in the Temp subfolder and takes the descriptor's name minus its last five
' characters, which is the ".ocpl" extension. For example, "viewer.ocpl" becomes "viewer.tmp". The
' Temp folder must already exist, because no folder is created here.
gefunden:
        'Informations-Datei erzeugen
        FileOpen(1, execdir & "Temp\" & Strings.Left(fv, Len(fv) - 5) & ".tmp", OpenMode.Output)
        ' Transfer file layout: a header line, then the active pane's folder path, then one line
        ' per selected entry, then an end marker. Every line is written before Shell starts the
        ' plug-in, so the file is complete when the plug-in runs.
        PrintLine(1, "#Operation Center Plug-In/Platform x64 -- Information Transfer File")
        If Form2.Fenster.Text = "2" Then
            PrintLine(1, Form2.Location_b.Text)
        Else
            PrintLine(1, Form2.Location.Text)
        End If
        If Form2.Fenster.Text = "2" Then
            ' Entries are written in SelectedItems order. With nothing selected, the file holds
            ' only the header, the folder path and the end marker.
            For i As Integer = 0 To ListView2.SelectedItems.Count - 1

                PrintLine(1, ListView2.SelectedItems(i).Text)

            Next
        Else
            For i As Integer = 0 To ListView1.SelectedItems.Count - 1

                PrintLine(1, ListView1.SelectedItems(i).Text)

            Next
        End If

        PrintLine(1, "#End_of_File")
        FileClose(1)
        ' pfile is passed to Shell unquoted, exactly as read from the descriptor.
        Shell(pfile, AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow

    End Sub
    ''' <summary>
    ''' Each plug-in menu item passes its own caption as the plug-in name. Renaming a menu item
    ''' therefore changes which descriptor it launches.
    ''' </summary>
    Private Sub PluginE4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginE4ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginE4ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginE5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginE5ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginE5ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginD4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginD4ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginD4ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginD5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginD5ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginD5ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginK1ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK1ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginK2ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK2ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK3ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginK3ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK3ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK4ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginK4ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK4ToolStripMenuItem.Text)
    End Sub

    Private Sub PluginK5ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PluginK5ToolStripMenuItem.Click
        On Error Resume Next
        ExecutePlugin(PluginK5ToolStripMenuItem.Text)
    End Sub

    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        Kopieren()
    End Sub

    Private Sub VerschiebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerschiebenToolStripMenuItem.Click
        On Error Resume Next
        Verschieben()
    End Sub

    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        Löschen()
    End Sub

    Private Sub UmbenennenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        Umbenennen()
    End Sub

    ''' <summary>
    ''' Only the active pane's list is checked. With an empty selection, or a selection of just the
    ''' ".." parent entry, nothing happens.
    ''' </summary>
    Private Sub SicherLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SicherLöschenToolStripMenuItem.Click
        On Error Resume Next
        ' The active-pane marker is copied into Fenster_Copy before anything else runs.
        Form2.Fenster_Copy.Text = Form2.Fenster.Text
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = ".." Then Exit Sub
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = ".." Then Exit Sub
        End If
        Dim s As String
        secPathCheck()
        ' The marker is saved before secPathCheck and before the menu is hidden, then written
        ' back. This makes focus, and the later SicherLöschen call, use the pane that was active
        ' when the item was clicked.
        s = Form2.Fenster.Text
        MainMenu.Visible = False
        Form2.Fenster.Text = s
        If s = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        SicherLöschen()

    End Sub

    Private Sub ToolStrip8_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip8.ItemClicked

    End Sub
    ''' <summary>
    ''' regForm51 and unregForm51 only set the shared flag form51isReg to 1 or 0. Code that reads
    ''' the flag depends on these two being called in pairs.
    ''' </summary>
    Sub regForm51()
        form51isReg = 1
    End Sub
    Sub unregForm51()
        form51isReg = 0
    End Sub
    ''' <summary>
    ''' Turning the timer off and on again restarts its interval, so repeated clicks set up a single
    ''' deferred tick rather than several.
    ''' </summary>
    Private Sub MehrfachVorhandeneDateienAuffindenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MehrfachVorhandeneDateienAuffindenToolStripMenuItem.Click
        On Error Resume Next
        Timer16.Enabled = False
        Timer16.Enabled = True
    End Sub
    ''' <summary>
    ''' Disabling the timer first makes this a one-shot tick.
    ''' </summary>
    Private Sub Timer16_Tick(sender As Object, e As EventArgs) Handles Timer16.Tick
        On Error Resume Next
        Timer16.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        If Form2.Fenster.Text = "2" Then
            ' The active folder is appended directly after "/multiplefiles" with no space. For
            ' example, "C:\Data\" gives "...\OCx64Ext.exe /multiplefilesC:\Data\". execStr is set
            ' before Timer3 is enabled, so the value is in place by the time that timer ticks.
            execStr = My.Application.Info.DirectoryPath & "\OCx64Ext.exe /multiplefiles" & Form2.Location_b.Text
        Else
            execStr = My.Application.Info.DirectoryPath & "\OCx64Ext.exe /multiplefiles" & Form2.Location.Text
        End If
        Timer3.Enabled = True
    End Sub

    Private Sub SpeicherbedarfBerechnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpeicherbedarfBerechnenToolStripMenuItem.Click
        On Error Resume Next
        speicherbedarfErmitteln()
    End Sub

    ''' <summary>
    ''' Folders are recognised by the type column (subitem 2) reading "Ordner" or "Folder", so both
    ''' interface languages are covered. The ".." entry moves up a level. Any other folder opens
    ''' inside the pane. Files open through the shell.
    ''' </summary>
    Private Sub ÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then

            If ListView2.SelectedItems(0).Text = "" Then Exit Sub
            If ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
                If ListView2.SelectedItems(0).Text = ".." Then
                    ÜbergeordneterOrdnerToolStripMenuItem_Click(Me, e)
                Else
                    ' The pane path must end with a backslash, because the folder name and a new
                    ' trailing backslash are appended to it. For example, "C:\Data\" plus "Docs"
                    ' becomes "C:\Data\Docs\", and the list is then read again.
                    Form2.Location_b.Text = Form2.Location_b.Text & ListView2.SelectedItems(0).Text & "\"
                    EinlesenLokal()
                    Exit Sub
                End If
            End If


            Me.Cursor = Cursors.WaitCursor
            ' The full path is wrapped in double quotes, so names with spaces reach the shell as
            ' one argument.
            Shell("explorer """ & Form2.Location_b.Text & ListView2.SelectedItems(0).Text & """", AppWinStyle.NormalFocus)

        Else

            If ListView1.SelectedItems(0).Text = "" Then Exit Sub
            If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
                If ListView1.SelectedItems(0).Text = ".." Then
                    ÜbergeordneterOrdnerToolStripMenuItem_Click(Me, e)
                Else
                    Form2.Location.Text = Form2.Location.Text & ListView1.SelectedItems(0).Text & "\"
                    EinlesenLokal()
                    Exit Sub
                End If
            End If
            Me.Cursor = Cursors.WaitCursor
            Shell("explorer """ & Form2.Location.Text & ListView1.SelectedItems(0).Text & """", AppWinStyle.NormalFocus)

        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Folders are rejected using the same type-column test as ÖffnenToolStripMenuItem_Click. Only
    ''' files reach the system "Open with" dialog.
    ''' </summary>
    Private Sub ÖffnenmitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÖffnenmitToolStripMenuItem.Click
        On Error Resume Next
        If Form2.Fenster.Text = "2" Then

            If ListView2.SelectedItems(0).Text = "" Then Exit Sub
            If ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(0).SubItems(2).Text = "Folder" Then
                Exit Sub
            End If

            Me.Cursor = Cursors.WaitCursor
            Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & Form2.Location_b.Text & ListView2.SelectedItems(0).Text, AppWinStyle.NormalFocus)

        Else

            If ListView1.SelectedItems(0).Text = "" Then Exit Sub
            If ListView1.SelectedItems(0).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(0).SubItems(2).Text = "Folder" Then
                Exit Sub
            End If
            Me.Cursor = Cursors.WaitCursor
            Shell("RUNDLL32.EXE shell32.dll,OpenAs_RunDLL " & Form2.Location.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)

        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    ''' <summary>
    ''' Key presses in the text box go through the same hotkey routine. Key releases are forwarded
    ''' as if they came from ListView1.
    ''' </summary>
    Private Sub RichTextBox1_KeyDown(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyDown
        On Error Resume Next
        hotkey(e.KeyCode)
    End Sub

    Private Sub RichTextBox1_KeyUp(sender As Object, e As KeyEventArgs) Handles RichTextBox1.KeyUp
        On Error Resume Next
        ListView1_KeyUp(Me, e)
    End Sub

    ''' <summary>
    ''' Releasing the bottom grip restores the colour gradient.
    ''' </summary>
    Private Sub Mover_B_MouseUp(sender As Object, e As MouseEventArgs) Handles Mover_B.MouseUp
        On Error Resume Next
        showColorGradientAgain()
    End Sub

    Private Sub Mover_B_Paint(sender As Object, e As PaintEventArgs) Handles Mover_B.Paint
    End Sub

    Private Sub Mover_Bb_Click(sender As Object, e As EventArgs) Handles Mover_Bb.Click

    End Sub

    ''' <summary>
    ''' Each bordered "b" grip forwards its MouseDown and MouseMove to the handler of the matching
    ''' edge or corner. A drag on either control therefore resizes the form in the same way.
    ''' </summary>
    Private Sub Mover_Bb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Bb.MouseDown
        On Error Resume Next
        Mover_B_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Bb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Bb.MouseMove
        On Error Resume Next
        Mover_B_MouseMove(Me, e)
    End Sub

    Private Sub Mover_Lb_Click(sender As Object, e As EventArgs) Handles Mover_Lb.Click

    End Sub

    Private Sub Mover_Lb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Lb.MouseDown
        On Error Resume Next
        Mover_L_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Lb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Lb.MouseMove
        On Error Resume Next
        Mover_L_MouseMove(Me, e)
    End Sub

    Private Sub Mover_Rb_Click(sender As Object, e As EventArgs) Handles Mover_Rb.Click

    End Sub

    Private Sub Mover_Rb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Rb.MouseDown
        On Error Resume Next
        Mover_R_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Rb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Rb.MouseMove
        On Error Resume Next
        Mover_R_MouseMove(Me, e)
    End Sub

    Private Sub Mover_Tb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_Tb.MouseDown
        On Error Resume Next
        Mover_T_MouseDown(Me, e)
    End Sub

    Private Sub Mover_Tb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_Tb.MouseMove
        On Error Resume Next
        Mover_T_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BL2b_Click(sender As Object, e As EventArgs) Handles Mover_BL2b.Click

    End Sub

    Private Sub Mover_BL2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BL2b.MouseDown
        On Error Resume Next
        Mover_BL2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BL2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BL2b.MouseMove
        On Error Resume Next
        Mover_BL2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TL2b_Click(sender As Object, e As EventArgs) Handles Mover_TL2b.Click

    End Sub

    Private Sub Mover_TL2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TL2b.MouseDown
        On Error Resume Next
        Mover_TL2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TL2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TL2b.MouseMove
        On Error Resume Next
        Mover_TL2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BR2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BR2b.MouseDown
        On Error Resume Next
        Mover_BR2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BR2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BR2b.MouseMove
        On Error Resume Next
        Mover_BR2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TR2b_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TR2b.MouseDown
        On Error Resume Next
        Mover_TR2_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TR2b_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TR2b.MouseMove
        On Error Resume Next
        Mover_TR2_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BLb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BLb.MouseDown
        On Error Resume Next
        Mover_BL_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BLb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BLb.MouseMove
        On Error Resume Next
        Mover_BL_MouseMove(Me, e)
    End Sub

    Private Sub Mover_BRb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_BRb.MouseDown
        On Error Resume Next
        Mover_BR_MouseDown(Me, e)
    End Sub

    Private Sub Mover_BRb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_BRb.MouseMove
        On Error Resume Next
        Mover_BR_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TLb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TLb.MouseDown
        On Error Resume Next
        Mover_TL_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TLb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TLb.MouseMove
        On Error Resume Next
        Mover_TL_MouseMove(Me, e)
    End Sub

    Private Sub Mover_TRb_MouseDown(sender As Object, e As MouseEventArgs) Handles Mover_TRb.MouseDown
        On Error Resume Next
        Mover_TR_MouseDown(Me, e)
    End Sub

    Private Sub Mover_TRb_MouseMove(sender As Object, e As MouseEventArgs) Handles Mover_TRb.MouseMove
        On Error Resume Next
        Mover_TR_MouseMove(Me, e)
    End Sub

    ''' <summary>
    ''' Only a left-button press acts. The press runs the tree-view menu handler at MouseDown, not
    ''' on click.
    ''' </summary>
    Private Sub ToolStripButton32_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton32.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        BaumansichtToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Same left-button-only rule, here running the FTP menu handler.
    ''' </summary>
    Private Sub ToolStripButton33_MouseDown(sender As Object, e As MouseEventArgs) Handles ToolStripButton33.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        FTPToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' Runs only while MoveResize is non-zero. It acts when the form has been pushed more than 200
    ''' pixels past the left edge, and then places the form back inside the working area with
    ''' margins.
    ''' </summary>
    Private Sub Timer17_Tick(sender As Object, e As EventArgs) Handles Timer17.Tick
        On Error Resume Next
        If MoveResize = 0 Then Exit Sub
        Dim t1 As Integer = 0
        If Me.Left < -200 Then t1 = 1


        If t1 = 1 Then
            ' mx1 and my1 are the right and bottom edges of the working area. The margins are 0.5%
            ' of these edges, not of the width and height.
            Dim mx1 As Integer = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            Dim my1 As Integer = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height

            ' Example with a working area of 0,0,1920x1040: Left = 9.6 → 10, Width = 1920 − 19.2 →
            ' 1901, Top = 5.2 → 5, Height = 1040 − 10.4 → 1030. Each Double is rounded when it is
            ' assigned to the integer property.
            Me.Left = My.Computer.Screen.WorkingArea.Left + mx1 * 0.005
            Me.Width = My.Computer.Screen.WorkingArea.Width - mx1 * 0.01
            Me.Top = My.Computer.Screen.WorkingArea.Top + my1 * 0.005
            Me.Height = My.Computer.Screen.WorkingArea.Height - my1 * 0.01
            Exit Sub
        End If

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub
    ''' <summary>
    ''' The grab position inside the splitter panel is stored once, at MouseDown. MouseMove measures
    ''' against it and never updates it.
    ''' </summary>
    Private Sub Panel16_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel16.MouseDown
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        oldX = e.X
    End Sub

    Private Sub Panel16_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel16.MouseMove
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        oldX0 = e.X

        ' A 2-pixel dead zone ignores jitter. oldX does not need updating because
        ' leftContainer_Resize keeps Panel16 on the container's right edge. Example: grab at x=3
        ' and move 10 px right, so e.X=13 and oldX−e.X=−10. The width grows by 10, the panel moves
        ' along, and e.X returns to 3.
        If oldX - e.X < -2 Or oldX - e.X > 2 Then
            ' The minimum width is four toolbar-button widths, truncated. A 24-pixel button gives
            ' 96. A drag below that clamps to the minimum and calls resizingQuickview once.
            ' Further drags at the minimum exit early.
            If leftContainer.Width - (oldX - e.X) < Fix(ToolStripButton1.Width * 4) Then

                If leftContainer.Width = Fix(ToolStripButton1.Width * 4) Then Exit Sub
                leftContainer.Width = Fix(ToolStripButton1.Width * 4)
                resizingQuickview()

            Else
                leftContainer.Width = leftContainer.Width - (oldX - e.X)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Keeps the splitter panel on the container's right edge. Panel10 starts after Label7 and
    ''' fills the rest of Panel8's width.
    ''' </summary>
    Private Sub leftContainer_Resize(sender As Object, e As EventArgs) Handles leftContainer.Resize
        On Error Resume Next
        Panel16.Left = leftContainer.Width - Panel16.Width
        Panel10.Left = Label7.Width
        Panel10.Width = Panel8.Width - Panel10.Left
    End Sub

    ''' <summary>
    ''' The bookmark width is stored as a fraction of Nav's width, not in pixels. For example,
    ''' 300/1200 is saved as 0.25.
    ''' </summary>
    Private Sub Panel16_MouseUp(sender As Object, e As MouseEventArgs) Handles Panel16.MouseUp
        On Error Resume Next
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Dim skal As Double


        skal = leftContainer.Width / Nav.Width
        SaveSetting("Operation Center x64 Platform", "Settings", "Bookmarks_Width", skal)
        ' With no stored value the default is 2, so the file panes are realigned only when the
        ' Layout setting is explicitly 1. resizing(0) runs in every case.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            DateifensterAusrichtenToolStripMenuItem_Click(Me, e)
        End If
        resizing(0)
    End Sub

    Private Sub FotoverwaltungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FotoverwaltungToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor

        ' A custom photo program from the settings wins when it is set and the file exists.
        ' Otherwise LorriBex opens on the active pane's folder.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "") = "" Then
        Else
            ' The custom program is started with no arguments. If its path is set but the file is
            ' missing, the code falls through to the bundled program.
            If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", "")) Then
                Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_Fotoverwaltung", ""), AppWinStyle.NormalFocus)

                Me.Cursor = Cursors.Arrow
                Exit Sub
            End If
        End If

        If Form2.Fenster.Text = "2" Then

            ' The bundled executable's path is quoted. The active pane's folder follows it
            ' unquoted as the argument.
            Shell("""" & My.Application.Info.DirectoryPath & "\LorriBex.exe"" " & Form2.Location_b.Text, AppWinStyle.NormalFocus)

        Else

            Shell("""" & My.Application.Info.DirectoryPath & "\LorriBex.exe"" " & Form2.Location.Text, AppWinStyle.NormalFocus)

        End If

        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' One-shot tick: the timer disables itself before running the update check, so the check runs
    ''' once per enable.
    ''' </summary>
    Private Sub Timer18_Tick(sender As Object, e As EventArgs) Handles Timer18.Tick
        On Error Resume Next
        Timer18.Enabled = False
        AufAktualisierungenPrüfenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub FeedbackSendenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FeedbackSendenToolStripMenuItem.Click
        On Error Resume Next
        ' A stored value of 9 is the state in which the message says internal Internet access is
        ' turned off. The default of 0 allows the feedback tool to start.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", 0) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Send Feedback")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "Feedback senden")
            End If
            Exit Sub
        End If


        Me.Cursor = Cursors.WaitCursor

        ' The feedback helper starts from the application directory with the /feedback switch.
        ' Only the executable path is quoted.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /feedback", AppWinStyle.NormalFocus)

        Me.Cursor = Cursors.Arrow
    End Sub


End Class
