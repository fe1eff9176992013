' Implements the editor form's find, go-to, replace and count actions on RichTextBox1, together
' with the clipboard, undo, delete and save-as commands and the status-bar refresh. Every routine
' runs under On Error Resume Next, so a failing statement is skipped and execution continues with
' the next one. Find, confirmed replace and replace-all locate text with 1-based InStr and convert
' the result to the 0-based SelectionStart of the text box. Case-insensitive modes search
' lowercased copies of the text. The shared flags isCSV, isRichtext, isViewOnly and changed choose
' between the DataGridView1 grid and the text box and decide what updateStatus shows. TextChanged
' sets changed, a successful save-as clears it, and messages use English when Form3.lang.Text is
' "1" and German otherwise.
Imports VB = Microsoft.VisualBasic
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by speichernUnter to the path chosen in the save dialog; the window title is derived
    ''' from it.
    ''' </summary>
    Dim dateiName
    ''' <summary>
    ''' Reset to 0 whenever the text changes.
    ''' </summary>
    Dim freshWindow

    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ViewMenu As System.Windows.Forms.Panel
    Friend WithEvents SyntaxHervorhebungToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Abstand_unten As System.Windows.Forms.Panel
    Friend WithEvents StatusanzeigeToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ZentriertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel

    ''' <summary>
    ''' Refreshes the status line after every key release. With SyntaxHervorhebungToolStripButton
    ''' checked, Timer2 is disabled and re-enabled, which restarts its interval, so it fires only
    ''' after typing has paused for one full interval.
    ''' </summary>
    Private Sub RichTextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RichTextBox1.KeyUp
        On Error Resume Next
        updateStatus()
        If SyntaxHervorhebungToolStripButton.Checked = True Then
            Timer2.Enabled = False
            Timer2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' A click into the text closes open menus and then runs the same logic as Button3, so the view
    ''' panel and menu strip are hidden as well.
    ''' </summary>
    Private Sub RichTextBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBox1.MouseDown
        On Error Resume Next
        hideMenus()
        Button3_Click(Me, e)
    End Sub

    ''' <summary>
    ''' When the Show_Menu_always setting is 0 (also the default if it was never saved) and the menu
    ''' strip is showing, the first call only hides the strip and returns. A later call hides
    ''' ViewMenu and restarts Timer1 from zero.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 0 Then
            If Not MenuStrip1.Visible = False Then
                MenuStrip1.Visible = False
                Exit Sub
            End If
        End If

        ViewMenu.Visible = False
        Timer1.Enabled = False
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Closes the search panel. Esc is routed back to Button3, and AcceptButton is cleared so Enter
    ''' reaches the text box instead of clicking a button. The bottom spacer is shown again and
    ''' Resizing() re-lays out the controls before focus returns to the text.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        CancelButton = Button3
        AcceptButton = Nothing
        Panel2.Visible = False
        Abstand_unten.Visible = True
        Resizing()
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Same panel-closing sequence as Button2_Click, bound to a second button.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        On Error Resume Next
        CancelButton = Button3
        AcceptButton = Nothing
        Panel2.Visible = False
        Abstand_unten.Visible = True
        Resizing()
        RichTextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Moves the caret to a 1-based position or line number taken from TextBox4. ComboBox1 =
    ''' "Position" selects position mode; any other text selects line mode.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        On Error Resume Next
        ' Position mode: input 1 puts the caret before the first character, and input 10 gives
        ' SelectionStart 9. Values below 1 clamp to 0.
        If ComboBox1.Text = "Position" Then
            If CLng(TextBox4.Text) < 1 Then
                RichTextBox1.SelectionStart = 0
            Else
                If CLng(TextBox4.Text) > RichTextBox1.SelectionStart Then
                    RichTextBox1.SelectionStart = CLng(TextBox4.Text) - 1
                Else
                    RichTextBox1.SelectionStart = CLng(TextBox4.Text) - 1
                End If
            End If
        Else
            If CLng(TextBox4.Text) <= 1 Then
                RichTextBox1.SelectionStart = 0
            Else
                ' Line mode scans character indexes from 1 upward and stops at the first one whose
                ' 0-based line number plus 1 matches. For "ab\ncd\nef" and target 3, index 6 is
                ' the first on line index 2, so the caret goes to 6.
                For i = 1 To Len(RichTextBox1.Text)
                    If RichTextBox1.GetLineFromCharIndex(i) + 1 = CLng(TextBox4.Text) Then
                        RichTextBox1.SelectionStart = i
                        RichTextBox1.Focus()
                        ' Jumping to label 10 skips the fallback below, which puts the caret at
                        ' the end of the text when no character lies on the requested line.
                        GoTo 10
                    End If
                Next
                RichTextBox1.SelectionStart = Len(RichTextBox1.Text)
            End If

        End If
10:
        updateStatus()
        RichTextBox1.Focus()
    End Sub


    ''' <summary>
    ''' Finds the next occurrence of TextBox1 after the caret and selects it. CheckBox2 checked
    ''' means the match must have the same case.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim i, n As Integer

        ' InStr starts are 1-based. With a caret at 10 and no selection, n = 11, so the search
        ' starts at the caret. With a selection starting at 10, such as the previous hit, n = 12,
        ' so that same match is skipped. When start and length are both 0, n = 0 and the padded
        ' search below is used.
        If RichTextBox1.SelectionStart + RichTextBox1.SelectionLength = 0 Then
            n = 0
        ElseIf RichTextBox1.SelectionLength = 0 Then
            n = RichTextBox1.SelectionStart + 1
        Else
            n = RichTextBox1.SelectionStart + 2
        End If
