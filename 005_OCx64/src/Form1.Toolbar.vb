' Handles the toolbar and search actions of the main window, which shows two file lists.
' Form2.Fenster.Text holds "1" or "2" to mark the active list, and most handlers set or read it
' before calling shared routines such as Liste, Details, Übergeordnet or Stammordner. Printing
' takes the selected file of the active list, chooses page-setup options from its extension and
' remembers the chosen orientation in the registry settings store. The main and layout menus are
' toggled panels placed below the header and navigation bars, with leaveQuickview set to 1 while
' they change. Search steps forward through a RichTextBox or a DataGridView, and the grid's
' selected rows are rebuilt into semicolon-separated text in quickviewCurrCellContent, either at
' once on cell entry or when Timer7 fires after a selection change.
#Region "Imports"
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports System.Math
Imports System.Collections.Generic
Imports Microsoft.Win32
Imports System.Windows.Forms

#End Region

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '--TOOLBAR------------------------------------------------------------------------------------

    Public Sub Drucken()
        ' Any failing step, such as reading SelectedItems.Item(0) with nothing selected, continues
        ' with the next line instead of leaving the routine.
        On Error Resume Next

        ' A disabled file-content menu item marks an expired trial, and printing is refused.
        ' Form2.lang "1" selects the English text and anything else the German text.
        If Me.DateiinhaltToolStripMenuItem.Enabled = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("The trial period has expired. We would be pleased to welcome you as a user of the full version!", MsgBoxStyle.Critical, "Operation Center")
            Else
                MsgBox("Die Testphase ist abgelaufen. Wir würden uns freuen, Sie als Nutzer der Vollversion begrüßen zu dürfen!", MsgBoxStyle.Critical, "Operation Center")
            End If
            Exit Sub
        End If

        Dim d As String
        ' The base location and the item text are joined with no separator added between them.
        If Form2.Fenster.Text = "2" Then
            d = Form2.Location_b.Text + ListView2.SelectedItems.Item(0).Text
        Else
            d = Form2.Location.Text + ListView1.SelectedItems.Item(0).Text
        End If

        ' s_typ is 0 for unknown, 1 for image and 2 for text. Each check lowercases the last 3 to
        ' 5 characters, so "Photo.JPEG" yields ".jpeg" and sets 1, while "a.pdf" matches nothing
        ' and stays 0.
        Dim s_typ As Integer = 0
        'Imagefile?
        If LCase(Strings.Right(d, 4)) = ".bmp" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".dib" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".gif" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".jpg" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".jpe" Then s_typ = 1
        If LCase(Strings.Right(d, 5)) = ".jpeg" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".png" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".tif" Then s_typ = 1
        If LCase(Strings.Right(d, 5)) = ".tiff" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".wmf" Then s_typ = 1
        If LCase(Strings.Right(d, 4)) = ".rle" Then s_typ = 1
        'Textfile?
        If LCase(Strings.Right(d, 4)) = ".txt" Then s_typ = 2
        If LCase(Strings.Right(d, 4)) = ".log" Then s_typ = 2
        If LCase(Strings.Right(d, 5)) = ".html" Then s_typ = 2
        If LCase(Strings.Right(d, 4)) = ".htm" Then s_typ = 2
        If LCase(Strings.Right(d, 4)) = ".css" Then s_typ = 2
        If LCase(Strings.Right(d, 3)) = ".js" Then s_typ = 2
        If LCase(Strings.Right(d, 4)) = ".php" Then s_typ = 2
        If LCase(Strings.Right(d, 4)) = ".rtf" Then s_typ = 2

        ' Only images lock the margins in the page-setup dialog. Text and unknown types both keep
        ' the margins editable.
        If s_typ = 1 Then
            PageSetupDialog1.AllowMargins = False
        Else
            PageSetupDialog1.AllowMargins = True
        End If
        PageSetupDialog1.Document = PrintDocument1

        ' The stored orientation defaults to 1, so landscape stays preselected until portrait has
        ' been saved once. This key sits under "Fotowerkzeuge gen1", whereas the status bar and
        ' view settings in this file use "Operation Center x64 Platform".
        If GetSetting("Fotowerkzeuge gen1", "Settings", "Print_Orientation", 1) = 1 Then
            PageSetupDialog1.PageSettings.Landscape = True
        Else
            PageSetupDialog1.PageSettings.Landscape = False
        End If


        ' Both dialogs must be confirmed. Cancelling either one prints nothing and leaves the
        ' stored orientation unchanged.
        If PageSetupDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            If Me.PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                If PageSetupDialog1.PageSettings.Landscape Then
                    SaveSetting("Fotowerkzeuge gen1", "Settings", "Print_Orientation", "1")
                Else
                    SaveSetting("Fotowerkzeuge gen1", "Settings", "Print_Orientation", "0")
                End If

                ' The page settings and printer name are copied from the dialogs just before
                ' Print, which raises PrintDocument1's PrintPage event to draw the pages.
                PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings

                Me.PrintDocument1.PrinterSettings.PrinterName = Me.PrintDialog1.PrinterSettings.PrinterName
                PrintDocument1.Print()
            End If
        End If
    End Sub


    '-----Statusleiste ein/ausblenden-----
    Private Sub StatusleisteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusleisteToolStripMenuItem.Click
        ' Both status strips are toggled together. The saved "Statusbar" value is "1" when they
        ' are shown and "0" when hidden, and the menu check mark follows the new state.
        On Error Resume Next
        If StatusleisteToolStripMenuItem.Checked = True Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Statusbar", "0")
            Me.Status1.Visible = False
            Me.Status2.Visible = False
            StatusleisteToolStripMenuItem.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Statusbar", "1")
            Me.Status1.Visible = True
            Me.Status2.Visible = True
            StatusleisteToolStripMenuItem.Checked = True
        End If
    End Sub

    '-----Hauptmenü einblenden-----
    Private Sub ToolStripButton14_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton14.MouseDown
        On Error Resume Next
        ' Only the left mouse button acts; any other button returns at once. The other toolbar
        ' handlers below follow the same rule.
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        showMainMenu()
    End Sub


    ''' <summary>
    ''' Works as a toggle. A visible menu is hidden and focus returns to the active list; otherwise
    ''' the other menus are closed and this one is positioned and shown. leaveQuickview is reset to
    ''' 0 on both paths.
    ''' </summary>
    Sub showMainMenu()
        On Error Resume Next

        leaveQuickview = 1
        Dim f As String
        If Me.MainMenu.Visible Then
            f = Form2.Fenster.Text
            Me.MainMenu.Visible = False
            If f = "2" Then
                Me.ListView2.Focus()
            Else
                Me.ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub
        Else
            f = Form2.Fenster.Text
            ' The active-window value is saved before hideMenus and written back after it, so the
            ' active list stays the same whatever that call does.
            hideMenus()
            Form2.Fenster.Text = f
        End If

        ' In full screen the menu lines up with posOrg; otherwise it shifts right by the width of
        ' the left mover panel.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            MainMenu.Left = posOrg.Left
        Else
            MainMenu.Left = posOrg.Left + Mover_L.Width
        End If
        ' Top sits under the navigation bar, raised by half the gap between the bar and button
        ' heights. For example, Header 40, Nav 36 and button 24 give 40 + 36 - Fix(6) = 70. The
        ' menu strip height is added when it is always shown, and full screen drops the header.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            MainMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        Else
            MainMenu.Top = Header.Height + Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        End If
        If GanzerBildschirmToolStripMenuItem.Checked Then
            MainMenu.Top = Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        End If

        ' The two buttons stay enabled only when exactly one item is selected in the active list.
        ToolStripButton36.Enabled = True
        ToolStripButton37.Enabled = True
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Or ListView2.SelectedItems.Count > 1 Then
                ToolStripButton36.Enabled = False
                ToolStripButton37.Enabled = False
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Or ListView1.SelectedItems.Count > 1 Then
                ToolStripButton36.Enabled = False
                ToolStripButton37.Enabled = False
            End If
        End If

        ' Focus goes to the list first and then to ToolStrip5, so the open menu ends up with
        ' keyboard focus.
        Me.MainMenu.Visible = True
        If f = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If
        Me.ToolStrip5.Focus()
        leaveQuickview = 0
    End Sub

    '-----Layoutmenü einblenden-----
    Private Sub ToolStripButton15_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton15.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        showLayoutMenu()
    End Sub

    ''' <summary>
    ''' Uses the same toggle pattern as showMainMenu, applied to the layout panel.
    ''' </summary>
    Sub showLayoutMenu()
        On Error Resume Next

        leaveQuickview = 1
        Dim f As String
        If Me.ViewMenu.Visible Then
            f = Form2.Fenster.Text
            Me.ViewMenu.Visible = False
            If f = "2" Then
                Me.ListView2.Focus()
            Else
                Me.ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub
        Else
            f = Form2.Fenster.Text
            hideMenus()
            Form2.Fenster.Text = f
        End If

        ' Button 34 is checked when the saved font size is 9 or more. The default is 8, so it
        ' starts unchecked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            ToolStripButton34.Checked = True
        Else
            ToolStripButton34.Checked = False
        End If

        ' The panel is placed right of ToolStripButton14 and ToolStripButton2, plus the mover
        ' width outside full screen. Unlike the main menu, Top gets no half-height offset.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            ViewMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width
        Else
            ViewMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + Mover_L.Width
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            ViewMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height
        Else
            ViewMenu.Top = Header.Height + Nav.Height
        End If
        If GanzerBildschirmToolStripMenuItem.Checked Then
            ViewMenu.Top = Nav.Height
        End If

        ' The width is the measured content plus 3%, truncated. A width of 150 gives Fix(154.5) =
        ' 154, and 200 gives 206.
        ViewMenu.Width = Fix(Form2.viewMenuMeasure.Width * 1.03)

        Me.ViewMenu.Visible = True
        If f = "2" Then
            Me.ListView2.Focus()
        Else
            Me.ListView1.Focus()
        End If
        Me.ToolStrip9.Focus()
        leaveQuickview = 0
    End Sub

    '-----Übergeordneter Ordner-----
    Private Sub ToolStripButton10_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton10.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' navContainerFenster records which list opened the navigation container. That list is
        ' focused and made active before moving to the parent folder, and then the container
        ' closes.
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If

        Übergeordnet()
        NavContainer.Visible = False
    End Sub

    Private Sub ToolStripButton11_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton11.Click

    End Sub

    '-----Stammordner-----
    Private Sub ToolStripButton11_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton11.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        ' The same list is made active before jumping to the root folder.
        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If

        Stammordner()
        NavContainer.Visible = False
    End Sub

    '-----Listenansicht-----
    Private Sub ToolStripButton18_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton18.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If

        Liste()
    End Sub

    ''' <summary>
    ''' Switches the active list to list view and stores "0" under that window's Window1_List or
    ''' Window2_List key. Details stores "1" under the same key.
    ''' </summary>
    Sub Liste()
        On Error Resume Next
        'Fenster 2
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List", "0")
            ListView2.View = View.List
        Else 'Fenster 1
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List", "0")
            ListView1.View = View.List
        End If
    End Sub

    '-----Detailansicht-----
    Private Sub ToolStripButton19_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton19.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        If navContainerFenster = 1 Then
            ListView1.Focus()
            Form2.Fenster.Text = "1"
        Else
            ListView2.Focus()
            Form2.Fenster.Text = "2"
        End If

        Details()
    End Sub

    Sub Details()
        On Error Resume Next
        'Fenster 2
        If Form2.Fenster.Text = "2" Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_List", "1")
            ListView2.View = View.Details
        Else 'Fenster 1
            SaveSetting("Operation Center x64 Platform", "Settings", "Window1_List", "1")
            ListView1.View = View.Details
        End If
    End Sub

    '-----Kopieren-----
    Private Sub ToolStripButton1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton1.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        Kopieren()
    End Sub

    '-----Löschen-----
    Private Sub ToolStripButton3_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton3.MouseDown
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        Löschen()
    End Sub

    '--SUCHE-----------------------------------------------------------------------------
    Private Sub LinkLabel7_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LinkLabel7.GotFocus
        On Error Resume Next
        Me.AcceptButton = LinkLabel7
        Me.CancelButton = LinkLabel8
    End Sub

    '-----Weitersuchen-----
    Private Sub LinkLabel7_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel7.LinkClicked
        On Error Resume Next
        If e.Button = MouseButtons.Left Then
        Else
            Exit Sub
        End If

        Dim end_of_file1 As Integer = 0
        Dim end_of_file2 As Integer = 0
        'FileContent
        If Me.RichTextBox1.Visible Then
            ' SelectionStart is 0-based while InStr is 1-based, so starting at end_of_file1 + 2
            ' begins one character after the selection start, and a repeated search moves past the
            ' last hit. With the caret at 5 and no selection, the value becomes 4 and InStr starts
            ' at 6, which is index 5, the caret itself.
            end_of_file1 = Me.RichTextBox1.SelectionStart
            ' With no selection the search begins at the caret itself.
            If Me.RichTextBox1.SelectionLength = 0 Then end_of_file1 = end_of_file1 - 1
            end_of_file2 = 0
            ' CheckBox1 selects case-sensitive binary matching; otherwise case is ignored.
            If Me.CheckBox1.Checked Then
                end_of_file2 = InStr(end_of_file1 + 2, Me.RichTextBox1.Text, Me.TextBox1.Text, CompareMethod.Binary)
            Else
                end_of_file2 = InStr(end_of_file1 + 2, Me.RichTextBox1.Text, Me.TextBox1.Text, CompareMethod.Text)
            End If
            If end_of_file2 > 0 Then
                ' The 1-based match position is turned back into a 0-based SelectionStart, and the
                ' selection spans the search text's length.
                Me.RichTextBox1.SelectionStart = end_of_file2 - 1
                Me.RichTextBox1.SelectionLength = Len(Me.TextBox1.Text)
            Else
                ' The search does not wrap around; past the last match only the end-of-document
                ' message appears.
                If Form2.lang.Text = "1" Then
                    MsgBox("The end of the document is reached.", MsgBoxStyle.Information, "Search")
                Else
                    MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen")
                End If
            End If
        End If
        'Datagridview
        Dim row As Object
        Dim cel As Integer
        If Me.DataGridView1.Visible Then
            ' The grid search resumes on the row after quickviewCurrRow and tests every column.
            ' The first hit becomes the current cell and its row is stored, so further matches in
            ' that same row are never reached.
            For row = quickviewCurrRow + 1 To Me.DataGridView1.Rows.Count - 1
                For cel = 0 To Me.DataGridView1.Columns.Count - 1
                    end_of_file2 = 0
                    If Me.CheckBox1.Checked Then
                        ' The leading space turns an empty (Nothing) cell into a one-character
                        ' string before matching. With an empty search text InStr returns 1, so
                        ' the first cell of the next row counts as a hit.
                        end_of_file2 = InStr(1, " " + Me.DataGridView1.Rows.Item(row).Cells.Item(cel).Value, Me.TextBox1.Text, CompareMethod.Binary)
                    Else
                        end_of_file2 = InStr(1, " " + Me.DataGridView1.Rows.Item(row).Cells.Item(cel).Value, Me.TextBox1.Text, CompareMethod.Text)
                    End If
                    If end_of_file2 > 0 Then
                        ' The indexer takes the column first and then the row. Setting CurrentCell
                        ' also raises CellEnter, which records the row and rebuilds the CSV text.
                        Me.DataGridView1.CurrentCell = Me.DataGridView1(cel, row)
                        quickviewCurrRow = row
                        Exit Sub
                    End If
                Next
            Next
            If Form2.lang.Text = "1" Then
                MsgBox("The end of the document is reached.", MsgBoxStyle.Information, "Search")
            Else
                MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen")
            End If
        End If
    End Sub

