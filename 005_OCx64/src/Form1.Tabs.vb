' Gives each of the two file panels an optional second tab. Panel one works on ListView1 and
' Form2.Location, and panel two works on ListView2 and Form2.Location_b. Each panel shows only one
' view at a time, so switching tabs saves the visible folder and selection into the outgoing tab's
' slot (tabNSave) and then restores the other slot (tabNLoad), which re-reads the list through
' EinlesenLokal. tab1_tab and tab2_tab hold 0 for a single tab and 1 or 2 for the active tab.
' tab1_tab2close and tab2_tab2close record which tab button was last pressed, so the close menu
' items know which tab to drop.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Sub tab1click() 'NICHT ENTFERNEN!
        On Error Resume Next
        ' tab1_tab = 1 means the first of two tabs is already shown, so clicking it again changes
        ' nothing.
        If tab1_tab = 1 Then
            Exit Sub
        End If
        ' farbe2 colours the active tab and farbe1 the other one. The Form2 colours are the
        ' defaults, and the Design setting (default "Dunkelgrau") replaces them. For "Weiß" and
        ' "Hellblau" only farbe1 changes, so farbe2 keeps Form2.backCol3.
        Dim farbe1 = Form2.backCol2.BackColor
        Dim farbe2 = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Schwarz" Then
            farbe1 = Color.FromArgb(24, 24, 24)
            farbe2 = Color.FromArgb(36, 36, 36)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Blau" Then
            farbe1 = Color.FromArgb(51, 64, 113)
            farbe2 = Color.FromArgb(57, 72, 125)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Weiß" Then
            farbe1 = Color.FromArgb(244, 244, 244)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Hellblau" Then
            farbe1 = Color.FromArgb(167, 201, 226)
        End If
        ' "Tab +" means panel one has a single tab, so this click opens a second one. The current
        ' view is saved into both slots, so both tabs start on the same folder and selection, and
        ' the new second tab becomes the active one (tab1_tab = 2).
        If Tab1.Text = "Tab +" Then
            tab1Save(0)
            tab1Save(1)
            Tab1b.Top = Tab1.Top
            Tab1b.Visible = True
            Tab1.Text = "Tab 1"
            resizing(2)
            Tab1.BackColor = farbe1
            Tab1b.BackColor = farbe2
            tab1_tab = 2
        Else
            ' The view on screen belongs to the second tab, so it must be stored in slot 1 before
            ' slot 0 is loaded. Loading first would replace the view before it was saved.
            tab1Save(1)
            tab1Load(0)
            Tab1.BackColor = farbe2
            Tab1b.BackColor = farbe1
            tab1_tab = 1
        End If
    End Sub
    Private Sub Tab1b_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tab1b.MouseDown
        On Error Resume Next
        ' This is set before the button test, so a right-click on Tab1b also marks the second tab
        ' as the one the close item acts on.
        tab1_tab2close = 2
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        ' The second tab is already shown, so there is nothing to save or load.
        If tab1_tab = 2 Then
            Exit Sub
        End If
        ' The first tab's view is saved before the second is loaded, because loading replaces
        ' Form2.Location and the list contents.
        tab1Save(0)
        tab1Load(1)
        Dim farbe1 = Form2.backCol2.BackColor
        Dim farbe2 = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Schwarz" Then
            farbe1 = Color.FromArgb(24, 24, 24)
            farbe2 = Color.FromArgb(36, 36, 36)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Blau" Then
            farbe1 = Color.FromArgb(51, 64, 113)
            farbe2 = Color.FromArgb(57, 72, 125)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Weiß" Then
            farbe1 = Color.FromArgb(244, 244, 244)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Hellblau" Then
            farbe1 = Color.FromArgb(167, 201, 226)
        End If
        ' This follows the same scheme as tab1click: farbe2 now highlights the second tab.
        Tab1.BackColor = farbe1
        Tab1b.BackColor = farbe2
        tab1_tab = 2
    End Sub
    Private Sub Tab1b_Click(sender As Object, e As System.EventArgs) Handles Tab1b.Click
        'not delete this empty click sub
    End Sub
    Private Sub TabschließenToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles TabschließenToolStripMenuItem.Click
        On Error Resume Next
        Tab1.Text = "Tab +"
        Tab1b.Visible = False
        ' If the tab being closed is the one on screen, the surviving tab's slot is loaded:
        ' closing tab 2 loads slot 0, and closing tab 1 loads slot 1. Example: tab1_tab = 1 and
        ' the user right-clicks Tab1b, so tab1_tab2close = 2. The values differ, and the jump
        ' skips reloading because the first tab is already shown.
        If tab1_tab = tab1_tab2close Then
        Else
            GoTo 10
        End If
        If tab1_tab2close = 2 Then
            tab1Load(0)
        Else
            tab1Load(1)
        End If
