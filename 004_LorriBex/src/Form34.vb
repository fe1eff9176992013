''' <summary>
''' Non-modal display filter: the checked file types and the date choice are read by
''' Form3.EinlesenLokal while the filter is on. Closing the window turns the filter off.
''' </summary>
Public Class Form34
    Dim oldDesign As String
    Dim eingerichtet = 0

    ''' <summary>
    ''' Also called when the window comes back after Form3 was minimised, so the choices made are
    ''' kept; only the first call checks every type.
    ''' </summary>
    Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            RadioButton1.Text = "All photos"
            RadioButton2.Text = "Only photos of today"
            RadioButton3.Text = "Photos of today and the 2 days before"
            Button1.Text = "Apply"
            Button2.Text = "Filter off"
        End If
        If eingerichtet = 1 Then Exit Sub
        eingerichtet = 1
        ' Form3.EinlesenLokal compares these exact texts in both languages.
        If Form4.lang.Text = "1" Then
            CheckedListBox1.Items.Clear()
            CheckedListBox1.Items.AddRange(New Object() {"Bitmaps (*.bmp, *.dib)", "GIF files (*.gif)", "JPEG files (*.jpg, *.jpe, *.jpeg)", "PNG files (*.png)", "TIFF files (*.tif, *.tiff)"})
        End If
        For i As Integer = 0 To CheckedListBox1.Items.Count - 1
            CheckedListBox1.SetItemChecked(i, True)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Form3.setFilterAktiv()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub

    Private Sub Form34_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        Timer1.Enabled = False
        Form3.unregFilterWindow()
        Form3.setFilterInaktiv()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        ' Follows the colours of Form3 whenever the Design setting changes, as Form31 does.
        If oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau") Then Exit Sub
        Me.BackColor = Form3.Panel9.BackColor
        Me.ForeColor = Form3.ListView1.ForeColor
        CheckedListBox1.BackColor = Form3.Panel9.BackColor
        CheckedListBox1.ForeColor = Form3.ListView1.ForeColor
        oldDesign = GetSetting("Operation Center x64 Platform", "Settings", "Design", "Dunkelgrau")
    End Sub
End Class
