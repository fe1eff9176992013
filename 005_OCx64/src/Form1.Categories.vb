' Keeps per-folder colour categories in a hidden Categorization.oc file inside the folder shown in
' the active pane, and lets the form be resized by dragging its top-edge grips. Form2.Fenster.Text
' picks the pane: "2" means the second pane and Location_b, anything else means Location. Clearing
' and setting a category follow the same cycle. The file is loaded into Form2.Temp_List, entries
' whose target no longer exists are dropped, and entries for the items prepareFileOPs placed in
' Form2.DateiOps are removed. For setting, new entries are then appended. The list is written to a
' temp file in WorkDir, copied over the folder's file, and EinlesenLokal is called. Each line
' holds an item name followed by one letter: r, y, g or c.
Imports System.IO
Imports System.Security.AccessControl
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports System.ComponentModel
Imports System.Net.WebClient
Imports System.Net.WebRequest

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears every category letter from the items prepareFileOPs lists for the active pane. It
    ''' refuses on drives that checkIfOptical flags. Otherwise it runs the same load, prune and
    ''' rewrite cycle as setKateg but adds no new entries.
    ''' </summary>
    Private Sub ToolStripButton31_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton31.Click
        ' Any failing statement is skipped instead of ending the handler, so the handler keeps
        ' going after an error such as a missing Categorization.oc.
        On Error Resume Next
        Dim last As String
        ' The active-pane marker is saved and written back after MainMenu is hidden, with
        ' leaveQuickview set to 1 only during the hide, so nothing run by hiding the menu can
        ' leave the marker changed.
        last = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = last

        If last = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        prepareFileOPs()
        ' With nothing collected in DateiOps there is nothing to uncategorise, so the file is left
        ' untouched.
        If Form2.DateiOps.Items.Count = 0 Then Exit Sub

        Dim d As String


        Dim i, l As Integer

        If Form2.Fenster.Text = "2" Then
            d = Form2.Location_b.Text
        Else
            d = Form2.Location.Text
        End If

        ' Only the drive part of the folder is passed, for example "D:" from "D:\Music\";
        ' checkIfOptical reports its answer through Form2.isOptical.
        Call checkIfOptical(Strings.Left(d, 2))
        If Form2.isOptical.Text = "1" Then

            ' lang "1" selects the English message; any other value gives the German one.
            If Form2.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Categorise")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kategorisieren")
            End If

            Exit Sub
        End If

        Dim activateKategorization As Integer = 0
        If Form2.Fenster.Text = "2" Then
            ' The file name is appended straight to the location text, so Location and Location_b
            ' are expected to end with a backslash.
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then
                activateKategorization = 1
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then
                activateKategorization = 1
            End If
        End If

        Form2.Temp_List.Items.Clear()

        Dim lese As String

        If activateKategorization = 1 Then
            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If

            ' Each line is a name plus one category letter, and the loop keeps a line only if that
            ' name still exists in the folder, so stale entries for deleted or renamed items
            ' disappear on every rewrite.
            While Not EOF(1)
                lese = LineInput(1)

                If Form2.Fenster.Text = "2" Then
                    ' Dropping the last character removes the category letter. For example, with
                    ' folder "C:\Data\" and line "Photosg", the check is on "C:\Data\Photos", and
                    ' the line is kept if that folder exists.
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location_b.Text & lese, Len(Form2.Location_b.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If
                    ' Files are checked separately from folders, so a line like "a.txtr" is kept
                    ' when "C:\Data\a.txt" exists.
                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location_b.Text & lese, Len(Form2.Location_b.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If
                Else
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location.Text & lese, Len(Form2.Location.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If

                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location.Text & lese, Len(Form2.Location.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If
                End If
            End While
            FileClose(1)
        End If

        ' For each selected item all four possible lines (name plus r, y, g or c) are removed, so
        ' an item ends up with no category whichever one it had.
        For i = 0 To Form2.DateiOps.Items.Count - 1
            ' A path ending in "\" has that backslash cut off first, because Dir on a
            ' trailing-backslash path would name the first entry inside the folder rather than the
            ' folder itself.
            If Strings.Right(Form2.DateiOps.Items(i).ToString, 1) = "\" Then
                ' Dir returns just the item's name, such as "Photos" for "C:\Data\Photos\", which
                ' is then matched with the letter appended. Items.Remove drops only the first
                ' matching entry and does nothing if there is none.
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            Else
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                 FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            End If
        Next


        ' The pruned list is written in full to a temp file in WorkDir on channel 2, so the
        ' folder's file is replaced in one copy rather than edited in place.
        FileOpen(2, Form2.WorkDir.Text & "categorization.tmp", OpenMode.Output)
        For l = 0 To Form2.Temp_List.Items.Count - 1
            PrintLine(2, Form2.Temp_List.Items(l).ToString)
        Next
        FileClose(2)

        If Form2.Fenster.Text = "2" Then
            ' The target's attributes are reset before the copy and Hidden is set again after it,
            ' so the category file stays hidden in the folder. If the file did not exist, the
            ' first call fails silently and FileCopy creates it.
            File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", FileAttribute.Normal)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location_b.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", FileAttributes.Hidden)
        Else
            File.SetAttributes(Form2.Location.Text & "Categorization.oc", FileAttribute.Normal)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location.Text & "Categorization.oc", FileAttributes.Hidden)
        End If
        ' The temp file is deleted only after the copy, since it is the source of the new
        ' Categorization.oc.
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "categorization.tmp")

        ' EinlesenLokal runs after the file has been rewritten.
        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Only a left-button press assigns the red category letter "r"; other buttons are ignored.
    ''' </summary>
    Private Sub kategRed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles kategRed.MouseDown

        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Exit Sub
        End If

        setKateg("r")
    End Sub


    ''' <summary>
    ''' Gives every selected item in the active pane category c. Any earlier letter for those items
    ''' is removed first, so each item keeps one entry. Afterwards the picker and menu are hidden
    ''' and focus returns to the pane.
    ''' </summary>
    Public Sub setKateg(ByVal c As String)
        On Error Resume Next
        prepareFileOPs()
        Dim i, m, o As Integer
        Dim last As String

        Dim aktivateKategorization As Integer = 0
        If Form2.Fenster.Text = "2" Then
            If My.Computer.FileSystem.FileExists(Form2.Location_b.Text & "Categorization.oc") Then
                aktivateKategorization = 1
            End If
        Else
            If My.Computer.FileSystem.FileExists(Form2.Location.Text & "Categorization.oc") Then
                aktivateKategorization = 1
            End If
        End If

        Form2.Temp_List.Items.Clear()

        Dim lese As String

        If aktivateKategorization = 1 Then
            If Form2.Fenster.Text = "2" Then
                FileOpen(1, Form2.Location_b.Text & "Categorization.oc", OpenMode.Input)
            Else
                FileOpen(1, Form2.Location.Text & "Categorization.oc", OpenMode.Input)
            End If

            While Not EOF(1)
                lese = LineInput(1)

                If Form2.Fenster.Text = "2" Then
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location_b.Text & lese, Len(Form2.Location_b.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If
                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location_b.Text & lese, Len(Form2.Location_b.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If
                Else
                    If My.Computer.FileSystem.DirectoryExists(Strings.Left(Form2.Location.Text & lese, Len(Form2.Location.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If

                    If My.Computer.FileSystem.FileExists(Strings.Left(Form2.Location.Text & lese, Len(Form2.Location.Text & lese) - 1)) Then
                        Form2.Temp_List.Items.Add(lese)
                    End If
                End If
            End While
            FileClose(1)
        End If

        ' Removing all four letters before appending means choosing a new colour replaces the old
        ' one rather than adding a second line.
        For i = 0 To Form2.DateiOps.Items.Count - 1
            If Strings.Right(Form2.DateiOps.Items(i).ToString, 1) = "\" Then
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Strings.Left(Form2.DateiOps.Items(i).ToString, Len(Form2.DateiOps.Items(i).ToString) - 1), _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            Else
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "r")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "y")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "g")
                Form2.Temp_List.Items.Remove(Dir(Form2.DateiOps.Items(i).ToString, _
                FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System Or FileAttribute.Directory) & "c")
            End If
        Next


        ' New lines are built from the list view item text plus the letter. For example, "Photos"
        ' with c = "g" is stored as "Photosg", which the next load checks as "<folder>Photos".
        If Form2.Fenster.Text = "2" Then
            For m = 0 To ListView2.SelectedItems.Count - 1
                Form2.Temp_List.Items.Add(ListView2.SelectedItems(m).Text & c)
            Next
        Else
            For m = 0 To ListView1.SelectedItems.Count - 1
                Form2.Temp_List.Items.Add(ListView1.SelectedItems(m).Text & c)
            Next
        End If

        FileOpen(2, Form2.WorkDir.Text & "categorization.tmp", OpenMode.Output)
        For o = 0 To Form2.Temp_List.Items.Count - 1
            PrintLine(2, Form2.Temp_List.Items(o).ToString)
        Next
        FileClose(2)

        If Form2.Fenster.Text = "2" Then
            File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", FileAttribute.Normal)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location_b.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location_b.Text & "Categorization.oc", FileAttributes.Hidden)
        Else
            File.SetAttributes(Form2.Location.Text & "Categorization.oc", FileAttribute.Normal)
            FileCopy(Form2.WorkDir.Text & "categorization.tmp", Form2.Location.Text & "Categorization.oc")
            File.SetAttributes(Form2.Location.Text & "Categorization.oc", FileAttributes.Hidden)
        End If
        My.Computer.FileSystem.DeleteFile(Form2.WorkDir.Text & "categorization.tmp")
        ' The category picker is closed only after the file has been rewritten.
        kategSelector.Visible = False

        ' Same save-and-restore of the active-pane marker as in the toolbar handler, with
        ' leaveQuickview at 1 only while MainMenu is hidden.
        last = Form2.Fenster.Text
        leaveQuickview = 1
        MainMenu.Visible = False
        leaveQuickview = 0
        Form2.Fenster.Text = last

        If last = "2" Then
            ListView2.Focus()
        Else
            ListView1.Focus()
        End If

        EinlesenLokal()
    End Sub

    ''' <summary>
    ''' Left-button press assigns yellow, "y".
    ''' </summary>
    Private Sub kategYellow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles kategYellow.MouseDown

        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Exit Sub
        End If

        Call setKateg("y")
    End Sub

    ''' <summary>
    ''' Left-button press assigns green, "g".
    ''' </summary>
    Private Sub kategGreen_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles kategGreen.MouseDown

        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Exit Sub
        End If

        Call setKateg("g")
    End Sub
    ''' <summary>
    ''' Left-button press assigns cyan, "c".
    ''' </summary>
    Private Sub kategCyan_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles kategCyan.MouseDown

        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then

        Else
            Exit Sub
        End If

        Call setKateg("c")
    End Sub

    ''' <summary>
    ''' These hold the pointer position, in grip coordinates, at the moment a resize drag starts.
    ''' They are declared As Object, so the subtractions in the move handlers are late-bound.
    ''' </summary>
    Private oldY, oldX As Object
    Private Sub Mover_T_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_T.MouseDown
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only the vertical grab point matters for the top grip.
            oldY = e.Y
            ' The panel's background image is cleared for the length of the drag and put back by
            ' showColorGradientAgain on mouse up.
            Panel27.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub Mover_T_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_T.MouseMove
        On Error Resume Next

        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Top moves by the pointer's offset from the grab point and Height shrinks by the same
            ' amount, so the bottom edge stays put. For example, oldY 5 and e.Y 2 give Top −3 and
            ' Height +3.
            Me.Top = Me.Top + (e.Y - oldY)
            Me.Height = Me.Height - (e.Y - oldY)
        End If
    End Sub

    Private Sub Mover_T_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_T.MouseUp
        On Error Resume Next
        ' Puts Panel27's background back after the drag that cleared it.
        showColorGradientAgain()
    End Sub
    Private Sub Mover_T_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Mover_T.Paint

    End Sub

    Private Sub Mover_TL_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL.MouseDown
        On Error Resume Next
        ' The corner grip records both axes because its move handler resizes from the top and the
        ' left edges.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            oldY = e.Y
            oldX = e.X
            Panel27.BackgroundImage = Nothing
        End If
    End Sub

    Private Sub Mover_TL_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TL.MouseMove
        On Error Resume Next
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Each edge is handled like the top grip: Top/Height use the vertical offset and
            ' Left/Width the horizontal one, keeping the bottom-right corner fixed.
            Me.Top = Me.Top + (e.Y - oldY)
            Me.Height = Me.Height - (e.Y - oldY)
            Me.Left = Me.Left + (e.X - oldX)
            Me.Width = Me.Width - (e.X - oldX)
        End If
    End Sub

    Private Sub Mover_TR_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mover_TR.MouseDown
        On Error Resume Next
        ' The top-right grip records both coordinates and clears Panel27's background, like the
        ' top-left grip.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            oldY = e.Y
            oldX = e.X
            Panel27.BackgroundImage = Nothing
        End If
    End Sub

End Class
