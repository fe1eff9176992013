''' <summary>
''' Hidden holder of the slide show options: TrackBar1 the seconds per picture, ComboBox1 the
''' motion (Settings\Dia_Schau_Effekt, the English names when the language is English).
''' </summary>
Public Class Form44

    Public Sub initForm()
        On Error Resume Next
        ComboBox1.Text = GetSetting("Operation Center x64 Platform", "Settings", "Dia_Schau_Effekt", "kein")
    End Sub

End Class
