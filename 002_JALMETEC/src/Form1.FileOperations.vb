' Event handlers and file actions for a two-pane file manager form: ListView1 lists the local
' folder and ListView2 lists the server folder. State shared between handlers lives in Form3 text
' fields: Fenster selects the active pane ("1" local, "2" server), locationLocal and
' locationServer hold the current paths, lang "1" picks English messages over German, and
' isOptical carries the result of checkIfOptical. Delete, copy, rename and new-folder actions
' first check the selection and refuse read-only optical drives, then call initForm on a dialog
' form before ShowDialog. A timer polls the drive list and the stored font size, and each routine
' uses On Error Resume Next, so a failing statement is skipped.
Imports Microsoft.Win32

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region "Functions Code"
    ''' <summary>
    ''' Deletes the selection of the active pane after confirmation; the deletion itself runs in
    ''' Form7, which is told the pane by initForm(1) for server and initForm(0) for local.
    ''' </summary>
    Public Sub Löschen()
        On Error Resume Next
        ' Records the pane the operation started from, before prepareFileOPsMini runs.
        Form3.Fenster_Copy.Text = Form3.Fenster.Text
        prepareFileOPsMini()
        If Form3.Fenster.Text = "2" Then
            ' The ".." parent entry is removed from the selection so it is never offered for
            ' deletion; if it was the only selected item the count drops to zero and the routine
            ' exits.
            For f = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(f).Text = ".." Then
                    ListView2.SelectedItems(f).Selected = False
                End If
            Next
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
        Else
            For f = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(f).Text = ".." Then
                    ListView1.SelectedItems(f).Selected = False
                End If
            Next
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            ' Takes the drive part of the local path, e.g. "D:\Music\" gives "D:", and reads the
            ' answer back from Form3.isOptical.
            checkIfOptical(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Delete")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Löschen")
                End If
                Exit Sub
            End If
        End If
        Dim chk As Integer
        chk = 0
        ' Only the local pane is checked: each name is joined to locationLocal, which ends in "\"
        ' (e.g. "C:\" & "a.txt" gives "C:\a.txt"); one name that is neither a file nor a folder
        ' sets chk and stops the loop.
        If Form3.Fenster.Text = "1" Then
            For f = 0 To ListView1.SelectedItems.Count - 1
                Dim dt
                dt = 0
                If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(f).Text) Then dt = 1
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(f).Text) Then dt = 1
                If dt = 0 Then
                    chk = 1
                    Exit For
                End If
            Next
        End If
        ' If any selected entry has vanished since the list was read, the whole deletion is
        ' cancelled rather than deleting only part of it.
        If chk = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("At least one of the selected objects does not exist anymore. The process was canceled.", MsgBoxStyle.Critical, "Delete")
            Else
                MsgBox("Mindestens eines der ausgewählten Objekte existiert nicht mehr. Der Vorgang wurde abgebrochen.", MsgBoxStyle.Critical, "Löschen")
            End If
        Else
            Dim docount, folcount, mdirecount As Integer
            docount = 0
            folcount = 0
            mdirecount = 0
            Dim mdirectory(30000) As String
            Dim pcount As Integer
            pcount = 0
            If Form3.Fenster.Text = "2" Then
                Dim message As String
                Dim systxt As String
                ' The question names the item for a single selection and gives a count otherwise,
                ' e.g. 3 items give "Do you want to delete these 3 Objects?".
                If Form3.lang.Text = "1" Then
                    systxt = "Delete"
                    message = "Do you want to delete "
                    If ListView2.SelectedItems.Count = 1 Then
                        message = message & Chr(34) & ListView2.SelectedItems(0).Text & Chr(34) & "?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                    Else
                        message = message & "these " & ListView2.SelectedItems.Count.ToString & " Objects?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                    End If
                Else
                    systxt = "Löschen"
                    message = "Möchten Sie "
                    If ListView2.SelectedItems.Count = 1 Then
                        message = message & Chr(34) & ListView2.SelectedItems(0).Text & Chr(34) & " löschen?" & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                    Else
                        message = message & "diese " & ListView2.SelectedItems.Count.ToString & " Objekte löschen?" & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich."
                    End If
                End If
                Dim cvar As MsgBoxResult
                cvar = MsgBox(message, MsgBoxStyle.Question + MsgBoxStyle.YesNo, systxt)
                ' Answering No leaves everything unchanged; Yes hands over to Form7 in server
                ' mode.
                If cvar = vbNo Then Exit Sub
                'FRAGE ENDE
                Form7.initForm(1)
                Form7.ShowDialog()
            Else
                Dim message As String
                Dim systxt As String
                If Form3.lang.Text = "1" Then
                    systxt = "Delete"
                    message = "Do you want to delete "
                    If ListView1.SelectedItems.Count = 1 Then
                        message = message & Chr(34) & ListView1.SelectedItems(0).Text & Chr(34) & "?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                    Else
                        message = message & "these " & ListView1.SelectedItems.Count.ToString & " Objects?" & vbCrLf & "Recovering from the Recycle Bin is not possible."
                    End If
                Else
                    systxt = "Löschen"
                    message = "Möchten Sie "
                    ' The German text for the local pane ends after the question, with no second
                    ' line about the Recycle Bin.
                    If ListView1.SelectedItems.Count = 1 Then
                        message = message & Chr(34) & ListView1.SelectedItems(0).Text & Chr(34) & " löschen?"
                    Else
                        message = message & "diese " & ListView1.SelectedItems.Count.ToString & " Objekte löschen?"
                    End If
                End If
                Dim cvar As MsgBoxResult
                cvar = MsgBox(message, MsgBoxStyle.Question + MsgBoxStyle.YesNo, systxt)
                ' Answering No leaves everything unchanged; Yes hands over to Form7 in local mode.
                If cvar = vbNo Then Exit Sub
                'FRAGE ENDE
                Form7.initForm(0)
                Form7.ShowDialog()
            End If
        End If
    End Sub

