''' <summary>
''' Date and time: lists the current date and time in several formats and inserts the chosen one
''' at the cursor of Form2's editor.
''' </summary>
Public Class Form5

    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Date and Time"
            Label1.Text = "Available formats:"
            Button1.Text = "Insert"
            Button2.Text = "Cancel"
        End If
        ' Now is read once, so every format in the list shows the same instant even if the clock
        ' ticks while the list is filled.
        Dim jetzt As Date = Now
        ' Clearing first keeps repeated openings from adding the formats twice.
        ListBox1.Items.Clear()
        ListBox1.Items.Add(Format(jetzt, "dd.MM.yyyy"))
        ListBox1.Items.Add(Format(jetzt, "d. MMMM yyyy"))
        ListBox1.Items.Add(Format(jetzt, "dddd, d. MMMM yyyy"))
        ListBox1.Items.Add(Format(jetzt, "yyyy-MM-dd"))
        ListBox1.Items.Add(Format(jetzt, "HH:mm"))
        ListBox1.Items.Add(Format(jetzt, "HH:mm:ss"))
        ListBox1.Items.Add(Format(jetzt, "dd.MM.yyyy HH:mm"))
        ' Preselecting the first format lets Insert work at once.
        ListBox1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, ListBox1.DoubleClick
        On Error Resume Next
        If ListBox1.SelectedIndex < 0 Then Exit Sub
        ' Setting SelectedText replaces any text selected in the editor, or inserts at the cursor
        ' when nothing is selected.
        Form2.RichTextBox1.SelectedText = ListBox1.SelectedItem.ToString
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
