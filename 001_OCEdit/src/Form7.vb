''' <summary>
''' Paragraph: left, right and hanging indent in the unit that Form2 put into Label5 ("cm" or
''' "inch"), and the character offset in pixels. OK applies them to the selection of Form2's editor.
''' </summary>
Public Class Form7

    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Paragraph"
            Label1.Text = "Left indent:"
            Label2.Text = "Right indent:"
            Label3.Text = "Hanging indent:"
            Label4.Text = "Character offset:"
            Button2.Text = "Cancel"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' The reverse of Form2's conversion: 37.8 pixels per cm, 95.939 pixels per inch.
        Dim faktor As Double = 37.8
        If Label5.Text = "inch" Then faktor = 95.93908629441624
        Form2.RichTextBox1.SelectionIndent = CInt(CDbl(DomainUpDown1.Text) * faktor)
        Form2.RichTextBox1.SelectionRightIndent = CInt(CDbl(DomainUpDown2.Text) * faktor)
        Form2.RichTextBox1.SelectionHangingIndent = CInt(CDbl(DomainUpDown4.Text) * faktor)
        Form2.RichTextBox1.SelectionCharOffset = CInt(DomainUpDown3.Text)
        Form2.setRTFandChanged()
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
