' Runs a search window with tabs for file-name search, description search and indexed search. On
' load, the form sets its captions for the chosen language, reads stored settings, applies colours
' and fills the drive list. The tab labels act as buttons: their MouseDown handlers swap the
' visible fields and highlight the chosen tab with activeColor. Button2_Click passes the query to
' Form3 through that form's text fields and calls its cmdSearch_Click. It then pumps messages
' until Form3.GoOn reads "1", so the Cancel label can still run gotoCancel, which sets abbruch and
' Form3.CancelSearch. The search mode is read from TextBox2.Enabled, which search1 turns off and
' the file-name tab turns back on.
Imports System.IO

Partial Public Class Form36
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cancel flag, reset to 0 before each search and set to 1 by gotoCancel; Button2_Click checks
    ''' it once Form3 reports completion.
    ''' </summary>
    Dim abbruch
    ''' <summary>
    ''' Set to 1 whenever the user switches from the indexed view to the file-name or description
    ''' tab.
    ''' </summary>
    Dim abbruchIndex
    ''' <summary>
    ''' Highlight colour for the selected tab label and the Cancel and Back labels, chosen in
    ''' loadDesign from the Design setting.
    ''' </summary>
    Dim activeColor As Color
    ''' <summary>
    ''' Concatenation of every drive entry built by EinlesenLaufwerke, for example "C: [System]D:";
    ''' it is cleared before each rebuild.
    ''' </summary>
    Dim DriveWatcher As String
    ''' <summary>
    ''' Folder handed to Form3 as dirPath. Every setter ends it with a backslash, so a chosen folder
    ''' "…\Docs" becomes "…\Docs\". It stays Nothing until a link or the folder dialog sets it.
    ''' </summary>
    Dim selPath As String
    ''' <summary>
    ''' Per-user work folder under My Documents; search3 looks there for the indexed-search temp
    ''' file.
    ''' </summary>
    Dim WorkDir As String = FileIO.SpecialDirectories.MyDocuments & "\Operation Center x64 Platform\User\"

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents ÖffnenmitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UmbenennenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Line1 As System.Windows.Forms.Panel
    Friend WithEvents heightReduced As System.Windows.Forms.Panel
    Friend WithEvents heightFull As System.Windows.Forms.Panel
    Friend WithEvents searchBackground As System.Windows.Forms.PictureBox
    Friend WithEvents Lupe_inv As System.Windows.Forms.PictureBox
    Friend WithEvents Lupe As System.Windows.Forms.PictureBox
    Friend WithEvents VerknüpfungAufDemDesktopErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents indexPanel As System.Windows.Forms.Panel
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Localizes captions, restores checkbox states from the registry settings, applies colours and
    ''' fonts, fills the drive combo and starts both timers.
    ''' </summary>
    Private Sub Form36_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        ' Form1.lang.Text "1" selects English; in every other case only the German time-period
        ' choices are added and the other captions keep their existing text.
        If Form1.lang.Text = "1" Then
            Me.Text = "Search"
            Label1.Text = "File name"
            Label2.Text = "Description"
            Label13.Text = "Applications"
            Label15.Text = "Indexed search"
            Label11.Text = "Cancel"
            Label12.Text = "Back"
            Label3.Text = "File name contains (e.g. ""Vacation"", ""*.txt""):"
            Label4.Text = "File content contains:"
            Label5.Text = "Search in:"
            Label6.Text = "Last modified:"
            Label7.Text = "Size:"
            Label8.Text = "from"
            Label9.Text = "to"
            Label16.Text = "File name contains:"
            Button1.Text = "Folder..."
            Button2.Text = "Search"
            LinkLabel2.Text = "My Documents"
            LinkLabel3.Text = "Rebuild index"
            CheckBox1.Text = "Match case"
            CheckBox2.Text = "Include hidden and system files"
            CheckBox3.Text = "File name begins with"
            CheckBox4.Text = "Include folders"
            CheckBox5.Text = "Hidden and system files"
            ÖffnenToolStripMenuItem.Text = "&Open"
            ÖffnenmitToolStripMenuItem.Text = "Open &with..."
            KopierenToolStripMenuItem.Text = "&Copy..."
            LöschenToolStripMenuItem.Text = "&Delete..."
            UmbenennenToolStripMenuItem.Text = "&Rename..."
            VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Text = "Create shortcut on the desktop"
            ListView1.Columns(0).Text = "File name"
            ListView1.Columns(1).Text = "Folder"
            ListView1.Columns(2).Text = "Size"
            ListView1.Columns(3).Text = "Type"
            ListView1.Columns(4).Text = "Last modified"
            ListView1.Columns(5).Text = "Description"
            ' The order of these entries matters, because ComboBox2.SelectedIndex 0 must mean any
            ' time in both languages.
            ComboBox2.Items.AddRange(New Object() {"any time", "today", "last week", "last month", "last year"})
        Else
            ComboBox2.Items.AddRange(New Object() {"beliebig", "heute", "in der letzten Woche", "im letzten Monat", "im letzten Jahr"})
        End If
        ComboBox2.SelectedIndex = 0
        ' A stored value of 1 ticks the box; the default 0, or any other value, leaves it
        ' unticked. The next line does the same for the folders option.
        If GetSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_begin", 0) = 1 Then CheckBox3.Checked = True
        If GetSetting("Operation Center x64 Platform", "Settings", "Indexed_Search_Folders", 0) = 1 Then CheckBox4.Checked = True
        loadDesign()
        EinlesenLaufwerke()
        ' Passes the stored Font_Size setting, with 8 when nothing is stored.
        setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
        Timer1.Enabled = True
        Timer2.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts a search in the mode set by the active tab, blocks until Form3 signals completion,
    ''' then either returns to the form after a cancel or shows the results list.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        ' An empty query stops here with a localized hint, before any controls are hidden.
        If TextBox1.Text = "" Then
            If Form1.lang.Text = "1" Then
                MsgBox("Enter a search criteria.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Geben Sie ein Suchkriterium ein.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        ' The tab labels are hidden and the Cancel label shown, so that during the search the only
        ' way out is gotoCancel.
        Label1.Visible = False
        Label2.Visible = False
        Label13.Visible = False
        Label15.Visible = False

        Label11.Visible = True

        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False

        ' Shrinks the header to one label row plus equal margins; for example, Height 20 and Top 8
        ' give 20 + 16 = 36.
        Panel1.Height = Label2.Height + (Label2.Top * 2)

        ListView1.Items.Clear()

        ListView1.View = View.Details

        ' A disabled TextBox2 means search1 put the form in description mode.
        If TextBox2.Enabled = False Then
            ' Resets both cancel flags so that a cancel from an earlier run does not end this
            ' search at once.
            abbruch = 0
            Form3.CancelSearch.Text = "0"
            ListView1.Items.Clear()

            Form3.Close()

            ' Action "9" with the fixed spec "Descriptions.oc" makes Form3 look for description
            ' files under selPath instead of matching the typed text.
            Form3.Action.Text = "9"
            Form3.dirPath.Text = selPath
            Form3.txtSearchSpec.Text = "Descriptions.oc"
            Form3.cmdSearch_Click(Me, e)

            ' DoEvents keeps the form responsive, so Label11_MouseDown can set abbruch while Form3
            ' works; the loop only ends when Form3 writes "1" to GoOn.
            While True
                My.Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit While
            End While
            ' After a cancel, the message is shown and backButton restores the form instead of
            ' showing results.
            If abbruch = 1 Then
                Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
                backButton()
                Exit Sub
            End If

            ' On success, Cancel is swapped for Back and the magnifier picture for the results
            ' list.
            Label11.Visible = False
            Label12.Visible = True
            searchBackground.Visible = False
            ListView1.Visible = True
        Else
            abbruch = 0
            Form3.CancelSearch.Text = "0"
            ListView1.Items.Clear()

            Form3.Close()

            ' Action "8" is the file-name search, using the typed text as the pattern.
            Form3.Action.Text = "8"
            Form3.dirPath.Text = selPath
            Form3.txtSearchSpec.Text = TextBox1.Text

            ' Ensures the pattern ends in a wildcard, so "Urlaub" becomes "Urlaub*", "*.txt"
            ' becomes "*.txt*" and "Urlaub*" stays unchanged.
            If Microsoft.VisualBasic.Right(Form3.txtSearchSpec.Text, 1) = "*" Then
            Else
                Form3.txtSearchSpec.Text &= "*"
            End If

            Form3.cmdSearch_Click(Me, e)

            While True
                My.Application.DoEvents()
                If Form3.GoOn.Text = "1" Then Exit While
            End While
            If abbruch = 1 Then
                Cursor = Cursors.Arrow
                If Form1.lang.Text = "1" Then
                    MsgBox("Cancelled by user.", MsgBoxStyle.Information, Me.Text)
                Else
                    MsgBox("Abbruch durch Nutzer.", MsgBoxStyle.Critical, Me.Text)
                End If
                backButton()
                Exit Sub
            End If

            Label11.Visible = False
            Label12.Visible = True
            searchBackground.Visible = False
            ListView1.Visible = True
            ListView1.Focus()
        End If

        ' Clearing AcceptButton stops Enter in the results list from starting Button2 again; the
        ' tab handlers set it back.
        AcceptButton = Nothing

        Cursor = Cursors.Arrow
    End Sub
    ''' <summary>
    ''' Rebuilds ComboBox1 with one entry per drive and preselects the drive of the current
    ''' directory.
    ''' </summary>
    Sub EinlesenLaufwerke()
        On Error Resume Next

        DriveWatcher = ""

        Dim sl As String
        ' Only the drive letter of CurDir is kept, for example "C" from "C:\Users".
        Dim sLaufwerk As String = Microsoft.VisualBasic.Left(CurDir(), 1)
        Dim i
        Dim aktuellesLaufwerk As Integer = 0

        ComboBox1.Items.Clear()
        For i = 0 To My.Computer.FileSystem.Drives.Count - 1
            ' Drive "C:\" gives "C:"; with volume label "System" the entry becomes "C: [System]".
            sl = Microsoft.VisualBasic.Left(My.Computer.FileSystem.Drives.Item(i).ToString, 2)

            If Len(My.Computer.FileSystem.Drives.Item(i).VolumeLabel) > 0 Then
                sl = sl & " [" & My.Computer.FileSystem.Drives.Item(i).VolumeLabel & "]"
            End If
            ' The comparison ignores case and adds the colon to the letter, so "c" matches "C:
            ' [System]". When nothing matches, the index stays 0 and the first drive is selected.
            If LCase(Microsoft.VisualBasic.Left(sl, 2)) = LCase(sLaufwerk) & ":" Then aktuellesLaufwerk = i

            DriveWatcher &= sl

            ComboBox1.Items.Add(sl)
        Next

        ComboBox1.SelectedIndex = aktuellesLaufwerk

    End Sub
    ''' <summary>
    ''' Left click points selPath at the desktop folder; other buttons are ignored.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, _
            ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        selPath = FileIO.SpecialDirectories.Desktop

        ' A path that already ends in a backslash is kept as it is, otherwise one is appended.
        If Microsoft.VisualBasic.Right(selPath, 1) = "\" Then
            Exit Sub
        Else
            selPath &= "\"
        End If

    End Sub
    ''' <summary>
    ''' Opens the folder dialog at the current selPath. Only OK replaces selPath and adds the
    ''' trailing backslash; Cancel keeps the old value.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        FolderBrowserDialog1.SelectedPath = selPath
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            selPath = FolderBrowserDialog1.SelectedPath
            If Microsoft.VisualBasic.Right(selPath, 1) = "\" Then
                Exit Sub
            Else
                selPath &= "\"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same as the desktop link but for My Documents.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        selPath = FileIO.SpecialDirectories.MyDocuments

        If Microsoft.VisualBasic.Right(selPath, 1) = "\" Then
            Exit Sub
        Else
            selPath &= "\"
        End If
    End Sub
    ''' <summary>
    ''' Colours the form from four stored RGB triples, each defaulting to 38, 38, 42, and picks
    ''' activeColor, the list colours, the picture and the label colours from the Design setting,
    ''' which defaults to "Dunkelgrau".
    ''' </summary>
    Public Sub loadDesign()
        On Error Resume Next

        Dim gui_colorR As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim gui_colorG As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim gui_colorB As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)
        Dim gui_colorR0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim gui_colorG0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim gui_colorB0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)
        Dim gui_colorR2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim gui_colorG2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim gui_colorB2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)
        Dim gui_colorR3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim gui_colorG3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim gui_colorB3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)
        ' The triples are read as strings and converted to integers when passed to Color.FromArgb.
        Me.BackColor = Color.FromArgb(gui_colorR, gui_colorG, gui_colorB)
        Line1.BackColor = Color.FromArgb(gui_colorR0, gui_colorG0, gui_colorB0)
        ' Only "Dunkelgrau" and "Schwarz" recolour the list; every other design leaves its colours
        ' as they are.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            ListView1.BackColor = Color.FromArgb(gui_colorR2, gui_colorG2, gui_colorB2)
            ListView1.ForeColor = Color.White
        End If

        Panel1.BackColor = Color.FromArgb(gui_colorR3, gui_colorG3, gui_colorB3)
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor

        ' Each design name maps to one fixed tab colour, and unknown names get 208, 208, 208. For
        ' example, "Blau" gives 106, 126, 181, white label text and the Lupe picture, while the
        ' list colours stay unchanged.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrauer Kontrast" Then
            activeColor = Color.FromArgb(196, 196, 196)
        Else
            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Then
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Then
                    activeColor = Color.FromArgb(88, 88, 96)
                Else
                    activeColor = Color.FromArgb(106, 126, 181)
                End If
            Else
                If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Then
                    activeColor = Color.FromArgb(186, 224, 253)
                Else
                    If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
                        activeColor = Color.FromArgb(224, 224, 224)
                    Else
                        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Then
                            activeColor = Color.FromArgb(148, 232, 239)
                        Else
                            If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
                                activeColor = Color.FromArgb(36, 36, 40)
                            Else
                                activeColor = Color.FromArgb(208, 208, 208)
                            End If
                        End If
                    End If
                End If
            End If
        End If

        Label1.BackColor = activeColor
        Label11.BackColor = activeColor
        Label12.BackColor = activeColor

        ' The inverted magnifier picture is used on the two darkest designs.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            searchBackground.Image = Lupe_inv.Image
        Else
            searchBackground.Image = Lupe.Image
        End If

        ' Dark designs ("Dunkelgrau", "Blau", "Schwarz") switch the label and checkbox text to
        ' white and the links to a pale tint.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Dunkelgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Blau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Schwarz" Then
            Label1.ForeColor = Color.White
            Label2.ForeColor = Color.White
            Label3.ForeColor = Color.White
            Label4.ForeColor = Color.White
            Label5.ForeColor = Color.White
            Label6.ForeColor = Color.White
            Label7.ForeColor = Color.White
            Label8.ForeColor = Color.White
            Label9.ForeColor = Color.White
            Label10.ForeColor = Color.White
            Label11.ForeColor = Color.White
            Label12.ForeColor = Color.White
            Label13.ForeColor = Color.White
            Label15.ForeColor = Color.White
            Label16.ForeColor = Color.White

            CheckBox1.ForeColor = Color.White
            CheckBox2.ForeColor = Color.White
            CheckBox3.ForeColor = Color.White
            CheckBox4.ForeColor = Color.White
            CheckBox5.ForeColor = Color.White

            LinkLabel1.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel1.VisitedLinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel2.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel2.VisitedLinkColor = Color.FromArgb(224, 224, 255)

            LinkLabel3.ActiveLinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.LinkColor = Color.FromArgb(224, 224, 255)
            LinkLabel3.VisitedLinkColor = Color.FromArgb(224, 224, 255)
        End If

        Line1.ForeColor = Color.FromArgb(gui_colorR0, gui_colorG0, gui_colorB0)
        ' Keeps Line1 as a one-pixel separator in the stored colour.
        Line1.Height = 1
    End Sub
    ''' <summary>
    ''' Left click on the Cancel label stops the running search through gotoCancel.
    ''' </summary>
    Private Sub Label11_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label11.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        gotoCancel()
    End Sub
    ''' <summary>
    ''' Raises both cancel flags, abbruch for the wait loop in Button2_Click and Form3.CancelSearch
    ''' for Form3 itself, then hides the index panel and shows the tab labels again.
    ''' </summary>
    Sub gotoCancel()
        On Error Resume Next
        abbruch = 1
        Form3.CancelSearch.Text = "1"

        indexPanel.Visible = False

        Label11.Visible = False

        Label1.Visible = True
        Label2.Visible = True
        Label13.Visible = True
        Label15.Visible = True
    End Sub
    ''' <summary>
    ''' Switches to the file-name tab by undoing everything search1 disables and restoring the
    ''' matching Label3 caption.
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        abbruchIndex = 1

        indexPanel.Visible = False

        Label1.BackColor = activeColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor

        ÖffnenmitToolStripMenuItem.Visible = True
        KopierenToolStripMenuItem.Visible = True
        LöschenToolStripMenuItem.Visible = True
        UmbenennenToolStripMenuItem.Visible = True

        VerknüpfungAufDemDesktopErstellenToolStripMenuItem.Visible = False

        CheckBox1.Enabled = True
        Label4.Enabled = True
        Label7.Enabled = True
        Label8.Enabled = True
        Label9.Enabled = True
        Label10.Enabled = True
        ' Re-enabling TextBox2 is what makes Button2_Click take the file-name branch.
        TextBox2.Enabled = True
        TextBox3.Enabled = True
        TextBox4.Enabled = True

        If Form1.lang.Text = "1" Then
            Label3.Text = "File name contains (e.g. ""Vacation"", ""*.txt""):"
        Else
            Label3.Text = "Dateiname enthält (z. B. ""Urlaub"", ""*.txt""):"
        End If

        ListView1.Visible = False
        searchBackground.Visible = True

        ' The full header height is needed again for the search fields that makeFieldsVisible
        ' shows.
        Panel1.Height = heightFull.Height

        makeFieldsVisible()

        ' Enter in the query box starts the search.
        AcceptButton = Button2

        TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Switches to the description tab; search1 then disables the content and size fields, which
    ''' sends Button2_Click down the description branch.
    ''' </summary>
    Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label2.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        abbruchIndex = 1
        indexPanel.Visible = False

        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = activeColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor

        ListView1.Visible = False
        searchBackground.Visible = True

        Panel1.Height = heightFull.Height

        makeFieldsVisible()

        AcceptButton = Button2

        search1()
    End Sub
    ''' <summary>
    ''' Shows again the search fields that Button2_Click and search3 hide. Enabled states are left
    ''' to the tab handlers.
    ''' </summary>
    Sub makeFieldsVisible()
        On Error Resume Next

        Button1.Visible = True
        Button2.Visible = True
        CheckBox1.Visible = True
        CheckBox2.Visible = True
        ComboBox1.Visible = True
        ComboBox2.Visible = True
        Label3.Visible = True
        Label4.Visible = True
        Label5.Visible = True
        Label6.Visible = True
        Label7.Visible = True
        Label8.Visible = True
        Label9.Visible = True
        Label10.Visible = True
        LinkLabel1.Visible = True
        LinkLabel2.Visible = True
        TextBox1.Visible = True
        TextBox2.Visible = True
        TextBox3.Visible = True
        TextBox4.Visible = True

    End Sub
    ''' <summary>
    ''' Puts the form in description mode: highlights the description tab, disables the content,
    ''' size and case fields, and relabels the query box.
    ''' </summary>
    Sub search1()
        On Error Resume Next

        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = activeColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = Panel1.BackColor

        CheckBox1.Enabled = False
        Label4.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label9.Enabled = False
        Label10.Enabled = False
        TextBox2.Enabled = False
        TextBox3.Enabled = False
        TextBox4.Enabled = False

        If Form1.lang.Text = "1" Then
            Label3.Text = "Description contains:"
        Else
            Label3.Text = "Beschreibung enthält:"
        End If

        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Switches to the indexed view, hiding the normal search fields and showing indexPanel in a
    ''' header 2.8 times the reduced height, truncated; for example, 30 gives 84.
    ''' </summary>
    Sub search3()
        On Error Resume Next

        Label1.BackColor = Panel1.BackColor
        Label2.BackColor = Panel1.BackColor
        Label13.BackColor = Panel1.BackColor
        Label15.BackColor = activeColor

        Button1.Visible = False
        Button2.Visible = False
        CheckBox1.Visible = False
        CheckBox2.Visible = False
        ComboBox1.Visible = False
        ComboBox2.Visible = False
        Label3.Visible = False
        Label4.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        Label7.Visible = False
        Label8.Visible = False
        Label9.Visible = False
        Label10.Visible = False
        LinkLabel1.Visible = False
        LinkLabel2.Visible = False
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False

        indexPanel.Visible = True

        Panel1.Height = Fix(heightReduced.Height * 2.8)

        TextBox5.Focus()

        ' Form53 is opened modally when the temp index file is missing, or when the stored
        ' Search_Index_Date differs from today's DateString. Otherwise the existing file is used
        ' as it is.
        If (My.Computer.FileSystem.FileExists(WorkDir & "~indexedsearch.tmp") = False OrElse GetSetting("Operation Center x64 Platform", "Settings", "Search_Index_Date", "") <> DateString) Then
            Form53.initForm()
            Form53.Timer1.Enabled = True
            Form53.ShowDialog()
        End If

    End Sub

End Class
