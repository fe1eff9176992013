Public Class Form4

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The title set by Form1 chooses selecting or unselecting.
        Dim auswahl As Boolean = (Me.Text = "Gruppe auswählen" Or Me.Text = "Select Group")
        Dim maske As String = LCase(TextBox1.Text)
        Form1.setMaskSlot(TextBox1.Text)
        ' "*.*" also means names without a dot, as in Windows.
        If maske = "*.*" Then maske = "*"
        Dim lv As ListView = Form1.ListView1
        If Form2.Fenster.Text = "2" Then lv = Form1.ListView2
        For i As Integer = 0 To lv.Items.Count - 1
            If lv.Items(i).Text = ".." Then Continue For
            If LCase(lv.Items(i).Text) Like maske Then lv.Items(i).Selected = auswahl
        Next
        Me.Close()
    End Sub
End Class
