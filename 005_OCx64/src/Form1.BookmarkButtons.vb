Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Y of the left-button press on ToolStrip1. ToolStrip1_MouseMove measures an upward drag from
    ''' it.
    ''' </summary>
    Private mouseMoveUpY As Object
    ''' <summary>
    ''' Full height that Timer13 slides Nav back open to.
    ''' </summary>
    Private navHeight0 As Object
    ''' <summary>
    ''' Offset added to Nav.Height to place Panel4 while Nav slides.
    ''' </summary>
    Private navHeight As Object


#Region "Feature: Search/Replace"

    ''' <summary>
    ''' Shell is called with Wait False, so it returns once the helper has started. The wait cursor
    ''' only covers the process launch, not the search.
    ''' </summary>
    Public Sub SucheInBeschreibungen()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" " & "/search1", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Form2.Fenster.Text is saved before SearchMenu is hidden and written back after. The pane
    ''' that was active then gets the focus again ("2" means ListView2, anything else ListView1),
    ''' and only then does the application search start.
    ''' </summary>
    Private Sub ToolStripButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton29.Click
        On Error Resume Next
        Dim i As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = i
        If i = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        SucheAnwendungen()
    End Sub

    '   Search applications
    Public Sub SucheAnwendungen()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" " & "/search2", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Closes the other menus but keeps the active pane and its focus, as the toolbar search
    ''' buttons do. It then sets which pane-arrangement items are usable.
    ''' </summary>
    Private Sub AnsichtToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles AnsichtToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim i As String = Form2.Fenster.Text
        Call hideMenus()
        If i = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = i
        leaveQuickview = 0

        ' With only one file window, all four arrangement items are off.
        If ZweitesDateifensterToolStripMenuItem1.Checked = False Then
            DateifensterÜbereinanderToolStripMenuItem.Enabled = False
            DateifensterAusrichtenToolStripMenuItem.Enabled = False
            DateifensterAngleichenToolStripMenuItem.Enabled = False
            DateifenstertauschenToolStripMenuItem.Enabled = False
        Else
            ' An unset Layout reads as "2". Only the value 1 disables the stacking item, while the
            ' other three items stay enabled.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", CStr(2)) = 1 Then
                DateifensterÜbereinanderToolStripMenuItem.Enabled = False
            Else
                DateifensterÜbereinanderToolStripMenuItem.Enabled = True
            End If
            DateifensterAusrichtenToolStripMenuItem.Enabled = True
            DateifensterAngleichenToolStripMenuItem.Enabled = True
            DateifenstertauschenToolStripMenuItem.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the other menus while keeping the active pane, then enables or disables the root and
    ''' parent folder items from that pane's path.
    ''' </summary>
    Private Sub WechselnZuToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles WechselnZuToolStripMenuItem.DropDownOpening
        On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim i As String = Form2.Fenster.Text
        Call hideMenus()
        If i = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = i
        leaveQuickview = 0
        ' The restored pane number decides whether the second window's path (Location_b) or the
        ' first's (Location) is tested.
        If Form2.Fenster.Text = "2" Then
            ' A path of length 3 is a drive root: "C:\" has length 3, so there is nothing above it
            ' and both items are off. "C:\Fotos\" keeps them on.
            If Len(Form2.Location_b.Text) = 3 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            Else
                StammordnerToolStripMenuItem.Enabled = True
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = True
            End If
        Else
            ' Same test for the first file window.
            If Len(Form2.Location.Text) = 3 Then
                StammordnerToolStripMenuItem.Enabled = False
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = False
            Else
                StammordnerToolStripMenuItem.Enabled = True
                ÜbergeordneterOrdnerToolStripMenuItem.Enabled = True
            End If
        End If
    End Sub

 
    Private Sub Tastenbelegung_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Tastenbelegung.Paint

    End Sub

    Private Sub showMenuBar_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles showMenuBar.Paint

    End Sub

 
#End Region

#Region "Feature: Check for Updates"

    ''' <summary>
    ''' The package is fetched first; getPackage returns at once if it is already on disk. Form10 is
    ''' then shown modally.
    ''' </summary>
    Private Sub AufAktualisierungenPrüfenToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AufAktualisierungenPrüfenToolStripMenuItem.Click
        On Error Resume Next
        Call hideMenus()
        getPackage()
        Call Form10.initForm()
        Form10.ShowDialog()
    End Sub

    '   Retrieve online data (p=1: show errors)
    Public Sub getDataFile(ByVal p)
        On Error Resume Next
        ' Longer_Timeout 9 turns retrieval off entirely. Nothing is downloaded, and
        ' retrieveDataFailed keeps whatever value it had before.
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then Exit Sub
        retrieveDataFailed = 0
        ' Timeout in milliseconds: Longer_Timeout 0 or unset gives 5000, 1 gives 10000 and 2 gives
        ' 20000.
        Dim i As Integer = 5000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 1 Then i = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 2 Then i = 20000
        My.Computer.Network.DownloadFile("http://www.updates.example/data/OC64_data_file", My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64.data", "", "", False, i, True)

        Dim s As String
        Dim z1, z2, z3, z4, z5, z6, z7 As String
        ' If the download failed, FileOpen and LineInput fail silently and s stays Nothing.
        ' Nothing compares like an empty string, so the header test below takes the failure path.
        FileOpen(1, My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64.data", OpenMode.Input)
        s = LineInput(1)
        ' Parsed as (s = header) = False, so this branch runs whenever the first line is not the
        ' exact header text.
        If s = "#Operation Center x64 Platform - Data File" = False Then
            FileClose(1)
            If p = 1 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("Failed to retrieve data. Check if there is an Internet connection.", MsgBoxStyle.Information, "Error")
                Else
                    MsgBox("Fehler beim Abruf von Daten. Prüfen Sie, ob eine Internetverbindung besteht.", MsgBoxStyle.Information, "Fehler")
                End If
            End If
            retrieveDataFailed = 1
            Exit Sub
        End If
        ' z1 carries the command line tested below. z3 supplies the first 10 characters for
        ' Form2.updateDateTempField, and z7 is the source address of the world map.
        z1 = LineInput(1)       'read data
        z2 = LineInput(1)       'read data
        z3 = LineInput(1)       'read data
        z4 = LineInput(1)       'read data
        z5 = LineInput(1)       'read data
        z6 = LineInput(1)       'read data
        z7 = LineInput(1)       'read data
        FileClose(1)    '   delete files
        ' Attributes are reset to 0 first, so a read-only copy can still be deleted.
        IO.File.SetAttributes(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64.data", 0)
        My.Computer.FileSystem.DeleteFile(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\~OCx64.data")
        Form2.updateDateTempField.Text = Microsoft.VisualBasic.Left(z3, 10)
        Dim vers As String
        vers = GetSetting("Operation Center x64 Platform", "Boot", "Version", "")   '   check if restart is requested
        ' The version from Boot\Version is upper-cased for the comparison, so a letter in it still
        ' matches the upper-case command. The flag key uses the version as stored. restartApp ends
        ' the process, so the Exit Sub is not reached.
        If z1 = "BLOCK_V" & UCase(vers) Or z1 = "BLOCK_ALL" Then
            Call SaveSetting("Operation Center x64 Platform", "Settings", "Block_v" & vers, 1)
            Call restartApp()
            Exit Sub
        End If
        ' Tested only if no block command matched. It follows the same pattern with the Urgent_v
        ' flag.
        If z1 = "URGENT_V" & UCase(vers) Or z1 = "URGENT_ALL" Then
            Call SaveSetting("Operation Center x64 Platform", "Settings", "Urgent_v" & vers, 1)
            Call restartApp()
            Exit Sub
        End If

        ' Only the month number is stored and compared. If the stored value is "5" and the file
        ' exists, every run in month 5 stops here. In month 6, "6" differs, so the download runs
        ' and "6" is saved.
        Dim worldPath As Boolean = My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap")
        Dim worldLastUpdate As String = GetSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", "")
        If worldPath = True And worldLastUpdate = Now.Month.ToString Then Exit Sub

        ' The map gets twice the data file's timeouts: 10000, 20000 or 40000 ms.
        i = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 1 Then i = 20000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 2 Then i = 40000
        My.Computer.Network.DownloadFile(z7, My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\Worldmap", "", "", False, i, True)
        ' Under On Error Resume Next this line also runs after a failed map download, so the month
        ' is recorded either way.
        Call SaveSetting("Operation Center x64 Platform", "Temporary", "Update_Worldmap", Now.Month.ToString)
    End Sub

    '   Quit and relaunch (e.g. after update)
    Public Sub restartApp()
        On Error Resume Next
        isRestarting = 1
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" " & "/restart", AppWinStyle.NormalFocus, False, -1)
        Application.Exit()
        End
    End Sub

    '   Retrieve package of latest version
    Public Sub getPackage()
        On Error Resume Next
        If My.Computer.FileSystem.FileExists(My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OCx64_Package") Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 9 Then Exit Sub
        Dim i As Integer = 10000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 1 Then i = 20000
        If GetSetting("Operation Center x64 Platform", "Settings", "Longer_Timeout", CStr(0)) = 2 Then i = 40000
        My.Computer.Network.DownloadFile("http://www.updates.example/data/OCx64_Package", My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\OCx64_Package", "", "", False, i, True)
    End Sub



#End Region


#Region "Feature: Intelligent Search"

    ''' <summary>
    ''' Same pane-preserving hide as ToolStripButton29_Click, followed by the plain search.
    ''' </summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        On Error Resume Next
        Dim i As String = Form2.Fenster.Text
        leaveQuickview = 1
        SearchMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = i
        If i = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        NormaleSuche()
    End Sub

    '   Shell: Search
    Public Sub NormaleSuche()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" " & "/search0", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub

    '   Shell: Search for index
    Public Sub SucheMitIndexierung()
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" " & "/search3", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub


