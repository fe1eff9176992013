' Holds the main window's handlers for the Extras menu and three toolbar buttons. Most handlers
' read Form2.Fenster.Text to pick the active pane: "2" means ListView2 with folder
' Form2.Location_b.Text, and anything else means ListView1 with Form2.Location.Text. A full path
' is the folder text with the item text appended. Each handler then either fills a helper form and
' calls initForm before showing it, or stores a command line in execStr and enables Timer3.
' Message text is English when Form2.lang.Text is "1" and German otherwise.
Option Explicit On
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub DateienvergleichenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DateienvergleichenToolStripMenuItem.Click
        ' Under On Error Resume Next a runtime error does not stop the handler; execution
        ' continues with the next statement.
        On Error Resume Next
        ' Both paths are cleared first so a path from an earlier comparison cannot stay in the
        ' dialog.
        Form18.TextBox1.Text = ""
        Form18.TextBox2.Text = ""
        ' In two-pane mode the first selected item of each pane fills one box. Otherwise only the
        ' first box is filled from ListView1. FileExists is false for folders, so a selected
        ' folder leaves its box empty.
        If ZweitesDateifensterToolStripMenuItem1.Checked = True Then
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text) = True Then
                Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text
            End If
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text) = True Then
                Form18.TextBox2.Text = Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems.Item(0).Text) = True Then
                Form18.TextBox1.Text = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text
            End If
        End If
        checkHideMenu()
        Form18.initForm()
        Form18.ShowDialog()
    End Sub

    Private Sub BeschreibungBearbeitenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BeschreibungBearbeitenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' Form24 is closed before it is filled again, so the modal ShowDialog below starts from a
        ' closed form.
        Form24.Close()
        Dim FileName, FileDesc, Ordner As String
        Dim selCount As Integer = 0
        ' The item count and the folder both come from the active pane. The folder is later used
        ' for the drive check.
        If Form2.Fenster.Text = "2" Then
            selCount = ListView2.SelectedItems.Count
            Ordner = Form2.Location_b.Text
        Else
            selCount = ListView1.SelectedItems.Count
            Ordner = Form2.Location.Text
        End If
        ' Nothing is edited when nothing is selected, or when the only selected entry is the ".."
        ' parent link.
        If selCount = 0 Then Exit Sub
        If selCount = 1 Then
            If Form2.Fenster.Text = "2" Then
                If ListView2.SelectedItems.Item(0).Text = ".." Then Exit Sub
            Else
                If ListView1.SelectedItems.Item(0).Text = ".." Then Exit Sub
            End If
        End If
        ' With several items selected, Temp is set to "multi", prepareFileOPs is called and
        ' Form24's CheckBox1 and Label2 are shown. A single selection clears Temp and hides them.
        If selCount > 1 Then
            Form2.Temp.Text = "multi"
            Call prepareFileOPs()
            Form24.CheckBox1.Visible = True
            Form24.Label2.Visible = True
        Else
            Form2.Temp.Text = ""
            Form24.CheckBox1.Visible = False
            Form24.Label2.Visible = False
        End If
        ' Left(Ordner, 2) passes the drive prefix, so "D:\Photos\" gives "D:". When
        ' Form2.isOptical is "1" afterwards, the handler shows a message and stops.
        checkIfOptical(Microsoft.VisualBasic.Strings.Left(Ordner, 2))
        If Form2.isOptical.Text = "1" Then
            Me.Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Edit Description")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Beschreibung bearbeiten")
            End If
            Exit Sub
        End If
        If Form2.Fenster.Text = "2" Then
            ' Descriptions.oc in the active folder is read as pairs of lines: a file name followed
            ' by its description.
            FileOpen(1, Form2.Location_b.Text & "Descriptions.oc", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        Else
            FileOpen(1, Form2.Location.Text & "Descriptions.oc", OpenMode.Input, OpenAccess.Default, OpenShare.Default, -1)
        End If
        Dim longFileName As String
        Do While EOF(1) <> True
            ' A zero-length file leaves the loop at once, so TextBox1 keeps its current text.
            If LOF(1) = 0 Then Exit Do
            ' Zeile lesen (Datei)
            ' Zeile als Variable aufbereiten
            FileName = LineInput(1)
            ' A name line with no description after it ends the loop without using that name.
            If EOF(1) Then Exit Do
            FileDesc = LineInput(1)
            ' The path is always built from the first selected item, so with several items
            ' selected only that item's description is loaded.
            If Form2.Fenster.Text = "2" Then
                longFileName = Form2.Location_b.Text & ListView2.SelectedItems.Item(0).Text
            Else
                longFileName = Form2.Location.Text & ListView1.SelectedItems.Item(0).Text
            End If
            ' Dir returns only the name part of the matching entry, and LCase makes the compare
            ' case-insensitive: "C:\A\Readme.TXT" matches the line "readme.txt". The attribute
            ' flags let folders and hidden, read-only or system entries match too. If the name
            ' appears twice, the later description wins.
            If LCase(Dir(longFileName, FileAttribute.Directory Or FileAttribute.Hidden Or FileAttribute.ReadOnly Or FileAttribute.System)) = LCase(FileName) Then
                Form24.TextBox1.Text = FileDesc
            End If
        Loop
        FileClose(1)
        Form24.initForm()
        Form24.ShowDialog()
    End Sub

    Private Sub OrdnergrößenBerechnenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OrdnergrößenBerechnenToolStripMenuItem.Click
        On Error Resume Next
        ' 0 is passed as p, so even one selected folder is widened to all folders of the pane.
        Call ordnergrößenBerechnen(0)
    End Sub

    ''' <summary>
    ''' p controls how the selection is widened before Form11 opens. A folder is any item whose
    ''' third column reads "Ordner" or "Folder". If at most one folder is selected, every folder of
    ''' the pane except ".." is selected as well. The exception is p = 1 with exactly one folder
    ''' selected, where that selection is kept. With two or more folders selected, the selection is
    ''' left unchanged. Example: p = 0 and one folder selected means all folders are selected; p = 1
    ''' and the same selection means only that folder.
    ''' </summary>
    Public Sub ordnergrößenBerechnen(p)
        On Error Resume Next
        checkHideMenu()
        ' prepareFileOPsMini runs before the selection is read or changed.
        Call prepareFileOPsMini()
        Dim count As Integer = 0
        Dim count_b As Integer = 0
        Dim i, k, f As Integer
        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems.Item(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems.Item(i).SubItems(2).Text = "Folder" Then
                    count = count + 1
                End If
            Next
            If count <= 1 Then count_b = 1
            ' count_b is 1 only when the selection must be widened. This line undoes that for the
            ' single-folder case when p is 1.
            If count = 1 And p = 1 Then count_b = 0
            If count_b = 1 Then
                For i = 0 To ListView2.Items.Count - 1
                    If ListView2.Items.Item(i).SubItems(2).Text = "Ordner" Or ListView2.Items.Item(i).SubItems(2).Text = "Folder" Then
                        ' The ".." parent link is typed as a folder but is never selected.
                        If ListView2.Items.Item(i).Text = ".." Then
                            ' do nothing
                        Else
                            ListView2.Items.Item(i).Selected = True
                        End If
                    End If
                Next
            End If
        Else
            For f = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems.Item(f).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems.Item(f).SubItems(2).Text = "Folder" Then
                    count = count + 1
                End If
            Next
            If count <= 1 Then count_b = 1
            If count = 1 And p = 1 Then count_b = 0
            If count_b = 1 Then
                For k = 0 To ListView1.Items.Count - 1
                    If ListView1.Items.Item(k).SubItems(2).Text = "Ordner" Or ListView1.Items.Item(k).SubItems(2).Text = "Folder" Then
                        If ListView1.Items.Item(k).Text = ".." Then
                            ' do nothing
                        Else
                            ListView1.Items.Item(k).Selected = True
                        End If
                    End If
                Next
            End If
        End If
        ' Timer1 is enabled before the modal ShowDialog.
        Form11.initForm()
        Form11.Timer1.Enabled = True
        Form11.ShowDialog()
    End Sub

    Public Sub setFolderSizesCancel()
        ' Sets the shared flag to 1. Nothing in this method sets it back.
        cancelFolderSizes = 1
    End Sub

    Private Sub BaumansichtToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BaumansichtToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The root node holds the drive root of the active pane in both Text and Tag.
        Dim TreeNode3 As New TreeNode
        If Form2.Fenster.Text = "2" Then
            ' The root of the pane's folder, e.g. "C:\Users\" gives "C:\" (and "/" on Linux).
            TreeNode3.Text = IO.Path.GetPathRoot(Form2.Location_b.Text)
            TreeNode3.Tag = IO.Path.GetPathRoot(Form2.Location_b.Text)
        Else
            TreeNode3.Text = IO.Path.GetPathRoot(Form2.Location.Text)
            TreeNode3.Tag = IO.Path.GetPathRoot(Form2.Location.Text)
        End If
        ' The empty child gives the root an expand marker before any real subfolders exist.
        TreeNode3.Nodes.Add("")

        Form16.TreeView1.Nodes.Add(TreeNode3)

        ' Nodes(0) is the first root in the tree. It is this new node only when the tree was empty
        ' before this handler ran.
        Form16.TreeView1.Nodes(0).Expand()

        Form16.initForm()
        ' Show, not ShowDialog, so the tree window stays open beside the main window.
        Form16.Show()
    End Sub

    Private Sub ASCIICodeTabelleToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ASCIICodeTabelleToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The helper program's switch picks the tool. Here the command line is only stored in
        ' execStr and Timer3 is enabled; nothing in this handler starts a process.
        execStr = My.Application.Info.DirectoryPath & "\OCx64Ext.exe /ascii"
        Timer3.Enabled = True
    End Sub

    Private Sub ErweiterteZwischenablageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ErweiterteZwischenablageToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        execStr = My.Application.Info.DirectoryPath & "\OCx64Ext.exe /eclp"
        Timer3.Enabled = True
    End Sub

    Private Sub IPAdresseUndStandortErmittelnToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles IPAdresseUndStandortErmittelnToolStripMenuItem.Click
        On Error Resume Next
        ' The stored setting value 9 blocks this feature: a message is shown and nothing is
        ' opened.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Determine IP address and location")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "IP-Adresse und Standort ermitteln")
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The English variant adds a language query parameter to the page address; the page is
        ' opened through explorer.exe.
        If Form2.lang.Text = "1" Then
            execStr = "explorer.exe ""https://www.brisario.example/app/location/?lang=en"""
        Else
            execStr = "explorer.exe ""https://www.brisario.example/app/location/"""
        End If
        Timer3.Enabled = True
    End Sub

    Private Sub InformationenZuDiesemPCToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles InformationenZuDiesemPCToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        execStr = My.Application.Info.DirectoryPath & "\OCx64Ext.exe /pc"
        Timer3.Enabled = True
    End Sub

    Private Sub KopierenToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        checkHideMenu()
        ' Form20 is shown modally after initForm; this handler passes it no selection or path.
        Form20.initForm()
        Form20.ShowDialog()
    End Sub

    Private Sub FormatierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles FormatierenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' Form37 is reset with initForm and then shown modally; the handler passes it no data.
        Form37.initForm()
        Form37.ShowDialog()
    End Sub

    Private Sub BenennenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BenennenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' Form38 is reset the same way before being shown modally.
        Form38.initForm()
        Form38.ShowDialog()
    End Sub

    Private Sub SpeicherbelegungAnalysierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles SpeicherbelegungAnalysierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim myDrv As String = ""
        If Form2.Fenster.Text = "2" Then
            ' Only the first character of the active folder is kept, so "D:\Data\" gives "D". It
            ' is appended with no space: "/speicherbelegungD".
            myDrv = Microsoft.VisualBasic.Left(Form2.Location_b.Text, 1)
        Else
            myDrv = Microsoft.VisualBasic.Left(Form2.Location.Text, 1)
        End If
        execStr = My.Application.Info.DirectoryPath & "\OCx64Ext.exe /speicherbelegung" & myDrv
        Timer3.Enabled = True
    End Sub

    Private Sub NetzlaufwerkVerbindenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles NetzlaufwerkVerbindenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The shell's built-in Connect dialog is started through RUNDLL32, using the same execStr
        ' and Timer3 path as the helper tools.
        execStr = "RUNDLL32.EXE Shell32,SHHelpShortcuts_RunDLL Connect"
        Timer3.Enabled = True
    End Sub

    Private Sub OptimierenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OptimierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' WinDir.Text is joined straight to "System32\", so it must end with a backslash.
        execStr = "explorer " & Form2.WinDir.Text & "System32\dfrgui.exe"
        Timer3.Enabled = True
    End Sub

    Private Sub DiaSchauToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DiaSchauToolStripMenuItem.Click
        On Error Resume Next
        Call Diaschau()
    End Sub

    Public Sub Diaschau()
        On Error Resume Next
        ' The disabled menu item is what blocks the slide show. This check also covers calls that
        ' do not come from the menu.
        If DiaSchauToolStripMenuItem.Enabled = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' prepareFileOPs comes before the count below, which reads Form2.DateiOps.
        Call prepareFileOPs()
        Dim VorhIndex, i, count As Integer
        ' With at most one entry, the list is replaced by every item of the active pane except
        ' "..". A single selection therefore shows the whole folder.
        If Form2.DateiOps.Items.Count <= 1 Then

            Form2.DateiOps.Items.Clear()
            If Form2.Fenster.Text = "2" Then
                For VorhIndex = 0 To ListView2.Items.Count - 1
                    If ListView2.Items.Item(VorhIndex).Text = ".." Then
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location_b.Text & ListView2.Items.Item(VorhIndex).Text)
                    End If
                Next
            Else
                For VorhIndex = 0 To ListView1.Items.Count - 1
                    If ListView1.Items.Item(VorhIndex).Text = ".." Then
                    Else
                        Form2.DateiOps.Items.Add(Form2.Location.Text & ListView1.Items.Item(VorhIndex).Text)
                    End If
                Next
            End If
        End If

        ' File number 2 is written here; the description reader above uses number 1.
        ' OpenMode.Output replaces any earlier list.
        FileOpen(2, Form2.WorkDir.Text & "~slideshow.tmp", OpenMode.Output, OpenAccess.Default, OpenShare.Default, -1)

        For count = 0 To Form2.DateiOps.Items.Count - 1
            ' The test is case-insensitive and checks the last four characters, or five for
            ' ".jpeg" and ".tiff": "Beach.JPEG" gives ".jpeg" and is written. A folder named
            ' "x.png" passes too, since only the name is tested.
            If LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 4)) = ".bmp" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 4)) = ".dib" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 4)) = ".gif" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 4)) = ".jpg" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 4)) = ".jpe" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 5)) = ".jpeg" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 4)) = ".png" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 4)) = ".tif" Or LCase(Microsoft.VisualBasic.Right(Form2.DateiOps.Items(count).ToString, 5)) = ".tiff" Then
                PrintLine(2, Form2.DateiOps.Items(count).ToString())
            End If
        Next
        FileClose(2)
        ' The helper program's path is quoted so spaces in the install folder do not split the
        ' command.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /slideshow", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub WebcamBetrachtenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles WebcamBetrachtenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' The same setting check as the IP handler, run after the menu is hidden.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The software´s internal access to the Internet is disabled at the moment. You can re-enable it under ""Extras - Options - Internet Access"".", MsgBoxStyle.Information, "Show Webcam")
            Else
                MsgBox("Der programminterne Internet-Zugriff ist zurzeit deaktiviert. Unter ""Extras - Optionen - Internet-Zugriff"" können Sie ihn wieder aktivieren.", MsgBoxStyle.Information, "Webcam betrachten")
            End If
            Exit Sub
        End If
        ' A missing Worldmap file is always fetched with getDataFile(1).
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") = False Then
            Me.Cursor = Cursors.WaitCursor
            getDataFile(1)
            Me.Cursor = Cursors.Arrow
        Else
            If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap") = True Then
                ' An existing file is fetched again only when the stored Update_Worldmap value
                ' differs from the current month number. For example, in July the stored value
                ' must be "7" to skip the fetch.
                Dim FTemp As String = GetSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", CStr(""))
                Dim LastUpdate As Date = Now
                Dim LUMonth As Integer = LastUpdate.Month
                If FTemp = LUMonth.ToString Then
                    'Do Nothing
                Else
                    Me.Cursor = Cursors.WaitCursor
                    getDataFile(1)
                    Me.Cursor = Cursors.Arrow
                End If
            End If
        End If
