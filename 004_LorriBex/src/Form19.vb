Public Class Form19

    ''' <summary>
    ''' Form3 puts the name of the photo Form4.Sammelkorb_work(0) in both text boxes first.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Rename"
            Label1.Text = "Current name:"
            Label2.Text = "New name:"
            Button2.Text = "Cancel"
        End If
        Me.ActiveControl = TextBox2
        TextBox2.SelectAll()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim pfad As String = Form4.Sammelkorb_work.Items(0).ToString
        If Trim(TextBox2.Text) = "" Or Trim(TextBox2.Text) = TextBox1.Text Then Me.Close() : Exit Sub
        ' The photo stays in its own folder, which in a search result is not Form4.Location.
        pfad = Strings.Left(pfad, InStrRev(pfad, "\"))
        Err.Clear()
        Rename(pfad & TextBox1.Text, pfad & Trim(TextBox2.Text))
        ' A name that is taken keeps the dialog open for another one.
        If Err.Number <> 0 Then
            If Form4.lang.Text = "1" Then
                MsgBox("The photo could not be renamed. A file with this name may already exist.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox("Das Foto konnte nicht umbenannt werden. Möglicherweise existiert bereits eine Datei mit diesem Namen.", MsgBoxStyle.Critical, Me.Text)
            End If
            TextBox2.SelectAll()
            Exit Sub
        End If
        Form3.EinlesenLokal()
        Me.Close()
    End Sub

End Class
