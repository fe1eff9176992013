' Drives the right-hand file pane, ListView2. It keeps the hidden columns at zero width and saves
' the visible column widths, navigates folders by double-click, Enter or Backspace, and handles
' drag-and-drop with optional sounds. It marks the pane as active through Form2.Fenster.Text and
' dispatches keyboard shortcuts. KeyDown calls hotkey before hotkeyInFileWindow, so Taste is set
' by the Shift (1) or Control (2) key before the shortcut checks read it. Form2.Location_b.Text
' holds this pane's folder with a trailing backslash, and every path here is built by appending an
' item name to it. LastColumn2 and LastColumn remember each pane's current sort, so pressing the
' same sort key again does nothing.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub ListView2_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles ListView2.ColumnWidthChanged

        On Error Resume Next

        ' Resizing column 5, 6 or 7 snaps all three back to zero, which keeps them hidden. Columns
        ' 5 and 6 still serve as sort keys for size and date in hotkeyInFileWindow.
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Then
            If ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Or ListView2.Columns(7).Width > 0 Then
                ListView2.Columns(5).Width = 0
                ListView2.Columns(6).Width = 0
                ListView2.Columns(7).Width = 0
            End If
        End If

        ' While startUpCompleted is 0, width changes made during loading are not written back to
        ' the settings.
        If startUpCompleted = 0 Then Exit Sub

        If e.ColumnIndex <= 4 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col0", ListView2.Columns(0).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col1", ListView2.Columns(1).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col2", ListView2.Columns(2).Width)
            SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col3", ListView2.Columns(3).Width)

            ' A zero-width column 4 is not saved, so hiding it keeps the last visible width
            ' stored. Column 4 is the description column, since Ctrl+F7 is offered only when it is
            ' wider than 1.
            If ListView2.Columns(4).Width > 0 Then
                SaveSetting("Operation Center x64 Platform", "Settings", "Window2_Col4", ListView2.Columns(4).Width)
            End If
        End If
    End Sub

    Private Sub ListView2_ColumnWidthChanging(sender As Object, e As System.Windows.Forms.ColumnWidthChangingEventArgs) Handles ListView2.ColumnWidthChanging

        On Error Resume Next

        ' This repeats the hiding rule during a drag, so columns 5–7 cannot be pulled open while
        ' the mouse is still moving.
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Or e.ColumnIndex = 7 Then
            If ListView2.Columns(5).Width > 0 Or ListView2.Columns(6).Width > 0 Or ListView2.Columns(7).Width > 0 Then
                ListView2.Columns(5).Width = 0
                ListView2.Columns(6).Width = 0
                ListView2.Columns(7).Width = 0
            End If
        End If
    End Sub

    Private Sub ListView2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.DoubleClick

        On Error Resume Next

        Dim Anzahl
        Dim Eingabe As String
        Dim schleife
        Dim x

        ' Counts the selected items and keeps the text of the last one; the handler goes on only
        ' when exactly one is selected.
        For Each x In ListView2.SelectedItems
            Anzahl = Anzahl + 1
            Eingabe = x.Text
        Next


        If Anzahl = 1 Then
        Else
            Exit Sub
        End If
        If Eingabe = ".." Then
            ' The scan starts one character before the end to skip the trailing backslash. For
            ' "C:\Data\Sub\" (length 12) it checks positions 11 down to 8, finds "\" at 8 and
            ' trims the path to "C:\Data\". At "C:\" no earlier backslash exists, so the path
            ' stays unchanged.
            For schleife = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location_b.Text, schleife), 1) = "\" Then
                    Form2.Location_b.Text = Microsoft.VisualBasic.Left(Form2.Location_b.Text, schleife)
                    EinlesenLokal()
                    Exit Sub
                End If
            Next

            Exit Sub

        End If


        ' If the selection is a folder, it is entered and a backslash is appended to keep the
        ' trailing-backslash rule that the path concatenations depend on.
        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & Eingabe) = True Then

            Form2.Location_b.Text = Form2.Location_b.Text & Eingabe & "\"
            EinlesenLokal()
        Else

            Me.Cursor = Cursors.WaitCursor
            ' Anything that is not a folder is handed to Explorer. The path is wrapped in quote
            ' characters so spaces survive, and window style 1 shows it normally with focus.
            Shell("explorer.exe " & Chr(34) & Form2.Location_b.Text & Eingabe & Chr(34), 1)
            Me.Cursor = Cursors.Arrow

            Exit Sub

        End If

    End Sub

    Private Sub ListView2_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView2.DragDrop

        On Error Resume Next

        ' startDragIn is 2 when the drag started in this same pane (set in ItemDrag). Such a drop
        ' is ignored and the flag is cleared either way.
        If startDragIn = 2 Then
            startDragIn = 0
            Exit Sub
        Else
            startDragIn = 0

            ' The drop goes on only when ddStartFenster is "1".
            If ddStartFenster = "1" Then
            Else
                Exit Sub
            End If

            'Abbruch, weil wird im gleichen Ordner fallengelassen
            If Form2.Location.Text = Form2.Location_b.Text Then Exit Sub

            ' The drag-drop menu is placed near the drop point, offset by 40 and 45 pixels, and
            ' given focus.
            DragDropMenu.Left = e.X - 40
            DragDropMenu.Top = e.Y - 45
            DragDropMenu.Visible = True
            DragDropMenu.Focus()
        End If

    End Sub

    Private Sub ListView2_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles ListView2.DragEnter

        On Error Resume Next


        ' Only data in the same format string that ItemDrag places on its DataObject is accepted,
        ' and it is accepted as a move.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem()") Then

            e.Effect = DragDropEffects.Move

            ' The enter sound plays only while pane 1 is marked active. playDragLeaveSound arms
            ' the matching leave sound.
            If Form2.Fenster.Text = "1" Then
                playDragLeaveSound = 1
                dragEnterSound()
            End If

        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub ListView2_DragLeave(sender As Object, e As System.EventArgs) Handles ListView2.DragLeave

        On Error Resume Next
        ' The leave sound needs the flag armed by DragEnter and pane 1 still active; otherwise the
        ' flag is cleared.
        If playDragLeaveSound = 1 Then
            If Form2.Fenster.Text = "1" Then

                dragLeavingSound()
            Else
                playDragLeaveSound = 0
            End If
        End If

    End Sub


    Public Sub dragEnterSound()

        On Error Resume Next

        ' The master Sound switch and the Sound_DragDrop switch must both be non-zero; each
        ' defaults to 1 when unset.
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub

        ' Plays a sound file from the application folder.
        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Enter")

    End Sub

    Public Sub dragLeavingSound()

        On Error Resume Next

        If GetSetting("Operation Center x64 Platform", "Settings", "Sound", 1) = 0 Then Exit Sub
        If GetSetting("Operation Center x64 Platform", "Settings", "Sound_DragDrop", 1) = 0 Then Exit Sub

        My.Computer.Audio.Play(My.Application.Info.DirectoryPath & "\Sound_Leave")

    End Sub

    Sub ListView2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.GotFocus

        On Error Resume Next

        ' Coming from the other pane restarts Timer11 by disabling and re-enabling it; refocusing
        ' pane 2 does not restart it.
        If Form2.Fenster.Text = "2" Then
        Else
            Timer11.Enabled = False
            Timer11.Enabled = True
        End If

        ' Marks pane 2 as active for the F3 and sort branches and highlights its header, then
        ' previews the first selected item.
        Form2.Fenster.Text = "2"
        HeaderTitle1.BackColor = Color.FromArgb(191, 205, 219)
        HeaderTitle2.BackColor = Color.FromArgb(153, 180, 209)
        scrollViaKeys = 0


        Dim datei = Form2.Location_b.Text & ListView2.SelectedItems(0).Text
        Quickview(datei, 0)

    End Sub

    Private Sub ListView2_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles ListView2.ItemDrag

        On Error Resume Next

        ' Setting the flag before DoDragDrop lets this pane's DragDrop recognise a drop of its own
        ' items.
        startDragIn = 2
        sender.DoDragDrop(New DataObject("System.Windows.Forms.ListViewItem()", ""), DragDropEffects.Move)


    End Sub

    Private Sub ListView2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyDown

        On Error Resume Next

        Form2.Fenster.Text = "2"

        If e.KeyCode = Keys.Back Then
            ' A path of length 3 is a drive root such as "C:\", so there is no parent to go up to.
            If Len(Form2.Location_b.Text) = 3 Then Exit Sub

            ' Uses the same parent-folder trimming as the ".." entry in DoubleClick.
            For counter = Len(Form2.Location_b.Text) - 1 To 1 Step -1
                If Microsoft.VisualBasic.Right(Microsoft.VisualBasic.Left(Form2.Location_b.Text, counter), 1) = "\" Then
                    Form2.Location_b.Text = Microsoft.VisualBasic.Left(Form2.Location_b.Text, counter)
                    EinlesenLokal()
                    Exit Sub

                End If
            Next

            Exit Sub

        End If

        ' Enter opens the selection only when no Shift or Control state is held.
        If Taste = 0 Then

            If e.KeyCode = Keys.Enter Then
                ListView2_DoubleClick(Me, e)
            End If

        End If

        If e.KeyCode = Keys.Menu Then

            ' Alt shows the menu bar unless it is already shown (whether forced by the
            ' Show_Menu_always setting or not) or full-screen mode is checked.
            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And MenuStrip1.Visible = True Then Exit Sub

            If GanzerBildschirmToolStripMenuItem.Checked = True Then
            Else
                If MenuStrip1.Visible = True Then

                    Exit Sub
                End If

                hideMenus()

                ' The form width is saved before the menu bar becomes visible and restored
                ' afterwards, so showing it does not change the width. The SendToBack calls set
                ' the docking order of the menu, header and mover strips.
                Dim x = Me.Width
                MenuStrip1.Visible = True
                MenuStrip1.SendToBack()
                Header.SendToBack()
                Mover_T.SendToBack()
                Mover_L.SendToBack()
                Mover_R.SendToBack()
                Me.Width = x

            End If
        End If

        ' Arrow keys set scrollViaKeys; GotFocus clears it again.
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Or e.KeyCode = Keys.Down Then
            scrollViaKeys = 1
        End If


        ' While insideQuitting is 1, no shortcuts are dispatched.
        If insideQuitting = 1 Then Exit Sub

        hotkey(e.KeyCode)
        hotkeyInFileWindow(e.KeyCode)


    End Sub

    Sub hotkey(v)

        On Error Resume Next

        ' Key code 16 (Shift) sets Taste to 1 and 17 (Control) sets it to 2, and each returns
        ' immediately. hotkeyInFileWindow still receives the same code afterwards.
        If v = 16 Then

            Taste = 1
            Exit Sub
        End If


        If v = 17 Then

            Taste = 2
            Exit Sub
        End If


        If Taste = 2 Then

            'Normale Suche
            If v = 70 Then ' Strg+F

                NormaleSuche()
                SearchMenu.Visible = False
                Exit Sub
            End If

            If v = 79 Then ' Alternativer Pfad
                ToolStripTextBox1.Focus()
            End If

        End If

    End Sub

    Sub hotkeyInFileWindow(v)

        On Error Resume Next

        ' Without a modifier, function and keypad keys run file commands. Delete and F8 both call
        ' Löschen.
        If Taste = 0 Then

            If v = Keys.Delete Then Löschen()
            If v = Keys.Add Then GruppeAuswählen()
            If v = Keys.Subtract Then GruppenauswahlAufheben()
            If v = Keys.F1 Then OperationCenterHilfeToolStripMenuItem_Click(Me, EventArgs.Empty)
            If v = Keys.F2 Then Umbenennen()
            If v = Keys.F3 Then

                ' F3 builds the path from whichever pane is active and its first selected item.
                If Form2.Fenster.Text = "2" Then
                    Betrachten(Form2.Location_b.Text & ListView2.SelectedItems(0).Text)
                Else
                    Betrachten(Form2.Location.Text & ListView1.SelectedItems(0).Text)
                End If
            End If


            If v = Keys.F4 Then Bearbeiten()
            If v = Keys.F5 Then Kopieren()
            If v = Keys.F6 Then Verschieben()


            If v = Keys.F7 Then OrdnerToolStripMenuItem_Click(Me, EventArgs.Empty)
            If v = Keys.F8 Then Löschen()
            If v = Keys.F9 Then FotoverwaltungToolStripMenuItem_Click(Me, EventArgs.Empty)


        End If

        If Taste = 1 Then

            ' Shift+F5 (116) clears Taste before calling Duplizieren.
            If v = 116 Then

                Taste = 0
                Duplizieren()
                Exit Sub
            End If

        End If


        ' Runs for every key while Taste is 2, including the Control key itself, so pressing
        ' Control alone shows the shortcut list in Label3.
        If Taste = 2 Then

            ' The description column of the active pane decides.
            Dim lvKeys As ListView = ListView1
            If Form2.Fenster.Text = "2" Then lvKeys = ListView2

            ' Form2.lang.Text "1" selects the English labels; any other value selects German. The
            ' Ctrl+F7 entry appears only when the active pane's column 4 is wider than 1 pixel.
            If Form2.lang.Text = "1" Then

                If lvKeys.Columns(4).Width > 1 Then

                    Label3.Text = "Ctrl+F1: List     Ctrl+F2: Details     Ctrl+F3 Sort by Name     Ctrl+F4 Sort by Size     Ctrl+F5 Sort by Type     Ctrl+F6 Sort by Date     Ctrl+F7 Sort by Description"

                Else
                    Label3.Text = "Ctrl+F1: List     Ctrl+F2: Details     Ctrl+F3 Sort by Name     Ctrl+F4 Sort by Size     Ctrl+F5 Sort by Type     Ctrl+F6 Sort by Date"

                End If

            Else
                If lvKeys.Columns(4).Width > 1 Then
                    Label3.Text = "Strg+F1: Liste     Strg+F2: Details     Strg+F3 Sortieren nach Name     Strg+F4 Sortieren nach Größe     Strg+F5 Sortieren nach Typ     Strg+F6 Sortieren nach Datum     Strg+F7 Sortieren nach Beschreibung"

                Else
                    Label3.Text = "Strg+F1: Liste     Strg+F2: Details     Strg+F3 Sortieren nach Name     Strg+F4 Sortieren nach Größe     Strg+F5 Sortieren nach Typ     Strg+F6 Sortieren nach Datum"

                End If
            End If


            ' Control with 65 (A), 67 (C) or 88 (X) selects all, copies or moves.
            If v = 65 Then
                AllesMarkieren()
                Exit Sub


            End If

            If v = 67 Then

                Kopieren()
                Exit Sub


            End If

            If v = 88 Then ' Ctrl+X

                Verschieben()
                Exit Sub

            End If

            ' 112 (F1) switches to the list view and 113 (F2) to details. No later check matches
            ' these codes, so no Exit Sub is needed.
            If v = 112 Then
                Liste()

            End If

            If v = 113 Then
                Details()

            End If

            ' 114 (F3) restores name order. LastColumn2 and LastColumn values map 0 to name, 1 to
            ' size, 2 to type, 3 to date and 4 to description. Name order is rebuilt by clearing
            ' the items, cycling Sorting so it ends on None, and re-reading the folder with
            ' EinlesenLokal instead of using a comparer.
            If v = 114 Then

                If Form2.Fenster.Text = "2" Then

                    If LastColumn2 = 0 Then Exit Sub

                    LastColumn2 = 0

                    ListView2.Items.Clear()

                    ListView2.Sorting = SortOrder.None
                    ListView2.Sorting = SortOrder.Descending
                    ListView2.Sorting = SortOrder.None
                    ListView2.Sorting = SortOrder.Descending
                    ListView2.Sorting = SortOrder.None

                    EinlesenLokal()
                    Exit Sub

                Else

                    If LastColumn = 0 Then Exit Sub

                    LastColumn = 0


                    ListView1.Sorting = SortOrder.None

                    ListView1.Items.Clear()
                    ListView1.Sorting = SortOrder.None
                    ListView1.Sorting = SortOrder.Descending
                    ListView1.Sorting = SortOrder.None
                    ListView1.Sorting = SortOrder.Descending
                    ListView1.Sorting = SortOrder.None

                    EinlesenLokal()
                    Exit Sub
                End If
            End If

            ' For F4 to F6, assigning a new ListViewItemComparer re-sorts the list at once. The
            ' comparer uses the hidden column 5 for size, column 2 for type and the hidden column
            ' 6 for date.
            If v = 115 Then

                If Form2.Fenster.Text = "2" Then
                    If LastColumn2 = 1 Then Exit Sub

                    LastColumn2 = 1

                    Me.ListView2.ListViewItemSorter = New ListViewItemComparer(5)
                Else

                    If LastColumn = 1 Then Exit Sub

                    LastColumn = 1

                    Me.ListView1.ListViewItemSorter = New ListViewItemComparer(5)
                End If
            End If

            If v = 116 Then

                If Form2.Fenster.Text = "2" Then
                    If LastColumn2 = 2 Then Exit Sub

                    LastColumn2 = 2

                    Me.ListView2.ListViewItemSorter = New ListViewItemComparer(2)
                Else
                    If LastColumn = 2 Then Exit Sub

                    LastColumn = 2

                    Me.ListView1.ListViewItemSorter = New ListViewItemComparer(2)
                End If
            End If

            If v = 117 Then

                If Form2.Fenster.Text = "2" Then
                    If LastColumn2 = 3 Then Exit Sub

                    LastColumn2 = 3

                    Me.ListView2.ListViewItemSorter = New ListViewItemComparer(6)
                Else
                    If LastColumn = 3 Then Exit Sub

                    LastColumn = 3

                    Me.ListView1.ListViewItemSorter = New ListViewItemComparer(6)
                End If
            End If

            ' 118 (F7) sorts by description only while column 4 is visible, matching the label
            ' shown above.
            If v = 118 Then

                If Form2.Fenster.Text = "2" Then

                    If Me.ListView2.Columns(4).Width > 1 Then
                        If LastColumn2 = 4 Then Exit Sub
                        LastColumn2 = 4
                        Me.ListView2.ListViewItemSorter = New ListViewItemComparer(4)

                    End If

                Else
                    If Me.ListView1.Columns(4).Width > 1 Then
                        If LastColumn = 4 Then Exit Sub
                        LastColumn = 4
                        Me.ListView1.ListViewItemSorter = New ListViewItemComparer(4)

                    End If

                End If


            End If
        End If

    End Sub

End Class
