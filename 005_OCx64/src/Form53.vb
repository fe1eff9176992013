''' <summary>
''' Converts a number given in the unit picked in ComboBox1 into every unit the combo lists, one
''' line each in ListBox1. initForm must run first, to set the English texts, pick a default unit
''' and clear old results.
''' </summary>
Public Class Form53

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Convert Data Sizes"
            Label1.Text = "Value:"
            Button1.Text = "Convert"
            Button2.Text = "Close"
        End If
        ' Index 2 is set only when nothing is picked yet, so an earlier choice survives.
        If ComboBox1.SelectedIndex < 0 Then ComboBox1.SelectedIndex = 2
        ListBox1.Items.Clear()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ListBox1.Items.Clear()
        If IsNumeric(TextBox1.Text) = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("Enter a number.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Geben Sie eine Zahl ein.", MsgBoxStyle.Information, Me.Text)
            End If
            TextBox1.Focus()
            Exit Sub
        End If
        ' Each unit is 1024 of the one before, as the panes count sizes.
        Dim bytes As Double = CDbl(TextBox1.Text) * 1024 ^ ComboBox1.SelectedIndex
        ' For example, 2 at index 2 becomes 2 × 1024² = 2,097,152 at index 0, and index 1 then
        ' lists 2,048.
        For i As Integer = 0 To ComboBox1.Items.Count - 1
            ListBox1.Items.Add(Format(bytes / 1024 ^ i, "#,##0.######") & " " & ComboBox1.Items(i).ToString)
        Next
    End Sub
End Class
