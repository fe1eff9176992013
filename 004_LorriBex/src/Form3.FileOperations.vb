' Handles folder navigation in the ListView1 browser and the file actions (copy, duplicate, move,
' delete, edit) on the current selection. The navigation code writes the new folder into
' Form4.Location.Text and then calls EinlesenLokal to reload it. Each file action first calls
' finishSammelkorb, which merges the collected items in Form4.Sammelkorb with the currently
' selected image into Form4.Sammelkorb_work, and the action stops if that merged list is empty.
' Copy and move ask for a destination folder and reject read-only drives and the source folder,
' then open the Form15 dialog. Deletion goes through Form48. Most routines use On Error Resume
' Next, so a failing statement is skipped and execution goes on.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Math

Partial Public Class Form3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes key presses to the form's own key handler, so shortcuts still work while the
    ''' scrollbar has focus.
    ''' </summary>
    Private Sub VScrollBar1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles VScrollBar1.KeyDown
        On Error Resume Next
        Form3_KeyDown(Me, e)
    End Sub
    ''' <summary>
    ''' Turning Timer2 off and on again restarts its interval, so during rapid scrolling its tick
    ''' keeps being pushed back until the scrolling stops.
    ''' </summary>
    Private Sub VScrollBar1_ValueChanged(sender As Object, e As System.EventArgs) Handles VScrollBar1.ValueChanged
        On Error Resume Next
        createAbbrechen = 1
        hideOptionsBar()
        Timer2.Enabled = False
        Timer2.Enabled = True
    End Sub
    ''' <summary>
    ''' Checks the selected entry in this order: "..", a drive, the second-to-last item (Desktop),
    ''' the last item (Pictures), and otherwise a subfolder. Every branch sets a location ending in
    ''' "\", reloads the listing and gives the list focus again.
    ''' </summary>
    Public Sub listboxAction()
        On Error Resume Next

        If ListView1.SelectedItems(0).Text = ".." Then
            ' Starts one character short of the end to skip the trailing "\" and walks back to the
            ' previous "\". For example, "C:\Pics\Trips\" (14 chars) first matches at a=8 and
            ' becomes "C:\Pics\". At a root such as "C:\", no earlier "\" exists, so the location
            ' stays as it is and nothing is reloaded.
            For a As Integer = Len(Form4.Location.Text) - 1 To 1 Step -1
                If Strings.Right(Strings.Left(Form4.Location.Text, a), 1) = "\" Then
                    Form4.Location.Text = Strings.Left(Form4.Location.Text, a)
                    EinlesenLokal()
                    ListView1.Visible = True
                    ListView1.Focus()
                    Exit Sub
                End If
            Next
            Exit Sub
        End If

        ' A second character of ":" marks a drive entry. Only the first two characters are kept,
        ' so "D: (Photos)" opens "D:\"; the Linux root "/" opens "\".
        If Strings.Right(Strings.Left(ListView1.SelectedItems(0).Text, 2), 1) = ":" Or ListView1.SelectedItems(0).Text = "/" Then
            Form4.Location.Text = Strings.Left(Replace(ListView1.SelectedItems(0).Text, "/", ""), 2) & "\"
            EinlesenLokal()
            ListView1.Visible = True
            ListView1.Focus()
            Exit Sub
        End If

        ' These two shortcuts are found by position, not by text, so the code that fills ListView1
        ' must keep Desktop and Pictures as the last two items.
        If ListView1.SelectedIndices(0) = ListView1.Items.Count - 2 Then
            Form4.Location.Text = Microsoft.VisualBasic.FileIO.SpecialDirectories.Desktop & "\"
            EinlesenLokal()
            ListView1.Visible = True
            ListView1.Focus()
            Exit Sub
        End If

        If ListView1.SelectedIndices(0) = ListView1.Items.Count - 1 Then
            Form4.Location.Text = Microsoft.VisualBasic.FileIO.SpecialDirectories.MyPictures & "\"
            EinlesenLokal()
            ListView1.Visible = True
            ListView1.Focus()
            Exit Sub
        End If

        ' Any other entry is taken as a subfolder name. This relies on Location.Text already
        ' ending in "\", which every assignment in this routine keeps.
        Form4.Location.Text = Form4.Location.Text & ListView1.SelectedItems(0).Text & "\"
        EinlesenLokal()
        ListView1.Visible = True
        ListView1.Focus()
    End Sub
    Private Sub ToolStripButton1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton1.MouseDown
    End Sub
    ''' <summary>
    ''' Builds the work list, asks for a writable destination different from the source folder, and
    ''' hands the copy to Form15. Unlike Duplizieren and Löschen, it does not reload the listing
    ''' afterwards.
    ''' </summary>
    Public Sub Kopieren()
        On Error Resume Next
        Dim quelle, ziel As String
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        createAbbrechen = 1

        If Form4.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Copy - Select a destination folder:"
        Else
            FolderBrowserDialog1.Description = "Kopieren - Wählen Sie einen Zielordner aus:"
        End If

