' Adds the case-conversion, sort prompt, menu-bar, toolbar-scaling and Enter-key handling to the
' editor form, all working on RichTextBox1 as the document. Upper case, lower case and
' capitalising word starts copy the selection's RTF into Form3.editField, a scratch box shared
' with the rest of the program. They rewrite it one character at a time, write the RTF back over
' the selection, restore the original selection and clear the scratch box. Timer5 keeps polling
' the registry and calls setFontArt only when the stored font size moves between the band "8" and
' the band "9 or more", which lastFontArt tracks. Clipboard, undo, search and save menu items only
' forward to the form's shared editing routines.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These WithEvents fields exist so the Handles clauses below can bind to the controls;
    ''' renaming or removing one breaks the matching handler at compile time.
    ''' </summary>
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Nav As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip6 As System.Windows.Forms.ToolStrip
    Friend WithEvents SeitenbreiteBegrenzenToolStripMenuItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents showMenuBar As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents RückgängigToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Holds the font band last applied by Timer5: 1 means 9 or more, 0 means 8. It starts as
    ''' Nothing, which compares equal to 0 under late binding, so a first tick with size 8 applies
    ''' nothing.
    ''' </summary>
    Dim lastFontArt
    ''' <summary>
    ''' Scales the toolbar text to the requested size with two caps. Most labels and buttons use
    ''' force, capped at 9. ToolStripButton11 and the three toggle buttons at the end use f, capped
    ''' at 11. Example: f = 10 gives 9 for most controls and 10 for those four; f = 8 gives 8
    ''' everywhere.
    ''' </summary>
    Sub setFontArt(f) 'setzen des Font Art methode
        ' With Resume Next, a control that cannot take the new font keeps its old one and the
        ' remaining controls are still updated.
        On Error Resume Next
        Dim force
        ' force is copied before f is clamped, so both start from the same requested size and are
        ' capped on their own.
        force = f 'speichert die größe damit f später auch richtig verwendet werden kann
        ' Caps f at 11, so a stored 12 becomes 11 for the controls that use f.
        If f > 11 Then 'die spezialfälle für kleinere Fontgrößen
            f = 11
        End If
        ' Caps force at 9; every control that uses force stays at 9 or smaller, even when f is 10
        ' or 11.
        If force > 9 Then
            force = 9
        End If

        ' Each control gets a new Font built from its current family name, so only the size
        ' changes; any bold or italic style is not carried over.
        ToolStripLabel1.Font = New Font(ToolStripLabel1.Font.Name, force) 'setzen und ändern der Font Größen aller controls
        ToolStripLabel2.Font = New Font(ToolStripLabel2.Font.Name, force)

        ToolStripButton2.Font = New Font(ToolStripButton2.Font.Name, force)
        ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, force)

        ToolStripButton5.Font = New Font(ToolStripButton5.Font.Name, force)
        ToolStripButton6.Font = New Font(ToolStripButton6.Font.Name, force)
        ToolStripButton7.Font = New Font(ToolStripButton7.Font.Name, force)

        ToolStripButton8.Font = New Font(ToolStripButton8.Font.Name, force)
        ToolStripButton9.Font = New Font(ToolStripButton9.Font.Name, force)
        ToolStripButton10.Font = New Font(ToolStripButton10.Font.Name, force)
        ' ToolStripButton11 takes f rather than force, so it can grow up to 11 like the toggle
        ' buttons below.
        ToolStripButton11.Font = New Font(ToolStripButton11.Font.Name, f)
        ToolStripButton12.Font = New Font(ToolStripButton12.Font.Name, force)
        ToolStripButton13.Font = New Font(ToolStripButton13.Font.Name, force)
        ToolStripButton14.Font = New Font(ToolStripButton14.Font.Name, force)
        ToolStripButton16.Font = New Font(ToolStripButton16.Font.Name, force)

        ToolStripButton17.Font = New Font(ToolStripButton17.Font.Name, force)
        ToolStripButton18.Font = New Font(ToolStripButton18.Font.Name, force)

        ' These three toggle buttons also use f and can reach size 11.
        SeitenbreiteBegrenzenToolStripMenuItem.Font = New Font(SeitenbreiteBegrenzenToolStripMenuItem.Font.Name, f)
        StatusanzeigeToolStripButton.Font = New Font(StatusanzeigeToolStripButton.Font.Name, f)
        SyntaxHervorhebungToolStripButton.Font = New Font(SyntaxHervorhebungToolStripButton.Font.Name, f)
    End Sub

    ''' <summary>
    ''' Reacts only to the left button. When the menu strip is already open it does nothing.
    ''' Otherwise it closes the other drop-down panels through hideMenus before showing MenuStrip1,
    ''' so two menus never overlap.
    ''' </summary>
    Private Sub showMenuBar_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles showMenuBar.MouseDown 'um das menu bar anzuzeigen
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Exit Sub
        End If
        If MenuStrip1.Visible Then
            Exit Sub
        End If
        hideMenus()
        MenuStrip1.Visible = True 'anzeigen des menu strip

        ' Brightens the strip to 1.5 times the base color from Form3.backCol3. Example: R = 100
        ' gives 150. Any channel above 170 would go past 255, FromArgb throws, and Resume Next
        ' leaves the color as it was.
        showMenuBar.BackColor = Color.FromArgb(Fix(Form3.backCol3.BackColor.R * 1.5), Fix(Form3.backCol3.BackColor.G * 1.5), Fix(Form3.backCol3.BackColor.B * 1.5)) 'zeigt das menu bar dar (dieser knopf am oberen rand)
    End Sub

    ''' <summary>
    ''' Hover highlight at 1.25 times the base color, e.g. 80 becomes 100. It is skipped while the
    ''' menu is open, so the stronger pressed shade stays. A channel above 204 overflows, and the
    ''' color then stays unchanged.
    ''' </summary>
    Private Sub showMenuBar_MouseEnter(sender As Object, e As System.EventArgs) Handles showMenuBar.MouseEnter 'wen man drauf zeigt wir es heller
        On Error Resume Next
        If MenuStrip1.Visible Then
            Exit Sub
        End If
        showMenuBar.BackColor = Color.FromArgb(Fix(Form3.backCol3.BackColor.R * 1.25), Fix(Form3.backCol3.BackColor.G * 1.25), Fix(Form3.backCol3.BackColor.B * 1.25))
    End Sub

    ''' <summary>
    ''' Always restores the base color from Form3.backCol3, whether or not the menu strip is open.
    ''' </summary>
    Private Sub showMenuBar_MouseLeave(sender As Object, e As System.EventArgs) Handles showMenuBar.MouseLeave 'wen man weg geht wir es wieder dunkler
        On Error Resume Next
        showMenuBar.BackColor = Form3.backCol3.BackColor
    End Sub

    ''' <summary>
    ''' Runs each time the Insert menu opens, so the bullet entry's check mark mirrors the current
    ''' selection's SelectionBullet at that moment.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem1_DropDownOpening(sender As Object, e As System.EventArgs) Handles EinfügenToolStripMenuItem1.DropDownOpening 'zeigt das menu einfügen
        On Error Resume Next
        hideMenus()
        If RichTextBox1.SelectionBullet Then 'check ob es mit aufzählungszeichen dar gestellt ist
            AufzählungszeichenToolStripMenuItem.Checked = True
        Else
            AufzählungszeichenToolStripMenuItem.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Only asks for confirmation here; the sort itself runs in the modal Form9 dialog. isRichtext
    ''' = 1 means the document carries formatting that sorting will discard. Any Cancel ends the
    ''' handler before Form9 is shown.
    ''' </summary>
    Private Sub SortierenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SortierenToolStripMenuItem.Click 'startet das sortieren des textes
        On Error Resume Next
        ' With no selection in a formatted document, one combined message warns about both the
        ' whole-document scope and the loss of formatting, so the user answers only once.
        If RichTextBox1.SelectionLength = 0 And isRichtext = 1 Then 'check ob kein text markiert ist
            ' Form3.lang.Text "1" selects the English texts; any other value shows the German
            ' ones.
            If Form3.lang.Text = "1" Then
                Dim i
                i = MsgBox("You have not marked a section of text. If you continue the sort will be applied to the entire document. Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Sort") 'fragt ob man gesamtes dokument sortieren will
                If i = vbOK Then
                Else
                    Exit Sub
                End If
            Else
                Dim i
                i = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Sortierung auf das gesamte Dokument angewendet. Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Sortieren") 'fragt ob man gesamtes dokument sortieren will
                If i = vbOK Then
                Else
                    Exit Sub
                End If
            End If
        Else
            ' Plain document, or a formatted one with a selection: the whole-document question is
            ' asked first, and only when nothing is selected.
            If RichTextBox1.SelectionLength = 0 Then 'check ob kein text markiert ist
                If Form3.lang.Text = "1" Then
                    Dim i
                    i = MsgBox("You have not marked a section of text. If you continue the sort will be applied to the entire document.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Sort") 'fragt ob man gesamtes dokument sortieren will
                    If i = vbOK Then
                    Else
                        Exit Sub
                    End If
                Else
                    Dim i
                    i = MsgBox("Sie haben keinen Textabschnitt markiert. Wenn Sie fortfahren, wird die Sortierung auf das gesamte Dokument angewendet.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Sortieren") 'fragt ob man gesamtes dokument sortieren will
                    If i = vbOK Then
                    Else
                        Exit Sub
                    End If
                End If
            End If
            ' Asks the formatting-loss question on its own; it is reached only when the combined
            ' prompt above was not shown.
            If isRichtext = 1 Then 'check ob hervorhebung verwendet wird

                If Form3.lang.Text = "1" Then
                    Dim i
                    i = MsgBox("Portions of this document contain formatting. All formatting and embedded objects, like images, inside the selected section will be lost.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Sort")
                    If i = vbOK Then

                    Else
                        Exit Sub
                    End If
                Else
                    Dim i
                    i = MsgBox("Teile dieses Dokuments enthalten Formatierungen. Sämtliche Formatierungen und eingebettete Objekte, wie Bilder, innerhalb des ausgewählten Abschnitts gehen verloren.", MsgBoxStyle.OkCancel + MsgBoxStyle.Information, "Sortieren")
                    If i = vbOK Then

                    Else
                        Exit Sub
                    End If
                End If
            End If
        End If
