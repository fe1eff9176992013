''' <summary>
''' Feedback window of /feedback: Send hands the text to the mail program and ends the reminder
''' (Settings\Feedback_Reminder = 0).
''' </summary>
Public Class Form64

    Private Sub Form64_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Send feedback"
            Label1.Text = "Your opinion on Operation Center:"
            Button1.Text = "Send"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        ' An empty text sends nothing and leaves the reminder as it is.
        If Trim(TextBox1.Text) = "" Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "Feedback_Reminder", 0)
        ' EscapeDataString encodes spaces, line breaks and "&", so the body cannot break the
        ' mailto query; the quotes hand the whole URI to explorer.exe as one argument.
        Shell("explorer.exe " & Chr(34) & "mailto:?subject=" & Uri.EscapeDataString("Operation Center Feedback") & "&body=" & Uri.EscapeDataString(TextBox1.Text) & Chr(34), AppWinStyle.NormalFocus)
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