' The read-only branch jumps back to this label to reopen the dialog. Cancelling at any point
' leaves the whole operation.
two:    If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
        Else : Exit Sub
        End If

        ' Both paths are lowercased, a Linux "/" read as "\", and stripped of a trailing "\", so
        ' "C:\Pics\" and "c:\pics" compare as identical.
        quelle = LCase(Form4.Location.Text)
        ziel = LCase(Replace(FolderBrowserDialog1.SelectedPath, "/", "\"))

        If Strings.Right(quelle, 1) = "\" Then quelle = Strings.Left(quelle, Len(quelle) - 1)
        If Strings.Right(ziel, 1) = "\" Then ziel = Strings.Left(ziel, Len(ziel) - 1)

        ' Only the drive part is checked, for example "d:" from "d:\backup". checkIfOptical
        ' reports its result by setting Form4.isOptical.Text to "1".
        checkIfOptical(Microsoft.VisualBasic.Left(ziel, 2))
        If Form4.isOptical.Text = "1" Then
            Cursor = Cursors.Arrow
            If Form4.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, "Copy")
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Kopieren")
            End If
            GoTo two
        End If

        ' The same-folder case restarts Kopieren instead of jumping back to the label. That
        ' rebuilds the work list and the dialog text again, and each repeated wrong choice adds
        ' one more nested call.
        If quelle = ziel Then
            If Form4.lang.Text = "1" Then
                MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Information, "Copy")
            Else
                MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Information, "Kopieren")
            End If
            Kopieren()
            Exit Sub
        End If

        Form15.PictureBox1.Image = Form4.copySym.Image

        ' Kopieren passes 0, Duplizieren 1 and Verschieben 2 to the same Form15 dialog, which is
        ' then shown modally.
        Form15.initForm(0)

        Form15.ShowDialog()
    End Sub
    Public Sub Duplizieren()
        On Error Resume Next
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        ' The literal "Suchergebnis" in Location.Text marks a search-result listing rather than a
        ' folder, and duplication is refused there. Copy and move do not make this check.
        If Form4.Location.Text = "Suchergebnis" Then
            If Form4.lang.Text = "1" Then
                MsgBox("Duplicating is not supported on search results.", MsgBoxStyle.Information, "Duplicate")
            Else
                MsgBox("Duplizieren ist bei Suchergebnissen nicht möglich.", MsgBoxStyle.Information, "Duplizieren")
            End If
            Exit Sub
        End If
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        createAbbrechen = 1
        Form15.PictureBox1.Image = Form4.copySym.Image
        Form15.initForm(1)
        Form15.ShowDialog()
        ' Runs after the modal dialog closes: clears the shift flag and reloads the listing so the
        ' new copies show up.
        shiftPressed = 0
        EinlesenLokal()
    End Sub
    ''' <summary>
    ''' Follows the same path as Kopieren, but with the move symbol and Form15 mode 2.
    ''' </summary>
    Public Sub Verschieben()
        On Error Resume Next
        Dim quelle, ziel As String
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        createAbbrechen = 1

        If Form4.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Move - Select a destination folder:"
        Else
            FolderBrowserDialog1.Description = "Verschieben - Wählen Sie einen Zielordner aus:"
        End If

two:    If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
        Else : Exit Sub
        End If

        quelle = LCase(Form4.Location.Text)
        ziel = LCase(Replace(FolderBrowserDialog1.SelectedPath, "/", "\"))

        If Strings.Right(quelle, 1) = "\" Then quelle = Strings.Left(quelle, Len(quelle) - 1)
        If Strings.Right(ziel, 1) = "\" Then ziel = Strings.Left(ziel, Len(ziel) - 1)

        checkIfOptical(Microsoft.VisualBasic.Left(ziel, 2))
        If Form4.isOptical.Text = "1" Then
            Cursor = Cursors.Arrow
            If Form4.lang.Text = "1" Then
                MsgBox("The selected drive is read-only.", MsgBoxStyle.Information, "Move")
            Else
                MsgBox("Das ausgewählte Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Verschieben")
            End If
            GoTo two
        End If

        If quelle = ziel Then
            If Form4.lang.Text = "1" Then
                MsgBox("Source and destination path must not be identical. Select an other destination folder.", MsgBoxStyle.Information, "Move")
            Else
                MsgBox("Quell- und Zielordner dürfen nicht identisch sein. Wählen Sie einen anderen Ziel-Ordner aus.", MsgBoxStyle.Information, "Verschieben")
            End If
            Verschieben()
            Exit Sub
        End If

        Form15.PictureBox1.Image = Form4.moveSym.Image

        Form15.initForm(2)
        Form15.ShowDialog()
    End Sub
    Private Sub ToolStripButton3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton3.MouseDown
    End Sub
    ''' <summary>
    ''' The read-only check uses the source folder's drive, because the files are deleted where they
    ''' are. It runs before any window is minimized or any question is asked.
    ''' </summary>
    Public Sub Löschen()
        On Error Resume Next
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub

        checkIfOptical(Microsoft.VisualBasic.Left(Form4.Location.Text, 2))
        If Form4.isOptical.Text = "1" Then
            If Form4.lang.Text = "1" Then
                MsgBox("This drive is read-only.", MsgBoxStyle.Information, "Delete")
            Else
                MsgBox("Dieses Laufwerk kann nicht beschrieben werden.", MsgBoxStyle.Information, "Löschen")
            End If
            Exit Sub
        End If

        minimizeExtraWindows()
        createAbbrechen = 1

        ' The confirmation text depends on the count: one photo gets the singular wording, and
        ' more photos get the number included.
        If Form4.Sammelkorb_work.Items.Count = 1 Then
            If Form4.lang.Text = "1" Then
                If MsgBox("Do you want to delete the selected photo?" _
                      & vbCrLf & "Recovering from the Recycle Bin is not possible.", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
                Else : Exit Sub
                End If
            Else
                If MsgBox("Soll das ausgewählte Foto gelöscht werden?" _
                      & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich.", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen") = MsgBoxResult.Yes Then
                Else : Exit Sub
                End If
            End If
        Else
            If Form4.lang.Text = "1" Then
                ' Str puts a leading space before a positive number, which is why "the" has no
                ' trailing space: 3 items give "delete the 3 selected photos".
                If MsgBox("Do you want to delete the" & Str(Form4.Sammelkorb_work.Items.Count) & " selected photos?" _
                      & vbCrLf & "Recovering from the Recycle Bin is not possible.", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete") = MsgBoxResult.Yes Then
                Else : Exit Sub
                End If
            Else
                If MsgBox("Sollen die" & Str(Form4.Sammelkorb_work.Items.Count) & " ausgewählten Fotos gelöscht werden?" _
                      & vbCrLf & "Eine Wiederherstellung über den Papierkorb ist nicht möglich.", _
                      MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Löschen") = MsgBoxResult.Yes Then
                Else : Exit Sub
                End If
            End If
        End If
        ' Form48 runs modally, so the listing is reloaded only after the deletion dialog closes.
        Form48.initForm()
        Form48.ShowDialog()
        EinlesenLokal()
    End Sub
    Private Sub ToolStripButton4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton4.MouseDown
    End Sub
    ''' <summary>
    ''' Opens the file in the program's own editor or through explorer.exe. Shell returns as soon as
    ''' the process starts, so the wait cursor covers only the launch.
    ''' </summary>
    Public Sub Bearbeiten(ByVal fileToEdit As String)
        On Error Resume Next
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        finishSammelkorb()
        If Form4.Sammelkorb_work.Items.Count = 0 Then Exit Sub
        minimizeExtraWindows()
        createAbbrechen = 1
        Cursor = Cursors.WaitCursor
        ' The third argument of GetSetting is the default, so the internal editor is used whenever
        ' Internal_Editor has never been stored.
        If GetSetting("Operation Center x64 Platform", "Settings", "Internal_Editor", 1) = 1 Then
            Shell("""" & My.Application.Info.DirectoryPath & "\OCx64Ext.exe"" /peditor" & fileToEdit, AppWinStyle.NormalFocus)
        Else
            Shell("explorer.exe " & Chr(34) & fileToEdit & Chr(34), AppWinStyle.NormalFocus)
        End If
        Cursor = Cursors.Arrow
    End Sub

    ''' <summary>
    ''' Runs once at start-up: it disables itself first, shows the toolbar, does the first folder
    ''' load, and then clears both start-up flags.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        On Error Resume Next
        Timer3.Enabled = False
        ToolStrip1.Visible = True
        Refresh()
        EinlesenLokal()
        justStarted = 0
        onStartUp = 0
    End Sub

    Private Sub ToolStripButton10_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton10.MouseDown

    End Sub

    ''' <summary>
    ''' Minimizes Form34 only when regFilterWindow0 is 1; in every other case nothing changes.
    ''' </summary>
    Public Sub minimizeExtraWindows()
        On Error Resume Next
        If regFilterWindow0 = 1 Then Form34.WindowState = FormWindowState.Minimized
    End Sub

    ''' <summary>
    ''' Same forwarding as for the scrollbar, so keys typed while the toolbar has focus reach the
    ''' form handler.
    ''' </summary>
    Private Sub ToolStrip1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles ToolStrip1.KeyDown
        On Error Resume Next
        Form3_KeyDown(Me, e)
    End Sub

    Private Sub ToolStripButton2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton2.MouseDown

    End Sub

    Private Sub ToolStripButton12_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ToolStripButton12.MouseDown

    End Sub

    ''' <summary>
    ''' Rebuilds Form4.Sammelkorb_work as a copy of Sammelkorb and adds the currently selected image
    ''' unless it is already there. For example, if the basket holds a.jpg and b.jpg and the
    ''' selection is c.jpg, the work list becomes a, b, c; if the selection is b.jpg, it stays a, b.
    ''' </summary>
    Public Sub finishSammelkorb()
        On Error Resume Next
        Dim pp, qq, exists As Integer
        ' The list is cleared first so repeated calls by each file action never pile up entries.
        Form4.Sammelkorb_work.Items.Clear()
        For pp = 0 To Form4.Sammelkorb.Items.Count - 1
            Form4.Sammelkorb_work.Items.Add(Form4.Sammelkorb.Items(pp).ToString)
        Next
        ' -99 means no current image, the value unsetAuswahl sets, so only the basket contents are
        ' used.
        If ImageSelected = -99 Then Exit Sub
        exists = 0
        For qq = 0 To Form4.Sammelkorb_work.Items.Count - 1
            ' Entries are compared as exact strings, so the same path with different letter case
            ' counts as a different entry.
            If Form4.Sammelkorb_work.Items(qq).ToString = Form4.Dateien.Items(ImageSelected).ToString Then
                exists = 1
                Exit For
            End If
        Next
        If exists = 0 Then Form4.Sammelkorb_work.Items.Add(Form4.Dateien.Items(ImageSelected).ToString)
    End Sub

    ''' <summary>
    ''' Saves the current text of the status label into originalStatusString.
    ''' </summary>
    Public Sub updateOriginalStatus()
        On Error Resume Next
        originalStatusString = Label1.Text
    End Sub

    ''' <summary>
    ''' Resets the view to the top and clears both selection markers and both lists. It has no error
    ''' trap, so an error here goes to the caller.
    ''' </summary>
    Public Sub unsetAuswahl()
        ImagesStart = 0
        ausgewaehlt = -99
        ImageSelected = -99
        Form4.Sammelkorb.Items.Clear()
        Form4.Sammelkorb_work.Items.Clear()

    End Sub

    ''' <summary>
    ''' Scrolls down by one LargeChange unless the last file is already visible or the new value
    ''' would come within 3 of Maximum. For example, with Maximum 100 and LargeChange 20, a value of
    ''' 60 moves to 80 (80 &lt; 97), while 70 stops (90 is not &lt; 97).
    ''' </summary>
    Public Sub onePageDown()
        On Error Resume Next
        If ImagesVisibleUntil = Form4.Dateien.Items.Count - 1 Then Exit Sub
        If Form4.Dateien.Items.Count = 0 Then Exit Sub
        If VScrollBar1.Value + VScrollBar1.LargeChange = VScrollBar1.Maximum Then Exit Sub

        If VScrollBar1.Value + VScrollBar1.LargeChange < VScrollBar1.Maximum - 3 Then
        Else : Exit Sub
        End If
        If VScrollBar1.Value + VScrollBar1.LargeChange < VScrollBar1.Maximum - 3 Then
        Else
            VScrollBar1.Value = Fix(Fix(VScrollBar1.Value / ImagesPerLine) * ImagesPerLine)
            Exit Sub
        End If
        ' Setting Value raises VScrollBar1_ValueChanged, which hides the options bar and restarts
        ' Timer2.
        VScrollBar1.Value = VScrollBar1.Value + VScrollBar1.LargeChange

    End Sub
End Class
