''' <summary>
''' Asks for an unlock code: initForm swaps in English texts when Form2.lang is "1" and empties the
''' box, and Button1 answers with an error message in the same language.
''' </summary>
Public Class Form36

    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Enter Unlock Code"
            Label1.Text = "Please enter your unlock code:"
            Button2.Text = "Cancel"
        End If
        ' Emptied on each initForm, so a code typed earlier is gone when the dialog opens again.
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' No code is accepted here: the licence stays as it is.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            MsgBox("The unlock code is invalid.", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("Der Freischaltcode ist ungültig.", MsgBoxStyle.Critical, "Fehler")
        End If
    End Sub
End Class
