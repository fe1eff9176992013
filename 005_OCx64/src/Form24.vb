Public Class Form24

    ''' <summary>
    ''' Form1 shows the current description of a single object, or CheckBox1 and Label2 for
    ''' several, which it lists in Form2.DateiOps with Form2.Temp "multi".
    ''' </summary>
    Public Sub initForm()
        On Error Resume Next
        If Form2.lang.Text = "1" Then
            Me.Text = "Edit Description"
            Label1.Text = "Description:"
            Label2.Text = "The description applies to all selected objects."
            CheckBox1.Text = "Replace existing descriptions"
            Button2.Text = "Cancel"
        End If
        TextBox1.SelectAll()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim ordner As String = Form2.Location.Text
        Dim lv As ListView = Form1.ListView1
        If Form2.Fenster.Text = "2" Then
            ordner = Form2.Location_b.Text
            lv = Form1.ListView2
        End If
        Dim namen As New List(Of String)
        Dim p As String
        If Form2.Temp.Text = "multi" Then
            For i As Integer = 0 To Form2.DateiOps.Items.Count - 1
                p = Form2.DateiOps.Items(i).ToString
                If Strings.Right(p, 1) = "\" Then p = Strings.Left(p, Len(p) - 1)
                namen.Add(LCase(Mid(p, InStrRev(p, "\") + 1)))
            Next
        Else
            namen.Add(LCase(lv.SelectedItems(0).Text))
        End If

        ' Descriptions.oc holds name and description lines in pairs. Pairs of other objects stay;
        ' with several objects, one that has a description keeps it unless CheckBox1 is checked.
        Dim datei As String = ordner & "Descriptions.oc"
        Dim paare As New List(Of String)
        Dim n, d As String
        If My.Computer.FileSystem.FileExists(datei) Then
            FileOpen(1, datei, OpenMode.Input)
            Do Until EOF(1)
                n = LineInput(1)
                If EOF(1) Then Exit Do
                d = LineInput(1)
                If namen.Contains(LCase(n)) Then
                    If Form2.Temp.Text <> "multi" Or CheckBox1.Checked Then Continue Do
                    namen.Remove(LCase(n))
                End If
                paare.Add(n)
                paare.Add(d)
            Loop
            FileClose(1)
            SetAttr(datei, FileAttribute.Normal)
        End If
        If TextBox1.Text <> "" Then
            For Each n In namen
                ' The name is written as the pane shows it.
                For i As Integer = 0 To lv.Items.Count - 1
                    If LCase(lv.Items(i).Text) = n Then n = lv.Items(i).Text : Exit For
                Next
                paare.Add(n)
                paare.Add(TextBox1.Text)
            Next
        End If
        If paare.Count = 0 Then
            Kill(datei)
        Else
            FileOpen(1, datei, OpenMode.Output)
            For Each n In paare
                PrintLine(1, n)
            Next
            FileClose(1)
            SetAttr(datei, FileAttribute.Hidden)
        End If
        Form1.EinlesenLokal()
        Me.Close()
    End Sub
End Class
