' Handles the file-menu commands for the main form's two file panes: selecting, unselecting and
' inverting items, opening the mask, new-folder, attribute and MD5 dialogs, starting an FTP
' program and creating an empty ZIP archive from a template file. Each command reads
' Form2.Fenster.Text to find the active pane. "2" means ListView2 with its folder in
' Form2.Location_b, and any other value means ListView1 with Form2.Location. When Form2.lang.Text
' is "1", captions and messages switch to English; otherwise the German text stays. The toolbar
' handlers hide MainMenu, refocus the active list and then call the same public routines the menus
' use, and every routine runs under On Error Resume Next, so a failing statement is skipped rather
' than stopping the command.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens Form4 modally with the current maskSlot in its text box, first placing it centred over
    ''' the active pane. Two layouts are handled: panes stacked one above the other, or panes side
    ''' by side.
    ''' </summary>
    Public Sub GruppeAuswählen()
        On Error Resume Next
        checkHideMenu()

        Form4.Text = "Gruppe auswählen"

        ' Only the English branch sets Button2 and Label1, so the German texts for them are
        ' whatever Form4 already holds.
        If Form2.lang.Text = "1" Then
            Form4.Text = "Select Group"
            Form4.Button2.Text = "Cancel"
            Form4.Label1.Text = "Mask:"

        End If

        If DateifensterÜbereinanderToolStripMenuItem.Checked = True Then

            Dim leftX As Double
            Dim topX As Integer

            ' leftX is a Double and is rounded when assigned to Form4.Left. In the stacked layout
            ' both panes share Dateifenster1's width, so the horizontal centre is the same for
            ' either pane.
            leftX = Me.Left + (Dateifenster1.Width / 2) - (Form4.Width / 2)
            topX = Me.Top + Header.Height + Nav.Height

            If MenuStrip1.Visible Then
                topX = topX + MenuStrip1.Height
            End If


            If Form2.Fenster.Text = "2" Then
                ' For the lower pane, the top skips the upper pane and the splitter Panel5. It
                ' then centres on half of Dateifenster1's height. For example, with Top 100,
                ' Header 30, Nav 40, the menu hidden, pane 1, Dateifenster1.Height 400 and
                ' Form4.Height 200, the result is 100+30+40+200-100 = 270.
                topX = topX + Dateifenster2.Height + Panel5.Height + Dateifenster1.Height / 2 - (Form4.Height / 2)
            Else
                topX = topX + Dateifenster1.Height / 2 - (Form4.Height / 2)

            End If

            If LesezeichenAnwendungenToolStripMenuItem.Checked Then
                leftX = leftX + leftContainer.Width
            End If

            Form4.Left = leftX
            Form4.Top = topX
        Else

            ' In the side-by-side layout, the dialog is centred vertically on the whole main form
            ' rather than on a pane.
            Form4.Top = Me.Top + Me.Height / 2 - Form4.Height / 2
            Dim leftX As Integer
            leftX = Me.Left


            If Form2.Fenster.Text = "2" Then
                If LesezeichenAnwendungenToolStripMenuItem.Checked Then
                    leftX = leftX + leftContainer.Width
                End If


                ' A stored Layout value of 1 places rightContainer before the panes, so its width
                ' is added. The default of 2 applies when the setting is missing.
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                    leftX = leftX + Me.rightContainer.Width
                End If
                leftX = leftX + Dateifenster1.Width + Panel3.Width
                ' Example for pane 2: Left 0, bookmarks shown with leftContainer 200, Layout not
                ' 1, Dateifenster1 500, Panel3 10, Dateifenster2 500 and Form4 300 give
                ' 0+200+500+10+250-150 = 810.
                leftX = leftX + Dateifenster2.Width / 2 - Form4.Width / 2

            Else

                If LesezeichenAnwendungenToolStripMenuItem.Checked Then
                    leftX = leftX + leftContainer.Width
                End If
                leftX = leftX + Dateifenster1.Width / 2 - Form4.Width / 2
            End If

            Form4.Left = leftX

        End If

        Form4.TextBox1.Text = maskSlot


        Form4.ShowDialog()

    End Sub

    ''' <summary>
    ''' The active pane is read before MainMenu is hidden and written back afterwards, so the pane
    ''' that was active when the button was pressed is the one the routine works on. leaveQuickview
    ''' is 1 only while Visible changes, so any code that reads it during the hide sees 1.
    ''' </summary>
    Private Sub ToolStripButton24_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton24.Click
        On Error Resume Next
        Dim curWindow As String
        curWindow = Form2.Fenster.Text
        Me.leaveQuickview = 1
        Me.MainMenu.Visible = False
        Me.leaveQuickview = 0
        Form2.Fenster.Text = curWindow
        If curWindow = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If

        GruppenauswahlAufheben()

    End Sub

    ''' <summary>
    ''' Shows the same Form4 mask dialog under a different title. No position is set, so Form4 keeps
    ''' whatever Left and Top it already has.
    ''' </summary>
    Public Sub GruppenauswahlAufheben()
        On Error Resume Next
        checkHideMenu()

        Form4.Text = "Gruppenauswahl aufheben"

        If Form2.lang.Text = "1" Then
            Form4.Text = "Unselect Group"
            Form4.Button2.Text = "Cancel"
            Form4.Label1.Text = "Mask:"

        End If

        Form4.TextBox1.Text = maskSlot
        Form4.ShowDialog()
    End Sub

    Private Sub ToolStripButton25_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton25.Click
        On Error Resume Next
        Dim curWindow As String
        curWindow = Form2.Fenster.Text
        Me.leaveQuickview = 1
        Me.MainMenu.Visible = False
        Me.leaveQuickview = 0
        Form2.Fenster.Text = curWindow
        If curWindow = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If
        AllesMarkieren()

    End Sub

    ''' <summary>
    ''' Selects every item in the active list except the ".." parent entry. An already selected ".."
    ''' is left as it is, because it is skipped, not cleared.
    ''' </summary>
    Public Sub AllesMarkieren()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim intA As Integer
        Dim intB As Integer

        If Form2.Fenster.Text = "2" Then

            ' With an empty list the upper bound is -1, so the loop body never runs.
            For intA = 0 To Me.ListView2.Items.Count - 1
                If Me.ListView2.Items(intA).Text = ".." Then
                    Continue For
                Else
                    Me.ListView2.Items(intA).Selected = True
                End If

            Next intA
        Else
            For intB = 0 To Me.ListView1.Items.Count - 1
                If Me.ListView1.Items(intB).Text = ".." Then
                    Continue For
                Else
                    Me.ListView1.Items(intB).Selected = True
                End If
            Next intB

        End If

        Cursor = Cursors.Arrow
    End Sub

    Private Sub ToolStripButton26_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton26.Click
        On Error Resume Next
        Dim curWindow As String
        curWindow = Form2.Fenster.Text
        Me.leaveQuickview = 1
        Me.MainMenu.Visible = False
        Me.leaveQuickview = 0
        Form2.Fenster.Text = curWindow
        If curWindow = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If

        MarkierungAufheben()

    End Sub

    ''' <summary>
    ''' Clears the selection of every item in the active list, including "..".
    ''' </summary>
    Public Sub MarkierungAufheben()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim intA As Integer
        Dim intB As Integer

        If Form2.Fenster.Text = "2" Then

            For intA = 0 To Me.ListView2.Items.Count - 1
                Me.ListView2.Items(intA).Selected = False
            Next intA
        Else
            For intB = 0 To Me.ListView1.Items.Count - 1
                Me.ListView1.Items(intB).Selected = False
            Next intB

        End If
        Cursor = Cursors.Arrow

    End Sub

    Private Sub ToolStripButton27_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton27.Click
        On Error Resume Next
        Dim curWindow As String
        curWindow = Form2.Fenster.Text
        Me.leaveQuickview = 1
        Me.MainMenu.Visible = False
        Me.leaveQuickview = 0
        Form2.Fenster.Text = curWindow
        If curWindow = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If

        MarkierungUmkehren()

    End Sub

    ''' <summary>
    ''' Flips the selection of each item. ".." is always left unselected whatever its previous
    ''' state, so inverting never adds the parent entry.
    ''' </summary>
    Public Sub MarkierungUmkehren()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        Dim intA As Integer
        Dim intB As Integer

        If Form2.Fenster.Text = "2" Then

            For intA = 0 To Me.ListView2.Items.Count - 1
                If Me.ListView2.Items(intA).Text = ".." Then
                    Me.ListView2.Items(intA).Selected = False
                Else
                    If Me.ListView2.Items(intA).Selected = True Then
                        Me.ListView2.Items(intA).Selected = False
                    Else
                        Me.ListView2.Items(intA).Selected = True
                    End If
                End If

            Next intA
        Else
            For intB = 0 To Me.ListView1.Items.Count - 1
                If Me.ListView1.Items(intB).Text = ".." Then
                    Me.ListView1.Items(intB).Selected = False
                Else
                    If Me.ListView1.Items(intB).Selected = True Then
                        Me.ListView1.Items(intB).Selected = False
                    Else
                        Me.ListView1.Items(intB).Selected = True
                    End If
                End If

            Next intB

        End If
        Cursor = Cursors.Arrow

    End Sub

    Private Sub FTPToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles FTPToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        checkHideMenu()
        ' A custom FTP program is started only when its setting is non-empty and the file exists.
        ' In that case LastDirectory_FTP is not written. An empty or missing path falls back to
        ' JALMETEC.exe from the program folder.
        If GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "") = "" Then
        Else
            If My.Computer.FileSystem.FileExists(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", "")) = True Then
                Shell(GetSetting("Operation Center x64 Platform", "Settings", "Individual_FTP", ""), AppWinStyle.NormalFocus)
                Cursor = Cursors.Arrow
                Exit Sub

            End If
        End If
        ' The active pane's folder is saved before JALMETEC.exe is started, so it is in place when
        ' the client begins.
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location_b.Text)
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "LastDirectory_FTP", Form2.Location.Text)
        End If

        ' The path is wrapped in quotes so that a program folder containing spaces is passed to
        ' Shell as one command.
        Shell("""" & My.Application.Info.DirectoryPath & "\JALMETEC.exe""", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Creates an empty ZIP in the active pane's folder by copying the template file "zip" from the
    ''' program folder. Free names are found by probing with FileLen: a missing file makes FileLen
    ''' fail, On Error Resume Next skips the assignment, and the preset -1 remains.
    ''' </summary>
    Public Sub ZIPArchivToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ZIPArchivToolStripMenuItem.Click
        On Error Resume Next
        Dim zName As String
        Dim Ziel As Integer
        Dim Exist As Integer
        Dim Exist2 As Integer
        Dim t As Integer
        Dim r As Integer
        Dim intX As Integer
        Dim FileSizeXY As Integer

        checkHideMenu()
        Dim originFile As FileStream
        Dim destinationFile As FileStream
        Dim fileBinary() As Byte
        Dim fName As String

        FileSizeXY = 0

        ' The template must be exactly 22 bytes long. Any other length, or a missing file (which
        ' leaves FileSizeXY at 0), is reported as a broken installation and nothing is created.
        FileSizeXY = FileLen(My.Application.Info.DirectoryPath & "\zip")

        If FileSizeXY = 22 Then

        Else

            If Form2.lang.Text = "1" Then
                MsgBox("An error occurred. Please repair this installation of Operation Center.", MsgBoxStyle.Critical, "Error")


            Else
                MsgBox("Ein Fehler trat auf. Bitte reparieren Sie diese Installation von Operation Center.", MsgBoxStyle.Critical, "Fehler")

            End If
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        zName = "Neues ZIP-Archiv"

        If Form2.lang.Text = "1" Then
            zName = "New ZIP archive"
        End If

        Ziel = -1

        If Form2.Fenster.Text = "2" Then
            ' The folder text is joined directly to the file name, so Location and Location_b must
            ' end with a path separator.
            Ziel = FileLen(Form2.Location_b.Text & zName & ".zip")
        Else
            Ziel = FileLen(Form2.Location.Text & zName & ".zip")
        End If

        If Ziel >= 0 Then

            ' Tries "(1)" to "(99)" and keeps the first suffix whose file does not exist. Str(1)
            ' returns " 1" with a leading space for the sign, and Right(…, Len-1) strips it to
            ' "1". zName is reset on each pass so suffixes do not pile up.
            For intX = 1 To 99

                zName = "Neues ZIP-Archiv"

                If Form2.lang.Text = "1" Then
                    zName = "New ZIP archive"
                End If

                Exist2 = -1
                If Form2.Fenster.Text = "2" Then
                    Exist2 = FileLen(Form2.Location_b.Text & zName & " (" & Strings.Right(Str(intX), Len(Str(intX)) - 1) & ")" & ".zip")
                Else
                    Exist2 = FileLen(Form2.Location.Text & zName & " (" & Strings.Right(Str(intX), Len(Str(intX)) - 1) & ")" & ".zip")
                End If

                ' If all 99 names are taken, zName stays the base name, which already exists. The
                ' check below then shows the "could not be created" message.
                If Exist2 = -1 Then

                    zName = zName & " (" & Strings.Right(Str(intX), Len(Str(intX)) - 1) & ")"
                    Exit For

                End If

            Next intX

        End If

        zName = zName & ".zip"
        Exist = -1
        If Form2.Fenster.Text = "2" Then
            Exist = FileLen(Form2.Location_b.Text & zName)
        Else
            Exist = FileLen(Form2.Location.Text & zName)
        End If
        If Exist = -1 Then

            If Form2.Fenster.Text = "2" Then
                fName = Form2.Location_b.Text & zName
            Else
                fName = Form2.Location.Text & zName
            End If

            originFile = New FileStream(My.Application.Info.DirectoryPath & "\zip", FileMode.Open, FileAccess.Read)
            destinationFile = New FileStream(fName, FileMode.Create)

            ' ReDim with Length gives Length+1 elements, so reading Length bytes at offset 1 fits.
            ' For the 22-byte template, the array has indices 0 to 22 and the data fills 1 to 22,
            ' and Write copies the same range.
            ReDim fileBinary(originFile.Length)
            originFile.Read(fileBinary, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))
            destinationFile.Write(fileBinary, 1, FileLen(My.Application.Info.DirectoryPath & "\zip"))

            originFile.Close()
            destinationFile.Close()
        Else
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub
        End If


        ' After the copy the file is checked again. A failed open or write is skipped silently
        ' under On Error Resume Next, so this is the only place such a failure becomes visible to
        ' the user.
        t = 0
        If Form2.Fenster.Text = "2" Then
            If Not My.Computer.FileSystem.FileExists(Form2.Location_b.Text & zName) = True Then
                t = 1
            End If
        Else
            If Not My.Computer.FileSystem.FileExists(Form2.Location.Text & zName) = True Then
                t = 1
            End If
        End If
        If t = 1 Then
            Cursor = Cursors.Arrow

            If Form2.lang.Text = "1" Then
                MsgBox("The ZIP archive could not be created.", MsgBoxStyle.Critical, "Create new ZIP archive")
            Else
                MsgBox("Das ZIP-Archiv konnte nicht erstellt werden.", MsgBoxStyle.Critical, "Neues ZIP-Archiv erstellen")
            End If
            Exit Sub

        End If

        ' After the listing is reloaded, the new archive is found by comparing the item text with
        ' the full name including ".zip", then scrolled into view and selected.
        EinlesenLokal()

        If Form2.Fenster.Text = "2" Then
            For r = 0 To Me.ListView2.Items.Count - 1
                If Me.ListView2.Items(r).Text = zName Then
                    Me.ListView2.EnsureVisible(r)
                    Me.ListView2.Items(r).Selected = True
                    Exit For
                End If
            Next r
        Else
            For r = 0 To Me.ListView1.Items.Count - 1
                If Me.ListView1.Items(r).Text = zName Then
                    Me.ListView1.EnsureVisible(r)
                    Me.ListView1.Items(r).Selected = True
                    Exit For
                End If
            Next r
        End If


        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' The drive is taken as the first two characters of the active folder, for example "D:" from
    ''' "D:\Data\". checkIfOptical reports its result through Form2.isOptical, which is read right
    ''' after.
    ''' </summary>
    Public Sub OrdnerToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles OrdnerToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Dim xStr As String
        If Form2.Fenster.Text = "2" Then
            xStr = Form2.Location_b.Text
        Else
            xStr = Form2.Location.Text
        End If
        checkIfOptical(Strings.Left(xStr, 2))

        If Form2.isOptical.Text = "1" Then
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "New Folder")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Neuer Ordner")
            End If
            Exit Sub
        End If


        ' Form40 is closed before initForm so it is not already visible when ShowDialog runs,
        ' since showing an already visible form as a modal dialog raises an exception.
        Form40.Close()
        Form40.initForm()
        Form40.ShowDialog()

    End Sub


    ''' <summary>
    ''' Opens Form17 with its check boxes preset from the attributes of the selected entry. Nothing
    ''' happens when no item is selected, or when the only selection is "..".
    ''' </summary>
    Private Sub AttributeÄndernToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles AttributeÄndernToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        prepareFileOPsMini()
        Dim xStr As String
        Dim newStr As String
        Dim intA As Integer
        Dim rs As Integer

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems.Item(0).Text = ".." Then
                Exit Sub
            End If
            xStr = Form2.Location_b.Text
        Else
            If ListView1.SelectedItems.Count = 0 Then
                Exit Sub
            End If
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems.Item(0).Text = ".." Then
                Exit Sub
            End If
            xStr = Form2.Location.Text
        End If
        checkIfOptical(Strings.Left(xStr, 2))

        If Form2.isOptical.Text = "1" Then
            Cursor = Cursors.Arrow
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Change Attributes")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Attribute ändern")
            End If
            Exit Sub
        End If


        rs = 0
        If Form2.Fenster.Text = "2" Then
            rs = Me.ListView2.SelectedItems.Count
            ' Only the first selected item's path is built. It is read only when exactly one item
            ' is selected.
            newStr = Form2.Location_b.Text & Me.ListView2.SelectedItems.Item(0).Text
        Else
            rs = Me.ListView1.SelectedItems.Count
            newStr = Form2.Location.Text & Me.ListView1.SelectedItems.Item(0).Text
        End If

        intA = 0

        If rs = 1 Then

            ' If GetAttr fails, On Error Resume Next skips the assignment, so intA stays 0 and
            ' every box opens unchecked. Only the four bits the boxes show are kept, so the value is
            ' always one of the sums tested below.
            intA = GetAttr(newStr) And (FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Archive)

            Dim rsN, rsA, rsX, rsOpt As Integer

            rsN = 0
            rsA = 0
            rsX = 0
            rsOpt = 0
            ' GetAttr returns a sum of attribute bits: ReadOnly 1, Hidden 2, System 4, Directory
            ' 16, Archive 32. ReadOnly maps to rsA, Hidden to rsN, System to rsX and Archive to
            ' rsOpt. The Directory bit is masked off above, so 17 to 23, which mirror 1 to 7, do
            ' not occur. For example, 35 = 32 + 2 + 1 sets rsOpt, rsN and rsA.
            If intA = 1 Then
                rsA = 1
            End If
            If intA = 2 Then
                rsN = 1
            End If
            If intA = 3 Then
                rsA = 1
                rsN = 1
            End If
            If intA = 4 Then
                rsX = 1
            End If
            If intA = 5 Then
                rsX = 1
                rsA = 1
            End If
            If intA = 6 Then
                rsX = 1
                rsN = 1
            End If
            If intA = 7 Then
                rsX = 1
                rsA = 1
                rsN = 1
            End If
            If intA = 17 Then
                rsA = 1
            End If
            If intA = 18 Then
                rsN = 1
            End If
            If intA = 19 Then
                rsA = 1
                rsN = 1
            End If
            If intA = 20 Then
                rsX = 1
            End If
            If intA = 21 Then
                rsX = 1
                rsA = 1
            End If
            If intA = 22 Then
                rsX = 1
                rsN = 1
            End If
            If intA = 23 Then
                rsX = 1
                rsA = 1
                rsN = 1
            End If
            If intA = 32 Then
                rsOpt = 1
            End If
            If intA = 33 Then
                rsA = 1
                rsOpt = 1
            End If
            If intA = 34 Then
                rsN = 1
                rsOpt = 1
            End If
            If intA = 35 Then
                rsA = 1
                rsN = 1
                rsOpt = 1
            End If
            If intA = 36 Then
                rsX = 1
                rsOpt = 1
            End If
            If intA = 37 Then
                rsX = 1
                rsA = 1
                rsOpt = 1
            End If
            If intA = 38 Then
                rsX = 1
                rsN = 1
                rsOpt = 1
            End If
            If intA = 39 Then
                rsX = 1
                rsA = 1
                rsN = 1
                rsOpt = 1
            End If

            ' All seven boxes are cleared first, so only attributes present in intA end up
            ' checked. CheckBox5 to CheckBox7 are never set here.
            Form17.CheckBox1.Checked = False
            Form17.CheckBox2.Checked = False
            Form17.CheckBox3.Checked = False
            Form17.CheckBox4.Checked = False
            Form17.CheckBox5.Checked = False
            Form17.CheckBox6.Checked = False
            Form17.CheckBox7.Checked = False

            If rsA = 1 Then
                Form17.CheckBox1.Checked = True
            End If
            If rsN = 1 Then
                Form17.CheckBox2.Checked = True
            End If
            If rsX = 1 Then
                Form17.CheckBox3.Checked = True
            End If
            If rsOpt = 1 Then
                Form17.CheckBox4.Checked = True
            End If

        Else
            ' When several items are selected, no single set of attributes applies, so every box
            ' starts unchecked.
            Form17.CheckBox1.Checked = False
            Form17.CheckBox2.Checked = False
            Form17.CheckBox3.Checked = False
            Form17.CheckBox4.Checked = False
            Form17.CheckBox5.Checked = False
            Form17.CheckBox6.Checked = False
            Form17.CheckBox7.Checked = False

        End If


        ' initForm runs after the boxes are set, and ShowDialog waits until Form17 is closed.
        Form17.initForm()
        Form17.ShowDialog()

    End Sub


    Private Sub BearbeitenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles BearbeitenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        Bearbeiten()
    End Sub

    ''' <summary>
    ''' Opens Form19 only when at least one item is selected in the active list. A selection holding
    ''' only ".." still passes this check.
    ''' </summary>
    Private Sub MD5ZeigenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles MD5ZeigenToolStripMenuItem.Click
        On Error Resume Next
        checkHideMenu()
        prepareFileOPsMini()
        If Form2.Fenster.Text = "2" Then
            If Me.ListView2.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", MsgBoxStyle.Information, "Show MD5")

                Else

                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "MD5 ermitteln")
                End If
                Exit Sub
            End If

        Else
            If Me.ListView1.SelectedItems.Count = 0 Then
                If Form2.lang.Text = "1" Then
                    MsgBox("First select a file or several files.", MsgBoxStyle.Information, "Show MD5")

                Else

                    MsgBox("Wählen Sie zuerst eine Datei oder mehrere Dateien aus.", MsgBoxStyle.Information, "MD5 ermitteln")
                End If
                Exit Sub
            End If
        End If

        Form19.initForm()
        Form19.ShowDialog()
    End Sub


End Class