10:
        ' Only farbe1 is needed, since a lone tab takes the non-highlight colour.
        Dim farbe1 = Form2.backCol2.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Schwarz" Then
            farbe1 = Color.FromArgb(24, 24, 24)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Blau" Then
            farbe1 = Color.FromArgb(51, 64, 113)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Weiß" Then
            farbe1 = Color.FromArgb(244, 244, 244)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Hellblau" Then
            farbe1 = Color.FromArgb(167, 201, 226)
        End If
        Tab1.BackColor = farbe1
        ' 0 marks a single tab again. Because Tab1.Text is back to "Tab +", the next Tab1 click
        ' opens a new second tab.
        tab1_tab = 0
        resizing(2)
    End Sub
    ''' <summary>
    ''' Slot 0 keeps the first tab of panel one in tab1_location0/tab1_contents0/tab1_max0, slot 1 the
    ''' second in tab1_location/tab1_contents/tab1_max: the folder and the names selected in it.
    ''' </summary>
    Sub tab1Save(ByVal slot As Integer)
        On Error Resume Next
        Dim i As Integer
        If slot = 0 Then
            tab1_location0 = Form2.Location.Text
            ' The count is stored with the names so tab1Load knows how many contents entries are
            ' valid. Older entries beyond it are left in the array but never read.
            tab1_max0 = ListView1.SelectedItems.Count
            For i = 0 To tab1_max0 - 1
                tab1_contents0(i) = ListView1.SelectedItems(i).Text
            Next
        Else
            tab1_location = Form2.Location.Text
            tab1_max = ListView1.SelectedItems.Count
            For i = 0 To tab1_max - 1
                tab1_contents(i) = ListView1.SelectedItems(i).Text
            Next
        End If
    End Sub
    Sub tab1Load(ByVal slot As Integer)
        On Error Resume Next
        Dim i As Integer
        ' Fenster is set to "1" here and to "2" in tab2Load before the shared EinlesenLokal call,
        ' marking which panel is being reloaded.
        Form2.Fenster.Text = "1"
        If slot = 0 Then Form2.Location.Text = tab1_location0 Else Form2.Location.Text = tab1_location
        EinlesenLokal()
        ' Selection is restored by name. Every item whose text equals a saved name is selected, so
        ' with saved names "a.txt" and "b.txt" both items come back selected. A saved name that is
        ' no longer in the folder is simply skipped.
        For Each item As ListViewItem In ListView1.Items
            If slot = 0 Then
                For i = 0 To tab1_max0 - 1
                    If item.Text = tab1_contents0(i) Then item.Selected = True
                Next
            Else
                For i = 0 To tab1_max - 1
                    If item.Text = tab1_contents(i) Then item.Selected = True
                Next
            End If
        Next
        ' Focus moves to the list so keyboard input acts on the restored selection.
        ListView1.Focus()
    End Sub
    Private Sub Tab1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tab1.MouseDown
        On Error Resume Next
        ' This is recorded for any mouse button, so a right-click on Tab1 marks the first tab for
        ' closing.
        tab1_tab2close = 1
        If e.Button = Windows.Forms.MouseButtons.Left Then
            tab1click()
        Else
            Exit Sub
        End If
    End Sub
    Private Sub Tab2_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tab2.MouseDown
        On Error Resume Next
        ' This is recorded for any mouse button, so a right-click on Tab2 marks panel two's first
        ' tab for closing.
        tab2_tab2close = 1
        If e.Button = Windows.Forms.MouseButtons.Left Then
            tab2click()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Works like tab1click for panel two, using Tab2, Tab2b, tab2_tab and the tab2 slots, with the
    ''' same colour rules.
    ''' </summary>
    Sub tab2click() 'NICHT ENTFERNEN!
        On Error Resume Next
        If tab2_tab = 1 Then
            Exit Sub
        End If
        Dim farbe1 = Form2.backCol2.BackColor
        Dim farbe2 = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Schwarz" Then
            farbe1 = Color.FromArgb(24, 24, 24)
            farbe2 = Color.FromArgb(36, 36, 36)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Blau" Then
            farbe1 = Color.FromArgb(51, 64, 113)
            farbe2 = Color.FromArgb(57, 72, 125)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Weiß" Then
            farbe1 = Color.FromArgb(244, 244, 244)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Hellblau" Then
            farbe1 = Color.FromArgb(167, 201, 226)
        End If
        ' Opening panel two's second tab copies the current view into both slots and makes the new
        ' tab active.
        If Tab2.Text = "Tab +" Then
            tab2Save(0)
            tab2Save(1)
            Tab2b.Top = Tab2.Top
            Tab2b.Visible = True
            Tab2.Text = "Tab 1"
            resizing(2)
            Tab2.BackColor = farbe1
            Tab2b.BackColor = farbe2
            tab2_tab = 2
        Else
            ' Slot 1 is saved before slot 0 is loaded, for the same reason as in tab1click.
            tab2Save(1)
            tab2Load(0)
            Tab2.BackColor = farbe2
            Tab2b.BackColor = farbe1
            tab2_tab = 1
        End If
    End Sub
    Private Sub Tab2b_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Tab2b.MouseDown
        On Error Resume Next
        ' This is set before the button check, so a right-click targets panel two's second tab for
        ' closing.
        tab2_tab2close = 2
        If e.Button = Windows.Forms.MouseButtons.Left Then
        Else
            Exit Sub
        End If
        If tab2_tab = 2 Then
            Exit Sub
        End If
        ' The first tab's state is saved before the second is loaded, because the load replaces
        ' Form2.Location_b and ListView2.
        tab2Save(0)
        tab2Load(1)
        Dim farbe1 = Form2.backCol2.BackColor
        Dim farbe2 = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Schwarz" Then
            farbe1 = Color.FromArgb(24, 24, 24)
            farbe2 = Color.FromArgb(36, 36, 36)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Blau" Then
            farbe1 = Color.FromArgb(51, 64, 113)
            farbe2 = Color.FromArgb(57, 72, 125)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Weiß" Then
            farbe1 = Color.FromArgb(244, 244, 244)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Hellblau" Then
            farbe1 = Color.FromArgb(167, 201, 226)
        End If
        Tab2.BackColor = farbe1
        Tab2b.BackColor = farbe2
        tab2_tab = 2
    End Sub
    Private Sub ToolStripMenuItem1_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem1.Click
        On Error Resume Next
        Tab2.Text = "Tab +"
        Tab2b.Visible = False
        ' This closes a tab of panel two. It reloads the surviving slot only when the closed tab
        ' is the one on screen (tab2_tab equals tab2_tab2close), and otherwise jumps straight to
        ' recolouring.
        If tab2_tab = tab2_tab2close Then
        Else
            GoTo 10
        End If
        If tab2_tab2close = 2 Then
            tab2Load(0)
        Else
            tab2Load(1)
        End If
