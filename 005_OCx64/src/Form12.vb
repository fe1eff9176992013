''' <summary>
''' Asks whether to check for updates now, switching texts to English when Form2.lang is "1" and
''' otherwise keeping the designer texts. Yes restarts Form1's Timer18 and closes the form, and No
''' just closes it. initForm starts a one-shot timer that moves focus to focusPanel, and the link
''' opens the privacy page for the current language.
''' </summary>
Public Class Form12

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Check for Updates"
            Label2.Text = "We recommend to keep this product always up-to-date and to check for updates frequently."
            Label1.Text = "Do you want to check for updates now?"
            Button1.Text = "Yes"
            Button2.Text = "No"
            LinkLabel1.Text = "Privacy Statement"
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Form1.Timer18.Enabled = False
        ' Disabling and then re-enabling restarts Timer18's interval from zero even if it was
        ' already running, so its tick comes one full interval after this click.
        Form1.Timer18.Enabled = True
        Me.Close()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        On Error Resume Next
        ' Only left clicks open the page, and the wait cursor is shown while Shell launches it
        ' through explorer.
        If e.Button <> Windows.Forms.MouseButtons.Left Then Exit Sub
        Me.Cursor = Cursors.WaitCursor
        If Form2.lang.Text = "1" Then
            Shell("explorer """ & "https://www.vendor-site.example/privacy.php" & """", AppWinStyle.NormalFocus)
        Else
            Shell("explorer """ & "https://www.vendor-site.example/datenschutz.php" & """", AppWinStyle.NormalFocus)
        End If
        Me.Cursor = Cursors.Arrow
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Disabled at once so focus moves only once for each initForm call.
        Timer1.Enabled = False
        focusPanel.Focus()
    End Sub

    Private Sub Form12_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
End Class
