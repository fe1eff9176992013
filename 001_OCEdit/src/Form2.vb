' Partial form for an editor that works either on a grid (when isCSV is 1) or on RichTextBox1,
' covering the unsaved-changes prompt on close, an Alt-key handler and clipboard pasting. Prompt
' text is English when Form3.lang.Text is "1" and German otherwise. The shared flags isCSV,
' isViewOnly, isRichtext and changed, all compared against 1, pick each path.
Partial Public Class Form2
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Line3 As System.Windows.Forms.Panel
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Untyped flag: 1 sends pastes to the current grid cell instead of the text box.
    ''' </summary>
    Dim isCSV
    ''' <summary>
    ''' Untyped flag: 1 skips the save prompt entirely when the form closes.
    ''' </summary>
    Dim isViewOnly

    Private Sub Form2_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If isViewOnly = 1 Then Exit Sub
        If changed = 1 Then
            Dim result
            If Form3.lang.Text = "1" Then
                result = MsgBox("The document has been modified since last saving." & vbNewLine & "Do you want to save changes now?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "Edit")
            Else
                result = MsgBox("Das Dokument wurde seit dem letzten Speichern geändert." & vbNewLine & "Möchten Sie die Änderungen jetzt speichern?", MsgBoxStyle.OkCancel Or MsgBoxStyle.AbortRetryIgnore Or MsgBoxStyle.Question, "Bearbeiten")
            End If
            If result = vbYes Then
                Speichern()
                ' If changed is still 1 after Speichern, closing is cancelled so the unsaved edits
                ' stay open.
                If changed = 1 Then
                    e.Cancel = True
                End If
            End If
            If result = vbCancel Then
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub Form2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Menu Then
            CancelButton = Button3
            ' Disabling and then re-enabling Timer1 restarts its interval countdown from zero.
            Timer1.Enabled = False
            Timer1.Enabled = True
        End If
    End Sub

    Sub Einfügen()
        On Error Resume Next
        Cursor = Cursors.WaitCursor
        hideMenus()
        If isCSV = 1 Then
            DataGridView1.CurrentCell.Value = Clipboard.GetText()
            afterFieldEdit()
        Else
            If isRichtext = 1 Then
                ' Clipboard text whose first five characters are "{\rtf", compared
                ' case-insensitively, is inserted as RTF markup.
                If LCase(Strings.Left(Clipboard.GetText(), 5)) = "{\rtf" Then
                    RichTextBox1.SelectedRtf = Clipboard.GetText()
                Else
                    RichTextBox1.SelectedText = Clipboard.GetText()
                End If
            Else
                If LCase(Strings.Left(Clipboard.GetText(), 5)) = "{\rtf" Then
                    ' In plain-text mode the RTF is loaded into Form3.insertField, and only that
                    ' control's plain Text reaches RichTextBox1, so formatting is dropped.
                    Form3.insertField.Rtf = Clipboard.GetText()
                    RichTextBox1.SelectedText = Form3.insertField.Text
                Else
                    RichTextBox1.SelectedText = Clipboard.GetText()
                End If
            End If
        End If
        ' Because of Resume Next, this line still runs after a failed paste, so the wait cursor is
        ' reset.
        Cursor = Cursors.Arrow
    End Sub

End Class
