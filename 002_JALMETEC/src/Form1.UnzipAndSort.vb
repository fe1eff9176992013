' Extends Form1 with a ZIP extraction launcher and a set of small handlers for menus, the
' clipboard and mouse input. extrahiereZIP asks for a destination folder and warns when that
' folder already has content. It then stores the source and destination as registry settings and
' starts the external OCCmpr.exe with the /unzip switch. Duplicate menu items forward to their
' counterpart handlers, several of them first setting navContainerFenster from Form3.Fenster.
' Mouse handlers hide the menus, and ListViewItemComparer supplies a per-column text order for
' ListViewItems.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Public Sub extrahiereZIP(dn As String)

        ' With Resume Next, any failing statement is skipped, so a failed dialog, registry write
        ' or Shell call leaves the routine running and reports nothing.
        On Error Resume Next

        ' Extraction works on exactly one selected archive; zero or several selected items end the
        ' routine without a message.
        If ListView1.SelectedItems.Count = 1 Then

        Else
            Exit Sub
        End If

10:
        ' Answering Yes to the non-empty warning jumps back to label 10 above, so the folder
        ' dialog opens again, starting from Form3.locationLocal.Text.
        Dim Selectedlocal As String

        FolderBrowserDialog1.SelectedPath = Form3.locationLocal.Text
        If Form3.lang.Text = "1" Then
            FolderBrowserDialog1.Description = "Select the destination path where you want the files to be extracted."
        Else
            FolderBrowserDialog1.Description = "Wählen Sie den Zielordner aus, in welchen die Dateien extrahiert werden sollen."
        End If

        If (FolderBrowserDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK) Then

            Selectedlocal = FolderBrowserDialog1.SelectedPath

            ' A trailing backslash is ensured so that Dir lists the folder's contents and the path
            ' can be passed on as a folder prefix; a path already ending in a backslash, such as a
            ' drive root like C:\, is left unchanged.
            If Microsoft.VisualBasic.Right(Selectedlocal, 1) = "\" Then
            Else
                Selectedlocal = Selectedlocal & "\"

            End If


            Dim fn, dn1 As String
            Dim FolderHasContent As Integer = 0
            dn1 = Selectedlocal
            ' The directory, hidden, system and read-only flags make Dir return those entries too,
            ' so any file or subfolder other than "." and ".." sets FolderHasContent to 1; a
            ' folder holding only those two entries counts as empty.
            fn = Dir(dn1, vbDirectory Or vbHidden Or vbSystem Or vbReadOnly)
            Do While fn <> ""
                If fn = "." Or fn = ".." Then
                Else
                    FolderHasContent = 1
                End If
                fn = Dir()
            Loop
            If FolderHasContent = 1 Then

                Dim result As Object
                If Form3.lang.Text = "1" Then
                    ' OR-ing vbOKCancel (1) with vbAbortRetryIgnore (2) gives 3, which is the
                    ' Yes/No/Cancel button set, and that is why the result is tested against
                    ' vbYes.
                    result = MsgBox("The selected destination folder is not empty. Existing files will not be replaced." & vbCrLf & vbCrLf & "Do you want to select another destination folder now?", vbQuestion Or vbOKCancel Or vbAbortRetryIgnore, "Extract")
                Else
                    result = MsgBox("Der ausgewählte Zielordner ist nicht leer. Bereits vorhandene Dateien werden nicht überschrieben." & vbCrLf & vbCrLf & "Möchten Sie einen anderen Zielordner auswählen?", vbQuestion Or vbOKCancel Or vbAbortRetryIgnore, "Extrahieren")
                End If

                ' Cancel abandons the extraction and Yes goes back to choose another folder. No
                ' falls through, so the extraction goes ahead into the non-empty folder.
                If result = vbCancel Then
                    Exit Sub
                ElseIf result = vbYes Then
                    GoTo 10
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            ' The source path is Form3.locationLocal.Text joined directly to the selected item's
            ' text, with no separator added. Both paths reach the helper through these settings,
            ' because the command line carries only /unzip.
            Call SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Source", Form3.locationLocal.Text & ListView1.SelectedItems(0).Text)
            Call SaveSetting("Operation Center x64 Platform", "Temporary", "ZIP_Destination", Selectedlocal)

            Err.Clear()
            ' Shell returns as soon as the process starts, without waiting, so the arrow cursor
            ' comes back before the extraction finishes; the executable is looked up in this
            ' application's own directory.
            Shell("""" & My.Application.Info.DirectoryPath & "\OCCmpr.exe"" /unzip", vbNormalFocus)
            Me.Cursor = Cursors.Arrow

        End If
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        ' Copies the server location text; a clipboard failure is swallowed by Resume Next.
        Clipboard.SetText(Form3.locationServer.Text)
        Me.Cursor = Cursors.Arrow


    End Sub

    Private Sub PfadInZwischenablageKopierenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PfadInZwischenablageKopierenToolStripMenuItem.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Clipboard.SetText(Form3.locationLocal.Text)
        Me.Cursor = Cursors.Arrow

    End Sub
    Private Sub BearbeitenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BearbeitenToolStripMenuItem1.Click
        On Error Resume Next
        ' Passes Me rather than the original sender to the other menu item's handler.
        BearbeitenToolStripMenuItem_Click(Me, e)

    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked

    End Sub

    Private Sub NameToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NameToolStripMenuItem1.Click
        On Error Resume Next
        ' navContainerFenster becomes 2 only when Form3.Fenster.Text is exactly "2", and 1 for any
        ' other value, including empty. It is set before the shared handler is called; the size,
        ' type and last-modified items below follow the same pattern.
        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
        Else
            navContainerFenster = 1
        End If
        NameToolStripMenuItem_Click(Me, e)

    End Sub

    Private Sub GrößeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GrößeToolStripMenuItem1.Click
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
        Else
            navContainerFenster = 1
        End If
        GrößeToolStripMenuItem_Click(Me, e)

    End Sub

    Private Sub TypToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TypToolStripMenuItem1.Click
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
        Else
            navContainerFenster = 1
        End If
        TypToolStripMenuItem_Click(Me, e)

    End Sub

    Private Sub ZuletztGeändertToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ZuletztGeändertToolStripMenuItem1.Click
        On Error Resume Next
        If Form3.Fenster.Text = "2" Then
            navContainerFenster = 2
        Else
            navContainerFenster = 1
        End If
        ZuletztGeändertToolStripMenuItem_Click(Me, e)

    End Sub
    Private Sub KopierenToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KopierenToolStripMenuItem3.Click
        On Error Resume Next
        KopierenToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub buttonDelete_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles buttonDelete.MouseMove
        On Error Resume Next
        ' Mouse movement hides the menus only while navOpenedByKey is 0; any other value keeps
        ' them open.
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonDownload_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles buttonDownload.MouseMove
        On Error Resume Next
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonUpload_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles buttonUpload.MouseMove
        On Error Resume Next
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub buttonMD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub buttonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDelete.Click

    End Sub

    Private Sub buttonDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonDownload.Click

    End Sub

    Private Sub buttonUpload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonUpload.Click

    End Sub

    Private Sub Dateifenster2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster2.MouseDown
        On Error Resume Next
        ' Unlike the move handler, a mouse-down hides the menus regardless of navOpenedByKey and
        ' then moves focus into ListView2.
        hideMenus()
        ListView2.Focus()
    End Sub

    Private Sub Dateifenster2_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster2.MouseMove
        On Error Resume Next
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub Dateifenster1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster1.MouseDown
        On Error Resume Next
        hideMenus()
        ListView1.Focus()
    End Sub

    Private Sub Dateifenster1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Dateifenster1.MouseMove
        On Error Resume Next
        If navOpenedByKey = 0 Then
            hideMenus()
        End If
    End Sub

    Private Sub nav1F_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nav1F.Click

    End Sub

    Private Sub Dateifenster2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Dateifenster2.Paint

    End Sub

    Private Sub Panel15_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel15.Paint

    End Sub

    Private Sub Panel14_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel14.Paint

    End Sub

    Private Sub Dateifenster1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Dateifenster1.Paint

    End Sub

    ''' <summary>
    ''' Orders ListViewItems by the text of one subitem column; the parameterless constructor uses
    ''' column 0, which is the item's own text.
    ''' </summary>
    Public Class ListViewItemComparer

        Implements IComparer
        Private col As Integer
        Public Sub New()
            col = 0
        End Sub 'New
        Public Sub New(ByVal column As Integer)
            col = column
        End Sub 'New
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
            ' String.Compare is culture-aware and case-sensitive, and it compares text, not
            ' numbers: "10" sorts before "9" because '1' precedes '9'. A column index beyond an
            ' item's subitems throws, and the casts require both arguments to be ListViewItems.
            Return [String].Compare(CType(x, ListViewItem).SubItems(col).Text, CType(y, ListViewItem).SubItems(col).Text)
        End Function 'Compare

    End Class

End Class
