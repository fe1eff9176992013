''' <summary>
''' Sets file attributes on the selection of the active pane. initForm only translates the texts;
''' Button1 builds one attribute mask from the seven boxes, applies it to each selected item and
''' refreshes the pane with Form1.EinlesenLokal. Form2.Fenster "2" picks ListView2 and Location_b,
''' and any other value picks ListView1 and Location.
''' </summary>
Public Class Form17

    ''' <summary>
    ''' Form1 sets the boxes from the attributes of a single selected object first.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Change Attributes"
            CheckBox1.Text = "Read-only"
            CheckBox2.Text = "Hidden"
            CheckBox3.Text = "System"
            CheckBox4.Text = "Archive"
            CheckBox5.Text = "Not indexed"
            CheckBox6.Text = "Temporary"
            CheckBox7.Text = "Offline"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The mask starts at 0 and each checked box adds its flag; Read-only and Hidden give 1 Or
        ' 2 = 3.
        Dim attr As IO.FileAttributes = 0
        If CheckBox1.Checked Then attr = attr Or IO.FileAttributes.ReadOnly
        If CheckBox2.Checked Then attr = attr Or IO.FileAttributes.Hidden
        If CheckBox3.Checked Then attr = attr Or IO.FileAttributes.System
        If CheckBox4.Checked Then attr = attr Or IO.FileAttributes.Archive
        If CheckBox5.Checked Then attr = attr Or IO.FileAttributes.NotContentIndexed
        If CheckBox6.Checked Then attr = attr Or IO.FileAttributes.Temporary
        If CheckBox7.Checked Then attr = attr Or IO.FileAttributes.Offline
        ' Normal is only valid on its own, so it is used just when no box is checked, which clears
        ' the other settable flags.
        If attr = 0 Then attr = IO.FileAttributes.Normal
        Dim lv As ListView = Form1.ListView1
        Dim pfad As String = Form2.Location.Text
        If Form2.Fenster.Text = "2" Then
            lv = Form1.ListView2
            pfad = Form2.Location_b.Text
        End If
        ' The same attributes are set on every selected object.
        For i As Integer = 0 To lv.SelectedItems.Count - 1
            If lv.SelectedItems(i).Text = ".." Then Continue For
            ' The folder text is joined directly with the name, so it has to end in a separator;
            ' an error on one item is skipped and the loop goes on.
            IO.File.SetAttributes(pfad & lv.SelectedItems(i).Text, attr)
        Next
        Form1.EinlesenLokal()
        Me.Close()
    End Sub
End Class