#End Region

#Region "GUI: Full Screen Mode"

    ''' <summary>
    ''' One-shot: the first tick only turns the timer off.
    ''' </summary>
    Private Sub Timer11_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer11.Tick
        On Error Resume Next
        Timer11.Enabled = False
    End Sub

    ''' <summary>
    ''' Slides Nav open by 2 pixels per tick and keeps Panel4 just below it. It works only in
    ''' full-screen mode and after startup has completed.
    ''' </summary>
    Private Sub Timer13_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer13.Tick
        On Error Resume Next
        If GanzerBildschirmToolStripMenuItem.Checked = False Then Exit Sub
        If startUpFullyCompleted = 0 Then Exit Sub
        ' The last step can overshoot by one pixel: with navHeight0 = 25, heights go 0, 2 … 24,
        ' 26. The next tick lands in the Else branch and snaps back to 25.
        If Nav.Height < navHeight0 Then
            Nav.Height = Nav.Height + 2
            Panel4.Top = Nav.Height + navHeight
        Else
            Timer13.Enabled = False
            Nav.Height = navHeight0
            Panel4.Top = Nav.Height + navHeight
        End If
    End Sub

    ''' <summary>
    ''' Only a left press is recorded.
    ''' </summary>
    Private Sub ToolStrip1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStrip1.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            mouseMoveUpY = e.Y
        End If
    End Sub

    ''' <summary>
    ''' Slides Nav shut by 2 pixels per tick. It never closes while the pin button ToolStripButton13
    ''' is checked.
    ''' </summary>
    Private Sub Timer14_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer14.Tick
        On Error Resume Next
        If GanzerBildschirmToolStripMenuItem.Checked = False Then Exit Sub
        If ToolStripButton13.Checked = True Then Exit Sub
        If startUpFullyCompleted = 0 Then Exit Sub
        ' The first tick waits for the timer's initial interval, and each later tick comes after
        ' 30 ms.
        Timer14.Interval = 30
        If Nav.Height > 0 Then
            Nav.Height = Nav.Height - 2
            Panel4.Top = Nav.Height + navHeight
        Else
            Timer14.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Hovering Line1 reopens a fully closed Nav, but not while it is still closing.
    ''' </summary>
    Private Sub Line1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Line1.MouseMove
        On Error Resume Next
        If Timer14.Enabled = True Then Exit Sub
        If Nav.Height = 0 Then
            Timer13.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Dragging up by more than a third of Nav's height starts closing. Pressed at Y = 30 with
    ''' Nav.Height = 24, the limit is 30 − 8 = 22, so Y = 21 triggers Timer14.
    ''' </summary>
    Private Sub ToolStrip1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStrip1.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            If e.Y < mouseMoveUpY - (Nav.Height / 3) Then
                Timer14.Enabled = True
            End If
        End If
    End Sub

    Private Sub Line1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Line1.Click


    End Sub

#End Region

#Region "Feature: GUI Color Detector"

    Private Sub FarbwertErmittelnToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FarbwertErmittelnToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Me.Cursor = Cursors.WaitCursor
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" " & "/color", AppWinStyle.NormalFocus, False, -1)
        Me.Cursor = Cursors.Arrow
    End Sub

#End Region

#Region "Feature: Favorite Bar"

    ''' <summary>
    ''' Each WorkDir\<name>.Bookmark holds the folder in its first line. Its name goes to the next
    ''' of Fav0-Fav34 and to ListView3; the buttons left over are hidden.
    ''' </summary>
    Public Sub EinlesenFavoriten()
        On Error Resume Next
        Dim cntA As Integer = 0
        ListView3.Items.Clear()
        Dim passO As String = Dir(Form2.WorkDir.Text & "*.Bookmark")
        While Not passO = "" And cntA < 35
            ' Removes the 9 characters of ".Bookmark": "Urlaub.Bookmark" becomes "Urlaub".
            passO = Microsoft.VisualBasic.Left(passO, Len(passO) - 9)
            ToolStrip12.Items("Fav" & cntA).Text = passO
            ToolStrip12.Items("Fav" & cntA).Visible = True
            ListView3.Items.Add(passO)
            cntA = cntA + 1
            passO = Dir()
        End While
        ' With no bookmarks, cntA is 0 and all 35 buttons are hidden.
        For i As Integer = cntA To 34
            ToolStrip12.Items("Fav" & i).Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Reads the folder from the first line of the bookmark, closes the menus while keeping the
    ''' active pane, and loads that folder into the active pane.
    ''' </summary>
    Public Sub openFav(ByVal favName As String)
        On Error Resume Next
        Dim p As String = ""
        FileOpen(1, Form2.WorkDir.Text & favName & ".Bookmark", OpenMode.Input)
        p = LineInput(1)
        FileClose(1)

        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = aktiveSeite

        ' Folder paths in Location end in "\", so one is added when the bookmark lacks it.
        If Microsoft.VisualBasic.Right(p, 1) <> "\" Then p = p & "\"

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = p
        Else
            Form2.Location.Text = p
        End If

        EinlesenLokal()

    End Sub

    ''' <summary>
    ''' Each of the 35 button handlers passes its own text, which is the bookmark file name without
    ''' ".Bookmark".
    ''' </summary>
    Private Sub Fav0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav0.Click
        On Error Resume Next
        openFav(Fav0.Text)
    End Sub

    Private Sub Fav1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav1.Click
        On Error Resume Next
        openFav(Fav1.Text)
    End Sub

    Private Sub Fav2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav2.Click
        On Error Resume Next
        openFav(Fav2.Text)
    End Sub

    Private Sub Fav3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav3.Click
        On Error Resume Next
        openFav(Fav3.Text)
    End Sub

    Private Sub Fav4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav4.Click
        On Error Resume Next
        openFav(Fav4.Text)
    End Sub

    Private Sub Fav5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav5.Click
        On Error Resume Next
        openFav(Fav5.Text)
    End Sub

    Private Sub Fav6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav6.Click
        On Error Resume Next
        openFav(Fav6.Text)
    End Sub

    Private Sub Fav7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav7.Click
        On Error Resume Next
        openFav(Fav7.Text)
    End Sub

    Private Sub Fav8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav8.Click
        On Error Resume Next
        openFav(Fav8.Text)
    End Sub

    Private Sub Fav9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav9.Click
        On Error Resume Next
        openFav(Fav9.Text)
    End Sub

    Private Sub Fav10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav10.Click
        On Error Resume Next
        openFav(Fav10.Text)
    End Sub

    Private Sub Fav11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav11.Click
        On Error Resume Next
        openFav(Fav11.Text)
    End Sub

    Private Sub Fav12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav12.Click
        On Error Resume Next
        openFav(Fav12.Text)
    End Sub

    Private Sub Fav13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav13.Click
        On Error Resume Next
        openFav(Fav13.Text)
    End Sub

    Private Sub Fav14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav14.Click
        On Error Resume Next
        openFav(Fav14.Text)
    End Sub

    Private Sub Fav15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav15.Click
        On Error Resume Next
        openFav(Fav15.Text)
    End Sub

    Private Sub Fav16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav16.Click
        On Error Resume Next
        openFav(Fav16.Text)
    End Sub

    Private Sub Fav17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav17.Click
        On Error Resume Next
        openFav(Fav17.Text)
    End Sub

    Private Sub Fav18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav18.Click
        On Error Resume Next
        openFav(Fav18.Text)
    End Sub

    Private Sub Fav19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav19.Click
        On Error Resume Next
        openFav(Fav19.Text)
    End Sub

    Private Sub Fav20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav20.Click
        On Error Resume Next
        openFav(Fav20.Text)
    End Sub

    Private Sub Fav21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav21.Click
        On Error Resume Next
        openFav(Fav21.Text)
    End Sub

    Private Sub Fav22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav22.Click
        On Error Resume Next
        openFav(Fav22.Text)
    End Sub

    Private Sub Fav23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav23.Click
        On Error Resume Next
        openFav(Fav23.Text)
    End Sub

    Private Sub Fav24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav24.Click
        On Error Resume Next
        openFav(Fav24.Text)
    End Sub

    Private Sub Fav25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav25.Click
        On Error Resume Next
        openFav(Fav25.Text)
    End Sub

    Private Sub Fav26_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav26.Click
        On Error Resume Next
        openFav(Fav26.Text)
    End Sub

    Private Sub Fav27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav27.Click
        On Error Resume Next
        openFav(Fav27.Text)
    End Sub

    Private Sub Fav28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav28.Click
        On Error Resume Next
        openFav(Fav28.Text)
    End Sub

    Private Sub Fav29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav29.Click
        On Error Resume Next
        openFav(Fav29.Text)
    End Sub

    Private Sub Fav30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav30.Click
        On Error Resume Next
        openFav(Fav30.Text)
    End Sub

    Private Sub Fav31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav31.Click
        On Error Resume Next
        openFav(Fav31.Text)
    End Sub

    Private Sub Fav32_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav32.Click
        On Error Resume Next
        openFav(Fav32.Text)
    End Sub

    Private Sub Fav33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav33.Click
        On Error Resume Next
        openFav(Fav33.Text)
    End Sub

    Private Sub Fav34_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Fav34.Click
        On Error Resume Next
        openFav(Fav34.Text)
    End Sub

    ''' <summary>
    ''' Leaving the toolbar starts closing Nav, unless a slide is already running or Nav is pinned.
    ''' </summary>
    Private Sub ToolStrip1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip1.MouseLeave
        On Error Resume Next
        If Timer13.Enabled = True Or Timer14.Enabled = True Then Exit Sub
        If ToolStripButton13.Checked = True Then Exit Sub
        ' Turning the timer off and on restarts its interval countdown.
        Timer14.Enabled = False
        Timer14.Enabled = True
    End Sub

    ''' <summary>
    ''' Entering cancels any closing slide and opens Nav again.
    ''' </summary>
    Private Sub ToolStrip1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStrip1.MouseEnter
        On Error Resume Next
        Timer14.Enabled = False
        Timer13.Enabled = True
    End Sub

    ''' <summary>
    ''' Toggles the pin and stores it as Full_Screen_Show_Nav_Always (1 pinned, 0 not). Pinning also
    ''' stores the red component of Form2.backCol1's colour as gui_colorR.
    ''' </summary>
    Private Sub ToolStripButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton13.Click
        On Error Resume Next
        If ToolStripButton13.Checked = True Then
            ToolStripButton13.Checked = False
            Call SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 0)
        Else
            ToolStripButton13.Checked = True
            Call SaveSetting("Operation Center x64 Platform", "Settings", "gui_colorR", Form2.backCol1.BackColor.R)
            Call SaveSetting("Operation Center x64 Platform", "Settings", "Full_Screen_Show_Nav_Always", 1)
        End If
    End Sub

#End Region

#Region "Feature: Completely automated Quick Help"


    ''' <summary>
    ''' While TextBox1 or CheckBox1 has focus, Enter activates LinkLabel7 and Esc activates
    ''' LinkLabel8. When focus moves between them, LostFocus clears the buttons before GotFocus sets
    ''' them again.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub

    Private Sub CheckBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.GotFocus
        On Error Resume Next
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub

    Private Sub TextBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

    Private Sub CheckBox1_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

    ''' <summary>
    ''' Focus leaving either link label also clears the two keys.
    ''' </summary>
    Private Sub LinkLabel7_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel7.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

    Private Sub LinkLabel8_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel8.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
        Me.CancelButton = Nothing
    End Sub

