Public Class Form20

    ''' <summary>
    ''' Form3 sets Label1 to the number of photos first. Not offered for search results.
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Rename"
            Label2.Text = "New name (the photos are numbered consecutively):"
            Button2.Text = "Cancel"
        End If
        Me.ActiveControl = TextBox1
    End Sub

    ''' <summary>
    ''' Every photo of Form4.Sammelkorb_work becomes name, five digits and its own extension, in
    ''' the order of the basket: "Urlaub" gives "Urlaub00001.jpg", "Urlaub00002.png" and so on.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim quelle As String
        Dim fehler As Integer = 0
        If Trim(TextBox1.Text) = "" Then Exit Sub
        For i As Integer = 0 To Form4.Sammelkorb_work.Items.Count - 1
            quelle = Form4.Sammelkorb_work.Items(i).ToString
            Err.Clear()
            Rename(quelle, Form4.Location.Text & Trim(TextBox1.Text) & Format(i + 1, "00000") & Mid(quelle, InStrRev(quelle, ".")))
            If Err.Number <> 0 Then fehler = fehler + 1
        Next
        ' A name that is taken leaves that photo as it was.
        If fehler > 0 Then
            If Form4.lang.Text = "1" Then
                MsgBox(Trim(Str(fehler)) & " photo(s) could not be renamed. A file with the new name may already exist.", MsgBoxStyle.Critical, Me.Text)
            Else
                MsgBox(Trim(Str(fehler)) & " Foto(s) konnte(n) nicht umbenannt werden. Möglicherweise existiert bereits eine Datei mit dem neuen Namen.", MsgBoxStyle.Critical, Me.Text)
            End If
        End If
        Form3.EinlesenLokal()
        Me.Close()
    End Sub

End Class
