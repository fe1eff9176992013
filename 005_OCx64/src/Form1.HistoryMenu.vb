' Manages the folder history menu, a preset layout switch, keeping a maximized window fitted to
' the screen, and the focus handling around the menus. Form2.verlaufsListe holds the history with
' the newest entry last, and Form2.Fenster.Text marks the active file pane, where "2" means the
' second pane and anything else means the first. showVerlaufMenu fills up to 20 fixed Verlauf
' items from that list, newest first, and places the menu under ToolStripButton38. Clicking an
' item calls openVerlauf, which writes the path into the active pane's location box and calls
' EinlesenLokal. The handlers save Fenster.Text before calling hideMenus and write it back
' afterwards, so the active pane after the call is the same as before.
Imports System.Collections.Generic
Imports System.Web
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO
Imports System.Net.Mail
Imports System.Drawing.Imaging
Imports System.Drawing
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    'Classes
    Public Class ListViewItemComparer
        Implements IComparer
        ''' <summary>
        ''' Index of the ListViewItem subitem that Compare reads; the parameterless constructor
        ''' leaves it at 0, the item's own text column.
        ''' </summary>
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub
        ''' <summary>
        ''' Sorts two ListViewItems by the text of subitem col, using String.Compare's
        ''' culture-sensitive, case-sensitive comparison. It returns a negative number, zero or a
        ''' positive number. For example, "Alpha" against "beta" gives a negative result, so Alpha
        ''' sorts first. If either item has no subitem at index col, the indexer throws.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Return [String].Compare(DirectCast(x, ListViewItem).SubItems(col).Text, DirectCast(y, ListViewItem).SubItems(col).Text)
        End Function
    End Class 'ListViewItemComparer


    ''' <summary>
    ''' Switches to layout 2. A stored layout of 1 counts as a real change and restarts the app so
    ''' the change applies from startup. Any other stored value applies the layout in place: it sets
    ''' up the second screen, gives the right container 33 percent of the screen, checks the
    ''' matching menu items and redoes the z-order and sizing.
    ''' </summary>
    Sub Layout5ToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Layout5ToolStripButton.Click
        ' On Error Resume Next
        Dim isDifferent As Integer = 0
        ' GetSetting returns a string, and VB converts it for the numeric comparison. Only the
        ' value 1 marks the switch as a restart case.
        If GetSetting("Operation Center x64 Platform", "Settings", "Layout", 2) = 1 Then
            isDifferent = 1
        End If
        SaveSetting("Operation Center x64 Platform", "Settings", "Layout", 2)
        SaveSetting("Operation Center x64 Platform", "Settings", "Preview_Width", 0.33)
        SaveSetting("Operation Center x64 Platform", "Settings", "2nd", 1)
        ' The stacked-pane handler runs only when the stored flag is still 0. It is not called
        ' when the panes are already stacked.
        If GetSetting("Operation Center x64 Platform", "Settings", "Dateifenster_übereinander", 0) = 0 Then
            DateifensterÜbereinanderToolStripMenuItem_Click(Me, e)
        End If
        If isDifferent = 1 Then
            restartApp()
        Else
            ' Moves the quick view to the second screen only when that option is on. The layout
            ' change itself does not depend on it.
            If quickviewOn2ndScreen = 1 Then
                Activate2ndScreen()
            End If
            ' This width matches the Preview_Width of 0.33 saved above. Fix truncates the result:
            ' a 1920-pixel screen gives 633.6, which becomes 633.
            rightContainer.Width = Fix(My.Computer.Screen.Bounds.Width * 0.33)
            Line2.Visible = True
            ZweitesDateifensterToolStripMenuItem1.Checked = True
            AufgabenVorschauToolStripMenuItem.Checked = True
            SaveSetting("Operation Center x64 Platform", "Settings", "Dateifenster_Breite", 0.5)

            ' Each BringToFront puts its control on top, so the order of these calls matters. The
            ' last call wins, so FavMenu ends topmost, then ViewMenu, NavContainer, SearchMenu,
            ' DragDropMenu and MainMenu, with Panel3 lowest of these.
            Panel3.BringToFront()
            MainMenu.BringToFront()
            DragDropMenu.BringToFront()
            SearchMenu.BringToFront()
            NavContainer.BringToFront()
            ViewMenu.BringToFront()
            FavMenu.BringToFront()
            resizing(2)
        End If
    End Sub

    ''' <summary>
    ''' Polls the screen while the form is maximized or full screen and refits the form to the
    ''' working area when the screen or taskbar geometry changes. The geometry key joins the four
    ''' sizes with no separator: bounds 1920x1080 and a working area of 1920x1040 give
    ''' "1920108019201040". On the first tick the key is only recorded, and the equality test then
    ''' exits, so the form is not resized on that tick.
    ''' </summary>
    Private Sub Timer30_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer30.Tick
        ' On Error Resume Next

        If isMaximized = 1 Or GanzerBildschirmToolStripMenuItem.Checked Then
            ' get actual screen bounds
            If oldScreenBounds = "" Then
                oldScreenBounds = My.Computer.Screen.Bounds.Width.ToString + My.Computer.Screen.Bounds.Height.ToString + My.Computer.Screen.WorkingArea.Width.ToString + My.Computer.Screen.WorkingArea.Height.ToString
            End If
            If oldScreenBounds = My.Computer.Screen.Bounds.Width.ToString + My.Computer.Screen.Bounds.Height.ToString + My.Computer.Screen.WorkingArea.Width.ToString + My.Computer.Screen.WorkingArea.Height.ToString Then
                ' unverändert
                Exit Sub
            End If

            ' The form is fitted to the working area, not the full bounds, so it does not cover
            ' the taskbar area.
            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Width = My.Computer.Screen.WorkingArea.Width
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Height = My.Computer.Screen.WorkingArea.Height

            ' snchron halten
            oldScreenBounds = My.Computer.Screen.Bounds.Width.ToString + My.Computer.Screen.Bounds.Height.ToString + My.Computer.Screen.WorkingArea.Width.ToString + My.Computer.Screen.WorkingArea.Height.ToString

        End If

    End Sub

    Private Sub Panel5_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel5.Paint

    End Sub

    ''' <summary>
    ''' A click in the first file pane closes any open menus and gives keyboard focus to its list.
    ''' </summary>
    Private Sub Dateifenster1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster1.MouseDown
        ' On Error Resume Next
        hideMenus()
        ListView1.Focus()
    End Sub
    ''' <summary>
    ''' Moving the mouse over the pane hides the navigation popup, unless it was opened from the
    ''' keyboard. In that case it stays open until closed some other way.
    ''' </summary>
    Private Sub Dateifenster1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster1.MouseMove
        ' On Error Resume Next
        If navOpenedByKey = 1 Then
            Exit Sub
        Else
            NavContainer.Visible = False
        End If
    End Sub
    Private Sub Dateifenster2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster2.MouseDown
        ' On Error Resume Next
        hideMenus()
        ListView2.Focus()
    End Sub
    Private Sub Dateifenster2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster2.MouseMove
        ' On Error Resume Next
        If navOpenedByKey = 1 Then
            Exit Sub
        Else
            NavContainer.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Only the left mouse button opens the history menu. Any other button exits early.
    ''' </summary>
    Private Sub ToolStripButton38_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton38.MouseDown
        ' On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        showVerlaufMenu()
    End Sub
    ''' <summary>
    ''' Toggles the history dropdown. leaveQuickview is 1 while the method works and is reset to 0
    ''' on both the close path and the open path.
    ''' </summary>
    Public Sub showVerlaufMenu()
        ' On Error Resume Next
        leaveQuickview = 1
        ' Closing path: hide the menu and return focus to the list of the pane that was active.
        If VerlaufMenu.Visible = True Then
            ' close
            Dim lastFensterText As String = Form2.Fenster.Text

            VerlaufMenu.Visible = False
            If lastFensterText = "2" Then
                ListView2.Focus()
            Else
                ListView1.Focus()
            End If
            leaveQuickview = 0
            Exit Sub

        End If

        ' Fenster.Text is saved before hideMenus and restored afterwards, so opening the menu
        ' keeps the same active pane.
        Dim lastFensterText2 As String = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = lastFensterText2

        Dim counter As Integer = 0
        Dim itemWidth As Integer
        itemWidth = 0

        ' The menu width is measured with a helper control set to the same font as the clear
        ' button. Each text is put into it in turn and its Width is read. At most the 20 newest
        ' entries are measured, the same ones that get shown below.
        Form2.verlaufWidthMeasure.Font = ToolStripButton39.Font

        For qs = Form2.verlaufsListe.Items.Count - 1 To 0 Step -1
            Form2.verlaufWidthMeasure.Text = Form2.verlaufsListe.Items(qs).ToString
            If Form2.verlaufWidthMeasure.Width > itemWidth Then itemWidth = Form2.verlaufWidthMeasure.Width

            counter = counter + 1
            If counter >= 20 Then Exit For
        Next qs
        ' The clear button's own text is measured too, so the menu is never narrower than that
        ' button. The final width is the widest text plus 10; for example, a widest text of 240
        ' pixels gives 250.
        Form2.verlaufWidthMeasure.Text = ToolStripButton39.Text
        If Form2.verlaufWidthMeasure.Width > itemWidth Then itemWidth = Form2.verlaufWidthMeasure.Width

        VerlaufMenu.Width = itemWidth + 10

        If GanzerBildschirmToolStripMenuItem.Checked Then
            ' Sums posOrg.Left and the widths and margins of the toolbar items up to and including
            ' ToolStripButton38, then subtracts the menu width. This right-aligns the menu with
            ' the right edge of that button. The windowed branch also adds Mover_L.Width.
            VerlaufMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right - VerlaufMenu.Width
        Else
            VerlaufMenu.Left = posOrg.Left + ToolStripButton14.Width + ToolStripButton2.Width + ToolStripButton15.Width + ToolStripButton1.Margin.Left + ToolStripButton1.Width + ToolStripButton20.Width + ToolStripButton3.Width + ToolStripButton32.Width + ToolStripButton33.Width + ToolStripLabel1.Width + ToolStripTextBox1.Margin.Left + ToolStripTextBox1.Width + ToolStripTextBox1.Margin.Right + ToolStripButton38.Margin.Left + ToolStripButton38.Width + ToolStripButton38.Margin.Right + Mover_L.Width - VerlaufMenu.Width
        End If

        ' The menu sits below the header and the nav bar, plus MenuStrip1 when the menu bar is
        ' always shown. It is raised by half the gap between the nav bar and button heights: a
        ' 40-pixel nav bar with 30-pixel buttons gives Fix(5), so Top is Header.Height plus 35.
        If GetSetting("Operation Center x64 Platform", "Settings", "Show_Menu_always", 0) = 1 And GanzerBildschirmToolStripMenuItem.Checked = False Then
            VerlaufMenu.Top = Header.Height + MenuStrip1.Height + Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        Else
            VerlaufMenu.Top = Header.Height + Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        End If
        ' In full screen the header is not counted, so this replaces the Top set just above.
        If GanzerBildschirmToolStripMenuItem.Checked Then
            VerlaufMenu.Top = Nav.Height - Fix((Nav.Height - ToolStripButton14.Height) / 2)
        End If


        ' All 20 slots are hidden first. Slots beyond the current number of entries then stay
        ' hidden instead of showing old text.
        Verlauf0.Visible = False
        Verlauf1.Visible = False
        Verlauf2.Visible = False
        Verlauf3.Visible = False
        Verlauf4.Visible = False
        Verlauf5.Visible = False
        Verlauf6.Visible = False
        Verlauf7.Visible = False
        Verlauf8.Visible = False
        Verlauf9.Visible = False
        Verlauf10.Visible = False
        Verlauf11.Visible = False
        Verlauf12.Visible = False
        Verlauf13.Visible = False
        Verlauf14.Visible = False
        Verlauf15.Visible = False
        Verlauf16.Visible = False
        Verlauf17.Visible = False
        Verlauf18.Visible = False
        Verlauf19.Visible = False

        ' The second pass walks the list from its end, so Verlauf0 gets the newest entry. With the
        ' list [A, B, C], Verlauf0 shows C, Verlauf1 shows B and Verlauf2 shows A. Entries older
        ' than the 20 newest are not shown.
        counter = 0
        For qs = Form2.verlaufsListe.Items.Count - 1 To 0 Step -1

            If counter = 0 Then
                Verlauf0.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf0.Visible = True
            End If
            If counter = 1 Then
                Verlauf1.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf1.Visible = True
            End If
            If counter = 2 Then
                Verlauf2.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf2.Visible = True
            End If
            If counter = 3 Then
                Verlauf3.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf3.Visible = True
            End If
            If counter = 4 Then
                Verlauf4.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf4.Visible = True
            End If
            If counter = 5 Then
                Verlauf5.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf5.Visible = True
            End If
            If counter = 6 Then
                Verlauf6.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf6.Visible = True
            End If
            If counter = 7 Then
                Verlauf7.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf7.Visible = True
            End If
            If counter = 8 Then
                Verlauf8.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf8.Visible = True
            End If
            If counter = 9 Then
                Verlauf9.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf9.Visible = True
            End If
            If counter = 10 Then
                Verlauf10.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf10.Visible = True
            End If
            If counter = 11 Then
                Verlauf11.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf11.Visible = True
            End If
            If counter = 12 Then
                Verlauf12.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf12.Visible = True
            End If
            If counter = 13 Then
                Verlauf13.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf13.Visible = True
            End If
            If counter = 14 Then
                Verlauf14.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf14.Visible = True
            End If
            If counter = 15 Then
                Verlauf15.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf15.Visible = True
            End If
            If counter = 16 Then
                Verlauf16.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf16.Visible = True
            End If
            If counter = 17 Then
                Verlauf17.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf17.Visible = True
            End If
            If counter = 18 Then
                Verlauf18.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf18.Visible = True
            End If
            If counter = 19 Then
                Verlauf19.Text = Form2.verlaufsListe.Items(qs).ToString
                Verlauf19.Visible = True
            End If

            counter = counter + 1
            If counter >= 20 Then Exit For
        Next qs

        ' counter equals the number of filled slots, so the clear button is enabled only when at
        ' least one history entry exists.
        If counter > 0 Then ToolStripButton39.Enabled = True Else ToolStripButton39.Enabled = False

        ' The menu height follows ToolStrip6's height, which reflects the visible items, minus the
        ' clear button's bottom margin.
        VerlaufMenu.Height = ToolStrip6.Height - ToolStripButton39.Margin.Bottom
        VerlaufMenu.Height = ToolStrip6.Height - ToolStripButton39.Margin.Bottom
        VerlaufMenu.Visible = True
        ' The pane list gets focus first and ToolStrip6 last, so the open menu ends up holding
        ' keyboard focus.
        If lastFensterText2 = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        ToolStrip6.Focus()
        leaveQuickview = 0
    End Sub
    ''' <summary>
    ''' One-shot timer: it disables itself before calling EinlesenLokal, so each enable causes a
    ''' single reload.
    ''' </summary>
    Private Sub Timer31_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer31.Tick
        ' On Error Resume Next
        Timer31.Enabled = False
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Each Verlauf slot handler passes its own displayed text, so the path opened is exactly what
    ''' the slot shows.
    ''' </summary>
    Private Sub Verlauf0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf0.Click
        ' On Error Resume Next
        openVerlauf(Verlauf0.Text)

    End Sub
    ''' <summary>
    ''' Opens a history path in the active pane. The path goes into Location_b when Fenster.Text is
    ''' "2", and into Location otherwise; then EinlesenLokal reloads. Fenster.Text is restored after
    ''' hideMenus so that this choice uses the pane that was active before the menus closed.
    ''' </summary>
    Sub openVerlauf(p As String)
        ' On Error Resume Next
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = aktiveSeite

        If Form2.Fenster.Text = "2" Then
            Form2.Location_b.Text = p
        Else
            Form2.Location.Text = p
        End If

        EinlesenLokal()

    End Sub

    ''' <summary>
    ''' Empties the whole history list, then closes the menus while keeping the active pane marker.
    ''' </summary>
    Private Sub ToolStripButton39_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton39.Click
        ' On Error Resume Next
        Form2.verlaufsListe.Items.Clear()
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        Form2.Fenster.Text = aktiveSeite
    End Sub
    Private Sub Verlauf1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf1.Click
        ' On Error Resume Next
        openVerlauf(Verlauf1.Text)

    End Sub
    Private Sub Verlauf10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf10.Click
        ' On Error Resume Next
        openVerlauf(Verlauf10.Text)
    End Sub
    Private Sub Verlauf11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf11.Click
        ' On Error Resume Next
        openVerlauf(Verlauf11.Text)
    End Sub
    Private Sub Verlauf12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf12.Click
        ' On Error Resume Next
        openVerlauf(Verlauf12.Text)
    End Sub
    Private Sub Verlauf13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf13.Click
        ' On Error Resume Next
        openVerlauf(Verlauf13.Text)
    End Sub
    Private Sub Verlauf14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf14.Click
        ' On Error Resume Next
        openVerlauf(Verlauf14.Text)
    End Sub
    Private Sub Verlauf15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf15.Click
        ' On Error Resume Next
        openVerlauf(Verlauf15.Text)
    End Sub
    Private Sub Verlauf16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf16.Click
        ' On Error Resume Next
        openVerlauf(Verlauf16.Text)
    End Sub
    Private Sub Verlauf17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf17.Click
        ' On Error Resume Next
        openVerlauf(Verlauf17.Text)
    End Sub
    Private Sub Verlauf18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf18.Click
        ' On Error Resume Next
        openVerlauf(Verlauf18.Text)
    End Sub
    Private Sub Verlauf19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf19.Click
        ' On Error Resume Next
        openVerlauf(Verlauf19.Text)
    End Sub
    Private Sub Verlauf2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf2.Click
        ' On Error Resume Next
        openVerlauf(Verlauf2.Text)
    End Sub
    Private Sub Verlauf3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf3.Click
        ' On Error Resume Next
        openVerlauf(Verlauf3.Text)
    End Sub
    Private Sub Verlauf4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf4.Click
        ' On Error Resume Next
        openVerlauf(Verlauf4.Text)
    End Sub
    Private Sub Verlauf5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf5.Click
        ' On Error Resume Next
        openVerlauf(Verlauf5.Text)
    End Sub
    Private Sub Verlauf6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf6.Click
        ' On Error Resume Next
        openVerlauf(Verlauf6.Text)
    End Sub
    Private Sub Verlauf7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf7.Click
        ' On Error Resume Next
        openVerlauf(Verlauf7.Text)
    End Sub
    Private Sub Verlauf8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf8.Click
        ' On Error Resume Next
        openVerlauf(Verlauf8.Text)
    End Sub
    Private Sub Verlauf9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Verlauf9.Click
        ' On Error Resume Next
        openVerlauf(Verlauf9.Text)
    End Sub
    ''' <summary>
    ''' The menu-bar entry shares the toolbar button's toggle logic, so a second use closes the
    ''' dropdown.
    ''' </summary>
    Private Sub VerlaufToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VerlaufToolStripMenuItem.Click
        ' On Error Resume Next
        showVerlaufMenu()
    End Sub
    ''' <summary>
    ''' Opens the bookmarks dropdown through the same path as its toolbar button.
    ''' </summary>
    Private Sub LesezeichenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LesezeichenToolStripMenuItem.Click
        ' On Error Resume Next
        showFavMenu()
    End Sub

    ''' <summary>
    ''' When a top-level menu opens, the custom popups are closed and focus returns to the active
    ''' pane's list. dontHideMainBarNow is set to 1 and is not reset here. The other DropDownOpening
    ''' handlers below follow the same steps.
    ''' </summary>
    Private Sub DateiToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateiToolStripMenuItem.DropDownOpening
        ' On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        If aktiveSeite = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = aktiveSeite
        leaveQuickview = 0
    End Sub
    ''' <summary>
    ''' Same steps as the Datei menu: close the popups, refocus the active pane and keep
    ''' Fenster.Text.
    ''' </summary>
    Private Sub ExtrasToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExtrasToolStripMenuItem.DropDownOpening
        ' On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        If aktiveSeite = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = aktiveSeite
        leaveQuickview = 0
    End Sub
    ''' <summary>
    ''' Same steps as the Datei menu, for the Laufwerk menu.
    ''' </summary>
    Private Sub LaufwerkToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaufwerkToolStripMenuItem.DropDownOpening
        ' On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        If aktiveSeite = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = aktiveSeite
        leaveQuickview = 0
    End Sub
    ''' <summary>
    ''' Same steps as the Datei menu, for the Fotos menu.
    ''' </summary>
    Private Sub FotosToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FotosToolStripMenuItem.DropDownOpening
        ' On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        If aktiveSeite = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = aktiveSeite
        leaveQuickview = 0
    End Sub
    ''' <summary>
    ''' Same steps as the Datei menu, for the Assistenten menu.
    ''' </summary>
    Private Sub AssistentenToolStripMenuItem_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AssistentenToolStripMenuItem.DropDownOpening
        ' On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        If aktiveSeite = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = aktiveSeite
        leaveQuickview = 0
    End Sub
    ''' <summary>
    ''' Same steps as the Datei menu, for ToolStripMenuItem2.
    ''' </summary>
    Private Sub ToolStripMenuItem2_DropDownOpening(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.DropDownOpening
        ' On Error Resume Next
        dontHideMainBarNow = 1
        leaveQuickview = 1
        Dim aktiveSeite As String = Form2.Fenster.Text
        hideMenus()
        If aktiveSeite = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If
        Form2.Fenster.Text = aktiveSeite
        leaveQuickview = 0
    End Sub
    ''' <summary>
    ''' This second menu entry forwards to the first entry's handler, so both run the same ZIP
    ''' packing code.
    ''' </summary>
    Private Sub InZIPArchivPackenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InZIPArchivPackenToolStripMenuItem1.Click
        ' On Error Resume Next
        InZIPArchivPackenToolStripMenuItem_Click(Me, e)
    End Sub

    ''' <summary>
    ''' initForm runs before ShowDialog, so the dialog is prepared before it opens modally.
    ''' </summary>
    Private Sub FreischaltcodeeingebenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FreischaltcodeeingebenToolStripMenuItem.Click
        ' On Error Resume Next
        Form36.initForm()
        Form36.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only a left click acts. With the internal USB option on, which is the default of 1, a
    ''' one-time notice label is shown on the first use and a flag is saved so it does not appear
    ''' again; then the download handler runs. With the option off, Windows Explorer opens on the
    ''' shell folder given by the class identifier.
    ''' </summary>
    Private Sub USBLink_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles USBLink.MouseDown
        ' On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        checkHideMenu()
        If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB", 1) = 1 Then
            If GetSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB_Notice", 0) = 0 Then
                Form32.Label4.Visible = True
                SaveSetting("Operation Center x64 Platform", "Settings", "Use_Internal_USB_Notice", 1)
            End If
            DateienVonUSBGerätHerunterladenToolStripMenuItem_Click(Me, e)
        Else
            Shell("explorer.exe ::{20d04fe0-3aea-1069-a2d8-08002b30309d}", AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click

    End Sub

    Private Sub wavePanel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles wavePanel.Click
    End Sub

    ''' <summary>
    ''' Shows the playback window in the main form's lower-right corner. It is offset by 1.05 times
    ''' its own size: a 300-pixel-wide Form50 gives Fix(315), so Left is Me.Left + Me.Width - 315.
    ''' When lang is "1" the captions are replaced with English text. Timer1 is enabled before Show.
    ''' </summary>
    Private Sub wavePanel_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles wavePanel.MouseDown
        ' On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then Else Exit Sub
        Form50.BackColor = Panel4.BackColor
        Form50.Label1.ForeColor = ToolStripButton14.ForeColor
        Form50.Left = Me.Left + Me.Width - Fix(Form50.Width * 1.05)
        Form50.Top = Me.Top + Me.Height - Fix(Form50.Height * 1.05)
        If Form2.lang.Text = "1" Then
            Form50.Text = "Preview"
            Form50.Label1.Text = "Close this window" + vbNewLine + "to stop playback."
        End If
        Form50.Timer1.Enabled = True
        Form50.Show()
    End Sub

    Private Sub kategRed_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles kategRed.Click
    End Sub

End Class
