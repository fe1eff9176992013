' Handles the main form's print, quit, drive-shortcut, menu-bar, self-diagnosis, web-link and
' search-menu actions. State is shared through controls on Form2. Fenster says which pane is
' active: "2" means ListView2 with the folder in Location_b, and any other value means ListView1
' with Location. lang set to "1" selects English texts. WorkDir and printFileList serve as a
' scratch area for printing. Printing never happens here: each print path writes values under the
' "Temporary" settings section and then starts the helper executable in the application folder
' with "/md5". Most handlers begin with On Error Resume Next, so a failing statement is skipped
' silently.
Imports System.Runtime.CompilerServices
Imports System.Math
Imports Microsoft.Win32
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub DateiinhaltToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiinhaltToolStripMenuItem.Click
        ' Any failing statement is skipped and the next one runs. A failed load does not stop the
        ' helper from being started; a failed copy does.
        On Error Resume Next
        ' Closes the menu first, so the dialogs below are not covered by it.
        checkHideMenu()

        Dim printfile As String
        ' status 1 means several items are selected and status 2 means the target is a folder;
        ' either one ends the handler with a message.
        Dim status As Integer = 0

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView2.SelectedItems.Count > 1 Then
                status = 1
            End If
            ' Only the first selected item builds the path, and the folder text is expected to end
            ' in a backslash; for example "C:\Docs\" and "a.txt" give "C:\Docs\a.txt".
            printfile = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView1.SelectedItems.Count > 1 Then
                status = 1
            End If
            printfile = Form2.Location.Text & ListView1.SelectedItems(0).Text
        End If

        If status = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Only one file can be printed at once.", MsgBoxStyle.Information, "Print")
            Else
                MsgBox("Es kann nur eine Datei gleichzeitig gedruckt werden.", MsgBoxStyle.Information, "Drucken")
            End If
            Exit Sub
        End If

        ' A selected folder entry produces a directory path, and only files can be handed to the
        ' helper.
        If My.Computer.FileSystem.DirectoryExists(printfile) Then
            status = 2
        End If

        If status = 2 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Folders cannot be printed.", MsgBoxStyle.Information, "Print")
            Else
                MsgBox("Ordner können nicht gedruckt werden.", MsgBoxStyle.Information, "Drucken")
            End If
            Exit Sub
        End If

        Dim isImg As Integer = 0

        ' Each test compares the lower-cased tail of the path, so the check ignores case;
        ' "Photo.JPEG" matches through the five-character ".jpeg" test.
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".bmp" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".dib" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".gif" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".jpg" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".jpe" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 5)) = ".jpeg" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".png" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".tif" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 5)) = ".tiff" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".wmf" Then
            isImg = 1
        End If
        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".rle" Then
            isImg = 1
        End If

        ' Image files skip the size check and the copy: the helper receives the original path
        ' through the "printimg" setting, with md5_param set to 4.
        If isImg = 1 Then
            SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", 4)
            SaveSetting("Operation Center x64 Platform", "Temporary", "printimg", printfile)
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe""" & " /md5", AppWinStyle.NormalFocus)
            Exit Sub
        End If

        Dim size As Integer
        ' Despite its name, isRTF is 1 for every file that does not end in ".rtf" and 0 for ".rtf"
        ' files.
        Dim isRTF As Integer = 1

        If LCase(Microsoft.VisualBasic.Right(printfile, 4)) = ".rtf" Then
            isRTF = 0
        End If

        size = 0
        ' For plain files the size is FileLen in bytes. For RTF it is the length of the visible
        ' text after loading into printFileList, so markup does not count. The box is cleared
        ' afterwards because it is reused as scratch space.
        If isRTF = 1 Then
            size = FileLen(printfile)
        Else
            Form2.printFileList.LoadFile(printfile, RichTextBoxStreamType.RichText)
            size = Len(Form2.printFileList.Text)
            Form2.printFileList.Clear()
        End If

        ' The limit is 102400 (100 × 1024). A 150000-byte text file triggers the question, while a
        ' 50000-byte one goes straight to the copy.
        If size > 102400 Then
            Dim mbox
            If Form2.lang.Text = "1" Then
                mbox = MsgBox("The selected file is very large. Do you want to continue anyway?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Print")
            Else
                mbox = MsgBox("Die ausgewählte Datei ist sehr groß. Möchten Sie trotzdem fortfahren?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Drucken")
            End If
            If mbox = MsgBoxResult.No Then
                Exit Sub
            End If
        End If

        ' Err.Clear right before the copy means the test below reacts only to a failure of
        ' FileCopy, not to earlier skipped errors. Text files go to "~print.txt" and RTF files to
        ' "~print.rtf" in WorkDir.
        If isRTF = 1 Then
            Err.Clear()
            FileCopy(printfile, Form2.WorkDir.Text & "~print.txt")
        Else
            Err.Clear()
            FileCopy(printfile, Form2.WorkDir.Text & "~print.rtf")
        End If
        If Err.Number <> 0 Then
            If Form2.lang.Text = "1" Then
                MsgBox("The selected file could not be prepared for printing.", MsgBoxStyle.Exclamation, "Print")
            Else
                MsgBox("Die ausgewählte Datei konnte nicht für den Druck vorbereitet werden.", MsgBoxStyle.Exclamation, "Drucken")
            End If
            Exit Sub
        End If
        ' md5_param 3 is the value this handler and the file-list handler both use for documents
        ' copied into WorkDir.
        SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", 3)
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe""" & " /md5", AppWinStyle.NormalFocus)

    End Sub

    Private Sub DateilisteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateilisteToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        ' desc becomes 1 when column 4 of the active list is wider than 1 pixel, which is taken to
        ' mean the description column is shown.
        Dim desc As Integer = 0

        If Form2.Fenster.Text = "2" Then
            If ListView2.Columns(4).Width > 1 Then
                desc = 1
            End If
        Else
            If ListView1.Columns(4).Width > 1 Then
                desc = 1
            End If
        End If

        Dim Liste As String
        If Form2.Fenster.Text = "2" Then
            ' The report starts with the current folder path and a blank line, then a header whose
            ' padding matches the fixed column widths below.
            Liste = " " & Form2.Location_b.Text & vbCrLf & vbCrLf
        Else
            Liste = " " & Form2.Location.Text & vbCrLf & vbCrLf
        End If

        If Form2.lang.Text = "1" Then
            If desc = 1 Then
                Liste = Liste & " Name                                     Size Type                Last modified    Description" & vbCrLf & vbCrLf
            Else
                Liste = Liste & " Name                                     Size Type                Last modified" & vbCrLf & vbCrLf
            End If
        Else
            If desc = 1 Then
                Liste = Liste & " Name                                    Größe Typ                 Zuletzt geändert Beschreibung" & vbCrLf & vbCrLf
            Else
                Liste = Liste & " Name                                    Größe Typ                 Zuletzt geändert" & vbCrLf & vbCrLf
            End If
        End If

        ' dataDesc is set only when desc is 1; otherwise it stays Nothing, which Len counts as 0
        ' and concatenation treats as empty, so rows end with an empty field.
        Dim datanN, datanS, datanT, datanD, dataDesc As String
        Dim x, countlistF, ListList2 As Integer

        If Form2.Fenster.Text = "2" Then
            For x = 0 To ListView2.Items.Count - 1
                ' Column layout: the name is padded or cut to 28 characters, the size is
                ' right-aligned in 16, the type takes 19 and the date 16. For example, a
                ' 35-character name loses its last 7 characters.
                datanN = Microsoft.VisualBasic.Left(ListView2.Items(x).Text & Space(28), 28)
                datanS = Microsoft.VisualBasic.Right(Space(16) & ListView2.Items(x).SubItems(1).Text, 16)
                datanT = Microsoft.VisualBasic.Left(ListView2.Items(x).SubItems(2).Text & Space(19), 19)
                datanD = Microsoft.VisualBasic.Left(ListView2.Items(x).SubItems(3).Text & Space(16), 16)
                If desc = 1 Then
                    dataDesc = ListView2.Items(x).SubItems(4).Text
                End If
                ' Descriptions longer than 20 characters are cut to 20 and get "..." added, so
                ' this field is at most 23 characters.
                If Len(dataDesc) > 20 Then
                    dataDesc = Microsoft.VisualBasic.Left(dataDesc, 20) & "..."
                End If
                Liste = Liste & " " & datanN & " " & datanS & " " & datanT & " " & datanD & " " & dataDesc & vbCrLf
            Next
        Else
            For x = 0 To ListView1.Items.Count - 1
                datanN = Microsoft.VisualBasic.Left(ListView1.Items(x).Text & Space(28), 28)
                datanS = Microsoft.VisualBasic.Right(Space(16) & ListView1.Items(x).SubItems(1).Text, 16)
                datanT = Microsoft.VisualBasic.Left(ListView1.Items(x).SubItems(2).Text & Space(19), 19)
                datanD = Microsoft.VisualBasic.Left(ListView1.Items(x).SubItems(3).Text & Space(16), 16)
                If desc = 1 Then
                    dataDesc = ListView1.Items(x).SubItems(4).Text
                End If
                If Len(dataDesc) > 20 Then
                    dataDesc = Microsoft.VisualBasic.Left(dataDesc, 20) & "..."
                End If
                Liste = Liste & " " & datanN & " " & datanS & " " & datanT & " " & datanD & " " & dataDesc & vbCrLf
            Next
        End If

        ' The whole text is set to Courier New 8 so the padded columns line up in a fixed-width
        ' font. It is then saved as "~print.rtf", the same file name the document print path uses.
        Form2.printFileList.Text = Liste
        Form2.printFileList.SelectAll()
        Form2.printFileList.SelectionFont = New Font("Courier New", 8)
        Form2.printFileList.SaveFile(Form2.WorkDir.Text & "~print.rtf", RichTextBoxStreamType.RichText)

        ' Same hand-off as a printed RTF document: md5_param 3, then the helper is started.
        SaveSetting("Operation Center x64 Platform", "Temporary", "md5_param", 3)
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe""" & " /md5", AppWinStyle.NormalFocus)

    End Sub

    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Dim mbox
        If Form2.lang.Text = "1" Then
            mbox = MsgBox("Do you want to quit Operation Center and close all open program windows?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Quit Operation Center")
        Else
            mbox = MsgBox("Möchten Sie Operation Center und alle offenen Programmfenster schließen?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Operation Center Beenden")
        End If
        If mbox = MsgBoxResult.Yes Then
            ' Quit_all is written before Application.Exit, so the value is stored by the time this
            ' process ends.
            SaveSetting("Operation Center x64 Platform", "Temporary", "Quit_all", 1)
            Application.Exit()
        End If

    End Sub


    Private Sub nav1D_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1D.MouseDown
        On Error Resume Next
        ' Only the left button acts; other buttons leave the handler at once.
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' Menus are hidden and the form repainted before the slower folder read starts.
        hideMenus()
        Refresh()

        ' The active pane is switched before Location changes, so EinlesenLokal reads with Fenster
        ' set to the left pane. The first two characters of the shortcut text form the root; text
        ' starting with "D:" gives "D:\".
        Form2.Fenster.Text = "1"
        Form2.Location.Text = Microsoft.VisualBasic.Left(nav1D.Text, 2) & "\"
        EinlesenLokal()

    End Sub

    Private Sub nav2D_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2D.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        hideMenus()
        Refresh()

        ' Same as the left-pane shortcut, but for the right pane and Location_b.
        Form2.Fenster.Text = "2"
        Form2.Location_b.Text = Microsoft.VisualBasic.Left(nav2D.Text, 2) & "\"
        EinlesenLokal()

    End Sub

    Private Sub nav2F_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2F.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' navOpenedByKey is reset to 0 on each mouse path before the panel is shown.
        navOpenedByKey = 0
        showNavRight()
    End Sub

    Private Sub nav2F_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2F.MouseMove
        On Error Resume Next
        ' Hovering opens the panel only while none of the five menus is visible, so moving the
        ' mouse cannot replace a menu that is already open.
        If MainMenu.Visible Or SearchMenu.Visible Or ViewMenu.Visible Or VerlaufMenu.Visible Or FavMenu.Visible Then
            Exit Sub
        End If

        navOpenedByKey = 0
        showNavRight()
    End Sub

    Private Sub nav1F_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1F.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        navOpenedByKey = 0
        ' Left-pane counterpart of nav2F: the same reset, then showNavLeft.
        showNavLeft()
    End Sub

    Private Sub nav1F_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1F.MouseMove
        On Error Resume Next
        If MainMenu.Visible Or SearchMenu.Visible Or ViewMenu.Visible Or VerlaufMenu.Visible Or FavMenu.Visible Then
            Exit Sub
        End If

        navOpenedByKey = 0
        showNavLeft()
    End Sub

    Private Sub nav1E_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav1E.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        hideMenus()
        Refresh()

        Form2.Fenster.Text = "1"
        ' Drive shortcut E for the left pane; it works like nav1D.
        Form2.Location.Text = Microsoft.VisualBasic.Left(nav1E.Text, 2) & "\"
        EinlesenLokal()

    End Sub

    Private Sub nav2E_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles nav2E.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        hideMenus()
        Refresh()

        Form2.Fenster.Text = "2"
        ' Drive shortcut E for the right pane; it works like nav2D.
        Form2.Location_b.Text = Microsoft.VisualBasic.Left(nav2E.Text, 2) & "\"
        EinlesenLokal()

    End Sub


    Private Sub Panel3_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel3.Paint
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        ' The timer switches itself off first, so the tab resize and drive reading run once each
        ' time it is enabled.
        Timer2.Enabled = False

        resizingTabs()
        EinlesenLaufwerke()

    End Sub

    Private Sub SelbstdiagnoseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelbstdiagnoseToolStripMenuItem.Click
        On Error Resume Next
        ' The flag is reset before each run. The message below appears only if setSelfDiagError is
        ' called between here and the moment the modal dialog closes.
        selfDiagError = 0
        hideMenus()

        Form46.initForm()

        getPackage()

        ' ShowDialog blocks, so the flag is checked only after Form46 has closed.
        Form46.ShowDialog()

        If selfDiagError = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("Errors were detected. To avoid possible malfunctions, you should immediately reinstall Operation Center.", MsgBoxStyle.Critical, "Self-Diagnosis")
            Else
                MsgBox("Es wurden Fehler festgestellt. Um mögliche Fehlfunktionen zu vermeiden, sollten Sie Operation Center umgehend neu installieren.", MsgBoxStyle.Critical, "Selbstdiagnose")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Public setter for the flag that the self-diagnosis handler checks after its dialog closes;
    ''' it can only set the flag to 1, and the handler resets it to 0.
    ''' </summary>
    Public Sub setSelfDiagError()

        selfDiagError = 1

    End Sub

    Private Sub DatenschutzerklärungToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenschutzerklärungToolStripMenuItem.Click
        On Error Resume Next
        ' The wait cursor covers only the Shell call, which returns once explorer has been started
        ' with the quoted address.
        Cursor = Cursors.WaitCursor

        If Form2.lang.Text = "1" Then
            ' The language setting chooses between the English and the German page.
            Shell("explorer " & Chr(34) & "https://www.software-vendor.example/privacy.php" & Chr(34), AppWinStyle.NormalFocus)
        Else
            Shell("explorer " & Chr(34) & "https://www.software-vendor.example/datenschutz.php" & Chr(34), AppWinStyle.NormalFocus)
        End If

        Cursor = Cursors.Arrow

    End Sub

    Private Sub OperationCenterImWebToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperationCenterImWebToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        ' The address is wrapped in Chr(34) quotes so explorer receives it as one argument.
        Shell("explorer " & Chr(34) & "https://www.software-vendor.example/operationcenter/" & Chr(34), AppWinStyle.NormalFocus)

        Cursor = Cursors.Arrow

    End Sub

    Private Sub NewsletterAbonnierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewsletterAbonnierenToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor

        ' Works like the other web links: wait cursor, quoted address passed to explorer, normal
        ' cursor.
        Shell("explorer " & Chr(34) & "https://www.software-vendor.example/newsletter/" & Chr(34), AppWinStyle.NormalFocus)

        Cursor = Cursors.Arrow

    End Sub


    Private Sub showMenuBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles showMenuBar.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' Nothing happens while the strip is already visible or full-screen mode is checked.
        If MenuStrip1.Visible Then
            Exit Sub
        End If
        If GanzerBildschirmToolStripMenuItem.Checked Then
            Exit Sub
        End If

        Dim fWidth As Integer

        ' The width is captured before the strip is made visible and written back afterwards, so
        ' the form keeps the width it had before.
        fWidth = Width

        hideMenus()
        MenuStrip1.Visible = True
        ' The order of these calls fixes the z-order: Mover_T ends furthest back, then Header,
        ' then MenuStrip1.
        MenuStrip1.SendToBack()
        Header.SendToBack()
        Mover_T.SendToBack()

        Width = fWidth

        ' The dark designs (Dunkelgrau, which is also the default, Blau and Schwarz) lighten
        ' backCol3 by 1.5 on press, and the others darken it to 0.8. A channel of 40 becomes 60 or
        ' 32. A channel above 170 would exceed 255, FromArgb raises, and the colour stays
        ' unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 1.5), Fix(Form2.backCol3.BackColor.G * 1.5), Fix(Form2.backCol3.BackColor.B * 1.5))
        Else
            showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.8), Fix(Form2.backCol3.BackColor.G * 0.8), Fix(Form2.backCol3.BackColor.B * 0.8))
        End If

    End Sub

    Private Sub showMenuBar_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles showMenuBar.MouseEnter
        On Error Resume Next
        If MenuStrip1.Visible Then
            Exit Sub
        End If
        If GanzerBildschirmToolStripMenuItem.Checked Then
            Exit Sub
        End If

        ' Hover uses milder factors than press: 1.25 on dark designs and 0.9 otherwise. A channel
        ' of 40 becomes 50 or 36.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 1.25), Fix(Form2.backCol3.BackColor.G * 1.25), Fix(Form2.backCol3.BackColor.B * 1.25))
        Else
            showMenuBar.BackColor = Color.FromArgb(Fix(Form2.backCol3.BackColor.R * 0.9), Fix(Form2.backCol3.BackColor.G * 0.9), Fix(Form2.backCol3.BackColor.B * 0.9))
        End If
    End Sub

    Private Sub showMenuBar_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles showMenuBar.MouseLeave
        On Error Resume Next
        ' Leaving resets the bar to the plain backCol3 colour, undoing either tint.
        showMenuBar.BackColor = Form2.backCol3.BackColor
    End Sub


    Private Sub ToolStripButton2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton2.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        showSearchMenu()
    End Sub

    ''' <summary>
    ''' Toggles the search menu. If it is open it closes and focus returns to the active list;
    ''' otherwise other menus close and the search menu opens under the navigation bar.
    ''' </summary>
    Public Sub showSearchMenu()
        On Error Resume Next
        ' leaveQuickview stays 1 while visibility and focus change and is set back to 0 on both
        ' exit paths.
        leaveQuickview = 1

        If SearchMenu.Visible = True Then
            Dim curWindow As String
            curWindow = Form2.Fenster.Text

            SearchMenu.Visible = False

            If curWindow = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If

            leaveQuickview = 0

            Exit Sub
        End If

        Dim tempTab As String
        ' hideMenus can change Fenster, so the active pane is saved here and written back right
        ' after.
        tempTab = Form2.Fenster.Text

        hideMenus()
        Form2.Fenster.Text = tempTab

        If GanzerBildschirmToolStripMenuItem.Checked Then
            ' In full-screen mode the menu lines up after ToolStripButton14 alone; otherwise the
            ' width of Mover_L is added as well.
            SearchMenu.Left = posOrg.Left + ToolStripButton14.Width
        Else
            SearchMenu.Left = posOrg.Left + ToolStripButton14.Width + Mover_L.Width
        End If
        ' The Top value overlaps the Nav bar by half the height difference between Nav and
        ' ToolStripButton15. With Nav 40 and the button 30, that gives Header.Height + 35. The
        ' strip height is added only when the always-show setting is 1 and the form is not
        ' full-screen.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            SearchMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height - Fix((Nav.Height - ToolStripButton15.Height) / 2)
        Else
            SearchMenu.Top = Header.Height + Nav.Height - Fix((Nav.Height - ToolStripButton15.Height) / 2)
        End If
        ' Full screen overrides both cases above, leaving out Header and the menu strip.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            SearchMenu.Top = Nav.Height - Fix((Nav.Height - ToolStripButton15.Height) / 2)
        End If
        SearchMenu.Visible = True

        If tempTab = "2" Then
            ListView2.Focus()
        Else
            ' The list is focused first and ToolStrip4 last, so the search tool strip ends up with
            ' keyboard focus.
            ListView1.Focus()
        End If
        ToolStrip4.Focus()

        leaveQuickview = 0
    End Sub

    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        On Error Resume Next
        Dim curWindow As String
        ' The active pane is saved before the menu closes and restored afterwards, so the focus
        ' and the search below use the same pane.
        curWindow = Form2.Fenster.Text

        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0

        Form2.Fenster.Text = curWindow

        If curWindow = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        ' The search starts only after the menu is hidden and focus is back on the list.
        SucheInBeschreibungen()
    End Sub

End Class
