Imports System.Text.RegularExpressions

''' <summary>
''' Corrects anomalies in the text of Form2's editor: spaces before punctuation marks, spaces at
''' the end of a line and runs of spaces. Each match is replaced on its own, so the formatting of
''' the text around it stays.
''' </summary>
Public Class Form1

    Sub initForm()
        On Error Resume Next
        If Form3.lang.Text = "1" Then
            Me.Text = "Correct Anomalies"
            Label1.Text = "Which anomalies do you want to correct?"
            CheckBox1.Text = "Remove spaces before punctuation marks"
            CheckBox2.Text = "Remove spaces at the end of lines"
            CheckBox3.Text = "Replace multiple spaces with one"
            Button2.Text = "Cancel"
        End If
    End Sub

    ''' <summary>
    ''' Replaces each match from the last to the first, so the earlier positions stay valid. Returns
    ''' the number of replacements.
    ''' </summary>
    Function korrigieren(muster As String, ersatz As String) As Integer
        Dim treffer As MatchCollection = Regex.Matches(Form2.RichTextBox1.Text, muster)
        Dim i As Integer
        For i = treffer.Count - 1 To 0 Step -1
            Form2.RichTextBox1.Select(treffer(i).Index, treffer(i).Length)
            Form2.RichTextBox1.SelectedText = treffer(i).Result(ersatz)
        Next
        Return treffer.Count
    End Function

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Me.Cursor = Cursors.WaitCursor
        Dim anzahl As Integer = 0
        If CheckBox2.Checked Then anzahl += korrigieren(" +(?=\n|$)", "")
        If CheckBox1.Checked Then anzahl += korrigieren(" +(?=[.,;:!?])", "")
        If CheckBox3.Checked Then anzahl += korrigieren("  +", " ")
        Me.Cursor = Cursors.Arrow
        If Form3.lang.Text = "1" Then
            MsgBox(anzahl & " anomalies were corrected.", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox("Es wurden " & anzahl & " Anomalien korrigiert.", MsgBoxStyle.Information, Me.Text)
        End If
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        On Error Resume Next
        Me.Close()
    End Sub
End Class
