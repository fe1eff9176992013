''' <summary>
''' Small pop-up that offers three kinds of new item and forwards each choice to the matching Form1
''' handler. It closes itself on a choice, on Escape, or as soon as it loses focus.
''' </summary>
Public Class Form15

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "New"
            Button1.Text = "&Folder..."
            Button2.Text = "File in &Editor"
            Button3.Text = "&ZIP Archive"
        End If
    End Sub

    ' Each choice closes the pop-up and runs Form1's own item of the "Neu" menu.
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Closing first takes the pop-up away before the Form1 handler runs; Me is passed on as
        ' the sender.
        Me.Close()
        Form1.OrdnerToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
        Form1.DateiMitEditorToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Me.Close()
        Form1.ZIPArchivToolStripMenuItem_Click(Me, e)
    End Sub

    Private Sub Form15_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Form15_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        ' Losing focus, for example to a click elsewhere, closes the pop-up, so it does not linger
        ' behind other windows.
        Me.Close()
    End Sub
End Class
