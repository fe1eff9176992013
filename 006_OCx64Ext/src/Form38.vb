''' <summary>
''' Recording quality for the recorder (Form37), kept in Settings\Rec_Quality. An empty setting
''' means 48 kHz.
''' </summary>
Public Class Form38

    Public Sub initForm()
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Recording quality"
            Label1.Text = "Quality of the recording:"
            Button2.Text = "Cancel"
        End If
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", "48.000 kHz, 16 Bit, Stereo")
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        SaveSetting("Operation Center x64 Platform", "Settings", "Rec_Quality", ComboBox1.Text)
        Me.Close()
    End Sub

End Class
