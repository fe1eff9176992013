' Reports the total size of the selected entries, handles mouse, key, selection, rename and
' column-sort events for the second file list, and lays out the form's panels and toolbar.
' Form2.Fenster.Text marks which list is active: "2" means ListView2, with paths built on
' Form2.Location_b, and anything else means ListView1 with Form2.Location. The handlers share form
' fields: scrollViaKeys decides whether the existence check runs, BeforeLabelEdit fills
' labelEditOld for AfterLabelEdit, and LastColumn2 remembers the sorted column. The resizing code
' reads registry settings written with SaveSetting on every call, so changed settings take effect
' on the next resize.
Imports System.Drawing.Imaging

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Adds up the byte size of every selected item in the active list and shows it in a message
    ''' box, in English when Form2.lang.Text is "1" and in German otherwise. It stops silently when
    ''' nothing is selected or when the only selected item is "..".
    ''' </summary>
    Sub speicherbedarfErmitteln()
        Dim greatTotal As Long
        Dim folderInclude As Integer
        Dim itemC As String
        Dim i As Integer
        ' With Resume Next, a FileLen call that throws skips its whole += statement, so that file
        ' adds 0 to the total instead of ending the sum.
        On Error Resume Next

        ' Reset before the folder-size pass, so that the check near the end sees only a cancel
        ' raised during this call.
        cancelFolderSizes = 0

        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            If ListView2.SelectedItems.Count = 1 And ListView2.SelectedItems(0).Text = ".." Then
                Exit Sub
            End If
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            If ListView1.SelectedItems.Count = 1 And ListView1.SelectedItems(0).Text = ".." Then

                Exit Sub
            End If
        End If

        ' Called only after the empty-selection and ".." checks, so those early exits never reach
        ' it.
        prepareFileOPsMini()

        ' Becomes 1 when any selected row's type column (subitem 2) reads "Ordner" or "Folder".
        folderInclude = 0
        If Form2.Fenster.Text = "2" Then
            If ListView2.SelectedItems.Count = 0 Then Exit Sub
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    folderInclude = 1

                End If
            Next
        Else
            If ListView1.SelectedItems.Count = 0 Then Exit Sub
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    folderInclude = 1

                End If
            Next

        End If

        ' A folder's size is read later from its size column text, so that column must be filled
        ' first; the pass runs only when at least one folder is selected.
        If folderInclude = 1 Then
            ordnergrößenBerechnen(1)

        End If

        ' Folders add their listed size and files add FileLen of the panel path joined with the
        ' item name.
        greatTotal = 0
        If Form2.Fenster.Text = "2" Then
            For i = 0 To ListView2.SelectedItems.Count - 1
                If ListView2.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView2.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    ' The size column holds dot-grouped digits, so the dots are removed before
                    ' CLng: "1.234.567" becomes 1234567.
                    greatTotal += CLng(ListView2.SelectedItems(i).SubItems(1).Text.Replace(".", ""))
                Else
                    greatTotal += FileLen(Form2.Location_b.Text & ListView2.SelectedItems(i).Text)
                End If
            Next

            ' itemC is a String, so the count is stored as text and later compared with "1" to
            ' pick the singular or plural wording.
            itemC = ListView2.SelectedItems.Count
        Else
            For i = 0 To ListView1.SelectedItems.Count - 1
                If ListView1.SelectedItems(i).SubItems(2).Text = "Ordner" Or ListView1.SelectedItems(i).SubItems(2).Text = "Folder" Then
                    greatTotal += CLng(ListView1.SelectedItems(i).SubItems(1).Text.Replace(".", ""))

                Else
                    greatTotal += FileLen(Form2.Location.Text & ListView1.SelectedItems(i).Text)

                End If

            Next

            itemC = ListView1.SelectedItems.Count

        End If

        ' If cancelFolderSizes has become 1 by this point, the total is incomplete and no message
        ' is shown.
        If cancelFolderSizes = 1 Then Exit Sub

        If Form2.lang.Text = "1" Then
            If itemC = "1" Then
                itemC &= " selected object"
            Else
                itemC &= " selected objects"
            End If

            ' "n0" formats with group separators and no decimals, for example 1234567 shows as
            ' "1,234,567" under an English culture.
            MsgBox(greatTotal.ToString("n0") & " bytes in " & itemC & ".", MsgBoxStyle.Information, "Calculate Occupied Space")
        Else
            If itemC = "1" Then
                itemC &= " markierten Objekt"
            Else
                itemC &= " markierten Objekten"
            End If

            MsgBox(greatTotal.ToString("n0") & " Bytes in " & itemC & ".", MsgBoxStyle.Information, "Speicherbedarf berechnen")
        End If

    End Sub

    ''' <summary>
    ''' When the previous selection came from keyboard scrolling, first checks that the selected
    ''' entry still exists. Then resets the modifier-key state when Shift, Ctrl or Alt is released.
    ''' </summary>
    Private Sub ListView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView2.KeyUp
        On Error Resume Next

        Dim fileCheck As Integer

        ' The flag is cleared here, so the existence check runs once for each key-driven selection
        ' change.
        If scrollViaKeys = 1 Then
            scrollViaKeys = 0

            fileCheck = 0
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then fileCheck = 1
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then fileCheck = 1

            ' fileCheck stays 0 only if the entry is not "..", is not an existing folder and is
            ' not an existing file; the list is then read again so that it matches the disk.
            If ListView2.SelectedItems(0).Text = ".." Then fileCheck = 1
            If fileCheck = 0 Then
                Call EinlesenLokal()
                Exit Sub
            End If
        End If

        ' Releasing Ctrl or Alt also sets Label3 back to the text kept in tbCopy.
        If e.KeyCode = Keys.ShiftKey Then Taste = 0
        If e.KeyCode = Keys.ControlKey Then
            Taste = 0
            Label3.Text = tbCopy

        End If

        If e.KeyCode = Keys.Menu Then
            Taste = 0
            Label3.Text = tbCopy
        End If
    End Sub

    ''' <summary>
    ''' A click in the second list makes it the active panel both for drag-and-drop (ddStartFenster)
    ''' and for every method that checks Form2.Fenster.Text.
    ''' </summary>
    Private Sub ListView2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseDown
        On Error Resume Next

        ddStartFenster = "2"
        Form2.Fenster.Text = "2"
        Call hideMenus()

    End Sub


    Private Sub ListView2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.MouseLeave
        On Error Resume Next


        ' Cleared whenever the pointer leaves the list.
        playDragLeaveSound = 0


    End Sub

    Private Sub ListView2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseMove
        On Error Resume Next

        ' A navigation container opened from the keyboard stays open while the mouse moves over
        ' the list; otherwise any movement hides it.
        If navOpenedByKey = 1 Then Exit Sub
        NavContainer.Visible = False

    End Sub

    ''' <summary>
    ''' Searches the codec list for the entry whose FormatID equals the Guid of the given image
    ''' format. Returns that codec, or Nothing when no entry matches.
    ''' </summary>
    Function JPEGenc(ByVal format As ImageFormat) As ImageCodecInfo
        On Error Resume Next
        Dim encoders() As ImageCodecInfo

        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()

        Dim p As Integer
        For p = 0 To encoders.Length - 1
            If encoders(p).FormatID = format.Guid Then
                Return encoders(p)
            End If
        Next p


        Return Nothing
    End Function

    Private Sub ListView2_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView2.MouseUp
        On Error Resume Next

        ' A mouse release with nothing selected, such as a click on empty space, clears panel 2's
        ' quick view by passing an empty name.
        If ListView2.SelectedItems.Count = 0 Then Quickview("", 2)

    End Sub
    Private Sub ListView2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView2.SelectedIndexChanged
        On Error Resume Next

        Dim fileCheck As Integer

        fileCheck = 0
        ' During keyboard scrolling the existence check is left to KeyUp, and only the timer
        ' restart below runs.
        If scrollViaKeys = 1 Then GoTo 10
        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then fileCheck = 1
        If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & ListView2.SelectedItems(0).Text) Then fileCheck = 1

        If ListView2.SelectedItems(0).Text = ".." Then fileCheck = 1
        ' The entry is neither a folder, a file nor "..", so the listing is stale and is read
        ' again; the timer is not restarted in that case.
        If fileCheck = 0 Then
            Call EinlesenLokal()
            Exit Sub
        End If
10:
        ' Switching Enabled off and on restarts Timer9's interval, so a fast run of selection
        ' changes lets it fire only once, after the last change.
        Timer9.Enabled = False
        Timer9.Enabled = True

    End Sub
    Private Sub ListView1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ListView1.MouseUp
        On Error Resume Next

        ' Same as the ListView2 handler, for panel 1.
        If ListView1.SelectedItems.Count = 0 Then Quickview("", 1)

    End Sub
    ''' <summary>
    ''' Mirrors ListView2_SelectedIndexChanged, for panel 1 with paths built on Form2.Location.
    ''' </summary>
    Private Sub ListView1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.SelectedIndexChanged
        On Error Resume Next

        Dim fileCheck As Integer

        fileCheck = 0
        If scrollViaKeys = 1 Then GoTo 10
        If My.Computer.FileSystem.DirectoryExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then fileCheck = 1
        If My.Computer.FileSystem.FileExists(Form2.Location.Text & ListView1.SelectedItems(0).Text) Then fileCheck = 1

        If ListView1.SelectedItems(0).Text = ".." Then fileCheck = 1
        If fileCheck = 0 Then
            Call EinlesenLokal()
            Exit Sub
        End If
