''' <summary>
''' ASCII code table of /ascii (codes 32 to 255). A double-click puts the character on the
''' clipboard.
''' </summary>
Public Class Form59

    Private Sub Form59_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "ASCII code table"
            ListView1.Columns(0).Text = "Decimal"
            ListView1.Columns(1).Text = "Hexadecimal"
            ListView1.Columns(2).Text = "Character"
        End If
        ListView1.Items.Clear()
        ' Codes below 32 are control characters and are left out; for 128 to 255 Chr takes the
        ' character from the system's ANSI code page.
        For i = 32 To 255
            ListView1.Items.Add(New ListViewItem(New String() {i.ToString, Hex(i), Chr(i)}))
        Next
    End Sub

    Private Sub ListView1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.DoubleClick
        On Error Resume Next
        ' SubItems(2) is the Character column; with nothing selected the error is passed over by
        ' On Error Resume Next.
        Clipboard.SetText(ListView1.SelectedItems(0).SubItems(2).Text)
    End Sub

End Class
