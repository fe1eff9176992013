Public Class Form29

    ''' <summary>
    ''' Form42 fills ListView1 (old name, new name) and sets the German texts and the mode: with
    ''' Button3/4 visible the order is set for uniform numbering, else each name is edited.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            If Button3.Visible Then
                Me.Text = "Define Individual Order"
                Label1.Text = "Here you can name and number the files uniformly." + vbNewLine + "Select a file and move it up or down to change the order:"
            Else
                Me.Text = "Rename Individually"
                Label1.Text = "Define a new file name for each file you want to rename." + vbNewLine + "Click an entry or press the space bar to edit it:"
            End If
            ColumnHeader1.Text = "Old name"
            ColumnHeader2.Text = "New name"
            Button3.Text = "Move up"
            Button4.Text = "Move down"
            Button2.Text = "Cancel"
        End If
    End Sub

    ''' <summary>
    ''' Numbers the files in list order with the name from Form42, each keeping its extension:
    ''' "Holiday (1).jpg", "Holiday (2).png" and so on.
    ''' </summary>
    Public Sub updateEntries()
        On Error Resume Next
        Dim alt, ext As String
        For i As Integer = 0 To ListView1.Items.Count - 1
            alt = ListView1.Items(i).Text
            ext = ""
            If InStrRev(alt, ".") > 1 Then ext = Mid(alt, InStrRev(alt, "."))
            ListView1.Items(i).SubItems(1).Text = Form42.TextBox1.Text & " (" & (i + 1).ToString & ")" & ext
        Next
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim i As Integer = ListView1.SelectedIndices(0)
        If i < 1 Then Exit Sub
        Dim it As ListViewItem = ListView1.Items(i)
        ListView1.Items.RemoveAt(i)
        ListView1.Items.Insert(i - 1, it)
        it.Selected = True
        updateEntries()
    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        On Error Resume Next
        Dim i As Integer = ListView1.SelectedIndices(0)
        If i < 0 Or i >= ListView1.Items.Count - 1 Then Exit Sub
        Dim it As ListViewItem = ListView1.Items(i)
        ListView1.Items.RemoveAt(i)
        ListView1.Items.Insert(i + 1, it)
        it.Selected = True
        updateEntries()
    End Sub

    Private Sub ListView1_KeyDown(sender As Object, e As KeyEventArgs) Handles ListView1.KeyDown
        On Error Resume Next
        If e.KeyCode = Keys.Space And ListView1.LabelEdit Then ListView1.SelectedItems(0).BeginEdit()
    End Sub

    Private Sub ListView1_AfterLabelEdit(sender As Object, e As LabelEditEventArgs) Handles ListView1.AfterLabelEdit
        On Error Resume Next
        ' The edited text becomes the new name; the old name stays in the first column.
        If e.Label IsNot Nothing Then ListView1.Items(e.Item).SubItems(1).Text = e.Label
        e.CancelEdit = True
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim pfad As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then pfad = Form2.Location_b.Text
        Dim fehler As Integer = 0
        ' Every file first gets a temporary name, so a new name may be the old name of another
        ' file of the list. A rename that fails puts the old name back.
        For Each it As ListViewItem In ListView1.Items
            If it.SubItems(1).Text <> it.Text Then Rename(pfad & it.Text, pfad & "___" & it.Text)
        Next
        For Each it As ListViewItem In ListView1.Items
            If it.SubItems(1).Text <> it.Text Then
                Err.Clear()
                Rename(pfad & "___" & it.Text, pfad & it.SubItems(1).Text)
                If Err.Number <> 0 Then
                    Rename(pfad & "___" & it.Text, pfad & it.Text)
                    fehler = 1
                End If
            End If
        Next
        If fehler = 1 Then
            If Form2.lang.Text = "1" Then
                MsgBox("At least one file could not be renamed.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Mindestens eine Datei konnte nicht umbenannt werden.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        Form42.unsetAbortIndv()
        Me.Close()
    End Sub
End Class