#Region "DataGridView"
    '--DATAGRIDVIEW--------------------------------------------------------------------------------------
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        On Error Resume Next
        ' Entering a cell cancels any pending Timer7 refresh and rebuilds the text at once for the
        ' new row.
        Timer7.Enabled = False
        quickviewCurrRow = e.RowIndex
        quickviewUpdateCSV()
    End Sub

    Private Sub DataGridView1_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.SelectionChanged
        On Error Resume Next
        ' Turning the timer off and on restarts its interval, so rapid selection changes lead to a
        ' single rebuild after they stop.
        Timer7.Enabled = False
        Timer7.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds one line per selected row: each cell value followed by ";", then CRLF. The outer loop
    ''' walks all grid rows, so the output follows row order, not selection order. With two columns
    ''' and cells (2,0), (2,1) and (0,1) selected, the result is "a0;b0;" CRLF "a2;b2;" CRLF.
    ''' </summary>
    Sub quickviewUpdateCSV()
        On Error Resume Next
        Dim ix As Integer
        Dim iy As Integer
        Dim Zeile As Integer
        Dim ZeileInhalt As String
        Dim Spalte As Integer
        quickviewCurrCellContent = ""
        ' -99 never equals a row index, so the first matching cell always writes its row.
        Zeile = -99
        'zum initialisieren setze Zeile auf -99
        For ix = 0 To DataGridView1.Rows.Count - 1
            For iy = 0 To DataGridView1.SelectedCells.Count - 1
                If ix = DataGridView1.SelectedCells.Item(iy).RowIndex Then
                    'überprüfe ob Zeile schon gelesen wurde
                    If Zeile = DataGridView1.SelectedCells.Item(iy).RowIndex Then
                    Else
                        ZeileInhalt = ""
                        For Spalte = 0 To DataGridView1.Columns.Count - 1
                            quickviewCurrCellContent = quickviewCurrCellContent + DataGridView1.Rows.Item(DataGridView1.SelectedCells.Item(iy).RowIndex).Cells.Item(Spalte).Value + ";"
                        Next
                        quickviewCurrCellContent = quickviewCurrCellContent + vbCrLf
                        Zeile = DataGridView1.SelectedCells.Item(iy).RowIndex
                    End If
                End If
            Next
        Next
    End Sub

    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        On Error Resume Next
        ' The timer runs once: it disables itself before rebuilding the text.
        Timer7.Enabled = False
        quickviewUpdateCSV()
    End Sub
#End Region


End Class