10:
        Dim farbe1 = Form2.backCol2.BackColor
        Dim farbe2 = Form2.backCol3.BackColor
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Schwarz" Then
            farbe1 = Color.FromArgb(24, 24, 24)
            farbe2 = Color.FromArgb(36, 36, 36)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Blau" Then
            farbe1 = Color.FromArgb(51, 64, 113)
            farbe2 = Color.FromArgb(57, 72, 125)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Weiß" Then
            farbe1 = Color.FromArgb(244, 244, 244)
        End If
        If GetSetting("Operation Center x64 Platform", "Settings", "Design", ("Dunkelgrau")) = "Hellblau" Then
            farbe1 = Color.FromArgb(167, 201, 226)
        End If
        Tab2.BackColor = farbe1
        ' tab2_tab = 0 together with "Tab +" returns panel two to a single tab.
        tab2_tab = 0
        resizing(2)
    End Sub
    ''' <summary>
    ''' Slot 0 keeps the first tab of panel two in tab2_location0/tab2_contents0/tab2_max0, slot 1 the
    ''' second in tab2_location/tab2_contents/tab2_max: the folder and the names selected in it.
    ''' </summary>
    Sub tab2Save(ByVal slot As Integer)
        On Error Resume Next
        Dim i As Integer
        If slot = 0 Then
            ' Panel two's folder is read from Form2.Location_b rather than Form2.Location.
            ' Otherwise this matches tab1Save.
            tab2_location0 = Form2.Location_b.Text
            tab2_max0 = ListView2.SelectedItems.Count
            For i = 0 To tab2_max0 - 1
                tab2_contents0(i) = ListView2.SelectedItems(i).Text
            Next
        Else
            tab2_location = Form2.Location_b.Text
            tab2_max = ListView2.SelectedItems.Count
            For i = 0 To tab2_max - 1
                tab2_contents(i) = ListView2.SelectedItems(i).Text
            Next
        End If
    End Sub
    Sub tab2Load(ByVal slot As Integer)
        On Error Resume Next
        Dim i As Integer
        ' "2" marks panel two for the shared EinlesenLokal call before ListView2 is searched.
        Form2.Fenster.Text = "2"
        If slot = 0 Then Form2.Location_b.Text = tab2_location0 Else Form2.Location_b.Text = tab2_location
        EinlesenLokal()
        ' Selection is restored by matching item text against the saved names of the chosen slot.
        For Each item As ListViewItem In ListView2.Items
            If slot = 0 Then
                For i = 0 To tab2_max0 - 1
                    If item.Text = tab2_contents0(i) Then item.Selected = True
                Next
            Else
                For i = 0 To tab2_max - 1
                    If item.Text = tab2_contents(i) Then item.Selected = True
                Next
            End If
        Next
        ListView2.Focus()
    End Sub
    Private Sub ContextMenuStrip4_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip4.Opening
        On Error Resume Next
        ' While Tab1 still reads "Tab +", panel one has only one tab. Cancelling the opening keeps
        ' this menu hidden, so its items act only when two tabs exist.
        If Tab1.Text = "Tab +" Then
            e.Cancel = True 'do not remove
            Exit Sub
        End If
    End Sub
    Private Sub ContextMenuStrip5_Opening(sender As System.Object, e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip5.Opening
        On Error Resume Next
        ' The same guard applies to panel two: the menu opens only once Tab2 has a second tab.
        If Tab2.Text = "Tab +" Then
            e.Cancel = True 'do not remove
            Exit Sub
        End If
    End Sub
End Class
