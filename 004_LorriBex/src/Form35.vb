Public Class Form35
    Dim datei As String
    Dim ordner As String

    ''' <summary>
    ''' Names the photo whose description is edited and the folder, ending in "\", that holds its
    ''' Descriptions.oc.
    ''' </summary>
    Public Sub selectedFile(ByVal fileName As String, ByVal folder As String)
        datei = fileName
        ordner = folder
    End Sub

    Public Sub initForm()
        On Error Resume Next
        If Form4.lang.Text = "1" Then
            Me.Text = "Edit Description"
            Label1.Text = "Description:"
            Label2.Text = "Several photos are selected."
            CheckBox1.Text = "Use this description for all selected photos"
            Button2.Text = "Cancel"
        End If
        Me.ActiveControl = TextBox1
    End Sub

    ''' <summary>
    ''' Descriptions.oc holds pairs of lines, file name then description, as Form3 reads them. The
    ''' pairs of the edited photos are replaced, matched by name without regard to case; an empty
    ''' description removes them. With CheckBox1 all photos of Form4.Sammelkorb_work get it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        On Error Resume Next
        Dim namen As New List(Of String)
        Dim klein As New List(Of String)
        Dim zeilen As New List(Of String)
        Dim lfn, desc As String
        Dim n As Integer = FreeFile()
        namen.Add(datei)
        If CheckBox1.Visible = True And CheckBox1.Checked = True Then
            namen.Clear()
            For i As Integer = 0 To Form4.Sammelkorb_work.Items.Count - 1
                namen.Add(Dir(Form4.Sammelkorb_work.Items(i).ToString, FileAttribute.ReadOnly Or FileAttribute.Hidden Or FileAttribute.System))
            Next
        End If
        For Each lfn In namen
            klein.Add(LCase(lfn))
        Next
        FileOpen(n, ordner & "Descriptions.oc", OpenMode.Input)
        Do While Not EOF(n)
            If LOF(n) = 0 Then Exit Do
            lfn = LineInput(n)
            If EOF(n) = True Then Exit Do
            desc = LineInput(n)
            If klein.Contains(LCase(lfn)) = False Then zeilen.Add(lfn) : zeilen.Add(desc)
        Loop
        FileClose(n)
        If Trim(TextBox1.Text) <> "" Then
            For Each lfn In namen
                zeilen.Add(lfn)
                zeilen.Add(TextBox1.Text)
            Next
        End If
        FileOpen(n, ordner & "Descriptions.oc", OpenMode.Output)
        For Each lfn In zeilen
            PrintLine(n, lfn)
        Next
        FileClose(n)
        Me.Close()
    End Sub

End Class