10:
        Timer9.Enabled = False
        Timer9.Enabled = True

    End Sub

    Private Sub ListView2_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView2.AfterLabelEdit
        On Error Resume Next
        ' Label is Nothing when the edit ends without a new text, and the unchanged name needs no
        ' rename either.
        If e.Label Is Nothing Then e.CancelEdit = True : Exit Sub
        If labelEditOld = e.Label.ToString Then e.CancelEdit = True : Exit Sub
        Dim NewIsFilefolder As Integer = 0
        Dim OldIsFilefolder As Integer = 0
        If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & labelEditOld) Then OldIsFilefolder = 1
        ' A change of letter case alone would make the existence checks below find the item
        ' itself, so those checks are skipped for it.
        Dim caseOnly As Boolean = String.Equals(labelEditOld, e.Label.ToString, StringComparison.OrdinalIgnoreCase)
        If Not caseOnly AndAlso My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & e.Label.ToString) Then NewIsFilefolder = 1
        If Not caseOnly AndAlso My.Computer.FileSystem.FileExists(Form2.Location_b.Text & e.Label.ToString) Then NewIsFilefolder = 1

        ' Rename runs only when no other file or folder with the new name exists; otherwise the old
        ' item stays and the message below reports the failure.
        If NewIsFilefolder = 0 Then
            ' Renaming through an intermediate name lets a change of letter case take effect as
            ' well, since a direct rename to a name that differs only in case refers to the same
            ' entry on a case-insensitive file system.
            Rename(Form2.Location_b.Text & labelEditOld, Form2.Location_b.Text & "___RENAME___TEMP")
            Rename(Form2.Location_b.Text & "___RENAME___TEMP", Form2.Location_b.Text & e.Label.ToString)
            ' If the intermediate name is still there, the second step failed, and the item is
            ' renamed back to its old name so it is not left under the temporary one.
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "___RENAME___TEMP") Or My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & "___RENAME___TEMP") Then Rename(Form2.Location_b.Text & "___RENAME___TEMP", Form2.Location_b.Text & labelEditOld)
        End If

        ' Under On Error Resume Next a failed Rename raises nothing, so success is judged by
        ' whether the old path is gone, or for a change of letter case only, by its spelling on disk.
        If OldIsFilefolder = 1 Then
            If My.Computer.FileSystem.DirectoryExists(Form2.Location_b.Text & labelEditOld) AndAlso (Not caseOnly OrElse oldNameOnDisk(Form2.Location_b.Text, labelEditOld)) Then
                ' Cancelling the edit puts the old text back in the list, so the label keeps
                ' matching the name on disk.
                e.CancelEdit = True
                If Form2.lang.Text = "1" Then
                    MsgBox("The folder could not be renamed.", vbCritical, "Rename")
                Else
                    MsgBox("Der Ordner konnte nicht umbenannt werden.", vbCritical, "Umbenennen")
                End If
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & labelEditOld) AndAlso (Not caseOnly OrElse oldNameOnDisk(Form2.Location_b.Text, labelEditOld)) Then
                e.CancelEdit = True
                If Form2.lang.Text = "1" Then
                    MsgBox("The file could not be renamed.", vbCritical, "Rename")
                Else
                    MsgBox("Die Datei konnte nicht umbenannt werden.", vbCritical, "Umbenennen")
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Blocks label editing while Timer11 runs, while an intermediate rename name is left in the
    ''' folder, and for the ".." entry. It stores the current name in labelEditOld, which
    ''' AfterLabelEdit needs for its rename.
    ''' </summary>
    Private Sub ListView2_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.LabelEditEventArgs) Handles ListView2.BeforeLabelEdit
        On Error Resume Next
        If Timer11.Enabled = True Then e.CancelEdit = True : Exit Sub
        If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "___RENAME___TEMP") Then e.CancelEdit = True : Exit Sub
        If ListView2.Items(e.Item).Text = ".." Then e.CancelEdit = True : Exit Sub
        labelEditOld = ListView2.Items(e.Item).Text
    End Sub

    ''' <summary>
    ''' Column 0 toggles between unsorted order, which reloads the listing, and descending order.
    ''' Any other column installs a ListViewItemComparer once. The chosen order is saved as "Sort2"
    ''' so that it can be restored later.
    ''' </summary>
    Private Sub ListView2_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView2.ColumnClick
        On Error Resume Next
        Form2.Fenster.Text = "2"
        If e.Column = 0 Then
            ' Coming from another sorted column: Sorting is set back and forth and ends at None,
            ' then the listing is read again in its natural order and "Sort2" is saved as 0.
            If LastColumn2 = 0 Then : Else
                LastColumn2 = 0
                ListView2.Sorting = System.Windows.Forms.SortOrder.None
                ListView2.Sorting = System.Windows.Forms.SortOrder.Descending
                ListView2.Sorting = System.Windows.Forms.SortOrder.None
                ListView2.Sorting = System.Windows.Forms.SortOrder.Descending
                ListView2.Sorting = System.Windows.Forms.SortOrder.None
                EinlesenLokal()
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
                Exit Sub
            End If
            LastColumn2 = 0
            ' On the same column 0, a descending list goes back to unsorted and is reloaded
            ' ("Sort2" = 0). Otherwise it becomes descending and "Sort2" = 5.
            If ListView2.Sorting = System.Windows.Forms.SortOrder.Descending Then
                ListView2.Sorting = System.Windows.Forms.SortOrder.None
                EinlesenLokal()
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 0)
            Else
                ListView2.Sorting = System.Windows.Forms.SortOrder.Descending
                setHighlight()
                SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 5)
            End If
            Exit Sub
        End If
        ' A click on the column that is already sorted does nothing, so each other column sorts
        ' only one way.
        If e.Column = LastColumn2 Then Exit Sub
        ' Column number and comparer argument differ: column 1 uses 5, 2 uses 2, 3 uses 6 and 4
        ' uses 4. "Sort2" stores the column number.
        If e.Column = 1 Then LastColumn2 = 1 : ListView2.ListViewItemSorter = New ListViewItemComparer(5) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 1)
        If e.Column = 2 Then LastColumn2 = 2 : ListView2.ListViewItemSorter = New ListViewItemComparer(2) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 2)
        If e.Column = 3 Then LastColumn2 = 3 : ListView2.ListViewItemSorter = New ListViewItemComparer(6) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 3)
        If e.Column = 4 Then LastColumn2 = 4 : ListView2.ListViewItemSorter = New ListViewItemComparer(4) : SaveSetting("Operation Center x64 Platform", "Settings", "Sort2", 4)
        setHighlight()
    End Sub


    ''' <summary>
    ''' intensive = 0 only sizes the side containers, drive list, menus and toolbar. Values above 0
    ''' also recompute the file panel sizes and visibility, 1 adds the year-label overlap check, and
    ''' 2 adds the z-order changes.
    ''' </summary>
    Sub resizing(ByVal intensive As Integer)
        On Error Resume Next

        Dim abc, ges As Object
        Dim scaleSetting, previewScaleSetting As String
        Dim preliminaryDiff, preliminaryDiff2 As Integer

        ' While minimized nothing is measured or saved; the flag lets the next call restore the
        ' full-screen bounds.
        If Me.WindowState = FormWindowState.Minimized Then
            minimizedLast = 1

            Exit Sub
        End If

        If minimizedLast = 1 Then
            ' After a restore, a maximized or full-screen window is set to the screen's working
            ' area, and the edge Mover_ panels are hidden.
            If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
                Me.Left = My.Computer.Screen.WorkingArea.Left
                Me.Width = My.Computer.Screen.WorkingArea.Width
                Me.Top = My.Computer.Screen.WorkingArea.Top
                Me.Height = My.Computer.Screen.WorkingArea.Height

                Mover_T.Visible = False
                Mover_R.Visible = False
                Mover_B.Visible = False
                Mover_L.Visible = False
            End If
        End If

        If BatteriestandToolStripMenuItem.Checked = True Then
            Form33.Show()

        End If

        ' Geometry is saved only once startup is done and not in full-screen mode, and a maximized
        ' window saves only the flag, which keeps the last normal bounds stored.
        If startUpCompleted = 1 Then

            If GanzerBildschirmToolStripMenuItem.Checked = False Then

                If isMaximized = 1 Then
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 1)

                Else
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_left", CStr(Me.Left))
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_top", CStr(Me.Top))
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_width", CStr(Me.Width))
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_height", CStr(Me.Height))
                    SaveSetting("Operation Center x64 Platform", "Settings", "Window_maximized", 0)

                End If

            End If

        End If

        ' Side container widths are a fraction of the screen width, for example 1920 × 0.12 =
        ' 230.4, which becomes a width of about 230.
        scaleSetting = GetSetting("Operation Center x64 Platform", "Settings", "Bookmarks_Width", 0.12)
        leftContainer.Width = My.Computer.Screen.Bounds.Width * scaleSetting

        previewScaleSetting = GetSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.15)
        rightContainer.Width = My.Computer.Screen.Bounds.Width * previewScaleSetting

        If intensive > 0 Then

            ' When the second panel is docked at the bottom, the space is split by height;
            ' otherwise it is split by width.
            If Dateifenster2.Dock = DockStyle.Bottom Then
                abc = Dateifenster1.Height + Dateifenster2.Height
                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = " Then" Then

                Else
                    abc = Dateifenster1.Height + Dateifenster2.Height

                End If

                If GetSetting("Operation Center x64 Platform", "Settings", "2nd", 1) = 1 Then
                    scaleSetting = GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
                    ' Panel 2 gets the stored fraction of the two panels' combined height, for
                    ' example 800 × 0.5 = 400.
                    Dateifenster2.Height = abc * scaleSetting
                Else
                    Dateifenster1.Height = abc * 2

                End If

            Else
                ' Layouts 1 and 2 subtract the preview container and Panel3 from the navigation
                ' width, while other layouts use the full width.
                abc = Nav.Width - rightContainer.Width - Panel3.Width

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then

                Else
                    abc = Nav.Width

                End If

                ges = 0

                ' When "Left_Bar" is 1, the bookmark container's width is also taken off the space
                ' to split.
                If GetSetting("Operation Center x64 Platform", "Settings", "Left_Bar", 0) = 1 Then
                    ges = leftContainer.Width
                End If

                abc = abc - ges

                If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                    scaleSetting = GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)
                    Dateifenster2.Width = abc * scaleSetting
                Else
                    Dateifenster1.Width = abc * 2
                End If

            End If

            ' Panel 2 is visible exactly when setting "2nd" is "1".
            If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                Dateifenster2.Visible = True
            Else
                Dateifenster2.Visible = False
            End If

            resizingTabs()

            resizingQuickview()

            abc = 0

            ' Layout 0 and layout 2 show the splitter panel (Panel5 for a bottom dock, Panel3 for
            ' a side dock) only while the second panel is on. Layout 1 always hides it.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 0 Then

                If Dateifenster2.Dock = DockStyle.Bottom Then
                    If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                        Panel5.Visible = True
                    Else
                        Panel5.Visible = False
                    End If
                Else
                    If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                        Panel3.Visible = True
                    Else
                        Panel3.Visible = False
                    End If
                End If
            End If

            ' abc is reused here as a flag: layouts 1 and 2 show the preview, and the flag later
            ' makes rightContainer visible.
            If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then
                abc = 1
                Vorschau.Visible = True

                If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 2 Then

                    If Dateifenster2.Dock = DockStyle.Bottom Then
                        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                            Panel5.Visible = True
                        Else
                            Panel5.Visible = False
                        End If
                    Else
                        If GetSetting("Operation Center x64 Platform", "Settings", "2nd", "1") = "1" Then
                            Panel3.Visible = True
                        Else
                            Panel3.Visible = False
                        End If
                    End If

                Else

                    If Dateifenster2.Dock = DockStyle.Bottom Then
                        Panel5.Visible = False
                    Else
                        Panel3.Visible = False
                    End If
                    If intensive = 2 Then
                        ' SendToBack changes the order in which docked controls are laid out: the
                        ' control sent back last is docked first and sits outermost.
                        Dateifenster1.SendToBack()
                        Panel3.SendToBack()
                        Dateifenster2.SendToBack()
                        Line9.SendToBack()
                    End If
                End If


                If intensive = 2 Then
                    ' The top strips already stand in the wanted order from the outer edge in
                    ' (Mover_T, Header, MenuStrip1, Nav), so no change in z-order is needed.
                    If Nav.Top > MenuStrip1.Top And MenuStrip1.Top > Header.Top And Header.Top > Mover_T.Top Then
                        'nothing
                    Else
                        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
                            Line1.SendToBack()
                            Nav.SendToBack()
                            showMenuBar.SendToBack()
                            MenuStrip1.SendToBack()
                            Header.SendToBack()
                            ' Sending Mover_T back last puts it at the very top edge, with Header,
                            ' MenuStrip1 and Nav docked below it in that order.
                            Mover_T.SendToBack()

                            ' In layout 1, the menu bar stays visible only when "Show_Menu_always"
                            ' is 1.
                            If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
                                'nothing
                            Else
                                MenuStrip1.Visible = False
                            End If

                        End If
                    End If

                    Tastenbelegung.SendToBack()
                    Mover_B.SendToBack()
                    Mover_L.SendToBack()
                    Mover_R.SendToBack()

                End If
            Else
                Vorschau.Visible = False

            End If

            If abc = 1 Then
                rightContainer.Visible = True
            Else
                rightContainer.Visible = False
            End If

        End If

        EinlesenLaufwerke()

        ' Each drop-down menu panel is 10 pixels shorter than its toolstrip.
        MainMenu.Height = ToolStrip5.Height - 10
        ViewMenu.Height = ToolStrip9.Height - 10
        SearchMenu.Height = ToolStrip4.Height - 10
        DragDropMenu.Height = ToolStrip3.Height - 10

        Line10.Top = Line4.Top
        Line10.Left = Dateifenster2.Left
        Line10.Width = Dateifenster2.Width
        Line5.Left = rightContainer.Width - 1
        Line6.Top = Dateifenster2.Height - 1

        ' Keeps the window buttons near the right edge, for example 1600 - Fix(100 × 1.12) = 1488.
        windowPanel.Left = Nav.Width - Fix(windowPanel.Width * 1.12)
        windowPanel0.Left = windowPanel.Left

        ' The year label's right edge is placed at 70% of PictureBox4's width within the
        ' window-button panel.
        Jahreszahl.Left = windowPanel0.Left + PictureBox4.Left + Fix(PictureBox4.Width * 0.7) - Jahreszahl.Width

        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked = True Then
            abc = Me.Width - rightContainer.Width
            ' preliminaryDiff2 is the width of every toolbar item except the search box. The box
            ' gets the space that remains beside the preview container.
            preliminaryDiff = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width
            preliminaryDiff2 = preliminaryDiff + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width

            ges = abc - preliminaryDiff2

            ' The search box never gets narrower than 200: with abc 1200 and items 1100 wide, 100
            ' is raised to 200.
            If ges < 200 Then ges = 200
            ToolStripTextBox1.Width = ges

            monitorOffField.Left = Nav.Width - monitorOffField.Width

        Else

            abc = Header.Width - rightContainer.Width

            preliminaryDiff = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width

            preliminaryDiff2 = preliminaryDiff + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + ToolStripButton21.Margin.Left + ToolStripButton21.Width

            ges = abc - preliminaryDiff2

            If ges < 200 Then ges = 200
            ToolStripTextBox1.Width = ges


        End If

        If intensive = 1 Then
            ' Hides the year label when the toolbar, with the search box, plus a third of
            ' Form2.jahreszahlWidth would reach past the label's left edge.
            If preliminaryDiff + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton21.Margin.Left + Fix(Form2.jahreszahlWidth.Width / 3) > Jahreszahl.Left Then
                Jahreszahl.Visible = False
            Else
                If GanzerBildschirmToolStripMenuItem.Checked = True Then
                    Jahreszahl.Visible = False
                Else
                    ' Made visible only when "Show_Year" or "Show_Batt_Status" is 1; otherwise its
                    ' current visibility is left as is.
                    If GetSetting("Operation Center x64 Platform", "Settings", "Show_Year", 1) = 1 Or GetSetting("Operation Center x64 Platform", "Settings", "Show_Batt_Status", 0) = 1 Then
                        Jahreszahl.Visible = True
                    End If
                End If
            End If
        End If

        ' The single column leaves room for a vertical scrollbar: a list 200 wide with a 17-pixel
        ' bar gives 200 - Fix(25.5) = 175.
        ListView3.Columns(0).Width = ListView3.Width - Fix(Form2.vscrollWidthMeasure.Width * 1.5)
        ListView4.Columns(0).Width = ListView4.Width - Fix(Form2.vscrollWidthMeasure.Width * 1.5)

    End Sub

    ''' <summary>
    ''' Right-aligns each tab strip's buttons. When the caption is "Tab +" there is one button;
    ''' otherwise Tab1 sits just left of Tab1b, for example panel 300, Tab1 80 and Tab1b 20 give 200
    ''' and 280.
    ''' </summary>
    Sub resizingTabs()

        On Error Resume Next

        If Tab1.Text = "Tab +" Then
            Tab1.Left = Panel14.Width - Tab1.Width

        Else
            Tab1.Left = Panel14.Width - Tab1.Width - Tab1b.Width
            Tab1b.Left = Panel14.Width - Tab1b.Width

        End If

        If Tab2.Text = "Tab +" Then
            Tab2.Left = Panel15.Width - Tab2.Width

        Else
            Tab2.Left = Panel15.Width - Tab2.Width - Tab2b.Width
            Tab2b.Left = Panel15.Width - Tab2b.Width

        End If

    End Sub

End Class
