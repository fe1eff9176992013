''' <summary>
''' Fire effect of the slide show (/slideshow_fireeffect), started by Form56: it plays the frames
''' Form55.F00 to F68 over the screen, reports Temporary\Dia_Schau_Fire_Start = 1 once it runs and
''' closes when Form56 sets Dia_Schau_Fire_Close = 1.
''' </summary>
Public Class Form57
    Dim frame As Integer = 0

    Private Sub Form57_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        DeleteSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Close")
        Timer1.Enabled = True
        SaveSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Start", 1)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If GetSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Close", 0) = 1 Then
            Timer1.Enabled = False
            DeleteSetting("Operation Center x64 Platform", "Temporary", "Dia_Schau_Fire_Close")
            Me.Close()
            Exit Sub
        End If
        PictureBox1.Image = CType(Form55.Controls("F" & Format(frame, "00")), PictureBox).Image
        frame = (frame + 1) Mod 69
    End Sub

End Class
