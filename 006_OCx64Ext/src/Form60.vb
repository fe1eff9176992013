''' <summary>
''' Extended clipboard of /eclp: remembers the last 20 texts copied while it is open. A
''' double-click puts an entry back on the clipboard.
''' </summary>
Public Class Form60
    Dim letzterText As String = ""

    Private Sub Form60_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        On Error Resume Next
        Me.Icon = Form1.Icon
        If Form1.lang.Text = "1" Then
            Me.Text = "Extended clipboard"
            Label1.Text = "Double-click an entry to put it on the clipboard again."
        End If
        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        On Error Resume Next
        If Not Clipboard.ContainsText() Then Exit Sub
        Dim t As String = Clipboard.GetText()
        If t = letzterText Then Exit Sub
        letzterText = t
        ListBox1.Items.Remove(t)
        ListBox1.Items.Insert(0, t)
        If ListBox1.Items.Count > 20 Then ListBox1.Items.RemoveAt(20)
    End Sub

    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox1.DoubleClick
        On Error Resume Next
        Clipboard.SetText(ListBox1.SelectedItem.ToString)
    End Sub

End Class