10:
        Form34.initForm()
        ' The dialog opens only when ComboBox1 has more than one entry after initForm.
        If Form34.ComboBox1.Items.Count <= 1 Then Exit Sub

        Form34.ShowDialog()
    End Sub

    Public Sub OperationCenterHilfeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OperationCenterHilfeToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' The help program is started directly with Shell, not through execStr and Timer3, so the
        ' cursor is reset right after.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCHelp.exe""", AppWinStyle.NormalFocus)
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub ÜberOperationCenterToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ÜberOperationCenterToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' Opacity starts at 0. Turning Timer1 off and on restarts its interval before the dialog
        ' opens.
        Form55.Opacity = 0
        Form55.Timer1.Enabled = False
        Form55.Timer1.Enabled = True
        Form55.ShowDialog()
    End Sub
#Region " Toolbar Menues "
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next
        Dim winType As String
        ' The active pane is saved before MainMenu is hidden and written back afterwards. Focus
        ' then goes to that pane's list, so the copy acts on the pane that was active at the
        ' click. leaveQuickview is 1 only while the menu is hidden.
        winType = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = winType
        If winType = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Kopieren()
    End Sub

    Private Sub ToolStripButton9_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton9.Click
        On Error Resume Next
        Dim winType As String
        ' Same sequence as the copy button, ending in Verschieben.
        winType = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = winType
        If winType = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Verschieben()
    End Sub

    Private Sub ToolStripButton16_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton16.Click
        On Error Resume Next
        Dim winType As String
        ' Same sequence again, ending in Löschen.
        winType = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = winType
        If winType = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Löschen()
    End Sub
#End Region
End Class