10:

        ' Form9's captions are overwritten only for English; for other language values Form9 keeps
        ' the texts it already has.
        If Form3.lang.Text = "1" Then 'zeigt die namen auf englisch oder deutsch an (buttons, label usw) je nach dem welche sprache ausgewählt ist in form 3
            Form9.Text = "Sort"
            Form9.Label1.Text = "In which order do you want to sort?"
            Form9.RadioButton1.Text = "Ascending (A-Z)"
            Form9.RadioButton2.Text = "Descending (Z-A)"
            Form9.Button2.Text = "Cancel"
        End If
        ' initForm prepares Form9 before ShowDialog blocks until the user picks an order or
        ' cancels.
        Form9.initForm()
        Form9.ShowDialog() 'fragt in welcher ordnung man sortieren will
    End Sub

    ''' <summary>
    ''' Lowers the case of the selected text. Start and Length are saved first because replacing
    ''' SelectedRtf or SelectedText moves the selection.
    ''' </summary>
    Private Sub InKleinbuchstabenUmwandelnToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles InKleinbuchstabenUmwandelnToolStripMenuItem.Click 'konvertiert den markierten textabschnitt in kleinbuchstaben
        On Error Resume Next
        If RichTextBox1.SelectionLength = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim Start As Integer
        Dim Length As Integer
        Start = RichTextBox1.SelectionStart
        Length = RichTextBox1.SelectionLength
        ' For formatted text, each character is replaced on its own inside the scratch box. A
        ' replaced SelectedText takes the formatting of the character it overwrites, so fonts and
        ' colors survive the change.
        If isRichtext = 1 Then
            Form3.editField.Rtf = RichTextBox1.SelectedRtf
            Dim i As Integer
            ' The bound is read once from the scratch text's length; spaces (code 32) are passed
            ' over without being rewritten.
            For i = 0 To Len(Form3.editField.Text) - 1
                Form3.editField.SelectionStart = i
                Form3.editField.SelectionLength = 1
                If Asc(Form3.editField.SelectedText) = 32 Then
                    Continue For
                End If
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToLower()
            Next
            ' Text ending in a line feed (code 10) is written back as the scratch box's whole Rtf.
            ' Any other text goes through SelectAll and SelectedRtf.
            If Asc(Strings.Right(Form3.editField.Text, 1)) = 10 Then
                RichTextBox1.SelectedRtf = Form3.editField.Rtf
            Else
                Form3.editField.SelectAll()
                RichTextBox1.SelectedRtf = Form3.editField.SelectedRtf
                RichTextBox1.SelectionStart = Start
                RichTextBox1.SelectionLength = Length
                Form3.editField.Clear()
            End If
        Else
            ' Plain documents have no per-character formatting, so the whole selection is replaced
            ' in one step.
            RichTextBox1.SelectedText = RichTextBox1.SelectedText.ToLower()
        End If
        ' Marks the same range again so the user still sees the converted text selected. Clearing
        ' the scratch box leaves it empty for the next conversion that borrows it.
        RichTextBox1.SelectionStart = Start
        RichTextBox1.SelectionLength = Length
        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Raises the case of the selection using the same scratch-box path as the lower-case handler,
    ''' with ToUpper in place of ToLower.
    ''' </summary>
    Private Sub InGroßbuchstabenUmwandelnToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles InGroßbuchstabenUmwandelnToolStripMenuItem.Click 'konvertiert den markierten textabschnitt in großbuchstaben
        On Error Resume Next
        If RichTextBox1.SelectionLength = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim Start As Integer
        Dim Length As Integer
        Start = RichTextBox1.SelectionStart
        Length = RichTextBox1.SelectionLength
        ' Formatted text is copied into Form3.editField and uppercased character by character, so
        ' each character keeps its own font and color.
        If isRichtext = 1 Then
            Form3.editField.Rtf = RichTextBox1.SelectedRtf
            Dim i As Integer
            For i = 0 To Len(Form3.editField.Text) - 1
                Form3.editField.SelectionStart = i
                Form3.editField.SelectionLength = 1
                If Asc(Form3.editField.SelectedText) = 32 Then
                    Continue For
                End If
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToUpper()
            Next
            ' A trailing line feed decides whether the scratch box's full Rtf or its select-all
            ' SelectedRtf replaces the selection.
            If Asc(Strings.Right(Form3.editField.Text, 1)) = 10 Then
                RichTextBox1.SelectedRtf = Form3.editField.Rtf
            Else
                Form3.editField.SelectAll()
                RichTextBox1.SelectedRtf = Form3.editField.SelectedRtf
                RichTextBox1.SelectionStart = Start
                RichTextBox1.SelectionLength = Length
                Form3.editField.Clear()
            End If
        Else

            ' Unformatted text is uppercased as a whole string in a single replacement.
            RichTextBox1.SelectedText = RichTextBox1.SelectedText.ToUpper()
        End If
        ' Restores the selection that was saved before the text was replaced, then empties the
        ' shared scratch box.
        RichTextBox1.SelectionStart = Start
        RichTextBox1.SelectionLength = Length
        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Capitalises the first character after each break and lowers the rest. It always uses the
    ''' scratch-box path, even for plain documents. Example: "hELLO wORLD" becomes "Hello World".
    ''' </summary>
    Private Sub DenErstenBuchstabenGroßschreibenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles DenErstenBuchstabenGroßschreibenToolStripMenuItem.Click 'konvertiert den ersten buchstaben bei jedem wort zu einem großbuchstaben
        On Error Resume Next
        If RichTextBox1.SelectionLength = 0 Then
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim schreibGroß As Integer

        ' The flag starts at 1, so the first non-space character of the selection is always
        ' uppercased.
        schreibGroß = 1
        Dim Start As Integer
        Dim Length As Integer
        Start = RichTextBox1.SelectionStart
        Length = RichTextBox1.SelectionLength
        Form3.editField.Rtf = RichTextBox1.SelectedRtf
        Dim i As Integer
        For i = 0 To Len(Form3.editField.Text) - 1
            Form3.editField.SelectionStart = i
            Form3.editField.SelectionLength = 1
            ' A space sets the flag and is then skipped by the Continue below, so the flag carries
            ' over to the next character.
            If Asc(Form3.editField.SelectedText) = 32 Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = "." Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = ":" Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = "," Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = ";" Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = "-" Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = "!" Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = "?" Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = "(" Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = "[" Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = vbLf Then
                schreibGroß = 1
            End If
            If Form3.editField.SelectedText = """" Then
                schreibGroß = 1
            End If
            If Asc(Form3.editField.SelectedText) = 32 Then
                Continue For
            End If
            ' The flag is cleared after one uppercase, so only one character per word is raised;
            ' every later character until the next space is lowered.
            If schreibGroß = 1 Then
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToUpper()
                schreibGroß = 0
            Else
                Form3.editField.SelectedText = Form3.editField.SelectedText.ToLower()
            End If
        Next
        ' Writes the result back in the same two ways as the other conversions, depending on
        ' whether the text ends in a line feed.
        If Asc(Strings.Right(Form3.editField.Text, 1)) = 10 Then
            RichTextBox1.SelectedRtf = Form3.editField.Rtf
        Else
            Form3.editField.SelectAll()
            RichTextBox1.SelectedRtf = Form3.editField.SelectedRtf
            RichTextBox1.SelectionStart = Start
            RichTextBox1.SelectionLength = Length
            Form3.editField.Clear()
        End If

        RichTextBox1.SelectionStart = Start
        RichTextBox1.SelectionLength = Length
        Form3.editField.Clear()
        Me.Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Polls the registry on every tick. Move_Resize (default 1) is copied into moveResize each
    ''' time. The Font_Size setting (default 8) is checked against lastFontArt so setFontArt runs
    ''' only when the band changes.
    ''' </summary>
    Private Sub Timer5_Tick(sender As System.Object, e As System.EventArgs) Handles Timer5.Tick 'check settings in the register and apply them
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Settings", "Move_Resize", 1) = 1 Then
            moveResize = 1
        Else
            moveResize = 0
        End If
        ' Same band as last applied: either 9 or more with lastFontArt 1, or exactly 8 with
        ' lastFontArt 0. Nothing is rescaled in that case.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 And lastFontArt = 1 Then '9 10 11
            Exit Sub
        ElseIf GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) = 8 And lastFontArt = 0 Then
            Exit Sub
        End If

        ' Example: the setting moves from 8 to 10 while lastFontArt is 0. setFontArt(10) runs and
        ' lastFontArt becomes 1, so later ticks at 9, 10 or 11 return early.
        If GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8) >= 9 Then
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            lastFontArt = 1
        Else
            setFontArt(GetSetting("Operation Center x64 Platform", "Settings", "Font_Size", 8))
            lastFontArt = 0
        End If
    End Sub

    ''' <summary>
    ''' Cut from the context menu; the work is done by Ausschneiden, and this handler adds no logic
    ''' of its own.
    ''' </summary>
    Private Sub AusschneidenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles AusschneidenToolStripMenuItem.Click 'copy&cut selection (Menu)
        On Error Resume Next
        Call Ausschneiden()
    End Sub

    ''' <summary>
    ''' Copy is handled entirely by Kopieren.
    ''' </summary>
    Private Sub KopierenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles KopierenToolStripMenuItem.Click 'copy (Menu)
        On Error Resume Next
        Call Kopieren()
    End Sub

    ''' <summary>
    ''' Paste is handled entirely by Einfügen.
    ''' </summary>
    Private Sub EinfügenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles EinfügenToolStripMenuItem.Click 'paste (Menu)
        On Error Resume Next
        Call Einfügen()
    End Sub

    ''' <summary>
    ''' Deleting the selection is handled by Löschen.
    ''' </summary>
    Private Sub LöschenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles LöschenToolStripMenuItem.Click 'delete selection (Menu)
        On Error Resume Next
        Call Löschen()
    End Sub

    ''' <summary>
    ''' Undo goes through Rückgängig; ContextMenuStrip1_Opening enables this item only when
    ''' RichTextBox1 can undo.
    ''' </summary>
    Private Sub RückgängigToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles RückgängigToolStripMenuItem.Click
        On Error Resume Next
        Call Rückgängig()
    End Sub


    ''' <summary>
    ''' Opens the search through Suchen.
    ''' </summary>
    Private Sub SuchenToolStripMenuItem_Click(sender As Object, e As System.EventArgs) Handles SuchenToolStripMenuItem.Click
        On Error Resume Next
        Call Suchen()
    End Sub

    ''' <summary>
    ''' Runs on every opening of the menu, so the undo item always reflects RichTextBox1.CanUndo at
    ''' that moment.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening 'check if the rchtxt is undo-able and enable/disable the undo button
        On Error Resume Next
        If RichTextBox1.CanUndo Then
            RückgängigToolStripMenuItem.Enabled = True
        Else
            RückgängigToolStripMenuItem.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Toggles the view panel. A second click hides it and returns focus to the editor. Otherwise
    ''' other panels are closed first and ViewMenu is placed below the toolbar.
    ''' </summary>
    Private Sub ToolStripButton15_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton15.Click
        On Error Resume Next
        If ViewMenu.Visible Then
            ViewMenu.Visible = False
            RichTextBox1.Focus()
            Exit Sub
        Else
            hideMenus()
        End If
        ' The left edge adds Panel3's offset, the widths of the five buttons before
        ' ToolStripButton15 and some of their left margins, placing the panel near that button.
        ViewMenu.Left = Panel3.Left + ToolStripButton1.Width + ToolStripButton2.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton4.Width + ToolStripButton4.Margin.Left + ToolStripButton1.Margin.Left + ToolStripButton2.Margin.Left + ToolStripButton15.Margin.Left
        ' When Show_Menu_always is 1, MenuStrip1 sits above Nav, so its height is added to the
        ' top. Example: Nav 40 high, button 24 gives 40 - 8 = 32, plus the menu strip height when
        ' it is shown.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 Then
            ViewMenu.Top = MenuStrip1.Height + Nav.Height - Fix((Nav.Height - ToolStripButton15.Height) / 2)
        Else
            ViewMenu.Top = Nav.Height - Fix((Nav.Height - ToolStripButton15.Height) / 2)
        End If
        ViewMenu.Visible = True
        ' Moves focus to ToolStrip6, away from RichTextBox1, while the panel is open.
        ToolStrip6.Focus()
    End Sub

    ''' <summary>
    ''' Saving is done by Speichern.
    ''' </summary>
    Private Sub ToolStripButton4_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton4.Click
        On Error Resume Next
        Call Speichern()
    End Sub

    Private Sub CheckBox2_GotFocus(sender As Object, e As System.EventArgs) Handles CheckBox2.GotFocus
        'check if a control is in the foucs and set the button to accept the enter key
        On Error Resume Next
        ' While CheckBox2 has focus, Enter presses Button1.
        AcceptButton = Button1
    End Sub

    Private Sub CheckBox2_LostFocus(sender As Object, e As System.EventArgs) Handles CheckBox2.LostFocus
        'reset the accept button as soon as the control looses the focus
        On Error Resume Next
        ' Clearing AcceptButton keeps Enter from pressing Button1 once focus is elsewhere, for
        ' example when typing a new line in the editor.
        AcceptButton = Nothing
    End Sub
    Private Sub TextBox2_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox2.LostFocus
        'reset the accept button as soon as the control looses the focus
        On Error Resume Next
        ' TextBox2 only clears the Enter binding when it loses focus; it does not set one itself.
        AcceptButton = Nothing
    End Sub


    Private Sub TextBox3_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox3.LostFocus
        'reset the accept button as soon as the control looses the focus
        On Error Resume Next
        ' Same reset for TextBox3, so Enter goes back to the focused control.
        AcceptButton = Nothing
    End Sub

    Private Sub CheckBox1_GotFocus(sender As Object, e As System.EventArgs) Handles CheckBox1.GotFocus
        'check if a control is in the foucs and set the button to accept the enter key
        On Error Resume Next
        ' While CheckBox1 has focus, Enter presses Button9.
        AcceptButton = Button9
    End Sub

    Private Sub CheckBox1_LostFocus(sender As Object, e As System.EventArgs) Handles CheckBox1.LostFocus
        'reset the accept button as soon as the control looses the focus
        On Error Resume Next
        ' Removes the Button9 binding when CheckBox1 loses focus.
        AcceptButton = Nothing
    End Sub

    Private Sub ComboBox1_GotFocus(sender As Object, e As System.EventArgs) Handles ComboBox1.GotFocus
        'check if a control is in the foucs and set the button to accept the enter key
        On Error Resume Next
        ' While ComboBox1 has focus, Enter presses Button6.
        AcceptButton = Button6
    End Sub

    Private Sub ComboBox1_LostFocus(sender As Object, e As System.EventArgs) Handles ComboBox1.LostFocus
        'reset the accept button as soon as the control looses the focus
        On Error Resume Next
        ' Removes the Button6 binding when ComboBox1 loses focus.
        AcceptButton = Nothing
    End Sub

    Private Sub TextBox4_LostFocus(sender As Object, e As System.EventArgs) Handles TextBox4.LostFocus
        'reset the accept button as soon as the control looses the focus
        On Error Resume Next
        ' TextBox4 only clears AcceptButton when it loses focus, so Enter returns to normal
        ' behavior.
        AcceptButton = Nothing
    End Sub

End Class
