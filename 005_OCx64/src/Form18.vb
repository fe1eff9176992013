''' <summary>
''' Compares two files byte for byte. initForm sets the texts, and Button1 checks that both paths
''' exist, compares the lengths, reads both streams only when the lengths match, and then reports
''' the result in the chosen language.
''' </summary>
Public Class Form18

    ''' <summary>
    ''' Form1 fills the boxes from the selection of the panes first.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Compare Files"
            Label1.Text = "First file:"
            Label2.Text = "Second file:"
            Button1.Text = "Compare"
            Button2.Text = "Close"
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        ' Or evaluates both tests; if either file is missing, nothing is compared.
        If My.Computer.FileSystem.FileExists(TextBox1.Text) = False Or My.Computer.FileSystem.FileExists(TextBox2.Text) = False Then
            If Form2.lang.Text = "1" Then
                MsgBox("Select two existing files.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox("Wählen Sie zwei vorhandene Dateien aus.", MsgBoxStyle.Information, Me.Text)
            End If
            Exit Sub
        End If
        Me.Cursor = Cursors.WaitCursor
        ' Equal means the same length and the same bytes.
        Dim gleich As Boolean = (FileLen(TextBox1.Text) = FileLen(TextBox2.Text))
        If gleich Then
            Using s1 As New IO.FileStream(TextBox1.Text, IO.FileMode.Open, IO.FileAccess.Read), s2 As New IO.FileStream(TextBox2.Text, IO.FileMode.Open, IO.FileAccess.Read)
                Dim b1, b2 As Integer
                ' ReadByte returns -1 at the end; with equal lengths both streams reach it in the
                ' same round. Two 3-byte files take four rounds, and the last one reads -1 from
                ' each.
                Do
                    b1 = s1.ReadByte()
                    b2 = s2.ReadByte()
                    ' The first differing byte ends the loop early.
                    If b1 <> b2 Then gleich = False : Exit Do
                Loop Until b1 = -1
            End Using
        End If
        Me.Cursor = Cursors.Arrow
        If Form2.lang.Text = "1" Then
            MsgBox(If(gleich, "The files are identical.", "The files are different."), MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(If(gleich, "Die Dateien sind identisch.", "Die Dateien sind unterschiedlich."), MsgBoxStyle.Information, Me.Text)
        End If
    End Sub
End Class