#End Region

#Region "Form Code"
    ''' <summary>
    ''' Any click on the form background closes the open menus.
    ''' </summary>
    Private Sub Form1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        On Error Resume Next
        hideMenus()
    End Sub
    Private Sub Form1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove
        On Error Resume Next
        ' While navOpenedByKey is nonzero, a menu opened from the keyboard stays open when the
        ' mouse moves.
        If navOpenedByKey = 0 Then
            hideMenus()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub Form1_Resize(sender As Object, e As System.EventArgs) Handles MyBase.Resize
        On Error Resume Next
        Dim w As Integer
        ' Splits the combined width of both panes evenly; Fix truncates, so a total of 801 gives
        ' 400 and 400 and the odd pixel is dropped.
        w = Dateifenster1.Width + Dateifenster2.Width
        Dateifenster1.Width = Fix(w / 2)
        Dateifenster2.Width = Fix(w / 2)
    End Sub
    ''' <summary>
    ''' Polls for drive changes and a changed font size, and rebuilds only when something differs.
    ''' </summary>
    Private Sub Timer8_Tick(sender As System.Object, e As System.EventArgs) Handles Timer8.Tick
        On Error Resume Next
        ' The drive signature joins each drive letter with its label, e.g. "C: [System]D:" for a
        ' labelled C: and an unlabelled D:, so a changed label also counts as a change.
        Dim laufwerke, laufwerk As String
        laufwerke = ""
        Dim i As Integer
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            laufwerk = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).ToString, 2)
            If My.Computer.FileSystem.Drives(i).VolumeLabel = "" Then
            Else
                laufwerk = laufwerk + " [" + My.Computer.FileSystem.Drives(i).VolumeLabel + "]"
            End If
            laufwerke = laufwerke + laufwerk
        Next
        ' Drives are reread only when the signature differs from laufwerksListe.
        If laufwerke = laufwerksListe Then
        Else
            EinlesenLaufwerke()
        End If
        ' The font size stored under the application's registry settings, default 8, is applied
        ' only when it differs from lastFontSize.
        If lastFontSize = GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) Then
        Else
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        End If
    End Sub

    ''' <summary>
    ''' Left button only: switches pane 1 to the drive shown on the button, e.g. text "E: [USB]"
    ''' gives "E:\", and reloads the local list.
    ''' </summary>
    Private Sub nav1A_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nav1A.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1A.Text, 2) & "\"
        EinlesenLokal()
    End Sub
    ''' <summary>
    ''' Same as nav1A, for the drive shown on nav1B.
    ''' </summary>
    Private Sub nav1B_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nav1B.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1B.Text, 2) & "\"
        EinlesenLokal()
    End Sub
    ''' <summary>
    ''' Same as nav1A, for the drive shown on nav1C.
    ''' </summary>
    Private Sub nav1C_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles nav1C.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        Form3.Fenster.Text = "1"
        Form3.locationLocal.Text = Microsoft.VisualBasic.Left(nav1C.Text, 2) & "\"
        EinlesenLokal()
    End Sub
    ''' <summary>
    ''' The optical-drive check runs only for the local pane; on the server pane the Form4 dialog
    ''' opens directly.
    ''' </summary>
    Private Sub NeuerOrdnerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuerOrdnerToolStripMenuItem.Click
        On Error Resume Next
        If Form3.Fenster.Text = "1" Then
            checkIfOptical(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Rename")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Umbenennen")
                End If
                Exit Sub
            End If
        End If
        Form4.initForm()
        Form4.ShowDialog()
    End Sub
    Private Sub KopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem.Click
        On Error Resume Next
        ' Records the pane the copy started from before prepareFileOPsMini runs.
        Form3.Fenster_Copy.Text = Form3.Fenster.Text
        prepareFileOPsMini()
        Dim dctest As Integer
        dctest = 0
        If Form3.Fenster.Text = "2" Then
            ' At most one ".." entry exists, so the loop stops after deselecting it.
            For f = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(f).Text = ".." Then
                    ListView2.SelectedItems(f).Selected = False
                    Exit For
                End If
            Next
            For f = 0 To ListView2.SelectedItems.Count - 1
                ' On the server pane a folder is recognised by its type column text, in either the
                ' German or the English form.
                If ListView2.SelectedItems(f).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(f).SubItems(2).Text = "Folder" Then
                    dctest = 1
                End If
            Next
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            ' For the server pane the drive of the local path is checked, so copying is refused
            ' when the local pane sits on an optical drive.
            checkIfOptical(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Copy")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kopieren")
                End If
                Exit Sub
            End If
        Else
            For f = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(f).Text = ".." Then
                    ListView1.SelectedItems(f).Selected = False
                    Exit For
                End If
            Next
            For f = 0 To ListView1.SelectedItems.Count - 1
                ' On the local pane a folder is recognised by asking the file system, not by the
                ' type column.
                If My.Computer.FileSystem.DirectoryExists(Form3.locationLocal.Text & ListView1.SelectedItems(f).Text) Then
                    dctest = 1
                End If
            Next
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
        End If
        ' A single folder in the selection blocks the whole copy, since only files are handled.
        If dctest = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("Only files can be copied, no folders.", MsgBoxStyle.Information, "Copy")
            Else
                MsgBox("Es können nur Dateien kopiert werden, keine Ordner.", MsgBoxStyle.Information, "Kopieren")
            End If
            Exit Sub
        End If
        ' Form6 is told the source pane: 1 for server, 0 for local.
        If Form3.Fenster.Text = "2" Then
            Form6.initForm(1)
            Form6.ShowDialog()
        Else
            Form6.initForm(0)
            Form6.ShowDialog()
        End If
    End Sub
    Private Sub LöschenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem.Click
        On Error Resume Next
        Löschen()
    End Sub
    Private Sub LöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        Löschen()
    End Sub
    ''' <summary>
    ''' Starts in-place editing of the item's label; only one item at a time may be renamed, on
    ''' either pane.
    ''' </summary>
    Private Sub UmbenennenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UmbenennenToolStripMenuItem.Click
        On Error Resume Next
        prepareFileOPsMini()
        If Form3.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count > 1 Then
                MsgBox("In der FTP-Funktion kann nur eine Datei gleichzeitig umbenannt werden.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ListView2.SelectedItems(0).BeginEdit()
        Else
            ' Unlike the server pane, the local pane also refuses renaming on an optical drive.
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            checkIfOptical(Microsoft.VisualBasic.Left(Form3.locationLocal.Text, 2))
            If Form3.isOptical.Text = "1" Then
                If Form3.lang.Text = "1" Then
                    MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Rename")
                Else
                    MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Umbenennen")
                End If
                Exit Sub
            End If
            If ListView1.SelectedItems.Count > 1 Then
                MsgBox("In der FTP-Funktion kann nur eine Datei gleichzeitig umbenannt werden.", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ListView1.SelectedItems(0).BeginEdit()
        End If
    End Sub

    ''' <summary>
    ''' Releasing the Alt key resets Taste to 0.
    ''' </summary>
    Private Sub ListView2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Menu Then
            Taste = 0
        End If
    End Sub
    ''' <summary>
    ''' Clicking the server list makes pane 2 the target of later file operations.
    ''' </summary>
    Private Sub ListView2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown
        On Error Resume Next
        hideMenus()
        Form3.Fenster.Text = "2"
    End Sub
    Private Sub ListView2_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseMove
        On Error Resume Next
        If navOpenedByKey = 0 Then
            hideMenus()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub ListView1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        On Error Resume Next
        If e.KeyCode = Keys.Menu Then
            Taste = 0
        End If
    End Sub
    Private Sub ListView1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseDown
        On Error Resume Next
        hideMenus()
        ' Clicking the local list makes pane 1 the target of every later file operation.
        Form3.Fenster.Text = "1"
    End Sub
    ''' <summary>
    ''' Same rule as the form's MouseMove: keyboard-opened menus stay open.
    ''' </summary>
    Private Sub ListView1_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseMove
        On Error Resume Next
        If navOpenedByKey = 0 Then
            hideMenus()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Opens the double-clicked entry as context "Öffnen" does: a folder is entered, ".." goes up.
    ''' </summary>
    Private Sub ListView1_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        Form3.Fenster.Text = "1"
        ÖffnenToolStripMenuItem_Click(Me, e)
    End Sub
    Private Sub ListView2_DoubleClick(sender As Object, e As System.EventArgs) Handles ListView2.DoubleClick
        On Error Resume Next
        ' Makes pane 2 active before the folder is entered.
        Form3.Fenster.Text = "2"
        ' Only folders are entered; server files are not opened. The server path ends in "/".
        If ListView2.SelectedItems(0).SubItems(2).Text = "Ordner" Then
            ' ".." goes up through Übergeordnet; any other folder name is appended with a trailing
            ' "/", e.g. "/pub/" and "docs" give "/pub/docs/", and the server list is reread.
            If ListView2.SelectedItems(0).Text = ".." Then
                Übergeordnet()
            Else
                Form3.locationServer.Text = Form3.locationServer.Text & ListView2.SelectedItems(0).Text & "/"
                EinlesenServer()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Opens the single selected local file in an editor; server entries, multiple selections and
    ''' names that are not existing files are ignored.
    ''' </summary>
    Private Sub BearbeitenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then Exit Sub
        If ListView1.SelectedItems(0).Text = "" Then Exit Sub
        If ListView1.SelectedItems.Count > 1 Then Exit Sub
        If My.Computer.FileSystem.FileExists(Form3.locationLocal.Text & ListView1.SelectedItems(0).Text) = False Then Exit Sub
        Dim gfxedit As Integer
        gfxedit = 0
        ' The extension test lowercases the last four or five characters, so "Photo.JPEG" matches
        ' ".jpeg" and marks the file as an image.
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".bmp" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".dib" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".gif" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpg" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".jpe" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".jpeg" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".png" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".tif" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 5)) = ".tiff" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".wmf" Then gfxedit = 1
        If LCase(Microsoft.VisualBasic.Right(ListView1.SelectedItems(0).Text, 4)) = ".rle" Then gfxedit = 1
        Me.Cursor = Cursors.WaitCursor
        ' With the Internal_Editor setting at its default of 1, images go to OCx64Ext.exe with the
        ' path appended straight after "/peditor", and other files go to OCEdit.exe; with any
        ' other value explorer.exe opens the quoted path with its associated program.
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            If gfxedit = 1 Then
                Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /peditor" & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            Else
                Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe"" " & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text, AppWinStyle.NormalFocus)
            End If
        Else
            Shell("explorer.exe " & Chr(34) & Form3.locationLocal.Text & ListView1.SelectedItems(0).Text & Chr(34), AppWinStyle.NormalFocus)
        End If
        ' Restores the normal cursor once Shell has returned after starting the program.
        Me.Cursor = Cursors.Arrow
    End Sub
#End Region

End Class
