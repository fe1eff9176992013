Public Class Form43
    ' 1 also while the designer sets the range, which moves TrackBar1 to its minimum.
    Dim laden As Integer = 1

    ''' <summary>
    ''' Until initForm, setting the stored size on TrackBar1 changes nothing.
    ''' </summary>
    Public Sub setOnLoad()
        laden = 1
    End Sub

    Public Sub UpdateStatus()
        Label1.Text = "Schriftgröße: " & TrackBar1.Value
        If Form2.lang.Text = "1" Then Label1.Text = "Font size: " & TrackBar1.Value
    End Sub

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then Me.Text = "Font Size"
        laden = 0
    End Sub

    Private Sub TrackBar1_ValueChanged(sender As Object, e As EventArgs) Handles TrackBar1.ValueChanged
        On Error Resume Next
        UpdateStatus()
        If laden = 1 Then Exit Sub
        SaveSetting("Operation Center x64 Platform", "Settings", "Font_Size", TrackBar1.Value)
        Form1.setFontArt(TrackBar1.Value)
        ' The toolbar's larger-font button shows as pressed from 9 on, as its own click does.
        Form1.ToolStripButton34.Checked = (TrackBar1.Value >= 9)
        Form1.resizing(0)
    End Sub

    Private Sub Form43_Deactivate(sender As Object, e As EventArgs) Handles Me.Deactivate
        Me.Close()
    End Sub
End Class
