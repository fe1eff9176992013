' Event handlers and helpers for the main window's folder browser, toolbar menus and launch
' buttons. Most handlers read shared state held as text on Form4 (the current location, the
' language flag "1" for English, the optical-drive flag) and stop early with a bilingual message
' when an action does not apply. Handlers that open other windows first clear the shiftPressed and
' strgPressed flags, often hide the option menus through hideOptionsBar, and then call the target
' form's initForm before showing it. Two timers poll in the background: one resizes the window
' after it is moved far left, the other exits the program when a shared registry flag is set.
Imports System.ComponentModel

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    Private Sub PictureBox8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox8.MouseDown
        'Form7 - Suchtext, Form47 - eingeben

        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        shiftPressed = 0
        strgPressed = 0

        ' The input box starts with the current location, but a search-result view has no real
        ' path, so the box is emptied instead.
        Form47.TextBox1.Text = Form4.Location.Text
        If Form4.Location.Text = "Suchergebnis" Then Form47.TextBox1.Text = ""
        ' The height leaves the same gap below Button1 as above it: with Button1.Top 8 and Height
        ' 24 the form is 8*2+24 = 40 high.
        Form47.Height = Form47.Button1.Top * 2 + Form47.Button1.Height
        Dim statusbarHeight As Integer = 0
        If Statusbar.Visible = True Then statusbarHeight = Statusbar.Height
        ' Places the box under the navigation menu, horizontally offset by half of the spare width
        ' beside Nav; Fix truncates the half, so a spare width of 301 gives 150.
        Form47.Left = Me.Left + Fix((Me.Width - Nav.Width) / 2) + NavMenu.Left
        ' The status bar height is subtracted only when it is visible, so the box lines up under
        ' the menu in both layouts.
        Form47.Top = Me.Top + (Me.Height - leftSpace.Height - Nav.Height - statusbarHeight) + NavMenu.Height + Nav.Height
        ' Timer1 is stopped while initForm runs and restarted afterwards, so its interval starts
        ' counting from the moment the form has been initialised.
        Form47.Timer1.Enabled = False
        Form47.initForm()
        Form47.Timer1.Enabled = True
        Form47.Show()
    End Sub

    Public Sub minimieren()
        'e.g. if touched thumbs area
        On Error Resume Next
        ' When the filter window is registered as open, it is hidden and showWindowAgain records
        ' that it was open before the main window is minimised.
        If regFilterWindow0 = 1 Then
            showWindowAgain = 1
            Form34.Hide()
        End If
        Me.WindowState = FormWindowState.Minimized
        ' Set after minimising, so the next resize event can tell it was caused by this call.
        noResizingOneTime = 1
    End Sub

    Private Sub NewFolderToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewFolderToolStripMenuItem.Click
        'create new folder
        On Error Resume Next
        ' A search-result view has no single folder to create the new folder in.
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This function is not available on search results.", MsgBoxStyle.Information, "New Folder")
            Else
                MsgBox("Diese Funktion ist in Suchergebnissen nicht verfügbar.", MsgBoxStyle.Information, "Neuer Ordner")
            End If
            Exit Sub
        End If

        ' Passes the drive prefix, e.g. "D:" from "D:\Photos\"; checkIfOptical reports its answer
        ' through Form4.isOptical.Text, which is read right after.
        Call checkIfOptical(Strings.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "New Folder")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Neuer Ordner")
            End If
            Exit Sub
        End If

        Form49.initForm()
        Form49.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same checks as the handler above, but this menu entry also clears the modifier flags before
    ''' opening the dialog.
    ''' </summary>
    Private Sub NewFolderToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewFolderToolStripMenuItem1.Click
        'create new folder
        On Error Resume Next
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This function is not available on search results.", MsgBoxStyle.Information, "New Folder")
            Else
                MsgBox("Diese Funktion ist in Suchergebnissen nicht verfügbar.", MsgBoxStyle.Information, "Neuer Ordner")
            End If
            Exit Sub
        End If

        Call checkIfOptical(Strings.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "New Folder")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Neuer Ordner")
            End If
            Exit Sub
        End If


        shiftPressed = 0
        strgPressed = 0
        Form49.initForm()
        Form49.ShowDialog()
    End Sub

    Private Sub ListView1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.LostFocus
        On Error Resume Next
        insideFolderBrowser = 0
    End Sub

    Private Sub OrdnerlöschenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OrdnerlöschenToolStripMenuItem.Click
        On Error Resume Next

        ' Takes the second character of the item text, so an entry such as "C:" is treated as a
        ' drive and never deleted.
        If Strings.Right(Strings.Left(ListView1.SelectedItems(0).Text, 2), 1) = ":" Then Exit Sub 'drive
        ' The parent entry and the two fixed shortcut entries are not real subfolders of the
        ' location and are left alone.
        If ListView1.SelectedItems(0).Text = ".." Or ListView1.SelectedItems(0).Text = "Desktop" Or ListView1.SelectedItems(0).Text = "Bilder" Then
            Exit Sub
        End If
        ' The path is built by plain concatenation, so the location text must already end with a
        ' backslash, e.g. "D:\Photos\" + "Trip".
        If My.Computer.FileSystem.DirectoryExists(Form4.Location.Text + ListView1.SelectedItems(0).Text) = False Then Exit Sub

        'check files
        Dim tmp As String
        Dim t As Integer = 0 'tmp variable
        ' The attribute mask makes Dir$ also return subfolders and hidden, system and read-only
        ' entries, so a folder holding only such items still counts as non-empty.
        tmp = Dir$(Form4.Location.Text + ListView1.SelectedItems(0).Text + "\*.*", FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.ReadOnly)  ' open first file in directory
        Do While tmp <> ""
            ' "." and ".." are returned for every directory and are not counted, so t stays 0 only
            ' for a truly empty folder.
            If tmp = "." Or tmp = ".." Then
            Else
                t = t + 1
            End If
            tmp = Dir$()
        Loop
        ' Deletion is only offered for empty folders; any counted entry leads to the refusal
        ' message instead.
        If t = 0 Then
            'no files, ask
            Dim antwort
            If Form4.lang.Text = "1" Then
                antwort = MsgBox("Do you want to delete this empty folder?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Delete this Folder")
            Else
                antwort = MsgBox("Möchten Sie diesen leeren Ordner löschen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Diesen Ordner löschen")
            End If
            If antwort = MsgBoxResult.Yes Then
            Else
                Exit Sub
            End If
        Else
            If Form4.lang.Text = "1" Then
                MsgBox("This folder contains files. Only empty folders can be deleted.", MsgBoxStyle.Critical, "Delete this Folder")
            Else
                MsgBox("Dieser Ordner enthält Dateien. Es können nur leere Ordner gelöscht werden.", MsgBoxStyle.Critical, "Diesen Ordner löschen")
            End If
            Exit Sub
        End If

        ' RmDir errors are swallowed by On Error Resume Next, so success is judged by checking
        ' afterwards whether the folder still exists.
        RmDir(Form4.Location.Text + ListView1.SelectedItems(0).Text)

        If My.Computer.FileSystem.DirectoryExists(Form4.Location.Text + ListView1.SelectedItems(0).Text) = True Then
            If Form4.lang.Text = "1" Then
                MsgBox("This folder could not be deleted because it is eather read-only or accessed by another application.", MsgBoxStyle.Critical, "Delete this Folder")
            Else
                MsgBox("Dieser Ordner konnte nicht gelöscht werden, weil er entweder schreibgeschützt ist oder eine andere Anwendung darauf zugreift.", MsgBoxStyle.Critical, "Diesen Ordner löschen")
            End If
        End If

        ' The listing is reread whether or not the folder was removed.
        Call EinlesenLaufwerke()
        If soundsOn = 1 Then My.Computer.Audio.Play(My.Application.Info.DirectoryPath + "\Read.wav")
    End Sub

    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        'right-mouse-button menu in folder browser
        On Error Resume Next
        ' Applies the same filter as the delete handler, so the menu only opens for an existing,
        ' deletable subfolder.
        If Strings.Right(Strings.Left(ListView1.SelectedItems(0).Text, 2), 1) = ":" Then e.Cancel = True : Exit Sub 'drive
        If ListView1.SelectedItems(0).Text = ".." Or ListView1.SelectedItems(0).Text = "Desktop" Or ListView1.SelectedItems(0).Text = "Bilder" Then
            e.Cancel = True
            Exit Sub
        End If
        If My.Computer.FileSystem.DirectoryExists(Form4.Location.Text + ListView1.SelectedItems(0).Text) = False Then
            e.Cancel = True
        End If
    End Sub

    Private Sub leftSpace_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles leftSpace.MouseDown
        On Error Resume Next
        hideOptionsBar()
    End Sub

    ''' <summary>
    ''' Hides all three drop-down menus; each menu button hides the other two before showing its
    ''' own, so at most one is visible.
    ''' </summary>
    Public Sub hideOptionsBar()
        On Error Resume Next
        LayoutMenu.Visible = False
        NavMenu.Visible = False
        MainMenu.Visible = False
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' The executable path is wrapped in quotes so spaces in the install directory do not split
        ' it; Shell does not wait, so the wait cursor only covers starting the process.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe"" 50", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        On Error Resume Next
        ' Acts only while moveResize is set; dragging the window more than 200 pixels past the
        ' left edge fills the working area instead.
        If moveResize = 0 Then Exit Sub
        Dim maximize As Integer = 0
        If Me.Left < -200 Then maximize = 1
        If maximize = 1 Then
            Dim workingAreaHeight As Integer
            Dim workingAreaWidth As Integer
            workingAreaWidth = My.Computer.Screen.WorkingArea.Left + My.Computer.Screen.WorkingArea.Width
            workingAreaHeight = My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height
            ' Leaves a margin of half a percent on each side: for a working area at 0,0 of
            ' 1920x1040, Left = 9.6 and Width = 1900.8, rounded to 10 and 1901 when assigned.
            Me.Left = My.Computer.Screen.WorkingArea.Left + workingAreaWidth * 0.005
            Me.Width = My.Computer.Screen.WorkingArea.Width - workingAreaWidth * 0.01
            ' Same margin vertically: Top = 5.2 becomes 5 and Height = 1029.6 becomes 1030.
            Me.Top = My.Computer.Screen.WorkingArea.Top + workingAreaHeight * 0.005
            Me.Height = My.Computer.Screen.WorkingArea.Height - workingAreaHeight * 0.01
        End If
    End Sub

    Private Sub Timer9_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer9.Tick
        'respond to other OC due to program start with another file from the same pc system
        On Error Resume Next
        ' The setting defaults to 0 when absent; when another instance stores 1, this instance
        ' shuts down.
        If GetSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 0) = 1 Then
            Application.Exit() ' dann Form4 und Form6 mit entladen, da Beziehungen
            End
        End If
    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        'Nav
        On Error Resume Next
        ' The button toggles: a second click hides the open menu and returns focus to Button1.
        If NavMenu.Visible = True Then
            NavMenu.Visible = False
            Button1.Focus()
            Exit Sub
        End If
        LayoutMenu.Visible = False
        MainMenu.Visible = False
        NavMenu.Left = Panel4.Left
        NavMenu.Top = Nav.Height
        NavMenu.Visible = True
        ListView1.Focus()
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        'main menu
        On Error Resume Next
        If MainMenu.Visible = True Then
            MainMenu.Visible = False
            Button1.Focus()
            Exit Sub
        End If
        ' The button appears checked when the setting is 0 or missing, and unchecked for any other
        ' value.
        If GetSetting("Operation Center x64 Platform", "Settings", "No_TnCache", 0) = 0 Then ToolStripButton36.Checked = True Else ToolStripButton36.Checked = False
        LayoutMenu.Visible = False
        NavMenu.Visible = False
        MainMenu.Left = Panel4.Left + ToolStripButton8.Width + ToolStripButton32.Width + ToolStripButton7.Margin.Left
        MainMenu.Top = Nav.Height
        ' The menu height is the sum of top margin, height and bottom margin of each of the
        ' sixteen buttons, plus 1.11 times Panel17's height truncated, e.g. a panel of 30 adds 33.
        MainMenu.Height = ToolStripButton10.Margin.Top + ToolStripButton5.Margin.Top + ToolStripButton11.Margin.Top + ToolStripButton12.Margin.Top + ToolStripButton15.Margin.Top + ToolStripButton16.Margin.Top + ToolStripButton4.Margin.Top + ToolStripButton3.Margin.Top + ToolStripButton1.Margin.Top + ToolStripButton2.Margin.Top + ToolStripButton13.Margin.Top + ToolStripButton9.Margin.Top + ToolStripButton14.Margin.Top + ToolStripButton10.Height + ToolStripButton5.Height + ToolStripButton11.Height + ToolStripButton12.Height + ToolStripButton15.Height + ToolStripButton16.Height + ToolStripButton4.Height + ToolStripButton3.Height + ToolStripButton1.Height + ToolStripButton2.Height + ToolStripButton13.Height + ToolStripButton9.Height + ToolStripButton14.Height + ToolStripButton10.Margin.Bottom + ToolStripButton5.Margin.Bottom + ToolStripButton11.Margin.Bottom + ToolStripButton12.Margin.Bottom + ToolStripButton15.Margin.Bottom + ToolStripButton16.Margin.Bottom + ToolStripButton4.Margin.Bottom + ToolStripButton3.Margin.Bottom + ToolStripButton1.Margin.Bottom + ToolStripButton2.Margin.Bottom + ToolStripButton13.Margin.Bottom + ToolStripButton9.Margin.Bottom + ToolStripButton14.Margin.Bottom + ToolStripButton36.Margin.Top + ToolStripButton36.Height + ToolStripButton36.Margin.Bottom + ToolStripButton18.Margin.Top + ToolStripButton18.Height + ToolStripButton18.Margin.Bottom + ToolStripButton17.Margin.Top + ToolStripButton17.Height + ToolStripButton17.Margin.Bottom + Fix(Panel17.Height * 1.11)
        MainMenu.Visible = True
        ToolStrip1.Focus()
    End Sub

    Private Sub ToolStripButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton16.Click
        'print
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        Drucken()
    End Sub

    Private Sub Timer10_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer10.Tick
        'statusbar
        On Error Resume Next
        ' Runs once per start: the timer disables itself, then clears the status text.
        Timer10.Enabled = False
        lastClickedStatus.Text = ""
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        'Diaschau, slideshow
        On Error Resume Next
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        createAbbrechen = 1
        finishSammelkorb()

        ' The count is read after finishSammelkorb runs; with zero or one entry the slideshow list
        ' is replaced by every file in Form4.Dateien, with two or more the existing selection is
        ' kept.
        If Not Form4.Sammelkorb_work.Items.Count > 1 Then
            Form4.Sammelkorb_work.Items.Clear()
            For q As Integer = 0 To Form4.Dateien.Items.Count - 1
                Form4.Sammelkorb_work.Items.Add(Form4.Dateien.Items(q).ToString)
            Next
        End If

        Dim P1 As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

        ' Output mode overwrites any earlier list; each path goes on its own line, and the file is
        ' closed before the external program starts so its contents are written out by then.
        FileOpen(2, P1 & "~slideshow.tmp", OpenMode.Output)
        For p As Integer = 0 To Form4.Sammelkorb_work.Items.Count - 1
            PrintLine(2, Form4.Sammelkorb_work.Items(p).ToString)
        Next
        FileClose(2)

        ' The path is quoted to survive spaces and the /slideshow switch is passed as the only
        ' argument.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /slideshow", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        createAbbrechen = 1
        ' ShowDialog blocks until the dialog closes, so the block set here stays active exactly as
        ' long as the dialog is open.
        setBlockWhileSearch()
        Form8.Close()
        Form9.initForm()
        Form9.ShowDialog()
        unsetBlockWhileSearch()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        On Error Resume Next
        hideOptionsBar()
        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        createAbbrechen = 1
        Form1.initForm()
        ' Opacity is reset to fully opaque before the dialog is shown modally.
        Form1.Opacity = 1
        Form1.ShowDialog()
    End Sub

    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        hideOptionsBar()
        finishSammelkorb()
        ' Only continues when finishSammelkorb leaves at least one entry in the work list.
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub

        shiftPressed = 0
        strgPressed = 0
        minimizeExtraWindows()
        createAbbrechen = 1
        Form14.initForm()
        ' Timer1 is enabled before ShowDialog, because ShowDialog does not return until the dialog
        ' is closed.
        Form14.Timer1.Enabled = True
        Form14.ShowDialog()
    End Sub


#Region " Designer Code "

#End Region

End Class