#End Region

#Region "Feature: Categorise"

    ''' <summary>
    ''' Opens the category selector for the current selection, unless nothing is selected or the
    ''' active pane is on a read-only drive.
    ''' </summary>
    Private Sub ToolStripButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton30.Click
        On Error Resume Next
        ' Fills Form2.DateiOps with the selected items; an empty list ends the action.
        prepareFileOPs()
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub
        Dim i As String
        If Form2.Fenster.Text = "2" Then
            i = Form2.Location_b.Text
        Else
            i = Form2.Location.Text
        End If
        ' The drive is judged from the first two characters of the active path, so "D:\Fotos\" is
        ' checked as "D:".
        checkIfOptical(Microsoft.VisualBasic.Left(i, 2))
        If Form2.isOptical.Text = "1" Then
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Categorise")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kategorisieren")
            End If
            Exit Sub
        End If
        ' The selector is placed right of MainMenu, below buttons 4, 9, 16 and 28, using their
        ' heights plus their top and bottom margins.
        kategSelector.Left = MainMenu.Left + MainMenu.Width
        kategSelector.Top = MainMenu.Top + ToolStripButton4.Margin.Top + ToolStripButton4.Height + ToolStripButton4.Margin.Bottom + ToolStripButton9.Margin.Top + ToolStripButton9.Height + ToolStripButton9.Margin.Bottom + ToolStripButton16.Margin.Top + ToolStripButton16.Height + ToolStripButton16.Margin.Bottom + ToolStripButton28.Margin.Top + ToolStripButton28.Height + ToolStripButton28.Margin.Bottom
        kategSelector.Visible = True
    End Sub



#End Region

End Class
