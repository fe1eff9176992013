' Applies the saved colour design to the editor window, runs the editor's simple syntax colouring
' and handles most of the window's menu, toolbar, search-panel and grid events. Colours and on/off
' options are read with GetSetting from the "Operation Center x64 Platform" settings and written
' back with SaveSetting when a toolbar option is toggled, so the next start shows the same state.
' Colouring works on a copy of the text in Form3.editField and then moves the finished RTF into
' RichTextBox1 in a single assignment. Before changing the text it saves the caret, the selection
' and the changed flag, and it restores them afterwards. Most menu and toolbar handlers only call
' shared routines such as Kopieren, Speichern, Suchen or hideMenus. Every handler except
' DataGridView1_CurrentCellChanged starts with On Error Resume Next, so a failing statement is
' skipped and the rest of the handler still runs.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads five RGB triples from the settings and stores four of them in Form3 controls (backCol1
    ''' to backCol3 and lineCol), which serve as the colour source for the rest of this window. It
    ''' then copies those colours to the separator lines and the toolbars, and picks dark or light
    ''' text and icons from the saved Design name.
    ''' </summary>
    Sub loadDesign()
        On Error Resume Next
        ' Any channel that has no stored value falls back to 38, 38 or 42, so a fresh install gets
        ' an RGB colour of 38, 38, 42. The values come back as strings and are turned into
        ' integers implicitly when they reach Color.FromArgb.
        Dim alpha As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR", 38)
        Dim beta As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG", 38)
        Dim gamma As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB", 42)

        Dim alpha2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR2", 38)
        Dim beta2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG2", 38)
        Dim gamma2 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB2", 42)

        Dim alpha3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR3", 38)
        Dim beta3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG3", 38)
        Dim gamma3 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB3", 42)

        Dim alpha4 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR4", 38)
        Dim beta4 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG4", 38)
        Dim gamma4 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB4", 42)

        Dim alpha0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorR0", 38)
        Dim beta0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorG0", 38)
        Dim gamma0 As String = GetSetting("Operation Center x64 Platform", "Settings", "gui_colorB0", 42)
        ' A stored value that is not a number, or that lies outside 0 to 255, makes FromArgb
        ' throw. Under On Error Resume Next only that one assignment is skipped, and the control
        ' keeps the colour it had before.
        Form3.backCol1.BackColor = Color.FromArgb(alpha, beta, gamma)
        Form3.backCol2.BackColor = Color.FromArgb(alpha2, beta2, gamma2)
        Form3.backCol3.BackColor = Color.FromArgb(alpha3, beta3, gamma3)
        MenuStrip1.BackColor = Color.FromArgb(alpha4, beta4, gamma4)
        Form3.lineCol.BackColor = Color.FromArgb(alpha0, beta0, gamma0)

        ' The lines take their colour from Form3.lineCol and not from the local variables. They
        ' therefore always match whatever colour that control ended up with, including a colour it
        ' kept when the assignment above failed.
        Line1.BackColor = Form3.lineCol.BackColor
        Line2.BackColor = Form3.lineCol.BackColor
        Line3.BackColor = Form3.lineCol.BackColor

        ' All of these bars share backCol3, so changing that single setting recolours the
        ' navigation bar, the view menu and every toolbar together.
        Nav.BackColor = Form3.backCol3.BackColor
        ViewMenu.BackColor = Form3.backCol3.BackColor

        ToolStrip1.BackColor = Form3.backCol3.BackColor
        ToolStrip6.BackColor = Form3.backCol3.BackColor
        Abstand_unten.BackColor = Form3.backCol3.BackColor
        professionalBar.BackColor = Form3.backCol3.BackColor
        ToolStrip2.BackColor = Form3.backCol3.BackColor
        ToolStripLabel2.BackColor = Form3.backCol3.BackColor

        ' Line1 and Line2 become 1-pixel horizontal separators and Line3 becomes a 1-pixel
        ' vertical separator.
        Line1.Height = 1
        Line2.Height = 1
        Line3.Width = 1
        ' The five named designs count as light backgrounds and get black text and the inverted
        ' icons. Every other value, including the default "Dunkelgrau" used when nothing is saved,
        ' takes the white-text branch.
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Zyan" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Sandstein" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellblau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Hellgrau" Or GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") = "Weiß" Then
            ToolStripLabel1.ForeColor = Color.Black
            SeitenbreiteBegrenzenToolStripMenuItem.ForeColor = Color.Black
            StatusanzeigeToolStripButton.ForeColor = Color.Black
            SyntaxHervorhebungToolStripButton.ForeColor = Color.Black
            ToolStripButton11.ForeColor = Color.Black
            ToolStripLabel1.ForeColor = Color.Black
            ToolStripButton15.ForeColor = Color.Black

            ' For light designs, each of these buttons takes its _inv image from the matching
            ' picture control on Form3.
            ToolStripButton15.Image = Form3.Layout_inv.Image
            ToolStripButton2.Image = Form3.icon0_inv.Image
            ToolStripButton3.Image = Form3.icon1_inv.Image
            ToolStripButton20.Image = Form3.icon2_inv.Image

        Else
            ToolStripLabel1.ForeColor = Color.White
            SeitenbreiteBegrenzenToolStripMenuItem.ForeColor = Color.White
            StatusanzeigeToolStripButton.ForeColor = Color.White
            SyntaxHervorhebungToolStripButton.ForeColor = Color.White
            ToolStripButton11.ForeColor = Color.White
            ToolStripLabel1.ForeColor = Color.White
            ToolStripLabel2.ForeColor = Color.White
            ToolStripButton5.ForeColor = Color.White
            ToolStripButton6.ForeColor = Color.White
            ToolStripButton7.ForeColor = Color.White
            ToolStripButton8.ForeColor = Color.White
            ToolStripButton9.ForeColor = Color.White
            ToolStripButton10.ForeColor = Color.White
            ToolStripButton11.ForeColor = Color.White
            ToolStripButton12.ForeColor = Color.White
            ToolStripButton13.ForeColor = Color.White
            ToolStripButton14.ForeColor = Color.White
            ToolStripButton15.ForeColor = Color.White
            ToolStripButton16.ForeColor = Color.White
            ToolStripButton17.ForeColor = Color.White
            ToolStripButton18.ForeColor = Color.White
        End If
    End Sub


    ''' <summary>
    ''' Each tab of the search panel has its own Enter and Esc buttons: tab 0 uses Button1 and
    ''' Button2, tab 1 uses Button9 and Button8, and tab 2 uses Button6 and Button5. The handler
    ''' also focuses that tab's input box so that typing can start at once.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        On Error Resume Next
        If TabControl1.SelectedIndex = 0 Then
            Me.CancelButton = Button2
            Me.AcceptButton = Button1
            TextBox1.Focus()
        End If
        If TabControl1.SelectedIndex = 1 Then
            Me.CancelButton = Button8
            Me.AcceptButton = Button9
            TextBox2.Focus()
        End If
        If TabControl1.SelectedIndex = 2 Then
            Me.CancelButton = Button5
            Me.AcceptButton = Button6
            TextBox4.Focus()
        End If
    End Sub

    Private Sub SeitenbreiteBegrenzenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeitenbreiteBegrenzenToolStripMenuItem.Click
        On Error Resume Next
        ViewMenu.Visible = False
        ' Because the default is 1, the first click on a machine with no stored value switches the
        ' limit off. The stored string is compared with the number 1 by implicit conversion.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 0)
            SeitenbreiteBegrenzenToolStripMenuItem.Checked = False
        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Seitenbreite_begrenzen", 1)
            SeitenbreiteBegrenzenToolStripMenuItem.Checked = True
        End If
        ' Resizing is called after either branch, so the layout is recomputed with the new
        ' setting.
        Resizing()
    End Sub


    ''' <summary>
    ''' Closes the search panel and shows the bottom spacer again. Esc goes back to Button3, Enter
    ''' gets no default button, and focus returns to the editor after the layout has been updated.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        On Error Resume Next
        Me.CancelButton = Button3
        Me.AcceptButton = Nothing
        Panel2.Visible = False
        Abstand_unten.Visible = True

        Resizing()
        RichTextBox1.Focus()
    End Sub

    Private Sub SyntaxHervorhebungToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SyntaxHervorhebungToolStripButton.Click
        On Error Resume Next
        ' Documents marked as rich text are never recoloured, so this toggle has no effect for
        ' them, not even on the saved setting.
        If isRichtext = 1 Then Exit Sub
        ViewMenu.Visible = False
        ' The default is 0 here, so on a machine with no stored value the first click switches
        ' highlighting on and runs it at once.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 0)
            SyntaxHervorhebungToolStripButton.Checked = False

            ' Replacing the RTF moves the caret and may mark the text as edited. The caret, the
            ' selection and the changed flag are therefore saved first and put back after the
            ' plain black text has been loaded.
            Dim tempChanged As Object = changed
            Dim curPos As Integer = RichTextBox1.SelectionStart
            Dim curLength As Integer = RichTextBox1.SelectionLength

            ' Colouring every character black on the Form3 copy, then moving its RTF over in one
            ' assignment, removes all highlight colours from the visible text in one step.
            Form3.editField.Text = RichTextBox1.Text
            Form3.editField.SelectAll()
            Form3.editField.SelectionColor = Color.Black
            RichTextBox1.Rtf = Form3.editField.Rtf
            cutRtfEnd()

            RichTextBox1.SelectionStart = curPos
            RichTextBox1.SelectionLength = curLength
            changed = tempChanged

        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Syntaxhervorhebung", 1)
            SyntaxHervorhebungToolStripButton.Checked = True
            Call syntaxHervorhebung()
        End If
    End Sub

    ''' <summary>
    ''' Colours the editor text in four passes over a copy in Form3.editField: angle-bracket spans
    ''' green, double-quoted spans blue, and parenthesised and square-bracketed spans Peru. The
    ''' result is moved back in one RTF assignment. Later passes overwrite earlier ones, so a quoted
    ''' string inside angle brackets ends up blue.
    ''' </summary>
    Sub syntaxHervorhebung()
        On Error Resume Next
        If isRichtext = 1 Then Exit Sub

        ' Save the caret, the selection and the changed flag, so that recolouring neither moves
        ' the cursor nor counts as an edit.
        Dim tempChanged As Object = changed
        Dim curPos As Integer = RichTextBox1.SelectionStart
        Dim curLength As Integer = RichTextBox1.SelectionLength

        ' The plain text is copied, which drops any earlier colours. Every character then starts
        ' at 32, 32, 32 before the passes add colour.
        Form3.editField.Text = RichTextBox1.Text
        Form3.editField.SelectAll()
        Form3.editField.SelectionColor = Color.FromArgb(32, 32, 32)

        Dim tempPos As Object
        ' tempPos0 is the 1-based position where the next InStr search starts. Each pass resets it
        ' to 1.
        Dim tempPos0 As Integer = 1

10:
        ' Each loop step finds the next "<" from tempPos0 and the first ">" at or after it. The
        ' pass ends when either one is missing.
        tempPos = 0
        tempPos = InStr(tempPos0, Form3.editField.Text, "<", CompareMethod.Text)
        If tempPos > 0 Then
            Dim tempPos1 As Integer = 0
            tempPos1 = InStr(tempPos, Form3.editField.Text, ">", CompareMethod.Text)
            If tempPos1 > 0 Then
                ' InStr counts from 1 but SelectionStart counts from 0, hence the -1, and the +1
                ' makes the span include both delimiters. In x<ab>y, "<" is at 2 and ">" is at 5,
                ' so the selection is start 1, length 4, covering <ab>.
                Form3.editField.SelectionStart = tempPos - 1
                Form3.editField.SelectionLength = tempPos1 - tempPos + 1
                Form3.editField.SelectionColor = Color.Green
                ' The next search starts at the closing ">". It cannot match "<", so the scan
                ' moves forward past the coloured span.
                tempPos0 = tempPos1
                GoTo 10
            End If
        End If

        tempPos0 = 1
20:
        tempPos = 0
        ' Chr(34) is the double quote. Its opening and closing delimiters are the same character,
        ' so this pass has to skip past each match explicitly.
        tempPos = InStr(tempPos0, Form3.editField.Text, Chr(34), CompareMethod.Text)
        If tempPos > 0 Then
            Dim tempPos1 As Integer = 0
            ' The search for the closing quote starts one position after the opening quote;
            ' otherwise it would find the opening quote itself.
            tempPos1 = InStr(tempPos + 1, Form3.editField.Text, Chr(34), CompareMethod.Text)
            If tempPos1 > 0 Then
                Form3.editField.SelectionStart = tempPos - 1
                Form3.editField.SelectionLength = tempPos1 - tempPos + 1
                Form3.editField.SelectionColor = Color.Blue
                ' The next search resumes after the closing quote, so that quote is not taken as a
                ' new opening one. In a "b" c, the quotes are at 3 and 5, the span is start 2,
                ' length 3, and the search goes on from 6.
                tempPos0 = tempPos1 + 1
                GoTo 20
            End If
        End If

        tempPos0 = 1
30:
        tempPos = 0
        ' A span runs from each "(" to the first ")" after it, regardless of nesting. In f(a(b)c),
        ' only (a(b) is coloured.
        tempPos = InStr(tempPos0, Form3.editField.Text, "(", CompareMethod.Text)
        If tempPos > 0 Then
            Dim tempPos1 As Integer = 0
            tempPos1 = InStr(tempPos, Form3.editField.Text, ")", CompareMethod.Text)
            If tempPos1 > 0 Then
                Form3.editField.SelectionStart = tempPos - 1
                Form3.editField.SelectionLength = tempPos1 - tempPos + 1
                Form3.editField.SelectionColor = Color.Peru
                tempPos0 = tempPos1
                GoTo 30
            End If
        End If

        tempPos0 = 1
40:
        tempPos = 0
        ' The square-bracket pass follows the same rules as the parenthesis pass, using the same
        ' Peru colour.
        tempPos = InStr(tempPos0, Form3.editField.Text, "[", CompareMethod.Text)
        If tempPos > 0 Then
            Dim tempPos1 As Integer = 0
            tempPos1 = InStr(tempPos, Form3.editField.Text, "]", CompareMethod.Text)
            If tempPos1 > 0 Then
                Form3.editField.SelectionStart = tempPos - 1
                Form3.editField.SelectionLength = tempPos1 - tempPos + 1
                Form3.editField.SelectionColor = Color.Peru
                tempPos0 = tempPos1
                GoTo 40
            End If
        End If


        ' The finished RTF is moved into the visible box in one assignment. The saved caret,
        ' selection and changed flag are then put back.
        RichTextBox1.Rtf = Form3.editField.Rtf
        cutRtfEnd()
        RichTextBox1.SelectionStart = curPos
        RichTextBox1.SelectionLength = curLength
        changed = tempChanged
    End Sub

    ''' <summary>
    ''' The timer disables itself before doing its work, so it acts as a one-shot trigger. Each time
    ''' it is enabled, the text is recoloured once.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        On Error Resume Next
        Timer2.Enabled = False
        syntaxHervorhebung()
    End Sub

    ''' <summary>
    ''' Another one-shot timer, used to move focus to the editor after a delay.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        RichTextBox1.Focus()
    End Sub

    Private Sub StatusanzeigeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusanzeigeToolStripButton.Click
        On Error Resume Next
        ViewMenu.Visible = False
        ' The status display defaults to on. Turning it off clears the label at once, and turning
        ' it on fills the label straight away through updateStatus.
        If GetSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 1) = 1 Then
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 0)
            StatusanzeigeToolStripButton.Checked = False
            ToolStripLabel1.Text = ""

        Else
            SaveSetting("Operation Center x64 Platform", "Settings", "Editor_Statusanzeige", 1)
            StatusanzeigeToolStripButton.Checked = True
            updateStatus()
        End If
        Resizing()
    End Sub

    ''' <summary>
    ''' The toolbar buttons call the same routines as the matching menu items, so each action is
    ''' implemented in a single place.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        On Error Resume Next
        Kopieren()
    End Sub

    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        On Error Resume Next
        Einfügen()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        On Error Resume Next
        Löschen()
    End Sub


    ''' <summary>
    ''' Opens the search panel on its first tab and hides the bottom spacer, which Button8 shows
    ''' again when the panel closes.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        On Error Resume Next
        Panel2.Visible = True
        Abstand_unten.Visible = False
        TabControl1.SelectedTab = TabControl1.TabPages.Item(0)
        TextBox1.Focus()
        ' Setting Enabled to False and then True restarts Timer1's interval from zero, even if the
        ' timer was already running.
        Timer1.Enabled = False
        Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Selecting all text on focus lets a new search term replace the old one. Enter is sent to
    ''' Button1 while this box has focus.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        On Error Resume Next
        TextBox1.SelectAll()
        Me.AcceptButton = Button1
    End Sub

    ''' <summary>
    ''' Clearing AcceptButton stops Enter in other controls from triggering the search button.
    ''' </summary>
    Private Sub TextBox1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.LostFocus
        On Error Resume Next
        Me.AcceptButton = Nothing
    End Sub

    ''' <summary>
    ''' TextBox2 and TextBox3 sit on the same tab and share Button9 as their Enter action.
    ''' </summary>
    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        On Error Resume Next
        TextBox2.SelectAll()
        Me.AcceptButton = Button9
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        On Error Resume Next
        TextBox3.SelectAll()
        Me.AcceptButton = Button9
    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus
        On Error Resume Next
        TextBox4.SelectAll()
        Me.AcceptButton = Button6
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk

    End Sub

    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk

    End Sub

    ''' <summary>
    ''' The current cell's value is handed to Form10, which is prepared with initForm and then shown
    ''' modally, so the grid waits until that dialog closes.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        On Error Resume Next
        Form10.TextBox1.Text = DataGridView1.CurrentCell.Value
        Form10.initForm()
        Form10.ShowDialog()
    End Sub

    ''' <summary>
    ''' Marks the document as modified and no longer fresh, then refreshes the status text.
    ''' </summary>
    Sub afterFieldEdit()
        On Error Resume Next
        changed = 1
        freshWindow = 0
        updateStatus()
    End Sub

    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        updateStatus()
    End Sub

    ''' <summary>
    ''' While the menu strip is visible, keys are left to it. Otherwise the key is passed to
    ''' Button3_Click and to the window's own KeyDown handler, so the grid gets the same shortcuts
    ''' as the editor, and Alt (Keys.Menu) shows the menu strip.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        On Error Resume Next
        If MenuStrip1.Visible = True Then Exit Sub
        Call Button3_Click(Me, e)
        Call Form2_KeyDown(Me, e)
        If e.KeyCode = Keys.Menu Then
            MenuStrip1.Visible = True
        End If
    End Sub

    Private Sub DataGridView1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        hideMenus()
    End Sub

    ''' <summary>
    ''' Once the text has been centred, the document is flagged as changed and as rich text, and
    ''' from then on syntax highlighting skips it.
    ''' </summary>
    Private Sub ZentriertToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZentriertToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        hideMenus()
        RichTextBox1.SelectionAlignment = HorizontalAlignment.Center
        changed = 1
        isRichtext = 1
        updateStatus()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub NeuToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NeuToolStripMenuItem1.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        hideMenus()
        ' The path is wrapped in quotes so that an install folder with spaces still starts
        ' correctly. A new editor process is started rather than a new window inside this one.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCEdit.exe""", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub ÖffnenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ÖffnenToolStripMenuItem1.Click
        On Error Resume Next
        Öffnen()
    End Sub

    Private Sub SpeichernToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernToolStripMenuItem1.Click
        On Error Resume Next
        ' CSV documents beep and are written through saveCSV under their current file name. The
        ' return skips the normal save routine.
        If isCSV = 1 Then
            Beep()
            saveCSV(dateiName)
            Exit Sub
        End If

        Speichern()
    End Sub

    Private Sub SpeichernunterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpeichernunterToolStripMenuItem.Click
        On Error Resume Next
        speichernUnter()
    End Sub

    Private Sub RückgängigToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RückgängigToolStripMenuItem1.Click
        On Error Resume Next
        Rückgängig()
    End Sub

    Private Sub AusschneidenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AusschneidenToolStripMenuItem1.Click
        On Error Resume Next
        Ausschneiden()
    End Sub

    Private Sub KopierenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem1.Click
        On Error Resume Next
        Kopieren()
    End Sub

    Private Sub EinfügenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EinfügenToolStripMenuItem2.Click
        On Error Resume Next
        Einfügen()
    End Sub

    Private Sub LöschenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LöschenToolStripMenuItem1.Click
        On Error Resume Next
        Löschen()
    End Sub

    Private Sub SuchenToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SuchenToolStripMenuItem2.Click
        On Error Resume Next
        Suchen()
    End Sub

    Private Sub ErsetzenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ErsetzenToolStripMenuItem1.Click
        On Error Resume Next
        Ersetzen()
    End Sub

    Private Sub GeheZuToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GeheZuToolStripMenuItem1.Click
        On Error Resume Next
        GeheZu()
    End Sub
    Private Sub MainMenu_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Form1 is reset with initForm before it is shown modally.
    ''' </summary>
    Private Sub AnomalienKorrigierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AnomalienKorrigierenToolStripMenuItem.Click
        On Error Resume Next
        hideMenus()
        Form1.initForm()
        Form1.ShowDialog()
    End Sub

    Private Sub ASCIICodeTabelleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ASCIICodeTabelleToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        hideMenus()
        ' Starts OCx64Ext.exe from the application folder with the /ascii argument. The quoted
        ' path allows for spaces.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /ascii", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow


        On Error Resume Next
    End Sub

    Private Sub TextbausteineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextbausteineToolStripMenuItem.Click
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        hideMenus()
        ' Starts the same helper program with the /textbausteine argument instead.
        Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /textbausteine", AppWinStyle.NormalFocus)
        Cursor = Cursors.Arrow
    End Sub

    Private Sub DatumUhrzeitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatumUhrzeitToolStripMenuItem.Click
        On Error Resume Next
        hideMenus()
        ' Form5 is reset with initForm and then shown modally over the editor.
        Form5.initForm()
        Form5.ShowDialog()
    End Sub

End Class