10:
        i = 0
        If n = 0 Then
            If CheckBox2.Checked = True Then
                ' Four spaces are prepended to the text, so a match at text index 0 is reported at
                ' 5, and subtracting 5 restores SelectionStart 0.
                i = InStr(1, "    " & RichTextBox1.Text, TextBox1.Text, vbBinaryCompare)
            Else
                i = InStr(1, "    " & LCase(RichTextBox1.Text), LCase(TextBox1.Text), vbBinaryCompare)
            End If
            If i <> 0 Then
                RichTextBox1.SelectionStart = i - 5
                RichTextBox1.SelectionLength = Len(TextBox1.Text)
            End If
        Else
            If CheckBox2.Checked = True Then
                i = InStr(n, RichTextBox1.Text, TextBox1.Text, vbBinaryCompare)
            Else
                ' Lowercasing both sides makes the search case-insensitive, and the position found
                ' in the lowered copy is used directly as the selection start in the original
                ' text.
                i = InStr(n, LCase(RichTextBox1.Text), LCase(TextBox1.Text), vbBinaryCompare)
            End If
            If i <> 0 Then
                If i <> 0 Then
                    RichTextBox1.SelectionStart = i - 1
                    RichTextBox1.SelectionLength = Len(TextBox1.Text)
                End If
            End If
        End If

        ' i stays 0 when no further occurrence exists. In that case the selection is left
        ' unchanged and only the end-of-document message appears.
        If i = 0 Then
            If Form3.lang.Text = "1" Then
                MsgBox("The end of the document is reached.", MsgBoxStyle.Information, "Search")
            Else
                MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Suchen")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Counts non-overlapping occurrences of TextBox1 as the length removed by deleting every
    ''' occurrence, divided by the search length. For "abcabc" and "bc", (6 − 2) / 2 = 2.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        On Error Resume Next
        Dim i
        Cursor = Cursors.WaitCursor
        If CheckBox2.Checked = True Then
            i = (RichTextBox1.Text.Length - RichTextBox1.Text.Replace(TextBox1.Text, "").Length) / TextBox1.Text.Length
        Else
            i = (RichTextBox1.Text.Length - LCase(RichTextBox1.Text).Replace(LCase(TextBox1.Text), "").Length) / TextBox1.Text.Length
        End If

        Cursor = Cursors.Arrow

        If Form3.lang.Text = "1" Then
            If i = 0 Then
                MsgBox("No appearances were found.", MsgBoxStyle.Information, "Count all appearances")
            ElseIf i = 1 Then
                MsgBox("1 appearance was found.", MsgBoxStyle.Information, "Count all appearances")
            ElseIf i > 1 Then
                MsgBox(i.ToString & " appearances were found.", MsgBoxStyle.Information, "Count all appearances")
            End If
        Else
            If i = 0 Then
                MsgBox("Es wurden keine Vorkommen gefunden.", MsgBoxStyle.Information, "Vorkommen zählen")
            ElseIf i = 1 Then
                MsgBox("Es wurde 1 Vorkommen gefunden.", MsgBoxStyle.Information, "Vorkommen zählen")
            ElseIf i > 1 Then
                ' Str gives positive numbers a leading space, so "Es wurden" + " 3" reads
                ' correctly without an explicit separator.
                MsgBox("Es wurden" + Str(i) + " Vorkommen gefunden.", MsgBoxStyle.Information, "Vorkommen zählen")
            End If
        End If
    End Sub


    Private Sub RichTextBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles RichTextBox1.MouseUp
        On Error Resume Next
        updateStatus()
    End Sub

    ''' <summary>
    ''' Any edit marks the document as changed for the status star and for the close prompt.
    ''' </summary>
    Private Sub RichTextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.TextChanged
        On Error Resume Next
        changed = 1
        freshWindow = 0
    End Sub

    ''' <summary>
    ''' In CSV mode the current grid cell's value is copied. Otherwise the selection is copied as
    ''' RTF for rich-text documents and as plain text for others, and nothing is copied when the
    ''' selection is empty.
    ''' </summary>
    Sub Kopieren()
        On Error Resume Next
        hideMenus()
        If isCSV = 1 Then
            Clipboard.SetText(DataGridView1.CurrentCell.Value)
        Else
            If RichTextBox1.SelectionLength > 0 Then
                If isRichtext = 1 Then
                    Clipboard.SetText(RichTextBox1.SelectedRtf)
                Else
                    Clipboard.SetText(RichTextBox1.SelectedText)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Syncs the three alignment menu checks with the selection and, when the status display is
    ''' enabled, writes the caret location to ToolStripLabel1.
    ''' </summary>
    Sub updateStatus()
        On Error Resume Next

        ' Formatierungs-Button aktualisieren:
        If isCSV = 1 Then
        Else
            ' All three alignment checks are cleared first, so only the one matching
            ' SelectionAlignment ends up checked.
            LinksbündigToolStripMenuItem.Checked = False
            RechtsbündigToolStripMenuItem.Checked = False
            ZentriertToolStripMenuItem.Checked = False

            If RichTextBox1.SelectionAlignment = HorizontalAlignment.Left Then
                LinksbündigToolStripMenuItem.Checked = True
            End If
            If RichTextBox1.SelectionAlignment = HorizontalAlignment.Right Then
                RechtsbündigToolStripMenuItem.Checked = True
            End If
            If RichTextBox1.SelectionAlignment = HorizontalAlignment.Center Then
                ZentriertToolStripMenuItem.Checked = True
            End If
        End If


        If StatusanzeigeToolStripButton.Checked = True Then
            Dim stern As String
            stern = ""
            ' The trailing "*" marks unsaved edits, but never for view-only documents.
            If isViewOnly = 1 Then
                ' Nicht als geändert kennzeichnen.
            ElseIf changed = 1 Then
                stern = "*"
            End If

            If Form3.lang.Text = "1" Then
                If isCSV = 1 Then
                    ToolStripLabel1.Text = "Line " & (DataGridView1.CurrentCell.RowIndex + 1).ToString & "  –  Column " & (DataGridView1.CurrentCell.ColumnIndex + 1).ToString & " " & stern
                Else
                    ToolStripLabel1.Text = "Line " & (RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart) + 1).ToString & "  –  Pos " & (RichTextBox1.SelectionStart + 1).ToString & "/" & (Len(RichTextBox1.Text) + 1).ToString & " " & stern
                End If
            Else
                If isCSV = 1 Then
                    ToolStripLabel1.Text = "Zeile " & (DataGridView1.CurrentCell.RowIndex + 1).ToString & "  –  Spalte " & (DataGridView1.CurrentCell.ColumnIndex + 1).ToString & " " & stern
                Else
                    ToolStripLabel1.Text = "Zeile " & (RichTextBox1.GetLineFromCharIndex(RichTextBox1.SelectionStart) + 1).ToString & "  –  Pos " & (RichTextBox1.SelectionStart + 1).ToString & "/" & (Len(RichTextBox1.Text) + 1).ToString & " " & stern
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps through the occurrences of TextBox2 and asks about each one. Yes replaces it with
    ''' TextBox3, No leaves it, and Cancel or reaching the end stops the loop. CheckBox1 controls
    ''' case sensitivity.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        On Error Resume Next
        Dim i, n As Integer

        Do
5:
            ' After a Yes, the replacement leaves an empty selection after the inserted text, so
            ' the next search starts there. After a No, the match stays selected and n = start + 2
            ' moves one character past it. When start and length are both 0, n keeps its previous
            ' value, which is 0 on the first pass.
            If RichTextBox1.SelectionStart + RichTextBox1.SelectionLength = 0 Then
            ElseIf RichTextBox1.SelectionLength = 0 Then
                n = RichTextBox1.SelectionStart + 1
            Else
                n = RichTextBox1.SelectionStart + 2
            End If
10:
            i = 0
            If n = 0 Then
                If CheckBox1.Checked = True Then
                    i = InStr(1, "    " & RichTextBox1.Text, TextBox2.Text, vbBinaryCompare)
                Else
                    i = InStr(1, "    " & LCase(RichTextBox1.Text), LCase(TextBox2.Text), vbBinaryCompare)
                End If
                If i <> 0 Then
                    RichTextBox1.SelectionStart = i - 5
                    RichTextBox1.SelectionLength = Len(TextBox2.Text)
                End If
            Else
                If CheckBox1.Checked = True Then
                    i = InStr(n, RichTextBox1.Text, TextBox2.Text, vbBinaryCompare)
                Else
                    i = InStr(n, LCase(RichTextBox1.Text), LCase(TextBox2.Text), vbBinaryCompare)
                End If
                If i <> 0 Then
                    If i <> 0 Then
                        RichTextBox1.SelectionStart = i - 1
                        RichTextBox1.SelectionLength = Len(TextBox2.Text)
                    End If
                End If
            End If

            If i = 0 Then
                If Form3.lang.Text = "1" Then
                    MsgBox("The end of the document is reached.", MsgBoxStyle.Information, "Replace")
                Else
                    MsgBox("Das Dokumentenende ist erreicht.", MsgBoxStyle.Information, "Ersetzen")
                End If
                Exit Do
            End If
            Dim antwort
            If Form3.lang.Text = "1" Then
                antwort = MsgBox("Do you want to replace this appearance?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Replace")
            Else
                antwort = MsgBox("Möchten Sie dieses Vorkommen ersetzen?", MsgBoxStyle.YesNoCancel + MsgBoxStyle.Question, "Ersetzen")
            End If
            If antwort = MsgBoxResult.Yes Then
                RichTextBox1.SelectedText = TextBox3.Text
            End If
            If antwort = MsgBoxResult.Cancel Then
                Exit Do
            End If
        Loop
    End Sub

    ''' <summary>
    ''' Replaces every occurrence of TextBox2 with TextBox3 without asking, searching forward from
    ''' the start of the text.
    ''' </summary>
    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        On Error Resume Next
        Dim i, n As Integer
        n = 1
        ' An empty search string is rejected because InStr would return the start position for it
        ' on every pass and the loop would never end.
        If Len(TextBox2.Text) = 0 Then
            Exit Sub
        End If
        Do
10:
            i = 0
            If CheckBox1.Checked = True Then
                i = InStr(n, RichTextBox1.Text, TextBox2.Text, vbBinaryCompare)
            Else
                i = InStr(n, LCase(RichTextBox1.Text), LCase(TextBox2.Text), vbBinaryCompare)
            End If
            If i > 0 Then
                RichTextBox1.SelectionStart = i - 1
                RichTextBox1.SelectionLength = Len(TextBox2.Text)
                RichTextBox1.SelectedText = TextBox3.Text
                ' The next search begins right after the inserted text, so a replacement that
                ' contains the search string is not matched again. For "aXa", "a"→"bb": hit at 1
                ' gives "bbXa" and n = 3, hit at 4 gives "bbXbb" and n = 6, and then the search
                ' finds nothing.
                n = i + Len(TextBox3.Text)
            Else
                GoTo 20
            End If
        Loop
20:
    End Sub

    ''' <summary>
    ''' Returns immediately when the text box has nothing to undo; otherwise it closes menus and
    ''' undoes under a wait cursor.
    ''' </summary>
    Sub Rückgängig()
        On Error Resume Next
        If RichTextBox1.CanUndo = False Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor
        hideMenus()
        RichTextBox1.Undo()
        Cursor = Cursors.Arrow
    End Sub

    Sub AllesMarkieren()
        On Error Resume Next
        RichTextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' In CSV mode the current cell's value goes to the clipboard, the cell is emptied and
    ''' afterFieldEdit() runs. In text mode the selection is copied as RTF or plain text and then
    ''' removed.
    ''' </summary>
    Sub Ausschneiden()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        hideMenus()
        If isCSV = 1 Then
            Clipboard.SetText(DataGridView1.CurrentCell.Value)
            DataGridView1.CurrentCell.Value = ""
            afterFieldEdit()
        Else
            If isRichtext = 1 Then
                Clipboard.SetText(RichTextBox1.SelectedRtf)
            Else
                Clipboard.SetText(RichTextBox1.SelectedText)
            End If
            RichTextBox1.SelectedText = ""
        End If

        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Like Ausschneiden but without touching the clipboard.
    ''' </summary>
    Sub Löschen()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        hideMenus()
        If isCSV = 1 Then
            DataGridView1.CurrentCell.Value = ""
            afterFieldEdit()
        Else
            RichTextBox1.SelectedText = ""
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' CSV documents are handed to saveCSVas. For other documents the dialog's preselected filter
    ''' follows the document type, and the format written follows the chosen file name.
    ''' </summary>
    Sub speichernUnter()
        On Error Resume Next
        hideMenus()
        If isCSV = 1 Then
            saveCSVas()
            Exit Sub
        End If

        If Form3.lang.Text = "1" Then
            SaveFileDialog1.Filter = "Text files (*.txt)|*.txt|Richtext documents (*.rtf)|*.rtf|CSV files (*.csv)|*.csv|All files (*.*)|*.*"
        Else
            SaveFileDialog1.Filter = "Textdateien (*.txt)|*.txt|Richtext-Dokumente (*.rtf)|*.rtf|CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
        End If
        Dim stat As Integer
        stat = 0
        SaveFileDialog1.FilterIndex = 1
        If isRichtext = 1 Then
            SaveFileDialog1.FilterIndex = 2
        End If
        If isCSV = 1 Then
            SaveFileDialog1.FilterIndex = 3
        End If

        If Form3.lang.Text = "1" Then
            SaveFileDialog1.Title = "Save as"
        Else
            SaveFileDialog1.Title = "Speichern unter"
        End If

        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Cursor = Cursors.WaitCursor
            ' A name ending in ".rtf" (any case) converts the document to rich text and saves RTF;
            ' every other name is written as plain text in the system's default ANSI encoding.
            If LCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4)) = ".rtf" Then
                convertToRichtext()
                ' Err is cleared just before the write so that a nonzero Err.Number afterwards can
                ' only come from this save, which sets stat = 1.
                VB.Err.Clear()
                RichTextBox1.SaveFile(SaveFileDialog1.FileName, RichTextBoxStreamType.RichText)
                If VB.Err.Number > 0 Then
                    stat = 1
                End If
            Else
                ' Saving a rich-text document as plain text needs confirmation. No returns at
                ' once, leaving the document, title, changed flag and status untouched; Yes
                ' converts the content to plain text before writing.
                If isRichtext = 1 Then
                    Cursor = Cursors.Arrow
                    Dim antwort
                    If Form3.lang.Text = "1" Then
                        antwort = MsgBox("Do you really want to save this document as a text file? All formatting and embedded objects, like images, will be lost.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Save as")
                    Else
                        antwort = MsgBox("Möchten Sie dieses Dokument wirklich im Textformat speichern? Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, gehen verloren.", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Speichern unter")
                    End If
                    If antwort = MsgBoxResult.No Then
                        Exit Sub
                    Else
                        Cursor = Cursors.WaitCursor
                        convertToText()
                    End If
                End If
                VB.Err.Clear()
                IO.File.WriteAllText(SaveFileDialog1.FileName, RichTextBox1.Text, System.Text.Encoding.Default)
                If VB.Err.Number > 0 Then
                    stat = 1
                End If
            End If
            dateiName = SaveFileDialog1.FileName
            If Form3.lang.Text = "1" Then
                If isViewOnly = 1 Then
                    ' Dir returns only the file name of an existing file, with read-only, hidden
                    ' and system files included, and the title appends the view or edit mode.
                    Text = Dir(dateiName, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – View"
                Else
                    Text = Dir(dateiName, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Edit"
                End If
            Else
                If isViewOnly = 1 Then
                    Text = Dir(dateiName, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Betrachten"
                Else
                    Text = Dir(dateiName, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System) & " – Bearbeiten"
                End If
            End If
            Cursor = Cursors.Arrow
            ' A failed save leaves the document marked changed, so closing still asks.
            If stat = 0 Then changed = 0
        End If
        ' Runs whether the dialog was confirmed or cancelled, so the star reflects the possibly
        ' cleared changed flag.
        updateStatus()

        ' The error message is shown only after the title and status have been updated.
        If stat = 1 Then
            If Form3.lang.Text = "1" Then
                MsgBox("An error occurred while saving. Please save this file in a different location to avoid data loss.", MsgBoxStyle.Critical, "Save as")
            Else
                MsgBox("Beim Speichern trat ein Fehler auf. Bitte speichern Sie diese Datei an einem anderen Ort, um Datenverlust zu vermeiden.", MsgBoxStyle.Critical, "Speichern unter")
            End If
        End If
    End Sub

End Class
